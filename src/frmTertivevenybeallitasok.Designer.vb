<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmTertivevenybeallitasok
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public WithEvents btn_mentes As System.Windows.Forms.Button
    Public WithEvents frame_tajolas As System.Windows.Forms.GroupBox
    Public WithEvents rb_allo As System.Windows.Forms.RadioButton
    Public WithEvents rb_fekvo As System.Windows.Forms.RadioButton
    Public WithEvents pic_allo As System.Windows.Forms.PictureBox
    Public WithEvents pic_fekvo As System.Windows.Forms.PictureBox
    Public WithEvents frame_pozicio As System.Windows.Forms.GroupBox
    Public WithEvents tb_pozx As System.Windows.Forms.TextBox
    Public WithEvents tb_pozy As System.Windows.Forms.TextBox
    Public WithEvents _Label1_0 As System.Windows.Forms.Label
    Public WithEvents _Label1_1 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTertivevenybeallitasok))
        Me.btn_mentes = New System.Windows.Forms.Button()
        Me.frame_tajolas = New System.Windows.Forms.GroupBox()
        Me.rb_allo = New System.Windows.Forms.RadioButton()
        Me.rb_fekvo = New System.Windows.Forms.RadioButton()
        Me.pic_allo = New System.Windows.Forms.PictureBox()
        Me.pic_fekvo = New System.Windows.Forms.PictureBox()
        Me.frame_pozicio = New System.Windows.Forms.GroupBox()
        Me.tb_pozx = New System.Windows.Forms.TextBox()
        Me.tb_pozy = New System.Windows.Forms.TextBox()
        Me._Label1_0 = New System.Windows.Forms.Label()
        Me._Label1_1 = New System.Windows.Forms.Label()
        Me.frame_tajolas.SuspendLayout()
        Me.frame_pozicio.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn_mentes
        '
        Me.btn_mentes.Image = CType(resources.GetObject("btn_mentes.Image"), System.Drawing.Image)
        Me.btn_mentes.Location = New System.Drawing.Point(8, 208)
        Me.btn_mentes.Name = "btn_mentes"
        Me.btn_mentes.Size = New System.Drawing.Size(73, 25)
        Me.btn_mentes.TabIndex = 3
        Me.btn_mentes.Text = "Mentés"
        Me.btn_mentes.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'frame_tajolas
        '
        Me.frame_tajolas.Controls.Add(Me.rb_allo)
        Me.frame_tajolas.Controls.Add(Me.rb_fekvo)
        Me.frame_tajolas.Controls.Add(Me.pic_allo)
        Me.frame_tajolas.Controls.Add(Me.pic_fekvo)
        Me.frame_tajolas.Location = New System.Drawing.Point(8, 8)
        Me.frame_tajolas.Name = "frame_tajolas"
        Me.frame_tajolas.Size = New System.Drawing.Size(273, 105)
        Me.frame_tajolas.TabIndex = 1
        Me.frame_tajolas.TabStop = False
        Me.frame_tajolas.Text = "Tájolás"
        '
        'rb_allo
        '
        Me.rb_allo.Location = New System.Drawing.Point(16, 20)
        Me.rb_allo.Name = "rb_allo"
        Me.rb_allo.Size = New System.Drawing.Size(100, 17)
        Me.rb_allo.TabIndex = 0
        Me.rb_allo.Text = "Álló"
        '
        'rb_fekvo
        '
        Me.rb_fekvo.Location = New System.Drawing.Point(144, 20)
        Me.rb_fekvo.Name = "rb_fekvo"
        Me.rb_fekvo.Size = New System.Drawing.Size(100, 17)
        Me.rb_fekvo.TabIndex = 1
        Me.rb_fekvo.Text = "Fekvő"
        '
        'pic_allo
        '
        Me.pic_allo.Image = Global.midabex.My.Resources.Resources.tertikepallo
        Me.pic_allo.Location = New System.Drawing.Point(16, 42)
        Me.pic_allo.Name = "pic_allo"
        Me.pic_allo.Size = New System.Drawing.Size(100, 55)
        Me.pic_allo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        '
        'pic_fekvo
        '
        Me.pic_fekvo.Image = Global.midabex.My.Resources.Resources.tertikepfekvo
        Me.pic_fekvo.Location = New System.Drawing.Point(144, 42)
        Me.pic_fekvo.Name = "pic_fekvo"
        Me.pic_fekvo.Size = New System.Drawing.Size(100, 55)
        Me.pic_fekvo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        '
        'frame_pozicio
        '
        Me.frame_pozicio.Controls.Add(Me.tb_pozx)
        Me.frame_pozicio.Controls.Add(Me.tb_pozy)
        Me.frame_pozicio.Controls.Add(Me._Label1_0)
        Me.frame_pozicio.Controls.Add(Me._Label1_1)
        Me.frame_pozicio.Location = New System.Drawing.Point(8, 120)
        Me.frame_pozicio.Name = "frame_pozicio"
        Me.frame_pozicio.Size = New System.Drawing.Size(273, 73)
        Me.frame_pozicio.TabIndex = 2
        Me.frame_pozicio.TabStop = False
        Me.frame_pozicio.Text = "Tértivevény eltolása"
        '
        'tb_pozx
        '
        Me.tb_pozx.Location = New System.Drawing.Point(128, 16)
        Me.tb_pozx.Name = "tb_pozx"
        Me.tb_pozx.Size = New System.Drawing.Size(73, 20)
        Me.tb_pozx.TabIndex = 0
        '
        'tb_pozy
        '
        Me.tb_pozy.Location = New System.Drawing.Point(128, 40)
        Me.tb_pozy.Name = "tb_pozy"
        Me.tb_pozy.Size = New System.Drawing.Size(73, 20)
        Me.tb_pozy.TabIndex = 1
        '
        '_Label1_0
        '
        Me._Label1_0.AutoSize = True
        Me._Label1_0.Location = New System.Drawing.Point(64, 16)
        Me._Label1_0.Name = "_Label1_0"
        Me._Label1_0.Text = "X(mm)"
        '
        '_Label1_1
        '
        Me._Label1_1.AutoSize = True
        Me._Label1_1.Location = New System.Drawing.Point(64, 40)
        Me._Label1_1.Name = "_Label1_1"
        Me._Label1_1.Text = "Y(mm)"
        '
        'frmTertivevenybeallitasok
        '
        Me.AcceptButton = Me.btn_mentes
        Me.ClientSize = New System.Drawing.Size(290, 242)
        Me.Controls.Add(Me.btn_mentes)
        Me.Controls.Add(Me.frame_tajolas)
        Me.Controls.Add(Me.frame_pozicio)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTertivevenybeallitasok"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Tértivevény beállítások"
        Me.frame_tajolas.ResumeLayout(False)
        Me.frame_pozicio.ResumeLayout(False)
        Me.frame_pozicio.PerformLayout()
        Me.ResumeLayout(False)
    End Sub
#End Region
End Class

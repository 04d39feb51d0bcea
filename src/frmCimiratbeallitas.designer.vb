Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmCimiratbeallitas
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
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents btn_mentes As System.Windows.Forms.Button
	Public WithEvents tb_eltol As System.Windows.Forms.TextBox
	Public WithEvents tb_eltolx As System.Windows.Forms.TextBox
	Public WithEvents tb_eltoly As System.Windows.Forms.TextBox
	Public WithEvents _Label1_2 As System.Windows.Forms.Label
	Public WithEvents _Label1_1 As System.Windows.Forms.Label
	Public WithEvents _Label1_0 As System.Windows.Forms.Label
	Public WithEvents frame_beallitas As System.Windows.Forms.GroupBox
	Public WithEvents btn_nyomtato As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCimiratbeallitas))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btn_mentes = New System.Windows.Forms.Button()
        Me.frame_beallitas = New System.Windows.Forms.GroupBox()
        Me.tb_eltol = New System.Windows.Forms.TextBox()
        Me.tb_eltolx = New System.Windows.Forms.TextBox()
        Me.tb_eltoly = New System.Windows.Forms.TextBox()
        Me._Label1_2 = New System.Windows.Forms.Label()
        Me._Label1_1 = New System.Windows.Forms.Label()
        Me._Label1_0 = New System.Windows.Forms.Label()
        Me.btn_nyomtato = New System.Windows.Forms.Button()
        Me.PrintDialog = New System.Windows.Forms.PrintDialog()
        Me.frame_beallitas.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn_mentes
        '
        Me.btn_mentes.BackColor = System.Drawing.SystemColors.Control
        Me.btn_mentes.Cursor = System.Windows.Forms.Cursors.Default
        Me.btn_mentes.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_mentes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn_mentes.Image = CType(resources.GetObject("btn_mentes.Image"), System.Drawing.Image)
        Me.btn_mentes.Location = New System.Drawing.Point(8, 128)
        Me.btn_mentes.Name = "btn_mentes"
        Me.btn_mentes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btn_mentes.Size = New System.Drawing.Size(73, 25)
        Me.btn_mentes.TabIndex = 5
        Me.btn_mentes.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_mentes.UseVisualStyleBackColor = False
        '
        'frame_beallitas
        '
        Me.frame_beallitas.BackColor = System.Drawing.SystemColors.Control
        Me.frame_beallitas.Controls.Add(Me.tb_eltol)
        Me.frame_beallitas.Controls.Add(Me.tb_eltolx)
        Me.frame_beallitas.Controls.Add(Me.tb_eltoly)
        Me.frame_beallitas.Controls.Add(Me._Label1_2)
        Me.frame_beallitas.Controls.Add(Me._Label1_1)
        Me.frame_beallitas.Controls.Add(Me._Label1_0)
        Me.frame_beallitas.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frame_beallitas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.frame_beallitas.Location = New System.Drawing.Point(8, 16)
        Me.frame_beallitas.Name = "frame_beallitas"
        Me.frame_beallitas.Padding = New System.Windows.Forms.Padding(0)
        Me.frame_beallitas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frame_beallitas.Size = New System.Drawing.Size(273, 97)
        Me.frame_beallitas.TabIndex = 1
        Me.frame_beallitas.TabStop = False
        Me.frame_beallitas.Text = "Címirat poziciói"
        '
        'tb_eltol
        '
        Me.tb_eltol.AcceptsReturn = True
        Me.tb_eltol.BackColor = System.Drawing.SystemColors.Window
        Me.tb_eltol.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tb_eltol.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_eltol.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tb_eltol.Location = New System.Drawing.Point(128, 64)
        Me.tb_eltol.MaxLength = 0
        Me.tb_eltol.Name = "tb_eltol"
        Me.tb_eltol.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tb_eltol.Size = New System.Drawing.Size(73, 20)
        Me.tb_eltol.TabIndex = 8
        Me.tb_eltol.Text = "0"
        '
        'tb_eltolx
        '
        Me.tb_eltolx.AcceptsReturn = True
        Me.tb_eltolx.BackColor = System.Drawing.SystemColors.Window
        Me.tb_eltolx.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tb_eltolx.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_eltolx.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tb_eltolx.Location = New System.Drawing.Point(128, 16)
        Me.tb_eltolx.MaxLength = 0
        Me.tb_eltolx.Name = "tb_eltolx"
        Me.tb_eltolx.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tb_eltolx.Size = New System.Drawing.Size(73, 20)
        Me.tb_eltolx.TabIndex = 7
        Me.tb_eltolx.Text = "Text2"
        '
        'tb_eltoly
        '
        Me.tb_eltoly.AcceptsReturn = True
        Me.tb_eltoly.BackColor = System.Drawing.SystemColors.Window
        Me.tb_eltoly.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tb_eltoly.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_eltoly.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tb_eltoly.Location = New System.Drawing.Point(128, 40)
        Me.tb_eltoly.MaxLength = 0
        Me.tb_eltoly.Name = "tb_eltoly"
        Me.tb_eltoly.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tb_eltoly.Size = New System.Drawing.Size(73, 20)
        Me.tb_eltoly.TabIndex = 6
        Me.tb_eltoly.Text = "Text1"
        '
        '_Label1_2
        '
        Me._Label1_2.AutoSize = True
        Me._Label1_2.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me._Label1_2.Location = New System.Drawing.Point(64, 64)
        Me._Label1_2.Name = "_Label1_2"
        Me._Label1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_2.Size = New System.Drawing.Size(62, 14)
        Me._Label1_2.TabIndex = 4
        Me._Label1_2.Text = "Eltolás(mm)"
        '
        '_Label1_1
        '
        Me._Label1_1.AutoSize = True
        Me._Label1_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me._Label1_1.Location = New System.Drawing.Point(88, 16)
        Me._Label1_1.Name = "_Label1_1"
        Me._Label1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_1.Size = New System.Drawing.Size(38, 14)
        Me._Label1_1.TabIndex = 3
        Me._Label1_1.Text = "X(mm)"
        '
        '_Label1_0
        '
        Me._Label1_0.AutoSize = True
        Me._Label1_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me._Label1_0.Location = New System.Drawing.Point(88, 40)
        Me._Label1_0.Name = "_Label1_0"
        Me._Label1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_0.Size = New System.Drawing.Size(39, 14)
        Me._Label1_0.TabIndex = 2
        Me._Label1_0.Text = "Y(mm)"
        '
        'btn_nyomtato
        '
        Me.btn_nyomtato.BackColor = System.Drawing.SystemColors.Control
        Me.btn_nyomtato.Cursor = System.Windows.Forms.Cursors.Default
        Me.btn_nyomtato.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_nyomtato.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn_nyomtato.Location = New System.Drawing.Point(152, 128)
        Me.btn_nyomtato.Name = "btn_nyomtato"
        Me.btn_nyomtato.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btn_nyomtato.Size = New System.Drawing.Size(129, 25)
        Me.btn_nyomtato.TabIndex = 0
        Me.btn_nyomtato.Text = "Nyomtató beállítás"
        Me.btn_nyomtato.UseVisualStyleBackColor = False
        Me.btn_nyomtato.Visible = False
        '
        'PrintDialog
        '
        Me.PrintDialog.UseEXDialog = True
        '
        'frmCimiratbeallitas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(295, 162)
        Me.Controls.Add(Me.btn_mentes)
        Me.Controls.Add(Me.frame_beallitas)
        Me.Controls.Add(Me.btn_nyomtato)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCimiratbeallitas"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Címirat beállítása"
        Me.frame_beallitas.ResumeLayout(False)
        Me.frame_beallitas.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PrintDialog As System.Windows.Forms.PrintDialog
#End Region 
End Class

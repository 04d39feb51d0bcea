<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmTelepulesValasztas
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
    Public WithEvents editIrsz As System.Windows.Forms.TextBox
    Public WithEvents editTelepules As System.Windows.Forms.TextBox
    Public WithEvents lstTelepulesek As System.Windows.Forms.ListBox
    Public WithEvents btnOK As System.Windows.Forms.Button
    Public WithEvents btnCancel As System.Windows.Forms.Button
    Public WithEvents lblIrsz As System.Windows.Forms.Label
    Public WithEvents lblTelepules As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTelepulesValasztas))
        Me.editIrsz = New System.Windows.Forms.TextBox()
        Me.editTelepules = New System.Windows.Forms.TextBox()
        Me.lstTelepulesek = New System.Windows.Forms.ListBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblIrsz = New System.Windows.Forms.Label()
        Me.lblTelepules = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblIrsz
        '
        Me.lblIrsz.AutoSize = True
        Me.lblIrsz.Location = New System.Drawing.Point(8, 11)
        Me.lblIrsz.Name = "lblIrsz"
        Me.lblIrsz.Text = "Irányítószám:"
        '
        'editIrsz
        '
        Me.editIrsz.Location = New System.Drawing.Point(88, 8)
        Me.editIrsz.MaxLength = 4
        Me.editIrsz.Name = "editIrsz"
        Me.editIrsz.Size = New System.Drawing.Size(57, 20)
        Me.editIrsz.TabIndex = 0
        '
        'lblTelepules
        '
        Me.lblTelepules.AutoSize = True
        Me.lblTelepules.Location = New System.Drawing.Point(8, 37)
        Me.lblTelepules.Name = "lblTelepules"
        Me.lblTelepules.Text = "Település:"
        '
        'editTelepules
        '
        Me.editTelepules.Location = New System.Drawing.Point(88, 34)
        Me.editTelepules.Name = "editTelepules"
        Me.editTelepules.Size = New System.Drawing.Size(193, 20)
        Me.editTelepules.TabIndex = 1
        '
        'lstTelepulesek
        '
        Me.lstTelepulesek.Location = New System.Drawing.Point(8, 62)
        Me.lstTelepulesek.Name = "lstTelepulesek"
        Me.lstTelepulesek.Size = New System.Drawing.Size(273, 160)
        Me.lstTelepulesek.TabIndex = 2
        '
        'btnOK
        '
        Me.btnOK.Image = CType(resources.GetObject("btnOK.Image"), System.Drawing.Image)
        Me.btnOK.Location = New System.Drawing.Point(8, 230)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(81, 25)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        Me.btnOK.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Image = CType(resources.GetObject("btnCancel.Image"), System.Drawing.Image)
        Me.btnCancel.Location = New System.Drawing.Point(200, 230)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(81, 25)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Mégsem"
        Me.btnCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'frmTelepulesValasztas
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(290, 263)
        Me.Controls.Add(Me.lblIrsz)
        Me.Controls.Add(Me.editIrsz)
        Me.Controls.Add(Me.lblTelepules)
        Me.Controls.Add(Me.editTelepules)
        Me.Controls.Add(Me.lstTelepulesek)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTelepulesValasztas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Település választás"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
#End Region
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmSettingsEMail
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
	Public WithEvents txtServer As System.Windows.Forms.TextBox
	Public WithEvents cbAuth As System.Windows.Forms.CheckBox
    Public WithEvents editPass As System.Windows.Forms.TextBox
    Public WithEvents editUser As System.Windows.Forms.TextBox
    Public WithEvents btnCancel As System.Windows.Forms.Button
    Public WithEvents btnOK As System.Windows.Forms.Button
    Public WithEvents Label128 As System.Windows.Forms.Label
    Public WithEvents _Label1_2 As System.Windows.Forms.Label
    Public WithEvents _Label1_1 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettingsEMail))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtServer = New System.Windows.Forms.TextBox()
        Me.cbAuth = New System.Windows.Forms.CheckBox()
        Me.editPass = New System.Windows.Forms.TextBox()
        Me.editUser = New System.Windows.Forms.TextBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.Label128 = New System.Windows.Forms.Label()
        Me._Label1_2 = New System.Windows.Forms.Label()
        Me._Label1_1 = New System.Windows.Forms.Label()
        Me.cbSsl = New System.Windows.Forms.CheckBox()
        Me.HelpProvider = New System.Windows.Forms.HelpProvider()
        Me.SuspendLayout()
        '
        'txtServer
        '
        Me.txtServer.AcceptsReturn = True
        Me.txtServer.BackColor = System.Drawing.SystemColors.Window
        Me.txtServer.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtServer.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtServer.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtServer.Location = New System.Drawing.Point(112, 16)
        Me.txtServer.MaxLength = 0
        Me.txtServer.Name = "txtServer"
        Me.txtServer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtServer.Size = New System.Drawing.Size(193, 20)
        Me.txtServer.TabIndex = 0
        '
        'cbAuth
        '
        Me.cbAuth.BackColor = System.Drawing.SystemColors.Control
        Me.cbAuth.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbAuth.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbAuth.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.cbAuth.Location = New System.Drawing.Point(112, 40)
        Me.cbAuth.Name = "cbAuth"
        Me.cbAuth.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbAuth.Size = New System.Drawing.Size(89, 17)
        Me.cbAuth.TabIndex = 1
        Me.cbAuth.Text = "Azonosítás"
        Me.cbAuth.UseVisualStyleBackColor = False
        '
        'editPass
        '
        Me.editPass.AcceptsReturn = True
        Me.editPass.BackColor = System.Drawing.SystemColors.Window
        Me.editPass.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.editPass.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.editPass.ForeColor = System.Drawing.SystemColors.WindowText
        Me.editPass.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.editPass.Location = New System.Drawing.Point(112, 89)
        Me.editPass.MaxLength = 0
        Me.editPass.Name = "editPass"
        Me.editPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.editPass.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.editPass.Size = New System.Drawing.Size(193, 20)
        Me.editPass.TabIndex = 4
        '
        'editUser
        '
        Me.editUser.AcceptsReturn = True
        Me.editUser.BackColor = System.Drawing.SystemColors.Window
        Me.editUser.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.editUser.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.editUser.ForeColor = System.Drawing.SystemColors.WindowText
        Me.editUser.Location = New System.Drawing.Point(112, 63)
        Me.editUser.MaxLength = 0
        Me.editUser.Name = "editUser"
        Me.editUser.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.editUser.Size = New System.Drawing.Size(193, 20)
        Me.editUser.TabIndex = 3
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancel.Image = CType(resources.GetObject("btnCancel.Image"), System.Drawing.Image)
        Me.btnCancel.Location = New System.Drawing.Point(168, 115)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCancel.Size = New System.Drawing.Size(81, 33)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.SystemColors.Control
        Me.btnOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnOK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnOK.Image = CType(resources.GetObject("btnOK.Image"), System.Drawing.Image)
        Me.btnOK.Location = New System.Drawing.Point(81, 115)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnOK.Size = New System.Drawing.Size(81, 33)
        Me.btnOK.TabIndex = 5
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnOK.UseVisualStyleBackColor = False
        '
        'Label128
        '
        Me.Label128.AutoSize = True
        Me.Label128.BackColor = System.Drawing.SystemColors.Control
        Me.Label128.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label128.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label128.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Label128.Location = New System.Drawing.Point(32, 16)
        Me.Label128.Name = "Label128"
        Me.Label128.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label128.Size = New System.Drawing.Size(76, 14)
        Me.Label128.TabIndex = 10
        Me.Label128.Text = "SMTP Szerver"
        Me.Label128.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label1_2
        '
        Me._Label1_2.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me._Label1_2.Location = New System.Drawing.Point(11, 89)
        Me._Label1_2.Name = "_Label1_2"
        Me._Label1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_2.Size = New System.Drawing.Size(97, 17)
        Me._Label1_2.TabIndex = 9
        Me._Label1_2.Text = "Jelszó"
        Me._Label1_2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label1_1
        '
        Me._Label1_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me._Label1_1.Location = New System.Drawing.Point(11, 66)
        Me._Label1_1.Name = "_Label1_1"
        Me._Label1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_1.Size = New System.Drawing.Size(97, 17)
        Me._Label1_1.TabIndex = 8
        Me._Label1_1.Text = "Felhasználónév"
        Me._Label1_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cbSsl
        '
        Me.cbSsl.AutoSize = True
        Me.cbSsl.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.cbSsl.Location = New System.Drawing.Point(208, 40)
        Me.cbSsl.Name = "cbSsl"
        Me.cbSsl.Size = New System.Drawing.Size(104, 18)
        Me.cbSsl.TabIndex = 11
        Me.cbSsl.Text = "Ssl (STARTTLS)"
        Me.cbSsl.UseVisualStyleBackColor = True
        '
        'HelpProvider
        '
        Me.HelpProvider.HelpNamespace = "midabex.chm"
        '
        'frmSettingsEMail
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(313, 155)
        Me.ControlBox = False
        Me.Controls.Add(Me.cbSsl)
        Me.Controls.Add(Me.txtServer)
        Me.Controls.Add(Me.cbAuth)
        Me.Controls.Add(Me.editPass)
        Me.Controls.Add(Me.editUser)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.Label128)
        Me.Controls.Add(Me._Label1_2)
        Me.Controls.Add(Me._Label1_1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpProvider.SetHelpKeyword(Me, "/contents/settings_mail.html")
        Me.HelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(184, 250)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSettingsEMail"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "MIDABEX - E-mail küldés beállításai"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
    Friend WithEvents cbSsl As System.Windows.Forms.CheckBox
    Friend WithEvents HelpProvider As System.Windows.Forms.HelpProvider
End Class

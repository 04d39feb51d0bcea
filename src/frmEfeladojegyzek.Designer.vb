<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEfeladojegyzek
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call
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
    Public WithEvents cb_tipus As System.Windows.Forms.ComboBox
    Public WithEvents btnbezar As System.Windows.Forms.Button
    Public WithEvents btn_keszit As System.Windows.Forms.Button
    Public WithEvents btnSettingsEMail As System.Windows.Forms.Button
    Public WithEvents txtCC As System.Windows.Forms.TextBox
    Public WithEvents txtMessageSubject As System.Windows.Forms.TextBox
    Public WithEvents txtSendTo As System.Windows.Forms.TextBox
    Public WithEvents txtMailFrom As System.Windows.Forms.TextBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents _Label2_1 As System.Windows.Forms.Label
    Public WithEvents Frame_email As System.Windows.Forms.GroupBox
    Public WithEvents _Label2_0 As System.Windows.Forms.Label
 'NOTE: The following procedure is required by the Windows Form Designer
 'It can be modified using the Windows Form Designer.
 'Do not modify it using the code editor.
 <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEfeladojegyzek))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtCC = New System.Windows.Forms.TextBox
        Me.cb_tipus = New System.Windows.Forms.ComboBox
        Me.btnbezar = New System.Windows.Forms.Button
        Me.btn_keszit = New System.Windows.Forms.Button
        Me.Frame_email = New System.Windows.Forms.GroupBox
        Me.chbBizonylat = New System.Windows.Forms.CheckBox
        Me.btnSettingsEMail = New System.Windows.Forms.Button
        Me.btn_talloz = New System.Windows.Forms.Button
        Me.txtcel = New System.Windows.Forms.TextBox
        Me.txtMessageSubject = New System.Windows.Forms.TextBox
        Me.txtSendTo = New System.Windows.Forms.TextBox
        Me.txtMailFrom = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me._Label2_1 = New System.Windows.Forms.Label
        Me._Label2_0 = New System.Windows.Forms.Label
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog
        Me.PrintDialog = New System.Windows.Forms.PrintDialog
        Me.HelpProvider = New System.Windows.Forms.HelpProvider
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnSendMail = New System.Windows.Forms.Button
        Me.Frame_email.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtCC
        '
        Me.txtCC.AcceptsReturn = True
        Me.txtCC.BackColor = System.Drawing.SystemColors.Window
        Me.txtCC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCC.Location = New System.Drawing.Point(128, 72)
        Me.txtCC.MaxLength = 0
        Me.txtCC.Name = "txtCC"
        Me.txtCC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCC.Size = New System.Drawing.Size(193, 20)
        Me.txtCC.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtCC, "Több e-mail cím is megadható vesszővel (,) elválasztva")
        '
        'cb_tipus
        '
        Me.cb_tipus.BackColor = System.Drawing.SystemColors.Window
        Me.cb_tipus.Cursor = System.Windows.Forms.Cursors.Default
        Me.cb_tipus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_tipus.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb_tipus.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cb_tipus.Items.AddRange(New Object() {"Adathordozó", "E-mail"})
        Me.cb_tipus.Location = New System.Drawing.Point(96, 8)
        Me.cb_tipus.Name = "cb_tipus"
        Me.cb_tipus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cb_tipus.Size = New System.Drawing.Size(121, 22)
        Me.cb_tipus.TabIndex = 9
        '
        'btnbezar
        '
        Me.btnbezar.BackColor = System.Drawing.SystemColors.Control
        Me.btnbezar.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnbezar.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnbezar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnbezar.Image = CType(resources.GetObject("btnbezar.Image"), System.Drawing.Image)
        Me.btnbezar.Location = New System.Drawing.Point(264, 277)
        Me.btnbezar.Name = "btnbezar"
        Me.btnbezar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnbezar.Size = New System.Drawing.Size(81, 33)
        Me.btnbezar.TabIndex = 7
        Me.btnbezar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnbezar.UseVisualStyleBackColor = False
        '
        'btn_keszit
        '
        Me.btn_keszit.BackColor = System.Drawing.SystemColors.Control
        Me.btn_keszit.Cursor = System.Windows.Forms.Cursors.Default
        Me.btn_keszit.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_keszit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn_keszit.Image = CType(resources.GetObject("btn_keszit.Image"), System.Drawing.Image)
        Me.btn_keszit.Location = New System.Drawing.Point(8, 277)
        Me.btn_keszit.Name = "btn_keszit"
        Me.btn_keszit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btn_keszit.Size = New System.Drawing.Size(233, 33)
        Me.btn_keszit.TabIndex = 0
        Me.btn_keszit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_keszit.UseVisualStyleBackColor = False
        '
        'Frame_email
        '
        Me.Frame_email.BackColor = System.Drawing.SystemColors.Control
        Me.Frame_email.Controls.Add(Me.btnSendMail)
        Me.Frame_email.Controls.Add(Me.chbBizonylat)
        Me.Frame_email.Controls.Add(Me.btnSettingsEMail)
        Me.Frame_email.Controls.Add(Me.btn_talloz)
        Me.Frame_email.Controls.Add(Me.txtcel)
        Me.Frame_email.Controls.Add(Me.txtCC)
        Me.Frame_email.Controls.Add(Me.txtMessageSubject)
        Me.Frame_email.Controls.Add(Me.txtSendTo)
        Me.Frame_email.Controls.Add(Me.txtMailFrom)
        Me.Frame_email.Controls.Add(Me.Label6)
        Me.Frame_email.Controls.Add(Me.Label5)
        Me.Frame_email.Controls.Add(Me.Label4)
        Me.Frame_email.Controls.Add(Me.Label3)
        Me.Frame_email.Controls.Add(Me._Label2_1)
        Me.Frame_email.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame_email.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame_email.Location = New System.Drawing.Point(8, 32)
        Me.Frame_email.Name = "Frame_email"
        Me.Frame_email.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame_email.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame_email.Size = New System.Drawing.Size(337, 239)
        Me.Frame_email.TabIndex = 10
        Me.Frame_email.TabStop = False
        '
        'chbBizonylat
        '
        Me.chbBizonylat.AutoSize = True
        Me.chbBizonylat.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.chbBizonylat.Location = New System.Drawing.Point(16, 218)
        Me.chbBizonylat.Name = "chbBizonylat"
        Me.chbBizonylat.Size = New System.Drawing.Size(129, 18)
        Me.chbBizonylat.TabIndex = 19
        Me.chbBizonylat.Text = "Bizonylat nyomtatása"
        Me.chbBizonylat.UseVisualStyleBackColor = True
        '
        'btnSettingsEMail
        '
        Me.btnSettingsEMail.BackColor = System.Drawing.SystemColors.Control
        Me.btnSettingsEMail.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnSettingsEMail.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSettingsEMail.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSettingsEMail.Image = CType(resources.GetObject("btnSettingsEMail.Image"), System.Drawing.Image)
        Me.btnSettingsEMail.Location = New System.Drawing.Point(128, 120)
        Me.btnSettingsEMail.Name = "btnSettingsEMail"
        Me.btnSettingsEMail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnSettingsEMail.Size = New System.Drawing.Size(153, 25)
        Me.btnSettingsEMail.TabIndex = 17
        Me.btnSettingsEMail.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSettingsEMail.UseVisualStyleBackColor = False
        '
        'btn_talloz
        '
        Me.btn_talloz.BackColor = System.Drawing.SystemColors.Control
        Me.btn_talloz.Cursor = System.Windows.Forms.Cursors.Default
        Me.btn_talloz.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_talloz.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn_talloz.Image = CType(resources.GetObject("btn_talloz.Image"), System.Drawing.Image)
        Me.btn_talloz.Location = New System.Drawing.Point(255, 187)
        Me.btn_talloz.Name = "btn_talloz"
        Me.btn_talloz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btn_talloz.Size = New System.Drawing.Size(73, 25)
        Me.btn_talloz.TabIndex = 6
        Me.btn_talloz.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_talloz.UseVisualStyleBackColor = False
        '
        'txtcel
        '
        Me.txtcel.AcceptsReturn = True
        Me.txtcel.BackColor = System.Drawing.SystemColors.Window
        Me.txtcel.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtcel.Enabled = False
        Me.txtcel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtcel.Location = New System.Drawing.Point(16, 192)
        Me.txtcel.MaxLength = 0
        Me.txtcel.Name = "txtcel"
        Me.txtcel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtcel.Size = New System.Drawing.Size(233, 20)
        Me.txtcel.TabIndex = 5
        '
        'txtMessageSubject
        '
        Me.txtMessageSubject.AcceptsReturn = True
        Me.txtMessageSubject.BackColor = System.Drawing.SystemColors.Window
        Me.txtMessageSubject.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMessageSubject.Enabled = False
        Me.txtMessageSubject.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMessageSubject.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMessageSubject.Location = New System.Drawing.Point(128, 96)
        Me.txtMessageSubject.MaxLength = 0
        Me.txtMessageSubject.Name = "txtMessageSubject"
        Me.txtMessageSubject.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMessageSubject.Size = New System.Drawing.Size(193, 20)
        Me.txtMessageSubject.TabIndex = 4
        '
        'txtSendTo
        '
        Me.txtSendTo.AcceptsReturn = True
        Me.txtSendTo.BackColor = System.Drawing.SystemColors.Window
        Me.txtSendTo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSendTo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSendTo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSendTo.Location = New System.Drawing.Point(128, 48)
        Me.txtSendTo.MaxLength = 0
        Me.txtSendTo.Name = "txtSendTo"
        Me.txtSendTo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSendTo.Size = New System.Drawing.Size(193, 20)
        Me.txtSendTo.TabIndex = 2
        Me.txtSendTo.Text = "ejegyzek@mailbox.example"
        '
        'txtMailFrom
        '
        Me.txtMailFrom.AcceptsReturn = True
        Me.txtMailFrom.BackColor = System.Drawing.SystemColors.Window
        Me.txtMailFrom.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMailFrom.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMailFrom.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMailFrom.Location = New System.Drawing.Point(128, 24)
        Me.txtMailFrom.MaxLength = 0
        Me.txtMailFrom.Name = "txtMailFrom"
        Me.txtMailFrom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMailFrom.Size = New System.Drawing.Size(193, 20)
        Me.txtMailFrom.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(13, 172)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(56, 17)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "Célmappa"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(48, 72)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(73, 14)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Másolatot kap"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(88, 96)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(35, 14)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Tárgy"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(32, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(94, 14)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Címzett email címe"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label2_1
        '
        Me._Label2_1.AutoSize = True
        Me._Label2_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label2_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label2_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me._Label2_1.Location = New System.Drawing.Point(32, 24)
        Me._Label2_1.Name = "_Label2_1"
        Me._Label2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_1.Size = New System.Drawing.Size(91, 14)
        Me._Label2_1.TabIndex = 11
        Me._Label2_1.Text = "Feladó email címe"
        Me._Label2_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label2_0
        '
        Me._Label2_0.AutoSize = True
        Me._Label2_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label2_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label2_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label2_0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me._Label2_0.Location = New System.Drawing.Point(8, 8)
        Me._Label2_0.Name = "_Label2_0"
        Me._Label2_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label2_0.Size = New System.Drawing.Size(72, 14)
        Me._Label2_0.TabIndex = 8
        Me._Label2_0.Text = "Küldés típusa"
        '
        'FolderBrowserDialog
        '
        Me.FolderBrowserDialog.Description = "Válassza ki a mentési mappát"
        '
        'PrintDialog
        '
        Me.PrintDialog.UseEXDialog = True
        '
        'HelpProvider
        '
        Me.HelpProvider.HelpNamespace = "midabex.chm"
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.SystemColors.Control
        Me.btnSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnSave.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.Location = New System.Drawing.Point(8, 277)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnSave.Size = New System.Drawing.Size(81, 33)
        Me.btnSave.TabIndex = 11
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'btnSendMail
        '
        Me.btnSendMail.BackColor = System.Drawing.SystemColors.Control
        Me.btnSendMail.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnSendMail.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSendMail.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSendMail.Image = CType(resources.GetObject("btnSendMail.Image"), System.Drawing.Image)
        Me.btnSendMail.Location = New System.Drawing.Point(128, 151)
        Me.btnSendMail.Name = "btnSendMail"
        Me.btnSendMail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnSendMail.Size = New System.Drawing.Size(153, 25)
        Me.btnSendMail.TabIndex = 20
        Me.btnSendMail.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSendMail.UseVisualStyleBackColor = False
        '
        'frmEfeladojegyzek
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(353, 334)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.cb_tipus)
        Me.Controls.Add(Me.btnbezar)
        Me.Controls.Add(Me.btn_keszit)
        Me.Controls.Add(Me.Frame_email)
        Me.Controls.Add(Me._Label2_0)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpProvider.SetHelpKeyword(Me, "/contents/fj_ejegyzek.html")
        Me.HelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEfeladojegyzek"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Elektronikus feladójegyzék készítése"
        Me.Frame_email.ResumeLayout(False)
        Me.Frame_email.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents btn_talloz As System.Windows.Forms.Button
    Public WithEvents txtcel As System.Windows.Forms.TextBox
    Friend WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents chbBizonylat As System.Windows.Forms.CheckBox
    Friend WithEvents PrintDialog As System.Windows.Forms.PrintDialog
    Friend WithEvents HelpProvider As System.Windows.Forms.HelpProvider
    Public WithEvents btnSave As System.Windows.Forms.Button
    Public WithEvents btnSendMail As System.Windows.Forms.Button
#End Region
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettings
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
	Public WithEvents btnSettingsEMail As System.Windows.Forms.Button
	Public WithEvents editRMIN As System.Windows.Forms.TextBox
	Public WithEvents Check2 As System.Windows.Forms.CheckBox
	Public WithEvents Check1 As System.Windows.Forms.CheckBox
	Public WithEvents cbKR_PUA2 As System.Windows.Forms.CheckBox
	Public WithEvents cbKLastWeight As System.Windows.Forms.CheckBox
	Public WithEvents cbCimiratonUA2 As System.Windows.Forms.CheckBox
	Public WithEvents cbCimiratonUA1 As System.Windows.Forms.CheckBox
	Public WithEvents cbCimiratonTel As System.Windows.Forms.CheckBox
	Public WithEvents cbCimiratonEmail As System.Windows.Forms.CheckBox
	Public WithEvents cbKR_PUA1 As System.Windows.Forms.CheckBox
	Public WithEvents btnOK As System.Windows.Forms.Button
	Public WithEvents btnCancel As System.Windows.Forms.Button
	Public WithEvents Label10 As System.Windows.Forms.Label
	Public WithEvents Label9 As System.Windows.Forms.Label
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettings))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.editRMIN = New System.Windows.Forms.TextBox()
        Me.Check2 = New System.Windows.Forms.CheckBox()
        Me.Check1 = New System.Windows.Forms.CheckBox()
        Me.cbKR_PUA2 = New System.Windows.Forms.CheckBox()
        Me.cbKLastWeight = New System.Windows.Forms.CheckBox()
        Me.cbCimiratonUA2 = New System.Windows.Forms.CheckBox()
        Me.cbCimiratonUA1 = New System.Windows.Forms.CheckBox()
        Me.cbCimiratonTel = New System.Windows.Forms.CheckBox()
        Me.cbCimiratonEmail = New System.Windows.Forms.CheckBox()
        Me.cbKR_PUA1 = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.HelpProvider = New System.Windows.Forms.HelpProvider()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.cbSEND_EMAIL_FJCLOSE = New System.Windows.Forms.CheckBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.chbSendJegyzek = New System.Windows.Forms.CheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnEFeladoJegyzekBeallitas = New System.Windows.Forms.Button()
        Me.btnEmailTemplate = New System.Windows.Forms.Button()
        Me.btnDbDelete = New System.Windows.Forms.Button()
        Me.btnSettingsEMail = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'editRMIN
        '
        Me.editRMIN.AcceptsReturn = True
        Me.editRMIN.BackColor = System.Drawing.SystemColors.Window
        Me.editRMIN.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.editRMIN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.editRMIN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.editRMIN.Location = New System.Drawing.Point(48, 384)
        Me.editRMIN.MaxLength = 6
        Me.editRMIN.Name = "editRMIN"
        Me.editRMIN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.editRMIN.Size = New System.Drawing.Size(73, 20)
        Me.editRMIN.TabIndex = 7
        Me.editRMIN.Tag = "FUZ_RMIN"
        Me.editRMIN.Text = "300"
        '
        'Check2
        '
        Me.Check2.BackColor = System.Drawing.SystemColors.Control
        Me.Check2.Checked = True
        Me.Check2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Check2.Location = New System.Drawing.Point(184, 384)
        Me.Check2.Name = "Check2"
        Me.Check2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check2.Size = New System.Drawing.Size(169, 17)
        Me.Check2.TabIndex = 8
        Me.Check2.Tag = "FUZ_RMIN_FJ"
        Me.Check2.Text = "Új feladójegyzék nyitásakor"
        Me.Check2.UseVisualStyleBackColor = False
        '
        'Check1
        '
        Me.Check1.BackColor = System.Drawing.SystemColors.Control
        Me.Check1.Checked = True
        Me.Check1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Check1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Check1.Location = New System.Drawing.Point(184, 408)
        Me.Check1.Name = "Check1"
        Me.Check1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check1.Size = New System.Drawing.Size(169, 17)
        Me.Check1.TabIndex = 9
        Me.Check1.Tag = "FUZ_RMIN_KR"
        Me.Check1.Text = "Új küldemény rögzítésekor"
        Me.Check1.UseVisualStyleBackColor = False
        '
        'cbKR_PUA2
        '
        Me.cbKR_PUA2.BackColor = System.Drawing.SystemColors.Control
        Me.cbKR_PUA2.Checked = True
        Me.cbKR_PUA2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbKR_PUA2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbKR_PUA2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbKR_PUA2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.cbKR_PUA2.Location = New System.Drawing.Point(184, 80)
        Me.cbKR_PUA2.Name = "cbKR_PUA2"
        Me.cbKR_PUA2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbKR_PUA2.Size = New System.Drawing.Size(135, 17)
        Me.cbKR_PUA2.TabIndex = 1
        Me.cbKR_PUA2.Tag = "KR_PUA2"
        Me.cbKR_PUA2.Text = "Partner ügyféladat 2"
        Me.cbKR_PUA2.UseVisualStyleBackColor = False
        '
        'cbKLastWeight
        '
        Me.cbKLastWeight.BackColor = System.Drawing.SystemColors.Control
        Me.cbKLastWeight.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbKLastWeight.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbKLastWeight.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.cbKLastWeight.Location = New System.Drawing.Point(48, 136)
        Me.cbKLastWeight.Name = "cbKLastWeight"
        Me.cbKLastWeight.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbKLastWeight.Size = New System.Drawing.Size(385, 17)
        Me.cbKLastWeight.TabIndex = 2
        Me.cbKLastWeight.Tag = "KR_REMEMBER_LAST_WEIGHT"
        Me.cbKLastWeight.Text = "Küldemény rögzítésekor ajánlja fel a legutóbb használt tömeg adatot"
        Me.cbKLastWeight.UseVisualStyleBackColor = False
        '
        'cbCimiratonUA2
        '
        Me.cbCimiratonUA2.BackColor = System.Drawing.SystemColors.Control
        Me.cbCimiratonUA2.Checked = True
        Me.cbCimiratonUA2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbCimiratonUA2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbCimiratonUA2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbCimiratonUA2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.cbCimiratonUA2.Location = New System.Drawing.Point(184, 280)
        Me.cbCimiratonUA2.Name = "cbCimiratonUA2"
        Me.cbCimiratonUA2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbCimiratonUA2.Size = New System.Drawing.Size(121, 17)
        Me.cbCimiratonUA2.TabIndex = 6
        Me.cbCimiratonUA2.Tag = "CNYOMTATAS_KUA2"
        Me.cbCimiratonUA2.Text = "Ügyféladat 2"
        Me.cbCimiratonUA2.UseVisualStyleBackColor = False
        '
        'cbCimiratonUA1
        '
        Me.cbCimiratonUA1.BackColor = System.Drawing.SystemColors.Control
        Me.cbCimiratonUA1.Checked = True
        Me.cbCimiratonUA1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbCimiratonUA1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbCimiratonUA1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbCimiratonUA1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.cbCimiratonUA1.Location = New System.Drawing.Point(48, 280)
        Me.cbCimiratonUA1.Name = "cbCimiratonUA1"
        Me.cbCimiratonUA1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbCimiratonUA1.Size = New System.Drawing.Size(121, 17)
        Me.cbCimiratonUA1.TabIndex = 5
        Me.cbCimiratonUA1.Tag = "CNYOMTATAS_KUA1"
        Me.cbCimiratonUA1.Text = "Ügyféladat 1"
        Me.cbCimiratonUA1.UseVisualStyleBackColor = False
        '
        'cbCimiratonTel
        '
        Me.cbCimiratonTel.BackColor = System.Drawing.SystemColors.Control
        Me.cbCimiratonTel.Checked = True
        Me.cbCimiratonTel.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbCimiratonTel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbCimiratonTel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbCimiratonTel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.cbCimiratonTel.Location = New System.Drawing.Point(184, 224)
        Me.cbCimiratonTel.Name = "cbCimiratonTel"
        Me.cbCimiratonTel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbCimiratonTel.Size = New System.Drawing.Size(121, 17)
        Me.cbCimiratonTel.TabIndex = 4
        Me.cbCimiratonTel.Tag = "CNYOMTATAS_TEL"
        Me.cbCimiratonTel.Text = "Telefonszám"
        Me.cbCimiratonTel.UseVisualStyleBackColor = False
        '
        'cbCimiratonEmail
        '
        Me.cbCimiratonEmail.BackColor = System.Drawing.SystemColors.Control
        Me.cbCimiratonEmail.Checked = True
        Me.cbCimiratonEmail.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbCimiratonEmail.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbCimiratonEmail.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbCimiratonEmail.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.cbCimiratonEmail.Location = New System.Drawing.Point(48, 224)
        Me.cbCimiratonEmail.Name = "cbCimiratonEmail"
        Me.cbCimiratonEmail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbCimiratonEmail.Size = New System.Drawing.Size(121, 17)
        Me.cbCimiratonEmail.TabIndex = 3
        Me.cbCimiratonEmail.Tag = "CNYOMTATAS_EMAIL"
        Me.cbCimiratonEmail.Text = "E-mail cím"
        Me.cbCimiratonEmail.UseVisualStyleBackColor = False
        '
        'cbKR_PUA1
        '
        Me.cbKR_PUA1.BackColor = System.Drawing.SystemColors.Control
        Me.cbKR_PUA1.Checked = True
        Me.cbKR_PUA1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbKR_PUA1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbKR_PUA1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbKR_PUA1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.cbKR_PUA1.Location = New System.Drawing.Point(48, 80)
        Me.cbKR_PUA1.Name = "cbKR_PUA1"
        Me.cbKR_PUA1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbKR_PUA1.Size = New System.Drawing.Size(130, 17)
        Me.cbKR_PUA1.TabIndex = 0
        Me.cbKR_PUA1.Tag = "KR_PUA1"
        Me.cbKR_PUA1.Text = "Partner ügyféladat 1"
        Me.cbKR_PUA1.UseVisualStyleBackColor = False
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(454, 9)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(244, 16)
        Me.Label10.TabIndex = 22
        Me.Label10.Text = "4. TÁJÉKOZTATÓ E-MAIL KÜLDÉS"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(128, 392)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(41, 17)
        Me.Label9.TabIndex = 20
        Me.Label9.Text = "db"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(32, 344)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(401, 25)
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "Figyelmeztető üzenet megjelenítése, ha a felhasználható ragszámok darabszáma kev" & _
            "esebb, mint a beállított érték"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(16, 312)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(417, 17)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "3. FIGYELMEZTETŐ ÜZENET"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(32, 256)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(401, 17)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "Egyéb adatok megjelenítése a címiraton"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(32, 200)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(401, 17)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "Címzett elérhetőségeinek megjelenítése a címiraton"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(16, 168)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(417, 17)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "2. CÍMIRAT NYOMTATÁS"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(32, 112)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(401, 17)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Automatikus tömeg"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(32, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(401, 33)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "Partner lista Ügyféladat mezőiben rögzített információ automatikus megjelenítése ú" & _
            "j küldemény rögzítése során az ügyféladat mezőkben"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(16, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(417, 17)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "1. KÜLDEMÉNY RÖGZÍTÉS"
        '
        'HelpProvider
        '
        Me.HelpProvider.HelpNamespace = "midabex.chm"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(454, 168)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(223, 17)
        Me.Label11.TabIndex = 23
        Me.Label11.Text = "5. ADATBÁZIS MŰVELETEK"
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.Filter = "Access file(*.mdb)|*.mdb"
        '
        'cbSEND_EMAIL_FJCLOSE
        '
        Me.cbSEND_EMAIL_FJCLOSE.BackColor = System.Drawing.SystemColors.Control
        Me.cbSEND_EMAIL_FJCLOSE.Checked = True
        Me.cbSEND_EMAIL_FJCLOSE.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbSEND_EMAIL_FJCLOSE.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbSEND_EMAIL_FJCLOSE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSEND_EMAIL_FJCLOSE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.cbSEND_EMAIL_FJCLOSE.Location = New System.Drawing.Point(469, 129)
        Me.cbSEND_EMAIL_FJCLOSE.Name = "cbSEND_EMAIL_FJCLOSE"
        Me.cbSEND_EMAIL_FJCLOSE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbSEND_EMAIL_FJCLOSE.Size = New System.Drawing.Size(397, 26)
        Me.cbSEND_EMAIL_FJCLOSE.TabIndex = 26
        Me.cbSEND_EMAIL_FJCLOSE.Tag = "IS_SEND_EMAIL_FJCLOSE"
        Me.cbSEND_EMAIL_FJCLOSE.Text = "Aktív"
        Me.cbSEND_EMAIL_FJCLOSE.UseVisualStyleBackColor = False
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(454, 312)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(223, 17)
        Me.Label12.TabIndex = 28
        Me.Label12.Text = "6. FELADÓ JEGYZÉK"
        '
        'chbSendJegyzek
        '
        Me.chbSendJegyzek.BackColor = System.Drawing.SystemColors.Control
        Me.chbSendJegyzek.Cursor = System.Windows.Forms.Cursors.Default
        Me.chbSendJegyzek.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chbSendJegyzek.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.chbSendJegyzek.Location = New System.Drawing.Point(467, 384)
        Me.chbSendJegyzek.Name = "chbSendJegyzek"
        Me.chbSendJegyzek.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chbSendJegyzek.Size = New System.Drawing.Size(327, 17)
        Me.chbSendJegyzek.TabIndex = 29
        Me.chbSendJegyzek.Tag = "IS_MAKE_EJEGYZEK_SILENT"
        Me.chbSendJegyzek.Text = "Aktív"
        Me.chbSendJegyzek.UseVisualStyleBackColor = False
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(454, 95)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(312, 34)
        Me.Label13.TabIndex = 31
        Me.Label13.Text = "Tájékoztató e-mail küldése feladó jegyzék lezárásakor a címzettek részére."
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(454, 200)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(333, 17)
        Me.Label15.TabIndex = 33
        Me.Label15.Text = "Jelenlegi  profil és adatok törlése"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(466, 344)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(328, 31)
        Me.Label16.TabIndex = 34
        Me.Label16.Text = "Automatikus e-feladójegyzék készítés és küldés a jegyzék lezárásakor"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(454, 40)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(401, 18)
        Me.Label17.TabIndex = 35
        Me.Label17.Text = "Általános"
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.SystemColors.Control
        Me.btnOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnOK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnOK.Image = CType(resources.GetObject("btnOK.Image"), System.Drawing.Image)
        Me.btnOK.Location = New System.Drawing.Point(326, 431)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnOK.Size = New System.Drawing.Size(81, 33)
        Me.btnOK.TabIndex = 10
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnOK.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancel.Image = CType(resources.GetObject("btnCancel.Image"), System.Drawing.Image)
        Me.btnCancel.Location = New System.Drawing.Point(425, 431)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCancel.Size = New System.Drawing.Size(81, 33)
        Me.btnCancel.TabIndex = 11
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'btnEFeladoJegyzekBeallitas
        '
        Me.btnEFeladoJegyzekBeallitas.Image = CType(resources.GetObject("btnEFeladoJegyzekBeallitas.Image"), System.Drawing.Image)
        Me.btnEFeladoJegyzekBeallitas.Location = New System.Drawing.Point(519, 378)
        Me.btnEFeladoJegyzekBeallitas.Name = "btnEFeladoJegyzekBeallitas"
        Me.btnEFeladoJegyzekBeallitas.Size = New System.Drawing.Size(107, 23)
        Me.btnEFeladoJegyzekBeallitas.TabIndex = 30
        Me.btnEFeladoJegyzekBeallitas.UseVisualStyleBackColor = True
        '
        'btnEmailTemplate
        '
        Me.btnEmailTemplate.Image = CType(resources.GetObject("btnEmailTemplate.Image"), System.Drawing.Image)
        Me.btnEmailTemplate.Location = New System.Drawing.Point(519, 130)
        Me.btnEmailTemplate.Name = "btnEmailTemplate"
        Me.btnEmailTemplate.Size = New System.Drawing.Size(107, 23)
        Me.btnEmailTemplate.TabIndex = 27
        Me.btnEmailTemplate.UseVisualStyleBackColor = True
        '
        'btnDbDelete
        '
        Me.btnDbDelete.BackColor = System.Drawing.Color.Transparent
        Me.btnDbDelete.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnDbDelete.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte), True)
        Me.btnDbDelete.ForeColor = System.Drawing.Color.White
        Me.btnDbDelete.Image = CType(resources.GetObject("btnDbDelete.Image"), System.Drawing.Image)
        Me.btnDbDelete.Location = New System.Drawing.Point(465, 224)
        Me.btnDbDelete.Name = "btnDbDelete"
        Me.btnDbDelete.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnDbDelete.Size = New System.Drawing.Size(131, 25)
        Me.btnDbDelete.TabIndex = 25
        Me.btnDbDelete.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnDbDelete.UseVisualStyleBackColor = False
        '
        'btnSettingsEMail
        '
        Me.btnSettingsEMail.BackColor = System.Drawing.SystemColors.Control
        Me.btnSettingsEMail.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnSettingsEMail.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSettingsEMail.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSettingsEMail.Image = CType(resources.GetObject("btnSettingsEMail.Image"), System.Drawing.Image)
        Me.btnSettingsEMail.Location = New System.Drawing.Point(469, 61)
        Me.btnSettingsEMail.Name = "btnSettingsEMail"
        Me.btnSettingsEMail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnSettingsEMail.Size = New System.Drawing.Size(127, 25)
        Me.btnSettingsEMail.TabIndex = 21
        Me.btnSettingsEMail.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSettingsEMail.UseVisualStyleBackColor = False
        '
        'frmSettings
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(806, 473)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.btnEFeladoJegyzekBeallitas)
        Me.Controls.Add(Me.chbSendJegyzek)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.btnEmailTemplate)
        Me.Controls.Add(Me.cbSEND_EMAIL_FJCLOSE)
        Me.Controls.Add(Me.btnDbDelete)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.btnSettingsEMail)
        Me.Controls.Add(Me.editRMIN)
        Me.Controls.Add(Me.Check2)
        Me.Controls.Add(Me.Check1)
        Me.Controls.Add(Me.cbKR_PUA2)
        Me.Controls.Add(Me.cbKLastWeight)
        Me.Controls.Add(Me.cbCimiratonUA2)
        Me.Controls.Add(Me.cbCimiratonUA1)
        Me.Controls.Add(Me.cbCimiratonTel)
        Me.Controls.Add(Me.cbCimiratonEmail)
        Me.Controls.Add(Me.cbKR_PUA1)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpProvider.SetHelpKeyword(Me, "/contents/settings.html")
        Me.HelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSettings"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Beállítások"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
	Friend WithEvents HelpProvider As System.Windows.Forms.HelpProvider
    Public WithEvents Label11 As System.Windows.Forms.Label
	Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
	Public WithEvents btnDbDelete As System.Windows.Forms.Button
	Public WithEvents cbSEND_EMAIL_FJCLOSE As System.Windows.Forms.CheckBox
    Friend WithEvents btnEmailTemplate As System.Windows.Forms.Button
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents chbSendJegyzek As System.Windows.Forms.CheckBox
    Friend WithEvents btnEFeladoJegyzekBeallitas As System.Windows.Forms.Button
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents Label17 As System.Windows.Forms.Label
#End Region 
End Class

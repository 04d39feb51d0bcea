Partial Friend Class frmNewKuldemeny
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNewKuldemeny))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.frameInfo = New System.Windows.Forms.GroupBox
		Me.editUgyfeladat1 = New System.Windows.Forms.TextBox
		Me.editUgyfeladat2 = New System.Windows.Forms.TextBox
		Me.editMegjegyzes = New System.Windows.Forms.TextBox
		Me.Label5 = New System.Windows.Forms.Label
		Me.Label6 = New System.Windows.Forms.Label
		Me.Label7 = New System.Windows.Forms.Label
		Me.Label9 = New System.Windows.Forms.Label
		Me.frameCimzett = New System.Windows.Forms.GroupBox
		Me.editTelepules = New System.Windows.Forms.TextBox
		Me.lblCimzetKuldText = New System.Windows.Forms.Label
		Me.lblCimzetKuldCounter = New System.Windows.Forms.Label
		Me.Panel2 = New System.Windows.Forms.Panel
		Me.editPartnerkod = New System.Windows.Forms.TextBox
		Me.Panel1 = New System.Windows.Forms.Panel
		Me.editNev = New System.Windows.Forms.TextBox
		Me.editTelefon = New System.Windows.Forms.TextBox
		Me.editEmail = New System.Windows.Forms.TextBox
		Me.editIrsz = New System.Windows.Forms.TextBox
		Me.editCim = New System.Windows.Forms.TextBox
		Me.cmbNev = New System.Windows.Forms.ComboBox
		Me.cmbIrszTelep = New System.Windows.Forms.ComboBox
		Me.labelStep1 = New System.Windows.Forms.Label
		Me.Label19 = New System.Windows.Forms.Label
		Me.Label18 = New System.Windows.Forms.Label
		Me.Label17 = New System.Windows.Forms.Label
		Me.Label8 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.timerK_EFC = New System.Windows.Forms.Timer(components)
		Me.frameDijszamitas = New System.Windows.Forms.GroupBox
		Me.cbK_EFC = New System.Windows.Forms.CheckBox
		Me.frameK_EFC = New System.Windows.Forms.GroupBox
		Me.editK_EFC = New System.Windows.Forms.TextBox
		Me._rbK_EFC_0 = New System.Windows.Forms.RadioButton
		Me._rbK_EFC_1 = New System.Windows.Forms.RadioButton
		Me.editSuly = New System.Windows.Forms.TextBox
		Me.frameK_UV = New System.Windows.Forms.GroupBox
		Me.cbK_UV = New System.Windows.Forms.CheckBox
		Me.editK_UV = New System.Windows.Forms.TextBox
		Me.frameK_ENY = New System.Windows.Forms.GroupBox
		Me.cbK_ENY = New System.Windows.Forms.CheckBox
		Me.editK_ENY = New System.Windows.Forms.TextBox
		Me.cbK_AA = New System.Windows.Forms.CheckBox
		Me.cbK_MSZ = New System.Windows.Forms.CheckBox
		Me.cbK_DU = New System.Windows.Forms.CheckBox
		Me.cbK_BER = New System.Windows.Forms.CheckBox
		Me.cbK_TER = New System.Windows.Forms.CheckBox
		Me.cbK_TOR = New System.Windows.Forms.CheckBox
		Me.cbK_TEV = New System.Windows.Forms.CheckBox
		Me.cbK_SKZ = New System.Windows.Forms.CheckBox
		Me.cbK_UK = New System.Windows.Forms.CheckBox
		Me.labelStep2 = New System.Windows.Forms.Label
		Me.labelSzallitmanyDij = New System.Windows.Forms.Label
		Me.Labelszdij = New System.Windows.Forms.Label
		Me.LabelDijszam = New System.Windows.Forms.Label
		Me.lbBruttoNetto = New System.Windows.Forms.Label
		Me.Label14 = New System.Windows.Forms.Label
		Me.Labeladij = New System.Windows.Forms.Label
		Me.labelAlapdij = New System.Windows.Forms.Label
		Me.Labeltdij = New System.Windows.Forms.Label
		Me.labelSzolgdij = New System.Windows.Forms.Label
		Me.Labelodij = New System.Windows.Forms.Label
		Me.labelOsszesen = New System.Windows.Forms.Label
		Me.Label13 = New System.Windows.Forms.Label
		Me.Label12 = New System.Windows.Forms.Label
		Me.Label11 = New System.Windows.Forms.Label
		Me.Label10 = New System.Windows.Forms.Label
		Me.Label16 = New System.Windows.Forms.Label
		Me.Label15 = New System.Windows.Forms.Label
		Me.HelpProvider = New System.Windows.Forms.HelpProvider
		Me.btnOKandNew = New System.Windows.Forms.Button
		Me.btnPluszCsomag = New System.Windows.Forms.Button
		Me.btnOK = New System.Windows.Forms.Button
		Me.btnCancel = New System.Windows.Forms.Button
		Me.frameInfo.SuspendLayout()
		Me.frameCimzett.SuspendLayout()
		Me.Panel1.SuspendLayout()
		Me.frameDijszamitas.SuspendLayout()
		Me.frameK_EFC.SuspendLayout()
		Me.frameK_UV.SuspendLayout()
		Me.frameK_ENY.SuspendLayout()
		Me.SuspendLayout()
		'
		'frameInfo
		'
		Me.frameInfo.BackColor = System.Drawing.SystemColors.Control
		Me.frameInfo.Controls.Add(Me.editUgyfeladat1)
		Me.frameInfo.Controls.Add(Me.editUgyfeladat2)
		Me.frameInfo.Controls.Add(Me.editMegjegyzes)
		Me.frameInfo.Controls.Add(Me.Label5)
		Me.frameInfo.Controls.Add(Me.Label6)
		Me.frameInfo.Controls.Add(Me.Label7)
		Me.frameInfo.Controls.Add(Me.Label9)
		Me.frameInfo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frameInfo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frameInfo.Location = New System.Drawing.Point(8, 304)
		Me.frameInfo.Name = "frameInfo"
		Me.frameInfo.Padding = New System.Windows.Forms.Padding(0)
		Me.frameInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frameInfo.Size = New System.Drawing.Size(369, 201)
		Me.frameInfo.TabIndex = 20
		Me.frameInfo.TabStop = False
		'
		'editUgyfeladat1
		'
		Me.editUgyfeladat1.AcceptsReturn = True
		Me.editUgyfeladat1.BackColor = System.Drawing.SystemColors.Window
		Me.editUgyfeladat1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.editUgyfeladat1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.editUgyfeladat1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.editUgyfeladat1.Location = New System.Drawing.Point(88, 40)
		Me.editUgyfeladat1.MaxLength = 40
		Me.editUgyfeladat1.Multiline = True
		Me.editUgyfeladat1.Name = "editUgyfeladat1"
		Me.editUgyfeladat1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.editUgyfeladat1.Size = New System.Drawing.Size(265, 51)
		Me.editUgyfeladat1.TabIndex = 21
		'
		'editUgyfeladat2
		'
		Me.editUgyfeladat2.AcceptsReturn = True
		Me.editUgyfeladat2.BackColor = System.Drawing.SystemColors.Window
		Me.editUgyfeladat2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.editUgyfeladat2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.editUgyfeladat2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.editUgyfeladat2.Location = New System.Drawing.Point(88, 96)
		Me.editUgyfeladat2.MaxLength = 40
		Me.editUgyfeladat2.Multiline = True
		Me.editUgyfeladat2.Name = "editUgyfeladat2"
		Me.editUgyfeladat2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.editUgyfeladat2.Size = New System.Drawing.Size(265, 51)
		Me.editUgyfeladat2.TabIndex = 22
		'
		'editMegjegyzes
		'
		Me.editMegjegyzes.AcceptsReturn = True
		Me.editMegjegyzes.BackColor = System.Drawing.SystemColors.Window
		Me.editMegjegyzes.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.editMegjegyzes.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.editMegjegyzes.ForeColor = System.Drawing.SystemColors.WindowText
		Me.editMegjegyzes.Location = New System.Drawing.Point(88, 152)
		Me.editMegjegyzes.MaxLength = 20
		Me.editMegjegyzes.Multiline = True
		Me.editMegjegyzes.Name = "editMegjegyzes"
		Me.editMegjegyzes.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.editMegjegyzes.Size = New System.Drawing.Size(265, 35)
		Me.editMegjegyzes.TabIndex = 23
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
		Me.Label5.Location = New System.Drawing.Point(3, 40)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(70, 17)
		Me.Label5.TabIndex = 67
		Me.Label5.Text = "Ügyféladat 1"
		Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label6
		'
		Me.Label6.BackColor = System.Drawing.SystemColors.Control
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
		Me.Label6.Location = New System.Drawing.Point(3, 96)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(70, 17)
		Me.Label6.TabIndex = 66
		Me.Label6.Text = "Ügyféladat 2"
		Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label7
		'
		Me.Label7.BackColor = System.Drawing.SystemColors.Control
		Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
		Me.Label7.Location = New System.Drawing.Point(8, 152)
		Me.Label7.Name = "Label7"
		Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label7.Size = New System.Drawing.Size(65, 17)
		Me.Label7.TabIndex = 65
		Me.Label7.Text = "Megjegyzés"
		Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label9
		'
		Me.Label9.BackColor = System.Drawing.SystemColors.Control
		Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
		Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Label9.Location = New System.Drawing.Point(8, 16)
		Me.Label9.Name = "Label9"
		Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label9.Size = New System.Drawing.Size(161, 17)
		Me.Label9.TabIndex = 64
		Me.Label9.Text = "TOVÁBBI INFORMÁCIÓK"
		'
		'frameCimzett
		'
		Me.frameCimzett.BackColor = System.Drawing.SystemColors.Control
		Me.frameCimzett.Controls.Add(Me.editTelepules)
		Me.frameCimzett.Controls.Add(Me.lblCimzetKuldText)
		Me.frameCimzett.Controls.Add(Me.lblCimzetKuldCounter)
		Me.frameCimzett.Controls.Add(Me.Panel2)
		Me.frameCimzett.Controls.Add(Me.editPartnerkod)
		Me.frameCimzett.Controls.Add(Me.Panel1)
		Me.frameCimzett.Controls.Add(Me.editTelefon)
		Me.frameCimzett.Controls.Add(Me.editEmail)
		Me.frameCimzett.Controls.Add(Me.editIrsz)
		Me.frameCimzett.Controls.Add(Me.editCim)
		Me.frameCimzett.Controls.Add(Me.cmbNev)
		Me.frameCimzett.Controls.Add(Me.cmbIrszTelep)
		Me.frameCimzett.Controls.Add(Me.labelStep1)
		Me.frameCimzett.Controls.Add(Me.Label19)
		Me.frameCimzett.Controls.Add(Me.Label18)
		Me.frameCimzett.Controls.Add(Me.Label17)
		Me.frameCimzett.Controls.Add(Me.Label8)
		Me.frameCimzett.Controls.Add(Me.Label4)
		Me.frameCimzett.Controls.Add(Me.Label3)
		Me.frameCimzett.Controls.Add(Me.Label2)
		Me.frameCimzett.Controls.Add(Me.Label1)
		Me.frameCimzett.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frameCimzett.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frameCimzett.Location = New System.Drawing.Point(8, 24)
		Me.frameCimzett.Name = "frameCimzett"
		Me.frameCimzett.Padding = New System.Windows.Forms.Padding(0)
		Me.frameCimzett.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frameCimzett.Size = New System.Drawing.Size(369, 274)
		Me.frameCimzett.TabIndex = 10
		Me.frameCimzett.TabStop = False
		'
		'editTelepules
		'
		Me.editTelepules.AcceptsReturn = True
		Me.editTelepules.BackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(190, Byte), Integer))
		Me.editTelepules.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.editTelepules.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.editTelepules.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.editTelepules.ForeColor = System.Drawing.SystemColors.WindowText
		Me.editTelepules.Location = New System.Drawing.Point(139, 141)
		Me.editTelepules.MaxLength = 35
		Me.editTelepules.Name = "editTelepules"
		Me.editTelepules.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.editTelepules.Size = New System.Drawing.Size(193, 13)
		Me.editTelepules.TabIndex = 14
		'
		'lblCimzetKuldText
		'
		Me.lblCimzetKuldText.BackColor = System.Drawing.SystemColors.Control
		Me.lblCimzetKuldText.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCimzetKuldText.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCimzetKuldText.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
		Me.lblCimzetKuldText.Location = New System.Drawing.Point(6, 255)
		Me.lblCimzetKuldText.Name = "lblCimzetKuldText"
		Me.lblCimzetKuldText.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCimzetKuldText.Size = New System.Drawing.Size(198, 17)
		Me.lblCimzetKuldText.TabIndex = 74
		Me.lblCimzetKuldText.Text = "Címhez rögzített csomagok száma:"
		Me.lblCimzetKuldText.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.lblCimzetKuldText.Visible = False
		'
		'lblCimzetKuldCounter
		'
		Me.lblCimzetKuldCounter.BackColor = System.Drawing.SystemColors.Control
		Me.lblCimzetKuldCounter.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCimzetKuldCounter.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCimzetKuldCounter.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
		Me.lblCimzetKuldCounter.Location = New System.Drawing.Point(238, 255)
		Me.lblCimzetKuldCounter.Name = "lblCimzetKuldCounter"
		Me.lblCimzetKuldCounter.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCimzetKuldCounter.Size = New System.Drawing.Size(94, 17)
		Me.lblCimzetKuldCounter.TabIndex = 73
		Me.lblCimzetKuldCounter.Text = "0"
		Me.lblCimzetKuldCounter.Visible = False
		'
		'Panel2
		'
		Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(190, Byte), Integer))
		Me.Panel2.Location = New System.Drawing.Point(139, 139)
		Me.Panel2.Name = "Panel2"
		Me.Panel2.Size = New System.Drawing.Size(193, 17)
		Me.Panel2.TabIndex = 72
		'
		'editPartnerkod
		'
		Me.editPartnerkod.AcceptsReturn = True
		Me.editPartnerkod.BackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(190, Byte), Integer))
		Me.editPartnerkod.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.editPartnerkod.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.editPartnerkod.ForeColor = System.Drawing.SystemColors.WindowText
		Me.editPartnerkod.Location = New System.Drawing.Point(88, 45)
		Me.editPartnerkod.MaxLength = 16
		Me.editPartnerkod.Name = "editPartnerkod"
		Me.editPartnerkod.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.editPartnerkod.Size = New System.Drawing.Size(265, 20)
		Me.editPartnerkod.TabIndex = 11
		'
		'Panel1
		'
		Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(190, Byte), Integer))
		Me.Panel1.Controls.Add(Me.editNev)
		Me.Panel1.Location = New System.Drawing.Point(90, 83)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Size = New System.Drawing.Size(242, 17)
		Me.Panel1.TabIndex = 12
		'
		'editNev
		'
		Me.editNev.AcceptsReturn = True
		Me.editNev.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.editNev.BackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(190, Byte), Integer))
		Me.editNev.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.editNev.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.editNev.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.editNev.ForeColor = System.Drawing.SystemColors.WindowText
		Me.editNev.Location = New System.Drawing.Point(3, 3)
		Me.editNev.MaxLength = 70
		Me.editNev.Name = "editNev"
		Me.editNev.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.editNev.Size = New System.Drawing.Size(239, 13)
		Me.editNev.TabIndex = 12
		'
		'editTelefon
		'
		Me.editTelefon.AcceptsReturn = True
		Me.editTelefon.BackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(190, Byte), Integer))
		Me.editTelefon.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.editTelefon.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.editTelefon.ForeColor = System.Drawing.SystemColors.WindowText
		Me.editTelefon.Location = New System.Drawing.Point(88, 232)
		Me.editTelefon.MaxLength = 64
		Me.editTelefon.Name = "editTelefon"
		Me.editTelefon.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.editTelefon.Size = New System.Drawing.Size(265, 20)
		Me.editTelefon.TabIndex = 17
		'
		'editEmail
		'
		Me.editEmail.AcceptsReturn = True
		Me.editEmail.BackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(190, Byte), Integer))
		Me.editEmail.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.editEmail.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.editEmail.ForeColor = System.Drawing.SystemColors.WindowText
		Me.editEmail.Location = New System.Drawing.Point(88, 200)
		Me.editEmail.MaxLength = 128
		Me.editEmail.Name = "editEmail"
		Me.editEmail.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.editEmail.Size = New System.Drawing.Size(265, 20)
		Me.editEmail.TabIndex = 16
		'
		'editIrsz
		'
		Me.editIrsz.AcceptsReturn = True
		Me.editIrsz.BackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(190, Byte), Integer))
		Me.editIrsz.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.editIrsz.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.editIrsz.ForeColor = System.Drawing.SystemColors.WindowText
		Me.editIrsz.Location = New System.Drawing.Point(88, 136)
		Me.editIrsz.MaxLength = 4
		Me.editIrsz.Name = "editIrsz"
		Me.editIrsz.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.editIrsz.Size = New System.Drawing.Size(49, 20)
		Me.editIrsz.TabIndex = 13
		Me.editIrsz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'editCim
		'
		Me.editCim.AcceptsReturn = True
		Me.editCim.BackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(190, Byte), Integer))
		Me.editCim.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.editCim.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.editCim.ForeColor = System.Drawing.SystemColors.WindowText
		Me.editCim.Location = New System.Drawing.Point(88, 168)
		Me.editCim.MaxLength = 45
		Me.editCim.Name = "editCim"
		Me.editCim.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.editCim.Size = New System.Drawing.Size(265, 20)
		Me.editCim.TabIndex = 15
		'
		'cmbNev
		'
		Me.cmbNev.BackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(190, Byte), Integer))
		Me.cmbNev.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbNev.DisplayMember = "value"
		Me.cmbNev.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbNev.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbNev.Location = New System.Drawing.Point(88, 80)
		Me.cmbNev.Name = "cmbNev"
		Me.cmbNev.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbNev.Size = New System.Drawing.Size(265, 22)
		Me.cmbNev.TabIndex = 0
		Me.cmbNev.TabStop = False
		Me.cmbNev.ValueMember = "key"
		'
		'cmbIrszTelep
		'
		Me.cmbIrszTelep.BackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(190, Byte), Integer))
		Me.cmbIrszTelep.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbIrszTelep.DisplayMember = "telepules"
		Me.cmbIrszTelep.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbIrszTelep.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbIrszTelep.Location = New System.Drawing.Point(136, 136)
		Me.cmbIrszTelep.Name = "cmbIrszTelep"
		Me.cmbIrszTelep.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbIrszTelep.Size = New System.Drawing.Size(217, 22)
		Me.cmbIrszTelep.TabIndex = 5
		Me.cmbIrszTelep.TabStop = False
		Me.cmbIrszTelep.ValueMember = "id"
		'
		'labelStep1
		'
		Me.labelStep1.BackColor = System.Drawing.SystemColors.Control
		Me.labelStep1.Cursor = System.Windows.Forms.Cursors.Default
		Me.labelStep1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
		Me.labelStep1.ForeColor = System.Drawing.Color.Red
		Me.labelStep1.Location = New System.Drawing.Point(288, 16)
		Me.labelStep1.Name = "labelStep1"
		Me.labelStep1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.labelStep1.Size = New System.Drawing.Size(73, 17)
		Me.labelStep1.TabIndex = 70
		Me.labelStep1.Text = "1. lépés"
		Me.labelStep1.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.labelStep1.Visible = False
		'
		'Label19
		'
		Me.Label19.BackColor = System.Drawing.SystemColors.Control
		Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label19.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
		Me.Label19.Location = New System.Drawing.Point(16, 48)
		Me.Label19.Name = "Label19"
		Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label19.Size = New System.Drawing.Size(65, 17)
		Me.Label19.TabIndex = 58
		Me.Label19.Text = "Partnerkód"
		Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label18
		'
		Me.Label18.BackColor = System.Drawing.SystemColors.Control
		Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label18.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
		Me.Label18.Location = New System.Drawing.Point(16, 232)
		Me.Label18.Name = "Label18"
		Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label18.Size = New System.Drawing.Size(65, 17)
		Me.Label18.TabIndex = 56
		Me.Label18.Text = "Telefon"
		Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label17
		'
		Me.Label17.BackColor = System.Drawing.SystemColors.Control
		Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label17.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
		Me.Label17.Location = New System.Drawing.Point(16, 200)
		Me.Label17.Name = "Label17"
		Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label17.Size = New System.Drawing.Size(65, 17)
		Me.Label17.TabIndex = 54
		Me.Label17.Text = "E-mail"
		Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label8
		'
		Me.Label8.BackColor = System.Drawing.SystemColors.Control
		Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
		Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Label8.Location = New System.Drawing.Point(8, 16)
		Me.Label8.Name = "Label8"
		Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label8.Size = New System.Drawing.Size(161, 17)
		Me.Label8.TabIndex = 35
		Me.Label8.Text = "CÍMZETT ADATAI"
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
		Me.Label4.Location = New System.Drawing.Point(64, 112)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(65, 17)
		Me.Label4.TabIndex = 34
		Me.Label4.Text = "Irányítószám"
		Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
		Me.Label3.Location = New System.Drawing.Point(16, 168)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(65, 17)
		Me.Label3.TabIndex = 33
		Me.Label3.Text = "Cím"
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
		Me.Label2.Location = New System.Drawing.Point(136, 112)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(53, 17)
		Me.Label2.TabIndex = 32
		Me.Label2.Text = "Település"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
		Me.Label1.Location = New System.Drawing.Point(16, 80)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(65, 17)
		Me.Label1.TabIndex = 31
		Me.Label1.Text = "Név"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'timerK_EFC
		'
		Me.timerK_EFC.Interval = 750
		'
		'frameDijszamitas
		'
		Me.frameDijszamitas.BackColor = System.Drawing.SystemColors.Control
		Me.frameDijszamitas.Controls.Add(Me.cbK_EFC)
		Me.frameDijszamitas.Controls.Add(Me.frameK_EFC)
		Me.frameDijszamitas.Controls.Add(Me.editSuly)
		Me.frameDijszamitas.Controls.Add(Me.frameK_UV)
		Me.frameDijszamitas.Controls.Add(Me.frameK_ENY)
		Me.frameDijszamitas.Controls.Add(Me.cbK_AA)
		Me.frameDijszamitas.Controls.Add(Me.cbK_MSZ)
		Me.frameDijszamitas.Controls.Add(Me.cbK_DU)
		Me.frameDijszamitas.Controls.Add(Me.cbK_BER)
		Me.frameDijszamitas.Controls.Add(Me.cbK_TER)
		Me.frameDijszamitas.Controls.Add(Me.cbK_TOR)
		Me.frameDijszamitas.Controls.Add(Me.cbK_TEV)
		Me.frameDijszamitas.Controls.Add(Me.cbK_SKZ)
		Me.frameDijszamitas.Controls.Add(Me.cbK_UK)
		Me.frameDijszamitas.Controls.Add(Me.labelStep2)
		Me.frameDijszamitas.Controls.Add(Me.labelSzallitmanyDij)
		Me.frameDijszamitas.Controls.Add(Me.Labelszdij)
		Me.frameDijszamitas.Controls.Add(Me.LabelDijszam)
		Me.frameDijszamitas.Controls.Add(Me.lbBruttoNetto)
		Me.frameDijszamitas.Controls.Add(Me.Label14)
		Me.frameDijszamitas.Controls.Add(Me.Labeladij)
		Me.frameDijszamitas.Controls.Add(Me.labelAlapdij)
		Me.frameDijszamitas.Controls.Add(Me.Labeltdij)
		Me.frameDijszamitas.Controls.Add(Me.labelSzolgdij)
		Me.frameDijszamitas.Controls.Add(Me.Labelodij)
		Me.frameDijszamitas.Controls.Add(Me.labelOsszesen)
		Me.frameDijszamitas.Controls.Add(Me.Label13)
		Me.frameDijszamitas.Controls.Add(Me.Label12)
		Me.frameDijszamitas.Controls.Add(Me.Label11)
		Me.frameDijszamitas.Controls.Add(Me.Label10)
		Me.frameDijszamitas.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frameDijszamitas.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frameDijszamitas.Location = New System.Drawing.Point(384, 24)
		Me.frameDijszamitas.Name = "frameDijszamitas"
		Me.frameDijszamitas.Padding = New System.Windows.Forms.Padding(0)
		Me.frameDijszamitas.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frameDijszamitas.Size = New System.Drawing.Size(361, 481)
		Me.frameDijszamitas.TabIndex = 30
		Me.frameDijszamitas.TabStop = False
		'
		'cbK_EFC
		'
		Me.cbK_EFC.BackColor = System.Drawing.SystemColors.Control
		Me.cbK_EFC.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbK_EFC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbK_EFC.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cbK_EFC.Location = New System.Drawing.Point(120, 288)
		Me.cbK_EFC.Name = "cbK_EFC"
		Me.cbK_EFC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbK_EFC.Size = New System.Drawing.Size(97, 17)
		Me.cbK_EFC.TabIndex = 45
		Me.cbK_EFC.Text = "E-Előrejelzés"
		Me.cbK_EFC.UseVisualStyleBackColor = False
		'
		'frameK_EFC
		'
		Me.frameK_EFC.BackColor = System.Drawing.SystemColors.Control
		Me.frameK_EFC.Controls.Add(Me.editK_EFC)
		Me.frameK_EFC.Controls.Add(Me._rbK_EFC_0)
		Me.frameK_EFC.Controls.Add(Me._rbK_EFC_1)
		Me.frameK_EFC.Enabled = False
		Me.frameK_EFC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frameK_EFC.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frameK_EFC.Location = New System.Drawing.Point(120, 304)
		Me.frameK_EFC.Name = "frameK_EFC"
		Me.frameK_EFC.Padding = New System.Windows.Forms.Padding(0)
		Me.frameK_EFC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frameK_EFC.Size = New System.Drawing.Size(233, 65)
		Me.frameK_EFC.TabIndex = 42
		Me.frameK_EFC.TabStop = False
		'
		'editK_EFC
		'
		Me.editK_EFC.AcceptsReturn = True
		Me.editK_EFC.BackColor = System.Drawing.SystemColors.Window
		Me.editK_EFC.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.editK_EFC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.editK_EFC.ForeColor = System.Drawing.SystemColors.WindowText
		Me.editK_EFC.Location = New System.Drawing.Point(8, 40)
		Me.editK_EFC.MaxLength = 60
		Me.editK_EFC.Name = "editK_EFC"
		Me.editK_EFC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.editK_EFC.Size = New System.Drawing.Size(217, 20)
		Me.editK_EFC.TabIndex = 48
		Me.editK_EFC.Tag = "K_EFC"
		'
		'_rbK_EFC_0
		'
		Me._rbK_EFC_0.BackColor = System.Drawing.SystemColors.Control
		Me._rbK_EFC_0.Checked = True
		Me._rbK_EFC_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._rbK_EFC_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._rbK_EFC_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._rbK_EFC_0.Location = New System.Drawing.Point(8, 16)
		Me._rbK_EFC_0.Name = "_rbK_EFC_0"
		Me._rbK_EFC_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._rbK_EFC_0.Size = New System.Drawing.Size(97, 17)
		Me._rbK_EFC_0.TabIndex = 46
		Me._rbK_EFC_0.TabStop = True
		Me._rbK_EFC_0.Tag = "K_EFC_TIPUS"
		Me._rbK_EFC_0.Text = "SMS"
		Me._rbK_EFC_0.UseVisualStyleBackColor = False
		'
		'_rbK_EFC_1
		'
		Me._rbK_EFC_1.BackColor = System.Drawing.SystemColors.Control
		Me._rbK_EFC_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._rbK_EFC_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._rbK_EFC_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._rbK_EFC_1.Location = New System.Drawing.Point(120, 16)
		Me._rbK_EFC_1.Name = "_rbK_EFC_1"
		Me._rbK_EFC_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._rbK_EFC_1.Size = New System.Drawing.Size(97, 17)
		Me._rbK_EFC_1.TabIndex = 47
		Me._rbK_EFC_1.TabStop = True
		Me._rbK_EFC_1.Tag = "K_EFC_TIPUS"
		Me._rbK_EFC_1.Text = "E-mail"
		Me._rbK_EFC_1.UseVisualStyleBackColor = False
		'
		'editSuly
		'
		Me.editSuly.AcceptsReturn = True
		Me.editSuly.BackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(190, Byte), Integer))
		Me.editSuly.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.editSuly.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.editSuly.ForeColor = System.Drawing.SystemColors.WindowText
		Me.editSuly.Location = New System.Drawing.Point(64, 72)
		Me.editSuly.MaxLength = 5
		Me.editSuly.Name = "editSuly"
		Me.editSuly.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.editSuly.Size = New System.Drawing.Size(81, 20)
		Me.editSuly.TabIndex = 31
		Me.editSuly.Tag = "suly"
		Me.editSuly.Text = "0"
		Me.editSuly.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'frameK_UV
		'
		Me.frameK_UV.BackColor = System.Drawing.SystemColors.Control
		Me.frameK_UV.Controls.Add(Me.cbK_UV)
		Me.frameK_UV.Controls.Add(Me.editK_UV)
		Me.frameK_UV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frameK_UV.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frameK_UV.Location = New System.Drawing.Point(8, 328)
		Me.frameK_UV.Name = "frameK_UV"
		Me.frameK_UV.Padding = New System.Windows.Forms.Padding(0)
		Me.frameK_UV.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frameK_UV.Size = New System.Drawing.Size(97, 41)
		Me.frameK_UV.TabIndex = 43
		Me.frameK_UV.TabStop = False
		Me.frameK_UV.Text = "Utánvétel"
		'
		'cbK_UV
		'
		Me.cbK_UV.BackColor = System.Drawing.SystemColors.Control
		Me.cbK_UV.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbK_UV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbK_UV.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cbK_UV.Location = New System.Drawing.Point(8, 16)
		Me.cbK_UV.Name = "cbK_UV"
		Me.cbK_UV.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbK_UV.Size = New System.Drawing.Size(17, 17)
		Me.cbK_UV.TabIndex = 43
		Me.cbK_UV.UseVisualStyleBackColor = False
		'
		'editK_UV
		'
		Me.editK_UV.AcceptsReturn = True
		Me.editK_UV.BackColor = System.Drawing.SystemColors.Window
		Me.editK_UV.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.editK_UV.Enabled = False
		Me.editK_UV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.editK_UV.ForeColor = System.Drawing.SystemColors.WindowText
		Me.editK_UV.Location = New System.Drawing.Point(24, 16)
		Me.editK_UV.MaxLength = 6
		Me.editK_UV.Name = "editK_UV"
		Me.editK_UV.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.editK_UV.Size = New System.Drawing.Size(65, 20)
		Me.editK_UV.TabIndex = 44
		Me.editK_UV.Tag = "K_UV"
		Me.editK_UV.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'frameK_ENY
		'
		Me.frameK_ENY.BackColor = System.Drawing.SystemColors.Control
		Me.frameK_ENY.Controls.Add(Me.cbK_ENY)
		Me.frameK_ENY.Controls.Add(Me.editK_ENY)
		Me.frameK_ENY.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frameK_ENY.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frameK_ENY.Location = New System.Drawing.Point(8, 280)
		Me.frameK_ENY.Name = "frameK_ENY"
		Me.frameK_ENY.Padding = New System.Windows.Forms.Padding(0)
		Me.frameK_ENY.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frameK_ENY.Size = New System.Drawing.Size(97, 41)
		Me.frameK_ENY.TabIndex = 41
		Me.frameK_ENY.TabStop = False
		Me.frameK_ENY.Text = "Érték"
		'
		'cbK_ENY
		'
		Me.cbK_ENY.BackColor = System.Drawing.SystemColors.Control
		Me.cbK_ENY.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbK_ENY.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbK_ENY.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cbK_ENY.Location = New System.Drawing.Point(8, 16)
		Me.cbK_ENY.Name = "cbK_ENY"
		Me.cbK_ENY.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbK_ENY.Size = New System.Drawing.Size(17, 17)
		Me.cbK_ENY.TabIndex = 41
		Me.cbK_ENY.UseVisualStyleBackColor = False
		'
		'editK_ENY
		'
		Me.editK_ENY.AcceptsReturn = True
		Me.editK_ENY.BackColor = System.Drawing.SystemColors.Window
		Me.editK_ENY.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.editK_ENY.Enabled = False
		Me.editK_ENY.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.editK_ENY.ForeColor = System.Drawing.SystemColors.WindowText
		Me.editK_ENY.Location = New System.Drawing.Point(24, 16)
		Me.editK_ENY.MaxLength = 6
		Me.editK_ENY.Name = "editK_ENY"
		Me.editK_ENY.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.editK_ENY.Size = New System.Drawing.Size(65, 20)
		Me.editK_ENY.TabIndex = 42
		Me.editK_ENY.Tag = "K_ENY"
		Me.editK_ENY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'cbK_AA
		'
		Me.cbK_AA.Appearance = System.Windows.Forms.Appearance.Button
		Me.cbK_AA.BackColor = System.Drawing.SystemColors.Control
		Me.cbK_AA.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbK_AA.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbK_AA.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cbK_AA.Image = CType(resources.GetObject("cbK_AA.Image"), System.Drawing.Image)
		Me.cbK_AA.Location = New System.Drawing.Point(8, 120)
		Me.cbK_AA.Name = "cbK_AA"
		Me.cbK_AA.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbK_AA.Size = New System.Drawing.Size(81, 73)
		Me.cbK_AA.TabIndex = 32
		Me.cbK_AA.Tag = "K_AA"
		Me.cbK_AA.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.cbK_AA.UseVisualStyleBackColor = False
		'
		'cbK_MSZ
		'
		Me.cbK_MSZ.Appearance = System.Windows.Forms.Appearance.Button
		Me.cbK_MSZ.BackColor = System.Drawing.SystemColors.Control
		Me.cbK_MSZ.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbK_MSZ.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbK_MSZ.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cbK_MSZ.Image = CType(resources.GetObject("cbK_MSZ.Image"), System.Drawing.Image)
		Me.cbK_MSZ.Location = New System.Drawing.Point(96, 200)
		Me.cbK_MSZ.Name = "cbK_MSZ"
		Me.cbK_MSZ.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbK_MSZ.Size = New System.Drawing.Size(81, 73)
		Me.cbK_MSZ.TabIndex = 37
		Me.cbK_MSZ.Tag = "K_MSZ"
		Me.cbK_MSZ.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.cbK_MSZ.UseVisualStyleBackColor = False
		'
		'cbK_DU
		'
		Me.cbK_DU.Appearance = System.Windows.Forms.Appearance.Button
		Me.cbK_DU.BackColor = System.Drawing.SystemColors.Control
		Me.cbK_DU.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbK_DU.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbK_DU.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cbK_DU.Image = CType(resources.GetObject("cbK_DU.Image"), System.Drawing.Image)
		Me.cbK_DU.Location = New System.Drawing.Point(8, 200)
		Me.cbK_DU.Name = "cbK_DU"
		Me.cbK_DU.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbK_DU.Size = New System.Drawing.Size(81, 73)
		Me.cbK_DU.TabIndex = 36
		Me.cbK_DU.Tag = "K_DU"
		Me.cbK_DU.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.cbK_DU.UseVisualStyleBackColor = False
		'
		'cbK_BER
		'
		Me.cbK_BER.BackColor = System.Drawing.SystemColors.Control
		Me.cbK_BER.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbK_BER.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbK_BER.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cbK_BER.Location = New System.Drawing.Point(184, 224)
		Me.cbK_BER.Name = "cbK_BER"
		Me.cbK_BER.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbK_BER.Size = New System.Drawing.Size(153, 17)
		Me.cbK_BER.TabIndex = 39
		Me.cbK_BER.Tag = "K_BER"
		Me.cbK_BER.Text = "Címzett fizet (porto)"
		Me.cbK_BER.UseVisualStyleBackColor = False
		'
		'cbK_TER
		'
		Me.cbK_TER.BackColor = System.Drawing.SystemColors.Control
		Me.cbK_TER.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbK_TER.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbK_TER.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cbK_TER.Location = New System.Drawing.Point(184, 200)
		Me.cbK_TER.Name = "cbK_TER"
		Me.cbK_TER.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbK_TER.Size = New System.Drawing.Size(113, 17)
		Me.cbK_TER.TabIndex = 38
		Me.cbK_TER.Tag = "K_TER"
		Me.cbK_TER.Text = "Terjedelmes"
		Me.cbK_TER.UseVisualStyleBackColor = False
		'
		'cbK_TOR
		'
		Me.cbK_TOR.Appearance = System.Windows.Forms.Appearance.Button
		Me.cbK_TOR.BackColor = System.Drawing.SystemColors.Control
		Me.cbK_TOR.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbK_TOR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbK_TOR.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cbK_TOR.Image = CType(resources.GetObject("cbK_TOR.Image"), System.Drawing.Image)
		Me.cbK_TOR.Location = New System.Drawing.Point(272, 120)
		Me.cbK_TOR.Name = "cbK_TOR"
		Me.cbK_TOR.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbK_TOR.Size = New System.Drawing.Size(81, 73)
		Me.cbK_TOR.TabIndex = 35
		Me.cbK_TOR.Tag = "K_TOR"
		Me.cbK_TOR.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.cbK_TOR.UseVisualStyleBackColor = False
		'
		'cbK_TEV
		'
		Me.cbK_TEV.Appearance = System.Windows.Forms.Appearance.Button
		Me.cbK_TEV.BackColor = System.Drawing.SystemColors.Control
		Me.cbK_TEV.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbK_TEV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbK_TEV.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cbK_TEV.Image = CType(resources.GetObject("cbK_TEV.Image"), System.Drawing.Image)
		Me.cbK_TEV.Location = New System.Drawing.Point(184, 120)
		Me.cbK_TEV.Name = "cbK_TEV"
		Me.cbK_TEV.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbK_TEV.Size = New System.Drawing.Size(81, 73)
		Me.cbK_TEV.TabIndex = 34
		Me.cbK_TEV.Tag = "K_TEV"
		Me.cbK_TEV.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.cbK_TEV.UseVisualStyleBackColor = False
		'
		'cbK_SKZ
		'
		Me.cbK_SKZ.Appearance = System.Windows.Forms.Appearance.Button
		Me.cbK_SKZ.BackColor = System.Drawing.SystemColors.Control
		Me.cbK_SKZ.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbK_SKZ.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbK_SKZ.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cbK_SKZ.Image = CType(resources.GetObject("cbK_SKZ.Image"), System.Drawing.Image)
		Me.cbK_SKZ.Location = New System.Drawing.Point(96, 120)
		Me.cbK_SKZ.Name = "cbK_SKZ"
		Me.cbK_SKZ.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbK_SKZ.Size = New System.Drawing.Size(81, 73)
		Me.cbK_SKZ.TabIndex = 33
		Me.cbK_SKZ.Tag = "K_SKZ"
		Me.cbK_SKZ.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.cbK_SKZ.UseVisualStyleBackColor = False
		'
		'cbK_UK
		'
		Me.cbK_UK.BackColor = System.Drawing.SystemColors.Control
		Me.cbK_UK.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbK_UK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbK_UK.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cbK_UK.Location = New System.Drawing.Point(184, 248)
		Me.cbK_UK.Name = "cbK_UK"
		Me.cbK_UK.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbK_UK.Size = New System.Drawing.Size(121, 17)
		Me.cbK_UK.TabIndex = 40
		Me.cbK_UK.Tag = "K_UK"
		Me.cbK_UK.Text = "Utánküldés"
		Me.cbK_UK.UseVisualStyleBackColor = False
		'
		'labelStep2
		'
		Me.labelStep2.BackColor = System.Drawing.SystemColors.Control
		Me.labelStep2.Cursor = System.Windows.Forms.Cursors.Default
		Me.labelStep2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
		Me.labelStep2.ForeColor = System.Drawing.Color.Red
		Me.labelStep2.Location = New System.Drawing.Point(280, 16)
		Me.labelStep2.Name = "labelStep2"
		Me.labelStep2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.labelStep2.Size = New System.Drawing.Size(73, 17)
		Me.labelStep2.TabIndex = 71
		Me.labelStep2.Text = "2. lépés"
		Me.labelStep2.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.labelStep2.Visible = False
		'
		'labelSzallitmanyDij
		'
		Me.labelSzallitmanyDij.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.labelSzallitmanyDij.Cursor = System.Windows.Forms.Cursors.Default
		Me.labelSzallitmanyDij.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
		Me.labelSzallitmanyDij.ForeColor = System.Drawing.SystemColors.ControlText
		Me.labelSzallitmanyDij.Location = New System.Drawing.Point(224, 456)
		Me.labelSzallitmanyDij.Name = "labelSzallitmanyDij"
		Me.labelSzallitmanyDij.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.labelSzallitmanyDij.Size = New System.Drawing.Size(129, 17)
		Me.labelSzallitmanyDij.TabIndex = 69
		Me.labelSzallitmanyDij.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Labelszdij
		'
		Me.Labelszdij.BackColor = System.Drawing.SystemColors.Control
		Me.Labelszdij.Cursor = System.Windows.Forms.Cursors.Default
		Me.Labelszdij.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
		Me.Labelszdij.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
		Me.Labelszdij.Location = New System.Drawing.Point(64, 456)
		Me.Labelszdij.Name = "Labelszdij"
		Me.Labelszdij.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Labelszdij.Size = New System.Drawing.Size(145, 17)
		Me.Labelszdij.TabIndex = 68
		Me.Labelszdij.Text = "Szállítmány összesen:"
		Me.Labelszdij.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'LabelDijszam
		'
		Me.LabelDijszam.BackColor = System.Drawing.SystemColors.Control
		Me.LabelDijszam.Cursor = System.Windows.Forms.Cursors.Default
		Me.LabelDijszam.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LabelDijszam.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
		Me.LabelDijszam.Location = New System.Drawing.Point(64, 40)
		Me.LabelDijszam.Name = "LabelDijszam"
		Me.LabelDijszam.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LabelDijszam.Size = New System.Drawing.Size(233, 17)
		Me.LabelDijszam.TabIndex = 59
		Me.LabelDijszam.Text = "Címzett alapú díjszámítás"
		Me.LabelDijszam.Visible = False
		'
		'lbBruttoNetto
		'
		Me.lbBruttoNetto.BackColor = System.Drawing.SystemColors.Control
		Me.lbBruttoNetto.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbBruttoNetto.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
		Me.lbBruttoNetto.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.lbBruttoNetto.Location = New System.Drawing.Point(72, 376)
		Me.lbBruttoNetto.Name = "lbBruttoNetto"
		Me.lbBruttoNetto.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbBruttoNetto.Size = New System.Drawing.Size(65, 17)
		Me.lbBruttoNetto.TabIndex = 57
		Me.lbBruttoNetto.Text = "(bruttó)"
		'
		'Label14
		'
		Me.Label14.BackColor = System.Drawing.SystemColors.Control
		Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label14.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
		Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Label14.Location = New System.Drawing.Point(8, 376)
		Me.Label14.Name = "Label14"
		Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label14.Size = New System.Drawing.Size(65, 17)
		Me.Label14.TabIndex = 49
		Me.Label14.Text = "DÍJAZÁS"
		'
		'Labeladij
		'
		Me.Labeladij.BackColor = System.Drawing.SystemColors.Control
		Me.Labeladij.Cursor = System.Windows.Forms.Cursors.Default
		Me.Labeladij.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Labeladij.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
		Me.Labeladij.Location = New System.Drawing.Point(64, 384)
		Me.Labeladij.Name = "Labeladij"
		Me.Labeladij.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Labeladij.Size = New System.Drawing.Size(145, 17)
		Me.Labeladij.TabIndex = 48
		Me.Labeladij.Text = "Alapdíj:"
		Me.Labeladij.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'labelAlapdij
		'
		Me.labelAlapdij.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.labelAlapdij.Cursor = System.Windows.Forms.Cursors.Default
		Me.labelAlapdij.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
		Me.labelAlapdij.ForeColor = System.Drawing.SystemColors.ControlText
		Me.labelAlapdij.Location = New System.Drawing.Point(224, 384)
		Me.labelAlapdij.Name = "labelAlapdij"
		Me.labelAlapdij.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.labelAlapdij.Size = New System.Drawing.Size(129, 17)
		Me.labelAlapdij.TabIndex = 47
		Me.labelAlapdij.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Labeltdij
		'
		Me.Labeltdij.BackColor = System.Drawing.SystemColors.Control
		Me.Labeltdij.Cursor = System.Windows.Forms.Cursors.Default
		Me.Labeltdij.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Labeltdij.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
		Me.Labeltdij.Location = New System.Drawing.Point(64, 408)
		Me.Labeltdij.Name = "Labeltdij"
		Me.Labeltdij.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Labeltdij.Size = New System.Drawing.Size(145, 17)
		Me.Labeltdij.TabIndex = 46
		Me.Labeltdij.Text = "Többletszolgáltatások díja:"
		Me.Labeltdij.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'labelSzolgdij
		'
		Me.labelSzolgdij.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.labelSzolgdij.Cursor = System.Windows.Forms.Cursors.Default
		Me.labelSzolgdij.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
		Me.labelSzolgdij.ForeColor = System.Drawing.SystemColors.ControlText
		Me.labelSzolgdij.Location = New System.Drawing.Point(224, 408)
		Me.labelSzolgdij.Name = "labelSzolgdij"
		Me.labelSzolgdij.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.labelSzolgdij.Size = New System.Drawing.Size(129, 17)
		Me.labelSzolgdij.TabIndex = 45
		Me.labelSzolgdij.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Labelodij
		'
		Me.Labelodij.BackColor = System.Drawing.SystemColors.Control
		Me.Labelodij.Cursor = System.Windows.Forms.Cursors.Default
		Me.Labelodij.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
		Me.Labelodij.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
		Me.Labelodij.Location = New System.Drawing.Point(64, 432)
		Me.Labelodij.Name = "Labelodij"
		Me.Labelodij.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Labelodij.Size = New System.Drawing.Size(145, 17)
		Me.Labelodij.TabIndex = 44
		Me.Labelodij.Text = "Díj összesen:"
		Me.Labelodij.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'labelOsszesen
		'
		Me.labelOsszesen.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.labelOsszesen.Cursor = System.Windows.Forms.Cursors.Default
		Me.labelOsszesen.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
		Me.labelOsszesen.ForeColor = System.Drawing.SystemColors.ControlText
		Me.labelOsszesen.Location = New System.Drawing.Point(224, 432)
		Me.labelOsszesen.Name = "labelOsszesen"
		Me.labelOsszesen.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.labelOsszesen.Size = New System.Drawing.Size(129, 17)
		Me.labelOsszesen.TabIndex = 43
		Me.labelOsszesen.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label13
		'
		Me.Label13.BackColor = System.Drawing.SystemColors.Control
		Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label13.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
		Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Label13.Location = New System.Drawing.Point(8, 96)
		Me.Label13.Name = "Label13"
		Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label13.Size = New System.Drawing.Size(201, 17)
		Me.Label13.TabIndex = 41
		Me.Label13.Text = "TÖBBLETSZOLGÁLTATÁSOK"
		'
		'Label12
		'
		Me.Label12.BackColor = System.Drawing.SystemColors.Control
		Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label12.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
		Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Label12.Location = New System.Drawing.Point(8, 56)
		Me.Label12.Name = "Label12"
		Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label12.Size = New System.Drawing.Size(177, 17)
		Me.Label12.TabIndex = 40
		Me.Label12.Text = "TÖMEG"
		'
		'Label11
		'
		Me.Label11.BackColor = System.Drawing.SystemColors.Control
		Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
		Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Label11.Location = New System.Drawing.Point(8, 16)
		Me.Label11.Name = "Label11"
		Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label11.Size = New System.Drawing.Size(177, 17)
		Me.Label11.TabIndex = 39
		Me.Label11.Text = "DÍJSZÁMÍTÁS MÓDJA"
		'
		'Label10
		'
		Me.Label10.BackColor = System.Drawing.SystemColors.Control
		Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
		Me.Label10.Location = New System.Drawing.Point(152, 72)
		Me.Label10.Name = "Label10"
		Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label10.Size = New System.Drawing.Size(41, 17)
		Me.Label10.TabIndex = 38
		Me.Label10.Text = "gramm"
		'
		'Label16
		'
		Me.Label16.BackColor = System.Drawing.SystemColors.Control
		Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
		Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
		Me.Label16.Location = New System.Drawing.Point(384, 8)
		Me.Label16.Name = "Label16"
		Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label16.Size = New System.Drawing.Size(361, 17)
		Me.Label16.TabIndex = 52
		Me.Label16.Text = "Díjszámítás"
		Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Label15
		'
		Me.Label15.BackColor = System.Drawing.SystemColors.Control
		Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
		Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
		Me.Label15.Location = New System.Drawing.Point(8, 8)
		Me.Label15.Name = "Label15"
		Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label15.Size = New System.Drawing.Size(369, 17)
		Me.Label15.TabIndex = 51
		Me.Label15.Text = "Küldemény adatai"
		Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'HelpProvider
		'
		Me.HelpProvider.HelpNamespace = "midabex.chm"
		'
		'btnOKandNew
		'
		Me.btnOKandNew.BackColor = System.Drawing.SystemColors.Control
		Me.btnOKandNew.Cursor = System.Windows.Forms.Cursors.Default
		Me.btnOKandNew.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnOKandNew.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnOKandNew.Image = CType(resources.GetObject("btnOKandNew.Image"), System.Drawing.Image)
		Me.btnOKandNew.Location = New System.Drawing.Point(88, 520)
		Me.btnOKandNew.Name = "btnOKandNew"
		Me.btnOKandNew.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.btnOKandNew.Size = New System.Drawing.Size(81, 33)
		Me.btnOKandNew.TabIndex = 51
		Me.btnOKandNew.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.btnOKandNew.UseVisualStyleBackColor = False
		'
		'btnPluszCsomag
		'
		Me.btnPluszCsomag.BackColor = System.Drawing.SystemColors.Control
		Me.btnPluszCsomag.Cursor = System.Windows.Forms.Cursors.Default
		Me.btnPluszCsomag.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnPluszCsomag.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnPluszCsomag.Image = My.Resources.Resources.Light_green_1_csoamg
		Me.btnPluszCsomag.Location = New System.Drawing.Point(392, 520)
		Me.btnPluszCsomag.Name = "btnPluszCsomag"
		Me.btnPluszCsomag.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.btnPluszCsomag.Size = New System.Drawing.Size(81, 33)
		Me.btnPluszCsomag.TabIndex = 54
		Me.btnPluszCsomag.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.btnPluszCsomag.UseVisualStyleBackColor = False
		'
		'btnOK
		'
		Me.btnOK.BackColor = System.Drawing.SystemColors.Control
		Me.btnOK.Cursor = System.Windows.Forms.Cursors.Default
		Me.btnOK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnOK.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnOK.Image = CType(resources.GetObject("btnOK.Image"), System.Drawing.Image)
		Me.btnOK.Location = New System.Drawing.Point(192, 520)
		Me.btnOK.Name = "btnOK"
		Me.btnOK.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.btnOK.Size = New System.Drawing.Size(81, 33)
		Me.btnOK.TabIndex = 52
		Me.btnOK.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.btnOK.UseVisualStyleBackColor = False
		'
		'btnCancel
		'
		Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
		Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.btnCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnCancel.Image = CType(resources.GetObject("btnCancel.Image"), System.Drawing.Image)
		Me.btnCancel.Location = New System.Drawing.Point(296, 520)
		Me.btnCancel.Name = "btnCancel"
		Me.btnCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.btnCancel.Size = New System.Drawing.Size(81, 33)
		Me.btnCancel.TabIndex = 53
		Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.btnCancel.UseVisualStyleBackColor = False
		'
		'frmNewKuldemeny
		'
		Me.AcceptButton = Me.btnOKandNew
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(753, 569)
		Me.ControlBox = False
		Me.Controls.Add(Me.btnPluszCsomag)
		Me.Controls.Add(Me.frameInfo)
		Me.Controls.Add(Me.frameCimzett)
		Me.Controls.Add(Me.btnOK)
		Me.Controls.Add(Me.frameDijszamitas)
		Me.Controls.Add(Me.btnOKandNew)
		Me.Controls.Add(Me.btnCancel)
		Me.Controls.Add(Me.Label16)
		Me.Controls.Add(Me.Label15)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.HelpProvider.SetHelpKeyword(Me, "/contents/kuldemenyek_new.html")
		Me.HelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmNewKuldemeny"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.HelpProvider.SetShowHelp(Me, True)
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Tag = ""
		Me.Text = "MIDABEX - Küldemény rögzítés / módosítás"
		Me.frameInfo.ResumeLayout(False)
		Me.frameInfo.PerformLayout()
		Me.frameCimzett.ResumeLayout(False)
		Me.frameCimzett.PerformLayout()
		Me.Panel1.ResumeLayout(False)
		Me.Panel1.PerformLayout()
		Me.frameDijszamitas.ResumeLayout(False)
		Me.frameDijszamitas.PerformLayout()
		Me.frameK_EFC.ResumeLayout(False)
		Me.frameK_EFC.PerformLayout()
		Me.frameK_UV.ResumeLayout(False)
		Me.frameK_UV.PerformLayout()
		Me.frameK_ENY.ResumeLayout(False)
		Me.frameK_ENY.PerformLayout()
		Me.ResumeLayout(False)

	End Sub
#End Region
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmNewPartner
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
	Public WithEvents txbPartnerKod As System.Windows.Forms.TextBox
    Public WithEvents btnCancel As System.Windows.Forms.Button
    Public WithEvents btnOK As System.Windows.Forms.Button
	Public WithEvents txbUgyfelAdat2 As System.Windows.Forms.TextBox
	Public WithEvents txbUgyfelAdat1 As System.Windows.Forms.TextBox
    Public WithEvents txbTelefon As System.Windows.Forms.TextBox
    Public WithEvents txbEmail As System.Windows.Forms.TextBox
    Public WithEvents txbUtca As System.Windows.Forms.TextBox
    Public WithEvents txbIrsz As System.Windows.Forms.TextBox
    Public WithEvents txbNev As System.Windows.Forms.TextBox
    Public WithEvents cmbIrszTelep As System.Windows.Forms.ComboBox
	Public WithEvents _Label1_8 As System.Windows.Forms.Label
	Public WithEvents _Label1_7 As System.Windows.Forms.Label
	Public WithEvents _Label1_6 As System.Windows.Forms.Label
	Public WithEvents _Label1_5 As System.Windows.Forms.Label
	Public WithEvents _Label1_4 As System.Windows.Forms.Label
	Public WithEvents _Label1_3 As System.Windows.Forms.Label
	Public WithEvents _Label1_2 As System.Windows.Forms.Label
	Public WithEvents _Label1_1 As System.Windows.Forms.Label
	Public WithEvents _Label1_0 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNewPartner))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txbPartnerKod = New System.Windows.Forms.TextBox
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.txbUgyfelAdat2 = New System.Windows.Forms.TextBox
        Me.txbUgyfelAdat1 = New System.Windows.Forms.TextBox
        Me.txbTelefon = New System.Windows.Forms.TextBox
        Me.txbEmail = New System.Windows.Forms.TextBox
        Me.txbUtca = New System.Windows.Forms.TextBox
        Me.txbIrsz = New System.Windows.Forms.TextBox
        Me.txbNev = New System.Windows.Forms.TextBox
        Me.cmbIrszTelep = New System.Windows.Forms.ComboBox
        Me._Label1_8 = New System.Windows.Forms.Label
        Me._Label1_7 = New System.Windows.Forms.Label
        Me._Label1_6 = New System.Windows.Forms.Label
        Me._Label1_5 = New System.Windows.Forms.Label
        Me._Label1_4 = New System.Windows.Forms.Label
        Me._Label1_3 = New System.Windows.Forms.Label
        Me._Label1_2 = New System.Windows.Forms.Label
        Me._Label1_1 = New System.Windows.Forms.Label
        Me._Label1_0 = New System.Windows.Forms.Label
        Me.txbTelepules = New System.Windows.Forms.TextBox
        Me.HelpProvider = New System.Windows.Forms.HelpProvider
        Me.SuspendLayout()
        '
        'txbPartnerKod
        '
        Me.txbPartnerKod.AcceptsReturn = True
        Me.txbPartnerKod.BackColor = System.Drawing.SystemColors.Window
        Me.txbPartnerKod.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txbPartnerKod.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbPartnerKod.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txbPartnerKod.Location = New System.Drawing.Point(120, 16)
        Me.txbPartnerKod.MaxLength = 16
        Me.txbPartnerKod.Name = "txbPartnerKod"
        Me.txbPartnerKod.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txbPartnerKod.Size = New System.Drawing.Size(257, 20)
        Me.txbPartnerKod.TabIndex = 0
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancel.Image = CType(resources.GetObject("btnCancel.Image"), System.Drawing.Image)
        Me.btnCancel.Location = New System.Drawing.Point(216, 320)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCancel.Size = New System.Drawing.Size(81, 33)
        Me.btnCancel.TabIndex = 18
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
        Me.btnOK.Location = New System.Drawing.Point(120, 320)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnOK.Size = New System.Drawing.Size(81, 33)
        Me.btnOK.TabIndex = 17
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnOK.UseVisualStyleBackColor = False
        '
        'txbUgyfelAdat2
        '
        Me.txbUgyfelAdat2.AcceptsReturn = True
        Me.txbUgyfelAdat2.BackColor = System.Drawing.SystemColors.Window
        Me.txbUgyfelAdat2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txbUgyfelAdat2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbUgyfelAdat2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txbUgyfelAdat2.Location = New System.Drawing.Point(120, 248)
        Me.txbUgyfelAdat2.MaxLength = 40
        Me.txbUgyfelAdat2.Name = "txbUgyfelAdat2"
        Me.txbUgyfelAdat2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txbUgyfelAdat2.Size = New System.Drawing.Size(257, 20)
        Me.txbUgyfelAdat2.TabIndex = 15
        '
        'txbUgyfelAdat1
        '
        Me.txbUgyfelAdat1.AcceptsReturn = True
        Me.txbUgyfelAdat1.BackColor = System.Drawing.SystemColors.Window
        Me.txbUgyfelAdat1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txbUgyfelAdat1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbUgyfelAdat1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txbUgyfelAdat1.Location = New System.Drawing.Point(120, 184)
        Me.txbUgyfelAdat1.MaxLength = 40
        Me.txbUgyfelAdat1.Name = "txbUgyfelAdat1"
        Me.txbUgyfelAdat1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txbUgyfelAdat1.Size = New System.Drawing.Size(257, 20)
        Me.txbUgyfelAdat1.TabIndex = 13
        '
        'txbTelefon
        '
        Me.txbTelefon.AcceptsReturn = True
        Me.txbTelefon.BackColor = System.Drawing.SystemColors.Window
        Me.txbTelefon.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txbTelefon.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbTelefon.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txbTelefon.Location = New System.Drawing.Point(120, 160)
        Me.txbTelefon.MaxLength = 10
        Me.txbTelefon.Name = "txbTelefon"
        Me.txbTelefon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txbTelefon.Size = New System.Drawing.Size(97, 20)
        Me.txbTelefon.TabIndex = 11
        '
        'txbEmail
        '
        Me.txbEmail.AcceptsReturn = True
        Me.txbEmail.BackColor = System.Drawing.SystemColors.Window
        Me.txbEmail.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txbEmail.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbEmail.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txbEmail.Location = New System.Drawing.Point(120, 136)
        Me.txbEmail.MaxLength = 128
        Me.txbEmail.Name = "txbEmail"
        Me.txbEmail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txbEmail.Size = New System.Drawing.Size(257, 20)
        Me.txbEmail.TabIndex = 9
        '
        'txbUtca
        '
        Me.txbUtca.AcceptsReturn = True
        Me.txbUtca.BackColor = System.Drawing.SystemColors.Window
        Me.txbUtca.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txbUtca.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbUtca.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txbUtca.Location = New System.Drawing.Point(120, 112)
        Me.txbUtca.MaxLength = 45
        Me.txbUtca.Name = "txbUtca"
        Me.txbUtca.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txbUtca.Size = New System.Drawing.Size(257, 20)
        Me.txbUtca.TabIndex = 7
        '
        'txbIrsz
        '
        Me.txbIrsz.AcceptsReturn = True
        Me.txbIrsz.BackColor = System.Drawing.SystemColors.Window
        Me.txbIrsz.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txbIrsz.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbIrsz.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txbIrsz.Location = New System.Drawing.Point(120, 88)
        Me.txbIrsz.MaxLength = 4
        Me.txbIrsz.Name = "txbIrsz"
        Me.txbIrsz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txbIrsz.Size = New System.Drawing.Size(49, 20)
        Me.txbIrsz.TabIndex = 3
        '
        'txbNev
        '
        Me.txbNev.AcceptsReturn = True
        Me.txbNev.BackColor = System.Drawing.SystemColors.Window
        Me.txbNev.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txbNev.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbNev.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txbNev.Location = New System.Drawing.Point(120, 40)
        Me.txbNev.MaxLength = 70
        Me.txbNev.Name = "txbNev"
        Me.txbNev.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txbNev.Size = New System.Drawing.Size(257, 20)
        Me.txbNev.TabIndex = 1
        '
        'cmbIrszTelep
        '
        Me.cmbIrszTelep.BackColor = System.Drawing.SystemColors.Window
        Me.cmbIrszTelep.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbIrszTelep.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIrszTelep.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbIrszTelep.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbIrszTelep.Location = New System.Drawing.Point(168, 88)
        Me.cmbIrszTelep.Name = "cmbIrszTelep"
        Me.cmbIrszTelep.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbIrszTelep.Size = New System.Drawing.Size(209, 22)
        Me.cmbIrszTelep.TabIndex = 19
        '
        '_Label1_8
        '
        Me._Label1_8.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me._Label1_8.Location = New System.Drawing.Point(16, 16)
        Me._Label1_8.Name = "_Label1_8"
        Me._Label1_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_8.Size = New System.Drawing.Size(97, 17)
        Me._Label1_8.TabIndex = 20
        Me._Label1_8.Text = "Partnerkód"
        Me._Label1_8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label1_7
        '
        Me._Label1_7.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me._Label1_7.Location = New System.Drawing.Point(16, 248)
        Me._Label1_7.Name = "_Label1_7"
        Me._Label1_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_7.Size = New System.Drawing.Size(97, 17)
        Me._Label1_7.TabIndex = 16
        Me._Label1_7.Text = "Ügyféladat 2"
        Me._Label1_7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label1_6
        '
        Me._Label1_6.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me._Label1_6.Location = New System.Drawing.Point(16, 184)
        Me._Label1_6.Name = "_Label1_6"
        Me._Label1_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_6.Size = New System.Drawing.Size(97, 17)
        Me._Label1_6.TabIndex = 14
        Me._Label1_6.Text = "Ügyféladat 1"
        Me._Label1_6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label1_5
        '
        Me._Label1_5.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me._Label1_5.Location = New System.Drawing.Point(16, 160)
        Me._Label1_5.Name = "_Label1_5"
        Me._Label1_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_5.Size = New System.Drawing.Size(97, 17)
        Me._Label1_5.TabIndex = 12
        Me._Label1_5.Text = "Telefon"
        Me._Label1_5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label1_4
        '
        Me._Label1_4.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me._Label1_4.Location = New System.Drawing.Point(16, 136)
        Me._Label1_4.Name = "_Label1_4"
        Me._Label1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_4.Size = New System.Drawing.Size(97, 17)
        Me._Label1_4.TabIndex = 10
        Me._Label1_4.Text = "E-mail"
        Me._Label1_4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label1_3
        '
        Me._Label1_3.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me._Label1_3.Location = New System.Drawing.Point(-4, 112)
        Me._Label1_3.Name = "_Label1_3"
        Me._Label1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_3.Size = New System.Drawing.Size(117, 17)
        Me._Label1_3.TabIndex = 8
        Me._Label1_3.Text = "Cím (utca, házszám)"
        Me._Label1_3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label1_2
        '
        Me._Label1_2.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me._Label1_2.Location = New System.Drawing.Point(176, 64)
        Me._Label1_2.Name = "_Label1_2"
        Me._Label1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_2.Size = New System.Drawing.Size(97, 17)
        Me._Label1_2.TabIndex = 6
        Me._Label1_2.Text = "Település"
        '
        '_Label1_1
        '
        Me._Label1_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me._Label1_1.Location = New System.Drawing.Point(64, 64)
        Me._Label1_1.Name = "_Label1_1"
        Me._Label1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_1.Size = New System.Drawing.Size(97, 17)
        Me._Label1_1.TabIndex = 4
        Me._Label1_1.Text = "Irányítószám"
        Me._Label1_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_Label1_0
        '
        Me._Label1_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me._Label1_0.Location = New System.Drawing.Point(16, 40)
        Me._Label1_0.Name = "_Label1_0"
        Me._Label1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_0.Size = New System.Drawing.Size(97, 17)
        Me._Label1_0.TabIndex = 2
        Me._Label1_0.Text = "Név"
        Me._Label1_0.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txbTelepules
        '
        Me.txbTelepules.AcceptsReturn = True
        Me.txbTelepules.BackColor = System.Drawing.SystemColors.Window
        Me.txbTelepules.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txbTelepules.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txbTelepules.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txbTelepules.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txbTelepules.Location = New System.Drawing.Point(175, 93)
        Me.txbTelepules.MaxLength = 16
        Me.txbTelepules.Name = "txbTelepules"
        Me.txbTelepules.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txbTelepules.Size = New System.Drawing.Size(185, 13)
        Me.txbTelepules.TabIndex = 21
        '
        'HelpProvider
        '
        Me.HelpProvider.HelpNamespace = "midabex.chm"
        '
        'frmNewPartner
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(390, 362)
        Me.ControlBox = False
        Me.Controls.Add(Me.txbTelepules)
        Me.Controls.Add(Me.txbPartnerKod)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.txbUgyfelAdat2)
        Me.Controls.Add(Me.txbUgyfelAdat1)
        Me.Controls.Add(Me.txbTelefon)
        Me.Controls.Add(Me.txbEmail)
        Me.Controls.Add(Me.txbUtca)
        Me.Controls.Add(Me.txbIrsz)
        Me.Controls.Add(Me.txbNev)
        Me.Controls.Add(Me.cmbIrszTelep)
        Me.Controls.Add(Me._Label1_8)
        Me.Controls.Add(Me._Label1_7)
        Me.Controls.Add(Me._Label1_6)
        Me.Controls.Add(Me._Label1_5)
        Me.Controls.Add(Me._Label1_4)
        Me.Controls.Add(Me._Label1_3)
        Me.Controls.Add(Me._Label1_2)
        Me.Controls.Add(Me._Label1_1)
        Me.Controls.Add(Me._Label1_0)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpProvider.SetHelpKeyword(Me, "/contents/partnerek_new.html")
        Me.HelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNewPartner"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Partner felvitel / módosítás"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents txbTelepules As System.Windows.Forms.TextBox
    Friend WithEvents HelpProvider As System.Windows.Forms.HelpProvider
#End Region
End Class

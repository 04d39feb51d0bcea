<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKereses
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
    Public WithEvents Kuldemenyek As System.Windows.Forms.DataGridView
    Public WithEvents TalalatokSzama As System.Windows.Forms.Label
    Public WithEvents FrameKeresesiEredmenyek As System.Windows.Forms.GroupBox
    Public WithEvents rbExportalasTipusaXls As System.Windows.Forms.RadioButton
    Public WithEvents rbExportalasTipusaXml As System.Windows.Forms.RadioButton
    Public WithEvents rbExportalasTipusaCsv As System.Windows.Forms.RadioButton
    Public WithEvents Export As System.Windows.Forms.Button
    Public WithEvents FolymatJelzo As System.Windows.Forms.ProgressBar
    Public WithEvents FrameExportalas As System.Windows.Forms.GroupBox
    Public WithEvents rbKeresesTipusa_Osszetett As System.Windows.Forms.RadioButton
    Public WithEvents rbKeresesTipusa_Egyszeru As System.Windows.Forms.RadioButton
    Public WithEvents FrameKeresesTipusa As System.Windows.Forms.GroupBox
    Public WithEvents Datumtol As System.Windows.Forms.DateTimePicker
    Public WithEvents Datumig As System.Windows.Forms.DateTimePicker
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents FrameFeladasDatuma As System.Windows.Forms.GroupBox
    Public WithEvents Bezaras As System.Windows.Forms.Button
    Public FileSaveDialogSave As System.Windows.Forms.SaveFileDialog
    Public WithEvents OsszetettKeresesInditasa As System.Windows.Forms.Button
    Public WithEvents Telefonszamban As System.Windows.Forms.TextBox
    Public WithEvents Vevokodban As System.Windows.Forms.TextBox
    Public WithEvents cmbRendezes_0 As System.Windows.Forms.ComboBox
    Public WithEvents cmbRendezesIranya_1 As System.Windows.Forms.ComboBox
    Public WithEvents cmbRendezesIranya_2 As System.Windows.Forms.ComboBox
    Public WithEvents cmbRendezes_1 As System.Windows.Forms.ComboBox
    Public WithEvents cmbRendezes_2 As System.Windows.Forms.ComboBox
    Public WithEvents cmbRendezesIranya_0 As System.Windows.Forms.ComboBox
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents JegyzekNeveben As System.Windows.Forms.TextBox
    Public WithEvents CimzettEmailCimeben As System.Windows.Forms.TextBox
    Public WithEvents Megjegyzesben As System.Windows.Forms.TextBox
    Public WithEvents Ugyfeladat2ben As System.Windows.Forms.TextBox
    Public WithEvents Ugyfeladat1ben As System.Windows.Forms.TextBox
    Public WithEvents Cimben As System.Windows.Forms.TextBox
    Public WithEvents Telepulesben As System.Windows.Forms.TextBox
    Public WithEvents CimzettNeveben As System.Windows.Forms.TextBox
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents FrameOsszetettKereses As System.Windows.Forms.GroupBox
    Public WithEvents EgyszeruKeresesInditasa As System.Windows.Forms.Button
    Public WithEvents KeresendoSzovegEgyszeruKereses As System.Windows.Forms.TextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents FrameEgyszeruKereses As System.Windows.Forms.GroupBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmKereses))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.FrameKeresesiEredmenyek = New System.Windows.Forms.GroupBox
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.TalalatokSzama = New System.Windows.Forms.Label
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel
        Me.Kuldemenyek = New System.Windows.Forms.DataGridView
        Me.id = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.faladasdatuma = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FeladojegyzekNeve = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Partnerkod = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Nev = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Irsz = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Telepules = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Cim = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Tomeg = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Alapdij = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.erteknyilv = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Utanvet = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.efcemail = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.tobbletszolgaltatasok = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Dij = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Ragszam = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Ugyfeladat1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Ugyfeladat2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Megjegyzes = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Emailcim = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Telefonszam = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FrameExportalas = New System.Windows.Forms.GroupBox
        Me.rbExportalasTipusaXls = New System.Windows.Forms.RadioButton
        Me.rbExportalasTipusaXml = New System.Windows.Forms.RadioButton
        Me.rbExportalasTipusaCsv = New System.Windows.Forms.RadioButton
        Me.Export = New System.Windows.Forms.Button
        Me.FolymatJelzo = New System.Windows.Forms.ProgressBar
        Me.FrameKeresesTipusa = New System.Windows.Forms.GroupBox
        Me.rbKeresesTipusa_Osszetett = New System.Windows.Forms.RadioButton
        Me.rbKeresesTipusa_Egyszeru = New System.Windows.Forms.RadioButton
        Me.FrameFeladasDatuma = New System.Windows.Forms.GroupBox
        Me.Datumtol = New System.Windows.Forms.DateTimePicker
        Me.Datumig = New System.Windows.Forms.DateTimePicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Bezaras = New System.Windows.Forms.Button
        Me.FileSaveDialogSave = New System.Windows.Forms.SaveFileDialog
        Me.FrameOsszetettKereses = New System.Windows.Forms.GroupBox
        Me.OsszetettKeresesInditasa = New System.Windows.Forms.Button
        Me.Telefonszamban = New System.Windows.Forms.TextBox
        Me.Vevokodban = New System.Windows.Forms.TextBox
        Me.Frame3 = New System.Windows.Forms.GroupBox
        Me.cmbRendezes_0 = New System.Windows.Forms.ComboBox
        Me.cmbRendezesIranya_1 = New System.Windows.Forms.ComboBox
        Me.cmbRendezesIranya_2 = New System.Windows.Forms.ComboBox
        Me.cmbRendezes_1 = New System.Windows.Forms.ComboBox
        Me.cmbRendezes_2 = New System.Windows.Forms.ComboBox
        Me.cmbRendezesIranya_0 = New System.Windows.Forms.ComboBox
        Me.JegyzekNeveben = New System.Windows.Forms.TextBox
        Me.CimzettEmailCimeben = New System.Windows.Forms.TextBox
        Me.Megjegyzesben = New System.Windows.Forms.TextBox
        Me.Ugyfeladat2ben = New System.Windows.Forms.TextBox
        Me.Ugyfeladat1ben = New System.Windows.Forms.TextBox
        Me.Cimben = New System.Windows.Forms.TextBox
        Me.Telepulesben = New System.Windows.Forms.TextBox
        Me.CimzettNeveben = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.FrameEgyszeruKereses = New System.Windows.Forms.GroupBox
        Me.EgyszeruKeresesInditasa = New System.Windows.Forms.Button
        Me.KeresendoSzovegEgyszeruKereses = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.HelpProvider = New System.Windows.Forms.HelpProvider
        Me.FrameKeresesiEredmenyek.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        CType(Me.Kuldemenyek, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrameExportalas.SuspendLayout()
        Me.FrameKeresesTipusa.SuspendLayout()
        Me.FrameFeladasDatuma.SuspendLayout()
        Me.FrameOsszetettKereses.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.FrameEgyszeruKereses.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'FrameKeresesiEredmenyek
        '
        Me.FrameKeresesiEredmenyek.BackColor = System.Drawing.SystemColors.Control
        Me.FrameKeresesiEredmenyek.Controls.Add(Me.TableLayoutPanel3)
        Me.FrameKeresesiEredmenyek.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrameKeresesiEredmenyek.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrameKeresesiEredmenyek.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrameKeresesiEredmenyek.Location = New System.Drawing.Point(3, 3)
        Me.FrameKeresesiEredmenyek.Name = "FrameKeresesiEredmenyek"
        Me.FrameKeresesiEredmenyek.Padding = New System.Windows.Forms.Padding(5, 0, 5, 5)
        Me.FrameKeresesiEredmenyek.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrameKeresesiEredmenyek.Size = New System.Drawing.Size(523, 540)
        Me.FrameKeresesiEredmenyek.TabIndex = 29
        Me.FrameKeresesiEredmenyek.TabStop = False
        Me.FrameKeresesiEredmenyek.Text = "Keresési eredmények"
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 1
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.TalalatokSzama, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.TableLayoutPanel4, 0, 1)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(5, 13)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 2
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 44.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(513, 522)
        Me.TableLayoutPanel3.TabIndex = 32
        '
        'TalalatokSzama
        '
        Me.TalalatokSzama.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TalalatokSzama.BackColor = System.Drawing.SystemColors.Control
        Me.TalalatokSzama.Cursor = System.Windows.Forms.Cursors.Default
        Me.TalalatokSzama.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TalalatokSzama.ForeColor = System.Drawing.Color.Blue
        Me.TalalatokSzama.Location = New System.Drawing.Point(3, 9)
        Me.TalalatokSzama.Name = "TalalatokSzama"
        Me.TalalatokSzama.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TalalatokSzama.Size = New System.Drawing.Size(473, 25)
        Me.TalalatokSzama.TabIndex = 31
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 1
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 511.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.Kuldemenyek, 0, 0)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(3, 47)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 1
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 476.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(507, 472)
        Me.TableLayoutPanel4.TabIndex = 32
        '
        'Kuldemenyek
        '
        Me.Kuldemenyek.AllowUserToAddRows = False
        Me.Kuldemenyek.AllowUserToDeleteRows = False
        Me.Kuldemenyek.BackgroundColor = System.Drawing.Color.Gray
        Me.Kuldemenyek.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(190, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Kuldemenyek.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.Kuldemenyek.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.id, Me.faladasdatuma, Me.FeladojegyzekNeve, Me.Partnerkod, Me.Nev, Me.Irsz, Me.Telepules, Me.Cim, Me.Tomeg, Me.Alapdij, Me.erteknyilv, Me.Utanvet, Me.efcemail, Me.tobbletszolgaltatasok, Me.Dij, Me.Ragszam, Me.Ugyfeladat1, Me.Ugyfeladat2, Me.Megjegyzes, Me.Emailcim, Me.Telefonszam})
        Me.Kuldemenyek.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Kuldemenyek.Location = New System.Drawing.Point(3, 3)
        Me.Kuldemenyek.MultiSelect = False
        Me.Kuldemenyek.Name = "Kuldemenyek"
        Me.Kuldemenyek.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(190, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Kuldemenyek.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.Kuldemenyek.Size = New System.Drawing.Size(505, 470)
        Me.Kuldemenyek.TabIndex = 30
        '
        'id
        '
        Me.id.HeaderText = "id"
        Me.id.Name = "id"
        Me.id.ReadOnly = True
        Me.id.Visible = False
        Me.id.Width = 40
        '
        'faladasdatuma
        '
        Me.faladasdatuma.HeaderText = "Feladás dátuma"
        Me.faladasdatuma.Name = "faladasdatuma"
        Me.faladasdatuma.ReadOnly = True
        Me.faladasdatuma.Width = 108
        '
        'FeladojegyzekNeve
        '
        Me.FeladojegyzekNeve.HeaderText = "Feladójegyzék neve"
        Me.FeladojegyzekNeve.Name = "FeladojegyzekNeve"
        Me.FeladojegyzekNeve.ReadOnly = True
        Me.FeladojegyzekNeve.Width = 128
        '
        'Partnerkod
        '
        Me.Partnerkod.HeaderText = "Partner Kód"
        Me.Partnerkod.Name = "Partnerkod"
        Me.Partnerkod.ReadOnly = True
        Me.Partnerkod.Width = 89
        '
        'Nev
        '
        Me.Nev.HeaderText = "Név"
        Me.Nev.Name = "Nev"
        Me.Nev.ReadOnly = True
        Me.Nev.Width = 150
        '
        'Irsz
        '
        Me.Irsz.HeaderText = "Irsz"
        Me.Irsz.Name = "Irsz"
        Me.Irsz.ReadOnly = True
        Me.Irsz.Width = 50
        '
        'Telepules
        '
        Me.Telepules.HeaderText = "Település"
        Me.Telepules.Name = "Telepules"
        Me.Telepules.ReadOnly = True
        Me.Telepules.Width = 77
        '
        'Cim
        '
        Me.Cim.HeaderText = "Cím"
        Me.Cim.Name = "Cim"
        Me.Cim.ReadOnly = True
        Me.Cim.Width = 49
        '
        'Tomeg
        '
        Me.Tomeg.HeaderText = "Tömeg"
        Me.Tomeg.Name = "Tomeg"
        Me.Tomeg.ReadOnly = True
        Me.Tomeg.Width = 64
        '
        'Alapdij
        '
        Me.Alapdij.HeaderText = "Alapdij"
        Me.Alapdij.Name = "Alapdij"
        Me.Alapdij.ReadOnly = True
        Me.Alapdij.Width = 64
        '
        'erteknyilv
        '
        Me.erteknyilv.HeaderText = "Érték Nyilvánítás"
        Me.erteknyilv.Name = "erteknyilv"
        Me.erteknyilv.ReadOnly = True
        Me.erteknyilv.Width = 111
        '
        'Utanvet
        '
        Me.Utanvet.HeaderText = "Utánvét"
        Me.Utanvet.Name = "Utanvet"
        Me.Utanvet.ReadOnly = True
        Me.Utanvet.Width = 69
        '
        'efcemail
        '
        Me.efcemail.HeaderText = "EFC e-mail cím"
        Me.efcemail.Name = "efcemail"
        Me.efcemail.ReadOnly = True
        Me.efcemail.Width = 101
        '
        'tobbletszolgaltatasok
        '
        Me.tobbletszolgaltatasok.HeaderText = "Többletszolgáltatások"
        Me.tobbletszolgaltatasok.Name = "tobbletszolgaltatasok"
        Me.tobbletszolgaltatasok.ReadOnly = True
        Me.tobbletszolgaltatasok.Width = 136
        '
        'Dij
        '
        Me.Dij.HeaderText = "Díj"
        Me.Dij.Name = "Dij"
        Me.Dij.ReadOnly = True
        Me.Dij.Width = 43
        '
        'Ragszam
        '
        Me.Ragszam.HeaderText = "Ragszám"
        Me.Ragszam.Name = "Ragszam"
        Me.Ragszam.ReadOnly = True
        Me.Ragszam.Width = 77
        '
        'Ugyfeladat1
        '
        Me.Ugyfeladat1.HeaderText = "Ügyféladat 1"
        Me.Ugyfeladat1.Name = "Ugyfeladat1"
        Me.Ugyfeladat1.ReadOnly = True
        Me.Ugyfeladat1.Width = 93
        '
        'Ugyfeladat2
        '
        Me.Ugyfeladat2.HeaderText = "Ügyféladat 2"
        Me.Ugyfeladat2.Name = "Ugyfeladat2"
        Me.Ugyfeladat2.ReadOnly = True
        Me.Ugyfeladat2.Width = 93
        '
        'Megjegyzes
        '
        Me.Megjegyzes.HeaderText = "Megjegyzés"
        Me.Megjegyzes.Name = "Megjegyzes"
        Me.Megjegyzes.ReadOnly = True
        Me.Megjegyzes.Width = 90
        '
        'Emailcim
        '
        Me.Emailcim.HeaderText = "E-mail cím"
        Me.Emailcim.Name = "Emailcim"
        Me.Emailcim.ReadOnly = True
        Me.Emailcim.Width = 79
        '
        'Telefonszam
        '
        Me.Telefonszam.HeaderText = "Telefon szám"
        Me.Telefonszam.Name = "Telefonszam"
        Me.Telefonszam.ReadOnly = True
        Me.Telefonszam.Width = 96
        '
        'FrameExportalas
        '
        Me.FrameExportalas.BackColor = System.Drawing.SystemColors.Control
        Me.FrameExportalas.Controls.Add(Me.rbExportalasTipusaXls)
        Me.FrameExportalas.Controls.Add(Me.rbExportalasTipusaXml)
        Me.FrameExportalas.Controls.Add(Me.rbExportalasTipusaCsv)
        Me.FrameExportalas.Controls.Add(Me.Export)
        Me.FrameExportalas.Controls.Add(Me.FolymatJelzo)
        Me.FrameExportalas.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrameExportalas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrameExportalas.Location = New System.Drawing.Point(3, 511)
        Me.FrameExportalas.Name = "FrameExportalas"
        Me.FrameExportalas.Padding = New System.Windows.Forms.Padding(0)
        Me.FrameExportalas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrameExportalas.Size = New System.Drawing.Size(321, 73)
        Me.FrameExportalas.TabIndex = 44
        Me.FrameExportalas.TabStop = False
        Me.FrameExportalas.Text = "Exportálás"
        '
        'rbExportalasTipusaXls
        '
        Me.rbExportalasTipusaXls.BackColor = System.Drawing.SystemColors.Control
        Me.rbExportalasTipusaXls.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbExportalasTipusaXls.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbExportalasTipusaXls.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbExportalasTipusaXls.Location = New System.Drawing.Point(104, 24)
        Me.rbExportalasTipusaXls.Name = "rbExportalasTipusaXls"
        Me.rbExportalasTipusaXls.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbExportalasTipusaXls.Size = New System.Drawing.Size(57, 17)
        Me.rbExportalasTipusaXls.TabIndex = 46
        Me.rbExportalasTipusaXls.TabStop = True
        Me.rbExportalasTipusaXls.Text = "XLS"
        Me.rbExportalasTipusaXls.UseVisualStyleBackColor = False
        '
        'rbExportalasTipusaXml
        '
        Me.rbExportalasTipusaXml.BackColor = System.Drawing.SystemColors.Control
        Me.rbExportalasTipusaXml.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbExportalasTipusaXml.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbExportalasTipusaXml.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbExportalasTipusaXml.Location = New System.Drawing.Point(56, 24)
        Me.rbExportalasTipusaXml.Name = "rbExportalasTipusaXml"
        Me.rbExportalasTipusaXml.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbExportalasTipusaXml.Size = New System.Drawing.Size(57, 17)
        Me.rbExportalasTipusaXml.TabIndex = 47
        Me.rbExportalasTipusaXml.TabStop = True
        Me.rbExportalasTipusaXml.Text = "XML"
        Me.rbExportalasTipusaXml.UseVisualStyleBackColor = False
        '
        'rbExportalasTipusaCsv
        '
        Me.rbExportalasTipusaCsv.BackColor = System.Drawing.SystemColors.Control
        Me.rbExportalasTipusaCsv.Checked = True
        Me.rbExportalasTipusaCsv.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbExportalasTipusaCsv.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbExportalasTipusaCsv.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbExportalasTipusaCsv.Location = New System.Drawing.Point(8, 24)
        Me.rbExportalasTipusaCsv.Name = "rbExportalasTipusaCsv"
        Me.rbExportalasTipusaCsv.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbExportalasTipusaCsv.Size = New System.Drawing.Size(57, 17)
        Me.rbExportalasTipusaCsv.TabIndex = 48
        Me.rbExportalasTipusaCsv.TabStop = True
        Me.rbExportalasTipusaCsv.Text = "CSV"
        Me.rbExportalasTipusaCsv.UseVisualStyleBackColor = False
        '
        'Export
        '
        Me.Export.BackColor = System.Drawing.SystemColors.Control
        Me.Export.Cursor = System.Windows.Forms.Cursors.Default
        Me.Export.Enabled = False
        Me.Export.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Export.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Export.Image = CType(resources.GetObject("Export.Image"), System.Drawing.Image)
        Me.Export.Location = New System.Drawing.Point(240, 16)
        Me.Export.Name = "Export"
        Me.Export.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Export.Size = New System.Drawing.Size(73, 25)
        Me.Export.TabIndex = 45
        Me.Export.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Export.UseVisualStyleBackColor = False
        '
        'FolymatJelzo
        '
        Me.FolymatJelzo.Location = New System.Drawing.Point(8, 48)
        Me.FolymatJelzo.Name = "FolymatJelzo"
        Me.FolymatJelzo.Size = New System.Drawing.Size(305, 17)
        Me.FolymatJelzo.TabIndex = 49
        Me.FolymatJelzo.Visible = False
        '
        'FrameKeresesTipusa
        '
        Me.FrameKeresesTipusa.BackColor = System.Drawing.SystemColors.Control
        Me.FrameKeresesTipusa.Controls.Add(Me.rbKeresesTipusa_Osszetett)
        Me.FrameKeresesTipusa.Controls.Add(Me.rbKeresesTipusa_Egyszeru)
        Me.FrameKeresesTipusa.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrameKeresesTipusa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrameKeresesTipusa.Location = New System.Drawing.Point(202, 3)
        Me.FrameKeresesTipusa.Name = "FrameKeresesTipusa"
        Me.FrameKeresesTipusa.Padding = New System.Windows.Forms.Padding(0)
        Me.FrameKeresesTipusa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrameKeresesTipusa.Size = New System.Drawing.Size(121, 90)
        Me.FrameKeresesTipusa.TabIndex = 10
        Me.FrameKeresesTipusa.TabStop = False
        Me.FrameKeresesTipusa.Text = "Keresés típusa"
        '
        'rbKeresesTipusa_Osszetett
        '
        Me.rbKeresesTipusa_Osszetett.BackColor = System.Drawing.SystemColors.Control
        Me.rbKeresesTipusa_Osszetett.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbKeresesTipusa_Osszetett.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbKeresesTipusa_Osszetett.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbKeresesTipusa_Osszetett.Location = New System.Drawing.Point(8, 50)
        Me.rbKeresesTipusa_Osszetett.Name = "rbKeresesTipusa_Osszetett"
        Me.rbKeresesTipusa_Osszetett.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbKeresesTipusa_Osszetett.Size = New System.Drawing.Size(105, 33)
        Me.rbKeresesTipusa_Osszetett.TabIndex = 12
        Me.rbKeresesTipusa_Osszetett.TabStop = True
        Me.rbKeresesTipusa_Osszetett.Text = "Összetett keresés"
        Me.rbKeresesTipusa_Osszetett.UseVisualStyleBackColor = False
        '
        'rbKeresesTipusa_Egyszeru
        '
        Me.rbKeresesTipusa_Egyszeru.BackColor = System.Drawing.SystemColors.Control
        Me.rbKeresesTipusa_Egyszeru.Checked = True
        Me.rbKeresesTipusa_Egyszeru.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbKeresesTipusa_Egyszeru.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbKeresesTipusa_Egyszeru.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbKeresesTipusa_Egyszeru.Location = New System.Drawing.Point(8, 16)
        Me.rbKeresesTipusa_Egyszeru.Name = "rbKeresesTipusa_Egyszeru"
        Me.rbKeresesTipusa_Egyszeru.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbKeresesTipusa_Egyszeru.Size = New System.Drawing.Size(105, 33)
        Me.rbKeresesTipusa_Egyszeru.TabIndex = 11
        Me.rbKeresesTipusa_Egyszeru.TabStop = True
        Me.rbKeresesTipusa_Egyszeru.Text = "Egyszerű keresés"
        Me.rbKeresesTipusa_Egyszeru.UseVisualStyleBackColor = False
        '
        'FrameFeladasDatuma
        '
        Me.FrameFeladasDatuma.BackColor = System.Drawing.SystemColors.Control
        Me.FrameFeladasDatuma.Controls.Add(Me.Datumtol)
        Me.FrameFeladasDatuma.Controls.Add(Me.Datumig)
        Me.FrameFeladasDatuma.Controls.Add(Me.Label3)
        Me.FrameFeladasDatuma.Controls.Add(Me.Label2)
        Me.FrameFeladasDatuma.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrameFeladasDatuma.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrameFeladasDatuma.Location = New System.Drawing.Point(3, 3)
        Me.FrameFeladasDatuma.Name = "FrameFeladasDatuma"
        Me.FrameFeladasDatuma.Padding = New System.Windows.Forms.Padding(0)
        Me.FrameFeladasDatuma.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrameFeladasDatuma.Size = New System.Drawing.Size(193, 90)
        Me.FrameFeladasDatuma.TabIndex = 5
        Me.FrameFeladasDatuma.TabStop = False
        Me.FrameFeladasDatuma.Text = "Feladás dátuma"
        '
        'Datumtol
        '
        Me.Datumtol.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Datumtol.Location = New System.Drawing.Point(72, 24)
        Me.Datumtol.Name = "Datumtol"
        Me.Datumtol.Size = New System.Drawing.Size(113, 20)
        Me.Datumtol.TabIndex = 8
        '
        'Datumig
        '
        Me.Datumig.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.Datumig.Location = New System.Drawing.Point(72, 48)
        Me.Datumig.Name = "Datumig"
        Me.Datumig.Size = New System.Drawing.Size(113, 20)
        Me.Datumig.TabIndex = 9
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(8, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(57, 17)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Dátumig:"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(57, 17)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Dátumtól:"
        '
        'Bezaras
        '
        Me.Bezaras.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Bezaras.BackColor = System.Drawing.SystemColors.Control
        Me.Bezaras.Cursor = System.Windows.Forms.Cursors.Default
        Me.Bezaras.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Bezaras.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bezaras.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Bezaras.Image = CType(resources.GetObject("Bezaras.Image"), System.Drawing.Image)
        Me.Bezaras.Location = New System.Drawing.Point(453, 555)
        Me.Bezaras.Name = "Bezaras"
        Me.Bezaras.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Bezaras.Size = New System.Drawing.Size(73, 25)
        Me.Bezaras.TabIndex = 4
        Me.Bezaras.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Bezaras.UseVisualStyleBackColor = False
        '
        'FileSaveDialogSave
        '
        Me.FileSaveDialogSave.DefaultExt = "xml"
        Me.FileSaveDialogSave.Filter = "XML állományok (*.xml)|*.xml"
        Me.FileSaveDialogSave.Title = "Adja meg az export állományt"
        '
        'FrameOsszetettKereses
        '
        Me.FrameOsszetettKereses.BackColor = System.Drawing.SystemColors.Control
        Me.FrameOsszetettKereses.Controls.Add(Me.OsszetettKeresesInditasa)
        Me.FrameOsszetettKereses.Controls.Add(Me.Telefonszamban)
        Me.FrameOsszetettKereses.Controls.Add(Me.Vevokodban)
        Me.FrameOsszetettKereses.Controls.Add(Me.Frame3)
        Me.FrameOsszetettKereses.Controls.Add(Me.JegyzekNeveben)
        Me.FrameOsszetettKereses.Controls.Add(Me.CimzettEmailCimeben)
        Me.FrameOsszetettKereses.Controls.Add(Me.Megjegyzesben)
        Me.FrameOsszetettKereses.Controls.Add(Me.Ugyfeladat2ben)
        Me.FrameOsszetettKereses.Controls.Add(Me.Ugyfeladat1ben)
        Me.FrameOsszetettKereses.Controls.Add(Me.Cimben)
        Me.FrameOsszetettKereses.Controls.Add(Me.Telepulesben)
        Me.FrameOsszetettKereses.Controls.Add(Me.CimzettNeveben)
        Me.FrameOsszetettKereses.Controls.Add(Me.Label14)
        Me.FrameOsszetettKereses.Controls.Add(Me.Label13)
        Me.FrameOsszetettKereses.Controls.Add(Me.Label11)
        Me.FrameOsszetettKereses.Controls.Add(Me.Label10)
        Me.FrameOsszetettKereses.Controls.Add(Me.Label9)
        Me.FrameOsszetettKereses.Controls.Add(Me.Label8)
        Me.FrameOsszetettKereses.Controls.Add(Me.Label7)
        Me.FrameOsszetettKereses.Controls.Add(Me.Label6)
        Me.FrameOsszetettKereses.Controls.Add(Me.Label5)
        Me.FrameOsszetettKereses.Controls.Add(Me.Label4)
        Me.FrameOsszetettKereses.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrameOsszetettKereses.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrameOsszetettKereses.Location = New System.Drawing.Point(3, 99)
        Me.FrameOsszetettKereses.Name = "FrameOsszetettKereses"
        Me.FrameOsszetettKereses.Padding = New System.Windows.Forms.Padding(0)
        Me.FrameOsszetettKereses.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrameOsszetettKereses.Size = New System.Drawing.Size(321, 409)
        Me.FrameOsszetettKereses.TabIndex = 1
        Me.FrameOsszetettKereses.TabStop = False
        Me.FrameOsszetettKereses.Text = "Összetett keresés"
        '
        'OsszetettKeresesInditasa
        '
        Me.OsszetettKeresesInditasa.BackColor = System.Drawing.SystemColors.Control
        Me.OsszetettKeresesInditasa.Cursor = System.Windows.Forms.Cursors.Default
        Me.OsszetettKeresesInditasa.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OsszetettKeresesInditasa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OsszetettKeresesInditasa.Image = CType(resources.GetObject("OsszetettKeresesInditasa.Image"), System.Drawing.Image)
        Me.OsszetettKeresesInditasa.Location = New System.Drawing.Point(240, 376)
        Me.OsszetettKeresesInditasa.Name = "OsszetettKeresesInditasa"
        Me.OsszetettKeresesInditasa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OsszetettKeresesInditasa.Size = New System.Drawing.Size(73, 25)
        Me.OsszetettKeresesInditasa.TabIndex = 51
        Me.OsszetettKeresesInditasa.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.OsszetettKeresesInditasa.UseVisualStyleBackColor = False
        '
        'Telefonszamban
        '
        Me.Telefonszamban.AcceptsReturn = True
        Me.Telefonszamban.BackColor = System.Drawing.SystemColors.Window
        Me.Telefonszamban.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Telefonszamban.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Telefonszamban.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Telefonszamban.Location = New System.Drawing.Point(120, 184)
        Me.Telefonszamban.MaxLength = 0
        Me.Telefonszamban.Name = "Telefonszamban"
        Me.Telefonszamban.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Telefonszamban.Size = New System.Drawing.Size(161, 20)
        Me.Telefonszamban.TabIndex = 43
        '
        'Vevokodban
        '
        Me.Vevokodban.AcceptsReturn = True
        Me.Vevokodban.BackColor = System.Drawing.SystemColors.Window
        Me.Vevokodban.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Vevokodban.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Vevokodban.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Vevokodban.Location = New System.Drawing.Point(120, 16)
        Me.Vevokodban.MaxLength = 0
        Me.Vevokodban.Name = "Vevokodban"
        Me.Vevokodban.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Vevokodban.Size = New System.Drawing.Size(161, 20)
        Me.Vevokodban.TabIndex = 42
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.cmbRendezes_0)
        Me.Frame3.Controls.Add(Me.cmbRendezesIranya_1)
        Me.Frame3.Controls.Add(Me.cmbRendezesIranya_2)
        Me.Frame3.Controls.Add(Me.cmbRendezes_1)
        Me.Frame3.Controls.Add(Me.cmbRendezes_2)
        Me.Frame3.Controls.Add(Me.cmbRendezesIranya_0)
        Me.Frame3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(8, 272)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(297, 97)
        Me.Frame3.TabIndex = 32
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Találatok rendezése"
        '
        'cmbRendezes_0
        '
        Me.cmbRendezes_0.BackColor = System.Drawing.SystemColors.Window
        Me.cmbRendezes_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbRendezes_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRendezes_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRendezes_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbRendezes_0.Items.AddRange(New Object() {"Név", "Irányítószám", "Település", "Cím", "Tömeg", "Alapdíj", "Értéknyilvánítás", "Utánvétel", "Díj", "Ragszám", "Ügyféladat 1", "Ügyféladat 2", "Megjegyzés", "E-mail cím", "Telefonszám", "Feladójegyzék neve", "Feladás dátuma"})
        Me.cmbRendezes_0.Location = New System.Drawing.Point(8, 24)
        Me.cmbRendezes_0.Name = "cmbRendezes_0"
        Me.cmbRendezes_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbRendezes_0.Size = New System.Drawing.Size(201, 22)
        Me.cmbRendezes_0.TabIndex = 38
        '
        'cmbRendezesIranya_1
        '
        Me.cmbRendezesIranya_1.BackColor = System.Drawing.SystemColors.Window
        Me.cmbRendezesIranya_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbRendezesIranya_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRendezesIranya_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRendezesIranya_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbRendezesIranya_1.Items.AddRange(New Object() {"Növekvő", "Csökkenő"})
        Me.cmbRendezesIranya_1.Location = New System.Drawing.Point(208, 48)
        Me.cmbRendezesIranya_1.Name = "cmbRendezesIranya_1"
        Me.cmbRendezesIranya_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbRendezesIranya_1.Size = New System.Drawing.Size(81, 22)
        Me.cmbRendezesIranya_1.TabIndex = 37
        '
        'cmbRendezesIranya_2
        '
        Me.cmbRendezesIranya_2.BackColor = System.Drawing.SystemColors.Window
        Me.cmbRendezesIranya_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbRendezesIranya_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRendezesIranya_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRendezesIranya_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbRendezesIranya_2.Items.AddRange(New Object() {"Növekvő", "Csökkenő"})
        Me.cmbRendezesIranya_2.Location = New System.Drawing.Point(208, 72)
        Me.cmbRendezesIranya_2.Name = "cmbRendezesIranya_2"
        Me.cmbRendezesIranya_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbRendezesIranya_2.Size = New System.Drawing.Size(81, 22)
        Me.cmbRendezesIranya_2.TabIndex = 36
        '
        'cmbRendezes_1
        '
        Me.cmbRendezes_1.BackColor = System.Drawing.SystemColors.Window
        Me.cmbRendezes_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbRendezes_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRendezes_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRendezes_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbRendezes_1.Items.AddRange(New Object() {"Név", "Irányítószám", "Település", "Cím", "Tömeg", "Alapdíj", "Értéknyilvánítás", "Utánvétel", "Díj", "Ragszám", "Ügyféladat 1", "Ügyféladat 2", "Megjegyzés", "E-mail cím", "Telefonszám", "Feladójegyzék neve", "Feladás dátuma"})
        Me.cmbRendezes_1.Location = New System.Drawing.Point(8, 48)
        Me.cmbRendezes_1.Name = "cmbRendezes_1"
        Me.cmbRendezes_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbRendezes_1.Size = New System.Drawing.Size(201, 22)
        Me.cmbRendezes_1.TabIndex = 35
        '
        'cmbRendezes_2
        '
        Me.cmbRendezes_2.BackColor = System.Drawing.SystemColors.Window
        Me.cmbRendezes_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbRendezes_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRendezes_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRendezes_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbRendezes_2.Items.AddRange(New Object() {"Név", "Irányítószám", "Település", "Cím", "Tömeg", "Alapdíj", "Értéknyilvánítás", "Utánvétel", "Díj", "Ragszám", "Ügyféladat 1", "Ügyféladat 2", "Megjegyzés", "E-mail cím", "Telefonszám", "Feladójegyzék neve", "Feladás dátuma"})
        Me.cmbRendezes_2.Location = New System.Drawing.Point(8, 72)
        Me.cmbRendezes_2.Name = "cmbRendezes_2"
        Me.cmbRendezes_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbRendezes_2.Size = New System.Drawing.Size(201, 22)
        Me.cmbRendezes_2.TabIndex = 34
        '
        'cmbRendezesIranya_0
        '
        Me.cmbRendezesIranya_0.BackColor = System.Drawing.SystemColors.Window
        Me.cmbRendezesIranya_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbRendezesIranya_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRendezesIranya_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRendezesIranya_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbRendezesIranya_0.Items.AddRange(New Object() {"Növekvő", "Csökkenő"})
        Me.cmbRendezesIranya_0.Location = New System.Drawing.Point(208, 24)
        Me.cmbRendezesIranya_0.Name = "cmbRendezesIranya_0"
        Me.cmbRendezesIranya_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbRendezesIranya_0.Size = New System.Drawing.Size(81, 22)
        Me.cmbRendezesIranya_0.TabIndex = 33
        '
        'JegyzekNeveben
        '
        Me.JegyzekNeveben.AcceptsReturn = True
        Me.JegyzekNeveben.BackColor = System.Drawing.SystemColors.Window
        Me.JegyzekNeveben.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.JegyzekNeveben.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.JegyzekNeveben.ForeColor = System.Drawing.SystemColors.WindowText
        Me.JegyzekNeveben.Location = New System.Drawing.Point(120, 232)
        Me.JegyzekNeveben.MaxLength = 0
        Me.JegyzekNeveben.Name = "JegyzekNeveben"
        Me.JegyzekNeveben.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.JegyzekNeveben.Size = New System.Drawing.Size(161, 20)
        Me.JegyzekNeveben.TabIndex = 27
        '
        'CimzettEmailCimeben
        '
        Me.CimzettEmailCimeben.AcceptsReturn = True
        Me.CimzettEmailCimeben.BackColor = System.Drawing.SystemColors.Window
        Me.CimzettEmailCimeben.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.CimzettEmailCimeben.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CimzettEmailCimeben.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CimzettEmailCimeben.Location = New System.Drawing.Point(120, 208)
        Me.CimzettEmailCimeben.MaxLength = 0
        Me.CimzettEmailCimeben.Name = "CimzettEmailCimeben"
        Me.CimzettEmailCimeben.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CimzettEmailCimeben.Size = New System.Drawing.Size(161, 20)
        Me.CimzettEmailCimeben.TabIndex = 25
        '
        'Megjegyzesben
        '
        Me.Megjegyzesben.AcceptsReturn = True
        Me.Megjegyzesben.BackColor = System.Drawing.SystemColors.Window
        Me.Megjegyzesben.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Megjegyzesben.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Megjegyzesben.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Megjegyzesben.Location = New System.Drawing.Point(120, 160)
        Me.Megjegyzesben.MaxLength = 0
        Me.Megjegyzesben.Name = "Megjegyzesben"
        Me.Megjegyzesben.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Megjegyzesben.Size = New System.Drawing.Size(161, 20)
        Me.Megjegyzesben.TabIndex = 23
        '
        'Ugyfeladat2ben
        '
        Me.Ugyfeladat2ben.AcceptsReturn = True
        Me.Ugyfeladat2ben.BackColor = System.Drawing.SystemColors.Window
        Me.Ugyfeladat2ben.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ugyfeladat2ben.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ugyfeladat2ben.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ugyfeladat2ben.Location = New System.Drawing.Point(120, 136)
        Me.Ugyfeladat2ben.MaxLength = 0
        Me.Ugyfeladat2ben.Name = "Ugyfeladat2ben"
        Me.Ugyfeladat2ben.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ugyfeladat2ben.Size = New System.Drawing.Size(161, 20)
        Me.Ugyfeladat2ben.TabIndex = 21
        '
        'Ugyfeladat1ben
        '
        Me.Ugyfeladat1ben.AcceptsReturn = True
        Me.Ugyfeladat1ben.BackColor = System.Drawing.SystemColors.Window
        Me.Ugyfeladat1ben.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ugyfeladat1ben.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ugyfeladat1ben.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ugyfeladat1ben.Location = New System.Drawing.Point(120, 112)
        Me.Ugyfeladat1ben.MaxLength = 0
        Me.Ugyfeladat1ben.Name = "Ugyfeladat1ben"
        Me.Ugyfeladat1ben.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ugyfeladat1ben.Size = New System.Drawing.Size(161, 20)
        Me.Ugyfeladat1ben.TabIndex = 19
        '
        'Cimben
        '
        Me.Cimben.AcceptsReturn = True
        Me.Cimben.BackColor = System.Drawing.SystemColors.Window
        Me.Cimben.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Cimben.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cimben.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Cimben.Location = New System.Drawing.Point(120, 88)
        Me.Cimben.MaxLength = 0
        Me.Cimben.Name = "Cimben"
        Me.Cimben.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cimben.Size = New System.Drawing.Size(161, 20)
        Me.Cimben.TabIndex = 17
        '
        'Telepulesben
        '
        Me.Telepulesben.AcceptsReturn = True
        Me.Telepulesben.BackColor = System.Drawing.SystemColors.Window
        Me.Telepulesben.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Telepulesben.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Telepulesben.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Telepulesben.Location = New System.Drawing.Point(120, 64)
        Me.Telepulesben.MaxLength = 0
        Me.Telepulesben.Name = "Telepulesben"
        Me.Telepulesben.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Telepulesben.Size = New System.Drawing.Size(161, 20)
        Me.Telepulesben.TabIndex = 15
        '
        'CimzettNeveben
        '
        Me.CimzettNeveben.AcceptsReturn = True
        Me.CimzettNeveben.BackColor = System.Drawing.SystemColors.Window
        Me.CimzettNeveben.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.CimzettNeveben.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CimzettNeveben.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CimzettNeveben.Location = New System.Drawing.Point(120, 40)
        Me.CimzettNeveben.MaxLength = 0
        Me.CimzettNeveben.Name = "CimzettNeveben"
        Me.CimzettNeveben.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CimzettNeveben.Size = New System.Drawing.Size(161, 20)
        Me.CimzettNeveben.TabIndex = 13
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(8, 16)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(137, 17)
        Me.Label14.TabIndex = 41
        Me.Label14.Text = "Partnerkód:"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(8, 184)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(137, 17)
        Me.Label13.TabIndex = 40
        Me.Label13.Text = "Telefonszám:"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(8, 232)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(137, 17)
        Me.Label11.TabIndex = 28
        Me.Label11.Text = "Jegyzék neve:"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(8, 208)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(137, 17)
        Me.Label10.TabIndex = 26
        Me.Label10.Text = "Email cím:"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(8, 160)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(97, 17)
        Me.Label9.TabIndex = 24
        Me.Label9.Text = "Megjegyzés:"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(8, 136)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(97, 17)
        Me.Label8.TabIndex = 22
        Me.Label8.Text = "Ügyféladat 2:"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(8, 112)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(97, 17)
        Me.Label7.TabIndex = 20
        Me.Label7.Text = "Ügyféladat 1:"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(8, 88)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(97, 17)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "Cím:"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 64)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(97, 17)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "Település:"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(8, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(97, 17)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Név:"
        '
        'FrameEgyszeruKereses
        '
        Me.FrameEgyszeruKereses.BackColor = System.Drawing.SystemColors.Control
        Me.FrameEgyszeruKereses.Controls.Add(Me.EgyszeruKeresesInditasa)
        Me.FrameEgyszeruKereses.Controls.Add(Me.KeresendoSzovegEgyszeruKereses)
        Me.FrameEgyszeruKereses.Controls.Add(Me.Label1)
        Me.FrameEgyszeruKereses.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrameEgyszeruKereses.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrameEgyszeruKereses.Location = New System.Drawing.Point(3, 99)
        Me.FrameEgyszeruKereses.Name = "FrameEgyszeruKereses"
        Me.FrameEgyszeruKereses.Padding = New System.Windows.Forms.Padding(0)
        Me.FrameEgyszeruKereses.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrameEgyszeruKereses.Size = New System.Drawing.Size(321, 409)
        Me.FrameEgyszeruKereses.TabIndex = 0
        Me.FrameEgyszeruKereses.TabStop = False
        Me.FrameEgyszeruKereses.Text = "Egyszerű keresés"
        '
        'EgyszeruKeresesInditasa
        '
        Me.EgyszeruKeresesInditasa.BackColor = System.Drawing.SystemColors.Control
        Me.EgyszeruKeresesInditasa.Cursor = System.Windows.Forms.Cursors.Default
        Me.EgyszeruKeresesInditasa.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EgyszeruKeresesInditasa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EgyszeruKeresesInditasa.Image = CType(resources.GetObject("EgyszeruKeresesInditasa.Image"), System.Drawing.Image)
        Me.EgyszeruKeresesInditasa.Location = New System.Drawing.Point(240, 20)
        Me.EgyszeruKeresesInditasa.Name = "EgyszeruKeresesInditasa"
        Me.EgyszeruKeresesInditasa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EgyszeruKeresesInditasa.Size = New System.Drawing.Size(73, 25)
        Me.EgyszeruKeresesInditasa.TabIndex = 50
        Me.EgyszeruKeresesInditasa.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.EgyszeruKeresesInditasa.UseVisualStyleBackColor = False
        '
        'KeresendoSzovegEgyszeruKereses
        '
        Me.KeresendoSzovegEgyszeruKereses.AcceptsReturn = True
        Me.KeresendoSzovegEgyszeruKereses.BackColor = System.Drawing.SystemColors.Window
        Me.KeresendoSzovegEgyszeruKereses.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KeresendoSzovegEgyszeruKereses.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeresendoSzovegEgyszeruKereses.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KeresendoSzovegEgyszeruKereses.Location = New System.Drawing.Point(111, 24)
        Me.KeresendoSzovegEgyszeruKereses.MaxLength = 0
        Me.KeresendoSzovegEgyszeruKereses.Name = "KeresendoSzovegEgyszeruKereses"
        Me.KeresendoSzovegEgyszeruKereses.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KeresendoSzovegEgyszeruKereses.Size = New System.Drawing.Size(122, 20)
        Me.KeresendoSzovegEgyszeruKereses.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(105, 17)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Keresendő szöveg:"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 335.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(870, 589)
        Me.TableLayoutPanel1.TabIndex = 45
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Bezaras, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.FrameKeresesiEredmenyek, 0, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(338, 3)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 37.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(529, 583)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.FrameFeladasDatuma)
        Me.Panel1.Controls.Add(Me.FrameExportalas)
        Me.Panel1.Controls.Add(Me.FrameEgyszeruKereses)
        Me.Panel1.Controls.Add(Me.FrameKeresesTipusa)
        Me.Panel1.Controls.Add(Me.FrameOsszetettKereses)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(329, 583)
        Me.Panel1.TabIndex = 1
        '
        'HelpProvider
        '
        Me.HelpProvider.HelpNamespace = "midabex.chm"
        '
        'frmKereses
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.Bezaras
        Me.ClientSize = New System.Drawing.Size(870, 589)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider.SetHelpKeyword(Me, "/contents/kereses.html")
        Me.HelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(4, 30)
        Me.Name = "frmKereses"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider.SetShowHelp(Me, True)
        Me.Tag = ""
        Me.Text = "Keresés"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.FrameKeresesiEredmenyek.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        CType(Me.Kuldemenyek, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrameExportalas.ResumeLayout(False)
        Me.FrameKeresesTipusa.ResumeLayout(False)
        Me.FrameFeladasDatuma.ResumeLayout(False)
        Me.FrameOsszetettKereses.ResumeLayout(False)
        Me.FrameOsszetettKereses.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.FrameEgyszeruKereses.ResumeLayout(False)
        Me.FrameEgyszeruKereses.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents HelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents faladasdatuma As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FeladojegyzekNeve As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Partnerkod As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nev As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Irsz As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Telepules As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cim As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Tomeg As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Alapdij As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents erteknyilv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Utanvet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents efcemail As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tobbletszolgaltatasok As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Dij As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ragszam As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ugyfeladat1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ugyfeladat2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Megjegyzes As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Emailcim As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Telefonszam As System.Windows.Forms.DataGridViewTextBoxColumn
#End Region
End Class

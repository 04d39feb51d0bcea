<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportalandoKuldemenyekModositasa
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
	Public WithEvents Betoltes As System.Windows.Forms.Button
	Public WithEvents rbXls As System.Windows.Forms.RadioButton
	Public WithEvents rbXml As System.Windows.Forms.RadioButton
	Public WithEvents Export As System.Windows.Forms.Button
	Public WithEvents rbCsv As System.Windows.Forms.RadioButton
	Public WithEvents Frame4 As System.Windows.Forms.GroupBox
	Public WithEvents KuldemenyTabla As System.Windows.Forms.DataGridView
	Public FileSaveDialogSave As System.Windows.Forms.SaveFileDialog
	Public WithEvents JavitottTetelekSzama As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents ErrorMessage As System.Windows.Forms.Label
	Public WithEvents HibasRekordokSzama As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImportalandoKuldemenyekModositasa))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Betoltes = New System.Windows.Forms.Button
        Me.Frame4 = New System.Windows.Forms.GroupBox
        Me.rbXls = New System.Windows.Forms.RadioButton
        Me.rbXml = New System.Windows.Forms.RadioButton
        Me.Export = New System.Windows.Forms.Button
        Me.rbCsv = New System.Windows.Forms.RadioButton
        Me.KuldemenyTabla = New System.Windows.Forms.DataGridView
        Me.Sorszam = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Nev = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Iranyitoszam = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Telepules = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Cim = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Tomeg = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Alapdij = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FeladasiDij = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Kulonszolgaltatasok = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ertek = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Utanvetel = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Email = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Telefon = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Ugyfeladat1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Ugyfeladat2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Megjegyzes = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Partnerkod = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Jegyzeknev = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FileSaveDialogSave = New System.Windows.Forms.SaveFileDialog
        Me.JavitottTetelekSzama = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.ErrorMessage = New System.Windows.Forms.Label
        Me.HibasRekordokSzama = New System.Windows.Forms.Label
        Me.FolyamatJelzo = New System.Windows.Forms.ProgressBar
        Me.Torles = New System.Windows.Forms.Button
        Me.Frame4.SuspendLayout()
        CType(Me.KuldemenyTabla, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Betoltes
        '
        Me.Betoltes.BackColor = System.Drawing.SystemColors.Control
        Me.Betoltes.Cursor = System.Windows.Forms.Cursors.Default
        Me.Betoltes.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Betoltes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Betoltes.Image = CType(resources.GetObject("Betoltes.Image"), System.Drawing.Image)
        Me.Betoltes.Location = New System.Drawing.Point(8, 504)
        Me.Betoltes.Name = "Betoltes"
        Me.Betoltes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Betoltes.Size = New System.Drawing.Size(73, 25)
        Me.Betoltes.TabIndex = 5
        Me.Betoltes.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Betoltes.UseVisualStyleBackColor = False
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.rbXls)
        Me.Frame4.Controls.Add(Me.rbXml)
        Me.Frame4.Controls.Add(Me.Export)
        Me.Frame4.Controls.Add(Me.rbCsv)
        Me.Frame4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(456, 488)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(249, 49)
        Me.Frame4.TabIndex = 0
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Exportálás"
        '
        'rbXls
        '
        Me.rbXls.BackColor = System.Drawing.SystemColors.Control
        Me.rbXls.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbXls.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbXls.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbXls.Location = New System.Drawing.Point(104, 24)
        Me.rbXls.Name = "rbXls"
        Me.rbXls.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbXls.Size = New System.Drawing.Size(57, 17)
        Me.rbXls.TabIndex = 1
        Me.rbXls.TabStop = True
        Me.rbXls.Text = "XLS"
        Me.rbXls.UseVisualStyleBackColor = False
        '
        'rbXml
        '
        Me.rbXml.BackColor = System.Drawing.SystemColors.Control
        Me.rbXml.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbXml.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbXml.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbXml.Location = New System.Drawing.Point(56, 24)
        Me.rbXml.Name = "rbXml"
        Me.rbXml.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbXml.Size = New System.Drawing.Size(57, 17)
        Me.rbXml.TabIndex = 2
        Me.rbXml.TabStop = True
        Me.rbXml.Text = "XML"
        Me.rbXml.UseVisualStyleBackColor = False
        '
        'Export
        '
        Me.Export.BackColor = System.Drawing.SystemColors.Control
        Me.Export.Cursor = System.Windows.Forms.Cursors.Default
        Me.Export.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Export.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Export.Image = CType(resources.GetObject("Export.Image"), System.Drawing.Image)
        Me.Export.Location = New System.Drawing.Point(168, 16)
        Me.Export.Name = "Export"
        Me.Export.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Export.Size = New System.Drawing.Size(73, 25)
        Me.Export.TabIndex = 4
        Me.Export.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Export.UseVisualStyleBackColor = False
        '
        'rbCsv
        '
        Me.rbCsv.BackColor = System.Drawing.SystemColors.Control
        Me.rbCsv.Checked = True
        Me.rbCsv.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbCsv.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbCsv.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbCsv.Location = New System.Drawing.Point(8, 24)
        Me.rbCsv.Name = "rbCsv"
        Me.rbCsv.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbCsv.Size = New System.Drawing.Size(57, 17)
        Me.rbCsv.TabIndex = 3
        Me.rbCsv.TabStop = True
        Me.rbCsv.Text = "CSV"
        Me.rbCsv.UseVisualStyleBackColor = False
        '
        'KuldemenyTabla
        '
        Me.KuldemenyTabla.AllowUserToAddRows = False
        Me.KuldemenyTabla.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(190, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.KuldemenyTabla.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.KuldemenyTabla.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Sorszam, Me.Nev, Me.Iranyitoszam, Me.Telepules, Me.Cim, Me.Tomeg, Me.Alapdij, Me.FeladasiDij, Me.Kulonszolgaltatasok, Me.ertek, Me.Utanvetel, Me.Email, Me.Telefon, Me.Ugyfeladat1, Me.Ugyfeladat2, Me.Megjegyzes, Me.Partnerkod, Me.Jegyzeknev})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.KuldemenyTabla.DefaultCellStyle = DataGridViewCellStyle2
        Me.KuldemenyTabla.Location = New System.Drawing.Point(8, 88)
        Me.KuldemenyTabla.MultiSelect = False
        Me.KuldemenyTabla.Name = "KuldemenyTabla"
        Me.KuldemenyTabla.ReadOnly = True
        Me.KuldemenyTabla.RowHeadersVisible = False
        Me.KuldemenyTabla.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.Transparent
        Me.KuldemenyTabla.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.KuldemenyTabla.Size = New System.Drawing.Size(697, 305)
        Me.KuldemenyTabla.TabIndex = 7
        '
        'Sorszam
        '
        Me.Sorszam.DataPropertyName = "0"
        Me.Sorszam.HeaderText = "Sorszám"
        Me.Sorszam.Name = "Sorszam"
        Me.Sorszam.ReadOnly = True
        Me.Sorszam.Width = 70
        '
        'Nev
        '
        Me.Nev.DataPropertyName = "1"
        Me.Nev.HeaderText = "Név"
        Me.Nev.Name = "Nev"
        Me.Nev.ReadOnly = True
        Me.Nev.Width = 250
        '
        'Iranyitoszam
        '
        Me.Iranyitoszam.DataPropertyName = "2"
        Me.Iranyitoszam.HeaderText = "Irányitószám"
        Me.Iranyitoszam.Name = "Iranyitoszam"
        Me.Iranyitoszam.ReadOnly = True
        Me.Iranyitoszam.Width = 80
        '
        'Telepules
        '
        Me.Telepules.DataPropertyName = "3"
        Me.Telepules.HeaderText = "Település"
        Me.Telepules.Name = "Telepules"
        Me.Telepules.ReadOnly = True
        Me.Telepules.Width = 150
        '
        'Cim
        '
        Me.Cim.DataPropertyName = "4"
        Me.Cim.HeaderText = "Cím"
        Me.Cim.Name = "Cim"
        Me.Cim.ReadOnly = True
        Me.Cim.Width = 300
        '
        'Tomeg
        '
        Me.Tomeg.DataPropertyName = "5"
        Me.Tomeg.HeaderText = "Tömeg"
        Me.Tomeg.Name = "Tomeg"
        Me.Tomeg.ReadOnly = True
        '
        'Alapdij
        '
        Me.Alapdij.DataPropertyName = "6"
        Me.Alapdij.HeaderText = "Alapdíj"
        Me.Alapdij.Name = "Alapdij"
        Me.Alapdij.ReadOnly = True
        '
        'FeladasiDij
        '
        Me.FeladasiDij.DataPropertyName = "7"
        Me.FeladasiDij.HeaderText = "FeladásiDíj"
        Me.FeladasiDij.Name = "FeladasiDij"
        Me.FeladasiDij.ReadOnly = True
        '
        'Kulonszolgaltatasok
        '
        Me.Kulonszolgaltatasok.DataPropertyName = "8"
        Me.Kulonszolgaltatasok.HeaderText = "Különszolgaltatasok"
        Me.Kulonszolgaltatasok.Name = "Kulonszolgaltatasok"
        Me.Kulonszolgaltatasok.ReadOnly = True
        Me.Kulonszolgaltatasok.Width = 400
        '
        'ertek
        '
        Me.ertek.DataPropertyName = "9"
        Me.ertek.HeaderText = "Érték"
        Me.ertek.Name = "ertek"
        Me.ertek.ReadOnly = True
        Me.ertek.Width = 150
        '
        'Utanvetel
        '
        Me.Utanvetel.DataPropertyName = "10"
        Me.Utanvetel.HeaderText = "Utánvétel"
        Me.Utanvetel.Name = "Utanvetel"
        Me.Utanvetel.ReadOnly = True
        '
        'Email
        '
        Me.Email.DataPropertyName = "11"
        Me.Email.HeaderText = "Email"
        Me.Email.Name = "Email"
        Me.Email.ReadOnly = True
        Me.Email.Width = 250
        '
        'Telefon
        '
        Me.Telefon.DataPropertyName = "12"
        Me.Telefon.HeaderText = "Telefon"
        Me.Telefon.Name = "Telefon"
        Me.Telefon.ReadOnly = True
        Me.Telefon.Width = 200
        '
        'Ugyfeladat1
        '
        Me.Ugyfeladat1.DataPropertyName = "13"
        Me.Ugyfeladat1.HeaderText = "Ügyféladat1"
        Me.Ugyfeladat1.Name = "Ugyfeladat1"
        Me.Ugyfeladat1.ReadOnly = True
        Me.Ugyfeladat1.Width = 400
        '
        'Ugyfeladat2
        '
        Me.Ugyfeladat2.DataPropertyName = "14"
        Me.Ugyfeladat2.HeaderText = "Ügyféladat2"
        Me.Ugyfeladat2.Name = "Ugyfeladat2"
        Me.Ugyfeladat2.ReadOnly = True
        Me.Ugyfeladat2.Width = 400
        '
        'Megjegyzes
        '
        Me.Megjegyzes.DataPropertyName = "15"
        Me.Megjegyzes.HeaderText = "Megjegyzés"
        Me.Megjegyzes.Name = "Megjegyzes"
        Me.Megjegyzes.ReadOnly = True
        Me.Megjegyzes.Width = 400
        '
        'Partnerkod
        '
        Me.Partnerkod.DataPropertyName = "16"
        Me.Partnerkod.HeaderText = "Partner Kód"
        Me.Partnerkod.Name = "Partnerkod"
        Me.Partnerkod.ReadOnly = True
        Me.Partnerkod.Width = 300
        '
        'Jegyzeknev
        '
        Me.Jegyzeknev.DataPropertyName = "17"
        Me.Jegyzeknev.HeaderText = "Jegyzék Név"
        Me.Jegyzeknev.Name = "Jegyzeknev"
        Me.Jegyzeknev.ReadOnly = True
        Me.Jegyzeknev.Width = 300
        '
        'FileSaveDialogSave
        '
        Me.FileSaveDialogSave.DefaultExt = "xml"
        Me.FileSaveDialogSave.Filter = "XML állományok (*.xml)|*.xml"
        Me.FileSaveDialogSave.Title = "Adja meg az export állományt"
        '
        'JavitottTetelekSzama
        '
        Me.JavitottTetelekSzama.BackColor = System.Drawing.SystemColors.Control
        Me.JavitottTetelekSzama.Cursor = System.Windows.Forms.Cursors.Default
        Me.JavitottTetelekSzama.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.JavitottTetelekSzama.ForeColor = System.Drawing.Color.Black
        Me.JavitottTetelekSzama.Location = New System.Drawing.Point(392, 400)
        Me.JavitottTetelekSzama.Name = "JavitottTetelekSzama"
        Me.JavitottTetelekSzama.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.JavitottTetelekSzama.Size = New System.Drawing.Size(305, 17)
        Me.JavitottTetelekSzama.TabIndex = 11
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(697, 65)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'ErrorMessage
        '
        Me.ErrorMessage.BackColor = System.Drawing.SystemColors.Control
        Me.ErrorMessage.Cursor = System.Windows.Forms.Cursors.Default
        Me.ErrorMessage.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ErrorMessage.ForeColor = System.Drawing.Color.Red
        Me.ErrorMessage.Location = New System.Drawing.Point(8, 432)
        Me.ErrorMessage.Name = "ErrorMessage"
        Me.ErrorMessage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ErrorMessage.Size = New System.Drawing.Size(697, 25)
        Me.ErrorMessage.TabIndex = 9
        '
        'HibasRekordokSzama
        '
        Me.HibasRekordokSzama.BackColor = System.Drawing.SystemColors.Control
        Me.HibasRekordokSzama.Cursor = System.Windows.Forms.Cursors.Default
        Me.HibasRekordokSzama.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.HibasRekordokSzama.ForeColor = System.Drawing.Color.Red
        Me.HibasRekordokSzama.Location = New System.Drawing.Point(8, 400)
        Me.HibasRekordokSzama.Name = "HibasRekordokSzama"
        Me.HibasRekordokSzama.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HibasRekordokSzama.Size = New System.Drawing.Size(369, 17)
        Me.HibasRekordokSzama.TabIndex = 8
        '
        'FolyamatJelzo
        '
        Me.FolyamatJelzo.Location = New System.Drawing.Point(8, 460)
        Me.FolyamatJelzo.Name = "FolyamatJelzo"
        Me.FolyamatJelzo.Size = New System.Drawing.Size(697, 23)
        Me.FolyamatJelzo.TabIndex = 12
        '
        'Torles
        '
        Me.Torles.BackColor = System.Drawing.SystemColors.Control
        Me.Torles.Cursor = System.Windows.Forms.Cursors.Default
        Me.Torles.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Torles.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Torles.Image = CType(resources.GetObject("Torles.Image"), System.Drawing.Image)
        Me.Torles.Location = New System.Drawing.Point(632, 399)
        Me.Torles.Name = "Torles"
        Me.Torles.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Torles.Size = New System.Drawing.Size(73, 25)
        Me.Torles.TabIndex = 13
        Me.Torles.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Torles.UseVisualStyleBackColor = False
        '
        'frmImportalandoKuldemenyekModositasa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(716, 548)
        Me.Controls.Add(Me.Torles)
        Me.Controls.Add(Me.FolyamatJelzo)
        Me.Controls.Add(Me.Betoltes)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.KuldemenyTabla)
        Me.Controls.Add(Me.JavitottTetelekSzama)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ErrorMessage)
        Me.Controls.Add(Me.HibasRekordokSzama)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmImportalandoKuldemenyekModositasa"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Importálandó küldemények módosítása"
        Me.Frame4.ResumeLayout(False)
        CType(Me.KuldemenyTabla, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FolyamatJelzo As System.Windows.Forms.ProgressBar
    Public WithEvents Torles As System.Windows.Forms.Button
    Friend WithEvents Sorszam As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nev As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Iranyitoszam As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Telepules As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cim As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Tomeg As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Alapdij As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FeladasiDij As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Kulonszolgaltatasok As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ertek As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Utanvetel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Email As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Telefon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ugyfeladat1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ugyfeladat2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Megjegyzes As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Partnerkod As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Jegyzeknev As System.Windows.Forms.DataGridViewTextBoxColumn
#End Region
End Class

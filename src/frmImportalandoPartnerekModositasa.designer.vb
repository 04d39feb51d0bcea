<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmImportalandoPartnerekModositasa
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
	Public WithEvents ParnerekTabla As System.Windows.Forms.DataGridView
	Public WithEvents Torles As System.Windows.Forms.Button
    Public WithEvents ExportalasTipusaXls As System.Windows.Forms.RadioButton
    Public WithEvents ExportalasTipusaXml As System.Windows.Forms.RadioButton
    Public WithEvents ExportalasTipusaCsv As System.Windows.Forms.RadioButton
	Public WithEvents Export As System.Windows.Forms.Button
	Public WithEvents Frame4 As System.Windows.Forms.GroupBox
	Public WithEvents Betoltes As System.Windows.Forms.Button
    Public WithEvents FolyamatJelzo As System.Windows.Forms.ProgressBar
    Public FileSaveDialogSave As System.Windows.Forms.SaveFileDialog
	Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents HibasRekordokSzama As System.Windows.Forms.Label
    Public WithEvents ErrorMessage As System.Windows.Forms.Label
    'FIGYELEM: Az alábbi eljárás a Windows Form-tervezőhöz szükséges
    'A Windows Form-tervezõ segítségével módosítható
    'Ne módosítsa kódszerkesztési lehetõséggel.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImportalandoPartnerekModositasa))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ParnerekTabla = New System.Windows.Forms.DataGridView
        Me.sorszam = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.partnerkod = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.nev = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.iranyitoszam = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.telepules = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cim = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.email = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.telefon = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ugyfeladat1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ugyfeladat2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Torles = New System.Windows.Forms.Button
        Me.Frame4 = New System.Windows.Forms.GroupBox
        Me.ExportalasTipusaXls = New System.Windows.Forms.RadioButton
        Me.ExportalasTipusaXml = New System.Windows.Forms.RadioButton
        Me.ExportalasTipusaCsv = New System.Windows.Forms.RadioButton
        Me.Export = New System.Windows.Forms.Button
        Me.Betoltes = New System.Windows.Forms.Button
        Me.FolyamatJelzo = New System.Windows.Forms.ProgressBar
        Me.FileSaveDialogSave = New System.Windows.Forms.SaveFileDialog
        Me.Label1 = New System.Windows.Forms.Label
        Me.HibasRekordokSzama = New System.Windows.Forms.Label
        Me.ErrorMessage = New System.Windows.Forms.Label
        CType(Me.ParnerekTabla, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame4.SuspendLayout()
        Me.SuspendLayout()
        '
        'ParnerekTabla
        '
        Me.ParnerekTabla.AllowUserToAddRows = False
        Me.ParnerekTabla.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(190, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ParnerekTabla.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.ParnerekTabla.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.sorszam, Me.partnerkod, Me.nev, Me.iranyitoszam, Me.telepules, Me.cim, Me.email, Me.telefon, Me.ugyfeladat1, Me.ugyfeladat2})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ParnerekTabla.DefaultCellStyle = DataGridViewCellStyle2
        Me.ParnerekTabla.Location = New System.Drawing.Point(8, 80)
        Me.ParnerekTabla.MultiSelect = False
        Me.ParnerekTabla.Name = "ParnerekTabla"
        Me.ParnerekTabla.ReadOnly = True
        Me.ParnerekTabla.RowHeadersVisible = False
        Me.ParnerekTabla.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.ParnerekTabla.ShowCellErrors = False
        Me.ParnerekTabla.ShowCellToolTips = False
        Me.ParnerekTabla.Size = New System.Drawing.Size(697, 305)
        Me.ParnerekTabla.TabIndex = 0
        '
        'sorszam
        '
        Me.sorszam.DataPropertyName = "0"
        Me.sorszam.HeaderText = "Sorszám"
        Me.sorszam.Name = "sorszam"
        Me.sorszam.ReadOnly = True
        Me.sorszam.Width = 70
        '
        'partnerkod
        '
        Me.partnerkod.DataPropertyName = "1"
        Me.partnerkod.HeaderText = "Partner kód"
        Me.partnerkod.Name = "partnerkod"
        Me.partnerkod.ReadOnly = True
        Me.partnerkod.Width = 150
        '
        'nev
        '
        Me.nev.DataPropertyName = "2"
        Me.nev.HeaderText = "Név"
        Me.nev.Name = "nev"
        Me.nev.ReadOnly = True
        Me.nev.Width = 250
        '
        'iranyitoszam
        '
        Me.iranyitoszam.DataPropertyName = "3"
        Me.iranyitoszam.HeaderText = "Irányító szám"
        Me.iranyitoszam.Name = "iranyitoszam"
        Me.iranyitoszam.ReadOnly = True
        Me.iranyitoszam.Width = 80
        '
        'telepules
        '
        Me.telepules.DataPropertyName = "4"
        Me.telepules.HeaderText = "Település"
        Me.telepules.Name = "telepules"
        Me.telepules.ReadOnly = True
        Me.telepules.Width = 150
        '
        'cim
        '
        Me.cim.DataPropertyName = "5"
        Me.cim.HeaderText = "Cím"
        Me.cim.Name = "cim"
        Me.cim.ReadOnly = True
        Me.cim.Width = 300
        '
        'email
        '
        Me.email.DataPropertyName = "6"
        Me.email.HeaderText = "E-mail"
        Me.email.Name = "email"
        Me.email.ReadOnly = True
        Me.email.Width = 200
        '
        'telefon
        '
        Me.telefon.DataPropertyName = "7"
        Me.telefon.HeaderText = "Telefon"
        Me.telefon.Name = "telefon"
        Me.telefon.ReadOnly = True
        Me.telefon.Width = 200
        '
        'ugyfeladat1
        '
        Me.ugyfeladat1.DataPropertyName = "8"
        Me.ugyfeladat1.HeaderText = "Ügyféladat 1"
        Me.ugyfeladat1.Name = "ugyfeladat1"
        Me.ugyfeladat1.ReadOnly = True
        Me.ugyfeladat1.Width = 400
        '
        'ugyfeladat2
        '
        Me.ugyfeladat2.DataPropertyName = "9"
        Me.ugyfeladat2.HeaderText = "Ügyféladat 2"
        Me.ugyfeladat2.Name = "ugyfeladat2"
        Me.ugyfeladat2.ReadOnly = True
        Me.ugyfeladat2.Width = 400
        '
        'Torles
        '
        Me.Torles.BackColor = System.Drawing.SystemColors.Control
        Me.Torles.Cursor = System.Windows.Forms.Cursors.Default
        Me.Torles.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Torles.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Torles.Image = CType(resources.GetObject("Torles.Image"), System.Drawing.Image)
        Me.Torles.Location = New System.Drawing.Point(624, 392)
        Me.Torles.Name = "Torles"
        Me.Torles.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Torles.Size = New System.Drawing.Size(73, 25)
        Me.Torles.TabIndex = 11
        Me.Torles.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Torles.UseVisualStyleBackColor = False
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.ExportalasTipusaXls)
        Me.Frame4.Controls.Add(Me.ExportalasTipusaXml)
        Me.Frame4.Controls.Add(Me.ExportalasTipusaCsv)
        Me.Frame4.Controls.Add(Me.Export)
        Me.Frame4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(456, 487)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(249, 42)
        Me.Frame4.TabIndex = 5
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Exportálás"
        '
        'ExportalasTipusaXls
        '
        Me.ExportalasTipusaXls.BackColor = System.Drawing.SystemColors.Control
        Me.ExportalasTipusaXls.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExportalasTipusaXls.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExportalasTipusaXls.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExportalasTipusaXls.Location = New System.Drawing.Point(114, 15)
        Me.ExportalasTipusaXls.Name = "ExportalasTipusaXls"
        Me.ExportalasTipusaXls.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExportalasTipusaXls.Size = New System.Drawing.Size(48, 17)
        Me.ExportalasTipusaXls.TabIndex = 7
        Me.ExportalasTipusaXls.TabStop = True
        Me.ExportalasTipusaXls.Text = "XLS"
        Me.ExportalasTipusaXls.UseVisualStyleBackColor = False
        '
        'ExportalasTipusaXml
        '
        Me.ExportalasTipusaXml.BackColor = System.Drawing.SystemColors.Control
        Me.ExportalasTipusaXml.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExportalasTipusaXml.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExportalasTipusaXml.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExportalasTipusaXml.Location = New System.Drawing.Point(66, 15)
        Me.ExportalasTipusaXml.Name = "ExportalasTipusaXml"
        Me.ExportalasTipusaXml.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExportalasTipusaXml.Size = New System.Drawing.Size(57, 17)
        Me.ExportalasTipusaXml.TabIndex = 8
        Me.ExportalasTipusaXml.TabStop = True
        Me.ExportalasTipusaXml.Text = "XML"
        Me.ExportalasTipusaXml.UseVisualStyleBackColor = False
        '
        'ExportalasTipusaCsv
        '
        Me.ExportalasTipusaCsv.BackColor = System.Drawing.SystemColors.Control
        Me.ExportalasTipusaCsv.Checked = True
        Me.ExportalasTipusaCsv.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExportalasTipusaCsv.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExportalasTipusaCsv.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExportalasTipusaCsv.Location = New System.Drawing.Point(3, 15)
        Me.ExportalasTipusaCsv.Name = "ExportalasTipusaCsv"
        Me.ExportalasTipusaCsv.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExportalasTipusaCsv.Size = New System.Drawing.Size(57, 17)
        Me.ExportalasTipusaCsv.TabIndex = 9
        Me.ExportalasTipusaCsv.TabStop = True
        Me.ExportalasTipusaCsv.Text = "CSV"
        Me.ExportalasTipusaCsv.UseVisualStyleBackColor = False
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
        Me.Export.TabIndex = 6
        Me.Export.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Export.UseVisualStyleBackColor = False
        '
        'Betoltes
        '
        Me.Betoltes.BackColor = System.Drawing.SystemColors.Control
        Me.Betoltes.Cursor = System.Windows.Forms.Cursors.Default
        Me.Betoltes.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Betoltes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Betoltes.Image = CType(resources.GetObject("Betoltes.Image"), System.Drawing.Image)
        Me.Betoltes.Location = New System.Drawing.Point(8, 496)
        Me.Betoltes.Name = "Betoltes"
        Me.Betoltes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Betoltes.Size = New System.Drawing.Size(73, 25)
        Me.Betoltes.TabIndex = 4
        Me.Betoltes.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Betoltes.UseVisualStyleBackColor = False
        '
        'FolyamatJelzo
        '
        Me.FolyamatJelzo.Location = New System.Drawing.Point(8, 464)
        Me.FolyamatJelzo.Maximum = 1000
        Me.FolyamatJelzo.Name = "FolyamatJelzo"
        Me.FolyamatJelzo.Size = New System.Drawing.Size(697, 17)
        Me.FolyamatJelzo.TabIndex = 3
        '
        'FileSaveDialogSave
        '
        Me.FileSaveDialogSave.DefaultExt = "xml"
        Me.FileSaveDialogSave.Filter = "XML állományok (*.xml)|*.xml"
        Me.FileSaveDialogSave.Title = "Adja meg az export állományt"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(697, 65)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'HibasRekordokSzama
        '
        Me.HibasRekordokSzama.BackColor = System.Drawing.SystemColors.Control
        Me.HibasRekordokSzama.Cursor = System.Windows.Forms.Cursors.Default
        Me.HibasRekordokSzama.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.HibasRekordokSzama.ForeColor = System.Drawing.Color.Red
        Me.HibasRekordokSzama.Location = New System.Drawing.Point(8, 392)
        Me.HibasRekordokSzama.Name = "HibasRekordokSzama"
        Me.HibasRekordokSzama.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HibasRekordokSzama.Size = New System.Drawing.Size(369, 17)
        Me.HibasRekordokSzama.TabIndex = 2
        '
        'ErrorMessage
        '
        Me.ErrorMessage.BackColor = System.Drawing.SystemColors.Control
        Me.ErrorMessage.Cursor = System.Windows.Forms.Cursors.Default
        Me.ErrorMessage.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ErrorMessage.ForeColor = System.Drawing.Color.Red
        Me.ErrorMessage.Location = New System.Drawing.Point(8, 424)
        Me.ErrorMessage.Name = "ErrorMessage"
        Me.ErrorMessage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ErrorMessage.Size = New System.Drawing.Size(697, 25)
        Me.ErrorMessage.TabIndex = 1
        '
        'frmImportalandoPartnerekModositasa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(713, 535)
        Me.Controls.Add(Me.ParnerekTabla)
        Me.Controls.Add(Me.Torles)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.Betoltes)
        Me.Controls.Add(Me.FolyamatJelzo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.HibasRekordokSzama)
        Me.Controls.Add(Me.ErrorMessage)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MaximizeBox = False
        Me.Name = "frmImportalandoPartnerekModositasa"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Importálandó partnerek módosítása"
        CType(Me.ParnerekTabla, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents sorszam As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents partnerkod As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents nev As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents iranyitoszam As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents telepules As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cim As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents email As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents telefon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ugyfeladat1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ugyfeladat2 As System.Windows.Forms.DataGridViewTextBoxColumn
#End Region
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmKuldemenyek
    Inherits System.Windows.Forms.Form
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
    Public WithEvents btnPrint As System.Windows.Forms.Button
    Public WithEvents cbFind As System.Windows.Forms.CheckBox
    Public WithEvents btnUncheckAll As System.Windows.Forms.Button
    Public WithEvents btnMultiCheck As System.Windows.Forms.Button
    Public WithEvents editFind As System.Windows.Forms.TextBox
    Public WithEvents btnExport As System.Windows.Forms.Button
    Public WithEvents btnClose As System.Windows.Forms.Button
    Public WithEvents btnDelete As System.Windows.Forms.Button
    Public WithEvents btnModify As System.Windows.Forms.Button
    Public WithEvents btnNew As System.Windows.Forms.Button
    Public WithEvents lbRagszDarab As System.Windows.Forms.Label
    Public WithEvents lbRagsztart As System.Windows.Forms.Label
    Public WithEvents labFind As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmKuldemenyek))
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnPrint = New System.Windows.Forms.Button
        Me.cbFind = New System.Windows.Forms.CheckBox
        Me.btnUncheckAll = New System.Windows.Forms.Button
        Me.btnMultiCheck = New System.Windows.Forms.Button
        Me.editFind = New System.Windows.Forms.TextBox
        Me.btnExport = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnModify = New System.Windows.Forms.Button
        Me.btnNew = New System.Windows.Forms.Button
        Me.lbRagszDarab = New System.Windows.Forms.Label
        Me.lbRagsztart = New System.Windows.Forms.Label
        Me.labFind = New System.Windows.Forms.Label
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel
        Me.btnPlusCsomag = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel
        Me.btnTertivevenyNyomtatas = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.dgvKuldemenyek = New System.Windows.Forms.DataGridView
        Me.id = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.sorszam = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.partnerkod = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Nev = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.irsz = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Telepules = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cim = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.tomeg = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.osszsuly = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.alapdij = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.feladasidij = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ragszam = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.tobbletszolgaltatasok = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ertek = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.utanvetel = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ugyfeladat1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ugyfeladat2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Megjegyzés = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Tipus = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.tertiveveny_statusz = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cimirat = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.HelpProvider = New System.Windows.Forms.HelpProvider
        Me.KuldemenyGridDataViewBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.BwGridReloader = New System.ComponentModel.BackgroundWorker
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.dgvKuldemenyek, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KuldemenyGridDataViewBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnPrint
        '
        Me.btnPrint.BackColor = System.Drawing.SystemColors.Control
        Me.btnPrint.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnPrint.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnPrint.Image = CType(resources.GetObject("btnPrint.Image"), System.Drawing.Image)
        Me.btnPrint.Location = New System.Drawing.Point(273, 3)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnPrint.Size = New System.Drawing.Size(129, 33)
        Me.btnPrint.TabIndex = 13
        Me.btnPrint.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnPrint.UseVisualStyleBackColor = False
        '
        'cbFind
        '
        Me.cbFind.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbFind.BackColor = System.Drawing.SystemColors.Control
        Me.cbFind.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbFind.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbFind.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Int32), CType(CType(125, Byte), Int32), CType(CType(76, Byte), Int32))
        Me.cbFind.Location = New System.Drawing.Point(95, 3)
        Me.cbFind.Name = "cbFind"
        Me.cbFind.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbFind.Size = New System.Drawing.Size(87, 17)
        Me.cbFind.TabIndex = 10
        Me.cbFind.Text = "Benne keres"
        Me.cbFind.UseVisualStyleBackColor = False
        '
        'btnUncheckAll
        '
        Me.btnUncheckAll.BackColor = System.Drawing.SystemColors.Control
        Me.btnUncheckAll.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnUncheckAll.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUncheckAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnUncheckAll.Image = CType(resources.GetObject("btnUncheckAll.Image"), System.Drawing.Image)
        Me.btnUncheckAll.Location = New System.Drawing.Point(138, 3)
        Me.btnUncheckAll.Name = "btnUncheckAll"
        Me.btnUncheckAll.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnUncheckAll.Size = New System.Drawing.Size(129, 33)
        Me.btnUncheckAll.TabIndex = 9
        Me.btnUncheckAll.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnUncheckAll.UseVisualStyleBackColor = False
        '
        'btnMultiCheck
        '
        Me.btnMultiCheck.BackColor = System.Drawing.SystemColors.Control
        Me.btnMultiCheck.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnMultiCheck.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMultiCheck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnMultiCheck.Image = CType(resources.GetObject("btnMultiCheck.Image"), System.Drawing.Image)
        Me.btnMultiCheck.Location = New System.Drawing.Point(3, 3)
        Me.btnMultiCheck.Name = "btnMultiCheck"
        Me.btnMultiCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnMultiCheck.Size = New System.Drawing.Size(129, 33)
        Me.btnMultiCheck.TabIndex = 8
        Me.btnMultiCheck.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnMultiCheck.UseVisualStyleBackColor = False
        '
        'editFind
        '
        Me.editFind.AcceptsReturn = True
        Me.editFind.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.editFind.BackColor = System.Drawing.SystemColors.Window
        Me.editFind.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.editFind.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.editFind.ForeColor = System.Drawing.SystemColors.WindowText
        Me.editFind.Location = New System.Drawing.Point(22, 23)
        Me.editFind.MaxLength = 0
        Me.editFind.Name = "editFind"
        Me.editFind.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.editFind.Size = New System.Drawing.Size(155, 20)
        Me.editFind.TabIndex = 6
        '
        'btnExport
        '
        Me.btnExport.BackColor = System.Drawing.SystemColors.Control
        Me.btnExport.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnExport.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnExport.Image = CType(resources.GetObject("btnExport.Image"), System.Drawing.Image)
        Me.btnExport.Location = New System.Drawing.Point(562, 3)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnExport.Size = New System.Drawing.Size(137, 33)
        Me.btnExport.TabIndex = 5
        Me.btnExport.TabStop = False
        Me.btnExport.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnExport.UseVisualStyleBackColor = False
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.BackColor = System.Drawing.SystemColors.Control
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.btnClose.Location = New System.Drawing.Point(259, 11)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnClose.Size = New System.Drawing.Size(73, 25)
        Me.btnClose.TabIndex = 4
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'btnDelete
        '
        Me.btnDelete.BackColor = System.Drawing.SystemColors.Control
        Me.btnDelete.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnDelete.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
        Me.btnDelete.Location = New System.Drawing.Point(289, 3)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnDelete.Size = New System.Drawing.Size(137, 33)
        Me.btnDelete.TabIndex = 3
        Me.btnDelete.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnDelete.UseVisualStyleBackColor = False
        '
        'btnModify
        '
        Me.btnModify.BackColor = System.Drawing.SystemColors.Control
        Me.btnModify.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnModify.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnModify.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnModify.Image = CType(resources.GetObject("btnModify.Image"), System.Drawing.Image)
        Me.btnModify.Location = New System.Drawing.Point(146, 3)
        Me.btnModify.Name = "btnModify"
        Me.btnModify.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnModify.Size = New System.Drawing.Size(137, 33)
        Me.btnModify.TabIndex = 2
        Me.btnModify.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnModify.UseVisualStyleBackColor = False
        '
        'btnNew
        '
        Me.btnNew.BackColor = System.Drawing.SystemColors.Control
        Me.btnNew.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnNew.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNew.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnNew.Image = CType(resources.GetObject("btnNew.Image"), System.Drawing.Image)
        Me.btnNew.Location = New System.Drawing.Point(3, 3)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnNew.Size = New System.Drawing.Size(137, 33)
        Me.btnNew.TabIndex = 1
        Me.btnNew.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnNew.UseVisualStyleBackColor = False
        '
        'lbRagszDarab
        '
        Me.lbRagszDarab.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbRagszDarab.BackColor = System.Drawing.SystemColors.Control
        Me.lbRagszDarab.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbRagszDarab.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbRagszDarab.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Int32), CType(CType(125, Byte), Int32), CType(CType(76, Byte), Int32))
        Me.lbRagszDarab.Location = New System.Drawing.Point(174, 3)
        Me.lbRagszDarab.Name = "lbRagszDarab"
        Me.lbRagszDarab.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbRagszDarab.Size = New System.Drawing.Size(65, 33)
        Me.lbRagszDarab.TabIndex = 12
        Me.lbRagszDarab.Text = "0 db 0 db"
        Me.lbRagszDarab.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbRagsztart
        '
        Me.lbRagsztart.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbRagsztart.BackColor = System.Drawing.SystemColors.Control
        Me.lbRagsztart.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbRagsztart.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbRagsztart.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Int32), CType(CType(125, Byte), Int32), CType(CType(76, Byte), Int32))
        Me.lbRagsztart.Location = New System.Drawing.Point(10, 3)
        Me.lbRagsztart.Name = "lbRagsztart"
        Me.lbRagsztart.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbRagsztart.Size = New System.Drawing.Size(166, 33)
        Me.lbRagsztart.TabIndex = 11
        Me.lbRagsztart.Text = "Felhasználható CE ragszám Felhasználható CU ragszám "
        Me.lbRagsztart.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labFind
        '
        Me.labFind.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labFind.BackColor = System.Drawing.SystemColors.Control
        Me.labFind.Cursor = System.Windows.Forms.Cursors.Default
        Me.labFind.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.labFind.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Int32), CType(CType(125, Byte), Int32), CType(CType(76, Byte), Int32))
        Me.labFind.Location = New System.Drawing.Point(16, 3)
        Me.labFind.Name = "labFind"
        Me.labFind.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labFind.Size = New System.Drawing.Size(79, 17)
        Me.labFind.TabIndex = 7
        Me.labFind.Text = "Keresés (F3)"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel3, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.dgvKuldemenyek, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(914, 466)
        Me.TableLayoutPanel1.TabIndex = 14
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 79.64989!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.35011!))
        Me.TableLayoutPanel2.Controls.Add(Me.FlowLayoutPanel1, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel1, 1, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(908, 54)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.btnNew)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnModify)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnDelete)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnPlusCsomag)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnExport)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(3, 3)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(717, 48)
        Me.FlowLayoutPanel1.TabIndex = 0
        '
        'btnPlusCsomag
        '
        Me.btnPlusCsomag.BackColor = System.Drawing.SystemColors.Control
        Me.btnPlusCsomag.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnPlusCsomag.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPlusCsomag.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnPlusCsomag.Image = CType(resources.GetObject("btnPlusCsomag.Image"), System.Drawing.Image)
        Me.btnPlusCsomag.Location = New System.Drawing.Point(432, 3)
        Me.btnPlusCsomag.Name = "btnPlusCsomag"
        Me.btnPlusCsomag.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnPlusCsomag.Size = New System.Drawing.Size(124, 33)
        Me.btnPlusCsomag.TabIndex = 6
        Me.btnPlusCsomag.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnPlusCsomag.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.editFind)
        Me.Panel1.Controls.Add(Me.labFind)
        Me.Panel1.Controls.Add(Me.cbFind)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(726, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(179, 48)
        Me.Panel1.TabIndex = 1
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 62.55507!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 37.44493!))
        Me.TableLayoutPanel3.Controls.Add(Me.FlowLayoutPanel2, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Panel2, 1, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(3, 409)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(908, 54)
        Me.TableLayoutPanel3.TabIndex = 1
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.Controls.Add(Me.btnMultiCheck)
        Me.FlowLayoutPanel2.Controls.Add(Me.btnUncheckAll)
        Me.FlowLayoutPanel2.Controls.Add(Me.btnPrint)
        Me.FlowLayoutPanel2.Controls.Add(Me.btnTertivevenyNyomtatas)
        Me.FlowLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(3, 3)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(562, 48)
        Me.FlowLayoutPanel2.TabIndex = 0
        '
        'btnTertivevenyNyomtatas
        '
        Me.btnTertivevenyNyomtatas.BackColor = System.Drawing.SystemColors.Control
        Me.btnTertivevenyNyomtatas.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnTertivevenyNyomtatas.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTertivevenyNyomtatas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnTertivevenyNyomtatas.Image = CType(resources.GetObject("btnTertivevenyNyomtatas.Image"), System.Drawing.Image)
        Me.btnTertivevenyNyomtatas.Location = New System.Drawing.Point(408, 3)
        Me.btnTertivevenyNyomtatas.Name = "btnTertivevenyNyomtatas"
        Me.btnTertivevenyNyomtatas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnTertivevenyNyomtatas.Size = New System.Drawing.Size(142, 33)
        Me.btnTertivevenyNyomtatas.TabIndex = 14
        Me.btnTertivevenyNyomtatas.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnTertivevenyNyomtatas.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btnClose)
        Me.Panel2.Controls.Add(Me.lbRagszDarab)
        Me.Panel2.Controls.Add(Me.lbRagsztart)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(571, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(334, 48)
        Me.Panel2.TabIndex = 1
        '
        'dgvKuldemenyek
        '
        Me.dgvKuldemenyek.AllowUserToAddRows = False
        Me.dgvKuldemenyek.AllowUserToDeleteRows = False
        Me.dgvKuldemenyek.AllowUserToResizeRows = False
        Me.dgvKuldemenyek.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dgvKuldemenyek.BackgroundColor = System.Drawing.Color.Gray
        Me.dgvKuldemenyek.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Int32), CType(CType(216, Byte), Int32), CType(CType(190, Byte), Int32))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Int32), CType(CType(125, Byte), Int32), CType(CType(76, Byte), Int32))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvKuldemenyek.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvKuldemenyek.ColumnHeadersHeight = 40
        Me.dgvKuldemenyek.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvKuldemenyek.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.id, Me.sorszam, Me.partnerkod, Me.Nev, Me.irsz, Me.Telepules, Me.cim, Me.tomeg, Me.osszsuly, Me.alapdij, Me.feladasidij, Me.ragszam, Me.tobbletszolgaltatasok, Me.ertek, Me.utanvetel, Me.ugyfeladat1, Me.ugyfeladat2, Me.Megjegyzés, Me.Tipus, Me.tertiveveny_statusz, Me.cimirat})
        Me.dgvKuldemenyek.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvKuldemenyek.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvKuldemenyek.GridColor = System.Drawing.SystemColors.ControlText
        Me.dgvKuldemenyek.Location = New System.Drawing.Point(3, 63)
        Me.dgvKuldemenyek.MultiSelect = False
        Me.dgvKuldemenyek.Name = "dgvKuldemenyek"
        Me.dgvKuldemenyek.ReadOnly = True
        Me.dgvKuldemenyek.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Int32), CType(CType(216, Byte), Int32), CType(CType(190, Byte), Int32))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Int32), CType(CType(125, Byte), Int32), CType(CType(76, Byte), Int32))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvKuldemenyek.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvKuldemenyek.RowHeadersVisible = False
        Me.dgvKuldemenyek.RowHeadersWidth = 52
        Me.dgvKuldemenyek.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Int32), CType(CType(125, Byte), Int32), CType(CType(76, Byte), Int32))
        Me.dgvKuldemenyek.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgvKuldemenyek.Size = New System.Drawing.Size(908, 340)
        Me.dgvKuldemenyek.TabIndex = 2
        '
        'id
        '
        Me.id.DataPropertyName = "id"
        Me.id.HeaderText = "id"
        Me.id.Name = "id"
        Me.id.ReadOnly = True
        Me.id.Visible = False
        '
        'sorszam
        '
        Me.sorszam.DataPropertyName = "sorszam"
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Int32), CType(CType(216, Byte), Int32), CType(CType(190, Byte), Int32))
        Me.sorszam.DefaultCellStyle = DataGridViewCellStyle6
        Me.sorszam.HeaderText = "Srsz"
        Me.sorszam.Name = "sorszam"
        Me.sorszam.ReadOnly = True
        Me.sorszam.Width = 80
        '
        'partnerkod
        '
        Me.partnerkod.DataPropertyName = "partnekod"
        Me.partnerkod.HeaderText = "Partner Kód"
        Me.partnerkod.Name = "partnerkod"
        Me.partnerkod.ReadOnly = True
        '
        'Nev
        '
        Me.Nev.DataPropertyName = "cimzett_nev"
        Me.Nev.HeaderText = "Név"
        Me.Nev.Name = "Nev"
        Me.Nev.ReadOnly = True
        '
        'irsz
        '
        Me.irsz.DataPropertyName = "irszam"
        Me.irsz.HeaderText = "Irányítószám"
        Me.irsz.Name = "irsz"
        Me.irsz.ReadOnly = True
        '
        'Telepules
        '
        Me.Telepules.DataPropertyName = "telepules_1"
        Me.Telepules.HeaderText = "Település"
        Me.Telepules.Name = "Telepules"
        Me.Telepules.ReadOnly = True
        '
        'cim
        '
        Me.cim.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.cim.DataPropertyName = "cim"
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.cim.DefaultCellStyle = DataGridViewCellStyle7
        Me.cim.FillWeight = 304.5685!
        Me.cim.HeaderText = "Cím"
        Me.cim.MinimumWidth = 170
        Me.cim.Name = "cim"
        Me.cim.ReadOnly = True
        Me.cim.Width = 170
        '
        'tomeg
        '
        Me.tomeg.DataPropertyName = "suly"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.tomeg.DefaultCellStyle = DataGridViewCellStyle8
        Me.tomeg.FillWeight = 46.16603!
        Me.tomeg.HeaderText = "Tömeg  (g)"
        Me.tomeg.MinimumWidth = 50
        Me.tomeg.Name = "tomeg"
        Me.tomeg.ReadOnly = True
        Me.tomeg.Width = 80
        '
        'osszsuly
        '
        Me.osszsuly.DataPropertyName = "OsszTomegText"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.osszsuly.DefaultCellStyle = DataGridViewCellStyle9
        Me.osszsuly.HeaderText = "Össztömeg"
        Me.osszsuly.MinimumWidth = 50
        Me.osszsuly.Name = "osszsuly"
        Me.osszsuly.ReadOnly = True
        Me.osszsuly.Visible = False
        '
        'alapdij
        '
        Me.alapdij.DataPropertyName = "sulydij"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.alapdij.DefaultCellStyle = DataGridViewCellStyle10
        Me.alapdij.FillWeight = 46.16603!
        Me.alapdij.HeaderText = "Alapdíj"
        Me.alapdij.MinimumWidth = 50
        Me.alapdij.Name = "alapdij"
        Me.alapdij.ReadOnly = True
        Me.alapdij.Width = 80
        '
        'feladasidij
        '
        Me.feladasidij.DataPropertyName = "dij_osszesen"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.feladasidij.DefaultCellStyle = DataGridViewCellStyle11
        Me.feladasidij.FillWeight = 46.16603!
        Me.feladasidij.HeaderText = "Feladási Díj"
        Me.feladasidij.MinimumWidth = 60
        Me.feladasidij.Name = "feladasidij"
        Me.feladasidij.ReadOnly = True
        Me.feladasidij.Width = 80
        '
        'ragszam
        '
        Me.ragszam.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ragszam.DataPropertyName = "ragszamFull"
        Me.ragszam.FillWeight = 433.7712!
        Me.ragszam.HeaderText = "Ragszám"
        Me.ragszam.MinimumWidth = 200
        Me.ragszam.Name = "ragszam"
        Me.ragszam.ReadOnly = True
        Me.ragszam.Width = 200
        '
        'tobbletszolgaltatasok
        '
        Me.tobbletszolgaltatasok.DataPropertyName = "szolgaltatasok"
        Me.tobbletszolgaltatasok.FillWeight = 46.16603!
        Me.tobbletszolgaltatasok.HeaderText = "Többletszolgaltatasok"
        Me.tobbletszolgaltatasok.MinimumWidth = 200
        Me.tobbletszolgaltatasok.Name = "tobbletszolgaltatasok"
        Me.tobbletszolgaltatasok.ReadOnly = True
        Me.tobbletszolgaltatasok.Width = 200
        '
        'ertek
        '
        Me.ertek.DataPropertyName = "eny_osszeg"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ertek.DefaultCellStyle = DataGridViewCellStyle12
        Me.ertek.FillWeight = 46.16603!
        Me.ertek.HeaderText = "Érték"
        Me.ertek.MinimumWidth = 100
        Me.ertek.Name = "ertek"
        Me.ertek.ReadOnly = True
        '
        'utanvetel
        '
        Me.utanvetel.DataPropertyName = "uv_osszeg"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.utanvetel.DefaultCellStyle = DataGridViewCellStyle13
        Me.utanvetel.FillWeight = 46.16603!
        Me.utanvetel.HeaderText = "Utánvétel"
        Me.utanvetel.MinimumWidth = 60
        Me.utanvetel.Name = "utanvetel"
        Me.utanvetel.ReadOnly = True
        Me.utanvetel.Width = 80
        '
        'ugyfeladat1
        '
        Me.ugyfeladat1.DataPropertyName = "ugyfeladat1"
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ugyfeladat1.DefaultCellStyle = DataGridViewCellStyle1
        Me.ugyfeladat1.FillWeight = 46.16603!
        Me.ugyfeladat1.HeaderText = "Ügyféladat1"
        Me.ugyfeladat1.MinimumWidth = 100
        Me.ugyfeladat1.Name = "ugyfeladat1"
        Me.ugyfeladat1.ReadOnly = True
        '
        'ugyfeladat2
        '
        Me.ugyfeladat2.DataPropertyName = "ugyfeladat2"
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ugyfeladat2.DefaultCellStyle = DataGridViewCellStyle3
        Me.ugyfeladat2.FillWeight = 46.16603!
        Me.ugyfeladat2.HeaderText = "Ügyféladat 2"
        Me.ugyfeladat2.MinimumWidth = 100
        Me.ugyfeladat2.Name = "ugyfeladat2"
        Me.ugyfeladat2.ReadOnly = True
        '
        'Megjegyzés
        '
        Me.Megjegyzés.DataPropertyName = "megjegyzes"
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Megjegyzés.DefaultCellStyle = DataGridViewCellStyle4
        Me.Megjegyzés.FillWeight = 46.16603!
        Me.Megjegyzés.HeaderText = "Megjegyzés"
        Me.Megjegyzés.MinimumWidth = 100
        Me.Megjegyzés.Name = "Megjegyzés"
        Me.Megjegyzés.ReadOnly = True
        '
        'Tipus
        '
        Me.Tipus.DataPropertyName = "tipus"
        Me.Tipus.HeaderText = "Tipus"
        Me.Tipus.MinimumWidth = 20
        Me.Tipus.Name = "Tipus"
        Me.Tipus.ReadOnly = True
        Me.Tipus.Visible = False
        '
        'tertiveveny_statusz
        '
        Me.tertiveveny_statusz.DataPropertyName = "tertiveveny_nyomtatva"
        Me.tertiveveny_statusz.HeaderText = "Tértivevény Nyomtatva"
        Me.tertiveveny_statusz.Name = "tertiveveny_statusz"
        Me.tertiveveny_statusz.ReadOnly = True
        '
        'cimirat
        '
        Me.cimirat.DataPropertyName = "cimirat_text"
        Me.cimirat.FillWeight = 46.16603!
        Me.cimirat.HeaderText = "Címirat"
        Me.cimirat.MinimumWidth = 100
        Me.cimirat.Name = "cimirat"
        Me.cimirat.ReadOnly = True
        '
        'HelpProvider
        '
        Me.HelpProvider.HelpNamespace = "midabex.chm"
        '
        'frmKuldemenyek
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(914, 466)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider.SetHelpKeyword(Me, "/contents/kuldemenyek.html")
        Me.HelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(4, 23)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(773, 493)
        Me.Name = "frmKuldemenyek"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Küldemények"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.dgvKuldemenyek, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KuldemenyGridDataViewBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents FlowLayoutPanel2 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents dgvKuldemenyek As System.Windows.Forms.DataGridView
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents KuldemenyGridDataViewBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents HelpProvider As System.Windows.Forms.HelpProvider
    Public WithEvents btnPlusCsomag As System.Windows.Forms.Button
    Friend WithEvents BwGridReloader As System.ComponentModel.BackgroundWorker
    Public WithEvents btnTertivevenyNyomtatas As System.Windows.Forms.Button
    Friend WithEvents id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents sorszam As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents partnerkod As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nev As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents irsz As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Telepules As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cim As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tomeg As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents osszsuly As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents alapdij As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents feladasidij As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ragszam As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tobbletszolgaltatasok As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ertek As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents utanvetel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ugyfeladat1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ugyfeladat2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Megjegyzés As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Tipus As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tertiveveny_statusz As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cimirat As System.Windows.Forms.DataGridViewTextBoxColumn
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmFeladojegyzek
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
    Friend WithEvents dgvFeladojegyzekek As System.Windows.Forms.DataGridView
    Friend WithEvents col_id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_jegyzeknev As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_datum_feladas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_datum_nyitas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_datum_zaras As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_allapot As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_e_jegyzek As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents frameInfo As System.Windows.Forms.GroupBox
    Friend WithEvents lbFeladoCaption As System.Windows.Forms.Label
    Friend WithEvents lbFelado As System.Windows.Forms.Label
    Friend WithEvents lbFeladoCimCaption As System.Windows.Forms.Label
    Friend WithEvents lbFeladoCim As System.Windows.Forms.Label
    Friend WithEvents lbFelvevohelyCaption As System.Windows.Forms.Label
    Friend WithEvents lbFelvevohely As System.Windows.Forms.Label
    Friend WithEvents lbDarabCaption As System.Windows.Forms.Label
    Friend WithEvents lbDarab As System.Windows.Forms.Label
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Public WithEvents btnNew As System.Windows.Forms.Button
    Public WithEvents btnModify As System.Windows.Forms.Button
    Public WithEvents btnDelete As System.Windows.Forms.Button
    Public WithEvents btnKuldemenyek As System.Windows.Forms.Button
    Public WithEvents btnLezaras As System.Windows.Forms.Button
    Public WithEvents btnPrint As System.Windows.Forms.Button
    Public WithEvents btnEFeladojegyzek As System.Windows.Forms.Button
    Public WithEvents btnExport As System.Windows.Forms.Button
    Public WithEvents btnClose As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFeladojegyzek))
        Me.dgvFeladojegyzekek = New System.Windows.Forms.DataGridView()
        Me.col_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_jegyzeknev = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_datum_feladas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_datum_nyitas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_datum_zaras = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_allapot = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_e_jegyzek = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.frameInfo = New System.Windows.Forms.GroupBox()
        Me.lbFeladoCaption = New System.Windows.Forms.Label()
        Me.lbFelado = New System.Windows.Forms.Label()
        Me.lbFeladoCimCaption = New System.Windows.Forms.Label()
        Me.lbFeladoCim = New System.Windows.Forms.Label()
        Me.lbFelvevohelyCaption = New System.Windows.Forms.Label()
        Me.lbFelvevohely = New System.Windows.Forms.Label()
        Me.lbDarabCaption = New System.Windows.Forms.Label()
        Me.lbDarab = New System.Windows.Forms.Label()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.btnModify = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnKuldemenyek = New System.Windows.Forms.Button()
        Me.btnLezaras = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnEFeladojegyzek = New System.Windows.Forms.Button()
        Me.btnExport = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        CType(Me.dgvFeladojegyzekek, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frameInfo.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgvFeladojegyzekek
        '
        Me.dgvFeladojegyzekek.AllowUserToAddRows = False
        Me.dgvFeladojegyzekek.AllowUserToDeleteRows = False
        Me.dgvFeladojegyzekek.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvFeladojegyzekek.BackgroundColor = System.Drawing.Color.White
        Me.dgvFeladojegyzekek.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.col_id, Me.col_jegyzeknev, Me.col_datum_feladas, Me.col_datum_nyitas, Me.col_datum_zaras, Me.col_allapot, Me.col_e_jegyzek})
        Me.dgvFeladojegyzekek.Location = New System.Drawing.Point(8, 8)
        Me.dgvFeladojegyzekek.MultiSelect = False
        Me.dgvFeladojegyzekek.Name = "dgvFeladojegyzekek"
        Me.dgvFeladojegyzekek.ReadOnly = True
        Me.dgvFeladojegyzekek.RowHeadersVisible = False
        Me.dgvFeladojegyzekek.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvFeladojegyzekek.Size = New System.Drawing.Size(600, 360)
        Me.dgvFeladojegyzekek.TabIndex = 0
        '
        'col_id
        '
        Me.col_id.DataPropertyName = "id"
        Me.col_id.HeaderText = "id"
        Me.col_id.Name = "id"
        Me.col_id.ReadOnly = True
        Me.col_id.Visible = False
        Me.col_id.Width = 100
        '
        'col_jegyzeknev
        '
        Me.col_jegyzeknev.DataPropertyName = "jegyzeknev"
        Me.col_jegyzeknev.HeaderText = "Jegyzék neve"
        Me.col_jegyzeknev.Name = "jegyzeknev"
        Me.col_jegyzeknev.ReadOnly = True
        Me.col_jegyzeknev.Width = 150
        '
        'col_datum_feladas
        '
        Me.col_datum_feladas.DataPropertyName = "datum_feladas"
        Me.col_datum_feladas.DefaultCellStyle.Format = "d"
        Me.col_datum_feladas.HeaderText = "Feladás dátuma"
        Me.col_datum_feladas.Name = "datum_feladas"
        Me.col_datum_feladas.ReadOnly = True
        Me.col_datum_feladas.Width = 100
        '
        'col_datum_nyitas
        '
        Me.col_datum_nyitas.DataPropertyName = "datum_nyitas"
        Me.col_datum_nyitas.DefaultCellStyle.Format = "g"
        Me.col_datum_nyitas.HeaderText = "Nyitás időpontja"
        Me.col_datum_nyitas.Name = "datum_nyitas"
        Me.col_datum_nyitas.ReadOnly = True
        Me.col_datum_nyitas.Width = 100
        '
        'col_datum_zaras
        '
        Me.col_datum_zaras.DataPropertyName = "datum_zaras"
        Me.col_datum_zaras.DefaultCellStyle.Format = "g"
        Me.col_datum_zaras.HeaderText = "Zárás időpontja"
        Me.col_datum_zaras.Name = "datum_zaras"
        Me.col_datum_zaras.ReadOnly = True
        Me.col_datum_zaras.Width = 100
        '
        'col_allapot
        '
        Me.col_allapot.DataPropertyName = "allapot_text"
        Me.col_allapot.HeaderText = "Állapot"
        Me.col_allapot.Name = "allapot"
        Me.col_allapot.ReadOnly = True
        Me.col_allapot.Width = 100
        '
        'col_e_jegyzek
        '
        Me.col_e_jegyzek.DataPropertyName = "e_jegyzek_text"
        Me.col_e_jegyzek.HeaderText = "E-feladójegyzék"
        Me.col_e_jegyzek.Name = "e_jegyzek"
        Me.col_e_jegyzek.ReadOnly = True
        Me.col_e_jegyzek.Width = 100
        '
        'frameInfo
        '
        Me.frameInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frameInfo.Controls.Add(Me.lbFeladoCaption)
        Me.frameInfo.Controls.Add(Me.lbFelado)
        Me.frameInfo.Controls.Add(Me.lbFeladoCimCaption)
        Me.frameInfo.Controls.Add(Me.lbFeladoCim)
        Me.frameInfo.Controls.Add(Me.lbFelvevohelyCaption)
        Me.frameInfo.Controls.Add(Me.lbFelvevohely)
        Me.frameInfo.Controls.Add(Me.lbDarabCaption)
        Me.frameInfo.Controls.Add(Me.lbDarab)
        Me.frameInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.frameInfo.Location = New System.Drawing.Point(616, 8)
        Me.frameInfo.Name = "frameInfo"
        Me.frameInfo.Size = New System.Drawing.Size(240, 360)
        Me.frameInfo.TabIndex = 1
        Me.frameInfo.TabStop = False
        Me.frameInfo.Text = "Kiválasztott feladójegyzék"
        '
        'lbFeladoCaption
        '
        Me.lbFeladoCaption.AutoSize = True
        Me.lbFeladoCaption.Location = New System.Drawing.Point(8, 20)
        Me.lbFeladoCaption.Name = "lbFeladoCaption"
        Me.lbFeladoCaption.Text = "Feladó:"
        '
        'lbFelado
        '
        Me.lbFelado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbFelado.Location = New System.Drawing.Point(8, 36)
        Me.lbFelado.Name = "lbFelado"
        Me.lbFelado.Size = New System.Drawing.Size(224, 30)
        '
        'lbFeladoCimCaption
        '
        Me.lbFeladoCimCaption.AutoSize = True
        Me.lbFeladoCimCaption.Location = New System.Drawing.Point(8, 76)
        Me.lbFeladoCimCaption.Name = "lbFeladoCimCaption"
        Me.lbFeladoCimCaption.Text = "Feladó címe:"
        '
        'lbFeladoCim
        '
        Me.lbFeladoCim.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbFeladoCim.Location = New System.Drawing.Point(8, 92)
        Me.lbFeladoCim.Name = "lbFeladoCim"
        Me.lbFeladoCim.Size = New System.Drawing.Size(224, 30)
        '
        'lbFelvevohelyCaption
        '
        Me.lbFelvevohelyCaption.AutoSize = True
        Me.lbFelvevohelyCaption.Location = New System.Drawing.Point(8, 132)
        Me.lbFelvevohelyCaption.Name = "lbFelvevohelyCaption"
        Me.lbFelvevohelyCaption.Text = "Felvevőhely:"
        '
        'lbFelvevohely
        '
        Me.lbFelvevohely.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbFelvevohely.Location = New System.Drawing.Point(8, 148)
        Me.lbFelvevohely.Name = "lbFelvevohely"
        Me.lbFelvevohely.Size = New System.Drawing.Size(224, 30)
        '
        'lbDarabCaption
        '
        Me.lbDarabCaption.AutoSize = True
        Me.lbDarabCaption.Location = New System.Drawing.Point(8, 188)
        Me.lbDarabCaption.Name = "lbDarabCaption"
        Me.lbDarabCaption.Text = "Küldemények száma:"
        '
        'lbDarab
        '
        Me.lbDarab.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbDarab.Location = New System.Drawing.Point(8, 204)
        Me.lbDarab.Name = "lbDarab"
        Me.lbDarab.Size = New System.Drawing.Size(224, 30)
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnNew)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnModify)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnDelete)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnKuldemenyek)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnLezaras)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnPrint)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnEFeladojegyzek)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnExport)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnClose)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(8, 376)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(848, 36)
        Me.FlowLayoutPanel1.TabIndex = 2
        '
        'btnNew
        '
        Me.btnNew.Image = CType(resources.GetObject("btnNew.Image"), System.Drawing.Image)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(90, 28)
        Me.btnNew.TabIndex = 0
        Me.btnNew.Text = "Új jegyzék"
        Me.btnNew.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'btnModify
        '
        Me.btnModify.Image = CType(resources.GetObject("btnModify.Image"), System.Drawing.Image)
        Me.btnModify.Name = "btnModify"
        Me.btnModify.Size = New System.Drawing.Size(90, 28)
        Me.btnModify.TabIndex = 1
        Me.btnModify.Text = "Módosítás"
        Me.btnModify.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'btnDelete
        '
        Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(90, 28)
        Me.btnDelete.TabIndex = 2
        Me.btnDelete.Text = "Törlés"
        Me.btnDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'btnKuldemenyek
        '
        Me.btnKuldemenyek.Image = CType(resources.GetObject("btnKuldemenyek.Image"), System.Drawing.Image)
        Me.btnKuldemenyek.Name = "btnKuldemenyek"
        Me.btnKuldemenyek.Size = New System.Drawing.Size(90, 28)
        Me.btnKuldemenyek.TabIndex = 3
        Me.btnKuldemenyek.Text = "Küldemények"
        Me.btnKuldemenyek.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'btnLezaras
        '
        Me.btnLezaras.Image = CType(resources.GetObject("btnLezaras.Image"), System.Drawing.Image)
        Me.btnLezaras.Name = "btnLezaras"
        Me.btnLezaras.Size = New System.Drawing.Size(90, 28)
        Me.btnLezaras.TabIndex = 4
        Me.btnLezaras.Text = "Lezárás"
        Me.btnLezaras.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'btnPrint
        '
        Me.btnPrint.Image = CType(resources.GetObject("btnPrint.Image"), System.Drawing.Image)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(90, 28)
        Me.btnPrint.TabIndex = 5
        Me.btnPrint.Text = "Nyomtatás"
        Me.btnPrint.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'btnEFeladojegyzek
        '
        Me.btnEFeladojegyzek.Image = CType(resources.GetObject("btnEFeladojegyzek.Image"), System.Drawing.Image)
        Me.btnEFeladojegyzek.Name = "btnEFeladojegyzek"
        Me.btnEFeladojegyzek.Size = New System.Drawing.Size(90, 28)
        Me.btnEFeladojegyzek.TabIndex = 6
        Me.btnEFeladojegyzek.Text = "E-feladójegyzék"
        Me.btnEFeladojegyzek.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'btnExport
        '
        Me.btnExport.Image = CType(resources.GetObject("btnExport.Image"), System.Drawing.Image)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(90, 28)
        Me.btnExport.TabIndex = 7
        Me.btnExport.Text = "Export"
        Me.btnExport.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'btnClose
        '
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(90, 28)
        Me.btnClose.TabIndex = 8
        Me.btnClose.Text = "Bezár"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'frmFeladojegyzek
        '
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(864, 420)
        Me.Controls.Add(Me.dgvFeladojegyzekek)
        Me.Controls.Add(Me.frameInfo)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmFeladojegyzek"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Feladójegyzékek"
        CType(Me.dgvFeladojegyzekek, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frameInfo.ResumeLayout(False)
        Me.frameInfo.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub
#End Region
End Class

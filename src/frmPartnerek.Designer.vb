<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPartnerek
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
	Public WithEvents btnExport As System.Windows.Forms.Button
	Public WithEvents cbFind As System.Windows.Forms.CheckBox
    Public WithEvents editFind As System.Windows.Forms.TextBox
    Public WithEvents btnModify As System.Windows.Forms.Button
	Public WithEvents btnDelete As System.Windows.Forms.Button
	Public WithEvents btnNew As System.Windows.Forms.Button
    Public WithEvents btnClose As System.Windows.Forms.Button
    Public WithEvents Label1 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPartnerek))
    Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
    Me.btnExport = New System.Windows.Forms.Button
    Me.cbFind = New System.Windows.Forms.CheckBox
    Me.editFind = New System.Windows.Forms.TextBox
    Me.btnModify = New System.Windows.Forms.Button
    Me.btnDelete = New System.Windows.Forms.Button
    Me.btnNew = New System.Windows.Forms.Button
    Me.btnClose = New System.Windows.Forms.Button
    Me.Label1 = New System.Windows.Forms.Label
    Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
    Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
    Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel
    Me.Panel1 = New System.Windows.Forms.Panel
    Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel
    Me.dgvPartnerek = New System.Windows.Forms.DataGridView
    Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
    Me.partnerkod = New System.Windows.Forms.DataGridViewTextBoxColumn
    Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
    Me.irsz = New System.Windows.Forms.DataGridViewTextBoxColumn
    Me.telepules = New System.Windows.Forms.DataGridViewTextBoxColumn
    Me.cim = New System.Windows.Forms.DataGridViewTextBoxColumn
    Me.email = New System.Windows.Forms.DataGridViewTextBoxColumn
    Me.telefon = New System.Windows.Forms.DataGridViewTextBoxColumn
    Me.ugyfeladat1 = New System.Windows.Forms.DataGridViewTextBoxColumn
    Me.ugyfeladat2 = New System.Windows.Forms.DataGridViewTextBoxColumn
    Me.HelpProvider = New System.Windows.Forms.HelpProvider
    Me.TableLayoutPanel1.SuspendLayout()
    Me.TableLayoutPanel2.SuspendLayout()
    Me.FlowLayoutPanel1.SuspendLayout()
    Me.Panel1.SuspendLayout()
    Me.FlowLayoutPanel2.SuspendLayout()
    CType(Me.dgvPartnerek, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'btnExport
    '
    Me.btnExport.BackColor = System.Drawing.SystemColors.Control
    Me.btnExport.Cursor = System.Windows.Forms.Cursors.Default
    Me.btnExport.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnExport.ForeColor = System.Drawing.SystemColors.ControlText
    Me.btnExport.Image = CType(resources.GetObject("btnExport.Image"), System.Drawing.Image)
    Me.btnExport.Location = New System.Drawing.Point(408, 3)
    Me.btnExport.Name = "btnExport"
    Me.btnExport.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.btnExport.Size = New System.Drawing.Size(137, 33)
    Me.btnExport.TabIndex = 8
    Me.btnExport.TabStop = False
    Me.btnExport.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.btnExport.UseVisualStyleBackColor = False
    '
    'cbFind
    '
    Me.cbFind.BackColor = System.Drawing.SystemColors.Control
    Me.cbFind.Cursor = System.Windows.Forms.Cursors.Default
    Me.cbFind.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cbFind.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
    Me.cbFind.Location = New System.Drawing.Point(78, 3)
    Me.cbFind.Name = "cbFind"
    Me.cbFind.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.cbFind.Size = New System.Drawing.Size(81, 17)
    Me.cbFind.TabIndex = 7
    Me.cbFind.Text = "Benne keres"
    Me.cbFind.UseVisualStyleBackColor = False
    '
    'editFind
    '
    Me.editFind.AcceptsReturn = True
    Me.editFind.BackColor = System.Drawing.SystemColors.Window
    Me.editFind.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.editFind.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.editFind.ForeColor = System.Drawing.SystemColors.WindowText
    Me.editFind.Location = New System.Drawing.Point(3, 22)
    Me.editFind.MaxLength = 0
    Me.editFind.Name = "editFind"
    Me.editFind.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.editFind.Size = New System.Drawing.Size(156, 20)
    Me.editFind.TabIndex = 5
    '
    'btnModify
    '
    Me.btnModify.BackColor = System.Drawing.SystemColors.Control
    Me.btnModify.Cursor = System.Windows.Forms.Cursors.Default
    Me.btnModify.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnModify.ForeColor = System.Drawing.SystemColors.ControlText
    Me.btnModify.Image = CType(resources.GetObject("btnModify.Image"), System.Drawing.Image)
    Me.btnModify.Location = New System.Drawing.Point(138, 3)
    Me.btnModify.Name = "btnModify"
    Me.btnModify.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.btnModify.Size = New System.Drawing.Size(129, 33)
    Me.btnModify.TabIndex = 2
    Me.btnModify.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.btnModify.UseVisualStyleBackColor = False
    '
    'btnDelete
    '
    Me.btnDelete.BackColor = System.Drawing.SystemColors.Control
    Me.btnDelete.Cursor = System.Windows.Forms.Cursors.Default
    Me.btnDelete.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnDelete.ForeColor = System.Drawing.SystemColors.ControlText
    Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
    Me.btnDelete.Location = New System.Drawing.Point(273, 3)
    Me.btnDelete.Name = "btnDelete"
    Me.btnDelete.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.btnDelete.Size = New System.Drawing.Size(129, 33)
    Me.btnDelete.TabIndex = 3
    Me.btnDelete.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.btnDelete.UseVisualStyleBackColor = False
    '
    'btnNew
    '
    Me.btnNew.BackColor = System.Drawing.SystemColors.Control
    Me.btnNew.Cursor = System.Windows.Forms.Cursors.Default
    Me.btnNew.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnNew.ForeColor = System.Drawing.SystemColors.ControlText
    Me.btnNew.Image = CType(resources.GetObject("btnNew.Image"), System.Drawing.Image)
    Me.btnNew.Location = New System.Drawing.Point(3, 3)
    Me.btnNew.Name = "btnNew"
    Me.btnNew.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.btnNew.Size = New System.Drawing.Size(129, 33)
    Me.btnNew.TabIndex = 1
    Me.btnNew.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.btnNew.UseVisualStyleBackColor = False
    '
    'btnClose
    '
    Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnClose.BackColor = System.Drawing.SystemColors.Control
    Me.btnClose.Cursor = System.Windows.Forms.Cursors.Default
    Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.btnClose.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnClose.ForeColor = System.Drawing.SystemColors.ControlText
    Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
    Me.btnClose.Location = New System.Drawing.Point(644, 3)
    Me.btnClose.Name = "btnClose"
    Me.btnClose.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.btnClose.Size = New System.Drawing.Size(73, 25)
    Me.btnClose.TabIndex = 4
    Me.btnClose.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.btnClose.UseVisualStyleBackColor = False
    '
    'Label1
    '
    Me.Label1.BackColor = System.Drawing.SystemColors.Control
    Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
    Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
    Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
    Me.Label1.Location = New System.Drawing.Point(0, 3)
    Me.Label1.Name = "Label1"
    Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Label1.Size = New System.Drawing.Size(73, 17)
    Me.Label1.TabIndex = 6
    Me.Label1.Text = "Keresés (F3)"
    '
    'TableLayoutPanel1
    '
    Me.TableLayoutPanel1.ColumnCount = 1
    Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
    Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 0, 0)
    Me.TableLayoutPanel1.Controls.Add(Me.FlowLayoutPanel2, 0, 2)
    Me.TableLayoutPanel1.Controls.Add(Me.dgvPartnerek, 0, 1)
    Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
    Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
    Me.TableLayoutPanel1.RowCount = 4
    Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
    Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
    Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
    Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 8.0!))
    Me.TableLayoutPanel1.Size = New System.Drawing.Size(726, 466)
    Me.TableLayoutPanel1.TabIndex = 9
    '
    'TableLayoutPanel2
    '
    Me.TableLayoutPanel2.ColumnCount = 2
    Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 77.22222!))
    Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 22.77778!))
    Me.TableLayoutPanel2.Controls.Add(Me.FlowLayoutPanel1, 0, 0)
    Me.TableLayoutPanel2.Controls.Add(Me.Panel1, 1, 0)
    Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
    Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 3)
    Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
    Me.TableLayoutPanel2.RowCount = 1
    Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
    Me.TableLayoutPanel2.Size = New System.Drawing.Size(720, 54)
    Me.TableLayoutPanel2.TabIndex = 0
    '
    'FlowLayoutPanel1
    '
    Me.FlowLayoutPanel1.Controls.Add(Me.btnNew)
    Me.FlowLayoutPanel1.Controls.Add(Me.btnModify)
    Me.FlowLayoutPanel1.Controls.Add(Me.btnDelete)
    Me.FlowLayoutPanel1.Controls.Add(Me.btnExport)
    Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.FlowLayoutPanel1.Location = New System.Drawing.Point(3, 3)
    Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
    Me.FlowLayoutPanel1.Size = New System.Drawing.Size(549, 48)
    Me.FlowLayoutPanel1.TabIndex = 0
    '
    'Panel1
    '
    Me.Panel1.Anchor = System.Windows.Forms.AnchorStyles.Right
    Me.Panel1.Controls.Add(Me.editFind)
    Me.Panel1.Controls.Add(Me.cbFind)
    Me.Panel1.Controls.Add(Me.Label1)
    Me.Panel1.Location = New System.Drawing.Point(558, 3)
    Me.Panel1.Name = "Panel1"
    Me.Panel1.Size = New System.Drawing.Size(159, 48)
    Me.Panel1.TabIndex = 1
    '
    'FlowLayoutPanel2
    '
    Me.FlowLayoutPanel2.Controls.Add(Me.btnClose)
    Me.FlowLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
    Me.FlowLayoutPanel2.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
    Me.FlowLayoutPanel2.Location = New System.Drawing.Point(3, 426)
    Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
    Me.FlowLayoutPanel2.Size = New System.Drawing.Size(720, 29)
    Me.FlowLayoutPanel2.TabIndex = 1
    '
    'dgvPartnerek
    '
    Me.dgvPartnerek.AllowUserToAddRows = False
    Me.dgvPartnerek.AllowUserToDeleteRows = False
    Me.dgvPartnerek.AllowUserToResizeRows = False
    Me.dgvPartnerek.BackgroundColor = System.Drawing.Color.Gray
    Me.dgvPartnerek.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
    DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(190, Byte), Integer))
    DataGridViewCellStyle9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
    DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.dgvPartnerek.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
    Me.dgvPartnerek.ColumnHeadersHeight = 30
    Me.dgvPartnerek.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.partnerkod, Me.DataGridViewTextBoxColumn2, Me.irsz, Me.telepules, Me.cim, Me.email, Me.telefon, Me.ugyfeladat1, Me.ugyfeladat2})
    Me.dgvPartnerek.Dock = System.Windows.Forms.DockStyle.Fill
    Me.dgvPartnerek.GridColor = System.Drawing.SystemColors.ControlText
    Me.dgvPartnerek.Location = New System.Drawing.Point(3, 63)
    Me.dgvPartnerek.MultiSelect = False
    Me.dgvPartnerek.Name = "dgvPartnerek"
    DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(190, Byte), Integer))
    DataGridViewCellStyle10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
    DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.dgvPartnerek.RowHeadersDefaultCellStyle = DataGridViewCellStyle10
    Me.dgvPartnerek.RowHeadersWidth = 25
    Me.dgvPartnerek.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
    Me.dgvPartnerek.Size = New System.Drawing.Size(720, 357)
    Me.dgvPartnerek.TabIndex = 3
    '
    'DataGridViewTextBoxColumn1
    '
    Me.DataGridViewTextBoxColumn1.DataPropertyName = "id"
    Me.DataGridViewTextBoxColumn1.HeaderText = "id"
    Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
    Me.DataGridViewTextBoxColumn1.Visible = False
    '
    'partnerkod
    '
    Me.partnerkod.DataPropertyName = "partnerkod"
    Me.partnerkod.HeaderText = "Partnerkód"
    Me.partnerkod.Name = "partnerkod"
    Me.partnerkod.ReadOnly = True
    '
    'DataGridViewTextBoxColumn2
    '
    Me.DataGridViewTextBoxColumn2.DataPropertyName = "nev"
    Me.DataGridViewTextBoxColumn2.HeaderText = "Név"
    Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
    '
    'irsz
    '
    Me.irsz.DataPropertyName = "irsz"
    Me.irsz.HeaderText = "Irsz."
    Me.irsz.Name = "irsz"
    Me.irsz.ReadOnly = True
    '
    'telepules
    '
    Me.telepules.DataPropertyName = "telepules"
    Me.telepules.HeaderText = "Település"
    Me.telepules.Name = "telepules"
    Me.telepules.ReadOnly = True
    '
    'cim
    '
    Me.cim.DataPropertyName = "cim"
    Me.cim.HeaderText = "Cím"
    Me.cim.Name = "cim"
    Me.cim.ReadOnly = True
    '
    'email
    '
    Me.email.DataPropertyName = "email"
    Me.email.HeaderText = "E-mail"
    Me.email.Name = "email"
    Me.email.ReadOnly = True
    '
    'telefon
    '
    Me.telefon.DataPropertyName = "telefon"
    Me.telefon.HeaderText = "Telefon"
    Me.telefon.Name = "telefon"
    Me.telefon.ReadOnly = True
    '
    'ugyfeladat1
    '
    Me.ugyfeladat1.DataPropertyName = "ugyfeladat1"
    Me.ugyfeladat1.HeaderText = "Ügyfél adat 1"
    Me.ugyfeladat1.Name = "ugyfeladat1"
    Me.ugyfeladat1.ReadOnly = True
    '
    'ugyfeladat2
    '
    Me.ugyfeladat2.DataPropertyName = "ugyfeladat2"
    Me.ugyfeladat2.HeaderText = "Ügyfél adat 2"
    Me.ugyfeladat2.Name = "ugyfeladat2"
    Me.ugyfeladat2.ReadOnly = True
    '
    'HelpProvider
    '
    Me.HelpProvider.HelpNamespace = "midabex.chm"
    '
    'frmPartnerek
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.SystemColors.Control
    Me.CancelButton = Me.btnClose
    Me.ClientSize = New System.Drawing.Size(726, 466)
    Me.Controls.Add(Me.TableLayoutPanel1)
    Me.Cursor = System.Windows.Forms.Cursors.Default
    Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.HelpProvider.SetHelpKeyword(Me, "/contents/partnerek.html")
    Me.HelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.Location = New System.Drawing.Point(4, 23)
    Me.Name = "frmPartnerek"
    Me.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.HelpProvider.SetShowHelp(Me, True)
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "Partnerek"
    Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
    Me.TableLayoutPanel1.ResumeLayout(False)
    Me.TableLayoutPanel2.ResumeLayout(False)
    Me.FlowLayoutPanel1.ResumeLayout(False)
    Me.Panel1.ResumeLayout(False)
    Me.Panel1.PerformLayout()
    Me.FlowLayoutPanel2.ResumeLayout(False)
    CType(Me.dgvPartnerek, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
  Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents FlowLayoutPanel2 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PartnerkodDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NevDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IrszDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TelepulesDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CimDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EmailDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TelefonDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ugyfeladat1DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ugyfeladat2DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents dgvPartnerek As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents partnerkod As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents irsz As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents telepules As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cim As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents email As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents telefon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ugyfeladat1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ugyfeladat2 As System.Windows.Forms.DataGridViewTextBoxColumn
#End Region
End Class

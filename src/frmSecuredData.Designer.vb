<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSecuredData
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
	Public WithEvents btnDijtablazat As System.Windows.Forms.Button
	Public ODOpen As System.Windows.Forms.OpenFileDialog
	Public WithEvents btnClose As System.Windows.Forms.Button
	Public WithEvents btnNewXML As System.Windows.Forms.Button
	Public WithEvents gridSecData As System.Windows.Forms.DataGridView
	Public WithEvents lbIrszamLastUpdate As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSecuredData))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnDijtablazat = New System.Windows.Forms.Button()
        Me.ODOpen = New System.Windows.Forms.OpenFileDialog()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnNewXML = New System.Windows.Forms.Button()
        Me.gridSecData = New System.Windows.Forms.DataGridView()
        Me.id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ervenyessegKezdete = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nev = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Irsz = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Telepules = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cim = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Azonosito = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CEragszTart = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rgaszTart = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ragszErvenyesegVege = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.kulfoldiAdoAlany = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lbIrszamLastUpdate = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.HelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.gridSecData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnDijtablazat
        '
        Me.btnDijtablazat.BackColor = System.Drawing.SystemColors.Control
        Me.btnDijtablazat.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnDijtablazat.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnDijtablazat.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDijtablazat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnDijtablazat.Image = CType(resources.GetObject("btnDijtablazat.Image"), System.Drawing.Image)
        Me.btnDijtablazat.Location = New System.Drawing.Point(152, 192)
        Me.btnDijtablazat.Name = "btnDijtablazat"
        Me.btnDijtablazat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnDijtablazat.Size = New System.Drawing.Size(81, 33)
        Me.btnDijtablazat.TabIndex = 5
        Me.btnDijtablazat.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnDijtablazat.UseVisualStyleBackColor = False
        '
        'ODOpen
        '
        Me.ODOpen.DefaultExt = "xml"
        Me.ODOpen.Filter = "XML állományok (*.xml)|*.xml"
        Me.ODOpen.Title = "Válassza ki az írásvédett adatokat tartalmazo XML állományt"
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.SystemColors.Control
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnClose.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.btnClose.Location = New System.Drawing.Point(616, 192)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnClose.Size = New System.Drawing.Size(81, 33)
        Me.btnClose.TabIndex = 2
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'btnNewXML
        '
        Me.btnNewXML.BackColor = System.Drawing.SystemColors.Control
        Me.btnNewXML.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnNewXML.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNewXML.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnNewXML.Image = CType(resources.GetObject("btnNewXML.Image"), System.Drawing.Image)
        Me.btnNewXML.Location = New System.Drawing.Point(8, 192)
        Me.btnNewXML.Name = "btnNewXML"
        Me.btnNewXML.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnNewXML.Size = New System.Drawing.Size(129, 33)
        Me.btnNewXML.TabIndex = 1
        Me.btnNewXML.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnNewXML.UseVisualStyleBackColor = False
        '
        'gridSecData
        '
        Me.gridSecData.AllowUserToAddRows = False
        Me.gridSecData.AllowUserToDeleteRows = False
        Me.gridSecData.AllowUserToResizeColumns = False
        Me.gridSecData.AllowUserToResizeRows = False
        Me.gridSecData.BackgroundColor = System.Drawing.Color.Gray
        Me.gridSecData.CausesValidation = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(190, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridSecData.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.gridSecData.ColumnHeadersHeight = 20
        Me.gridSecData.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.id, Me.ervenyessegKezdete, Me.nev, Me.Irsz, Me.Telepules, Me.cim, Me.Azonosito, Me.CEragszTart, Me.rgaszTart, Me.ragszErvenyesegVege, Me.kulfoldiAdoAlany})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridSecData.DefaultCellStyle = DataGridViewCellStyle2
        Me.gridSecData.Location = New System.Drawing.Point(8, 8)
        Me.gridSecData.MultiSelect = False
        Me.gridSecData.Name = "gridSecData"
        Me.gridSecData.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(190, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridSecData.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.gridSecData.RowHeadersVisible = False
        Me.gridSecData.RowHeadersWidth = 19
        Me.gridSecData.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.gridSecData.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridSecData.ShowCellErrors = False
        Me.gridSecData.ShowCellToolTips = False
        Me.gridSecData.ShowEditingIcon = False
        Me.gridSecData.ShowRowErrors = False
        Me.gridSecData.Size = New System.Drawing.Size(688, 177)
        Me.gridSecData.TabIndex = 0
        '
        'id
        '
        Me.id.DataPropertyName = "id"
        Me.id.HeaderText = "id"
        Me.id.Name = "id"
        Me.id.ReadOnly = True
        Me.id.Visible = False
        '
        'ervenyessegKezdete
        '
        Me.ervenyessegKezdete.DataPropertyName = "ervenyesseg_kezdete"
        Me.ervenyessegKezdete.HeaderText = "Érvényesség kezdete"
        Me.ervenyessegKezdete.Name = "ervenyessegKezdete"
        Me.ervenyessegKezdete.ReadOnly = True
        Me.ervenyessegKezdete.Width = 150
        '
        'nev
        '
        Me.nev.DataPropertyName = "nev"
        Me.nev.HeaderText = "Név"
        Me.nev.Name = "nev"
        Me.nev.ReadOnly = True
        Me.nev.Width = 150
        '
        'Irsz
        '
        Me.Irsz.DataPropertyName = "irsz"
        Me.Irsz.HeaderText = "Irsz"
        Me.Irsz.Name = "Irsz"
        Me.Irsz.ReadOnly = True
        Me.Irsz.Width = 50
        '
        'Telepules
        '
        Me.Telepules.DataPropertyName = "telepules"
        Me.Telepules.HeaderText = "Település"
        Me.Telepules.Name = "Telepules"
        Me.Telepules.ReadOnly = True
        Me.Telepules.Width = 150
        '
        'cim
        '
        Me.cim.DataPropertyName = "cim"
        Me.cim.HeaderText = "Cím"
        Me.cim.Name = "cim"
        Me.cim.ReadOnly = True
        Me.cim.Width = 150
        '
        'Azonosito
        '
        Me.Azonosito.DataPropertyName = "azonosito"
        Me.Azonosito.HeaderText = "Azonosító"
        Me.Azonosito.Name = "Azonosito"
        Me.Azonosito.ReadOnly = True
        Me.Azonosito.Width = 150
        '
        'CEragszTart
        '
        Me.CEragszTart.DataPropertyName = "ragszCE"
        Me.CEragszTart.HeaderText = "CE Ragsz. tart."
        Me.CEragszTart.Name = "CEragszTart"
        Me.CEragszTart.ReadOnly = True
        Me.CEragszTart.Width = 150
        '
        'rgaszTart
        '
        Me.rgaszTart.DataPropertyName = "ragszCU"
        Me.rgaszTart.HeaderText = "CU Ragsz. tart."
        Me.rgaszTart.Name = "rgaszTart"
        Me.rgaszTart.ReadOnly = True
        Me.rgaszTart.Width = 150
        '
        'ragszErvenyesegVege
        '
        Me.ragszErvenyesegVege.DataPropertyName = "ragszErv"
        Me.ragszErvenyesegVege.HeaderText = "Ragsz. érvényesség vége"
        Me.ragszErvenyesegVege.Name = "ragszErvenyesegVege"
        Me.ragszErvenyesegVege.ReadOnly = True
        Me.ragszErvenyesegVege.Width = 150
        '
        'kulfoldiAdoAlany
        '
        Me.kulfoldiAdoAlany.DataPropertyName = "kulfaa"
        Me.kulfoldiAdoAlany.HeaderText = "Külföldi adóalany"
        Me.kulfoldiAdoAlany.Name = "kulfoldiAdoAlany"
        Me.kulfoldiAdoAlany.ReadOnly = True
        Me.kulfoldiAdoAlany.Width = 150
        '
        'lbIrszamLastUpdate
        '
        Me.lbIrszamLastUpdate.AutoSize = True
        Me.lbIrszamLastUpdate.BackColor = System.Drawing.SystemColors.Control
        Me.lbIrszamLastUpdate.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbIrszamLastUpdate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbIrszamLastUpdate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.lbIrszamLastUpdate.Location = New System.Drawing.Point(464, 192)
        Me.lbIrszamLastUpdate.Name = "lbIrszamLastUpdate"
        Me.lbIrszamLastUpdate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbIrszamLastUpdate.Size = New System.Drawing.Size(0, 14)
        Me.lbIrszamLastUpdate.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(272, 192)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(185, 17)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Irányítószám adatbázis dátuma:"
        '
        'HelpProvider
        '
        Me.HelpProvider.HelpNamespace = "midabex.chm"
        '
        'frmSecuredData
        '
        Me.AccessibleDescription = ""
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.btnDijtablazat
        Me.ClientSize = New System.Drawing.Size(703, 231)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnDijtablazat)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnNewXML)
        Me.Controls.Add(Me.gridSecData)
        Me.Controls.Add(Me.lbIrszamLastUpdate)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpProvider.SetHelpKeyword(Me, "/contents/secured_data.html")
        Me.HelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(73, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSecuredData"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Írásvédett adatok"
        CType(Me.gridSecData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
	Friend WithEvents id As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents ervenyessegKezdete As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents nev As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents Irsz As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents Telepules As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents cim As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents Azonosito As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents CEragszTart As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents rgaszTart As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents ragszErvenyesegVege As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents kulfoldiAdoAlany As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HelpProvider As System.Windows.Forms.HelpProvider
#End Region
End Class

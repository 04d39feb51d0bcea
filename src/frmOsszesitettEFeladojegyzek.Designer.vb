<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOsszesitettEFeladojegyzek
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
	Public WithEvents Ok As System.Windows.Forms.Button
	Public WithEvents Megsem As System.Windows.Forms.Button
	Public WithEvents Jegyzekek As System.Windows.Forms.DataGridView
	Public WithEvents Label1 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOsszesitettEFeladojegyzek))
		Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.Ok = New System.Windows.Forms.Button()
		Me.Megsem = New System.Windows.Forms.Button()
		Me.Jegyzekek = New System.Windows.Forms.DataGridView()
		Me.NyitasIdopontja = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.ZarasIdopontja = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.FeladasDatuma = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.jegyzekNeve = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.Label1 = New System.Windows.Forms.Label()
		CType(Me.Jegyzekek, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		Me.Ok.BackColor = System.Drawing.SystemColors.Control
		Me.Ok.Cursor = System.Windows.Forms.Cursors.Default
		Me.Ok.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Ok.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Ok.Image = CType(resources.GetObject("Ok.Image"), System.Drawing.Image)
		Me.Ok.Location = New System.Drawing.Point(632, 224)
		Me.Ok.Name = "Ok"
		Me.Ok.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Ok.Size = New System.Drawing.Size(81, 33)
		Me.Ok.TabIndex = 1
		Me.Ok.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.Ok.UseVisualStyleBackColor = False
		Me.Megsem.BackColor = System.Drawing.SystemColors.Control
		Me.Megsem.Cursor = System.Windows.Forms.Cursors.Default
		Me.Megsem.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.Megsem.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Megsem.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Megsem.Image = CType(resources.GetObject("Megsem.Image"), System.Drawing.Image)
		Me.Megsem.Location = New System.Drawing.Point(728, 224)
		Me.Megsem.Name = "Megsem"
		Me.Megsem.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Megsem.Size = New System.Drawing.Size(81, 33)
		Me.Megsem.TabIndex = 0
		Me.Megsem.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.Megsem.UseVisualStyleBackColor = False
		Me.Jegyzekek.AllowUserToAddRows = False
		Me.Jegyzekek.AllowUserToDeleteRows = False
		Me.Jegyzekek.AllowUserToResizeColumns = False
		Me.Jegyzekek.AllowUserToResizeRows = False
		Me.Jegyzekek.BackgroundColor = System.Drawing.Color.Gray
		DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
		DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(190, Byte), Integer))
		DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
		DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
		DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
		DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
		Me.Jegyzekek.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
		Me.Jegyzekek.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
		Me.Jegyzekek.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.NyitasIdopontja, Me.ZarasIdopontja, Me.FeladasDatuma, Me.jegyzekNeve})
		DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
		DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
		DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
		DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
		DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
		DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
		Me.Jegyzekek.DefaultCellStyle = DataGridViewCellStyle2
		Me.Jegyzekek.Location = New System.Drawing.Point(8, 56)
		Me.Jegyzekek.MultiSelect = False
		Me.Jegyzekek.Name = "Jegyzekek"
		Me.Jegyzekek.ReadOnly = True
		Me.Jegyzekek.RowHeadersVisible = False
		Me.Jegyzekek.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
		Me.Jegyzekek.Size = New System.Drawing.Size(809, 161)
		Me.Jegyzekek.TabIndex = 3
		Me.NyitasIdopontja.DataPropertyName = "datum_nyitas"
		Me.NyitasIdopontja.HeaderText = "Nyitás időpontja"
		Me.NyitasIdopontja.Name = "NyitasIdopontja"
		Me.NyitasIdopontja.ReadOnly = True
		Me.NyitasIdopontja.Width = 200
		Me.ZarasIdopontja.DataPropertyName = "datum_zaras"
		Me.ZarasIdopontja.HeaderText = "Zárás időpontja"
		Me.ZarasIdopontja.Name = "ZarasIdopontja"
		Me.ZarasIdopontja.ReadOnly = True
		Me.ZarasIdopontja.Width = 200
		Me.FeladasDatuma.DataPropertyName = "datum_feladas"
		Me.FeladasDatuma.HeaderText = "Feladás dátuma"
		Me.FeladasDatuma.Name = "FeladasDatuma"
		Me.FeladasDatuma.ReadOnly = True
		Me.FeladasDatuma.Width = 200
		Me.jegyzekNeve.DataPropertyName = "jegyzeknev"
		Me.jegyzekNeve.HeaderText = "Jegyzék neve"
		Me.jegyzekNeve.Name = "jegyzekNeve"
		Me.jegyzekNeve.ReadOnly = True
		Me.jegyzekNeve.Width = 800
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(8, 8)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(809, 49)
		Me.Label1.TabIndex = 2
		Me.Label1.Text = resources.GetString("Label1.Text")
		Me.AcceptButton = Me.Ok
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.CancelButton = Me.Megsem
		Me.ClientSize = New System.Drawing.Size(821, 266)
		Me.Controls.Add(Me.Ok)
		Me.Controls.Add(Me.Megsem)
		Me.Controls.Add(Me.Jegyzekek)
		Me.Controls.Add(Me.Label1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(3, 29)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmOsszesitettEFeladojegyzek"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.Text = "Összesített e-feladójegyzék"
		CType(Me.Jegyzekek, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents NyitasIdopontja As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents ZarasIdopontja As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents FeladasDatuma As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents jegyzekNeve As System.Windows.Forms.DataGridViewTextBoxColumn
#End Region 
End Class

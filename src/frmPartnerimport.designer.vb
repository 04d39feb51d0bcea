<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPartnerimport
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
	Public WithEvents editFileName As System.Windows.Forms.TextBox
	Public WithEvents rbCsv As System.Windows.Forms.RadioButton
	Public WithEvents rbXml As System.Windows.Forms.RadioButton
	Public WithEvents rbXls As System.Windows.Forms.RadioButton
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents btnStart As System.Windows.Forms.Button
	Public WithEvents btnClose As System.Windows.Forms.Button
	Public WithEvents btnDlg As System.Windows.Forms.Button
	Public WithEvents rbExport As System.Windows.Forms.RadioButton
	Public WithEvents rbImport As System.Windows.Forms.RadioButton
	Public WithEvents frameAction As System.Windows.Forms.GroupBox
	Public WithEvents LabelProgress As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPartnerimport))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.editFileName = New System.Windows.Forms.TextBox
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.rbCsv = New System.Windows.Forms.RadioButton
		Me.rbXml = New System.Windows.Forms.RadioButton
		Me.rbXls = New System.Windows.Forms.RadioButton
		Me.btnStart = New System.Windows.Forms.Button
		Me.btnClose = New System.Windows.Forms.Button
		Me.btnDlg = New System.Windows.Forms.Button
		Me.frameAction = New System.Windows.Forms.GroupBox
		Me.rbExport = New System.Windows.Forms.RadioButton
		Me.rbImport = New System.Windows.Forms.RadioButton
		Me.LabelProgress = New System.Windows.Forms.Label
		Me.FolyamatJelzo = New System.Windows.Forms.ProgressBar
		Me.dlgImport = New System.Windows.Forms.OpenFileDialog
		Me.dlgExport = New System.Windows.Forms.SaveFileDialog
		Me.HelpProvider = New System.Windows.Forms.HelpProvider
		Me.Frame1.SuspendLayout()
		Me.frameAction.SuspendLayout()
		Me.SuspendLayout()
		Me.editFileName.AcceptsReturn = True
		Me.editFileName.BackColor = System.Drawing.SystemColors.Window
		Me.editFileName.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.editFileName.Enabled = False
		Me.editFileName.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.editFileName.ForeColor = System.Drawing.SystemColors.WindowText
		Me.editFileName.Location = New System.Drawing.Point(8, 120)
		Me.editFileName.MaxLength = 0
		Me.editFileName.Name = "editFileName"
		Me.editFileName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.editFileName.Size = New System.Drawing.Size(193, 20)
		Me.editFileName.TabIndex = 11
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(rbCsv)
		Me.Frame1.Controls.Add(rbXml)
		Me.Frame1.Controls.Add(rbXls)
		Me.Frame1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame1.ForeColor = System.Drawing.Color.FromARGB(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
		Me.Frame1.Location = New System.Drawing.Point(128, 8)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(145, 105)
		Me.Frame1.TabIndex = 6
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "Formátum kiválasztása"
		Me.rbCsv.BackColor = System.Drawing.SystemColors.Control
		Me.rbCsv.Checked = True
		Me.rbCsv.Cursor = System.Windows.Forms.Cursors.Default
		Me.rbCsv.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.rbCsv.ForeColor = System.Drawing.Color.FromARGB(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
		Me.rbCsv.Location = New System.Drawing.Point(16, 24)
		Me.rbCsv.Name = "rbCsv"
		Me.rbCsv.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rbCsv.Size = New System.Drawing.Size(49, 17)
		Me.rbCsv.TabIndex = 9
		Me.rbCsv.TabStop = True
		Me.rbCsv.Text = "CSV"
		Me.rbCsv.UseVisualStyleBackColor = False
		Me.rbXml.BackColor = System.Drawing.SystemColors.Control
		Me.rbXml.Cursor = System.Windows.Forms.Cursors.Default
		Me.rbXml.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.rbXml.ForeColor = System.Drawing.Color.FromARGB(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
		Me.rbXml.Location = New System.Drawing.Point(16, 48)
		Me.rbXml.Name = "rbXml"
		Me.rbXml.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rbXml.Size = New System.Drawing.Size(49, 17)
		Me.rbXml.TabIndex = 8
		Me.rbXml.TabStop = True
		Me.rbXml.Text = "XML"
		Me.rbXml.UseVisualStyleBackColor = False
		Me.rbXls.BackColor = System.Drawing.SystemColors.Control
		Me.rbXls.Cursor = System.Windows.Forms.Cursors.Default
		Me.rbXls.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.rbXls.ForeColor = System.Drawing.Color.FromARGB(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
		Me.rbXls.Location = New System.Drawing.Point(16, 72)
		Me.rbXls.Name = "rbXls"
		Me.rbXls.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rbXls.Size = New System.Drawing.Size(49, 17)
		Me.rbXls.TabIndex = 7
		Me.rbXls.TabStop = True
		Me.rbXls.Text = "XLS"
		Me.rbXls.UseVisualStyleBackColor = False
		Me.btnStart.BackColor = System.Drawing.SystemColors.Control
		Me.btnStart.Cursor = System.Windows.Forms.Cursors.Default
		Me.btnStart.Enabled = False
		Me.btnStart.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnStart.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnStart.Image = CType(resources.GetObject("btnStart.Image"), System.Drawing.Image)
		Me.btnStart.Location = New System.Drawing.Point(120, 216)
		Me.btnStart.Name = "btnStart"
		Me.btnStart.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.btnStart.Size = New System.Drawing.Size(73, 25)
		Me.btnStart.TabIndex = 5
		Me.btnStart.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.btnStart.UseVisualStyleBackColor = False
		Me.btnClose.BackColor = System.Drawing.SystemColors.Control
		Me.btnClose.Cursor = System.Windows.Forms.Cursors.Default
		Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.btnClose.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnClose.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
		Me.btnClose.Location = New System.Drawing.Point(200, 216)
		Me.btnClose.Name = "btnClose"
		Me.btnClose.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.btnClose.Size = New System.Drawing.Size(73, 25)
		Me.btnClose.TabIndex = 4
		Me.btnClose.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.btnClose.UseVisualStyleBackColor = False
		Me.btnDlg.BackColor = System.Drawing.SystemColors.Control
		Me.btnDlg.Cursor = System.Windows.Forms.Cursors.Default
		Me.btnDlg.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnDlg.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnDlg.Image = CType(resources.GetObject("btnDlg.Image"), System.Drawing.Image)
		Me.btnDlg.Location = New System.Drawing.Point(200, 120)
		Me.btnDlg.Name = "btnDlg"
		Me.btnDlg.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.btnDlg.Size = New System.Drawing.Size(73, 25)
		Me.btnDlg.TabIndex = 3
		Me.btnDlg.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.btnDlg.UseVisualStyleBackColor = False
		Me.frameAction.BackColor = System.Drawing.SystemColors.Control
		Me.frameAction.Controls.Add(rbExport)
		Me.frameAction.Controls.Add(rbImport)
		Me.frameAction.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frameAction.ForeColor = System.Drawing.Color.FromARGB(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
		Me.frameAction.Location = New System.Drawing.Point(8, 8)
		Me.frameAction.Name = "frameAction"
		Me.frameAction.Padding = New System.Windows.Forms.Padding(0)
		Me.frameAction.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frameAction.Size = New System.Drawing.Size(105, 105)
		Me.frameAction.TabIndex = 0
		Me.frameAction.TabStop = False
		Me.frameAction.Text = "Művelet"
		Me.rbExport.BackColor = System.Drawing.SystemColors.Control
		Me.rbExport.Checked = True
		Me.rbExport.Cursor = System.Windows.Forms.Cursors.Default
		Me.rbExport.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.rbExport.ForeColor = System.Drawing.Color.FromARGB(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
		Me.rbExport.Location = New System.Drawing.Point(16, 24)
		Me.rbExport.Name = "rbExport"
		Me.rbExport.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rbExport.Size = New System.Drawing.Size(86, 17)
		Me.rbExport.TabIndex = 2
		Me.rbExport.TabStop = True
		Me.rbExport.Text = "Exportálás"
		Me.rbExport.UseVisualStyleBackColor = False
		Me.rbImport.BackColor = System.Drawing.SystemColors.Control
		Me.rbImport.Cursor = System.Windows.Forms.Cursors.Default
		Me.rbImport.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.rbImport.ForeColor = System.Drawing.Color.FromARGB(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
		Me.rbImport.Location = New System.Drawing.Point(16, 64)
		Me.rbImport.Name = "rbImport"
		Me.rbImport.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rbImport.Size = New System.Drawing.Size(73, 17)
		Me.rbImport.TabIndex = 1
		Me.rbImport.TabStop = True
		Me.rbImport.Text = "Importálás"
		Me.rbImport.UseVisualStyleBackColor = False
		Me.LabelProgress.BackColor = System.Drawing.SystemColors.Control
		Me.LabelProgress.Cursor = System.Windows.Forms.Cursors.Default
		Me.LabelProgress.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
		Me.LabelProgress.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LabelProgress.Location = New System.Drawing.Point(8, 152)
		Me.LabelProgress.Name = "LabelProgress"
		Me.LabelProgress.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LabelProgress.Size = New System.Drawing.Size(265, 25)
		Me.LabelProgress.TabIndex = 12
		Me.FolyamatJelzo.Location = New System.Drawing.Point(8, 189)
		Me.FolyamatJelzo.Name = "FolyamatJelzo"
		Me.FolyamatJelzo.Size = New System.Drawing.Size(265, 23)
		Me.FolyamatJelzo.TabIndex = 13
		Me.HelpProvider.HelpNamespace = "midabex.chm"
		Me.AcceptButton = Me.btnStart
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.CancelButton = Me.btnClose
		Me.ClientSize = New System.Drawing.Size(282, 249)
		Me.ControlBox = False
		Me.Controls.Add(Me.FolyamatJelzo)
		Me.Controls.Add(Me.editFileName)
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me.btnStart)
		Me.Controls.Add(Me.btnClose)
		Me.Controls.Add(Me.btnDlg)
		Me.Controls.Add(Me.frameAction)
		Me.Controls.Add(Me.LabelProgress)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.HelpProvider.SetHelpKeyword(Me, "/contents/partnerek.html")
		Me.HelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmPartnerimport"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.HelpProvider.SetShowHelp(Me, True)
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "MIDABEX - Partner exportálás / importálás"
		Me.Frame1.ResumeLayout(False)
		Me.frameAction.ResumeLayout(False)
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
	Friend WithEvents FolyamatJelzo As System.Windows.Forms.ProgressBar
	Friend WithEvents dlgImport As System.Windows.Forms.OpenFileDialog
	Friend WithEvents dlgExport As System.Windows.Forms.SaveFileDialog
	Friend WithEvents HelpProvider As System.Windows.Forms.HelpProvider
#End Region
End Class

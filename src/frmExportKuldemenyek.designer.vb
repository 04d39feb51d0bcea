<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmExportKuldemenyek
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
    Public WithEvents rbImport As System.Windows.Forms.RadioButton
    Public WithEvents rbExport As System.Windows.Forms.RadioButton
    Public WithEvents frameAction As System.Windows.Forms.GroupBox
    Public WithEvents btnDlg As System.Windows.Forms.Button
    Public WithEvents btnClose As System.Windows.Forms.Button
    Public WithEvents btnStart As System.Windows.Forms.Button
    Public WithEvents rbFileTypeXLS As System.Windows.Forms.RadioButton
    Public WithEvents rbFileType_XML As System.Windows.Forms.RadioButton
    Public WithEvents rbFileType_CSV As System.Windows.Forms.RadioButton
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents editFileName As System.Windows.Forms.TextBox
    Public dlgSaveOpen As System.Windows.Forms.OpenFileDialog
    Public dlgSaveSave As System.Windows.Forms.SaveFileDialog
    Public WithEvents LabelProgress As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmExportKuldemenyek))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.frameAction = New System.Windows.Forms.GroupBox
        Me.rbImport = New System.Windows.Forms.RadioButton
        Me.rbExport = New System.Windows.Forms.RadioButton
        Me.btnDlg = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnStart = New System.Windows.Forms.Button
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.rbFileTypeXLS = New System.Windows.Forms.RadioButton
        Me.rbFileType_XML = New System.Windows.Forms.RadioButton
        Me.rbFileType_CSV = New System.Windows.Forms.RadioButton
        Me.editFileName = New System.Windows.Forms.TextBox
        Me.dlgSaveOpen = New System.Windows.Forms.OpenFileDialog
        Me.dlgSaveSave = New System.Windows.Forms.SaveFileDialog
        Me.LabelProgress = New System.Windows.Forms.Label
        Me.FolyamatJelzo = New System.Windows.Forms.ProgressBar
        Me.HelpProvider = New System.Windows.Forms.HelpProvider
        Me.frameAction.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'frameAction
        '
        Me.frameAction.BackColor = System.Drawing.SystemColors.Control
        Me.frameAction.Controls.Add(Me.rbImport)
        Me.frameAction.Controls.Add(Me.rbExport)
        Me.frameAction.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frameAction.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.frameAction.Location = New System.Drawing.Point(8, 8)
        Me.frameAction.Name = "frameAction"
        Me.frameAction.Padding = New System.Windows.Forms.Padding(0)
        Me.frameAction.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frameAction.Size = New System.Drawing.Size(105, 105)
        Me.frameAction.TabIndex = 0
        Me.frameAction.TabStop = False
        Me.frameAction.Text = "M" & Global.Microsoft.VisualBasic.ChrW(369) & "velet"
        '
        'rbImport
        '
        Me.rbImport.BackColor = System.Drawing.SystemColors.Control
        Me.rbImport.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbImport.Enabled = False
        Me.rbImport.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbImport.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.rbImport.Location = New System.Drawing.Point(16, 64)
        Me.rbImport.Name = "rbImport"
        Me.rbImport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbImport.Size = New System.Drawing.Size(86, 17)
        Me.rbImport.TabIndex = 11
        Me.rbImport.TabStop = True
        Me.rbImport.Text = "Import" & Global.Microsoft.VisualBasic.ChrW(225) & "l" & Global.Microsoft.VisualBasic.ChrW(225) & "s"
        Me.rbImport.UseVisualStyleBackColor = False
        '
        'rbExport
        '
        Me.rbExport.BackColor = System.Drawing.SystemColors.Control
        Me.rbExport.Checked = True
        Me.rbExport.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbExport.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbExport.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.rbExport.Location = New System.Drawing.Point(16, 24)
        Me.rbExport.Name = "rbExport"
        Me.rbExport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbExport.Size = New System.Drawing.Size(86, 17)
        Me.rbExport.TabIndex = 10
        Me.rbExport.TabStop = True
        Me.rbExport.Text = "Export" & Global.Microsoft.VisualBasic.ChrW(225) & "l" & Global.Microsoft.VisualBasic.ChrW(225) & "s"
        Me.rbExport.UseVisualStyleBackColor = False
        '
        'btnDlg
        '
        Me.btnDlg.BackColor = System.Drawing.SystemColors.Control
        Me.btnDlg.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnDlg.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDlg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnDlg.Image = CType(resources.GetObject("btnDlg.Image"), System.Drawing.Image)
        Me.btnDlg.Location = New System.Drawing.Point(200, 120)
        Me.btnDlg.Name = "btnDlg"
        Me.btnDlg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnDlg.Size = New System.Drawing.Size(73, 25)
        Me.btnDlg.TabIndex = 3
        Me.btnDlg.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnDlg.UseVisualStyleBackColor = False
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.SystemColors.Control
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.btnClose.Location = New System.Drawing.Point(200, 216)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnClose.Size = New System.Drawing.Size(73, 25)
        Me.btnClose.TabIndex = 5
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'btnStart
        '
        Me.btnStart.BackColor = System.Drawing.SystemColors.Control
        Me.btnStart.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnStart.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnStart.Image = CType(resources.GetObject("btnStart.Image"), System.Drawing.Image)
        Me.btnStart.Location = New System.Drawing.Point(120, 216)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnStart.Size = New System.Drawing.Size(73, 25)
        Me.btnStart.TabIndex = 4
        Me.btnStart.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnStart.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.rbFileTypeXLS)
        Me.Frame1.Controls.Add(Me.rbFileType_XML)
        Me.Frame1.Controls.Add(Me.rbFileType_CSV)
        Me.Frame1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Frame1.Location = New System.Drawing.Point(128, 8)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(145, 105)
        Me.Frame1.TabIndex = 1
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Form" & Global.Microsoft.VisualBasic.ChrW(225) & "tum kiv" & Global.Microsoft.VisualBasic.ChrW(225) & "laszt" & Global.Microsoft.VisualBasic.ChrW(225) & "sa"
        '
        'rbFileTypeXLS
        '
        Me.rbFileTypeXLS.BackColor = System.Drawing.SystemColors.Control
        Me.rbFileTypeXLS.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbFileTypeXLS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbFileTypeXLS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.rbFileTypeXLS.Location = New System.Drawing.Point(16, 72)
        Me.rbFileTypeXLS.Name = "rbFileTypeXLS"
        Me.rbFileTypeXLS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbFileTypeXLS.Size = New System.Drawing.Size(49, 17)
        Me.rbFileTypeXLS.TabIndex = 9
        Me.rbFileTypeXLS.TabStop = True
        Me.rbFileTypeXLS.Text = "XLS"
        Me.rbFileTypeXLS.UseVisualStyleBackColor = False
        '
        'rbFileType_XML
        '
        Me.rbFileType_XML.BackColor = System.Drawing.SystemColors.Control
        Me.rbFileType_XML.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbFileType_XML.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbFileType_XML.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.rbFileType_XML.Location = New System.Drawing.Point(16, 48)
        Me.rbFileType_XML.Name = "rbFileType_XML"
        Me.rbFileType_XML.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbFileType_XML.Size = New System.Drawing.Size(49, 17)
        Me.rbFileType_XML.TabIndex = 8
        Me.rbFileType_XML.TabStop = True
        Me.rbFileType_XML.Text = "XML"
        Me.rbFileType_XML.UseVisualStyleBackColor = False
        '
        'rbFileType_CSV
        '
        Me.rbFileType_CSV.BackColor = System.Drawing.SystemColors.Control
        Me.rbFileType_CSV.Checked = True
        Me.rbFileType_CSV.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbFileType_CSV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbFileType_CSV.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.rbFileType_CSV.Location = New System.Drawing.Point(16, 24)
        Me.rbFileType_CSV.Name = "rbFileType_CSV"
        Me.rbFileType_CSV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbFileType_CSV.Size = New System.Drawing.Size(49, 17)
        Me.rbFileType_CSV.TabIndex = 7
        Me.rbFileType_CSV.TabStop = True
        Me.rbFileType_CSV.Text = "CSV"
        Me.rbFileType_CSV.UseVisualStyleBackColor = False
        '
        'editFileName
        '
        Me.editFileName.AcceptsReturn = True
        Me.editFileName.BackColor = System.Drawing.SystemColors.Window
        Me.editFileName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.editFileName.Enabled = False
        Me.editFileName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.editFileName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.editFileName.Location = New System.Drawing.Point(8, 120)
        Me.editFileName.MaxLength = 0
        Me.editFileName.Name = "editFileName"
        Me.editFileName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.editFileName.Size = New System.Drawing.Size(193, 20)
        Me.editFileName.TabIndex = 2
        '
        'dlgSaveOpen
        '
        Me.dlgSaveOpen.DefaultExt = "xml"
        Me.dlgSaveOpen.Filter = "XML " & Global.Microsoft.VisualBasic.ChrW(225) & "llom" & Global.Microsoft.VisualBasic.ChrW(225) & "nyok (*.xml)|*.xml"
        Me.dlgSaveOpen.Title = "Adja meg az export " & Global.Microsoft.VisualBasic.ChrW(225) & "llom" & Global.Microsoft.VisualBasic.ChrW(225) & "nyt"
        '
        'dlgSaveSave
        '
        Me.dlgSaveSave.DefaultExt = "xml"
        Me.dlgSaveSave.Filter = "XML " & Global.Microsoft.VisualBasic.ChrW(225) & "llom" & Global.Microsoft.VisualBasic.ChrW(225) & "nyok (*.xml)|*.xml"
        Me.dlgSaveSave.Title = "Adja meg az export " & Global.Microsoft.VisualBasic.ChrW(225) & "llom" & Global.Microsoft.VisualBasic.ChrW(225) & "nyt"
        '
        'LabelProgress
        '
        Me.LabelProgress.BackColor = System.Drawing.SystemColors.Control
        Me.LabelProgress.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelProgress.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LabelProgress.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelProgress.Location = New System.Drawing.Point(8, 152)
        Me.LabelProgress.Name = "LabelProgress"
        Me.LabelProgress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelProgress.Size = New System.Drawing.Size(265, 25)
        Me.LabelProgress.TabIndex = 12
        '
        'FolyamatJelzo
        '
        Me.FolyamatJelzo.Location = New System.Drawing.Point(8, 180)
        Me.FolyamatJelzo.Name = "FolyamatJelzo"
        Me.FolyamatJelzo.Size = New System.Drawing.Size(265, 23)
        Me.FolyamatJelzo.TabIndex = 14
        '
        'HelpProvider
        '
        Me.HelpProvider.HelpNamespace = "midabex.chm"
        '
        'frmExportKuldemenyek
        '
        Me.AcceptButton = Me.btnStart
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(282, 250)
        Me.ControlBox = False
        Me.Controls.Add(Me.FolyamatJelzo)
        Me.Controls.Add(Me.frameAction)
        Me.Controls.Add(Me.btnDlg)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnStart)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.editFileName)
        Me.Controls.Add(Me.LabelProgress)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpProvider.SetHelpKeyword(Me, "/contents/kuldemenyek_exp_imp.html")
        Me.HelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmExportKuldemenyek"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "MIDABEX - Jegyz" & Global.Microsoft.VisualBasic.ChrW(233) & "k export" & Global.Microsoft.VisualBasic.ChrW(225) & "l" & Global.Microsoft.VisualBasic.ChrW(225) & "s / import" & Global.Microsoft.VisualBasic.ChrW(225) & "l" & Global.Microsoft.VisualBasic.ChrW(225) & "s"
        Me.frameAction.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FolyamatJelzo As System.Windows.Forms.ProgressBar
    Friend WithEvents HelpProvider As System.Windows.Forms.HelpProvider
#End Region 
End Class

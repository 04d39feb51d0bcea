<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExportGrid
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
	Public WithEvents btnDlg As System.Windows.Forms.Button
	Public WithEvents btnClose As System.Windows.Forms.Button
	Public WithEvents btnStart As System.Windows.Forms.Button
	Public WithEvents rbFileType_XLS As System.Windows.Forms.RadioButton
	Public WithEvents rbFileType_XML As System.Windows.Forms.RadioButton
	Public WithEvents rbFileType_CSV As System.Windows.Forms.RadioButton
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents pbExport As System.Windows.Forms.ProgressBar
	Public WithEvents editFileName As System.Windows.Forms.TextBox
	Public dlgSaveSave As System.Windows.Forms.SaveFileDialog
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmExportGrid))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnDlg = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnStart = New System.Windows.Forms.Button
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.rbFileType_XLS = New System.Windows.Forms.RadioButton
        Me.rbFileType_XML = New System.Windows.Forms.RadioButton
        Me.rbFileType_CSV = New System.Windows.Forms.RadioButton
        Me.pbExport = New System.Windows.Forms.ProgressBar
        Me.editFileName = New System.Windows.Forms.TextBox
        Me.dlgSaveSave = New System.Windows.Forms.SaveFileDialog
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnDlg
        '
        Me.btnDlg.BackColor = System.Drawing.SystemColors.Control
        Me.btnDlg.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnDlg.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDlg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnDlg.Location = New System.Drawing.Point(248, 120)
        Me.btnDlg.Name = "btnDlg"
        Me.btnDlg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnDlg.Size = New System.Drawing.Size(25, 25)
        Me.btnDlg.TabIndex = 8
        Me.btnDlg.Text = "..."
        Me.btnDlg.UseVisualStyleBackColor = False
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.SystemColors.Control
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnClose.Location = New System.Drawing.Point(200, 184)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnClose.Size = New System.Drawing.Size(73, 25)
        Me.btnClose.TabIndex = 7
        Me.btnClose.Text = "Bezár"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'btnStart
        '
        Me.btnStart.BackColor = System.Drawing.SystemColors.Control
        Me.btnStart.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnStart.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnStart.Location = New System.Drawing.Point(120, 184)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnStart.Size = New System.Drawing.Size(73, 25)
        Me.btnStart.TabIndex = 6
        Me.btnStart.Text = "Start"
        Me.btnStart.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.rbFileType_XLS)
        Me.Frame1.Controls.Add(Me.rbFileType_XML)
        Me.Frame1.Controls.Add(Me.rbFileType_CSV)
        Me.Frame1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 8)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(265, 105)
        Me.Frame1.TabIndex = 2
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Formátum kiválasztása"
        '
        'rbFileType_XLS
        '
        Me.rbFileType_XLS.BackColor = System.Drawing.SystemColors.Control
        Me.rbFileType_XLS.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbFileType_XLS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbFileType_XLS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbFileType_XLS.Location = New System.Drawing.Point(16, 72)
        Me.rbFileType_XLS.Name = "rbFileType_XLS"
        Me.rbFileType_XLS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbFileType_XLS.Size = New System.Drawing.Size(233, 17)
        Me.rbFileType_XLS.TabIndex = 5
        Me.rbFileType_XLS.TabStop = True
        Me.rbFileType_XLS.Text = "XLS"
        Me.rbFileType_XLS.UseVisualStyleBackColor = False
        '
        'rbFileType_XML
        '
        Me.rbFileType_XML.BackColor = System.Drawing.SystemColors.Control
        Me.rbFileType_XML.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbFileType_XML.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbFileType_XML.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbFileType_XML.Location = New System.Drawing.Point(16, 48)
        Me.rbFileType_XML.Name = "rbFileType_XML"
        Me.rbFileType_XML.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbFileType_XML.Size = New System.Drawing.Size(233, 17)
        Me.rbFileType_XML.TabIndex = 4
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
        Me.rbFileType_CSV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbFileType_CSV.Location = New System.Drawing.Point(16, 24)
        Me.rbFileType_CSV.Name = "rbFileType_CSV"
        Me.rbFileType_CSV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbFileType_CSV.Size = New System.Drawing.Size(233, 17)
        Me.rbFileType_CSV.TabIndex = 3
        Me.rbFileType_CSV.TabStop = True
        Me.rbFileType_CSV.Text = "CSV"
        Me.rbFileType_CSV.UseVisualStyleBackColor = False
        '
        'pbExport
        '
        Me.pbExport.Location = New System.Drawing.Point(8, 152)
        Me.pbExport.Name = "pbExport"
        Me.pbExport.Size = New System.Drawing.Size(265, 25)
        Me.pbExport.TabIndex = 1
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
        Me.editFileName.Size = New System.Drawing.Size(241, 27)
        Me.editFileName.TabIndex = 0
        '
        'dlgSaveSave
        '
        Me.dlgSaveSave.DefaultExt = "xml"
        Me.dlgSaveSave.Filter = "XML állományok (*.xml)|*.xml"
        Me.dlgSaveSave.Title = "Adja me az export állományt"
        '
        'frmExportGrid
        '
        Me.AcceptButton = Me.btnStart
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(282, 217)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnDlg)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnStart)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.pbExport)
        Me.Controls.Add(Me.editFileName)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmExportGrid"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "MIDABEX - Exportálás"
        Me.Frame1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBackup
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
	Public WithEvents btnClose As System.Windows.Forms.Button
	Public WithEvents btnSelectDir As System.Windows.Forms.Button
	Public WithEvents tDestDir As System.Windows.Forms.TextBox
	Public WithEvents btnStart As System.Windows.Forms.Button
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBackup))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.btnClose = New System.Windows.Forms.Button
		Me.btnSelectDir = New System.Windows.Forms.Button
		Me.tDestDir = New System.Windows.Forms.TextBox
		Me.btnStart = New System.Windows.Forms.Button
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog
		Me.tLog = New System.Windows.Forms.ListBox
		Me.HelpProvider = New System.Windows.Forms.HelpProvider
		Me.SuspendLayout()
		Me.btnClose.BackColor = System.Drawing.SystemColors.Control
		Me.btnClose.Cursor = System.Windows.Forms.Cursors.Default
		Me.btnClose.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnClose.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
		Me.btnClose.Location = New System.Drawing.Point(448, 248)
		Me.btnClose.Name = "btnClose"
		Me.btnClose.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.btnClose.Size = New System.Drawing.Size(73, 25)
		Me.btnClose.TabIndex = 6
		Me.btnClose.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.btnClose.UseVisualStyleBackColor = False
		Me.btnSelectDir.BackColor = System.Drawing.SystemColors.Control
		Me.btnSelectDir.Cursor = System.Windows.Forms.Cursors.Default
		Me.btnSelectDir.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnSelectDir.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnSelectDir.Image = CType(resources.GetObject("btnSelectDir.Image"), System.Drawing.Image)
		Me.btnSelectDir.Location = New System.Drawing.Point(328, 32)
		Me.btnSelectDir.Name = "btnSelectDir"
		Me.btnSelectDir.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.btnSelectDir.Size = New System.Drawing.Size(73, 25)
		Me.btnSelectDir.TabIndex = 4
		Me.btnSelectDir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.btnSelectDir.UseVisualStyleBackColor = False
		Me.tDestDir.AcceptsReturn = True
		Me.tDestDir.BackColor = System.Drawing.SystemColors.Window
		Me.tDestDir.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.tDestDir.Enabled = False
		Me.tDestDir.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.tDestDir.ForeColor = System.Drawing.SystemColors.WindowText
		Me.tDestDir.Location = New System.Drawing.Point(8, 32)
		Me.tDestDir.MaxLength = 0
		Me.tDestDir.Name = "tDestDir"
		Me.tDestDir.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.tDestDir.Size = New System.Drawing.Size(313, 20)
		Me.tDestDir.TabIndex = 3
		Me.btnStart.BackColor = System.Drawing.SystemColors.Control
		Me.btnStart.Cursor = System.Windows.Forms.Cursors.Default
		Me.btnStart.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnStart.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnStart.Image = CType(resources.GetObject("btnStart.Image"), System.Drawing.Image)
		Me.btnStart.Location = New System.Drawing.Point(408, 32)
		Me.btnStart.Name = "btnStart"
		Me.btnStart.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.btnStart.Size = New System.Drawing.Size(113, 25)
		Me.btnStart.TabIndex = 0
		Me.btnStart.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.btnStart.UseVisualStyleBackColor = False
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
		Me.Label3.Location = New System.Drawing.Point(8, 8)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(201, 17)
		Me.Label3.TabIndex = 2
		Me.Label3.Text = "Kérem válasszon cél könyvtárat:"
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
		Me.Label2.Location = New System.Drawing.Point(8, 64)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(121, 17)
		Me.Label2.TabIndex = 1
		Me.Label2.Text = "Másolás alatt:"
		Me.tLog.FormattingEnabled = True
		Me.tLog.ItemHeight = 14
		Me.tLog.Location = New System.Drawing.Point(8, 79)
		Me.tLog.Name = "tLog"
		Me.tLog.Size = New System.Drawing.Size(510, 158)
		Me.tLog.TabIndex = 7
		Me.HelpProvider.HelpNamespace = "midabex.chm"
		Me.AcceptButton = Me.btnClose
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(530, 279)
		Me.Controls.Add(Me.tLog)
		Me.Controls.Add(Me.btnClose)
		Me.Controls.Add(Me.btnSelectDir)
		Me.Controls.Add(Me.tDestDir)
		Me.Controls.Add(Me.btnStart)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.Label2)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.HelpProvider.SetHelpKeyword(Me, "/contents/backup.html")
		Me.HelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmBackup"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.HelpProvider.SetShowHelp(Me, True)
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "MIDABEX szoftver biztonsági másolat készítése"
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
	Friend WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
	Friend WithEvents tLog As System.Windows.Forms.ListBox
	Friend WithEvents HelpProvider As System.Windows.Forms.HelpProvider
#End Region 
End Class

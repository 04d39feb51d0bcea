<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogDetails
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
	Public WithEvents mLog As System.Windows.Forms.TextBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmLogDetails))
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.btnClose = New System.Windows.Forms.Button()
        Me.mLog = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        Me.ToolTip1.Active = True
        '
        'frmLogDetails
        '
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Text = "Dialog Caption"
        Me.ClientSize = New System.Drawing.Size(602, 439)
        Me.Location = New System.Drawing.Point(184, 250)
        Me.Icon = CType(resources.GetObject("frmLogDetails.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ControlBox = True
        Me.Enabled = True
        Me.KeyPreview = False
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpButton = False
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.Name = "frmLogDetails"
        '
        'btnClose
        '
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CancelButton = Me.btnClose
        Me.btnClose.Size = New System.Drawing.Size(73, 25)
        Me.btnClose.Location = New System.Drawing.Point(264, 408)
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.BackColor = System.Drawing.SystemColors.Control
        Me.btnClose.CausesValidation = True
        Me.btnClose.Enabled = True
        Me.btnClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnClose.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnClose.TabStop = True
        Me.btnClose.Name = "btnClose"
        '
        'mLog
        '
        Me.mLog.AutoSize = False
        Me.mLog.BackColor = System.Drawing.Color.FromARGB(CType(CType(170, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(190, Byte), Integer))
        Me.mLog.Size = New System.Drawing.Size(585, 393)
        Me.mLog.Location = New System.Drawing.Point(8, 8)
        Me.mLog.ReadOnly = True
        Me.mLog.Multiline = True
        Me.mLog.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.mLog.WordWrap = False
        Me.mLog.TabIndex = 0
        Me.mLog.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mLog.AcceptsReturn = True
        Me.mLog.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.mLog.CausesValidation = True
        Me.mLog.Enabled = True
        Me.mLog.ForeColor = System.Drawing.SystemColors.WindowText
        Me.mLog.HideSelection = True
        Me.mLog.MaxLength = 0
        Me.mLog.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.mLog.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.mLog.TabStop = True
        Me.mLog.Visible = True
        Me.mLog.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.mLog.Name = "mLog"
        Me.Controls.Add(btnClose)
        Me.Controls.Add(mLog)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
#End Region 
End Class

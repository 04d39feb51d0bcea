<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmCimratUjranyomtatasBanErintettKuldemenyek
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
	Public WithEvents Igen As System.Windows.Forms.Button
	Public WithEvents Nem As System.Windows.Forms.Button
	Public WithEvents ErintettKuldemenyek As System.Windows.Forms.ListBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmCimratUjranyomtatasBanErintettKuldemenyek))
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.Igen = New System.Windows.Forms.Button
		Me.Nem = New System.Windows.Forms.Button
		Me.ErintettKuldemenyek = New System.Windows.Forms.ListBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.SuspendLayout()
		Me.ToolTip1.Active = True
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Text = "Címirat újranyomtatás"
		Me.ClientSize = New System.Drawing.Size(257, 328)
		Me.Location = New System.Drawing.Point(3, 29)
		Me.Icon = CType(resources.GetObject("frmCimratUjranyomtatasBanErintettKuldemenyek.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ControlBox = True
		Me.Enabled = True
		Me.KeyPreview = False
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.HelpButton = False
		Me.WindowState = System.Windows.Forms.FormWindowState.Normal
		Me.Name = "frmCimratUjranyomtatasBanErintettKuldemenyek"
		Me.Igen.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.AcceptButton = Me.Igen
		Me.Igen.Size = New System.Drawing.Size(73, 25)
		Me.Igen.Location = New System.Drawing.Point(8, 296)
		Me.Igen.Image = CType(resources.GetObject("Igen.Image"), System.Drawing.Image)
		Me.Igen.TabIndex = 2
		Me.Igen.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Igen.BackColor = System.Drawing.SystemColors.Control
		Me.Igen.CausesValidation = True
		Me.Igen.Enabled = True
		Me.Igen.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Igen.Cursor = System.Windows.Forms.Cursors.Default
		Me.Igen.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Igen.TabStop = True
		Me.Igen.Name = "Igen"
		Me.Nem.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.CancelButton = Me.Nem
		Me.Nem.Size = New System.Drawing.Size(73, 25)
		Me.Nem.Location = New System.Drawing.Point(88, 296)
		Me.Nem.Image = CType(resources.GetObject("Nem.Image"), System.Drawing.Image)
		Me.Nem.TabIndex = 1
		Me.Nem.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Nem.BackColor = System.Drawing.SystemColors.Control
		Me.Nem.CausesValidation = True
		Me.Nem.Enabled = True
		Me.Nem.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Nem.Cursor = System.Windows.Forms.Cursors.Default
		Me.Nem.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Nem.TabStop = True
		Me.Nem.Name = "Nem"
		Me.ErintettKuldemenyek.Size = New System.Drawing.Size(241, 189)
		Me.ErintettKuldemenyek.Location = New System.Drawing.Point(8, 104)
		Me.ErintettKuldemenyek.TabIndex = 0
		Me.ErintettKuldemenyek.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ErintettKuldemenyek.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.ErintettKuldemenyek.BackColor = System.Drawing.SystemColors.Window
		Me.ErintettKuldemenyek.CausesValidation = True
		Me.ErintettKuldemenyek.Enabled = True
		Me.ErintettKuldemenyek.ForeColor = System.Drawing.SystemColors.WindowText
		Me.ErintettKuldemenyek.IntegralHeight = True
		Me.ErintettKuldemenyek.Cursor = System.Windows.Forms.Cursors.Default
		Me.ErintettKuldemenyek.SelectionMode = System.Windows.Forms.SelectionMode.One
		Me.ErintettKuldemenyek.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ErintettKuldemenyek.Sorted = False
		Me.ErintettKuldemenyek.TabStop = True
		Me.ErintettKuldemenyek.Visible = True
		Me.ErintettKuldemenyek.MultiColumn = False
		Me.ErintettKuldemenyek.Name = "ErintettKuldemenyek"
		Me.Label1.Size = New System.Drawing.Size(241, 81)
		Me.Label1.Location = New System.Drawing.Point(8, 8)
		Me.Label1.TabIndex = 3
		Me.Label1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Enabled = True
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.UseMnemonic = True
		Me.Label1.Visible = True
		Me.Label1.AutoSize = False
		Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label1.Name = "Label1"
		Me.Controls.Add(Igen)
		Me.Controls.Add(Nem)
		Me.Controls.Add(ErintettKuldemenyek)
		Me.Controls.Add(Label1)
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
#End Region 
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKuldemenyekMultiCheck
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
    Public WithEvents btnCancel As System.Windows.Forms.Button
    Public WithEvents btnOK As System.Windows.Forms.Button
    Public WithEvents _editRagszam_1 As System.Windows.Forms.TextBox
    Public WithEvents _editRagszam_0 As System.Windows.Forms.TextBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmKuldemenyekMultiCheck))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.btnCancel = New System.Windows.Forms.Button()
		Me.btnOK = New System.Windows.Forms.Button()
		Me.Frame1 = New System.Windows.Forms.GroupBox()
		Me.rbUncheckAll_4 = New System.Windows.Forms.RadioButton()
		Me.rbChechkAll_3 = New System.Windows.Forms.RadioButton()
		Me.rbIndexRange_2 = New System.Windows.Forms.RadioButton()
		Me.rbToThis_1 = New System.Windows.Forms.RadioButton()
		Me.rbFromThis_0 = New System.Windows.Forms.RadioButton()
		Me._editRagszam_1 = New System.Windows.Forms.TextBox()
		Me._editRagszam_0 = New System.Windows.Forms.TextBox()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.HelpProvider = New System.Windows.Forms.HelpProvider()
		Me.Frame1.SuspendLayout()
		Me.SuspendLayout()
		'
		'btnCancel
		'
		Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
		Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.btnCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnCancel.Image = CType(resources.GetObject("btnCancel.Image"), System.Drawing.Image)
		Me.btnCancel.Location = New System.Drawing.Point(224, 192)
		Me.btnCancel.Name = "btnCancel"
		Me.btnCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.btnCancel.Size = New System.Drawing.Size(81, 33)
		Me.btnCancel.TabIndex = 11
		Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.btnCancel.UseVisualStyleBackColor = False
		'
		'btnOK
		'
		Me.btnOK.BackColor = System.Drawing.SystemColors.Control
		Me.btnOK.Cursor = System.Windows.Forms.Cursors.Default
		Me.btnOK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnOK.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnOK.Image = CType(resources.GetObject("btnOK.Image"), System.Drawing.Image)
		Me.btnOK.Location = New System.Drawing.Point(120, 192)
		Me.btnOK.Name = "btnOK"
		Me.btnOK.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.btnOK.Size = New System.Drawing.Size(81, 33)
		Me.btnOK.TabIndex = 9
		Me.btnOK.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.btnOK.UseVisualStyleBackColor = False
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.rbUncheckAll_4)
		Me.Frame1.Controls.Add(Me.rbChechkAll_3)
		Me.Frame1.Controls.Add(Me.rbIndexRange_2)
		Me.Frame1.Controls.Add(Me.rbToThis_1)
		Me.Frame1.Controls.Add(Me.rbFromThis_0)
		Me.Frame1.Controls.Add(Me._editRagszam_1)
		Me.Frame1.Controls.Add(Me._editRagszam_0)
		Me.Frame1.Controls.Add(Me.Label2)
		Me.Frame1.Controls.Add(Me.Label1)
		Me.Frame1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(8, 8)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(297, 177)
		Me.Frame1.TabIndex = 0
		Me.Frame1.TabStop = False
		'
		'rbUncheckAll_4
		'
		Me.rbUncheckAll_4.AutoSize = True
		Me.rbUncheckAll_4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
		Me.rbUncheckAll_4.Location = New System.Drawing.Point(16, 145)
		Me.rbUncheckAll_4.Name = "rbUncheckAll_4"
		Me.rbUncheckAll_4.Size = New System.Drawing.Size(146, 18)
		Me.rbUncheckAll_4.TabIndex = 15
		Me.rbUncheckAll_4.Text = "Kijelölések visszavonása"
		Me.rbUncheckAll_4.UseVisualStyleBackColor = True
		'
		'rbChechkAll_3
		'
		Me.rbChechkAll_3.AutoSize = True
		Me.rbChechkAll_3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
		Me.rbChechkAll_3.Location = New System.Drawing.Point(16, 121)
		Me.rbChechkAll_3.Name = "rbChechkAll_3"
		Me.rbChechkAll_3.Size = New System.Drawing.Size(112, 18)
		Me.rbChechkAll_3.TabIndex = 14
		Me.rbChechkAll_3.Text = "Összes kijelölése "
		Me.rbChechkAll_3.UseVisualStyleBackColor = True
		'
		'rbIndexRange_2
		'
		Me.rbIndexRange_2.AutoSize = True
		Me.rbIndexRange_2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
		Me.rbIndexRange_2.Location = New System.Drawing.Point(16, 64)
		Me.rbIndexRange_2.Name = "rbIndexRange_2"
		Me.rbIndexRange_2.Size = New System.Drawing.Size(119, 18)
		Me.rbIndexRange_2.TabIndex = 13
		Me.rbIndexRange_2.Text = "Sorszám tartomány"
		Me.rbIndexRange_2.UseVisualStyleBackColor = True
		'
		'rbToThis_1
		'
		Me.rbToThis_1.AutoSize = True
		Me.rbToThis_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
		Me.rbToThis_1.Location = New System.Drawing.Point(16, 40)
		Me.rbToThis_1.Name = "rbToThis_1"
		Me.rbToThis_1.Size = New System.Drawing.Size(71, 18)
		Me.rbToThis_1.TabIndex = 12
		Me.rbToThis_1.Text = "Aktuálisig"
		Me.rbToThis_1.UseVisualStyleBackColor = True
		'
		'rbFromThis_0
		'
		Me.rbFromThis_0.AutoSize = True
		Me.rbFromThis_0.Checked = True
		Me.rbFromThis_0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
		Me.rbFromThis_0.Location = New System.Drawing.Point(16, 16)
		Me.rbFromThis_0.Name = "rbFromThis_0"
		Me.rbFromThis_0.Size = New System.Drawing.Size(74, 18)
		Me.rbFromThis_0.TabIndex = 11
		Me.rbFromThis_0.TabStop = True
		Me.rbFromThis_0.Text = "Aktuálistól"
		Me.rbFromThis_0.UseVisualStyleBackColor = True
		'
		'_editRagszam_1
		'
		Me._editRagszam_1.AcceptsReturn = True
		Me._editRagszam_1.BackColor = System.Drawing.SystemColors.Window
		Me._editRagszam_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._editRagszam_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._editRagszam_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me._editRagszam_1.Location = New System.Drawing.Point(184, 96)
		Me._editRagszam_1.MaxLength = 7
		Me._editRagszam_1.Name = "_editRagszam_1"
		Me._editRagszam_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._editRagszam_1.Size = New System.Drawing.Size(89, 20)
		Me._editRagszam_1.TabIndex = 5
		'
		'_editRagszam_0
		'
		Me._editRagszam_0.AcceptsReturn = True
		Me._editRagszam_0.BackColor = System.Drawing.SystemColors.Window
		Me._editRagszam_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._editRagszam_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._editRagszam_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me._editRagszam_0.Location = New System.Drawing.Point(61, 96)
		Me._editRagszam_0.MaxLength = 7
		Me._editRagszam_0.Name = "_editRagszam_0"
		Me._editRagszam_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._editRagszam_0.Size = New System.Drawing.Size(89, 20)
		Me._editRagszam_0.TabIndex = 4
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(272, 96)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(22, 17)
		Me.Label2.TabIndex = 10
		Me.Label2.Text = "-ig"
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(156, 99)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(37, 17)
		Me.Label1.TabIndex = 8
		Me.Label1.Text = "-tól"
		'
		'HelpProvider
		'
		Me.HelpProvider.HelpNamespace = "midabex.chm"
		'
		'frmKuldemenyekMultiCheck
		'
		Me.AcceptButton = Me.btnOK
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.CancelButton = Me.btnCancel
		Me.ClientSize = New System.Drawing.Size(314, 231)
		Me.ControlBox = False
		Me.Controls.Add(Me.btnCancel)
		Me.Controls.Add(Me.btnOK)
		Me.Controls.Add(Me.Frame1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.HelpProvider.SetHelpKeyword(Me, "/contents/csop_kijeloles.html")
		Me.HelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmKuldemenyekMultiCheck"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.HelpProvider.SetShowHelp(Me, True)
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "MIDABEX - Küldemények - Csoportos kijelölés"
		Me.Frame1.ResumeLayout(False)
		Me.Frame1.PerformLayout()
		Me.ResumeLayout(False)

	End Sub
    Friend WithEvents rbToThis_1 As System.Windows.Forms.RadioButton
    Friend WithEvents rbFromThis_0 As System.Windows.Forms.RadioButton
    Friend WithEvents rbIndexRange_2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbUncheckAll_4 As System.Windows.Forms.RadioButton
    Friend WithEvents rbChechkAll_3 As System.Windows.Forms.RadioButton
    Friend WithEvents HelpProvider As System.Windows.Forms.HelpProvider
#End Region
End Class

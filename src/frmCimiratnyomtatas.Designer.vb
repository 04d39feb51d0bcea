<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCimiratnyomtatas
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
	Public WithEvents btn_Printersetup As System.Windows.Forms.Button
	Public WithEvents cb_cimirat As System.Windows.Forms.ComboBox
	Public WithEvents btn_kilep As System.Windows.Forms.Button
	Public WithEvents btn_teszt As System.Windows.Forms.Button
	Public WithEvents btn_nyomtatas As System.Windows.Forms.Button
	Public WithEvents Label1 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCimiratnyomtatas))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cb_cimirat = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.PrintDocument = New System.Drawing.Printing.PrintDocument
        Me.pb_cimirat = New System.Windows.Forms.ProgressBar
        Me.CommonDialogPrint = New System.Windows.Forms.PrintDialog
        Me.HelpProvider = New System.Windows.Forms.HelpProvider
        Me.btn_Printersetup = New System.Windows.Forms.Button
        Me.btn_kilep = New System.Windows.Forms.Button
        Me.btn_teszt = New System.Windows.Forms.Button
        Me.btn_nyomtatas = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'cb_cimirat
        '
        Me.cb_cimirat.BackColor = System.Drawing.SystemColors.Window
        Me.cb_cimirat.Cursor = System.Windows.Forms.Cursors.Default
        Me.cb_cimirat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_cimirat.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb_cimirat.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cb_cimirat.Items.AddRange(New Object() {"Normál"})
        Me.cb_cimirat.Location = New System.Drawing.Point(95, 11)
        Me.cb_cimirat.Name = "cb_cimirat"
        Me.cb_cimirat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cb_cimirat.Size = New System.Drawing.Size(137, 22)
        Me.cb_cimirat.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(16, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(73, 34)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Címirat fajtája:"
        '
        'pb_cimirat
        '
        Me.pb_cimirat.Location = New System.Drawing.Point(8, 76)
        Me.pb_cimirat.Name = "pb_cimirat"
        Me.pb_cimirat.Size = New System.Drawing.Size(317, 27)
        Me.pb_cimirat.TabIndex = 7
        '
        'CommonDialogPrint
        '
        Me.CommonDialogPrint.UseEXDialog = True
        '
        'HelpProvider
        '
        Me.HelpProvider.HelpNamespace = "midabex.chm"
        '
        'btn_Printersetup
        '
        Me.btn_Printersetup.BackColor = System.Drawing.SystemColors.Control
        Me.btn_Printersetup.Cursor = System.Windows.Forms.Cursors.Default
        Me.btn_Printersetup.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Printersetup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn_Printersetup.Image = CType(resources.GetObject("btn_Printersetup.Image"), System.Drawing.Image)
        Me.btn_Printersetup.Location = New System.Drawing.Point(8, 140)
        Me.btn_Printersetup.Name = "btn_Printersetup"
        Me.btn_Printersetup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btn_Printersetup.Size = New System.Drawing.Size(113, 25)
        Me.btn_Printersetup.TabIndex = 6
        Me.btn_Printersetup.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_Printersetup.UseVisualStyleBackColor = False
        '
        'btn_kilep
        '
        Me.btn_kilep.BackColor = System.Drawing.SystemColors.Control
        Me.btn_kilep.Cursor = System.Windows.Forms.Cursors.Default
        Me.btn_kilep.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_kilep.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn_kilep.Image = CType(resources.GetObject("btn_kilep.Image"), System.Drawing.Image)
        Me.btn_kilep.Location = New System.Drawing.Point(248, 140)
        Me.btn_kilep.Name = "btn_kilep"
        Me.btn_kilep.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btn_kilep.Size = New System.Drawing.Size(73, 25)
        Me.btn_kilep.TabIndex = 3
        Me.btn_kilep.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_kilep.UseVisualStyleBackColor = False
        '
        'btn_teszt
        '
        Me.btn_teszt.BackColor = System.Drawing.SystemColors.Control
        Me.btn_teszt.Cursor = System.Windows.Forms.Cursors.Default
        Me.btn_teszt.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_teszt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn_teszt.Image = CType(resources.GetObject("btn_teszt.Image"), System.Drawing.Image)
        Me.btn_teszt.Location = New System.Drawing.Point(8, 109)
        Me.btn_teszt.Name = "btn_teszt"
        Me.btn_teszt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btn_teszt.Size = New System.Drawing.Size(113, 25)
        Me.btn_teszt.TabIndex = 2
        Me.btn_teszt.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_teszt.UseVisualStyleBackColor = False
        '
        'btn_nyomtatas
        '
        Me.btn_nyomtatas.BackColor = System.Drawing.SystemColors.Control
        Me.btn_nyomtatas.Cursor = System.Windows.Forms.Cursors.Default
        Me.btn_nyomtatas.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_nyomtatas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn_nyomtatas.Image = CType(resources.GetObject("btn_nyomtatas.Image"), System.Drawing.Image)
        Me.btn_nyomtatas.Location = New System.Drawing.Point(248, 109)
        Me.btn_nyomtatas.Name = "btn_nyomtatas"
        Me.btn_nyomtatas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btn_nyomtatas.Size = New System.Drawing.Size(73, 25)
        Me.btn_nyomtatas.TabIndex = 1
        Me.btn_nyomtatas.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_nyomtatas.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(12, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(294, 30)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Az címiratok a listában  meghatározott sorrend szerint kerülnek kinyomtatásra."
        '
        'frmCimiratnyomtatas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(333, 170)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.pb_cimirat)
        Me.Controls.Add(Me.btn_Printersetup)
        Me.Controls.Add(Me.cb_cimirat)
        Me.Controls.Add(Me.btn_kilep)
        Me.Controls.Add(Me.btn_teszt)
        Me.Controls.Add(Me.btn_nyomtatas)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpProvider.SetHelpKeyword(Me, "/contents/cimirat_nyomtatas.html")
        Me.HelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCimiratnyomtatas"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Utánvétes Címirat nyomtatás"
        Me.ResumeLayout(False)

    End Sub
	Friend WithEvents PrintDocument As System.Drawing.Printing.PrintDocument
	Friend WithEvents pb_cimirat As System.Windows.Forms.ProgressBar
	Friend WithEvents CommonDialogPrint As System.Windows.Forms.PrintDialog
	Friend WithEvents HelpProvider As System.Windows.Forms.HelpProvider
	Friend WithEvents Label2 As System.Windows.Forms.Label
#End Region 
End Class

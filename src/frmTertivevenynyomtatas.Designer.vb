<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTertivevenynyomtatas
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTertivevenynyomtatas))
        Me.pb_cimirat = New System.Windows.Forms.ProgressBar
        Me.PrintDocument = New System.Drawing.Printing.PrintDocument
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog
        Me.btn_Printersetup = New System.Windows.Forms.Button
        Me.btn_kilep = New System.Windows.Forms.Button
        Me.btn_nyomtatas = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.HelpProvider = New System.Windows.Forms.HelpProvider
        Me.CommonDialogPrint = New System.Windows.Forms.PrintDialog
        Me.SuspendLayout()
        '
        'pb_cimirat
        '
        Me.pb_cimirat.Location = New System.Drawing.Point(8, 42)
        Me.pb_cimirat.Name = "pb_cimirat"
        Me.pb_cimirat.Size = New System.Drawing.Size(317, 27)
        Me.pb_cimirat.TabIndex = 11
        '
        'btn_Printersetup
        '
        Me.btn_Printersetup.BackColor = System.Drawing.SystemColors.Control
        Me.btn_Printersetup.Cursor = System.Windows.Forms.Cursors.Default
        Me.btn_Printersetup.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Printersetup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn_Printersetup.Image = CType(resources.GetObject("btn_Printersetup.Image"), System.Drawing.Image)
        Me.btn_Printersetup.Location = New System.Drawing.Point(8, 75)
        Me.btn_Printersetup.Name = "btn_Printersetup"
        Me.btn_Printersetup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btn_Printersetup.Size = New System.Drawing.Size(113, 25)
        Me.btn_Printersetup.TabIndex = 10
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
        Me.btn_kilep.Location = New System.Drawing.Point(246, 75)
        Me.btn_kilep.Name = "btn_kilep"
        Me.btn_kilep.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btn_kilep.Size = New System.Drawing.Size(73, 25)
        Me.btn_kilep.TabIndex = 9
        Me.btn_kilep.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_kilep.UseVisualStyleBackColor = False
        '
        'btn_nyomtatas
        '
        Me.btn_nyomtatas.BackColor = System.Drawing.SystemColors.Control
        Me.btn_nyomtatas.Cursor = System.Windows.Forms.Cursors.Default
        Me.btn_nyomtatas.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_nyomtatas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn_nyomtatas.Image = CType(resources.GetObject("btn_nyomtatas.Image"), System.Drawing.Image)
        Me.btn_nyomtatas.Location = New System.Drawing.Point(127, 75)
        Me.btn_nyomtatas.Name = "btn_nyomtatas"
        Me.btn_nyomtatas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btn_nyomtatas.Size = New System.Drawing.Size(73, 25)
        Me.btn_nyomtatas.TabIndex = 7
        Me.btn_nyomtatas.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_nyomtatas.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(12, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(307, 30)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Az címiratok a listában  meghatározott sorrend szerint kerülnek kinyomtatásra."
        '
        'HelpProvider
        '
        Me.HelpProvider.HelpNamespace = "midabex.chm"
        '
        'CommonDialogPrint
        '
        Me.CommonDialogPrint.UseEXDialog = True
        '
        'frmTertivevenynyomtatas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(331, 110)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.pb_cimirat)
        Me.Controls.Add(Me.btn_Printersetup)
        Me.Controls.Add(Me.btn_kilep)
        Me.Controls.Add(Me.btn_nyomtatas)
        Me.HelpProvider.SetHelpKeyword(Me, "/contents/tertiveveny_nyomtatas.html")
        Me.HelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTertivevenynyomtatas"
        Me.HelpProvider.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Tértivevény nyomtatása"
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents btn_Printersetup As System.Windows.Forms.Button
    Public WithEvents btn_kilep As System.Windows.Forms.Button
    Public WithEvents btn_nyomtatas As System.Windows.Forms.Button
    Friend WithEvents pb_cimirat As System.Windows.Forms.ProgressBar
    Friend WithEvents PrintDocument As System.Drawing.Printing.PrintDocument
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents HelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents CommonDialogPrint As System.Windows.Forms.PrintDialog
End Class

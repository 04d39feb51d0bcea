<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmJegyzeknyomtat
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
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
    Public WithEvents btn_bezar As System.Windows.Forms.Button
    Public WithEvents btn_nyomtat As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmJegyzeknyomtat))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btn_bezar = New System.Windows.Forms.Button
        Me.btn_nyomtat = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'btn_bezar
        '
        Me.btn_bezar.BackColor = System.Drawing.SystemColors.Control
        Me.btn_bezar.Cursor = System.Windows.Forms.Cursors.Default
        Me.btn_bezar.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_bezar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn_bezar.Image = CType(resources.GetObject("btn_bezar.Image"), System.Drawing.Image)
        Me.btn_bezar.Location = New System.Drawing.Point(144, 48)
        Me.btn_bezar.Name = "btn_bezar"
        Me.btn_bezar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btn_bezar.Size = New System.Drawing.Size(81, 33)
        Me.btn_bezar.TabIndex = 1
        Me.btn_bezar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_bezar.UseVisualStyleBackColor = False
        '
        'btn_nyomtat
        '
        Me.btn_nyomtat.BackColor = System.Drawing.SystemColors.Control
        Me.btn_nyomtat.Cursor = System.Windows.Forms.Cursors.Default
        Me.btn_nyomtat.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_nyomtat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn_nyomtat.Image = CType(resources.GetObject("btn_nyomtat.Image"), System.Drawing.Image)
        Me.btn_nyomtat.Location = New System.Drawing.Point(8, 48)
        Me.btn_nyomtat.Name = "btn_nyomtat"
        Me.btn_nyomtat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btn_nyomtat.Size = New System.Drawing.Size(129, 33)
        Me.btn_nyomtat.TabIndex = 0
        Me.btn_nyomtat.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_nyomtat.UseVisualStyleBackColor = False
        '
        'frmJegyzeknyomtat
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(233, 95)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_bezar)
        Me.Controls.Add(Me.btn_nyomtat)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmJegyzeknyomtat"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.Text = "Feladójegyzék nyomtatás"
        Me.ResumeLayout(False)

    End Sub
End Class

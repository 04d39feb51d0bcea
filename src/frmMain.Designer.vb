<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Kereses As System.Windows.Forms.Button
    Public WithEvents btnHelp As System.Windows.Forms.Button
    Public WithEvents btnChPass As System.Windows.Forms.Button
    Public WithEvents btnSettings As System.Windows.Forms.Button
    Public WithEvents btnSecuredData As System.Windows.Forms.Button
    Public WithEvents btnBackup As System.Windows.Forms.Button
    Public WithEvents btnPartnerek As System.Windows.Forms.Button
    Public WithEvents btnFeladojegyzek As System.Windows.Forms.Button
    Public WithEvents btnExit As System.Windows.Forms.Button
    Public WithEvents picbActions As System.Windows.Forms.Panel
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents lbVersion As System.Windows.Forms.Label
    Public WithEvents Image1 As System.Windows.Forms.PictureBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.picbActions = New System.Windows.Forms.Panel()
        Me.Kereses = New System.Windows.Forms.Button()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.btnChPass = New System.Windows.Forms.Button()
        Me.btnSettings = New System.Windows.Forms.Button()
        Me.btnSecuredData = New System.Windows.Forms.Button()
        Me.btnBackup = New System.Windows.Forms.Button()
        Me.btnPartnerek = New System.Windows.Forms.Button()
        Me.btnFeladojegyzek = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbVersion = New System.Windows.Forms.Label()
        Me.Image1 = New System.Windows.Forms.PictureBox()
        Me.HelpProvider = New System.Windows.Forms.HelpProvider()
        Me.picbActions.SuspendLayout()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picbActions
        '
        Me.picbActions.BackColor = System.Drawing.Color.White
        Me.picbActions.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picbActions.Controls.Add(Me.Kereses)
        Me.picbActions.Controls.Add(Me.btnHelp)
        Me.picbActions.Controls.Add(Me.btnChPass)
        Me.picbActions.Controls.Add(Me.btnSettings)
        Me.picbActions.Controls.Add(Me.btnSecuredData)
        Me.picbActions.Controls.Add(Me.btnBackup)
        Me.picbActions.Controls.Add(Me.btnPartnerek)
        Me.picbActions.Controls.Add(Me.btnFeladojegyzek)
        Me.picbActions.Controls.Add(Me.btnExit)
        Me.picbActions.Cursor = System.Windows.Forms.Cursors.Default
        Me.picbActions.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picbActions.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picbActions.Location = New System.Drawing.Point(400, 0)
        Me.picbActions.Name = "picbActions"
        Me.picbActions.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picbActions.Size = New System.Drawing.Size(145, 345)
        Me.picbActions.TabIndex = 0
        Me.picbActions.TabStop = True
        '
        'Kereses
        '
        Me.Kereses.BackColor = System.Drawing.SystemColors.Control
        Me.Kereses.Cursor = System.Windows.Forms.Cursors.Default
        Me.Kereses.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Kereses.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Kereses.Image = CType(resources.GetObject("Kereses.Image"), System.Drawing.Image)
        Me.Kereses.Location = New System.Drawing.Point(8, 128)
        Me.Kereses.Name = "Kereses"
        Me.Kereses.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Kereses.Size = New System.Drawing.Size(129, 33)
        Me.Kereses.TabIndex = 13
        Me.Kereses.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Kereses.UseVisualStyleBackColor = False
        '
        'btnHelp
        '
        Me.btnHelp.BackColor = System.Drawing.SystemColors.Control
        Me.btnHelp.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnHelp.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHelp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnHelp.Image = CType(resources.GetObject("btnHelp.Image"), System.Drawing.Image)
        Me.btnHelp.Location = New System.Drawing.Point(8, 264)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnHelp.Size = New System.Drawing.Size(129, 25)
        Me.btnHelp.TabIndex = 9
        Me.btnHelp.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnHelp.UseVisualStyleBackColor = False
        '
        'btnChPass
        '
        Me.btnChPass.BackColor = System.Drawing.SystemColors.Control
        Me.btnChPass.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnChPass.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChPass.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnChPass.Image = CType(resources.GetObject("btnChPass.Image"), System.Drawing.Image)
        Me.btnChPass.Location = New System.Drawing.Point(8, 240)
        Me.btnChPass.Name = "btnChPass"
        Me.btnChPass.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnChPass.Size = New System.Drawing.Size(129, 24)
        Me.btnChPass.TabIndex = 8
        Me.btnChPass.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnChPass.UseVisualStyleBackColor = False
        '
        'btnSettings
        '
        Me.btnSettings.BackColor = System.Drawing.SystemColors.Control
        Me.btnSettings.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnSettings.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSettings.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSettings.Image = CType(resources.GetObject("btnSettings.Image"), System.Drawing.Image)
        Me.btnSettings.Location = New System.Drawing.Point(8, 216)
        Me.btnSettings.Name = "btnSettings"
        Me.btnSettings.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnSettings.Size = New System.Drawing.Size(129, 24)
        Me.btnSettings.TabIndex = 7
        Me.btnSettings.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSettings.UseVisualStyleBackColor = False
        '
        'btnSecuredData
        '
        Me.btnSecuredData.BackColor = System.Drawing.SystemColors.Control
        Me.btnSecuredData.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnSecuredData.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSecuredData.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSecuredData.Image = CType(resources.GetObject("btnSecuredData.Image"), System.Drawing.Image)
        Me.btnSecuredData.Location = New System.Drawing.Point(8, 192)
        Me.btnSecuredData.Name = "btnSecuredData"
        Me.btnSecuredData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnSecuredData.Size = New System.Drawing.Size(129, 24)
        Me.btnSecuredData.TabIndex = 6
        Me.btnSecuredData.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSecuredData.UseVisualStyleBackColor = False
        '
        'btnBackup
        '
        Me.btnBackup.BackColor = System.Drawing.SystemColors.Control
        Me.btnBackup.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnBackup.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBackup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnBackup.Image = CType(resources.GetObject("btnBackup.Image"), System.Drawing.Image)
        Me.btnBackup.Location = New System.Drawing.Point(8, 88)
        Me.btnBackup.Name = "btnBackup"
        Me.btnBackup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnBackup.Size = New System.Drawing.Size(129, 33)
        Me.btnBackup.TabIndex = 5
        Me.btnBackup.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnBackup.UseVisualStyleBackColor = False
        '
        'btnPartnerek
        '
        Me.btnPartnerek.BackColor = System.Drawing.SystemColors.Control
        Me.btnPartnerek.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnPartnerek.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPartnerek.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnPartnerek.Image = CType(resources.GetObject("btnPartnerek.Image"), System.Drawing.Image)
        Me.btnPartnerek.Location = New System.Drawing.Point(8, 48)
        Me.btnPartnerek.Name = "btnPartnerek"
        Me.btnPartnerek.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnPartnerek.Size = New System.Drawing.Size(129, 33)
        Me.btnPartnerek.TabIndex = 4
        Me.btnPartnerek.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnPartnerek.UseVisualStyleBackColor = False
        '
        'btnFeladojegyzek
        '
        Me.btnFeladojegyzek.BackColor = System.Drawing.SystemColors.Control
        Me.btnFeladojegyzek.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnFeladojegyzek.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFeladojegyzek.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnFeladojegyzek.Image = CType(resources.GetObject("btnFeladojegyzek.Image"), System.Drawing.Image)
        Me.btnFeladojegyzek.Location = New System.Drawing.Point(8, 8)
        Me.btnFeladojegyzek.Name = "btnFeladojegyzek"
        Me.btnFeladojegyzek.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnFeladojegyzek.Size = New System.Drawing.Size(129, 33)
        Me.btnFeladojegyzek.TabIndex = 3
        Me.btnFeladojegyzek.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnFeladojegyzek.UseVisualStyleBackColor = False
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.SystemColors.Control
        Me.btnExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.Location = New System.Drawing.Point(8, 312)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnExit.Size = New System.Drawing.Size(129, 24)
        Me.btnExit.TabIndex = 1
        Me.btnExit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(8, 304)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(105, 17)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Verzió:"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(136, 320)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(241, 17)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "mail-service.example/euvprogram"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(136, 304)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(241, 17)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Információ és frissítés az alábbi címen érhető el:"
        '
        'lbVersion
        '
        Me.lbVersion.BackColor = System.Drawing.Color.Transparent
        Me.lbVersion.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbVersion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbVersion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbVersion.Location = New System.Drawing.Point(8, 320)
        Me.lbVersion.Name = "lbVersion"
        Me.lbVersion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbVersion.Size = New System.Drawing.Size(113, 17)
        Me.lbVersion.TabIndex = 2
        Me.lbVersion.Text = "version info"
        '
        'Image1
        '
        Me.Image1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
        Me.Image1.Location = New System.Drawing.Point(0, 0)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(401, 345)
        Me.Image1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Image1.TabIndex = 13
        Me.Image1.TabStop = False
        '
        'HelpProvider
        '
        Me.HelpProvider.HelpNamespace = "midabex.chm"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.btnExit
        Me.ClientSize = New System.Drawing.Size(546, 346)
        Me.Controls.Add(Me.picbActions)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbVersion)
        Me.Controls.Add(Me.Image1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpProvider.SetHelpKeyword(Me, "")
        Me.HelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.HelpProvider.SetHelpString(Me, "")
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MIDABEX Címiratkitöltő és e-Feladójegyzék készítő"
        Me.picbActions.ResumeLayout(False)
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents HelpProvider As System.Windows.Forms.HelpProvider
End Class

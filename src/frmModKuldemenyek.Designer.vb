<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmModKuldemenyek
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
    Public WithEvents btnOK As System.Windows.Forms.Button
    Public WithEvents btnCancel As System.Windows.Forms.Button
    Public WithEvents cbK_EFC As System.Windows.Forms.CheckBox
    Public WithEvents cbK_UV As System.Windows.Forms.CheckBox
    Public WithEvents cbK_ENY As System.Windows.Forms.CheckBox
    Public WithEvents cbK_MSZ As System.Windows.Forms.CheckBox
    Public WithEvents cbK_DU As System.Windows.Forms.CheckBox
    Public WithEvents cbK_UK As System.Windows.Forms.CheckBox
    Public WithEvents cbK_BER As System.Windows.Forms.CheckBox
    Public WithEvents cbK_TER As System.Windows.Forms.CheckBox
    Public WithEvents cbK_TOR As System.Windows.Forms.CheckBox
    Public WithEvents cbK_TEV As System.Windows.Forms.CheckBox
    Public WithEvents cbK_SKZ As System.Windows.Forms.CheckBox
    Public WithEvents cbK_AA As System.Windows.Forms.CheckBox
    Public WithEvents cbTomeg As System.Windows.Forms.CheckBox
    Public WithEvents cbTobbKuld As System.Windows.Forms.CheckBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmModKuldemenyek))
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.cbK_EFC = New System.Windows.Forms.CheckBox
        Me.cbK_UV = New System.Windows.Forms.CheckBox
        Me.cbK_ENY = New System.Windows.Forms.CheckBox
        Me.cbK_MSZ = New System.Windows.Forms.CheckBox
        Me.cbK_DU = New System.Windows.Forms.CheckBox
        Me.cbK_UK = New System.Windows.Forms.CheckBox
        Me.cbK_BER = New System.Windows.Forms.CheckBox
        Me.cbK_TER = New System.Windows.Forms.CheckBox
        Me.cbK_TOR = New System.Windows.Forms.CheckBox
        Me.cbK_TEV = New System.Windows.Forms.CheckBox
        Me.cbK_SKZ = New System.Windows.Forms.CheckBox
        Me.cbK_AA = New System.Windows.Forms.CheckBox
        Me.cbTomeg = New System.Windows.Forms.CheckBox
        Me.cbTobbKuld = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        Me.ToolTip1.Active = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Text = "MIDABEX - Csoportos küldemény módosítás"
        Me.ClientSize = New System.Drawing.Size(336, 439)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.ControlBox = False
        Me.Icon = CType(resources.GetObject("frmModKuldemenyek.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Enabled = True
        Me.KeyPreview = False
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpButton = False
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.Name = "frmModKuldemenyek"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AcceptButton = Me.btnOK
        Me.btnOK.Size = New System.Drawing.Size(81, 33)
        Me.btnOK.Location = New System.Drawing.Point(160, 400)
        Me.btnOK.Image = CType(resources.GetObject("btnOK.Image"), System.Drawing.Image)
        Me.btnOK.TabIndex = 16
        Me.btnOK.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.BackColor = System.Drawing.SystemColors.Control
        Me.btnOK.CausesValidation = True
        Me.btnOK.Enabled = True
        Me.btnOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnOK.TabStop = True
        Me.btnOK.Name = "btnOK"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CancelButton = Me.btnCancel
        Me.btnCancel.Size = New System.Drawing.Size(81, 33)
        Me.btnCancel.Location = New System.Drawing.Point(248, 400)
        Me.btnCancel.Image = CType(resources.GetObject("btnCancel.Image"), System.Drawing.Image)
        Me.btnCancel.TabIndex = 15
        Me.btnCancel.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel.CausesValidation = True
        Me.btnCancel.Enabled = True
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCancel.TabStop = True
        Me.btnCancel.Name = "btnCancel"
        Me.cbK_EFC.Text = "E-előrejelzés"
        Me.cbK_EFC.Enabled = False
        Me.cbK_EFC.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.cbK_EFC.Size = New System.Drawing.Size(321, 17)
        Me.cbK_EFC.Location = New System.Drawing.Point(8, 368)
        Me.cbK_EFC.TabIndex = 14
        Me.cbK_EFC.Tag = "K_EFC_ADAT"
        Me.cbK_EFC.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbK_EFC.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cbK_EFC.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cbK_EFC.BackColor = System.Drawing.SystemColors.Control
        Me.cbK_EFC.CausesValidation = True
        Me.cbK_EFC.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbK_EFC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbK_EFC.Appearance = System.Windows.Forms.Appearance.Normal
        Me.cbK_EFC.TabStop = True
        Me.cbK_EFC.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.cbK_EFC.Visible = True
        Me.cbK_EFC.Name = "cbK_EFC"
        Me.cbK_UV.Text = "Utánvétel"
        Me.cbK_UV.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.cbK_UV.Size = New System.Drawing.Size(321, 17)
        Me.cbK_UV.Location = New System.Drawing.Point(8, 344)
        Me.cbK_UV.TabIndex = 13
        Me.cbK_UV.Tag = "K_UV_OSSZEG"
        Me.cbK_UV.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbK_UV.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cbK_UV.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cbK_UV.BackColor = System.Drawing.SystemColors.Control
        Me.cbK_UV.CausesValidation = True
        Me.cbK_UV.Enabled = True
        Me.cbK_UV.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbK_UV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbK_UV.Appearance = System.Windows.Forms.Appearance.Normal
        Me.cbK_UV.TabStop = True
        Me.cbK_UV.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.cbK_UV.Visible = True
        Me.cbK_UV.Name = "cbK_UV"
        Me.cbK_ENY.Text = "Érték"
        Me.cbK_ENY.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.cbK_ENY.Size = New System.Drawing.Size(321, 17)
        Me.cbK_ENY.Location = New System.Drawing.Point(8, 320)
        Me.cbK_ENY.TabIndex = 12
        Me.cbK_ENY.Tag = "K_ENY_OSSZEG"
        Me.cbK_ENY.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbK_ENY.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cbK_ENY.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cbK_ENY.BackColor = System.Drawing.SystemColors.Control
        Me.cbK_ENY.CausesValidation = True
        Me.cbK_ENY.Enabled = True
        Me.cbK_ENY.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbK_ENY.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbK_ENY.Appearance = System.Windows.Forms.Appearance.Normal
        Me.cbK_ENY.TabStop = True
        Me.cbK_ENY.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.cbK_ENY.Visible = True
        Me.cbK_ENY.Name = "cbK_ENY"
        Me.cbK_MSZ.Text = "Szombati kézbesítés"
        Me.cbK_MSZ.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.cbK_MSZ.Size = New System.Drawing.Size(321, 17)
        Me.cbK_MSZ.Location = New System.Drawing.Point(8, 296)
        Me.cbK_MSZ.TabIndex = 11
        Me.cbK_MSZ.Tag = "K_MSZ"
        Me.cbK_MSZ.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbK_MSZ.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cbK_MSZ.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cbK_MSZ.BackColor = System.Drawing.SystemColors.Control
        Me.cbK_MSZ.CausesValidation = True
        Me.cbK_MSZ.Enabled = True
        Me.cbK_MSZ.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbK_MSZ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbK_MSZ.Appearance = System.Windows.Forms.Appearance.Normal
        Me.cbK_MSZ.TabStop = True
        Me.cbK_MSZ.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.cbK_MSZ.Visible = True
        Me.cbK_MSZ.Name = "cbK_MSZ"
        Me.cbK_DU.Text = "Délutáni kézbesítés"
        Me.cbK_DU.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.cbK_DU.Size = New System.Drawing.Size(321, 17)
        Me.cbK_DU.Location = New System.Drawing.Point(8, 272)
        Me.cbK_DU.TabIndex = 10
        Me.cbK_DU.Tag = "K_DU"
        Me.cbK_DU.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbK_DU.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cbK_DU.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cbK_DU.BackColor = System.Drawing.SystemColors.Control
        Me.cbK_DU.CausesValidation = True
        Me.cbK_DU.Enabled = True
        Me.cbK_DU.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbK_DU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbK_DU.Appearance = System.Windows.Forms.Appearance.Normal
        Me.cbK_DU.TabStop = True
        Me.cbK_DU.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.cbK_DU.Visible = True
        Me.cbK_DU.Name = "cbK_DU"
        Me.cbK_UK.Text = "Utánküldés"
        Me.cbK_UK.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.cbK_UK.Size = New System.Drawing.Size(321, 17)
        Me.cbK_UK.Location = New System.Drawing.Point(8, 248)
        Me.cbK_UK.TabIndex = 9
        Me.cbK_UK.Tag = "K_UK"
        Me.cbK_UK.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbK_UK.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cbK_UK.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cbK_UK.BackColor = System.Drawing.SystemColors.Control
        Me.cbK_UK.CausesValidation = True
        Me.cbK_UK.Enabled = True
        Me.cbK_UK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbK_UK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbK_UK.Appearance = System.Windows.Forms.Appearance.Normal
        Me.cbK_UK.TabStop = True
        Me.cbK_UK.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.cbK_UK.Visible = True
        Me.cbK_UK.Name = "cbK_UK"
        Me.cbK_BER.Text = "Címzett fizet (porto)"
        Me.cbK_BER.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.cbK_BER.Size = New System.Drawing.Size(321, 17)
        Me.cbK_BER.Location = New System.Drawing.Point(8, 224)
        Me.cbK_BER.TabIndex = 8
        Me.cbK_BER.Tag = "K_BER"
        Me.cbK_BER.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbK_BER.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cbK_BER.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cbK_BER.BackColor = System.Drawing.SystemColors.Control
        Me.cbK_BER.CausesValidation = True
        Me.cbK_BER.Enabled = True
        Me.cbK_BER.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbK_BER.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbK_BER.Appearance = System.Windows.Forms.Appearance.Normal
        Me.cbK_BER.TabStop = True
        Me.cbK_BER.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.cbK_BER.Visible = True
        Me.cbK_BER.Name = "cbK_BER"
        Me.cbK_TER.Text = "Terjedelmes"
        Me.cbK_TER.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.cbK_TER.Size = New System.Drawing.Size(321, 17)
        Me.cbK_TER.Location = New System.Drawing.Point(8, 200)
        Me.cbK_TER.TabIndex = 7
        Me.cbK_TER.Tag = "K_TER"
        Me.cbK_TER.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbK_TER.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cbK_TER.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cbK_TER.BackColor = System.Drawing.SystemColors.Control
        Me.cbK_TER.CausesValidation = True
        Me.cbK_TER.Enabled = True
        Me.cbK_TER.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbK_TER.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbK_TER.Appearance = System.Windows.Forms.Appearance.Normal
        Me.cbK_TER.TabStop = True
        Me.cbK_TER.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.cbK_TER.Visible = True
        Me.cbK_TER.Name = "cbK_TER"
        Me.cbK_TOR.Text = "Törékeny"
        Me.cbK_TOR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.cbK_TOR.Size = New System.Drawing.Size(321, 17)
        Me.cbK_TOR.Location = New System.Drawing.Point(8, 176)
        Me.cbK_TOR.TabIndex = 6
        Me.cbK_TOR.Tag = "K_TOR"
        Me.cbK_TOR.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbK_TOR.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cbK_TOR.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cbK_TOR.BackColor = System.Drawing.SystemColors.Control
        Me.cbK_TOR.CausesValidation = True
        Me.cbK_TOR.Enabled = True
        Me.cbK_TOR.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbK_TOR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbK_TOR.Appearance = System.Windows.Forms.Appearance.Normal
        Me.cbK_TOR.TabStop = True
        Me.cbK_TOR.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.cbK_TOR.Visible = True
        Me.cbK_TOR.Name = "cbK_TOR"
        Me.cbK_TEV.Text = "Tértivevény"
        Me.cbK_TEV.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.cbK_TEV.Size = New System.Drawing.Size(321, 17)
        Me.cbK_TEV.Location = New System.Drawing.Point(8, 152)
        Me.cbK_TEV.TabIndex = 5
        Me.cbK_TEV.Tag = "K_TEV"
        Me.cbK_TEV.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbK_TEV.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cbK_TEV.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cbK_TEV.BackColor = System.Drawing.SystemColors.Control
        Me.cbK_TEV.CausesValidation = True
        Me.cbK_TEV.Enabled = True
        Me.cbK_TEV.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbK_TEV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbK_TEV.Appearance = System.Windows.Forms.Appearance.Normal
        Me.cbK_TEV.TabStop = True
        Me.cbK_TEV.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.cbK_TEV.Visible = True
        Me.cbK_TEV.Name = "cbK_TEV"
        Me.cbK_SKZ.Text = "Címzett kezébe"
        Me.cbK_SKZ.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.cbK_SKZ.Size = New System.Drawing.Size(321, 17)
        Me.cbK_SKZ.Location = New System.Drawing.Point(8, 128)
        Me.cbK_SKZ.TabIndex = 4
        Me.cbK_SKZ.Tag = "K_SKZ"
        Me.cbK_SKZ.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbK_SKZ.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cbK_SKZ.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cbK_SKZ.BackColor = System.Drawing.SystemColors.Control
        Me.cbK_SKZ.CausesValidation = True
        Me.cbK_SKZ.Enabled = True
        Me.cbK_SKZ.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbK_SKZ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbK_SKZ.Appearance = System.Windows.Forms.Appearance.Normal
        Me.cbK_SKZ.TabStop = True
        Me.cbK_SKZ.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.cbK_SKZ.Visible = True
        Me.cbK_SKZ.Name = "cbK_SKZ"
        Me.cbK_AA.Text = "Alkalmi átvevő"
        Me.cbK_AA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.cbK_AA.Size = New System.Drawing.Size(321, 17)
        Me.cbK_AA.Location = New System.Drawing.Point(8, 104)
        Me.cbK_AA.TabIndex = 3
        Me.cbK_AA.Tag = "K_AA"
        Me.cbK_AA.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbK_AA.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cbK_AA.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cbK_AA.BackColor = System.Drawing.SystemColors.Control
        Me.cbK_AA.CausesValidation = True
        Me.cbK_AA.Enabled = True
        Me.cbK_AA.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbK_AA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbK_AA.Appearance = System.Windows.Forms.Appearance.Normal
        Me.cbK_AA.TabStop = True
        Me.cbK_AA.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.cbK_AA.Visible = True
        Me.cbK_AA.Name = "cbK_AA"
        Me.cbTomeg.Text = "Tömeg"
        Me.cbTomeg.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.cbTomeg.Size = New System.Drawing.Size(321, 17)
        Me.cbTomeg.Location = New System.Drawing.Point(8, 80)
        Me.cbTomeg.TabIndex = 2
        Me.cbTomeg.Tag = "suly"
        Me.cbTomeg.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbTomeg.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cbTomeg.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cbTomeg.BackColor = System.Drawing.SystemColors.Control
        Me.cbTomeg.CausesValidation = True
        Me.cbTomeg.Enabled = True
        Me.cbTomeg.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbTomeg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbTomeg.Appearance = System.Windows.Forms.Appearance.Normal
        Me.cbTomeg.TabStop = True
        Me.cbTomeg.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.cbTomeg.Visible = True
        Me.cbTomeg.Name = "cbTomeg"
        Me.cbTobbKuld.Text = "Díjszámítás módja (egy/több csomag/cím)"
        Me.cbTobbKuld.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.cbTobbKuld.Size = New System.Drawing.Size(321, 17)
        Me.cbTobbKuld.Location = New System.Drawing.Point(8, 56)
        Me.cbTobbKuld.TabIndex = 1
        Me.cbTobbKuld.Tag = "tobbkuld"
        Me.cbTobbKuld.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbTobbKuld.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cbTobbKuld.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cbTobbKuld.BackColor = System.Drawing.SystemColors.Control
        Me.cbTobbKuld.CausesValidation = True
        Me.cbTobbKuld.Enabled = True
        Me.cbTobbKuld.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbTobbKuld.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbTobbKuld.Appearance = System.Windows.Forms.Appearance.Normal
        Me.cbTobbKuld.TabStop = True
        Me.cbTobbKuld.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.cbTobbKuld.Visible = True
        Me.cbTobbKuld.Name = "cbTobbKuld"
        Me.Label1.Text = "Az alábbi listában jelölje be azokat a tulajdonságokat, amelyek változtatásait a k" & _
            "ijelölt tételeken érvényesíteni kívánja!"
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Label1.Size = New System.Drawing.Size(321, 41)
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.TabIndex = 0
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Enabled = True
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.UseMnemonic = True
        Me.Label1.Visible = True
        Me.Label1.AutoSize = False
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label1.Name = "Label1"
        Me.Controls.Add(btnOK)
        Me.Controls.Add(btnCancel)
        Me.Controls.Add(cbK_EFC)
        Me.Controls.Add(cbK_UV)
        Me.Controls.Add(cbK_ENY)
        Me.Controls.Add(cbK_MSZ)
        Me.Controls.Add(cbK_DU)
        Me.Controls.Add(cbK_UK)
        Me.Controls.Add(cbK_BER)
        Me.Controls.Add(cbK_TER)
        Me.Controls.Add(cbK_TOR)
        Me.Controls.Add(cbK_TEV)
        Me.Controls.Add(cbK_SKZ)
        Me.Controls.Add(cbK_AA)
        Me.Controls.Add(cbTomeg)
        Me.Controls.Add(cbTobbKuld)
        Me.Controls.Add(Label1)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
#End Region 
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNewJegyzek
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents txtFeladojegyzekNev As System.Windows.Forms.TextBox
    Public WithEvents cmbSzamlaszam As System.Windows.Forms.ComboBox
    Public WithEvents cmbFelado As System.Windows.Forms.ComboBox
    Public WithEvents btnCancel As System.Windows.Forms.Button
    Public WithEvents btnOK As System.Windows.Forms.Button
    Public WithEvents cmbMegallapodas As System.Windows.Forms.ComboBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNewJegyzek))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtFeladojegyzekNev = New System.Windows.Forms.TextBox
        Me.cmbSzamlaszam = New System.Windows.Forms.ComboBox
        Me.cmbFelado = New System.Windows.Forms.ComboBox
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.cmbMegallapodas = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.dtpFeladasDatuma = New System.Windows.Forms.DateTimePicker
        Me.HelpProvider = New System.Windows.Forms.HelpProvider
        Me.SuspendLayout()
        '
        'txtFeladojegyzekNev
        '
        Me.txtFeladojegyzekNev.AcceptsReturn = True
        Me.txtFeladojegyzekNev.BackColor = System.Drawing.SystemColors.Window
        Me.txtFeladojegyzekNev.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFeladojegyzekNev.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFeladojegyzekNev.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFeladojegyzekNev.Location = New System.Drawing.Point(8, 144)
        Me.txtFeladojegyzekNev.MaxLength = 50
        Me.txtFeladojegyzekNev.Name = "txtFeladojegyzekNev"
        Me.txtFeladojegyzekNev.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFeladojegyzekNev.Size = New System.Drawing.Size(289, 20)
        Me.txtFeladojegyzekNev.TabIndex = 8
        '
        'cmbSzamlaszam
        '
        Me.cmbSzamlaszam.BackColor = System.Drawing.SystemColors.Window
        Me.cmbSzamlaszam.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbSzamlaszam.DisplayMember = "szamlaszam"
        Me.cmbSzamlaszam.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSzamlaszam.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSzamlaszam.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbSzamlaszam.Location = New System.Drawing.Point(8, 104)
        Me.cmbSzamlaszam.Name = "cmbSzamlaszam"
        Me.cmbSzamlaszam.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbSzamlaszam.Size = New System.Drawing.Size(289, 22)
        Me.cmbSzamlaszam.TabIndex = 6
        Me.cmbSzamlaszam.ValueMember = "id"
        '
        'cmbFelado
        '
        Me.cmbFelado.BackColor = System.Drawing.SystemColors.Window
        Me.cmbFelado.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbFelado.DisplayMember = "value"
        Me.cmbFelado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFelado.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFelado.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbFelado.Location = New System.Drawing.Point(8, 64)
        Me.cmbFelado.Name = "cmbFelado"
        Me.cmbFelado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbFelado.Size = New System.Drawing.Size(289, 22)
        Me.cmbFelado.TabIndex = 4
        Me.cmbFelado.ValueMember = "key"
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancel.Image = CType(resources.GetObject("btnCancel.Image"), System.Drawing.Image)
        Me.btnCancel.Location = New System.Drawing.Point(160, 216)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCancel.Size = New System.Drawing.Size(81, 33)
        Me.btnCancel.TabIndex = 3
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
        Me.btnOK.Location = New System.Drawing.Point(64, 216)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnOK.Size = New System.Drawing.Size(81, 33)
        Me.btnOK.TabIndex = 2
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnOK.UseVisualStyleBackColor = False
        '
        'cmbMegallapodas
        '
        Me.cmbMegallapodas.BackColor = System.Drawing.SystemColors.Window
        Me.cmbMegallapodas.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbMegallapodas.DisplayMember = "value"
        Me.cmbMegallapodas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMegallapodas.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMegallapodas.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbMegallapodas.Location = New System.Drawing.Point(8, 24)
        Me.cmbMegallapodas.Name = "cmbMegallapodas"
        Me.cmbMegallapodas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbMegallapodas.Size = New System.Drawing.Size(289, 22)
        Me.cmbMegallapodas.TabIndex = 0
        Me.cmbMegallapodas.ValueMember = "key"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(8, 168)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(273, 17)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Feladás dátuma"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(8, 128)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(273, 17)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Feladójegyzék név"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(8, 88)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(97, 17)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Számlaszám"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(8, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(121, 17)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Feladó"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(193, 17)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Megállapodás"
        '
        'dtpFeladasDatuma
        '
        Me.dtpFeladasDatuma.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFeladasDatuma.Location = New System.Drawing.Point(8, 188)
        Me.dtpFeladasDatuma.Name = "dtpFeladasDatuma"
        Me.dtpFeladasDatuma.Size = New System.Drawing.Size(289, 20)
        Me.dtpFeladasDatuma.TabIndex = 12
        '
        'HelpProvider
        '
        Me.HelpProvider.HelpNamespace = "midabex.chm"
        '
        'frmNewJegyzek
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(304, 261)
        Me.ControlBox = False
        Me.Controls.Add(Me.dtpFeladasDatuma)
        Me.Controls.Add(Me.txtFeladojegyzekNev)
        Me.Controls.Add(Me.cmbSzamlaszam)
        Me.Controls.Add(Me.cmbFelado)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.cmbMegallapodas)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpProvider.SetHelpKeyword(Me, "/contents/fj_new.html")
        Me.HelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNewJegyzek"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Új feladójegyzék nyitása"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dtpFeladasDatuma As System.Windows.Forms.DateTimePicker
    Friend WithEvents HelpProvider As System.Windows.Forms.HelpProvider
End Class

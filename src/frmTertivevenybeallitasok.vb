''' <summary>
''' Edits three print settings: a landscape flag and an X and a Y offset in millimetres. Load fills
''' the controls from the configuration and shows an empty offset as "0". Saving checks that both
''' offsets parse as numbers before it writes any setting, then stores the texts as typed.
''' </summary>
Friend Class frmTertivevenybeallitasok
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the orientation and the two offsets, and closes only when both offsets parse.
    ''' </summary>
    Private Sub btn_mentes_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles btn_mentes.Click
        Dim n As Single = 0
        ' The parsed value is not used; a failed check returns before any setting is written, so
        ' the form stays open.
        If Not Single.TryParse(tb_pozx.Text, n) Then
            MessageBox.Show("X(mm) mező értéke csak szám lehet!", "Hiba...", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If Not Single.TryParse(tb_pozy.Text, n) Then
            MessageBox.Show("Y(mm) mező értéke csak szám lehet!", "Hiba...", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        AppManager.SetConfigData("TertiLandscape", If(rb_fekvo.Checked, "YES", "NO"), False)
        AppManager.SetConfigData("TertiPozX", tb_pozx.Text, False)
        AppManager.SetConfigData("TertiPozY", tb_pozy.Text, False)
        Me.Close()
    End Sub

    Private Sub frmTertivevenybeallitasok_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
        ' Any stored value other than "YES" selects the upright option.
        rb_fekvo.Checked = AppManager.GetConfigData("TertiLandscape", False).Equals("YES")
        rb_allo.Checked = Not rb_fekvo.Checked
        tb_pozx.Text = AppManager.GetConfigData("TertiPozX", False)
        tb_pozy.Text = AppManager.GetConfigData("TertiPozY", False)
        If tb_pozx.Text = "" Then tb_pozx.Text = "0"
        If tb_pozy.Text = "" Then tb_pozy.Text = "0"
    End Sub
End Class

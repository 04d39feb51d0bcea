''' <summary>
''' Compares the typed password with the stored "PASSWORD" configuration value and closes the dialog
''' with OK on a match or Retry otherwise, leaving the caller to decide whether to ask again.
''' </summary>
Public Class frmNeedPassword
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Dim passVal As String = AppManager.GetConfigData("PASSWORD", False)
        ' The comparison is ordinal and case-sensitive, so "Secret" and "secret" differ, and a
        ' Nothing config value never matches.
        If txbPassword.Text.Equals(passVal) Then
            Me.DialogResult = DialogResult.OK
        Else
            Me.DialogResult = DialogResult.Retry
        End If
        Me.Close()
    End Sub

    Private Sub frmNeedPassword_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class

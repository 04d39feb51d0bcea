Partial Friend Class frmSettingsEMail
	Inherits System.Windows.Forms.Form
    Dim ModalResult As System.Windows.Forms.DialogResult

    ''' <summary>
    ''' Opens the form modally and returns the DialogResult that the OK or Cancel handler sets
    ''' before closing.
    ''' </summary>
    Function MyShow(ByRef iParent As System.Windows.Forms.Form) As System.Windows.Forms.DialogResult
        Return ShowDialog()
    End Function

    Private Sub btnCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnOK.Click
        ' The trimmed text is both tested and saved.
        txtServer.Text = Trim(txtServer.Text)

        If (AppManager.IsValid(txtServer.Text, "^([A-Za-z0-9]+)(([\.\-]?[a-zA-Z0-9]+)*)\.([A-Za-z]{2,})$") Or AppManager.IsValid(txtServer.Text, "^([1-9]|[1-9][0-9]|1[0-9][0-9]|2[0-4][0-9]|25[0-5])\.(([0-9]|[1-9][0-9]|1[0-9][0-9]|2[0-4][0-9]|25[0-5])\.){2}([0-9]|[1-9][0-9]|1[0-9][0-9]|2[0-4][0-9]|25[0-5])$")) Then
            AppManager.SetConfigData("SMTP_SERVER", txtServer.Text, True)
            If cbAuth.Checked Then
                AppManager.SetConfigData("SMTP_AUTH", "YES", True)
            Else
                AppManager.SetConfigData("SMTP_AUTH", "NO", True)
            End If
            ' User and password are saved even when login is off.
            AppManager.SetConfigData("SMTP_USER", editUser.Text, True)
            AppManager.SetConfigData("SMTP_PASS", editPass.Text, True)
            ' IIf returns an Object, so CStr turns it into the "YES" or "NO" text that the Load
            ' handler compares against.
            AppManager.SetConfigData("SMTP_SSL", CStr(IIf(cbSsl.Checked, "YES", "NO")), True)

            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()

        Else
            MsgBox("Hibás Szerver cím!", MsgBoxStyle.Exclamation, "E-mail küldés beállítása")
            ' Nothing is saved, and the dialog stays open.
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Reads back the same keys that btnOK_Click writes. Only the exact text "YES" turns a box on,
    ''' so a missing or different value leaves it off.
    ''' </summary>
    Private Sub frmSettingsEMail_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        txtServer.Text = AppManager.GetConfigData("SMTP_SERVER", False)
        If AppManager.GetConfigData("SMTP_AUTH", False) = "YES" Then
            cbAuth.Checked = True
        Else
            cbAuth.Checked = False
        End If
        ' Setting Checked to its current value raises no event, so this call makes sure the field
        ' states always match.
        cbAuth_CheckStateChanged(cbAuth, New System.EventArgs())

        editUser.Text = AppManager.GetConfigData("SMTP_USER", False)
        editPass.Text = AppManager.GetConfigData("SMTP_PASS", False)
        cbSsl.Checked = AppManager.GetConfigData("SMTP_SSL", False) = "YES"

    End Sub

    ''' <summary>
    ''' The user, password and SSL fields can be edited only while login is checked.
    ''' </summary>
    Private Sub cbAuth_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbAuth.CheckStateChanged
        cbSsl.Enabled = cbAuth.Checked
        editUser.Enabled = cbAuth.Checked
        editPass.Enabled = cbAuth.Checked
    End Sub


End Class

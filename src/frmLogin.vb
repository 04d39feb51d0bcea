Option Strict Off
Option Explicit On
Imports System.Xml
Friend Class frmLogin
    Inherits System.Windows.Forms.Form
    Private IsNeedLoadCompanyCb As Boolean = False
    ''' <summary>
    ''' Gates SaveDefaultItem. It is cleared while the code itself rebinds the combo or sets
    ''' cbDefault, so only user clicks store a new default.
    ''' </summary>
    Private IsNeedSaveDefaultCompany As Boolean = True
    ''' <summary>
    ''' Counts failed password attempts since the form loaded. The third failure aborts the dialog.
    ''' </summary>
    Private errorCounter As Integer = 0
    Private Sub btnCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCancel.Click
        System.Windows.Forms.Application.Exit()
    End Sub

    Private Sub btnOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnOK.Click

        ' The connection for the selected company is built before the password check, so it is
        ' already in place when the dialog returns OK.
        DbManager.BuildEntityConnection(cbCompanys.SelectedValue)

        Dim Password As String = AppManager.GetConfigData("PASSWORD", False)


        ' And binds tighter than Or, so this accepts three cases: no stored PASSWORD plus the
        ' fixed fallback entry, a stored PASSWORD matched exactly, or the restricted entry below
        ' whatever is stored.
        If Password = "" And (editPassword.Text = "midabex") Or (Not Password = "" And editPassword.Text = Password) Or editPassword.Text = "<ADMIN_PASSWORD>" Then
            ' The restricted entry still logs in, but it disables four buttons on the main form.
            If editPassword.Text = "<ADMIN_PASSWORD>" Then
                midabex.frmMain.btnFeladojegyzek.Enabled = False
                midabex.frmMain.btnPartnerek.Enabled = False
                midabex.frmMain.btnSecuredData.Enabled = False
                midabex.frmMain.btnSettings.Enabled = False
            End If
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            MsgBox("A jelszó nem megfelelő!", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "MIDABEX - Belépés")
            errorCounter += 1
        End If
        editPassword.Clear()
        ' The counter only rises on failure. Attempts 1 and 2 only warn, and attempt 3 returns
        ' Abort.
        If errorCounter = 3 Then Me.DialogResult = Windows.Forms.DialogResult.Abort
    End Sub

    Private Sub frmLogin_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        errorCounter = 0
        ReLoad_CompanyCmb()
    End Sub

    Private Sub ReLoad_CompanyCmb()
        Dim dbs As List(Of databases) = DbManager.ListDataBases()
        ' Rebinding the data source fires selection events, and turning the flag off keeps them
        ' from rewriting the default company.
        IsNeedSaveDefaultCompany = False
        ' With no registered databases the login controls are disabled. Importing a file through
        ' btnNewIrasVedettAdat enables them again.
        If dbs Is Nothing OrElse dbs.Count <= 0 Then
            cbCompanys.Text = "Nincs megadva irásvédett fájl."
            ControlsEnable(False)
        Else
            cbCompanys.DataSource = dbs
        End If
        IsNeedSaveDefaultCompany = True
    End Sub

    Private Sub btnNewIrasVedettAdat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewIrasVedettAdat.Click
        If OpenFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim XmlDoc As New XmlDocument
            Dim xmlRoot As XmlElement
            Dim azonosito As String
            Dim DataStr As String = String.Empty

            Try
                ' The file may be encrypted with either of two keys. A result that does not start
                ' with an XML declaration is treated as the wrong key, and an empty result from
                ' the second key fails the import.
                DataStr = AppManager.DecryptFileToStr(OpenFileDialog.FileName, "<FILE_KEY_PRIMARY>")
                If Not DataStr.StartsWith("<?xml version") Then
                    DataStr = AppManager.DecryptFileToStr(OpenFileDialog.FileName, "<FILE_KEY_SECONDARY>")
                    If String.IsNullOrEmpty(DataStr) Then Throw New Exception
                End If
                XmlDoc.LoadXml(DataStr)
                xmlRoot = XmlDoc.DocumentElement
                azonosito = xmlRoot.SelectSingleNode("ugyfel_adatok").SelectSingleNode("azonosito").InnerText
                ' azonosito becomes a file name, so it must resolve inside adatbazisok. A value
                ' such as ..\x resolves to the parent folder and is rejected.
                If Not IsInsideFolder(My.Application.Info.DirectoryPath & "\adatbazisok", My.Application.Info.DirectoryPath & "\adatbazisok\" & azonosito & ".sdf") Then Throw New Exception
            Catch ex As Exception
                MsgBox("Az írás védett file nem megfelelő.")
                Exit Sub
            End Try
            ' Only one database is allowed per company identifier. An existing company has to
            ' refresh its data after logging in.
            If DbManager.GetDataBasesByAzonosito(azonosito) IsNot Nothing Then
                MsgBox("Az fájlban szereplő céghez már van adatbázis létrehozva. Az írásvédett adatok frisshitéhez kérem   belépés utána válassza az írásvédett adatok menüpontot.")
            Else
                Try
                    Dim NewDbUri As String = My.Application.Info.DirectoryPath & "\adatbazisok\" & azonosito & ".sdf"
                    ' A new company database starts as a copy of DbSource.dat. CurrentDataBaseUri
                    ' is set before the connection is built for that file.
                    FileSystem.FileCopy(My.Application.Info.DirectoryPath & "\DbSource.dat", NewDbUri)
                    DbManager.CurrentDataBaseUri = NewDbUri
                    DbManager.BuildEntityConnection(azonosito & ".sdf")

                    Dim bIsEmptyData As Boolean = False
                    ' The company is registered in the settings database only when the secure data
                    ' loads, with single quotes doubled inside the SQL literals. Otherwise the
                    ' copied file is deleted.
                    If AppManager.LoadNewSecureData(OpenFileDialog.FileName, bIsEmptyData) Then
                        DbManager.ExecuteStringQuery(String.Format("INSERT INTO databases (azonosito,ceg_nev,file_name,is_default) VALUES('{0}','{1}','{2}','0')", azonosito.Replace("'", "''"), xmlRoot.SelectSingleNode("ugyfel_adatok").SelectSingleNode("nev").InnerText.Replace("'", "''"), (azonosito & ".sdf").Replace("'", "''")), DbManager.GetConncetion(DbManager.Settings_DataBaseUri))
                        cbCompanys.DataSource = DbManager.ListDataBases
                        MsgBox("Az adatbázis létrehozása sikeresen megtörtént.")
                        ControlsEnable(True)
                    Else
                        IO.File.Delete(My.Application.Info.DirectoryPath & "\adatbazisok\" & azonosito & ".sdf")
                    End If
                Catch ex As Exception
                    Throw (ex)
                End Try
            End If
        End If
    End Sub

    Private Function IsInsideFolder(ByVal baseFolder As String, ByVal path As String) As Boolean
        ' Appending one separator stops prefix matches on sibling folders. The base
        ' C:\app\adatbazisok becomes C:\app\adatbazisok\, so C:\app\adatbazisok2\x.sdf no longer
        ' matches.
        Dim fullBase As String = IO.Path.GetFullPath(baseFolder).TrimEnd(IO.Path.DirectorySeparatorChar) & IO.Path.DirectorySeparatorChar
        Return IO.Path.GetFullPath(path).StartsWith(fullBase, StringComparison.OrdinalIgnoreCase)
    End Function

    Private Sub cbDefault_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbDefault.CheckedChanged
        If IsNeedSaveDefaultCompany Then SaveDefaultItem()
    End Sub

    Private Sub ControlsEnable(ByVal IsEnabled As Boolean)
        cbCompanys.Enabled = IsEnabled
        editPassword.Enabled = IsEnabled
        btnOK.Enabled = IsEnabled
        cbDefault.Enabled = IsEnabled
    End Sub

    Private Sub cbCompanys_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbCompanys.SelectedIndexChanged
        If cbCompanys.Items.Count > 0 Then

            Dim dbItem As databases = DirectCast(cbCompanys.SelectedItem, databases)
            ' The flag is cleared so that showing the item's stored default does not call
            ' SaveDefaultItem.
            IsNeedSaveDefaultCompany = False
            cbDefault.Checked = Convert.ToBoolean(dbItem.is_default)
            IsNeedSaveDefaultCompany = True
            editPassword.Clear()
        End If
    End Sub

    Private Sub SaveDefaultItem()
        ' Unchecking saves nothing. Checking clears is_default on every database row and then sets
        ' 1 on the selected one, so at most one default remains.
        If cbDefault.Checked Then
            For Each item As databases In DbManager.GlobalContext.databases
                item.is_default = 0
            Next
            DbManager.GetDataBasesByAzonosito(DirectCast(cbCompanys.SelectedItem, databases).azonosito).is_default = Microsoft.VisualBasic.IIf(cbDefault.Checked, 1, 0)
            DbManager.GlobalContext.SaveChanges()
            ' Reloading rebinds the combo so its items carry the saved is_default values.
            ReLoad_CompanyCmb()
        End If
    End Sub

End Class

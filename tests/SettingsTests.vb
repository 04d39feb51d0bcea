Imports midabex
Imports appCore

''' <summary>The settings jobs and the company's own data.</summary>
Public Class SettingsTests

    <Fact>
    Sub RecipientsAreMailedTheTemplateWithItsLogoWhenTheListIsClosed()
        Dim fj = NewOpenList()
        ' The item gets a recipient e-mail address, so closing the list has someone to notify.
        NewItem(fj, email:="eva@example.hu")
        Dim kep = Path.GetTempFileName() & ".jpg"
        ' A 200×100 JPEG is written to a new path to serve as the logo that btnImage takes.
        Using b As New Drawing.Bitmap(200, 100)
            b.Save(kep, Drawing.Imaging.ImageFormat.Jpeg)
        End Using
        ' Mailing on list closing is turned on before the list is closed below.
        AppManager.SetConfigData("IS_SEND_EMAIL_FJCLOSE", "YES", True)
        Using sink As New SmtpSink, ui As New Ui
            ui.Files.Enqueue(kep)
            ui.On(Of frmEmailTemplateEditor)(Sub(f)
                                                 f.btnImage.PerformClick()
                                                 f.rtbEditor.Text = "Kedves Címzett!"
                                                 f.txbFelado.Text = "felado@example.hu"
                                                 f.btnSave.PerformClick()
                                             End Sub)
            ui.On(Of frmSettings)(Sub(f)
                                      ' btnEmailTemplate opens the editor, whose handler above
                                      ' adds the image, text and sender and saves them before the
                                      ' list is closed.
                                      f.btnEmailTemplate.PerformClick()
                                      f.Close()
                                  End Sub)
            ui.On(Of frmFeladojegyzek)(Sub(f)
                                           ' btnLezaras closes the list, and the single text
                                           ' expected afterwards reports one notice sent and none
                                           ' failed.
                                           f.btnLezaras.PerformClick()
                                           f.Close()
                                       End Sub)
            Forms.frmSettings.MyShow(Nothing)
            Forms.frmFeladojegyzek.InitFrom()
            Forms.frmFeladojegyzek.ShowDialog()
            Assert.Equal({"Elküldött értesítők: 1 db, sikertelen: 0 db."}, ui.Texts.ToArray())
            Assert.Equal({"eva@example.hu"}, sink.Recipients.ToArray())
            ' Lowercased so the checks ignore case; í appears as &#237;, so the body is
            ' HTML-encoded, and the content-id: <logo> header marks the image as an embedded MIME
            ' part.
            Dim mail = sink.Messages.Single().ToLowerInvariant()
            Assert.Contains("kedves c&#237;mzett!", mail)
            Assert.Contains("content-id: <logo>", mail)
        End Using
    End Sub

    ''' <summary>Registers the company database in the settings database, as frmLogin does for a new company.</summary>
    Private Shared Sub Register(ByVal azonosito As String, ByVal file As String)
        ' Both values are placed inside quoted SQL literals, so they must hold no apostrophe; the
        ' identifier also serves as the company name, and is_default starts at 0.
        DbManager.ExecuteStringQuery(String.Format("INSERT INTO databases (azonosito,ceg_nev,file_name,is_default) VALUES('{0}','{0}','{1}','0')", azonosito, file), DbManager.GetConncetion(DbManager.Settings_DataBaseUri))
    End Sub

    <Fact>
    Sub DefaultCompanyIsOfferedFirstAtTheNextLogin()
        ' Only b is kept, to find its row; the other company only has to exist.
        Dim b = "B_" & Guid.NewGuid().ToString("N")
        Register("A_" & Guid.NewGuid().ToString("N"), NewCompanyDb())
        Register(b, NewCompanyDb())
        Dim offered As String = Nothing
        Using ui As New Ui
            ui.On(Of frmLogin)(Sub(f)
                                   ' offered is Nothing only at the first login, where b is chosen
                                   ' and cbDefault clicked; the second login only records what it
                                   ' shows.
                                   If offered Is Nothing Then
                                       f.cbCompanys.SelectedIndex = f.cbCompanys.Items.Cast(Of databases)().ToList().FindIndex(Function(d) d.azonosito = b)
                                       Ui.Click(f.cbDefault)
                                   End If
                                   ' Overwritten at each login, so the assertion sees the second
                                   ' login's selection.
                                   offered = CType(f.cbCompanys.SelectedItem, databases).azonosito & "|" & f.cbCompanys.SelectedIndex & "|" & f.cbDefault.Checked
                                   f.editPassword.Text = "midabex"
                                   f.btnOK.PerformClick()
                               End Sub)
            Using login As New frmLogin
                login.ShowDialog()
            End Using
            Using login As New frmLogin
                login.ShowDialog()
            End Using
        End Using
        ' b at index 0 with cbDefault checked means the company marked default is offered first.
        Assert.Equal(b & "|0|True", offered)
    End Sub

    <Fact>
    Sub PasswordIsChangedAfterTheCurrentOneAndTheNewOneTwice()
        NewCompanyDb()
        Try
            Using ui As New Ui
                ui.On(Of frmPassword)(Sub(f)
                                          ' The three entries follow the test name: the current
                                          ' password first, then the new one twice.
                                          For Each jelszo In {"", "abc1", "abc1"}
                                              f.editPass.Text = jelszo
                                              f.btnOK.PerformClick()
                                          Next
                                      End Sub)
                Forms.frmPassword.MyShow(Nothing)
                Assert.Equal({"A jelszó megváltozott!"}, ui.Texts.ToArray())
            End Using
            Assert.Equal("abc1", AppManager.GetConfigData("PASSWORD"))
        Finally
            ' Restored in Finally, so later tests find the same password setting even if an
            ' assertion fails.
            AppManager.SetConfigData("PASSWORD", "", True)
        End Try
    End Sub

    <Fact>
    Sub BackupCopiesTheProgramFolderIntoTheChosenOne()
        NewCompanyDb()
        Dim dir = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        ' The folder does not exist yet, which is why the first expected text is the prompt to
        ' create it.
        AppManager.SetConfigData("BACKUP_DIR", dir, False)
        Using ui As New Ui
            ui.On(Of frmBackup)(Sub(f) f.btnStart.PerformClick())
            Forms.frmBackup.ShowDialog()
            Assert.Equal({"A célkönyvtár nem létezik!" & vbCrLf & "Létre kivánja hozni?", "A biztonsági másolat a """ & My.Application.Info.DirectoryPath & """ könyvtárról sikeresen elkészült!"}, ui.Texts.ToArray())
        End Using
        ' AllDirectories lets the copy sit at any depth; exactly one program file and one settings
        ' database are expected.
        Assert.Single(Directory.GetFiles(dir, "midabex.exe", SearchOption.AllDirectories))
        Assert.Single(Directory.GetFiles(dir, "midabex_settings.sdf", SearchOption.AllDirectories))
    End Sub

    <Fact>
    Sub ProtectedDataGridShowsTheCustomerAndItsRanges()
        NewOpenList()
        Dim row As String = Nothing
        Using ui As New Ui
            ui.On(Of frmSecuredData)(Sub(f)
                                         ' Cells are read through FormattedValue, as the grid
                                         ' displays them, and joined by |.
                                         row = String.Join("|", f.gridSecData.Rows(0).Cells.Cast(Of DataGridViewCell)().Select(Function(c) CStr(c.FormattedValue)))
                                         f.Close()
                                     End Sub)
            Forms.frmSecuredData.ShowDialog()
            Assert.Empty(ui.Texts)
        End Using
        ' Both dates are built from Today, as the expected row carries today's date and the date
        ' one year on.
        Assert.Equal(String.Format("1|{0:yyyy-MM-dd}|Teszt Kft.|6720|Szeged|Fő tér 1.|12345678|AB 0000001 - 0000100|AB 0000101 - 0000150|{1:yyyy-MM-dd}|Igen", Today, Today.AddYears(1)), row)
    End Sub

    <Fact>
    Sub GeneralSettingIsKeptAndShownAgain()
        ' Starting from NO, one click on cbKLastWeight turns the setting to YES.
        AppManager.SetConfigData("KR_REMEMBER_LAST_WEIGHT", "NO", True)
        Dim shown As Boolean
        Try
            Using ui As New Ui
                ui.On(Of frmSettings)(Sub(f)
                                          ' Tag is Nothing at the first showing, where the box is
                                          ' clicked and saved; the second showing only reads it
                                          ' back.
                                          If f.Tag Is Nothing Then
                                              Ui.Click(f.cbKLastWeight)
                                              f.btnOK.PerformClick()
                                          Else
                                              shown = f.cbKLastWeight.Checked
                                              f.Close()
                                          End If
                                      End Sub)
                Forms.frmSettings.MyShow(Nothing)
                ' Set between the two showings so the handler takes its second branch.
                Forms.frmSettings.Tag = "újra"
                Forms.frmSettings.MyShow(Nothing)
            End Using
            Assert.True(shown)
            Assert.Equal("YES", AppManager.GetConfigData("KR_REMEMBER_LAST_WEIGHT"))
        Finally
            ' Reset in Finally, so later tests start from NO whatever happens here.
            AppManager.SetConfigData("KR_REMEMBER_LAST_WEIGHT", "NO", True)
        End Try
    End Sub

    <Fact>
    Sub ElectronicListSettingsAreSavedAndShownAgain()
        NewCompanyDb()
        Dim shown As String = Nothing
        Using ui As New Ui
            ui.On(Of frmEfeladojegyzek)(Sub(f)
                                            ' After the save, shown holds a value other than
                                            ' Nothing, so the second opening reads the saved
                                            ' settings back.
                                            If shown Is Nothing Then
                                                f.cb_tipus.SelectedIndex = 1
                                                f.txtMailFrom.Text = "a@pelda.hu"
                                                f.btnSave.PerformClick()
                                                shown = ""
                                            Else
                                                shown = f.cb_tipus.Text & "|" & f.txtMailFrom.Text
                                                f.Close()
                                            End If
                                        End Sub)
            ui.On(Of frmSettings)(Sub(f)
                                      f.btnEFeladoJegyzekBeallitas.PerformClick()
                                      ' Pressed twice: the first opening saves, the second reads
                                      ' back.
                                      f.btnEFeladoJegyzekBeallitas.PerformClick()
                                      f.Close()
                                  End Sub)
            Forms.frmSettings.MyShow(Nothing)
        End Using
        ' Index 1 of cb_tipus shows as E-mail.
        Assert.Equal("E-mail|a@pelda.hu", shown)
    End Sub

    <Fact>
    Sub LabelOffsetsAreSavedFromTheLabelWindow()
        NewCompanyDb()
        Using ui As New Ui
            ui.On(Of frmCimiratbeallitas)(Sub(f)
                                              f.tb_eltolx.Text = "5"
                                              f.tb_eltoly.Text = "7"
                                              f.tb_eltol.Text = "3"
                                              f.btn_mentes.PerformClick()
                                          End Sub)
            ui.On(Of frmCimiratnyomtatas)(Sub(f)
                                              ' btn_Printersetup opens frmCimiratbeallitas, whose
                                              ' handler saves the offsets before btn_kilep leaves.
                                              f.btn_Printersetup.PerformClick()
                                              f.btn_kilep.PerformClick()
                                          End Sub)
            Forms.frmCimiratnyomtatas.MyShow("", Nothing)
            Assert.Empty(ui.Texts)
        End Using
        ' The offsets typed into tb_eltolx, tb_eltoly and tb_eltol are expected under cimirat_x,
        ' cimirat_y and cimirat_eltol, in that order.
        Assert.Equal({"5", "7", "3"}, {"cimirat_x", "cimirat_y", "cimirat_eltol"}.Select(Function(k) AppManager.GetConfigData(k, False)).ToArray())
    End Sub

    <Fact>
    Sub DeletingTheCompanyRemovesItsDatabaseAfterThePassword()
        NewCompanyDb()
        AppManager.LoadSecureDataXml("<?xml version=""1.0""?>" & VedettAdat().ToString(), False)
        ' The copy of the current database is registered under the same identifier as its file
        ' name, and it is the company that btnDbDelete removes.
        Dim file = Path.Combine(My.Application.Info.DirectoryPath, "adatbazisok", "12345678.sdf")
        IO.File.Copy(DbManager.CurrentDataBaseUri, file, True)
        Register("12345678", "12345678.sdf")
        Using ui As New Ui
            ui.On(Of frmNeedPassword)(Sub(f)
                                          f.txbPassword.Text = ""
                                          f.btnOk.PerformClick()
                                      End Sub)
            ' btnDbDelete goes through frmNeedPassword, answered by the handler above, before
            ' deleting.
            ui.On(Of frmSettings)(Sub(f) f.btnDbDelete.PerformClick())
            Forms.frmSettings.MyShow(Nothing)
        End Using
        ' Both the file and its registration in the settings database are expected to be gone.
        Assert.False(IO.File.Exists(file))
        Assert.Null(DbManager.GetDataBasesByAzonosito("12345678"))
    End Sub
End Class

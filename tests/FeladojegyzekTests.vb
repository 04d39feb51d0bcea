Imports midabex
Imports appCore

Public Class FeladojegyzekTests

    Private Shared Function ListRows(ByVal f As frmFeladojegyzek) As List(Of String)
        ' Each grid row is reduced to "name|state" so that whole lists can be compared as strings.
        Return f.dgvFeladojegyzekek.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("jegyzeknev").Value & "|" & r.Cells("allapot").Value)).ToList()
    End Function

    <Fact>
    Sub LoginRefusesAWrongPasswordAndAcceptsTheDefaultOne()
        Dim name = NewCompanyDb()
        AppManager.LoadSecureDataXml("<?xml version=""1.0""?>" & VedettAdat().ToString(), False)
        ' The company database is registered in the shared settings table so the login combo can
        ' offer it; is_default is '0'.
        DbManager.ExecuteStringQuery(String.Format("INSERT INTO databases (azonosito,ceg_nev,file_name,is_default) VALUES('{0}','Teszt Kft.','{0}','0')", name), DbManager.GetConncetion(DbManager.Settings_DataBaseUri))
        Using ui As New Ui
            ui.On(Of frmLogin)(Sub(f)
                                   f.cbCompanys.SelectedValue = name
                                   f.editPassword.Text = "rossz"
                                   ' A wrong password shows one message box and keeps the dialog
                                   ' open, so the second try can still succeed.
                                   f.btnOK.PerformClick()
                                   f.editPassword.Text = "midabex"
                                   ' With the password "midabex" the dialog closes with OK.
                                   f.btnOK.PerformClick()
                               End Sub)
            Using login As New frmLogin
                Assert.Equal(DialogResult.OK, login.ShowDialog())
            End Using
            Assert.Equal({"A jelszó nem megfelelő!"}, ui.Texts.ToArray())
        End Using
    End Sub

    <Fact>
    Sub NewListAppearsOpenInTheGridAndItsHeaderIsModified()
        NewOpenList()
        ' The first name answers the new-list dialog opened by btnNew, the second the dialog
        ' opened by btnModify.
        Dim names As New Queue(Of String)({"Teszt 1", "Teszt 1b"})
        Dim rows As New List(Of String)
        Using ui As New Ui
            ui.On(Of frmNewJegyzek)(Sub(n)
                                        n.txtFeladojegyzekNev.Text = names.Dequeue()
                                        n.btnOK.PerformClick()
                                    End Sub)
            ui.On(Of frmFeladojegyzek)(Sub(f)
                                           f.btnNew.PerformClick()
                                           ' Ordinal sorting puts "Teszt 1|…" before "Teszt|…"
                                           ' because a space (0x20) sorts before '|' (0x7C), which
                                           ' gives the fixed order the final assertion expects.
                                           rows.AddRange(ListRows(f).OrderBy(Function(r) r, StringComparer.Ordinal))
                                           f.btnModify.PerformClick()
                                           rows.AddRange(ListRows(f).OrderBy(Function(r) r, StringComparer.Ordinal))
                                           f.Close()
                                       End Sub)
            Forms.frmFeladojegyzek.InitFrom()
            Forms.frmFeladojegyzek.ShowDialog()
        End Using
        ' The list made by NewOpenList stays as "Teszt"; the modify renamed the new list from
        ' "Teszt 1" to "Teszt 1b", and both stay open.
        Assert.Equal({"Teszt 1|Nyitott", "Teszt|Nyitott", "Teszt 1b|Nyitott", "Teszt|Nyitott"}, rows.ToArray())
    End Sub

    <Fact>
    Sub ClosingAListDatesItAndMakesTheElectronicListWhenAsked()
        Dim fj = NewOpenList()
        NewItem(fj)
        Dim dir = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        ' The shared settings send the electronic list's output to the temporary folder. With the
        ' silent flag set, closing the list also makes the electronic list without asking.
        AppManager.SetConfigData("mentesi_utvonal", dir, True)
        AppManager.SetConfigData("e-feladojegyzek.tovabbitasimod", "0", True)
        AppManager.SetConfigData("IS_MAKE_EJEGYZEK_SILENT", "YES", True)
        Try
            Using ui As New Ui
                ui.On(Of frmFeladojegyzek)(Sub(f)
                                               f.btnLezaras.PerformClick()
                                               f.Close()
                                           End Sub)
                Forms.frmFeladojegyzek.InitFrom()
                Forms.frmFeladojegyzek.ShowDialog()
                Assert.Contains("Az elektronikus feladójegyzék elkészült!", ui.Texts)
            End Using
        Finally
            ' The silent flag is shared, not per company, so it is reset even on failure to keep
            ' it from reaching later tests.
            AppManager.SetConfigData("IS_MAKE_EJEGYZEK_SILENT", "NO", True)
        End Try
        ' The same entity object shows the new state, so closing updates the instance held by the
        ' shared context.
        Assert.Equal("L", fj.allapot)
        ' The closing date is set to the moment of closing, so its date part is today.
        Assert.Equal(Today, fj.datum_zaras.Value.Date)
        Assert.Single(Directory.GetFiles(dir, "ugyfel.xml", SearchOption.AllDirectories))
        ' The list's data file holds the item's full tracking number.
        Assert.Contains("CU4024AB0000101", File.ReadAllText(Directory.GetFiles(dir, "adat.xml", SearchOption.AllDirectories).Single()))
    End Sub

    <Fact>
    Sub DeletingAListRemovesItAndItsItems()
        Dim fj = NewOpenList()
        NewItem(fj)
        Using ui As New Ui
            ui.On(Of frmFeladojegyzek)(Sub(f)
                                           f.btnDelete.PerformClick()
                                           f.Close()
                                       End Sub)
            Forms.frmFeladojegyzek.InitFrom()
            Forms.frmFeladojegyzek.ShowDialog()
            ' The confirmation question is the only box shown; the deletion that follows shows the
            ' answer was yes.
            Assert.Equal({"Biztosan törli a feladójegyzéket a küldeményeivel együtt?"}, ui.Texts.ToArray())
        End Using
        Assert.Equal(0, DbManager.DbContext.feladojegyzekek.Count())
        Assert.Equal(0, DbManager.DbContext.kuldemenyek.Count())
    End Sub
    <Fact>
    Sub MainMenuOpensEachOfItsWindowsAfterLogin()
        Dim name = NewCompanyDb()
        AppManager.LoadSecureDataXml("<?xml version=""1.0""?>" & VedettAdat().ToString(), False)
        DbManager.ExecuteStringQuery(String.Format("INSERT INTO databases (azonosito,ceg_nev,file_name,is_default) VALUES('{0}','Teszt Kft.','{0}','0')", name), DbManager.GetConncetion(DbManager.Settings_DataBaseUri))
        Dim opened As New List(Of String)
        Using ui As New Ui
            ' One handler serves every window: it records the form's name and closes the form, so
            ' each button's click returns to the main window.
            Dim close = Sub(f As Form)
                            opened.Add(f.Name)
                            f.Close()
                        End Sub
            ui.On(Of frmFeladojegyzek)(close)
            ui.On(Of frmPartnerek)(close)
            ui.On(Of frmSecuredData)(close)
            ui.On(Of frmSettings)(close)
            ui.On(Of frmBackup)(close)
            ui.On(Of frmPassword)(close)
            ' The main window is driven once the login behind its Load has passed.
            ui.On(Of frmLogin)(Sub(f)
                                   f.cbCompanys.SelectedValue = name
                                   f.editPassword.Text = "midabex"
                                   f.btnOK.PerformClick()
                                   ui.On(Of frmMain)(Sub(m)
                                                         For Each b In {m.btnFeladojegyzek, m.btnPartnerek, m.btnSecuredData, m.btnSettings, m.btnBackup, m.btnChPass}
                                                             b.PerformClick()
                                                         Next
                                                         m.Close()
                                                     End Sub)
                               End Sub)
            Forms.frmMain.ShowDialog()
            ' Opening all six windows raises no message box.
            Assert.Empty(ui.Texts)
        End Using
        ' The windows open in the same order as the buttons were clicked.
        Assert.Equal({"frmFeladojegyzek", "frmPartnerek", "frmSecuredData", "frmSettings", "frmBackup", "frmPassword"}, opened.ToArray())
    End Sub

    <Fact>
    Sub ListGridIsExportedToXmlWithAnOpenList()
        NewOpenList()
        Dim file = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".xml")
        Using ui As New Ui
            ui.On(Of frmExportGrid)(Sub(f)
                                        ' XML is chosen, and the file name is typed in, so no file
                                        ' dialog is needed.
                                        f.rbFileType_XML.Checked = True
                                        f.editFileName.Text = file
                                        f.btnStart.PerformClick()
                                        f.Close()
                                    End Sub)
            ui.On(Of frmFeladojegyzek)(Sub(f)
                                           f.btnExport.PerformClick()
                                           f.Close()
                                       End Sub)
            Forms.frmFeladojegyzek.InitFrom()
            Forms.frmFeladojegyzek.ShowDialog()
            Assert.Equal({"Exportálás kész!"}, ui.Texts.ToArray())
        End Using
        Dim sor = XDocument.Load(file).Root.Element("sor")
        ' Columns come out as adat_N by grid position: the name is in adat_2, an empty value in
        ' adat_5 and the state text in adat_6.
        Assert.Equal({"Teszt", "", "Nyitott"}, {sor.Element("adat_2").Value, sor.Element("adat_5").Value, sor.Element("adat_6").Value})
    End Sub

    <Fact>
    Sub PrintedListHoldsTheItemsAndTheirTotal()
        Dim fj = NewOpenList()
        ' Two items are made for the same list, and each must appear with its full tracking
        ' number.
        Dim ids = {NewItem(fj).id, NewItem(fj, 0).id}
        Dim html = PrintedList(fj.id)
        For Each id In ids
            Assert.Contains(AppManager.ragszam_full(fj.id, id), html)
        Next
        ' Text in the page is written as HTML entities, so the agreement line is matched in that
        ' form.
        Assert.Contains("Meg&aacute;llapod&aacute;s: M2", html)
        ' The bold 1800 is the total of the items' fees.
        Assert.Contains("<b>1800</b>", html)
        ' A list longer than a page breaks once and repeats the column header on the next page.
        For n = 1 To 38
            NewItem(fj, 0)
        Next
        html = PrintedList(fj.id)
        ' With 40 items, exactly one page break is expected.
        Assert.Equal(1, Text.RegularExpressions.Regex.Matches(html, "page-break-after:always").Count)
        Assert.Equal(2, Text.RegularExpressions.Regex.Matches(html, "<th>Sorsz").Count)
    End Sub

    ''' <summary>Prints the list as "Nyomtatás" does and returns the HTML page it writes.</summary>
    Private Function PrintedList(ByVal id As Integer) As String
        Try
            ' MyShow writes the page to feladojegyzek.html in the program folder and then hands it
            ' to the desktop's browser. Only that last step can fail here.
            Forms.frmJegyzeknyomtat.MyShow(id, Nothing)
        Catch ex As ComponentModel.Win32Exception
            ' Mono cannot hand the page to the desktop's browser; that is not part of the test.
        End Try
        Return File.ReadAllText(Path.Combine(My.Application.Info.DirectoryPath, "feladojegyzek.html"))
    End Function

    <Fact>
    Sub ElectronicListWindowMailsTheRecipientsAndWritesTheListToTheFolder()
        Dim fj = NewOpenList()
        ' The item gets an e-mail address so that the notification step has one recipient.
        Dim k = NewItem(fj, email:="eva@example.hu")
        Dim dir = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        AppManager.SetConfigData("mentesi_utvonal", dir, True)
        AppManager.SetConfigData("e-feladojegyzek.tovabbitasimod", "0", True)
        ' Receipt printing and the e-mail at closing are turned off, and silent mode is off, so
        ' the only mail and boxes are those from the electronic-list window.
        AppManager.SetConfigData("EFJ_PRINT_BIZONYLAT", "NO", True)
        AppManager.SetConfigData("IS_SEND_EMAIL_FJCLOSE", "NO", True)
        AppManager.SetConfigData("IS_MAKE_EJEGYZEK_SILENT", "NO", True)
        AppManager.SetConfigData("SEND_EMAIL_SENDER", "felado@example.hu", False)
        Using sink As New SmtpSink, ui As New Ui
            ui.On(Of frmEfeladojegyzek)(Sub(f)
                                            ' Notifications are sent first and the list is made
                                            ' after, which is the order of the two messages
                                            ' asserted below.
                                            f.btnSendMail.PerformClick()
                                            f.btn_keszit.PerformClick()
                                        End Sub)
            ui.On(Of frmFeladojegyzek)(Sub(f)
                                           f.btnLezaras.PerformClick()
                                           f.btnEFeladojegyzek.PerformClick()
                                           f.Close()
                                       End Sub)
            Forms.frmFeladojegyzek.InitFrom()
            Forms.frmFeladojegyzek.ShowDialog()
            Assert.Equal({"Elküldött értesítők: 1 db, sikertelen: 0 db.", "Az elektronikus feladójegyzék elkészült!"}, ui.Texts.ToArray())
            Assert.Equal({"eva@example.hu"}, sink.Recipients.ToArray())
        End Using
        ' The data file written to the folder holds the item's full tracking number.
        Assert.Contains(AppManager.ragszam_full(fj.id, k.id), File.ReadAllText(Directory.GetFiles(dir, "adat.xml", SearchOption.AllDirectories).Single()))
        ' The list is read again from the database, where making the electronic list set its state
        ' to "A".
        Assert.Equal("A", DbManager_FeladoJegyzek.GetFeladoJegyzekById(fj.id).e_jegyzek_allapot)
    End Sub
End Class

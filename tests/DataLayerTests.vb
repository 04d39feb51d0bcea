Imports midabex

Public Class DataLayerTests

    <Fact>
    Sub SettingWrittenIsReadBackWhateverTheKeyCase()
        Dim key = "TESZT_KULCS_" & Guid.NewGuid().ToString("N")
        ' The value contains single quotes and accented letters, so it must survive the settings
        ' store's SQL quoting unchanged.
        DbManager.SetConfigureInSettings(key, "első 'érték'")
        ' Reading with the key in lower case still finds it, so the key lookup ignores case.
        Assert.Equal("első 'érték'", DbManager.GetConfigurationFromSettingsDb(key.ToLower()))
        ' Writing the same key again replaces the value rather than adding a second entry.
        DbManager.SetConfigureInSettings(key, "második")
        Assert.Equal("második", DbManager.GetConfigurationFromSettingsDb(key))
        ' Unlike AppManager.GetConfigData, a missing key gives Nothing here, not an empty string.
        Assert.Null(DbManager.GetConfigurationFromSettingsDb(key & "_nincs"))
    End Sub

    <Fact>
    Sub PartnerIsFoundByNameInTheOtherLetterCase()
        NewCompanyDb()
        Dim p As New partnerek With {.nev = "Árvíztűrő Tükörfúrógép Kft.", .irsz = "6720", .telepules = "Szeged", .cim = "Kárász utca 1."}
        DbManager_Partnerek.SavePartner(p)
        DbManager_Partnerek.SavePartner(New partnerek With {.nev = "Béla", .irsz = "1011", .telepules = "Budapest", .cim = "Fő utca 2."})
        ' A fresh context on the same connection makes the searches read the database, not
        ' entities already tracked by the old context.
        DbManager.DbContext = New midabexEntities(DbManager.DbContext.Connection.ConnectionString)

        ' The name and address are given in upper case, with accented capitals, and still match
        ' the stored mixed-case row.
        Dim found = DbManager_Partnerek.ListPartnerekByNevAndCim("ÁRVÍZTŰRŐ TÜKÖRFÚRÓGÉP KFT.", "6720", "KÁRÁSZ UTCA 1.")
        Assert.Equal(1, found.Single().id)
        Assert.Equal("Árvíztűrő Tükörfúrógép Kft.", DbManager_Partnerek.ListPartnerekLikeNev("TÜKÖR").Single().nev)
        ' An empty pattern matches every partner.
        Assert.Equal({"Árvíztűrő Tükörfúrógép Kft.", "Béla"}, DbManager_Partnerek.ListPartnerekLikeNev("").Select(Function(x) x.nev).ToArray())
        Assert.Equal("Szeged", DbManager.ListTelepulesByLikeNev("szeg").First().telepules)
        ' This lookup depends on settlement data already present in the new database, since the
        ' test adds none.
        Assert.Equal("9423", DbManager.GetTelepulesByNev("ÁGFALVA").irsz)
    End Sub

    ''' <summary>A list with agreement, sender, tracking-number range and two items, saved through the program's own calls.</summary>
    Private Function NewListWithItems(ByVal posted As Date) As feladojegyzekek
        NewCompanyDb()
        Dim ctx = DbManager.DbContext
        Dim iv As New irasvedett_adatok With {.azonosito = "12345678", .nev = "Feladó Kft.", .ervenyesseg_kezdete = posted.AddYears(-1)}
        DbManager_IrasVedettAdatok.SaveIrasvedettAdat(iv)
        Dim m = DbManager_Megallapodasok.SaveMegallapodas(New megallapodasok With {.azonosito = "M1", .felvevohely_irsz = "6720", .felvevohely_nev = "Szeged 1", .irasvedett_adatok = iv})
        Dim f = DbManager_Feladok.Savefelado(New feladok With {.nev = "Feladó Kft.", .irsz = "6724", .telepules = "Szeged", .cim = "Fő tér 3.", .megallapodasok = m})
        Dim r = DbManager_Ragszamok.SaveRagszam(New ragszamok With {.tipus = "RL", .felado_azonosito = "AB", .kezdo = 1, .zaro = 99, .irasvedett_adatok = iv})
        Dim fj = DbManager_FeladoJegyzek.SaveFeladoJegyzek(New feladojegyzekek With {.jegyzeknev = "Első", .allapot = "N", .datum_nyitas = posted, .datum_feladas = posted, .megallapodasok = m, .feladok = f})
        ' Items are added directly with fixed ids 1 and 2 so that the queries below can name them.
        ' Only the first has a tracking number (7) and a range.
        ctx.AddTokuldemenyek(New kuldemenyek With {.id = 1, .cimzett_nev = "Kiss Éva", .cimzett_irsz = "1011", .cimzett_telepules_1 = "Budapest", .cimzett_cim = "Fő utca 1.", .suly = 20, .ragszam = 7, .feladojegyzekek = fj, .ragszamok = r})
        ctx.AddTokuldemenyek(New kuldemenyek With {.id = 2, .cimzett_nev = "Nagy Ádám", .cimzett_irsz = "4024", .cimzett_telepules_1 = "Debrecen", .cimzett_cim = "Piac utca 5.", .suly = 30, .feladojegyzekek = fj})
        ctx.SaveChanges()
        Return fj
    End Function

    <Fact>
    Sub RawSqlJoinsStringsAndNestedJoinsAsSqlCeDid()
        Dim fj = NewListWithItems(Today)
        ' The row joins sender and pickup-place fields with single spaces; darab counts both items
        ' of the list.
        Dim counts As DataTable = DbManager.ListKuldemenyCountsByFeladoJegyzek(fj.id)
        Assert.Equal("6724 Szeged Fő tér 3.", counts.Rows(0)("felado_cim"))
        Assert.Equal("6720 Szeged 1", counts.Rows(0)("felvevohely"))
        Assert.Equal(2, counts.Rows(0)("darab"))

        Dim grid As DataTable = DbManager.GedKuldemenyGridDataSource(fj.id)
        ' Each recipient is built as name, two spaces, postcode, settlement, a comma and the
        ' address.
        Assert.Equal({"Kiss Éva  1011 Budapest, Fő utca 1.", "Nagy Ádám  4024 Debrecen, Piac utca 5."}, grid.Rows.Cast(Of DataRow).Select(Function(x) CStr(x("cimzett"))).ToArray())
        ' The prefix joins the range type, the pickup postcode and the sender code: RL, 6720, AB.
        Assert.Equal("RL 6720 AB", grid.Rows(0)("ragsz_eleje"))

        Dim view As DataTable = DbManager.GetKuldemenyRagszamViewByKuldemenyID(1)
        Assert.Equal(1, view.Rows.Count)
        ' Expr1 carries the item's tracking number, 7.
        Assert.Equal(7, view.Rows(0)("Expr1"))
        ' Item 2 has no range, so it gets no row, and the view behaves as an inner join.
        Assert.Equal(0, DbManager.GetKuldemenyRagszamViewByKuldemenyID(2).Rows.Count)

        Dim ordered As DataTable = DbManager.ListKuldemenyRagszamViewByKuldemenyIDs("2,1")
        ' Rows follow the order of the id list given, 2 then 1, not ascending id order.
        Assert.Equal({2, 1}, ordered.Rows.Cast(Of DataRow).Select(Function(x) CInt(x("id"))).ToArray())
    End Sub

    <Fact>
    Sub SearchFindsItemsByNameAndDateRangeAndExportsThem()
        NewItem(NewOpenList())
        Dim file = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".csv")
        Dim hits As New List(Of String)
        Using ui As New Ui
            ' The queued path is where the export writes; the file is read back at the end.
            ui.Files.Enqueue(file)
            ui.On(Of frmKereses)(Sub(f)
                                     ' The search is lower case while the stored name is "Kiss
                                     ' Éva", so the match ignores case.
                                     f.KeresendoSzovegEgyszeruKereses.Text = "kiss"
                                     f.EgyszeruKeresesInditasa.PerformClick()
                                     hits.Add(f.TalalatokSzama.Text)
                                     ' A range ending yesterday leaves out the item saved today,
                                     ' which gives the second count of 0.
                                     f.Datumtol.Value = Today.AddDays(-2)
                                     f.Datumig.Value = Today.AddDays(-1)
                                     f.EgyszeruKeresesInditasa.PerformClick()
                                     hits.Add(f.TalalatokSzama.Text)
                                     ' The range is widened again before exporting, so the export
                                     ' holds the hit.
                                     f.Datumig.Value = Today
                                     f.EgyszeruKeresesInditasa.PerformClick()
                                     f.Export.PerformClick()
                                     f.Close()
                                 End Sub)
            Using f As New frmKereses
                f.ShowDialog()
            End Using
            Assert.Equal({"Az exportálás megtörtént."}, ui.Texts.ToArray())
        End Using
        Assert.Equal({"Találatok száma : 1", "Találatok száma : 0"}, hits.ToArray())
        ' Exported fields are quoted and separated by semicolons.
        Assert.Contains("""Kiss Éva"";""6720""", IO.File.ReadAllText(file))
    End Sub
End Class

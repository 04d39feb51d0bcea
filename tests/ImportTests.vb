Imports System.Xml
Imports midabex
Imports appCore

Public Class ImportTests

    Private Shared Function CsvFile(ByVal ParamArray lines() As String) As String
        ' GetTempFileName creates an empty file with a unique name, which WriteAllLines then
        ' overwrites with one record per line.
        Dim file = Path.GetTempFileName()
        IO.File.WriteAllLines(file, lines)
        Return file
    End Function

    <Fact>
    Sub PartnerCsvIsRefusedForABadRowAndImportedOnceItIsMended()
        NewCompanyDb()
        Dim m As New clsPartnerImportManager
        ' The first row is complete; the second pairs postcode 9999 with Szeged.
        Assert.True(m.LoadCSV(CsvFile("1;Kiss Éva;Szeged;Kárász u. 1.;6720;30-1234567;eva@example.hu;;;P1", "2;Nagy Ádám;Szeged;Fő u. 2.;9999;;;;;P2")))
        Assert.False(m.AdatbazisbaTortenoImportalas(False))
        Assert.Equal({"", "Az irányítószám és a település nem egyezik meg!"}, m.ImportalandoPartnerek.Cast(Of clsPartner)().Select(Function(p) p.ImportalasErrorMessage).ToArray())
        ' Nothing is stored, not even the valid first row: one refused row stops the whole import.
        Assert.Equal(0, DbManager.DbContext.partnerek.Count())

        ' ImportalandoPartnerek is a 1-based Collection, so index 2 is the second row; giving it
        ' Szeged's 6720 lets the same manager import both rows.
        CType(m.ImportalandoPartnerek(2), clsPartner).Irsz = "6720"
        Assert.True(m.AdatbazisbaTortenoImportalas(False))
        Assert.Equal({"Kiss Éva", "Nagy Ádám"}, DbManager.DbContext.partnerek.OrderBy(Function(p) p.id).Select(Function(p) p.nev).ToArray())
    End Sub

    <Fact>
    Sub ItemCsvIsImportedIntoTheOpenListWithFeesAndTrackingNumbers()
        Dim fj = NewOpenList()
        ' The reference is loaded so fj.megallapodasok is filled before its dijtablazat XML is
        ' read below.
        fj.megallapodasokReference.Load()
        Dim m As New clsKuldemenyImportManager With {.FeladojegyzekId = fj.id, .DijtablazatXML = New XmlDocument}
        m.DijtablazatXML.LoadXml(fj.megallapodasok.dijtablazat)
        Assert.True(m.LoadCSV(CsvFile("""1"";""Kiss Éva"";""6720"";""Szeged"";""Kárász u. 1."";""400"";""0"";""22000"";""15000"";"""";""ALA,ENY,UV""",
                                      """2"";""Nagy Ádám"";""4024"";""Debrecen"";""Piac u. 5."";""1500"";""0"";""0"";""0"";"""";""""")))
        Dim nyomtatando As Collection = Nothing
        Assert.True(m.AdatbazisbaTortenoImportalas(False, nyomtatando))
        ' nyomtatando comes back holding no items.
        Assert.Equal(0, nyomtatando.Count)

        Dim items = DbManager.DbContext.kuldemenyek.OrderBy(Function(k) k.id).ToList()
        ' The stored fees are the computed ones, 1350 and 900, not the values given in the file.
        Assert.Equal({1350.0, 900.0}, items.Select(Function(k) k.dij_osszesen.Value).ToArray())
        ' Each expected number takes its check digit from GetCdvFromRagszam, from 101 for the
        ' first item and 1 for the second, so only the fixed parts are written out.
        Assert.Equal({"CU4024AB0000101" & AppManager.GetCdvFromRagszam(101) & "6720015000", "CE4024AB0000001" & AppManager.GetCdvFromRagszam(1) & "4024000000"},
                     items.Select(Function(k) AppManager.ragszam_full(fj.id, k.id)).ToArray())
        ' Index 1 of the 1-based collection is the first CSV row, the one whose given fee differs
        ' from the computed fee.
        Assert.Equal("A díj eltér az állományban megadottól, a számított díj kerül rögzítésre.", CType(m.ImportalandoKuldemenyek(1), clsKuldemeny).ImportalasFigyelmeztetes)
    End Sub

    <Fact>
    Sub ItemImportCorrectionWindowCountsTheCorrectionsAndExportsItsRows()
        Dim fj = NewOpenList()
        Dim file = CsvFile("""1"";""Kiss Éva"";""6720"";""Szeged"";""Kárász u. 1."";""400"";""0"";""22000"";""15000"";"""";""ALA,ENY,UV""",
                           """2"";""Nagy Ádám"";""9999"";""Szeged"";""Fő u. 2."";""1500"";""0"";""0"";""0"";"""";""""")
        Dim export = Path.GetTempFileName() & ".xml"
        Dim counts As New List(Of String)
        Using ui As New Ui
            ui.Files.Enqueue(export)
            ui.On(Of frmExportKuldemenyek)(Sub(f)
                                               f.rbImport.Checked = True
                                               f.rbFileType_CSV.Checked = True
                                               f.editFileName.Text = file
                                               f.btnStart.PerformClick()
                                               f.Close()
                                           End Sub)
            ui.PickPostcode("6720")
            ui.On(Of frmImportalandoKuldemenyekModositasa)(Sub(f)
                                                                counts.Add(f.JavitottTetelekSzama.Text)
                                                                ' Between the two reads the second row is corrected
                                                                ' by hand, which raises the count from 1 to 2.
                                                                Ui.DoubleClick(f.KuldemenyTabla, 2, 1)
                                                                counts.Add(f.JavitottTetelekSzama.Text)
                                                                f.rbXml.Checked = True
                                                                f.Export.PerformClick()
                                                                f.Close()
                                                            End Sub)
            Forms.frmExportKuldemenyek.MyShow(fj.id, Nothing)
            Assert.Equal({"Az exportálás sikerült!"}, ui.Texts.ToArray())
        End Using
        ' The first row's fee was corrected on loading, the second row's postcode by hand.
        Assert.Equal({"Javított rekordok száma: 1", "Javított rekordok száma: 2"}, counts.ToArray())
        ' The exported XML lists both rows by name, in file order.
        Assert.Equal({"Kiss Éva", "Nagy Ádám"}, XDocument.Load(export).Root.Elements("sor").Select(Function(r) r.Element("nev").Value).ToArray())
    End Sub

    <Fact>
    Sub XlsIsReadBackWithTheCellsItWasWrittenWith()
        Dim t As New DataTable
        For Each c In {"0", "1", "2"}
            t.Columns.Add(c)
        Next
        t.Rows.Add("1", "Kiss Éva", "6720")
        ' The second row holds a semicolon, double quotes and an empty cell, all of which must
        ' come back unchanged.
        t.Rows.Add("2", "a;b ""c""", "")
        Dim xls As clsOleXlsManager = Nothing
        AppManager.InitExcel(xls, Path.GetTempFileName())
        xls.CreateNewXlsFile(t)
        Dim back = xls.GetTable()
        ' Rows are compared as |-joined cell values, so both the cell contents and the row order
        ' must match.
        Assert.Equal(t.Rows.Cast(Of DataRow)().Select(Function(r) String.Join("|", r.ItemArray)).ToArray(), back.Rows.Cast(Of DataRow)().Select(Function(r) String.Join("|", r.ItemArray)).ToArray())
    End Sub
End Class

Imports System.Reflection
Imports midabex
Imports appCore

''' <summary>The partner jobs, from the partners window.</summary>
Public Class PartnerTests

    Private Shared Function Names() As String()
        ' Sorted by name in memory after ToList, each partner rendered as name|postcode|town, so a
        ' test compares the whole table as one array.
        Return DbManager.DbContext.partnerek.ToList().OrderBy(Function(p) p.nev).Select(Function(p) p.nev & "|" & p.irsz & "|" & p.telepules).ToArray()
    End Function

    Private Shared Sub NewPartners(ByVal ParamArray names() As String)
        NewCompanyDb()
        For i = 0 To names.Length - 1
            ' Every partner gets Szeged 6720, its own street number and code P1, P2, … by
            ' position, so the first name passed in always holds P1.
            DbManager_Partnerek.SavePartner(New partnerek With {.nev = names(i), .irsz = "6720", .telepules = "Szeged", .cim = "Fő u. " & i + 1 & ".", .partnerkod = "P" & i + 1})
        Next
    End Sub

    ''' <summary>Runs an import or export of the partners window on each file in turn, in the format its extension names.</summary>
    Private Shared Sub ImportExport(ByVal ui As Ui, ByVal import As Boolean, ByVal ParamArray files() As String)
        Dim n = 0
        ui.On(Of frmPartnerimport)(Sub(f)
                                       ' n indexes the files in call order, so the k-th opening of
                                       ' frmPartnerimport handles the k-th file.
                                       Dim file = files(n)
                                       n += 1
                                       f.rbImport.Checked = import
                                       f.rbExport.Checked = Not import
                                       ' The format button's name is rb plus the extension in
                                       ' proper case: .csv gives rbCsv, .xml rbXml and .xls rbXls.
                                       CType(f.Controls.Find("rb" & StrConv(Path.GetExtension(file).Substring(1), VbStrConv.ProperCase), True)(0), RadioButton).Checked = True
                                       f.editFileName.Text = file
                                       ' Enabled by hand, since PerformClick raises no Click on a
                                       ' disabled button.
                                       f.btnStart.Enabled = True
                                       f.btnStart.PerformClick()
                                       ' Closed here only if the run left the window open.
                                       If f.Visible Then f.Close()
                                   End Sub)
        ui.On(Of frmPartnerek)(Sub(f)
                                   ' One btnExport click per file, each opening frmPartnerimport
                                   ' once more for the next file.
                                   For Each file In files
                                       f.btnExport.PerformClick()
                                   Next
                                   f.Close()
                               End Sub)
        Forms.frmPartnerek.ShowDialog()
    End Sub

    <Fact>
    Sub SearchTypedLetterByLetterStaysInTheChosenColumn()
        NewPartners("Kovács Béla", "Kovács Anna", "Kis Péter", "Nagy Ádám", "Szabó Kovács Éva")
        Dim counts As New List(Of Integer)
        Using ui As New Ui
            ui.On(Of frmPartnerek)(Sub(f)
                                       ' Of the five names three begin with K and two with Ko or
                                       ' Kov, while three contain Kov; the expected 3, 2, 2 follow
                                       ' the first two sets, and the last 3, after cbFind is
                                       ' clicked, the third.
                                       f.dgvPartnerek.CurrentCell = f.dgvPartnerek.Rows(0).Cells(2)
                                       For Each c In "Kov"
                                           f.editFind.Text &= c
                                           counts.Add(f.dgvPartnerek.Rows.Count)
                                       Next
                                       Ui.Click(f.cbFind)
                                       counts.Add(f.dgvPartnerek.Rows.Count)
                                       f.Close()
                                   End Sub)
            Forms.frmPartnerek.ShowDialog()
        End Using
        Assert.Equal({3, 2, 2, 3}, counts.ToArray())
    End Sub

    <Fact>
    Sub PartnerIsAddedModifiedAndDeletedInItsWindow()
        NewPartners("Nagy Ádám")
        Dim n = 0
        Using ui As New Ui
            ui.On(Of frmNewPartner)(Sub(f)
                                        n += 1
                                        ' The first opening comes from btnNew, the second from
                                        ' btnModify.
                                        If n = 1 Then
                                            f.txbNev.Text = "Kiss Éva"
                                            f.txbIrsz.Text = "4024"
                                            f.txbTelepules.Text = "Debrecen"
                                            f.txbUtca.Text = "Piac u. 5."
                                            f.txbPartnerKod.Text = "P1"
                                            ' This OK is refused because P1 is already Nagy Ádám's
                                            ' code from NewPartners; the code is then changed to
                                            ' P2, and the OK below saves the new partner.
                                            f.btnOK.PerformClick()
                                            f.txbPartnerKod.Text = "P2"
                                        Else
                                            ' The modification only renames the partner.
                                            f.txbNev.Text = "Kiss Éva Mária"
                                        End If
                                        f.btnOK.PerformClick()
                                    End Sub)
            ui.On(Of frmPartnerek)(Sub(f)
                                       f.btnNew.PerformClick()
                                       f.btnModify.PerformClick()
                                       ' Row 1 is made current before btnDelete; since only the
                                       ' renamed partner is expected afterwards, the row deleted
                                       ' is Nagy Ádám.
                                       f.dgvPartnerek.CurrentCell = f.dgvPartnerek.Rows(1).Cells(2)
                                       f.btnDelete.PerformClick()
                                       f.Close()
                                   End Sub)
            Forms.frmPartnerek.ShowDialog()
            ' In order: the duplicate-code refusal, the add, the modify, the delete confirmation
            ' and the delete result.
            Assert.Equal({"A megadott partnerkód már létezik!", "Partner felvitele megtörtént", "Partner módosítása megtörtént", "Biztosan törli a partnert?", "Partner törölve!"}, ui.Texts.ToArray())
        End Using
        Assert.Equal({"Kiss Éva Mária|4024|Debrecen"}, Names())
    End Sub

    <Fact>
    Sub ExportedPartnersAreWrittenInEachFormatAndImportAgain()
        ' The comma in the first name checks separator handling: the XML keeps it, while the name
        ' reimported from the CSV comes back without it.
        NewPartners("Kovács, Béla", "Nagy Ádám")
        Dim dir = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Dim files = {"csv", "xml", "xls"}.Select(Function(e) Path.Combine(dir, "partnerek." & e)).ToArray()
        Using ui As New Ui
            ImportExport(ui, False, files)
            ' Each of the three exports is expected to report success once.
            Assert.Equal(3, ui.Texts.Where(Function(t) t = "Az exportálás sikerült!").Count())
        End Using
        Assert.Equal({"Kovács, Béla", "Nagy Ádám"}, XDocument.Load(files(1)).Root.Elements("partner").Select(Function(p) p.Element("nev").Value).ToArray())
        Dim xls As clsOleXlsManager = Nothing
        AppManager.InitExcel(xls, files(2))
        ' Rows(1)(1) is the second row, second column: Nagy Ádám.
        Assert.Equal("Nagy Ádám", xls.GetTable().Rows(1)(1))

        ' Every partner is deleted first, so only the CSV import can fill the table again.
        For Each p In DbManager.DbContext.partnerek.ToList()
            DbManager_Partnerek.DeleteById(p.id)
        Next
        Using ui As New Ui
            ImportExport(ui, True, files(0))
            Assert.Equal({"A partnerek importálása megtörtént!"}, ui.Texts.ToArray())
        End Using
        Assert.Equal({"Kovács Béla|6720|Szeged", "Nagy Ádám|6720|Szeged"}, Names())
    End Sub

    <Fact>
    Sub ImportCorrectedInItsWindowIsSavedFromThere()
        NewCompanyDb()
        ' GetTempFileName creates a file without this extension; the path with .csv appended is a
        ' new file that WriteAllLines creates.
        Dim file = Path.GetTempFileName() & ".csv"
        ' The name Kis Éva and postcode 9999 are the two values the correction window replaces.
        IO.File.WriteAllLines(file, {"1;Kis Éva;Szeged;Kárász u. 1.;9999;;;;;P1"})
        Using ui As New Ui
            ui.On(Of frmImportalandoPartnerekModositasa)(Sub(f)
                                                              ' Two cells of row 0 are double-clicked before
                                                              ' Betoltes; the saved partner carries the name given
                                                              ' in frmInputDialog and postcode 6720.
                                                              Ui.DoubleClick(f.ParnerekTabla, 2, 0)
                                                              Ui.DoubleClick(f.ParnerekTabla, 3, 0)
                                                              f.Betoltes.PerformClick()
                                                          End Sub)
            ui.On(Of frmInputDialog)(Sub(f)
                                         f.Value.Text = "Kiss Éva"
                                         f.OKButton.PerformClick()
                                     End Sub)
            ui.PickPostcode("6720")
            ImportExport(ui, True, file)
            Assert.Equal({"A partnerek importálása megtörtént!"}, ui.Texts.ToArray())
        End Using
        Assert.Equal({"Kiss Éva|6720|Szeged"}, Names())
    End Sub

    <Fact>
    Sub ImportCorrectionWindowExportsItsRows()
        NewCompanyDb()
        Dim file = Path.GetTempFileName() & ".csv"
        IO.File.WriteAllLines(file, {"1;Kiss Éva;Szeged;Kárász u. 1.;9999;;;;;P1", "2;Nagy Ádám;Szeged;Fő u. 2.;6720;;;;;P2"})
        Dim export = Path.GetTempFileName() & ".csv"
        Dim xls = Path.GetTempFileName() & ".xls"
        Using ui As New Ui
            ' Three paths are queued in order: the CSV export twice, then the XLS.
            For Each e In {export, export, xls}
                ui.Files.Enqueue(e)
            Next
            ui.On(Of frmImportalandoPartnerekModositasa)(Sub(f)
                                                              f.Export.PerformClick()
                                                              f.Export.PerformClick()
                                                              f.ExportalasTipusaXls.Checked = True
                                                              f.Export.PerformClick()
                                                              f.Close()
                                                          End Sub)
            ImportExport(ui, True, file)
            ' Texts containing "already exists" are left out before the comparison.
            Assert.Equal({"Az exportálás sikerült!", "Az exportálás sikerült!"}, ui.Texts.Where(Function(t) Not t.Contains("already exists")).ToArray())
        End Using
        ' Exported twice into one file, the rows stand there once; the sheet loads back field by field, twice over.
        Assert.Equal(2, IO.File.ReadAllLines(export).Where(Function(l) l.Contains("Szeged")).Count())
        Dim m As New clsPartnerImportManager
        ' And evaluates both calls, so both loads must succeed; the two entries expected
        ' afterwards show the second load leaving no duplicates.
        Assert.True(m.LoadXLS(xls) And m.LoadXLS(xls))
        Assert.Equal({"Kiss Éva|Szeged|P1", "Nagy Ádám|Szeged|P2"}, m.ImportalandoPartnerek.Cast(Of clsPartner)().Select(Function(p) p.Nev & "|" & p.Telepules & "|" & p.Partnerkod).ToArray())
    End Sub
End Class

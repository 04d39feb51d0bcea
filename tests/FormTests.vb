Imports midabex
Imports appCore

Public Class FormTests

    ''' <summary>A new item typed into the item window: Kiss Éva in Szeged, 400 g, with an occasional recipient.</summary>
    Private Shared Sub NewItemToKissEva(ByVal f As frmNewKuldemeny)
        f.editIrsz.Text = "6720"
        f.editTelepules.Text = "Szeged"
        f.editNev.Text = "Kiss Éva"
        f.editCim.Text = "Fő u. 1."
        f.editSuly.Text = "400"
        ' The fields are only filled and no button is pressed, so each caller decides whether to
        ' read the fee labels, press OK or close the window.
        f.cbK_AA.CheckState = CheckState.Checked
    End Sub

    <Fact>
    Sub NewItemWindowShowsTheFeeOfAWeightAndAServiceAndZeroBeyondTheBands()
        Dim fj = NewOpenList()
        ' Collects the base, service and total labels after the first entry, then the total again
        ' after the weight change, in that order.
        Dim shown As New List(Of String)
        Using ui As New Ui
            ' The handler reads the labels straight after setting the fields, with no button
            ' pressed, so the expected values rely on the labels being refreshed as the text
            ' changes.
            ui.On(Of frmNewKuldemeny)(Sub(f)
                                          NewItemToKissEva(f)
                                          shown.AddRange({f.labelAlapdij.Text, f.labelSzolgdij.Text, f.labelOsszesen.Text})
                                          ' 3000 g lies beyond the weight bands, and for that
                                          ' weight the total label is expected to read 0.
                                          f.editSuly.Text = "3000"
                                          shown.Add(f.labelOsszesen.Text)
                                          f.Close()
                                      End Sub)
            ' The tariff is handed to the calculator before MyShow opens the window whose labels
            ' the handler reads.
            Forms.frmNewKuldemeny.InitCalculator(Tarifa.ToString())
            Dim fjId = fj.id
            Forms.frmNewKuldemeny.MyShow(fjId, "", True, Nothing)
        End Using
        ' Worked: for 400 g the base fee reads 500 and the checked service 100, so the total is
        ' 500 + 100 = 600.
        Assert.Equal({"500", "100", "600", "0"}, shown.ToArray())
    End Sub

    <Fact>
    Sub ItemsWindowListsTheItemsWithTheirFullTrackingNumbers()
        Dim fj = NewOpenList()
        NewItem(fj)
        Dim rows As New List(Of String)
        Using ui As New Ui
            ui.On(Of frmKuldemenyek)(Sub(f)
                                         For Each r As DataGridViewRow In f.dgvKuldemenyek.Rows
                                             ' Each row is reduced to name, tracking number, extra
                                             ' services and label status joined by |, so one
                                             ' string compares a whole row.
                                             rows.Add(r.Cells("Nev").Value & "|" & r.Cells("ragszam").Value & "|" & r.Cells("tobbletszolgaltatasok").Value & "|" & r.Cells("cimirat").Value)
                                         Next
                                         f.Close()
                                     End Sub)
            Forms.frmKuldemenyek.MyShow(CObj(fj.id), Nothing)
        End Using
        ' The check digit is computed from 101 by the same AppManager.GetCdvFromRagszam the
        ' program uses, so only the fixed parts of the tracking number are written out.
        Assert.Equal({"Kiss Éva|CU4024AB0000101" & AppManager.GetCdvFromRagszam(101) & "6720001500|TV,UV|Nincs nyomtatva"}, rows.ToArray())
    End Sub

    ''' <summary>Shows the list's items window, does first there what is given, then modifies the first row, which is
    ''' confirmed.</summary>
    Private Shared Sub ModifyFirstRow(ByVal ui As Ui, ByVal fj As feladojegyzekek, Optional ByVal first As Action(Of frmKuldemenyek) = Nothing)
        ui.On(Of frmKuldemenyek)(Sub(f)
                                     ' The caller's extra steps run before the row is chosen, so
                                     ' any items they add already exist when row 0 is made
                                     ' current.
                                     If first IsNot Nothing Then first(f)
                                     ' Making a cell of row 0 current is what points btnModify at
                                     ' the first row.
                                     f.dgvKuldemenyek.CurrentCell = f.dgvKuldemenyek.Rows(0).Cells(3)
                                     f.btnModify.PerformClick()
                                     f.Close()
                                 End Sub)
        Forms.frmKuldemenyek.MyShow(CObj(fj.id), Nothing)
        ' The collected texts are compared as a whole, so the steps passed in as first must show
        ' no message of their own, only the modify confirmation.
        Assert.Equal({"Biztosan módosítja a tételt?"}, ui.Texts.ToArray())
    End Sub

    ''' <summary>Items to Kiss Éva as the items window makes them: a new one (400 g, occasional recipient), then "+ csomag" on
    ''' it (weight given), then the first row modified without the occasional recipient. Returns each item's type and fee.</summary>
    Private Shared Function NewPlusModify(ByVal megallapodas As String, ByVal suly As String) As String()
        ' The agreement code sets the pricing mode the two callers check: M2 for mode D and M1 for
        ' mode C.
        Dim fj = NewOpenList(megallapodas)
        Dim n = 0
        Using ui As New Ui
            ' frmCimiratnyomtatas is left with btn_kilep whenever it appears after an OK, so the
            ' chain of windows can carry on.
            ui.On(Of frmCimiratnyomtatas)(Sub(f) f.btn_kilep.PerformClick())
            ui.On(Of frmNewKuldemeny)(Sub(f)
                                          ' n counts the openings of frmNewKuldemeny in click
                                          ' order: 1 comes from btnNew, 2 from btnPlusCsomag and 3
                                          ' from the modification of row 0.
                                          n += 1
                                          If n = 1 Then
                                              NewItemToKissEva(f)
                                          ElseIf n = 2 Then
                                              ' For the companion parcel only the weight is typed;
                                              ' every other field is left as the window opens with
                                              ' it.
                                              f.editSuly.Text = suly
                                          Else
                                              ' The modification only unchecks the occasional
                                              ' recipient service; the callers check what that
                                              ' does to both fees.
                                              f.cbK_AA.CheckState = CheckState.Unchecked
                                          End If
                                          f.btnOK.PerformClick()
                                      End Sub)
            ModifyFirstRow(ui, fj, Sub(f)
                                       f.btnNew.PerformClick()
                                       f.btnPlusCsomag.PerformClick()
                                   End Sub)
        End Using
        ' Items are read back in id order as type and total fee, e.g. "D 354" for each of the two
        ' items in the mode D test.
        Return DbManager.DbContext.kuldemenyek.OrderBy(Function(k) k.id).ToList().Select(Function(k) k.tipus & " " & k.dij_osszesen).ToArray()
    End Function

    <Fact>
    Sub PlusParcelInModeDPricesBothItemsAsOneShipment()
        ' Net fees: 354 for each of a shipment's items (450 gross); the modification drops the occasional recipient's 79.
        Assert.Equal({"D 354", "D 354"}, NewPlusModify("M2", "300"))
    End Sub

    <Fact>
    Sub CompanionParcelIsPricedAgainWhenItsLeaderChanges()
        ' Mode C: the companion's fee falls from 173 (157 + 10 % for the occasional recipient) with its leader's service.
        Assert.Equal({"V 709", "K 157"}, NewPlusModify("M1", "1200"))
    End Sub

    ''' <summary>Three items to three recipients of an open list in mode D.</summary>
    Private Shared Function ThreeItems() As feladojegyzekek
        Dim fj = NewOpenList()
        For Each nev In {"Kiss Éva", "Nagy Ádám", "Szabó Béla"}
            ' Each item gets its own recipient name and is saved again, so sorting by id later
            ' gives Kiss Éva, Nagy Ádám, Szabó Béla.
            Dim k = NewItem(fj)
            k.cimzett_nev = nev
            DbManager_Kuldmenyek.SaveKuldmeny(k)
        Next
        Return fj
    End Function

    <Fact>
    Sub GroupSelectionFromARowColoursAndSelectsOnlyThoseRows()
        Dim fj = ThreeItems()
        Dim rows As String() = Nothing
        Using ui As New Ui
            ui.On(Of frmKuldemenyekMultiCheck)(Sub(f) f.btnOK.PerformClick())
            ui.On(Of frmKuldemenyek)(Sub(f)
                                         ' Row 1, Nagy Ádám, is current when btnMultiCheck is
                                         ' pressed; the expected result marks it and Szabó Béla
                                         ' below it, but not Kiss Éva above.
                                         f.dgvKuldemenyek.CurrentCell = f.dgvKuldemenyek.Rows(1).Cells(3)
                                         f.btnMultiCheck.PerformClick()
                                         ' Each row becomes name, selected flag and the background
                                         ' colour's Name, which for named colours reads e.g. White
                                         ' or GreenYellow.
                                         rows = f.dgvKuldemenyek.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("Nev").Value) & "|" & r.Selected & "|" & r.DefaultCellStyle.BackColor.Name).ToArray()
                                         f.Close()
                                     End Sub)
            Forms.frmKuldemenyek.MyShow(CObj(fj.id), Nothing)
            ' The one text shown is the count of marked items, 2.
            Assert.Equal({"Kijelölt tételek száma: 2"}, ui.Texts.ToArray())
        End Using
        Assert.Equal({"Kiss Éva|False|White", "Nagy Ádám|True|GreenYellow", "Szabó Béla|True|GreenYellow"}, rows)
    End Sub

    <Fact>
    Sub ItemsLeftAfterDeletingAGroupSelectionCanBeModified()
        Dim fj = ThreeItems()
        Dim shown As String = Nothing
        Using ui As New Ui
            ui.On(Of frmKuldemenyekMultiCheck)(Sub(f) f.btnOK.PerformClick())
            ui.On(Of frmNewKuldemeny)(Sub(f)
                                          shown = f.editNev.Text
                                          f.Close()
                                      End Sub)
            ui.On(Of frmKuldemenyek)(Sub(f)
                                         ' The same two rows are marked as in the test above,
                                         ' deleted after the confirmation, and btnModify then acts
                                         ' on what is left.
                                         f.dgvKuldemenyek.CurrentCell = f.dgvKuldemenyek.Rows(1).Cells(3)
                                         f.btnMultiCheck.PerformClick()
                                         f.btnDelete.PerformClick()
                                         f.btnModify.PerformClick()
                                         f.Close()
                                     End Sub)
            Forms.frmKuldemenyek.MyShow(CObj(fj.id), Nothing)
            Assert.Equal({"Kijelölt tételek száma: 2", "Biztosan törli a küldeményt/küldeményeket?", "2 küldemény törölve!"}, ui.Texts.ToArray())
        End Using
        ' Kiss Éva is the only item left, so the modify window opens with her name.
        Assert.Equal("Kiss Éva", shown)
    End Sub

    <Fact>
    Sub ItemModifiedToANewRecipientAddsThePartner()
        Dim fj = ThreeItems()
        Using ui As New Ui
            ui.On(Of frmNewKuldemeny)(Sub(f)
                                          ' Only the name changes; postcode and town are not typed
                                          ' here, so the partner's 6720 Szeged comes from the item
                                          ' being modified.
                                          f.editNev.Text = "Kovács Péter"
                                          f.btnOK.PerformClick()
                                      End Sub)
            ModifyFirstRow(ui, fj)
        End Using
        ' Exactly one partner is expected, so the modification adds a partner for the new name and
        ' no other.
        Assert.Equal({"Kovács Péter|6720|Szeged"}, DbManager.DbContext.partnerek.ToList().Select(Function(p) p.nev & "|" & p.irsz & "|" & p.telepules).ToArray())
    End Sub

    <Fact>
    Sub ItemsAreExportedInEachFormatAndTheCsvImportsAgain()
        Dim fj = ThreeItems()
        ' A folder named by a new GUID keeps these exports apart from those of other runs.
        Dim dir = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Dim files = {"CSV", "XML", "XLS"}.Select(Function(e) Path.Combine(dir, "kuldemenyek." & e)).ToArray()
        Dim n = 0
        Using ui As New Ui
            ui.On(Of frmExportKuldemenyek)(Sub(f)
                                               ' Calls 0 to 2 export to the CSV, XML and XLS files;
                                               ' call 3 wraps round to the CSV and checks rbImport
                                               ' instead.
                                               Dim file = files(n Mod 3)
                                               f.rbImport.Checked = n = 3
                                               ' Format buttons are found by name: rbFileType_CSV
                                               ' and rbFileType_XML come from the extension, but
                                               ' the third is rbFileTypeXLS, with no underscore.
                                               CType(f.Controls.Find(If(n = 2, "rbFileTypeXLS", "rbFileType_" & Path.GetExtension(file).Substring(1)), True)(0), RadioButton).Checked = True
                                               f.editFileName.Text = file
                                               ' n is raised before btnStart, so the next opening
                                               ' takes the next file even if this run closes the
                                               ' window.
                                               n += 1
                                               f.btnStart.PerformClick()
                                               ' Closed here only if btnStart left the window open.
                                               If f.Visible Then f.Close()
                                           End Sub)
            ui.On(Of frmKuldemenyek)(Sub(f)
                                         For i = 1 To 3
                                             f.btnExport.PerformClick()
                                         Next
                                         ' Every stored item goes through DeleteKiseroCsomagByIds
                                         ' before the fourth btnExport click imports the CSV back.
                                         For Each k In DbManager.DbContext.kuldemenyek.ToList()
                                             DbManager_Kuldmenyek.DeleteKiseroCsomagByIds(CStr(k.id))
                                         Next
                                         f.btnExport.PerformClick()
                                         f.Close()
                                     End Sub)
            Forms.frmKuldemenyek.MyShow(CObj(fj.id), Nothing)
            Assert.Equal({"Exportálás kész!", "Exportálás kész!", "Exportálás kész!", "A küldemények importálása megtörtént!"}, ui.Texts.ToArray())
        End Using
        ' The XML holds one sor element per item, three in all.
        Assert.Equal(3, XDocument.Load(files(1)).Root.Elements("sor").Count())
        Dim xls As clsOleXlsManager = Nothing
        AppManager.InitExcel(xls, files(2))
        ' Rows(2)(1) is the third row, second column: Szabó Béla, the last of the three items.
        Assert.Equal("Szabó Béla", xls.GetTable().Rows(2)(1))
        Assert.Equal({"Kiss Éva", "Nagy Ádám", "Szabó Béla"}, DbManager.DbContext.kuldemenyek.OrderBy(Function(k) k.id).Select(Function(k) k.cimzett_nev).ToArray())
    End Sub

    <Fact>
    Sub ItemSearchTypedLetterByLetterStaysInTheChosenColumn()
        Dim fj = ThreeItems()
        Dim counts As New List(Of Integer)
        Using ui As New Ui
            ui.On(Of frmKuldemenyek)(Sub(f)
                                         ' The name column is made current before typing, so the
                                         ' filter runs on it; "N" and then "Na" each leave only
                                         ' Nagy Ádám of the three names.
                                         f.dgvKuldemenyek.CurrentCell = f.dgvKuldemenyek.Rows(0).Cells("Nev")
                                         For Each c In "Na"
                                             f.editFind.Text &= c
                                             counts.Add(f.dgvKuldemenyek.Rows.Count)
                                         Next
                                         f.Close()
                                     End Sub)
            Forms.frmKuldemenyek.MyShow(CObj(fj.id), Nothing)
        End Using
        Assert.Equal({1, 1}, counts.ToArray())
    End Sub
End Class

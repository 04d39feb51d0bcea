Imports midabex
Imports appCore

''' <summary>The jobs that slips in the given code touched.</summary>
Public Class SlipTests

    ''' <summary>
    ''' The Ui timer answers both windows while ShowDialog blocks. The fee table window that the
    ''' button opens is closed as soon as it shows. The test then reads dijtablazat.html from the
    ''' program's directory, so the button must have written that file there. Tarifa's ENY service
    ''' has dij -1, a base of 10000/200 and a minimum of 1%, and the asserts look for that minimum
    ''' written as a percent.
    ''' </summary>
    <Fact>
    Sub FeeTableShowsATieredPercentFeeAsPercent()
        NewOpenList()
        Using ui As New Ui
            ' Actions are keyed by form type name, so the order of the On calls does not matter,
            ' only that they come before ShowDialog.
            ui.On(Of frmDijtablazat)(Sub(f) f.Close())
            ui.On(Of frmSecuredData)(Sub(f)
                                         f.btnDijtablazat.PerformClick()
                                         f.Close()
                                     End Sub)
            Forms.frmSecuredData.ShowDialog()
        End Using
        Dim html = File.ReadAllText(Path.Combine(My.Application.Info.DirectoryPath, "dijtablazat.html"))
        Assert.Contains("minimum: 1 %", html)
        Assert.Contains("Alapdíj: 10000 Ft-ig 200 Ft", html)
    End Sub

    <Fact>
    Sub DeletingACompanionRepricesItsLeader()
        ' M1 is the agreement with mode C.
        Dim fj = NewOpenList("M1")
        Dim ctx = DbManager.DbContext
        ' Leader 15 and its companion 5: 400 g + 1200 g price the leader in the 2000 g band; alone it falls to the 500 g band (net 394).
        For Each k In {New kuldemenyek With {.id = 5, .tipus = "K", .id_vezer = 15, .suly = 1200, .cimirat_nyomtatva = "N", .szolgaltatasok = "<szolgaltatasok><suly>1200</suly></szolgaltatasok>"},
                       New kuldemenyek With {.id = 15, .tipus = "V", .id_vezer = 15, .suly = 400, .dij_osszesen = 900, .cimirat_nyomtatva = "N", .szolgaltatasok = "<szolgaltatasok><suly>400</suly><osszsuly>1600</osszsuly></szolgaltatasok>"}}
            ' Both items are added before the list is set, and one SaveChanges stores them and
            ' their links together.
            ctx.AddTokuldemenyek(k)
            k.feladojegyzekek = fj
        Next
        ctx.SaveChanges()
        Using ui As New Ui
            ui.On(Of frmKuldemenyek)(Sub(f)
                                         ' Selects a cell in the row whose first column holds id
                                         ' 5, the companion, so that Delete acts on that item and
                                         ' not on its leader 15.
                                         f.dgvKuldemenyek.Rows.Cast(Of DataGridViewRow)().First(Function(r) CInt(r.Cells(0).Value) = 5).Cells(1).Selected = True
                                         f.btnDelete.PerformClick()
                                         f.Close()
                                     End Sub)
            Forms.frmKuldemenyek.MyShow(CObj(fj.id), Nothing)
        End Using
        ' Before the delete the leader's stored total was 900, the 2000 g band's fee, so 394 shows
        ' that the total was recomputed from the leader's own weight.
        Assert.Equal(394.0, DbManager_Kuldmenyek.GetKuldemenyById(15).dij_osszesen.Value)
    End Sub

    <Fact>
    Sub EmailSettingsKeepSslWhenSavedAgain()
        ' SSL is stored as YES before the dialog opens, and OK is clicked without any change, so
        ' the assert checks that a load and a save leave SSL as it was.
        AppManager.SetConfigData("SMTP_SERVER", "smtp.example.hu", True)
        AppManager.SetConfigData("SMTP_AUTH", "YES", True)
        AppManager.SetConfigData("SMTP_SSL", "YES", True)
        Using ui As New Ui
            ui.On(Of frmSettingsEMail)(Sub(f) f.btnOK.PerformClick())
            Forms.frmSettingsEMail.MyShow(Nothing)
        End Using
        Assert.Equal("YES", AppManager.GetConfigData("SMTP_SSL", True))
    End Sub

    <Fact>
    Sub NewItemOffersOnlyTheDeliveryServicesOfTheTown()
        ' Uses the default agreement M2.
        Dim fjId = NewOpenList().id
        Dim enabled As Boolean() = Nothing
        Using ui As New Ui
            ui.On(Of frmNewKuldemeny)(Sub(f)
                                          ' Debrecen 4032 has afternoon delivery (bit 1) but no Saturday delivery (bit 2).
                                          f.editIrsz.Text = "4032"
                                          f.editTelepules.Text = "Debrecen"
                                          f.editNev.Text = "Kiss Éva"
                                          f.editCim.Text = "Fő u. 1."
                                          ' The Enabled states are copied inside the action, after
                                          ' the address is typed, because the form is closed right
                                          ' after.
                                          enabled = {f.cbK_DU.Enabled, f.cbK_MSZ.Enabled}
                                          f.Close()
                                      End Sub)
            ' The calculator is fed the same fee table that VedettAdat puts into both agreements.
            Forms.frmNewKuldemeny.InitCalculator(Tarifa.ToString())
            Forms.frmNewKuldemeny.MyShow(fjId, "", True, Nothing)
        End Using
        Assert.Equal({True, False}, enabled)
    End Sub
    ''' <summary>frmModKuldemenyek's K_UV_OSSZEG tag misses frmNewKuldemeny's Case "K_UV", but the general branch copies the
    ''' amount and the items still move to the CU range: that slip gives no wrong result here and stays.</summary>
    <Fact>
    Sub BulkCashOnDeliveryMovesTheItemsToTheCuRange()
        Dim fj = NewOpenList()
        ' An amount of 0 makes NewItem draw both numbers from the CE range, so the final assert
        ' can only pass if the bulk change moves them.
        Dim ids = {NewItem(fj, 0).id, NewItem(fj, 0).id}
        ' SelectedIDs lives on a shared form instance, so it is cleared before and after the test
        ' to keep ids from leaking between tests.
        Forms.frmKuldemenyekMultiCheck.SelectedIDs.Clear()
        Forms.frmKuldemenyekMultiCheck.SelectedIDs.AddRange(ids)
        Using ui As New Ui
            ui.On(Of frmKuldemenyek)(Sub(f)
                                         ' Modify opens the item form and the bulk form, and each
                                         ' is answered when it shows. The amount 2000 is entered
                                         ' in the item form, and the check box is set in the bulk
                                         ' form.
                                         f.btnModify.PerformClick()
                                         f.Close()
                                     End Sub)
            ui.On(Of frmNewKuldemeny)(Sub(f)
                                          f.cbK_UV.CheckState = CheckState.Checked
                                          f.editK_UV.Text = "2000"
                                          f.btnOK.PerformClick()
                                      End Sub)
            ui.On(Of frmModKuldemenyek)(Sub(f)
                                            f.cbK_UV.CheckState = CheckState.Checked
                                            f.btnOK.PerformClick()
                                        End Sub)
            Forms.frmKuldemenyek.MyShow(CObj(fj.id), Nothing)
        End Using
        Forms.frmKuldemenyekMultiCheck.SelectedIDs.Clear()
        Dim items = DbManager_Kuldmenyek.ListKuldemenyekByIDs(String.Join(",", ids))
        ' Each item's range row must now have type CU.
        Assert.Equal({"CU", "CU"}, items.Select(Function(k) k.ragszamok.tipus).ToArray())
    End Sub
End Class

Imports midabex
Imports appCore

Public Class FormTests

    <Fact>
    Sub NewItemWindowShowsTheFeeOfAWeightAndAServiceAndZeroBeyondTheBands()
        Dim fj = NewOpenList()
        Dim shown As New List(Of String)
        Using ui As New Ui
            ui.On(Of frmNewKuldemeny)(Sub(f)
                                          f.editIrsz.Text = "6720"
                                          f.editTelepules.Text = "Szeged"
                                          f.editNev.Text = "Kiss Éva"
                                          f.editCim.Text = "Fő u. 1."
                                          f.editSuly.Text = "400"
                                          f.cbK_AA.CheckState = CheckState.Checked
                                          shown.AddRange({f.labelAlapdij.Text, f.labelSzolgdij.Text, f.labelOsszesen.Text})
                                          f.editSuly.Text = "3000"
                                          shown.Add(f.labelOsszesen.Text)
                                          f.Close()
                                      End Sub)
            Forms.frmNewKuldemeny.InitCalculator(Tarifa.ToString())
            Dim fjId = fj.id
            Forms.frmNewKuldemeny.MyShow(fjId, "", True, Nothing)
        End Using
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
                                             rows.Add(r.Cells("Nev").Value & "|" & r.Cells("ragszam").Value & "|" & r.Cells("tobbletszolgaltatasok").Value & "|" & r.Cells("cimirat").Value)
                                         Next
                                         f.Close()
                                     End Sub)
            Forms.frmKuldemenyek.MyShow(CObj(fj.id), Nothing)
        End Using
        Assert.Equal({"Kiss Éva|CU4024AB0000101" & AppManager.GetCdvFromRagszam(101) & "6720001500|TV,UV|Nincs nyomtatva"}, rows.ToArray())
    End Sub
End Class

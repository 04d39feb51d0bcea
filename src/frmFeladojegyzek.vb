''' <summary>
''' The company's posting lists: open ones first, then by closing and opening date. Opens, modifies, deletes, closes,
''' prints and exports lists, and opens their items and their electronic posting list.
''' </summary>
Friend Class frmFeladojegyzek
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs after login: loads the lists of the company database chosen there.
    ''' </summary>
    Public Sub InitFrom()
        ReloadGrid()
    End Sub

    ''' <summary>
    ''' Returns 0 when no cell is selected, which the other handlers treat as no list; otherwise it
    ''' returns the id in column 0 of the row holding the first selected cell, whichever column was
    ''' clicked.
    ''' </summary>
    Private Function SelectedId() As Integer
        If dgvFeladojegyzekek.SelectedCells.Count = 0 Then Return 0
        Return CInt(dgvFeladojegyzekek.Rows(dgvFeladojegyzekek.SelectedCells(0).RowIndex).Cells(0).Value)
    End Function

    ''' <summary>
    ''' Fills the grid from the database and selects the list with the given id, else the first one.
    ''' </summary>
    Private Sub ReloadGrid(Optional ByVal selectId As Integer = 0)
        ' The context is shared with other forms, so the query runs with OverwriteChanges: lists
        ' already tracked take the values now in the database instead of their cached ones.
        Dim query = CType(DbManager.DbContext.feladojegyzekek, Objects.ObjectQuery(Of feladojegyzekek))
        ' Descending on allapot puts "N" (open) before "L" (closed); after that the latest closing
        ' date and then the latest opening date come first.
        Dim lists = query.Execute(Objects.MergeOption.OverwriteChanges).OrderByDescending(Function(f) f.allapot).ThenByDescending(Function(f) f.datum_zaras).ThenByDescending(Function(f) f.datum_nyitas).ToList()
        ' Rows are added unbound, so that an empty date is an empty cell (Nothing), not DBNull.
        dgvFeladojegyzekek.Rows.Clear()
        For Each f In lists
            ' Cell order must match the grid's columns. Column 0 holds the id that SelectedId
            ' reads, and the state column shows "Nyitott" only for allapot "N"; any other value
            ' reads as "Lezárt".
            dgvFeladojegyzekek.Rows.Add(f.id, f.jegyzeknev, f.datum_feladas, f.datum_nyitas, f.datum_zaras, If(f.allapot = "N", "Nyitott", "Lezárt"),
                       If(f.e_jegyzek_allapot = "E", "E-mailben elküldve", If(f.e_jegyzek_allapot = "A", "Adathordozón", "Nem készült")))
        Next
        For Each r As DataGridViewRow In dgvFeladojegyzekek.Rows
            If CInt(r.Cells(0).Value) = selectId Then r.Cells(1).Selected = True
        Next
        ' Called directly so the labels and buttons follow the reloaded data even when the
        ' selection itself did not change.
        dgvFeladojegyzekek_SelectionChanged(dgvFeladojegyzekek, New EventArgs)
    End Sub

    Private Sub dgvFeladojegyzekek_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dgvFeladojegyzekek.SelectionChanged
        Dim id = SelectedId()
        ' Open state is read back from the display text, so it depends on the "Nyitott" label
        ' written in ReloadGrid.
        Dim nyitott = id > 0 AndAlso CStr(dgvFeladojegyzekek.Rows(dgvFeladojegyzekek.SelectedCells(0).RowIndex).Cells("allapot").Value) = "Nyitott"
        btnModify.Enabled = nyitott
        btnLezaras.Enabled = nyitott
        ' The electronic posting list is offered only for closed lists.
        btnEFeladojegyzek.Enabled = id > 0 AndAlso Not nyitott
        btnDelete.Enabled = id > 0
        btnKuldemenyek.Enabled = id > 0
        btnPrint.Enabled = id > 0
        btnExport.Enabled = id > 0
        lbFelado.Text = "" : lbFeladoCim.Text = "" : lbFelvevohely.Text = "" : lbDarab.Text = ""
        If id = 0 Then Exit Sub
        Dim info As DataTable = DbManager.ListKuldemenyCountsByFeladoJegyzek(id)
        ' With no count row the labels stay empty.
        If info.Rows.Count = 0 Then Exit Sub
        With info.Rows(0)
            lbFelado.Text = If(.Item("nev") Is DBNull.Value, "", CStr(.Item("nev")))
            lbFeladoCim.Text = If(.Item("felado_cim") Is DBNull.Value, "", CStr(.Item("felado_cim")))
            lbFelvevohely.Text = If(.Item("felvevohely") Is DBNull.Value, "", CStr(.Item("felvevohely")))
            ' A missing count shows as "0 db".
            lbDarab.Text = If(.Item("darab") Is DBNull.Value, 0, .Item("darab")) & " db"
        End With
    End Sub

    Private Sub btnNew_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNew.Click
        If frmNewJegyzek.OpenNewJegyzek(0, Me) = System.Windows.Forms.DialogResult.OK Then
            ' The newly saved list is taken to be the one with the highest id, so it is selected
            ' after the reload.
            ReloadGrid(DbManager.DbContext.feladojegyzekek.Max(Function(f) f.id))
        End If
    End Sub

    Private Sub btnModify_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnModify.Click
        Dim id = SelectedId()
        If frmNewJegyzek.OpenNewJegyzek(id, Me) = System.Windows.Forms.DialogResult.OK Then ReloadGrid(id)
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.Click
        If MsgBox("Biztosan törli a feladójegyzéket a küldeményeivel együtt?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Feladójegyzék törlése") = MsgBoxResult.Yes Then
            DbManager_FeladoJegyzek.DeleteByID(SelectedId())
            ' No id is passed, since the deleted list no longer exists.
            ReloadGrid()
        End If
    End Sub

    Private Sub btnKuldemenyek_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnKuldemenyek.Click
        Dim id = SelectedId()
        frmKuldemenyek.MyShow(id, Me)
        ' Reloads with the same id so the list stays selected and its count is read again.
        ReloadGrid(id)
    End Sub

    Private Sub dgvFeladojegyzekek_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvFeladojegyzekek.CellDoubleClick
        ' RowIndex -1 is the header row, so double-clicking a header does not open items.
        If e.RowIndex > -1 Then btnKuldemenyek_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Closes the open list, then sends the recipients their notice and makes the electronic posting list when the
    ''' settings ask for it.
    ''' </summary>
    Private Sub btnLezaras_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnLezaras.Click
        Dim id = SelectedId()
        Dim fj = DbManager_FeladoJegyzek.GetFeladoJegyzekById(id)
        fj.allapot = "L"
        fj.datum_zaras = Now
        ' Saved before the notices and the electronic list, so both run against the closed state
        ' and closing date.
        DbManager_FeladoJegyzek.SaveFeladoJegyzek(fj)
        ' Only the exact value "YES" turns either step on.
        If AppManager.GetConfigData("IS_SEND_EMAIL_FJCLOSE") = "YES" Then AppManager.SendEmailToCimzett(fj)
        If AppManager.GetConfigData("IS_MAKE_EJEGYZEK_SILENT") = "YES" Then frmEfeladojegyzek.MyShow(id, EFeladoJegyzekMode.Silent, Me, True)
        ReloadGrid(id)
    End Sub

    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrint.Click
        frmJegyzeknyomtat.MyShow(SelectedId(), Me)
    End Sub

    Private Sub btnEFeladojegyzek_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEFeladojegyzek.Click
        Dim id = SelectedId()
        frmEfeladojegyzek.MyShow(id, EFeladoJegyzekMode.Normal, Me, True)
        ReloadGrid(id)
    End Sub

    Private Sub btnExport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExport.Click
        ' Exports the grid itself, so the state columns go out as display texts, not as the stored
        ' codes.
        frmExportGrid.MyShow(dgvFeladojegyzekek, Me)
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class

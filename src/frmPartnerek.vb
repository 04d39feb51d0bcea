''' <summary>
''' Shows the partners from DbManager.DbContext.partnerek in a grid and lets the user add, modify,
''' delete and import partners, and filter them by the selected column. ReloadGrid fills the grid
''' and stores each partner entity in its row's Tag. editFind_TextChanged rebuilds the filtered view
''' from those Tags. After any change, the handlers reload the grid, reapply the filter if the
''' search box has text, and reselect a row by the partner id kept in column 0.
''' </summary>
Friend Class frmPartnerek
  
  Private Const listHeads As String = ">Srsz.|<Partnerkód|<Név|>Irsz.|<Település|<Cím|<E-mail|<Telefon|<Ügyféladat 1|<Ügyféladat 2"
  Private Const listWidths As String = "500,1500,2500,800,1500,3000,2000,2000,4000,4000"
  Dim colFindFrom As Integer
  Dim colSearchFrom As Integer
  Dim MinWidth As Integer
  Dim MinHeight As Integer
  Dim PrevWidth As Integer
  Dim PrevHeight As Integer

  ''' <summary>
  ''' With no list given, loads every partner ordered by name. Rows are added in grid column order,
  ''' with the id first, because other methods read the id from Cells(0).
  ''' </summary>
  Private Sub ReloadGrid(Optional ByVal partnerList As List(Of partnerek) = Nothing)

    If partnerList Is Nothing Then partnerList = (From p As partnerek In DbManager.DbContext.partnerek
                                                  Order By p.nev
                                                  Select p).ToList

    dgvPartnerek.Rows.Clear()
    Dim partner As partnerek
    For Each partner In partnerList
      dgvPartnerek.Rows.Add(partner.id, partner.partnerkod, partner.nev, partner.irsz, partner.telepules, partner.cim, partner.email, partner.telefon, partner.ugyfeladat1, partner.ugyfeladat2)
      ' Rows.Add appends, so the last row is the one just added; its Tag lets the filter collect
      ' the entities without querying again.
      dgvPartnerek.Rows(dgvPartnerek.Rows.Count - 1).Tag = partner
    Next

    ' Modify and Delete act on SelectedCells(0), so they are enabled only when at least one row
    ' exists.
    btnModify.Enabled = dgvPartnerek.Rows.Count > 0
    btnDelete.Enabled = btnModify.Enabled

  End Sub
  ''' <summary>
  ''' Marks the cell in colindex as selected in each row whose column-0 id equals iID; iID is not
  ''' changed despite ByRef.
  ''' </summary>
  Private Sub GotoID(ByRef iID As Integer, ByVal colindex As Integer)
    For Each DataGridViewRow As DataGridViewRow In dgvPartnerek.Rows
      If DataGridViewRow.Cells(0).Value = iID Then
        DataGridViewRow.Cells(colindex).Selected = True
      End If
    Next
  End Sub
  Private Sub btnClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnClose.Click

    Me.Close()

  End Sub
  Private Sub btnDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnDelete.Click

    Dim idt As Integer = 0
    Dim colIndex As Integer = 1

    If MsgBox("Biztosan törli a partnert?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Partner törlése") = MsgBoxResult.Yes Then

      ' Remembers the partner on the next row so the selection can move to it after the reload.
      ' For example, with 5 rows and row 3 selected, 4 < 5, so row 4's id is kept. When the last
      ' row is deleted, idt stays 0 and nothing is reselected.
      If dgvPartnerek.SelectedCells(0).RowIndex + 1 < dgvPartnerek.RowCount Then
        idt = dgvPartnerek.Rows(dgvPartnerek.SelectedCells(0).RowIndex + 1).Cells(0).Value
        colIndex = dgvPartnerek.SelectedCells(0).ColumnIndex
      End If

      DbManager_Partnerek.DeleteById(dgvPartnerek.Rows(dgvPartnerek.SelectedCells(0).RowIndex).Cells(0).Value)

      ' Reloading clears the filter, so the search is run again when the box has text.
      ReloadGrid()

      If Not String.IsNullOrEmpty(editFind.Text) Then editFind_TextChanged(editFind, New System.EventArgs)

      If idt > 0 Then GotoID(idt, colIndex)

      MsgBox("Partner törölve!", MsgBoxStyle.Information, "Partner törlése")

    End If

  End Sub
  Private Sub btnExport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnExport.Click

    ' Opens the import form modally, then refreshes the grid once it closes.
    Dim form As New frmPartnerimport
    form.ShowDialog()
    ReloadGrid()
    If Not String.IsNullOrEmpty(editFind.Text) Then editFind_TextChanged(editFind, New System.EventArgs)
    form.Dispose()
    form = Nothing

  End Sub
  Private Sub btnModify_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnModify.Click

    If frmNewPartner.MyShow(dgvPartnerek.Rows(dgvPartnerek.SelectedCells(0).RowIndex).Cells(0).Value, Me) = Windows.Forms.DialogResult.OK Then
      ' Selection is restored by the partner's id and column.
      Dim colID As Short = CShort(dgvPartnerek.SelectedCells(0).ColumnIndex)
      ' The id is read before ReloadGrid clears the rows.
      Dim idt As Integer = dgvPartnerek.Rows(dgvPartnerek.SelectedCells(0).RowIndex).Cells(0).Value
      ReloadGrid()
      If Not String.IsNullOrEmpty(editFind.Text) Then editFind_TextChanged(editFind, New System.EventArgs)
      GotoID(idt, colID)
    End If

  End Sub
  Private Sub btnNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnNew.Click

    Dim maxId As Integer

    ' An id of 0 opens the editor for a new partner.
    If frmNewPartner.MyShow(0, Me) = Windows.Forms.DialogResult.OK Then
      ReloadGrid()
      ' Takes the new partner to be the one with the largest id, then selects its code column.
      maxId = (From p As partnerek In DbManager.DbContext.partnerek Select p.id).Max
      For Each DataGridViewRow As DataGridViewRow In dgvPartnerek.Rows
        If CInt(DataGridViewRow.Cells(0).Value) = maxId Then
          DataGridViewRow.Cells(1).Selected = True
          Exit For
        End If
      Next
    End If

  End Sub
  Private Sub cbFind_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbFind.CheckStateChanged

    ' Switching between contains and prefix matching runs the filter again.
    editFind_TextChanged(editFind, New System.EventArgs)

  End Sub
  Private Sub editFind_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles editFind.TextChanged

    Dim partnerList As New List(Of partnerek)
    Dim contains As Boolean
    Dim colIndex As Integer = 1
    ' The column is captured before ReloadGrid clears the selection, and it defaults to column 1
    ' (the partner code).
    If dgvPartnerek.SelectedCells.Count > 0 Then colIndex = dgvPartnerek.SelectedCells(0).ColumnIndex

    ReloadGrid()

    For Each DataGridViewRow As DataGridViewRow In dgvPartnerek.Rows
      If Not DataGridViewRow.Cells(colIndex).Value Is Nothing Then
        If cbFind.Checked Then
          ' The comparison ignores case. For example, with the box checked "vác" matches "Kovács";
          ' unchecked, only "ko" would match it, as a prefix.
          contains = DataGridViewRow.Cells(colIndex).Value.ToString.ToUpper.Contains(editFind.Text.ToUpper)
        Else
          contains = DataGridViewRow.Cells(colIndex).Value.ToString.ToUpper.StartsWith(editFind.Text.ToUpper)
        End If
        If contains Then partnerList.Add(DataGridViewRow.Tag)
      End If
    Next

    ' If nothing matches or the text is empty, the full list from the reload stays in the grid.
    If partnerList.Count <> 0 And Not String.IsNullOrEmpty(editFind.Text) Then ReloadGrid(partnerList)

    If dgvPartnerek.RowCount > 0 Then
      ' Keeping the current cell in the same column makes the next filter search that column
      ' again.
      dgvPartnerek.CurrentCell = dgvPartnerek.Rows(0).Cells(colIndex)
    End If

  End Sub
  Private Sub editFind_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles editFind.KeyDown

    Dim KeyCode As Short = eventArgs.KeyCode
    Dim Shift As Short = eventArgs.KeyData \ &H10000
    Select Case KeyCode
      Case System.Windows.Forms.Keys.F3
        ' F3 stores the row after the selection in colSearchFrom and reruns the filter.
        If dgvPartnerek.SelectedCells.Count > 0 Then colSearchFrom = dgvPartnerek.SelectedCells(0).RowIndex + 1
        editFind_TextChanged(editFind, New System.EventArgs)
      Case System.Windows.Forms.Keys.Escape
        editFind.Text = ""
        editFind_TextChanged(editFind, New System.EventArgs)
    End Select

  End Sub
  Private Sub frmPartnerek_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

    ' Columns come from the form's own definitions, which ReloadGrid fills by position.
    dgvPartnerek.AutoGenerateColumns = False
    ReloadGrid()

  End Sub
  Private Sub frmPartnerek_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize


  End Sub
  Private Sub dgvPartnerek_SelChange(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)


  End Sub

End Class

''' <summary>
''' Dialog that marks rows in frmKuldemenyek.dgvKuldemenyek by one of five modes: from, up to, a
''' typed number range, all, or none. The chosen radio button sets SelectType. OK then walks every
''' grid row and passes each to RowSelect, which colours the row, selects or deselects it, and keeps
''' SelectedIDs in step with the row's first-cell value. The number of collected IDs is shown before
''' the dialog closes.
''' </summary>
Friend Class frmKuldemenyekMultiCheck
  Inherits System.Windows.Forms.Form

  Dim SelectFont As New Font("Arial", 8, FontStyle.Bold)
  Dim UnSelectFont As New Font("Arial", 8)

  Private Enum TMultiCheckType
    mctFromThis
    mctToThis
    mctSorszam
    mctCheckAll
    mctUncheckAll
  End Enum

  Dim SelectType As TMultiCheckType
 
  Public SelectedIDs As New List(Of Integer)
  Dim CheckResult As TMultiCheckType



  Private Sub btnCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCancel.Click
    Close()
  End Sub

  Private Sub btnOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnOK.Click

    Dim RowIndex As Integer

    Dim lowerIndexRange, higherIndexRange As Integer

    ' This is the 1-based position of the first selected cell's row in the main grid. That grid
    ' must have at least one selected cell, or SelectedCells(0) throws.
    RowIndex = frmKuldemenyek.dgvKuldemenyek.SelectedCells(0).RowIndex + 1

    SelectedIDs.Clear()


    Cursor = Cursors.WaitCursor
    For Each row As DataGridViewRow In frmKuldemenyek.dgvKuldemenyek.Rows
      Select Case SelectType
        Case TMultiCheckType.mctFromThis
          RowSelect(row, row.Index + 1 >= RowIndex)
        Case TMultiCheckType.mctToThis
          RowSelect(row, row.Index + 1 <= RowIndex)
        Case TMultiCheckType.mctSorszam
          lowerIndexRange = -1
          higherIndexRange = -1
          ' The non-short-circuit And runs both parses. If either box is empty or not a number,
          ' the loop exits on the first row, so no row changes and SelectedIDs stays empty.
          If (Integer.TryParse(_editRagszam_0.Text, lowerIndexRange) And Integer.TryParse(_editRagszam_1.Text, higherIndexRange)) Then
            ' The range is accepted in either order. For example, 5 and 2 select rows at positions
            ' 2 through 5, and so do 2 and 5.
            RowSelect(row, (((lowerIndexRange) <= (row.Index + 1)) And ((row.Index + 1) <= (higherIndexRange))) Or (((lowerIndexRange) >= (row.Index + 1)) And ((row.Index + 1) >= (higherIndexRange))))
          Else
            Cursor = Cursors.Arrow
            MsgBox("Hibás számtartomány!", MsgBoxStyle.Exclamation, "Kijelölés")
            Exit Sub
          End If
        Case TMultiCheckType.mctCheckAll
          RowSelect(row, True)
        Case TMultiCheckType.mctUncheckAll
          RowSelect(row, False)
      End Select
    Next
    Cursor = Cursors.Arrow
    MsgBox("Kijelölt tételek száma: " & CStr(SelectedIDs.Count), MsgBoxStyle.Information, "Kijelölés")
    Close()


  End Sub

  Private Sub editRagszam_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
    rbIndexRange_2.Checked = True
  End Sub

  Private Sub editRagszam_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles _editRagszam_1.KeyPress, _editRagszam_0.KeyPress
    ' Typing in either range box switches the mode to the range option.
    If Not rbIndexRange_2.Checked Then rbIndexRange_2.Checked = True
    Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))
    ' Control characters below 32, such as Backspace, pass through. Any other non-digit becomes 0
    ' and is swallowed, so only digits get typed.
    If KeyAscii >= 32 And (KeyAscii < 48 Or KeyAscii > 57) Then KeyAscii = 0
    eventArgs.KeyChar = Chr(KeyAscii)
    If KeyAscii = 0 Then
      eventArgs.Handled = True
    End If
  End Sub

  Private Sub rbFromThis_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbFromThis_0.CheckedChanged, rbIndexRange_2.CheckedChanged, rbToThis_1.CheckedChanged, rbUncheckAll_4.CheckedChanged, rbChechkAll_3.CheckedChanged
    If CType(sender, RadioButton).Name.Split("_"c).Count > 1 Then
      ' Each radio name ends in "_n", where n is the enum's ordinal. For example, rbIndexRange_2
      ' maps to mctSorszam (2), and rbChechkAll_3 maps to mctCheckAll (3).
      SelectType = CType(Convert.ToInt32(CType(sender, RadioButton).Name.Split("_"c)(1)), TMultiCheckType)
    End If
  End Sub

  Private Sub _editRagszam_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _editRagszam_0.Click
    If Not rbIndexRange_2.Checked Then rbIndexRange_2.Checked = True
  End Sub

  Sub RowSelect(ByRef row As DataGridViewRow, ByVal isSelect As Boolean)

    ' Rows bound from a data source may share one style; each coloured row gets its own.
    row.DefaultCellStyle = New DataGridViewCellStyle(row.DefaultCellStyle)
    If isSelect = True Then
      row.Selected = True
      row.DefaultCellStyle.BackColor = Color.GreenYellow
      ' Column 1 gets the same fixed colour in both states.
      row.Cells(1).Style.BackColor = Color.FromArgb(170, 216, 190)
      ' Cells(0) must convert to Integer. The list is cleared before each pass, so an ID repeats
      ' only if the grid holds it twice.
      SelectedIDs.Add(CInt(row.Cells(0).Value))
    Else
      row.DefaultCellStyle.BackColor = Color.White
      row.Cells(1).Style.BackColor = Color.FromArgb(170, 216, 190)
      row.Selected = False
      ' Remove drops only the first matching ID.
      If SelectedIDs IsNot Nothing And SelectedIDs.Contains(CInt(row.Cells(0).Value)) Then SelectedIDs.Remove(CInt(row.Cells(0).Value))
    End If

  End Sub

  Private Sub frmKuldemenyekMultiCheck_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    _editRagszam_0.Clear()
    _editRagszam_1.Clear()
    ' Checking this button raises CheckedChanged, which makes mctFromThis the starting mode.
    rbFromThis_0.Checked = True
  End Sub


End Class

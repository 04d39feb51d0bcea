''' <summary>
''' Picks a postcode and settlement pair from the irszam table. Result is Ok only when the pair exists; mIranyitoszam and
''' mTelepules then hold it, with the settlement spelt as the table spells it.
''' </summary>
Friend Class frmTelepulesValasztas
    Inherits System.Windows.Forms.Form

    Public mIranyitoszam As String
    Public mTelepules As String
    Public Result As MsgBoxResult = MsgBoxResult.Cancel

    Private Sub frmTelepulesValasztas_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Result = MsgBoxResult.Cancel
        editIrsz.Text = mIranyitoszam
        editTelepules.Text = mTelepules
        ReloadList()
    End Sub

    ''' <summary>Lists the postcodes starting with the typed one, or, without a postcode, the settlements starting with the typed name.</summary>
    Private Sub ReloadList()
        lstTelepulesek.DataSource = If(editIrsz.Text.Trim() <> "", DbManager.ListTelepulesByIranyitoszamResz(editIrsz.Text.Trim()), DbManager.ListTelepulesByLikeNev(editTelepules.Text.Trim())) _
            .Select(Function(i) i.irsz & " " & i.telepules).ToList()
    End Sub

    Private Sub edit_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles editIrsz.TextChanged, editTelepules.TextChanged
        If Me.Visible Then ReloadList()
    End Sub

    Private Sub lstTelepulesek_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles lstTelepulesek.DoubleClick
        If lstTelepulesek.SelectedItem Is Nothing Then Exit Sub
        Dim s = CStr(lstTelepulesek.SelectedItem)
        editIrsz.Text = s.Substring(0, s.IndexOf(" "c))
        editTelepules.Text = s.Substring(s.IndexOf(" "c) + 1)
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        Dim talalat = DbManager.GetTelepulesByIrSzamAndNev(editIrsz.Text.Trim(), editTelepules.Text.Trim())
        If talalat.Count = 0 Then
            MsgBox("A megadott irányítószám és település nem szerepel az irányítószám adatbázisban!", MsgBoxStyle.Exclamation, "Település választás")
            Exit Sub
        End If
        mIranyitoszam = talalat(0).irsz
        mTelepules = talalat(0).telepules
        Result = MsgBoxResult.Ok
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        Result = MsgBoxResult.Cancel
        Me.Close()
    End Sub
End Class

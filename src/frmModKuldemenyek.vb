''' <summary>
''' A modal dialog that lets the user tick checkboxes and hands back the Tag values of the ticked
''' ones as one comma-separated string through MyShow's ByRef argument. OK gathers tags from the
''' form's top-level Controls collection, in that collection's order. Cancel sets the result to an
''' empty string. Two of the checkboxes mirror each other.
''' </summary>
Friend Class frmModKuldemenyek
	Inherits System.Windows.Forms.Form
	Private ModalResult As System.Windows.Forms.DialogResult
	Dim Result As String

    Public Function MyShow(ByRef iStrChange As String, ByRef iParent As System.Windows.Forms.Form) As System.Windows.Forms.DialogResult
        ' Result holds the comma-separated list of the selected field keys
        Me.DialogResult = Me.ShowDialog()

        ' Result is read only after ShowDialog returns, so it holds whatever the OK or Cancel
        ' handler left there.
        iStrChange = Result
        MyShow = Me.DialogResult

    End Function

    Private Sub btnCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCancel.Click
        Result = ""

        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub btnOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnOK.Click
        Dim Objekt As System.Windows.Forms.Control
        Result = Nothing
        For Each Objekt In Me.Controls
            If (TypeName(Objekt) = "CheckBox") Then
                Dim cb As CheckBox = DirectCast(Objekt, CheckBox)
                If (cb.Checked) Then
                    ' Each ticked box appends its Tag plus a comma, so tags "A" and "B" build
                    ' "A,B,". The check below trims this to "A,B".
                    Result = Result & Objekt.Tag & ","
                End If
            End If
        Next Objekt

        ' With nothing ticked, Result stays Nothing.
        If (Not String.IsNullOrEmpty(Result)) AndAlso Result.Chars(Result.Length - 1) = "," Then
            Result = Microsoft.VisualBasic.Left(Result, Len(Result) - 1)
        End If

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub cbK_AA_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbK_AA.CheckStateChanged
        ' Assigning an unchanged Checked value raises no further CheckStateChanged, so the two
        ' mirrored handlers stop after one round instead of looping.
        cbK_SKZ.Checked = cbK_AA.Checked
    End Sub

    Private Sub cbK_SKZ_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbK_SKZ.CheckStateChanged
        cbK_AA.Checked = cbK_SKZ.Checked
    End Sub
End Class

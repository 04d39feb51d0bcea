''' <summary>
''' Asks whether items whose charges changed should be reprinted, listing each item's Ragszam and
''' storing the user's Yes or No in Result for the caller to read after the dialog closes.
''' CimiratNyomtatasbanErintettKuldemenyek must be set before the form is shown, because Load reads
''' it.
''' </summary>
Friend Class frmCimratUjranyomtatasBanErintettKuldemenyek
	Inherits System.Windows.Forms.Form

	Public CimiratNyomtatasbanErintettKuldemenyek As Collection
	Public Result As MsgBoxResult

	Private Sub frmCimratUjranyomtatasBanErintettKuldemenyek_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' The count in the message and the list filled below both come from the same collection,
		' so they always agree.
		Label1.Text = "Az alábbi " & CimiratNyomtatasbanErintettKuldemenyek.Count & " db címiraton megváltozott a címzett fizet és/vagy az utánküldés díja. Kívánja ezeket újra nyomtatni?"

		For Each Kuldemeny As clsKuldemeny In CimiratNyomtatasbanErintettKuldemenyek
			ErintettKuldemenyek.Items.Add(Kuldemeny.Ragszam)
		Next

	End Sub

	Private Sub Igen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Igen.Click

		Result = MsgBoxResult.Yes
		' Closing a modal dialog does not dispose it, so Result stays readable after the dialog returns.
		Close()

	End Sub

	Private Sub Nem_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Nem.Click

		Result = MsgBoxResult.No
		Close()

	End Sub

End Class

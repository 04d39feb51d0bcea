Friend Class frmInputDialog
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Only the two buttons set this, so closing from the title bar leaves the previous value.
	''' </summary>
	Public Response As MsgBoxResult
	
	Private Sub CancelButton_Renamed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CancelButton_Renamed.Click
		Response = MsgBoxResult.Cancel
		' Closing a modal dialog does not dispose it, so Response and Value stay readable afterwards.
		Me.Close()
	End Sub
	
	Private Sub OKButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OKButton.Click
		Response = MsgBoxResult.Ok
		Me.Close()
	End Sub
End Class

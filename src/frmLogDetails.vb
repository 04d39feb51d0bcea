Option Strict Off
Option Explicit On
Friend Class frmLogDetails
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the whole file at iFileName into mLog and uses iTitle as the window caption.
    ''' </summary>
    Public Sub MyShow(ByRef iParent As System.Windows.Forms.Form, ByRef iTitle As String, ByRef iFileName As String)
		mLog.Text = System.IO.File.ReadAllText(iFileName)
        ' Moves the caret past the last character, so the selection starts at the end of the log.
        mLog.SelectionStart = Len(mLog.Text)
        Me.Text = iTitle
	End Sub

    Private Sub btnClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnClose.Click
		Me.Close()
	End Sub
End Class

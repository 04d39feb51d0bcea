''' <summary>
''' Exposes Label1's text as this form's Text, so callers set the label's message.
''' </summary>
Public Class frmRefreshDatabase

    Public Property Text() As Object
        Get
            Return Label1.Text
        End Get
        Set(ByVal value As Object)
            Label1.Text = value
        End Set
    End Property

End Class

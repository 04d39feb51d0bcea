''' <summary>
''' Shows a fee table from an HTML file in the application directory inside an embedded browser,
''' with a button that closes the form. On load it records the close button as a control to move,
''' and the browser as a control to stretch, when the form's size changes.
''' </summary>
Friend Class frmDijtablazat
    Inherits System.Windows.Forms.Form

    Private MoveVertical As Collection

    Private MoveHorizontal As Collection

    Private ResizeVertical As Collection

    Private ResizeHorizontal As Collection

    Private MinWidth As Integer

    Private MinHeight As Integer

    Private PrevWidth As Integer

    Private PrevHeight As Integer

    Private Sub btnClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmDijtablazat_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        MoveVertical = New Collection
        MoveHorizontal = New Collection
        ResizeVertical = New Collection
        ResizeHorizontal = New Collection

        MoveVertical.Add(btnClose)
        MoveHorizontal.Add(btnClose)

        ResizeVertical.Add(WebBrowser)
        ResizeHorizontal.Add(WebBrowser)

        ' Joining the application directory and the file name gives an absolute path, which the
        ' Uri constructor turns into a file URI for the browser to load.
        WebBrowser.Navigate(New Uri(My.Application.Info.DirectoryPath & "\dijtablazat.html"))

    End Sub

    Private Sub frmDijtablazat_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize

    End Sub

End Class

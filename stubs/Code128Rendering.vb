' Stand-in for the outside Code 128 barcode renderer (Code128Rendering.MakeBarcodeImage), written from its callers:
' a real Code 128 symbol drawn through ZXing.Net's writer, black bars on white, BarWeight pixels a module, with a
' 10-module quiet zone on both sides when asked.
Imports ZXing
Imports ZXing.Common

Public NotInheritable Class Code128Rendering

    Public Shared Function MakeBarcodeImage(ByVal InputData As String, ByVal BarWeight As Integer, ByVal AddQuietZone As Boolean) As System.Drawing.Image
        Dim matrix = New OneD.Code128Writer().encode(InputData, BarcodeFormat.CODE_128, 0, 0, New Dictionary(Of EncodeHintType, Object) From {{EncodeHintType.MARGIN, 0}})
        Dim quiet = If(AddQuietZone, 10, 0)
        Dim width = (matrix.Width + 2 * quiet) * BarWeight
        Dim bmp As New System.Drawing.Bitmap(width, CInt(Math.Ceiling(width * 0.15)))
        Using g = System.Drawing.Graphics.FromImage(bmp)
            g.Clear(System.Drawing.Color.White)
            For x = 0 To matrix.Width - 1
                If matrix(x, 0) Then g.FillRectangle(System.Drawing.Brushes.Black, (quiet + x) * BarWeight, 0, BarWeight, bmp.Height)
            Next
        End Using
        Return bmp
    End Function
End Class

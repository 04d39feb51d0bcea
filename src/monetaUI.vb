''' <summary>
''' Renders a string as a Code 128 barcode image using code set B. The constructor fills three
''' tables that share one index, 0 to 106: the numeric value, the character or control name, and the
''' bar/space width pattern. GetBarBmp looks up each input character in the name table and collects
''' the matching patterns between a start and a stop pattern, adding a weighted modulo-103 check
''' symbol. It draws these as alternating black and white rectangles on a 32-bit bitmap, with
''' optional text above and/or below, then converts the image to one bit per pixel through
''' SetIndexedPixel and saves a TIFF copy before returning it. The two classes after it hold only
''' public fields.
''' </summary>
Public Class clsBarCode

#Region " Klass Destroy "


#End Region

#Region " Enums "
  ''' <summary>
  ''' Chooses where GetBarBmp prints the text. None draws the bars at full height with no text,
  ''' Above and Below each give up a 16-pixel strip, and Both gives up two strips.
  ''' </summary>
  Public Enum eHumanReadable
    None = 0
    Below = 1
    Above = 2
    Both = 3
  End Enum

#End Region

#Region " Constructor "

#End Region

#Region " Fields "
  ' Declaration Section
  Dim CharNumber() As String
  ''' <summary>
  ''' Holds the name of what each symbol value stands for. GetBarBmp compares it against single
  ''' input characters, so entries with several letters such as "DEL" or "Start A" can never match,
  ''' and "SP" is reached only through the space mapping.
  ''' </summary>
  Dim CharData() As String
  ''' <summary>
  ''' Width pattern for each symbol value. Each digit is a module count, read left to right as bar,
  ''' space, bar and so on, with six digits per symbol and seven for the stop entry at 106.
  ''' </summary>
  Dim CharBarData() As String
  ''' <summary>
  ''' All three tables use the same index, so each position must stay aligned across them. GetBarBmp
  ''' relies on that alignment when it turns a matched CharData index into a pattern and a checksum
  ''' value.
  ''' </summary>
  Public Sub New()
    ' CharNumber(j) is the decimal text of j itself, and the checksum turns it back into a number
    ' with CLng.
    ReDim CharNumber(106)
    CharNumber(0) = "0"
    CharNumber(1) = "1"

    CharNumber(2) = "2"

    CharNumber(3) = "3"

    CharNumber(4) = "4"

    CharNumber(5) = "5"

    CharNumber(6) = "6"

    CharNumber(7) = "7"

    CharNumber(8) = "8"

    CharNumber(9) = "9"

    CharNumber(10) = "10"

    CharNumber(11) = "11"

    CharNumber(12) = "12"

    CharNumber(13) = "13"

    CharNumber(14) = "14"

    CharNumber(15) = "15"

    CharNumber(16) = "16"

    CharNumber(17) = "17"

    CharNumber(18) = "18"

    CharNumber(19) = "19"

    CharNumber(20) = "20"

    CharNumber(21) = "21"

    CharNumber(22) = "22"

    CharNumber(23) = "23"

    CharNumber(24) = "24"

    CharNumber(25) = "25"

    CharNumber(26) = "26"

    CharNumber(27) = "27"

    CharNumber(28) = "28"

    CharNumber(29) = "29"

    CharNumber(30) = "30"

    CharNumber(31) = "31"

    CharNumber(32) = "32"

    CharNumber(33) = "33"

    CharNumber(34) = "34"

    CharNumber(35) = "35"

    CharNumber(36) = "36"

    CharNumber(37) = "37"

    CharNumber(38) = "38"

    CharNumber(39) = "39"
    CharNumber(40) = "40"

    CharNumber(41) = "41"

    CharNumber(42) = "42"

    CharNumber(43) = "43"

    CharNumber(44) = "44"

    CharNumber(45) = "45"

    CharNumber(46) = "46"

    CharNumber(47) = "47"

    CharNumber(48) = "48"

    CharNumber(49) = "49"

    CharNumber(50) = "50"

    CharNumber(51) = "51"

    CharNumber(52) = "52"

    CharNumber(53) = "53"

    CharNumber(54) = "54"

    CharNumber(55) = "55"

    CharNumber(56) = "56"

    CharNumber(57) = "57"

    CharNumber(58) = "58"

    CharNumber(59) = "59"
    CharNumber(60) = "60"

    CharNumber(61) = "61"

    CharNumber(62) = "62"

    CharNumber(63) = "63"

    CharNumber(64) = "64"

    CharNumber(65) = "65"

    CharNumber(66) = "66"

    CharNumber(67) = "67"

    CharNumber(68) = "68"

    CharNumber(69) = "69"

    CharNumber(70) = "70"

    CharNumber(71) = "71"

    CharNumber(72) = "72"

    CharNumber(73) = "73"

    CharNumber(74) = "74"

    CharNumber(75) = "75"

    CharNumber(76) = "76"

    CharNumber(77) = "77"

    CharNumber(78) = "78"

    CharNumber(79) = "79"
    CharNumber(80) = "80"

    CharNumber(81) = "81"

    CharNumber(82) = "82"

    CharNumber(83) = "83"

    CharNumber(84) = "84"

    CharNumber(85) = "85"

    CharNumber(86) = "86"

    CharNumber(87) = "87"

    CharNumber(88) = "88"

    CharNumber(89) = "89"

    CharNumber(90) = "90"

    CharNumber(91) = "91"

    CharNumber(92) = "92"

    CharNumber(93) = "93"

    CharNumber(94) = "94"

    CharNumber(95) = "95"

    CharNumber(96) = "96"

    CharNumber(97) = "97"

    CharNumber(98) = "98"

    CharNumber(99) = "99"
    CharNumber(100) = "100"

    CharNumber(101) = "101"

    CharNumber(102) = "102"

    CharNumber(103) = "103"

    CharNumber(104) = "104"

    CharNumber(105) = "105"

    CharNumber(106) = "106"



    ReDim CharData(106)
    CharData(0) = "SP"
    CharData(1) = "!"
    CharData(2) = """"
    CharData(3) = "#"
    CharData(4) = "$"
    CharData(5) = "%"
    CharData(6) = "&"
    CharData(7) = "'"
    CharData(8) = "("
    CharData(9) = ")"
    CharData(10) = "*"
    CharData(11) = "+"
    CharData(12) = ","
    CharData(13) = "-"
    CharData(14) = "."
    CharData(15) = "/"
    CharData(16) = "0"
    CharData(17) = "1"
    CharData(18) = "2"
    CharData(19) = "3"
    CharData(20) = "4"
    CharData(21) = "5"
    CharData(22) = "6"
    CharData(23) = "7"
    CharData(24) = "8"
    CharData(25) = "9"
    CharData(26) = ":"
    CharData(27) = ";"
    CharData(28) = "<"
    CharData(29) = "="
    CharData(30) = ">"
    CharData(31) = "?"
    CharData(32) = "@"
    CharData(33) = "A"
    CharData(34) = "B"
    CharData(35) = "C"
    CharData(36) = "D"
    CharData(37) = "E"
    CharData(38) = "F"
    CharData(39) = "G"
    CharData(40) = "H"
    CharData(41) = "I"
    CharData(42) = "J"
    CharData(43) = "K"
    CharData(44) = "L"
    CharData(45) = "M"
    CharData(46) = "N"
    CharData(47) = "O"
    CharData(48) = "P"
    CharData(49) = "Q"
    CharData(50) = "R"
    CharData(51) = "S"
    CharData(52) = "T"
    CharData(53) = "U"
    CharData(54) = "V"
    CharData(55) = "W"
    CharData(56) = "X"
    CharData(57) = "Y"
    CharData(58) = "Z"
    CharData(59) = "["
    CharData(60) = "\"
    CharData(61) = "]"
    CharData(62) = "^"
    CharData(63) = "_"
    CharData(64) = "`"
    CharData(65) = "a"
    CharData(66) = "b"
    CharData(67) = "c"
    CharData(68) = "d"
    CharData(69) = "e"
    CharData(70) = "f"
    CharData(71) = "g"
    CharData(72) = "h"
    CharData(73) = "i"
    CharData(74) = "j"
    CharData(75) = "k"
    CharData(76) = "l"
    CharData(77) = "m"
    CharData(78) = "n"
    CharData(79) = "o"
    CharData(80) = "p"
    CharData(81) = "q"
    CharData(82) = "r"
    CharData(83) = "s"
    CharData(84) = "t"
    CharData(85) = "u"
    CharData(86) = "v"
    CharData(87) = "w"
    CharData(88) = "x"
    CharData(89) = "y"
    CharData(90) = "z"
    CharData(91) = "{"
    CharData(92) = "|"
    CharData(93) = "}"
    CharData(94) = "~"
    CharData(95) = "DEL"
    CharData(96) = "FNC 3"
    CharData(97) = "FNC 2"
    CharData(98) = "SHIFT"
    CharData(99) = "CODE C"
    CharData(100) = "FNC 4"
    CharData(101) = "CODE A"
    CharData(102) = "FNC 1"
    CharData(103) = "Start A"
    CharData(104) = "Start B"
    CharData(105) = "Start C"
    CharData(106) = "Stop"

    ReDim CharBarData(106)
    CharBarData(0) = "212222"
    CharBarData(1) = "222122"
    CharBarData(2) = "222221"
    CharBarData(3) = "121223"
    CharBarData(4) = "121322"
    CharBarData(5) = "131222"
    CharBarData(6) = "122213"
    CharBarData(7) = "122312"
    CharBarData(8) = "132212"
    CharBarData(9) = "221213"
    CharBarData(10) = "221312"
    CharBarData(11) = "231212"
    CharBarData(12) = "112232"
    CharBarData(13) = "122132"
    CharBarData(14) = "122231"
    CharBarData(15) = "113222"
    CharBarData(16) = "123122"
    CharBarData(17) = "123221"
    CharBarData(18) = "223211"
    CharBarData(19) = "221132"
    CharBarData(20) = "221231"
    CharBarData(21) = "213212"
    CharBarData(22) = "223112"
    CharBarData(23) = "312131"
    CharBarData(24) = "311222"
    CharBarData(25) = "321122"
    CharBarData(26) = "321221"
    CharBarData(27) = "312212"
    CharBarData(28) = "322112"
    CharBarData(29) = "322211"
    CharBarData(30) = "212123"
    CharBarData(31) = "212321"
    CharBarData(32) = "232121"
    CharBarData(33) = "111323"
    CharBarData(34) = "131123"
    CharBarData(35) = "131321"
    CharBarData(36) = "112313"
    CharBarData(37) = "132113"
    CharBarData(38) = "132311"
    CharBarData(39) = "211313"
    CharBarData(40) = "231113"
    CharBarData(41) = "231311"
    CharBarData(42) = "112133"
    CharBarData(43) = "112331"
    CharBarData(44) = "132131"
    CharBarData(45) = "113123"
    CharBarData(46) = "113321"
    CharBarData(47) = "133121"
    CharBarData(48) = "313121"
    CharBarData(49) = "211331"
    CharBarData(50) = "231131"
    CharBarData(51) = "213113"
    CharBarData(52) = "213311"
    CharBarData(53) = "213131"
    CharBarData(54) = "311123"
    CharBarData(55) = "311321"
    CharBarData(56) = "331121"
    CharBarData(57) = "312113"
    CharBarData(58) = "312311"
    CharBarData(59) = "332111"
    CharBarData(60) = "314111"
    CharBarData(61) = "221411"
    CharBarData(62) = "431111"
    CharBarData(63) = "111224"
    CharBarData(64) = "111422"
    CharBarData(65) = "121124"
    CharBarData(66) = "121421"
    CharBarData(67) = "141122"
    CharBarData(68) = "141221"
    CharBarData(69) = "112214"
    CharBarData(70) = "112412"
    CharBarData(71) = "122114"
    CharBarData(72) = "122411"
    CharBarData(73) = "142112"
    CharBarData(74) = "142211"
    CharBarData(75) = "241211"
    CharBarData(76) = "221114"
    CharBarData(77) = "413111"
    CharBarData(78) = "241112"
    CharBarData(79) = "134111"
    CharBarData(80) = "111242"
    CharBarData(81) = "121142"
    CharBarData(82) = "121241"
    CharBarData(83) = "114212"
    CharBarData(84) = "124112"
    CharBarData(85) = "124211"
    CharBarData(86) = "411212"
    CharBarData(87) = "421112"
    CharBarData(88) = "421211"
    CharBarData(89) = "212141"
    CharBarData(90) = "214121"
    CharBarData(91) = "412121"
    CharBarData(92) = "111143"
    CharBarData(93) = "111341"
    CharBarData(94) = "131141"
    CharBarData(95) = "114113"
    CharBarData(96) = "114311"
    CharBarData(97) = "411113"
    CharBarData(98) = "411311"
    CharBarData(99) = "113141"
    CharBarData(100) = "114131"
    CharBarData(101) = "311141"
    CharBarData(102) = "411131"
    CharBarData(103) = "211412"
    CharBarData(104) = "211214"
    CharBarData(105) = "211232"
    CharBarData(106) = "2331112"
  End Sub
#End Region

#Region " Properties "
#End Region

#Region " Functions "
  ''' <summary>
  ''' Builds the symbol list, measures it, draws bars and text, converts the image to 1 bpp, saves a
  ''' TIFF copy and returns the 1 bpp bitmap, which the caller then owns and should dispose. lHeight
  ''' is the full image height in pixels. bMIDABEXAzonosito only has an effect together with an
  ''' input of exactly 26 characters.
  ''' </summary>
  Public Function GetBarBmp(ByVal sBarData As String _
                          , ByVal lHeight As Long _
                          , ByVal eHR As eHumanReadable _
                          , ByVal bMIDABEXAzonosito As Boolean) As System.Drawing.Bitmap
    Dim oCol As Collection
    Dim lSum As Long
    Dim i As Long, j As Long
    Dim lTemp As Long
    Dim sLine As String
    Dim sChar As String
    Dim lMaxBarHeight As Long
    Dim lMaxY As Long
    Dim lMinY As Long
    Dim Bmp As Bitmap
    Dim lWidth As Long
    Dim g As Graphics
    Dim brushBlue As SolidBrush
    Dim brushRed As SolidBrush
    Dim bDraw As Boolean
    Dim X As Integer
    Dim Y As Integer
    Dim Font As Font
    Dim FontU As Font
    Dim wLeft As Integer
    Dim wTotal As Integer
    Dim wFirst2 As Integer
    Dim wMidDate As Integer
    Dim wSuffix As Integer
    Dim wSerial As Integer
    Dim wLast6 As Integer

    Dim sFirst2 As String
    Dim sMidDate As String
    Dim sSuffix As String
    Dim sSerial As String
    Dim sLast6 As String
    Dim sEnd As String

    ' oCol is a 1-based Collection of pattern strings. Its first item is the same pattern as
    ' CharBarData(104), so the start symbol matches the checksum's starting value of 104.
    oCol = New Collection
    oCol.Add("211214")

    lSum = 104
    ' After each match, the symbol's position is oCol.Count - 1, so the first matched character
    ' has weight 1 and the second weight 2. A character with no match adds nothing and takes no
    ' position. For "AB": 104 + 33*1 + 34*2 = 205.
    For i = 0 To sBarData.Length - 1
      sChar = sBarData.Chars(i)
      If sChar = " " Then sChar = "SP"

      For j = 0 To CharData.Length - 1

        If sChar = CharData(j) Then
          oCol.Add(CharBarData(j))
          lSum = lSum + CLng(CharNumber(j)) * (oCol.Count - 1)
          Exit For
        End If

      Next j
    Next i
    ' The remainder modulo 103 selects the check symbol: 205 - Int(205/103)*103 = 102, so "AB"
    ' gets CharBarData(102). An empty string leaves 104, which gives 1.
    lTemp = lSum - Int(lSum / 103) * 103
    oCol.Add(CharBarData(lTemp))

    ' This is the stop pattern, the same as CharBarData(106). It has seven elements, so it ends on
    ' a bar.
    oCol.Add("2331112")

    ' Total width in modules: start 11, each data and check symbol 11, stop 13. So n matched
    ' characters give 35 + 11n, and "AB" gives 57. Each module is drawn as one pixel.
    lWidth = 0
    For Each sLine In oCol
      For i = 0 To sLine.Length - 1
        lWidth = lWidth + Val(sLine.Chars(i))
      Next i
    Next sLine

    ' iHRHeight is the pixel height set aside for each text line. lMaxY is the top of the bars,
    ' lMinY the top of the first text line and lMaxBarHeight the bar height. If lHeight is 16 or
    ' less (32 or less for Both), the bar height is zero or negative.
    Dim iHRHeight As Integer = 16

    Select Case eHR
      Case eHumanReadable.None
        lMaxBarHeight = lHeight
        lMaxY = 0
        lMinY = lHeight - iHRHeight
      Case eHumanReadable.Above
        lMaxBarHeight = lHeight - iHRHeight
        lMaxY = iHRHeight
        lMinY = 0
      Case eHumanReadable.Below
        lMaxBarHeight = lHeight - iHRHeight
        lMaxY = 0
        lMinY = lHeight - iHRHeight
      Case eHumanReadable.Both
        lMaxBarHeight = lHeight - iHRHeight - iHRHeight
        lMaxY = iHRHeight
        lMinY = 0
    End Select

    Bmp = New Bitmap(lWidth + 30, lHeight, Imaging.PixelFormat.Format32bppArgb)
    g = Graphics.FromImage(Bmp)
    brushBlue = New SolidBrush(Color.Black)
    brushRed = New SolidBrush(Color.White)
    ' i is reused here as the x drawing position. Starting at 10 leaves a 10-pixel left margin,
    ' and with the 30 extra pixels of canvas width, a 20-pixel right margin. The white fill before
    ' it gives the whole canvas its background.
    i = 10
    g.FillRectangle(brushRed, New Rectangle(0, 0, lWidth + 30, lHeight))

    For Each sLine In oCol
      ' Each pattern can restart on a bar because every symbol pattern has six elements and so
      ' ends on a space. The stop pattern's seventh element is the last one drawn.
      bDraw = True
      For j = 0 To sLine.Length - 1
        lTemp = Val(sLine.Chars(j))

        If bDraw Then
          ' brushBlue paints black and brushRed paints white, whatever their names suggest.
          g.FillRectangle(brushBlue, New Rectangle(i, lMaxY, lTemp, lMaxBarHeight))
        Else
          g.FillRectangle(brushRed, New Rectangle(i, lMaxY, lTemp, lMaxBarHeight))
        End If
        bDraw = Not bDraw
        i = i + lTemp
      Next j
    Next sLine

    If eHR <> eHumanReadable.None Then

      ' The split below takes exactly 26 characters. Any other length, or bMIDABEXAzonosito False,
      ' prints the whole string unsplit.
      If bMIDABEXAzonosito And sBarData.Length = 26 Then
        Font = New Font("Arial", 10)
        FontU = New Font("Arial", 10, FontStyle.Underline)

        ' Cuts the upper-cased text into fixed slices of 2, 4, 2, 8, 4 and 6 characters at offsets
        ' 0, 2, 6, 8, 16 and 20, which add up to 26. The first, third and fourth slices are
        ' underlined. Spaces pad the second and fifth slices on both sides and the third on its
        ' right.
        sFirst2 = sBarData.ToUpper.Substring(0, 2)
        sMidDate = " " & sBarData.ToUpper.Substring(2, 4) & " "
        sSuffix = sBarData.ToUpper.Substring(6, 2) & " "
        sSerial = sBarData.ToUpper.Substring(8, 8)
        sLast6 = " " & sBarData.ToUpper.Substring(16, 4) & " "
        sEnd = sBarData.ToUpper.Substring(20, 6)

        ' Widths come back as Single and are narrowed to Integer, so the pieces sit end to end at
        ' whole-pixel offsets. The width of sEnd is stored in wTotal.
        wFirst2 = g.MeasureString(sFirst2, FontU).Width
        wMidDate = g.MeasureString(sMidDate, Font).Width
        wSuffix = g.MeasureString(sSuffix, FontU).Width
        wSerial = g.MeasureString(sSerial, FontU).Width
        wLast6 = g.MeasureString(sLast6, Font).Width
        wTotal = g.MeasureString(sEnd, Font).Width

        ' Centres the line on the full canvas. With a 321-pixel canvas and pieces totalling 301
        ' pixels, wLeft is 10. If the text is wider than the canvas, wLeft goes negative and the
        ' line runs past both edges.
        wLeft = CInt(((lWidth + 30) - wFirst2 - wMidDate - wSuffix - wSerial - wLast6 - wTotal) / 2)

        ' The first line is drawn at lMinY, which is the top of the image for Above and Both and
        ' the bottom strip for Below.
        g.DrawString(sFirst2, FontU, Brushes.Black, wLeft, lMinY)
        g.DrawString(sMidDate, Font, Brushes.Black, wLeft + wFirst2, lMinY)
        g.DrawString(sSuffix, FontU, Brushes.Black, wLeft + wFirst2 + wMidDate, lMinY)
        g.DrawString(sSerial, FontU, Brushes.Black, wLeft + wFirst2 + wMidDate + wSuffix, lMinY)
        g.DrawString(sLast6, Font, Brushes.Black, wLeft + wFirst2 + wMidDate + wSuffix + wSerial, lMinY)
        g.DrawString(sEnd, Font, Brushes.Black, wLeft + wFirst2 + wMidDate + wSuffix + wSerial + wLast6, lMinY)

        ' Both repeats the same pieces in the bottom strip, at the same x offsets.
        If eHR = eHumanReadable.Both Then
          g.DrawString(sFirst2, FontU, Brushes.Black, wLeft, lHeight - iHRHeight)
          g.DrawString(sMidDate, Font, Brushes.Black, wLeft + wFirst2, lHeight - iHRHeight)
          g.DrawString(sSuffix, FontU, Brushes.Black, wLeft + wFirst2 + wMidDate, lHeight - iHRHeight)
          g.DrawString(sSerial, FontU, Brushes.Black, wLeft + wFirst2 + wMidDate + wSuffix, lHeight - iHRHeight)
          g.DrawString(sLast6, Font, Brushes.Black, wLeft + wFirst2 + wMidDate + wSuffix + wSerial, lHeight - iHRHeight)
          g.DrawString(sEnd, Font, Brushes.Black, wLeft + wFirst2 + wMidDate + wSuffix + wSerial + wLast6, lHeight - iHRHeight)
        End If

      Else
        Font = New Font("Arial", 10)
        ' Text that is not split is drawn left-aligned inside a rectangle as wide as the canvas
        ' and one text strip high, so it is not centred.
        g.DrawString(sBarData, Font, Brushes.Black, New Rectangle(0, lMinY, lWidth + 30, iHRHeight))
        If eHR = eHumanReadable.Both Then
          g.DrawString(sBarData, Font, Brushes.Black, New Rectangle(0, lHeight - iHRHeight, lWidth + 30, iHRHeight))
        End If

      End If
    End If

    Dim out As Bitmap
    Dim bmData As System.Drawing.Imaging.BitmapData
    Dim bmData2 As System.Drawing.Imaging.BitmapData


    ' The 32-bit bitmap is read directly at 4 bytes per pixel. The bytes at index, index+1 and
    ' index+2 hold blue, green and red, so they are passed to FromArgb in reverse order.
    bmData = Bmp.LockBits(New System.Drawing.Rectangle(0, 0, Bmp.Width, Bmp.Height), System.Drawing.Imaging.ImageLockMode.ReadOnly, Bmp.PixelFormat)

    ' out uses one bit per pixel, with each row padded to bmData2.Stride bytes.
    out = New System.Drawing.Bitmap(Bmp.Width, Bmp.Height, Imaging.PixelFormat.Format1bppIndexed)
    bmData2 = out.LockBits(New System.Drawing.Rectangle(0, 0, out.Width, out.Height), Imaging.ImageLockMode.ReadWrite, Imaging.PixelFormat.Format1bppIndexed)

    Dim index As Integer
    For y = 0 To Bmp.Height - 1
      For x = 0 To Bmp.Width - 1
        index = y * bmData.Stride + x * 4 ' 4 = Bytes in Pixel
        Dim col As Color
        col = Color.FromArgb(System.Runtime.InteropServices.Marshal.ReadByte(bmData.Scan0, index + 2), System.Runtime.InteropServices.Marshal.ReadByte(bmData.Scan0, index + 1), System.Runtime.InteropServices.Marshal.ReadByte(bmData.Scan0, index))

        ' GetBrightness averages the largest and smallest of the red, green and blue values. White
        ' bars and background (1.0) therefore set their bit, and black (0) leaves the bit as it
        ' is. Anti-aliased text edges fall on whichever side of 0.5 they reach.
        If (col.GetBrightness() > 0.5F) Then
          SetIndexedPixel(x, y, bmData2, True)
        End If
      Next
    Next
    ' Both bitmaps must be unlocked before out is saved or returned and before Bmp is disposed.
    out.UnlockBits(bmData2)
    Bmp.UnlockBits(bmData)
    g.Dispose()
    brushBlue.Dispose()
    brushRed.Dispose()
    ' Font is assigned only when text is drawn, and FontU only in the split layout, so each is
    ' checked for Nothing.
    If Font IsNot Nothing Then Font.Dispose()
    If FontU IsNot Nothing Then FontU.Dispose()
    Bmp.Dispose()

    ' Each call writes its own copy into the user's temp folder, which the user can always write.
    out.Save(IO.Path.Combine(IO.Path.GetTempPath(), "barnew_" & Guid.NewGuid().ToString("N") & ".tiff"), Imaging.ImageFormat.Tiff)


    Return out

  End Function

  ''' <summary>
  ''' Writes one pixel of a locked 1 bpp buffer by reading, changing and writing back its byte, so
  ''' the other seven pixels in that byte keep their values. The leftmost pixel of each byte is its
  ''' high bit. For x = 10, the byte is at y*Stride + 1 and the mask is &amp;H80 &gt;&gt; 2 =
  ''' &amp;H20. True sets the bit, and False clears it with the inverted mask.
  ''' </summary>
  Protected Sub SetIndexedPixel(ByVal x As Integer, ByVal y As Integer, ByVal bmd As System.Drawing.Imaging.BitmapData, ByVal pixel As Boolean)
    Dim index As Integer = y * bmd.Stride + (x >> 3)
    Dim p As Byte = System.Runtime.InteropServices.Marshal.ReadByte(bmd.Scan0, index)
    Dim mask As Byte = CByte((&H80 >> (x And &H7)))
    If pixel Then
      p = p Or mask
    Else
      p = p And CByte((mask Xor &HFFS))
    End If
    System.Runtime.InteropServices.Marshal.WriteByte(bmd.Scan0, index, p)
  End Sub

#End Region

End Class

''' <summary>
''' Holds public fields only, with no methods or validation. Many names match clsKuldemeny, but some
''' differ (Utanvet and Utanvetel, EFCEmailCim and EFC, EmailCim and Email, Telefonszam and
''' Telefon), so copying between the two types has to map these fields by hand.
''' </summary>
Class clsKeresesiEredmeny
  Public Nev As String
  Public Iranyitoszam As String
  Public Telepules As String
  Public Cim As String
  Public Tomeg As Integer
  Public Alapdij As Integer
  Public Erteknyilvanitas As Integer
  Public Utanvet As Integer
  Public EFCEmailCim As String
  Public Tobbletszolgaltatasok As String
  Public Dij As Integer
  Public Ragszam As String
  Public Ugyfeladat1 As String
  Public Ugyfeladat2 As String
  Public Megjegyzes As String
  Public EmailCim As String
  Public Telefonszam As String
  Public FeladojegyzekNeve As String
  Public FeladasDatuma As Date
  Public Partnerkod As String
End Class

''' <summary>
''' A plain field container like the one above. It starts with two Integer fields and ends with two
''' String fields that clsKeresesiEredmeny lacks, and it has no Date field.
''' </summary>
Class clsKuldemeny
  Public RekordAzonosito As Integer
  Public VezerAzonosito As Integer
  Public Tipus As String
  Public Nev As String
  Public Iranyitoszam As String
  Public Telepules As String
  Public Cim As String
  Public Tomeg As Integer
  Public Alapdij As Integer
  Public Erteknyilvanitas As Integer
  Public Utanvetel As Integer
  Public EFC As String
  Public Kulonszolgaltatasok As String
  Public Dij As Integer
  Public Ragszam As String
  Public Ugyfeladat1 As String
  Public Ugyfeladat2 As String
  Public Megjegyzes As String
  Public Email As String
  Public Telefon As String
  Public Partnerkod As String
  Public JegyzekNev As String
  Public ImportalasFigyelmeztetes As String
  Public ImportalasErrorMessage As String
End Class

' Builds a printable HTML list of one feladojegyzekek record's kuldemenyek and opens it.
' jegyzek_nyomtatas loads the record by id with its feladok, megallapodasok, irasvedett_adatok and
' kuldemenyek, fills the <:token:> slots of the jegyzek.html template, then adds one table row per
' item from its fields and its szolgaltatasok XML. Rows are split into printed pages by a
' page-break style, with the fejlec.html header repeated after each break. A totals row holding
' the summed fees fills <:osszesito:>, and the page is written to feladojegyzek.html beside the
' executable and opened. MyShow only forwards the id.
Imports System.Xml

Friend Class frmJegyzeknyomtat
    Inherits System.Windows.Forms.Form
   
	Private Sub btn_bezar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btn_bezar.Click
		Me.Close()
    End Sub
   
	Sub MyShow(ByRef id_feladojegyzek As Integer, ByRef iParent As Form)
        jegyzek_nyomtatas(id_feladojegyzek)
	End Sub
    ''' <summary>
    ''' Both templates must exist in the application folder, or ReadAllText throws before any output
    ''' is made; they are read and written with the same system-default encoding.
    ''' </summary>
    Public Sub jegyzek_nyomtatas(ByRef id_feladojegyzek As Integer)
        Dim rowspan As String
        Dim dij_str As String
        Dim fp As String = IO.File.ReadAllText(My.Application.Info.DirectoryPath & "\jegyzek.html", System.Text.Encoding.Default)
        Dim fpf As String = IO.File.ReadAllText(My.Application.Info.DirectoryPath & "\fejlec.html", System.Text.Encoding.Default)
        Dim countKulRow As Short
        Dim csopTxt As String
        Dim pageRowSum As Integer
        Dim pageNumber As Short
        Dim totalPageNumber As Integer
        Dim osszesDij As Integer
        Dim sorSzamlalo As Integer = 1
        Dim kulDijByDijjegyzek As Short

        Dim fejlecDoc As XmlDocument

        Dim lDjj As feladojegyzekek = DbManager_FeladoJegyzek.GetFeladoJegyzekById(id_feladojegyzek)
        ' megallapodasok is loaded before its irasvedett_adatok reference, because that reference
        ' is reached through it.
        lDjj.megallapodasokReference.Load()
        lDjj.feladokReference.Load()
        lDjj.kuldemenyek.Load()
        lDjj.megallapodasok.irasvedett_adatokReference.Load()
        Dim feladoA As feladok = lDjj.feladok
        Dim vevoAdatok As irasvedett_adatok = lDjj.megallapodasok.irasvedett_adatok

        Dim dijjJegyzek As List(Of kuldemenyek) = lDjj.kuldemenyek.ToList

        ' Without a closing date, a fixed text goes into the end-date slot instead.
        If lDjj.datum_zaras.HasValue Then
            fp = AppManager.ReplaceByRegEx("\<\:datum_vege\:\>", fp, lDjj.datum_zaras.ToString)
        Else
            fp = AppManager.ReplaceByRegEx("\<\:datum_vege\:\>", fp, "Nincs Lezárva")

        End If
        fp = AppManager.ReplaceByRegEx("\<\:datum_kezdo\:\>", fp, lDjj.datum_nyitas.ToString)
        fp = AppManager.ReplaceByRegEx("\<\:nev\:\>", fp, feladoA.nev)
        fp = AppManager.ReplaceByRegEx("\<\:telepules\:\>", fp, feladoA.telepules)
        fp = AppManager.ReplaceByRegEx("\<\:cim\:\>", fp, feladoA.cim)
        fp = AppManager.ReplaceByRegEx("\<\:irsz\:\>", fp, feladoA.irsz)
        fp = AppManager.ReplaceByRegEx("\<\:oldalszam\:\>", fp, CStr(sorSzamlalo))
        fp = AppManager.ReplaceByRegEx("\<\:megallapodas\:\>", fp, lDjj.megallapodasok.azonosito)
        fp = AppManager.ReplaceByRegEx("\<\:vevokod\:\>", fp, vevoAdatok.azonosito)
        fp = AppManager.ReplaceByRegEx("\<\:fejlec\:\>", fp, fpf)

        kulDijByDijjegyzek = 1

        fejlecDoc = New System.Xml.XmlDocument
        ' Turns off resolving of external DTDs and entities for every szolgaltatasok document
        ' loaded below.
        fejlecDoc.XmlResolver = Nothing

        For Each kKuldArr As kuldemenyek In dijjJegyzek

            ' rowspan is still Nothing on the first pass, so no header is added; after a row that
            ' carried the page break, a copy of the header opens the next page.
            If Not String.IsNullOrEmpty(rowspan) Then
                csopTxt = csopTxt & fpf
            End If

            If pageNumber > 0 Then
                ' Once the first row has opened page 1, a break follows every 34th row after it, so page 1
                ' holds 35 rows and each later page 34.
                pageRowSum = 34
            End If

            If countKulRow = pageRowSum Then
                ' totalPageNumber stays 0, so this branch only runs on the first row, while
                ' pageRowSum is still 0: it opens page 1 without a break.
                If totalPageNumber = pageRowSum Then
                    rowspan = ""
                    countKulRow = 0
                    pageNumber = pageNumber + 1
                Else
                    rowspan = "style='page-break-after:always'"
                    countKulRow = 0
                    pageNumber = pageNumber + 1
                End If

            Else
                rowspan = ""
            End If

            ' Starts from the stored total fee; a non-zero K_BER below blanks it.
            dij_str = kKuldArr.dij_osszesen

            ' LoadXml replaces the previous item's content, so one XmlDocument serves every row.
            fejlecDoc.LoadXml(kKuldArr.szolgaltatasok)

            ' Default to a non-breaking space so the cell keeps its content when the value is
            ' absent or is the text "0".
            Dim sutalvany As String = "&nbsp;"
            Dim fDij As String = "&nbsp;"
            For Each szolgNode As XmlNode In fejlecDoc.DocumentElement.ChildNodes
                Select Case szolgNode.Name
                    Case "K_UV_OSSZEG"
                        ' The check is a text comparison, so "0.00" would count as non-zero and be
                        ' shown.
                        If szolgNode.InnerText <> "0" Then
                            sutalvany = szolgNode.InnerText
                        End If
                    Case "K_ENY_OSSZEG"
                        If szolgNode.InnerText <> "0" Then
                            fDij = szolgNode.InnerText
                        End If
                    Case "K_BER"
                        If szolgNode.InnerText <> "0" Then
                            dij_str = "&nbsp;"
                        End If

                End Select
            Next

            Dim kuldt As String = AppManager.GetKuldemenySzolgStr(kKuldArr.szolgaltatasok)
            If String.IsNullOrEmpty(kuldt) Then
                kuldt = "&nbsp;"
            End If
            csopTxt = csopTxt & "<tr " & rowspan & "><td align='center' class='keret'>" & _
            kulDijByDijjegyzek & "</td><td align='left' class='keret'>" & AppManager.ragszam_full(id_feladojegyzek, kKuldArr.id) & _
            "</td><td align='center' class='keret'>" & kKuldArr.cimzett_nev & "</td><td align='center' class='keret'>" & kKuldArr.cimzett_irsz & _
            "</td><td align='center' class='keret'>" & kKuldArr.cimzett_telepules_1 & "</td><td align='right' class='keret'>" & kKuldArr.suly & _
            "<td align='right' class='keret'>" & fDij & _
            "</td><td align='right' class='keret'>" & sutalvany & _
            "</td><td align='right' class='keret'>" & dij_str & _
            "</td><td align='center' class='keret'>" & kuldt & _
            "</td></tr>"
            ' A blanked fee adds 0 to the total; CInt throws if the fee text isn't a whole number
            ' it can convert.
            If dij_str = "&nbsp;" Then
                dij_str = "0"
            End If

            osszesDij = osszesDij + CInt(dij_str)
            ' Running row number shown in the first column, starting at 1.
            kulDijByDijjegyzek = kulDijByDijjegyzek + 1
            countKulRow = countKulRow + 1
        Next

        ' csopTxt is reused afterwards for the single totals row, whose ninth column lines up with
        ' the fee column.
        fp = AppManager.ReplaceByRegEx("\<\:kuldemenyek\:\>", fp, csopTxt)
        csopTxt = "<tr>" & _
             "<td align='center' class='keret'>&nbsp;</td>" & _
             "<td align='left' class='keret'><b>ÖSSZESEN</b></td>" & _
             "<td align='center' class='keret'>&nbsp;</td>" & _
             "<td align='center' class='keret'>&nbsp;</td>" & _
             "<td align='center' class='keret'>&nbsp;</td>" & _
             "<td align='center' class='keret'>&nbsp;</td>" & _
             "<td align='center' class='keret'>&nbsp;</td>" & _
             "<td align='center' class='keret'>&nbsp;</td>" & _
             "<td align='right' class='keret'><b>" & osszesDij & "</b></td>" & _
             "<td align='center' class='keret'>&nbsp;</td>" & _
             "</tr>"

        fp = AppManager.ReplaceByRegEx("\<\:osszesito\:\>", fp, csopTxt)

        IO.File.WriteAllText(My.Application.Info.DirectoryPath & "\feladojegyzek.html", fp, System.Text.Encoding.Default)
        ' Opens the written file through the shell, with the program associated with .html files.
        Process.Start(My.Application.Info.DirectoryPath & "\feladojegyzek.html")
    End Sub
End Class

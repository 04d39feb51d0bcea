' Holds a batch of shipment records (clsKuldemeny) read from an Excel sheet, an XML file or a
' semicolon-separated CSV, writes them back out in the same three formats, and imports them into
' one dispatch list in the database. Each Load method replaces ImportalandoKuldemenyek; the export
' methods and AdatbazisbaTortenoImportalas read it. Before importing, the caller sets
' FeladojegyzekId and DijtablazatXML. AdatbazisbaTortenoImportalas then checks every record,
' prices it through AppManager.ReCalcDij and, only if no record failed, saves them. In mode "C" it
' groups items to one address under a leader (SetKuldemenyByTipus, CheckKiserocsomagok, the cached
' tmpKuldemenyek and tmpVezerKuldemenyek); otherwise it marks repeated addresses as multi-item.
' Progress is reported through the EllenorzottRekordokSzama event.
Imports System.Data.Objects
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Xml
Friend Class clsKuldemenyImportManager
    ''' <summary>
    ''' The records being handled, as clsKuldemeny items in a VB Collection. LoadXLS, LoadXML and
    ''' LoadCSV each replace it with a new Collection before reading, so the last load wins.
    ''' </summary>
    Public ImportalandoKuldemenyek As Collection

    ''' <summary>
    ''' Set to False by Class_Initialize at construction and to True only at the end of a completed
    ''' save pass in AdatbazisbaTortenoImportalas.
    ''' </summary>
    Public SikeresImportalas As Boolean

    ''' <summary>
    ''' Raised with the count of records handled so far. The import raises it once per record in the
    ''' check pass, then once with -1 before the save pass, then counts again from 1.
    ''' </summary>
    Public Event EllenorzottRekordokSzama(ByVal RekordSzama As Int16)

    ''' <summary>
    ''' Postcode table loaded lazily from DbManager.GlobalContext on first use and kept for the life
    ''' of the instance, so rows added to the table later are not seen.
    ''' </summary>
    Private _irszamokList As List(Of irszam)
    Private ReadOnly Property Irszamok As List(Of irszam)
        Get
            If (_irszamokList Is Nothing) Then
                _irszamokList = DbManager.GlobalContext.irszam.ToList()
            End If
            Return _irszamokList
        End Get
    End Property

    ''' <summary>
    ''' Fee table used by AppManager.ReCalcDij and by the cash-on-delivery band lookup. When it is
    ''' Nothing, every record fails the first check of the import.
    ''' </summary>
    Public DijtablazatXML As XmlDocument
    ''' <summary>
    ''' Id of the dispatch list the import writes into; every list query and the new items' link use
    ''' it.
    ''' </summary>
    Public FeladojegyzekId As Integer
    ''' <summary>
    ''' Overwritten by AdatbazisbaTortenoImportalas from the list's agreement (dsz_mod) when a fee
    ''' table is set. "C" selects leader/companion grouping and "V" pricing; any other value uses
    ''' "D" pricing.
    ''' </summary>
    Public DijszamitasTipus As String

    ''' <summary>
    ''' Item caches for the save pass. tmpKuldemenyek holds the list's items; tmpVezerKuldemenyek
    ''' holds its "V" items and is filled lazily by ListKuldemenyekByCimzettAdatokByVType when
    ''' Nothing. Newly saved items are appended, so later rows of the same import see earlier ones.
    ''' </summary>
    Private tmpKuldemenyek, tmpVezerKuldemenyek As List(Of kuldemenyek)
    Private tmpPartnerek As List(Of partnerek)
    Private tmpFeladoJegyzekek As List(Of feladojegyzekek)
    Private tmpRagszamok As List(Of ragszamok)
    Private tmpIrasVedettAdat As List(Of irasvedett_adatok)

    ''' <summary>
    ''' Writes the current records to an Excel file: AppManager.InitExcel binds the manager to the
    ''' file name, then the table from GetDataTableFromImportalandoKuldemenyek is written as a new
    ''' sheet.
    ''' </summary>
    Public Sub ExportXLS(ByVal Filename As String)
        Dim ClsOleXlsMan As clsOleXlsManager

        ClsOleXlsMan = New clsOleXlsManager
        AppManager.InitExcel(ClsOleXlsMan, Filename)

        ClsOleXlsMan.CreateNewXlsFile(GetDataTableFromImportalandoKuldemenyek())
    End Sub

    ''' <summary>
    ''' Rejoins a comma list with ", " after trimming each item. For example "ALA,SK , TV" gives
    ''' "ALA, SK, TV", and "A,,B" gives "A, , B" because empty items are kept. An empty string
    ''' splits into one empty item and gives "".
    ''' </summary>
    Private Function GetKulonszolgaltatasokString(ByRef Kulonszolgaltatasok As String) As String
        Dim Szolgaltatasok As String = ""
        Dim Szolgaltatas
        For Each Szolgaltatas In Split(Kulonszolgaltatasok, ",")
            Szolgaltatas = Trim(Szolgaltatas)
            ' The separator goes before every item except the first, so the result never starts or
            ' ends with ", ".
            If Not (Szolgaltatasok = "") Then
                Szolgaltatasok = Szolgaltatasok & ", "
            End If
            Szolgaltatasok = Szolgaltatasok & Szolgaltatas
        Next
        GetKulonszolgaltatasokString = Szolgaltatasok
    End Function

    ''' <summary>
    ''' Builds the export table by column position. Columns are named "0" to "30", and the cells 0
    ''' to 19 are filled in the same order that LoadXLS reads them back.
    ''' </summary>
    Private Function GetDataTableFromImportalandoKuldemenyek() As DataTable
        Dim Fejlec As String
        Dim RowI As Integer
        Dim Tablazat As New DataTable
        Dim Rekord As DataRow
        ' With no records, or a Nothing collection, the result is a table with no columns and no
        ' rows.
        If Not (ImportalandoKuldemenyek Is Nothing) AndAlso ImportalandoKuldemenyek.Count > 0 Then
            For RowI = 0 To 30
                Tablazat.Columns.Add(RowI.ToString)
            Next
            Dim Kuldemeny As clsKuldemeny
            For Each Kuldemeny In ImportalandoKuldemenyek
                Rekord = Tablazat.NewRow
                Rekord(0) = Kuldemeny.RekordAzonosito
                Rekord(1) = Kuldemeny.Nev
                Rekord(2) = Kuldemeny.Iranyitoszam
                Rekord(3) = Kuldemeny.Telepules
                Rekord(4) = Kuldemeny.Cim
                Rekord(5) = Kuldemeny.Tomeg
                Rekord(6) = Kuldemeny.Alapdij
                Rekord(7) = Kuldemeny.Erteknyilvanitas
                Rekord(8) = Kuldemeny.Utanvetel
                Rekord(9) = Kuldemeny.EFC
                ' Written as stored, comma-separated without spaces, unlike the XML export, which
                ' passes it through GetKulonszolgaltatasokString.
                Rekord(10) = Kuldemeny.Kulonszolgaltatasok
                Rekord(11) = Kuldemeny.Dij
                Rekord(12) = Kuldemeny.Ragszam
                Rekord(13) = Kuldemeny.Ugyfeladat1
                Rekord(14) = Kuldemeny.Ugyfeladat2
                Rekord(15) = Kuldemeny.Megjegyzes
                Rekord(16) = Kuldemeny.Email
                Rekord(17) = Kuldemeny.Telefon
                Rekord(18) = Kuldemeny.Partnerkod
                Rekord(19) = Kuldemeny.JegyzekNev
                Tablazat.Rows.Add(Rekord)
            Next
        End If
        GetDataTableFromImportalandoKuldemenyek = Tablazat
    End Function


    ''' <summary>
    ''' Writes one &lt;sor&gt; element per record under an &lt;export&gt; root, with child elements
    ''' in a fixed order. Any runtime error jumps to L0 and shows the failure message. The file is
    ''' saved only after the loop, so a failure never leaves a partial document behind.
    ''' </summary>
    Public Sub ExportXML(ByVal Filename As String)
        On Error GoTo L0

        Dim RowIndex As Integer

        Dim Kuldemeny As clsKuldemeny

        Dim ExportDoc As XmlDocument
        Dim ExportDocElement As XmlElement

        ExportDoc = New XmlDocument()

        ' XmlDocument.Save writes the file in the encoding named in this declaration.
        ExportDoc.LoadXml("<?xml version=""1.0"" encoding=""iso-8859-2""?><export/>")

        Dim root As XmlElement = ExportDoc.DocumentElement

        RowIndex = 0

        For Each Kuldemeny In ImportalandoKuldemenyek
            ' Lets the UI process messages during a long export, so progress handlers can repaint.
            Application.DoEvents()
            RowIndex = RowIndex + 1

            Dim ExportRow As XmlElement = ExportDoc.CreateElement("sor")
            root.AppendChild(ExportRow)

            ' sorszam is the 1-based position, not RekordAzonosito. LoadXML reads it back into
            ' RekordAzonosito, so a round trip renumbers the records as 1, 2, 3 and so on.
            ExportDocElement = ExportDoc.CreateElement("sorszam")
            ExportRow.AppendChild(ExportDocElement)
            ExportDocElement.InnerText = RowIndex

            ExportDocElement = ExportDoc.CreateElement("nev")
            ExportRow.AppendChild(ExportDocElement)
            ExportDocElement.InnerText = Kuldemeny.Nev


            ExportDocElement = ExportDoc.CreateElement("iranyitoszam")
            ExportRow.AppendChild(ExportDocElement)
            ExportDocElement.InnerText = Kuldemeny.Iranyitoszam

            ExportDocElement = ExportDoc.CreateElement("telepules")
            ExportRow.AppendChild(ExportDocElement)
            ExportDocElement.InnerText = Kuldemeny.Telepules

            ExportDocElement = ExportDoc.CreateElement("cim")
            ExportRow.AppendChild(ExportDocElement)
            ExportDocElement.InnerText = Kuldemeny.Cim

            ExportDocElement = ExportDoc.CreateElement("tomeg")
            ExportRow.AppendChild(ExportDocElement)
            ExportDocElement.InnerText = Kuldemeny.Tomeg

            ExportDocElement = ExportDoc.CreateElement("alapdij")
            ExportRow.AppendChild(ExportDocElement)
            ExportDocElement.InnerText = Kuldemeny.Alapdij

            ExportDocElement = ExportDoc.CreateElement("erteknyilvanitas")
            ExportRow.AppendChild(ExportDocElement)
            ExportDocElement.InnerText = Kuldemeny.Erteknyilvanitas

            ExportDocElement = ExportDoc.CreateElement("utanvet")
            ExportRow.AppendChild(ExportDocElement)
            ExportDocElement.InnerText = Kuldemeny.Utanvetel

            ExportDocElement = ExportDoc.CreateElement("efc")
            ExportRow.AppendChild(ExportDocElement)
            ExportDocElement.InnerText = Kuldemeny.EFC

            ExportDocElement = ExportDoc.CreateElement("szolgaltatasok")
            ExportRow.AppendChild(ExportDocElement)
            ' Services are written with ", " separators; LoadXML removes all spaces again on
            ' reading.
            ExportDocElement.InnerText = GetKulonszolgaltatasokString(Kuldemeny.Kulonszolgaltatasok)

            ExportDocElement = ExportDoc.CreateElement("dij")
            ExportRow.AppendChild(ExportDocElement)
            ExportDocElement.InnerText = Kuldemeny.Dij

            ExportDocElement = ExportDoc.CreateElement("ragszam")
            ExportRow.AppendChild(ExportDocElement)
            ExportDocElement.InnerText = Kuldemeny.Ragszam

            ExportDocElement = ExportDoc.CreateElement("ugyfeladat1")
            ExportRow.AppendChild(ExportDocElement)
            ExportDocElement.InnerText = Kuldemeny.Ugyfeladat1

            ExportDocElement = ExportDoc.CreateElement("ugyfeladat2")
            ExportRow.AppendChild(ExportDocElement)
            ExportDocElement.InnerText = Kuldemeny.Ugyfeladat2

            ExportDocElement = ExportDoc.CreateElement("megjegyzes")
            ExportRow.AppendChild(ExportDocElement)
            ExportDocElement.InnerText = Kuldemeny.Megjegyzes

            ExportDocElement = ExportDoc.CreateElement("email")
            ExportRow.AppendChild(ExportDocElement)
            ExportDocElement.InnerText = Kuldemeny.Email

            ExportDocElement = ExportDoc.CreateElement("telefon")
            ExportRow.AppendChild(ExportDocElement)
            ExportDocElement.InnerText = Kuldemeny.Telefon

            ExportDocElement = ExportDoc.CreateElement("partnerkod")
            ExportRow.AppendChild(ExportDocElement)
            ExportDocElement.InnerText = Kuldemeny.Partnerkod

            ExportDocElement = ExportDoc.CreateElement("jegyzeknev")
            ExportRow.AppendChild(ExportDocElement)
            ExportDocElement.InnerText = Kuldemeny.JegyzekNev
            ' Raised after each finished row with its position.
            RaiseEvent EllenorzottRekordokSzama(RowIndex)
        Next
        ' Reached only when every row was built; the document is written in one step here.
        ExportDoc.Save(Filename)
        MsgBox("Az exportálás sikerült!", vbInformation)
        Exit Sub
L0:     MsgBox("Az exportálás nem sikerült!", vbCritical)

    End Sub


    ''' <summary>
    ''' An existing file is replaced, and no header is written.
    ''' </summary>
    Public Sub ExportCSV(ByVal Filename As String)
        ' Writes one ";"-separated line per record, in the same field order that LoadCSV reads by
        ' index, using the system's default ANSI encoding. A failure jumps to L0.
        On Error GoTo L0

        Dim sw As StreamWriter
        Dim CSVsor As String
        Dim RowIndex As Integer

        Dim Kuldemeny As clsKuldemeny

        ' False means an existing file is overwritten, not appended to. If this constructor
        ' throws, sw stays Nothing, which is why L0 tests it before closing.
        sw = New StreamWriter(Filename, False, System.Text.Encoding.Default)

        RowIndex = 0
        For Each Kuldemeny In ImportalandoKuldemenyek
            Application.DoEvents()
            RowIndex = RowIndex + 1
            CSVsor = AppManager.MakeCSVField(Kuldemeny.RekordAzonosito)
            CSVsor = CSVsor & ";" & AppManager.MakeCSVField(Kuldemeny.Nev)
            CSVsor = CSVsor & ";" & AppManager.MakeCSVField(Kuldemeny.Iranyitoszam)
            CSVsor = CSVsor & ";" & AppManager.MakeCSVField(Kuldemeny.Telepules)
            CSVsor = CSVsor & ";" & AppManager.MakeCSVField(Kuldemeny.Cim)
            CSVsor = CSVsor & ";" & AppManager.MakeCSVField(Kuldemeny.Tomeg)
            CSVsor = CSVsor & ";" & AppManager.MakeCSVField(Kuldemeny.Alapdij)
            CSVsor = CSVsor & ";" & AppManager.MakeCSVField(Kuldemeny.Erteknyilvanitas)
            CSVsor = CSVsor & ";" & AppManager.MakeCSVField(Kuldemeny.Utanvetel)
            CSVsor = CSVsor & ";" & AppManager.MakeCSVField(Kuldemeny.EFC)
            ' The separator normalisation runs on the value after MakeCSVField has formatted it.
            ' LoadCSV strips all spaces from this field when reading.
            CSVsor = CSVsor & ";" & GetKulonszolgaltatasokString(AppManager.MakeCSVField(Kuldemeny.Kulonszolgaltatasok))

            CSVsor = CSVsor & ";" & AppManager.MakeCSVField(Kuldemeny.Dij)
            CSVsor = CSVsor & ";" & AppManager.MakeCSVField(Kuldemeny.Ragszam)
            CSVsor = CSVsor & ";" & AppManager.MakeCSVField(Kuldemeny.Ugyfeladat1)
            CSVsor = CSVsor & ";" & AppManager.MakeCSVField(Kuldemeny.Ugyfeladat2)
            CSVsor = CSVsor & ";" & AppManager.MakeCSVField(Kuldemeny.Megjegyzes)
            CSVsor = CSVsor & ";" & AppManager.MakeCSVField(Kuldemeny.Email)
            CSVsor = CSVsor & ";" & AppManager.MakeCSVField(Kuldemeny.Telefon)
            CSVsor = CSVsor & ";" & AppManager.MakeCSVField(Kuldemeny.Partnerkod)
            ' The trailing ";" yields an empty 21st field, which LoadCSV ignores because it
            ' handles only indexes 0 to 19. The embedded vbCrLf plus WriteLine's own line break
            ' leaves an empty line after each record, and LoadCSV skips empty lines.
            CSVsor = CSVsor & ";" & AppManager.MakeCSVField(Kuldemeny.JegyzekNev) & ";" & vbCrLf

            sw.WriteLine(CSVsor)
            RaiseEvent EllenorzottRekordokSzama(RowIndex)
        Next
        sw.Close()
        MsgBox("Az exportálás sikerült!", vbInformation)
        Exit Sub
' Closes the writer on failure so the file handle is released before the message.
L0:     If Not sw Is Nothing Then sw.Close()
        MsgBox("Az exportálás nem sikerült!", vbCritical)

    End Sub

    ''' <summary>
    ''' Makes sure the services document has an element for each of these 21 names. A name is added
    ''' under the root only when no element of that name exists anywhere below it
    ''' (GetElementsByTagName searches all descendants), so repeated calls add nothing. The
    ''' SelectSingleNode calls elsewhere rely on these nodes existing.
    ''' </summary>
    Private Sub BuildSzolgXML(ByRef iXmlDoc As XmlDocument)
        Dim XSprm As XmlElement
        Dim SprmName As String


        For Each SprmName In Split("K_ENY_OSSZEG;K_ENY_DIJ;K_UV_OSSZEG;K_UV_DIJ;K_EFC_DIJ;K_EFC_TIPUS;K_EFC_ADAT;suly;K_AA;K_SKZ;K_TEV;K_TOR;K_DU;K_MSZ;K_TER;K_BER;K_UK;tobbkuld;alapdij;dij;K_TERTOR_DIJ", ";")
            If iXmlDoc.DocumentElement.GetElementsByTagName(SprmName).Count = 0 Then
                XSprm = iXmlDoc.CreateElement(SprmName)
                iXmlDoc.DocumentElement.AppendChild(XSprm)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Linear scan of the cached postcode table. A record matches when its postcode equals an
    ''' entry's postcode exactly and the settlement names are equal after ToUpper, so "Szeged" and
    ''' "SZEGED" match. The import calls this only after both fields are known to be non-empty.
    ''' </summary>
    Private Function IranyitoszamEsTelepulesMegegyezik(ByVal Kuldemeny As clsKuldemeny) As Boolean
        For Each Irsz As irszam In Irszamok
            If Irsz.irsz = Kuldemeny.Iranyitoszam And Irsz.telepules.ToUpper = Kuldemeny.Telepules.ToUpper Then
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Reserves one tracking number from the matching pool: the CU counter when the record has cash
    ''' on delivery, otherwise the CE counter. The counters are passed ByRef and decremented only on
    ''' success. So with ceLeft = 2, the third record without cash on delivery returns False. The
    ''' untyped result is a Boolean.
    ''' </summary>
    Private Function VanElerhetoRagszam(ByRef Kuldemeny As clsKuldemeny, ByRef ElerhetoCERagszamokSzama As Integer, ByRef ElerhetoCURagszamokSzama As Integer)
        VanElerhetoRagszam = False
        If (Kuldemeny.Utanvetel > 0) Then
            If (ElerhetoCURagszamokSzama > 0) Then
                VanElerhetoRagszam = True
                ElerhetoCURagszamokSzama = ElerhetoCURagszamokSzama - 1
            End If
        Else
            If (ElerhetoCERagszamokSzama > 0) Then
                VanElerhetoRagszam = True
                ElerhetoCERagszamokSzama = ElerhetoCERagszamokSzama - 1
            End If
        End If

    End Function

    ''' <summary>
    ''' Accepts an empty or Nothing list. Otherwise each comma-separated item must equal one of the
    ''' 12 codes exactly: case matters and no trimming is done, so a trailing comma or a leftover
    ''' space fails. Accepted codes fall through without doing anything, and the result stays True
    ''' unless some item hits Case Else.
    ''' </summary>
    Private Function KulonszolgaltatasokEllenorzese(ByRef Kuldemeny As clsKuldemeny) As Boolean
        Dim Szolgaltatasok As String
        Dim Szolgaltatas As String
        KulonszolgaltatasokEllenorzese = True
        Szolgaltatasok = Kuldemeny.Kulonszolgaltatasok
        If Not (String.IsNullOrEmpty(Szolgaltatasok)) Then
            For Each Szolgaltatas In Split(Szolgaltatasok, ",")
                Select Case Szolgaltatas
                Case "ALA"
                Case "SK"
                Case "TV"
                Case "TOR", "TER", "DU", "SZO", "POR", "UK", "ENY", "UV", "EFC"
                Case Else
                    KulonszolgaltatasokEllenorzese = False
                End Select
            Next
        End If
    End Function

    ''' <summary>
    ''' Used only in mode "C". Looks up a "V" item in the list with the same name, settlement,
    ''' address and postcode. When one is found, the record becomes a "K" companion of the first
    ''' match. Otherwise it becomes a new "V" leader. With a collection given, the leader's services
    ''' and fees are updated, and items whose printed label changed are added to it. The return
    ''' value is not read by the caller.
    ''' </summary>
    Private Function SetKuldemenyByTipus(ByRef iKuldemeny As clsKuldemeny, ByRef iSzolgXML As XmlDocument, Optional ByRef CimiratValtozasbanErintettKuldemenyek As Collection = Nothing)
        Dim VezerKuldemeny1 As kuldemenyek
        Dim VezerokKuldemenyek As New List(Of kuldemenyek)
        SetKuldemenyByTipus = False
        VezerokKuldemenyek = ListKuldemenyekByCimzettAdatokByVType(FeladojegyzekId, iKuldemeny.Nev, iKuldemeny.Telepules, iKuldemeny.Cim, iKuldemeny.Iranyitoszam)
        Dim Kuldemeny1 As clsKuldemeny
        Dim SzolgaltatasCheck As XmlElement
        Dim TmpXMLSzolg As New XmlDocument
        ' A non-zero count converts to True.
        If VezerokKuldemenyek.Count Then
            VezerKuldemeny1 = VezerokKuldemenyek(0)
            iKuldemeny.VezerAzonosito = VezerKuldemeny1.id
            iKuldemeny.Tipus = "K"
            ' The leader's stored services XML; the SelectSingleNode calls below expect its nodes
            ' to exist.
            TmpXMLSzolg.LoadXml(VezerKuldemeny1.szolgaltatasok)
            SzolgaltatasCheck = TmpXMLSzolg.DocumentElement
            Dim XMLSzolg = iSzolgXML.DocumentElement
            ' Only when a collection is given, which the save pass always does. For K_SKZ, K_DU,
            ' K_MSZ, K_BER and K_UK, a service that is off on the leader (Val gives 0, including
            ' for an empty text) but on for the new item is copied onto the leader. For example,
            ' leader K_DU "0" and new item "1" gives the leader "1". Taking over K_SKZ also clears
            ' the leader's K_AA.
            If Not CimiratValtozasbanErintettKuldemenyek Is Nothing Then
                If Val(SzolgaltatasCheck.SelectSingleNode("K_SKZ").InnerText) = 0 And Not Val(XMLSzolg.SelectSingleNode("K_SKZ").InnerText) = 0 Then
                    SzolgaltatasCheck.SelectSingleNode("K_SKZ").InnerText = XMLSzolg.SelectSingleNode("K_SKZ").InnerText
                    SzolgaltatasCheck.SelectSingleNode("K_AA").InnerText = ""
                End If
                If Val(SzolgaltatasCheck.SelectSingleNode("K_DU").InnerText) = 0 And Not Val(XMLSzolg.SelectSingleNode("K_DU").InnerText) = 0 Then
                    SzolgaltatasCheck.SelectSingleNode("K_DU").InnerText = XMLSzolg.SelectSingleNode("K_DU").InnerText
                End If
                If Val(SzolgaltatasCheck.SelectSingleNode("K_MSZ").InnerText) = 0 And Not Val(XMLSzolg.SelectSingleNode("K_MSZ").InnerText) = 0 Then
                    SzolgaltatasCheck.SelectSingleNode("K_MSZ").InnerText = XMLSzolg.SelectSingleNode("K_MSZ").InnerText
                End If
                If Val(SzolgaltatasCheck.SelectSingleNode("K_BER").InnerText) = 0 And Not Val(XMLSzolg.SelectSingleNode("K_BER").InnerText) = 0 Then
                    SzolgaltatasCheck.SelectSingleNode("K_BER").InnerText = XMLSzolg.SelectSingleNode("K_BER").InnerText
                End If
                If Val(SzolgaltatasCheck.SelectSingleNode("K_UK").InnerText) = 0 And Not Val(XMLSzolg.SelectSingleNode("K_UK").InnerText) = 0 Then
                    SzolgaltatasCheck.SelectSingleNode("K_UK").InnerText = XMLSzolg.SelectSingleNode("K_UK").InnerText
                End If
                ' The leader is priced again in "V" mode with its updated services. Its base fee
                ' and total are then read from the recalculated XML into the entity.
                AppManager.ReCalcDij(TmpXMLSzolg, DijtablazatXML, "V")
                With VezerKuldemeny1
                    ' A leader whose label was printed ("I") is reset to "N" and queued with its
                    ' tracking number, which is taken from the first row of the item's
                    ' tracking-number view.
                    If .cimirat_nyomtatva = "I" Then
                        .cimirat_nyomtatva = "N"
                        Kuldemeny1 = New clsKuldemeny
                        Kuldemeny1.RekordAzonosito = iKuldemeny.VezerAzonosito
                        Kuldemeny1.Ragszam = AppManager.GetRagszamFromKuldemenyRagszamViewRow(DbManager.GetKuldemenyRagszamViewByKuldemenyID(Kuldemeny1.RekordAzonosito).Rows(0))
                        CimiratValtozasbanErintettKuldemenyek.Add(Kuldemeny1)
                    End If
                    .szolgaltatasok = TmpXMLSzolg.InnerXml
                    .sulydij = SzolgaltatasCheck.SelectSingleNode("alapdij").InnerText
                    .dij_osszesen = SzolgaltatasCheck.SelectSingleNode("dij").InnerText
                End With
                Dim KiserStr As Object
                Dim Kiserok As String

                ' With iCimiratPrint False no question is asked. The leader's service flags are
                ' pushed down to its companions, and the ids of companions whose printed labels
                ' changed come back as a comma-separated string, each of which is queued here.
                Kiserok = CheckKiserocsomagok(iKuldemeny.VezerAzonosito, False)

                For Each KiserStr In Kiserok.Split(",")
                    ' Splitting an empty string yields one empty item, which is skipped.
                    If Not String.IsNullOrEmpty(KiserStr) Then
                        Dim KiserCimirat As New clsKuldemeny
                        KiserCimirat.RekordAzonosito = CInt(KiserStr)
                        KiserCimirat.Ragszam = AppManager.GetRagszamFromKuldemenyRagszamViewRow(DbManager.GetKuldemenyRagszamViewByKuldemenyID(KiserCimirat.RekordAzonosito).Rows(0))
                        CimiratValtozasbanErintettKuldemenyek.Add(KiserCimirat)
                    End If
                Next
            End If
            ' The new companion takes over the leader's K_AA, K_SKZ, K_DU, K_MSZ, K_BER and K_UK
            ' values, so both carry the same settings. Its own e-notification is cleared: fee "0",
            ' type and data empty.
            XMLSzolg.SelectSingleNode("K_AA").InnerText = SzolgaltatasCheck.SelectSingleNode("K_AA").InnerText
            XMLSzolg.SelectSingleNode("K_SKZ").InnerText = SzolgaltatasCheck.SelectSingleNode("K_SKZ").InnerText
            XMLSzolg.SelectSingleNode("K_DU").InnerText = SzolgaltatasCheck.SelectSingleNode("K_DU").InnerText
            XMLSzolg.SelectSingleNode("K_MSZ").InnerText = SzolgaltatasCheck.SelectSingleNode("K_MSZ").InnerText
            XMLSzolg.SelectSingleNode("K_BER").InnerText = SzolgaltatasCheck.SelectSingleNode("K_BER").InnerText
            XMLSzolg.SelectSingleNode("K_UK").InnerText = SzolgaltatasCheck.SelectSingleNode("K_UK").InnerText
            XMLSzolg.SelectSingleNode("K_EFC_DIJ").InnerText = "0"
            XMLSzolg.SelectSingleNode("K_EFC_TIPUS").InnerText = ""
            XMLSzolg.SelectSingleNode("K_EFC_ADAT").InnerText = ""
        Else
            ' No matching leader, so the record leads its own shipment. The osszsuly node is not
            ' in BuildSzolgXML's list, so for a fresh services document it is always added,
            ' holding the record's weight.
            iKuldemeny.VezerAzonosito = iKuldemeny.RekordAzonosito
            iKuldemeny.Tipus = "V"
            If iSzolgXML.DocumentElement.SelectNodes("osszsuly").Count = 0 Then
                iSzolgXML.DocumentElement.AppendChild(iSzolgXML.CreateElement("osszsuly")).InnerText = iKuldemeny.Tomeg
            End If

        End If
    End Function

    ''' <summary>
    ''' Needs tmpKuldemenyek to be filled, as the save pass does before calling it; if the leader is
    ''' not in the cache, Nothing is returned. For each companion (id_vezer equal to the leader's
    ''' id, leader excluded) where AppManager.CheckSzallitmanyCimiratChanged reports a change, a
    ''' printed label is reset to "N" and its id collected. The six service flags are then aligned
    ''' with the leader and the XML is written back to the entity.
    ''' </summary>
    Public Function CheckKiserocsomagok(ByVal iIDvezer As Integer, Optional ByRef iCimiratPrint As Boolean = True) As String
        Dim VezerKuldemenyek As New List(Of kuldemenyek)
        Dim FoVezerKuldemenyek As New List(Of kuldemenyek)
        Dim VezerSzolgXML As New XmlDocument
        Dim FoVezerSzolgXML As New XmlDocument
        Dim VezerKuldemeny1 As kuldemenyek
        Dim Kiserok As String

        ' Searches the in-memory cache, not the database, so items saved earlier in this import
        ' are found.
        VezerKuldemeny1 = tmpKuldemenyek.FirstOrDefault(Function(k) k.id = iIDvezer)

        If Not VezerKuldemeny1 Is Nothing Then
            VezerSzolgXML.LoadXml(VezerKuldemeny1.szolgaltatasok)
            Kiserok = ""
            FoVezerKuldemenyek = (From k In tmpKuldemenyek Where k.id_vezer = iIDvezer And k.id <> iIDvezer Select k).ToList
            Dim FoVezerKuldemeny As kuldemenyek
            For Each FoVezerKuldemeny In FoVezerKuldemenyek
                FoVezerSzolgXML.LoadXml(FoVezerKuldemeny.szolgaltatasok)
                If AppManager.CheckSzallitmanyCimiratChanged(VezerSzolgXML.DocumentElement, FoVezerSzolgXML.DocumentElement) Then
                    If FoVezerKuldemeny.cimirat_nyomtatva = "I" Then
                        If Not String.IsNullOrEmpty(Kiserok) Then
                            Kiserok = Kiserok & ","
                        End If
                        Kiserok = Kiserok & FoVezerKuldemeny.id.ToString
                        FoVezerKuldemeny.cimirat_nyomtatva = "N"
                    End If
                    ' Only the on/off state is compared (Val > 0 gives 1, otherwise 0). Leader "2"
                    ' and companion "1" are both on, so nothing is copied; leader "1" and
                    ' companion "0" differ, so the leader's value is copied.
                    If IIf(Val(VezerSzolgXML.DocumentElement.SelectSingleNode("K_DU").InnerText) > 0, 1, 0) <> IIf(Val(FoVezerSzolgXML.DocumentElement.SelectSingleNode("K_DU").InnerText) > 0, 1, 0) Then
                        FoVezerSzolgXML.DocumentElement.SelectSingleNode("K_DU").InnerText = VezerSzolgXML.DocumentElement.SelectSingleNode("K_DU").InnerText
                    End If
                    If IIf(Val(VezerSzolgXML.DocumentElement.SelectSingleNode("K_MSZ").InnerText) > 0, 1, 0) <> IIf(Val(FoVezerSzolgXML.DocumentElement.SelectSingleNode("K_MSZ").InnerText) > 0, 1, 0) Then
                        FoVezerSzolgXML.DocumentElement.SelectSingleNode("K_MSZ").InnerText = VezerSzolgXML.DocumentElement.SelectSingleNode("K_MSZ").InnerText
                    End If
                    If IIf(Val(VezerSzolgXML.DocumentElement.SelectSingleNode("K_AA").InnerText) > 0, 1, 0) <> IIf(Val(FoVezerSzolgXML.DocumentElement.SelectSingleNode("K_AA").InnerText) > 0, 1, 0) Then
                        FoVezerSzolgXML.DocumentElement.SelectSingleNode("K_AA").InnerText = VezerSzolgXML.DocumentElement.SelectSingleNode("K_AA").InnerText
                    End If
                    If IIf(Val(VezerSzolgXML.DocumentElement.SelectSingleNode("K_SKZ").InnerText) > 0, 1, 0) <> IIf(Val(FoVezerSzolgXML.DocumentElement.SelectSingleNode("K_SKZ").InnerText) > 0, 1, 0) Then
                        FoVezerSzolgXML.DocumentElement.SelectSingleNode("K_SKZ").InnerText = VezerSzolgXML.DocumentElement.SelectSingleNode("K_SKZ").InnerText
                    End If
                    If IIf(Val(VezerSzolgXML.DocumentElement.SelectSingleNode("K_BER").InnerText) > 0, 1, 0) <> IIf(Val(FoVezerSzolgXML.DocumentElement.SelectSingleNode("K_BER").InnerText) > 0, 1, 0) Then
                        FoVezerSzolgXML.DocumentElement.SelectSingleNode("K_BER").InnerText = VezerSzolgXML.DocumentElement.SelectSingleNode("K_BER").InnerText
                    End If
                    If IIf(Val(VezerSzolgXML.DocumentElement.SelectSingleNode("K_UK").InnerText) > 0, 1, 0) <> IIf(Val(FoVezerSzolgXML.DocumentElement.SelectSingleNode("K_UK").InnerText) > 0, 1, 0) Then
                        FoVezerSzolgXML.DocumentElement.SelectSingleNode("K_UK").InnerText = VezerSzolgXML.DocumentElement.SelectSingleNode("K_UK").InnerText
                    End If
                    FoVezerKuldemeny.szolgaltatasok = FoVezerSzolgXML.InnerXml
                End If
            Next

            ' Not Kiserok = "" reads as Not (Kiserok = ""). And and AndAlso share precedence and
            ' group from the left, so the message box opens only when ids were collected and
            ' iCimiratPrint is True.
            If Not Kiserok = "" And iCimiratPrint AndAlso MsgBox("A változások miatt a szállítmány kísérőcsamagjainak címiratát újra kell nyomtatni!" & vbLf & "Kinyomtatja most a címiratokat?", vbQuestion + vbYesNo, "Címirat nyomtatás") = vbYes Then
            End If
        End If
        Return Kiserok
    End Function

    ''' <summary>
    ''' On the first call, caches the given list's "V" items from DbManager.DbContext; later calls
    ''' only filter the cache. The list id is therefore used only when the cache is built, and new
    ''' leaders appear only if they are added to tmpVezerKuldemenyek. All four address fields must
    ''' match exactly, with case-sensitive Equals.
    ''' </summary>
    Public Function ListKuldemenyekByCimzettAdatokByVType(ByVal id_feladojegyzek As Integer, ByVal pCimzett_nev As String, ByVal pCimzett_telepules As String, ByVal pCimzett_cim As String, ByVal pCimzett_irsz As String) As List(Of kuldemenyek)
        Try
            If tmpVezerKuldemenyek Is Nothing Then
                tmpVezerKuldemenyek = (From i In DbManager.DbContext.kuldemenyek Where i.tipus = "V" And i.feladojegyzekek.id = id_feladojegyzek Select i).ToList
            End If
            Return (From k In tmpVezerKuldemenyek Where k.cimzett_nev.Equals(pCimzett_nev) And k.cimzett_telepules_1.Equals(pCimzett_telepules) And k.cimzett_cim.Equals(pCimzett_cim) And k.cimzett_irsz.Equals(pCimzett_irsz)).ToList
        Catch ex As Exception
            Throw ex
        End Try
    End Function


    ''' <summary>
    ''' Copies the file over _ImportTemp.xls in the application folder, reads the copy through
    ''' clsOleXlsManager and deletes it. Each row then becomes a record by column position 0 to 19;
    ''' other columns are ignored. Any exception, such as a non-numeric column 0, shows a message
    ''' and returns False, leaving the records read so far in the collection.
    ''' </summary>
    Public Function LoadXLS(ByRef Filename As String) As Boolean
        Dim ClsOleXlsMan As New clsOleXlsManager
        Dim Kuldemeny As clsKuldemeny
        Dim SzolgStr As String
        Dim SzolgaltatasXML As XmlDocument

        Dim ImportTemp As String = My.Application.Info.DirectoryPath & "\_ImportTemp.xls"

        Try
            System.IO.File.Copy(Filename, ImportTemp, True)
            AppManager.InitExcel(ClsOleXlsMan, ImportTemp)
            Dim Table As DataTable = ClsOleXlsMan.GetTable()
            IO.File.Delete(ImportTemp)

            ImportalandoKuldemenyek = New Collection()

            For Each row As DataRow In Table.Rows
                Kuldemeny = New clsKuldemeny

                For j As Integer = 0 To row.Table.Columns.Count - 1
                    ' Empty cells are skipped, so the record keeps clsKuldemeny's default for that
                    ' field.
                    If Not row.IsNull(j) Then
                        Select Case j
                        Case 0
                            Kuldemeny.RekordAzonosito = Convert.ToInt32(row(j))
                        Case 1
                            ' Text fields are trimmed and cut to fixed maximum lengths: name 70,
                            ' settlement 35, address 45, the two customer fields 40, note 20 and
                            ' partner code 16. LoadXML and LoadCSV use the same limits.
                            Kuldemeny.Nev = Microsoft.VisualBasic.Left(Trim(row(j)), 70)
                        Case 2
                            Kuldemeny.Iranyitoszam = Trim(row(j))
                        Case 3
                            Kuldemeny.Telepules = Microsoft.VisualBasic.Left(Trim(row(j)), 35)
                        Case 4
                            Kuldemeny.Cim = Microsoft.VisualBasic.Left(Trim(row(j)), 45)
                        Case 5
                            Kuldemeny.Tomeg = Trim(row(j))
                        Case 6
                            ' Fee and amount cells are taken only when numeric; other content
                            ' leaves the default rather than failing the load.
                            If IsNumeric(Trim(row(j))) Then
                                Kuldemeny.Alapdij = Trim(row(j))
                            End If
                        Case 7
                            If IsNumeric(Trim(row(j))) Then
                                Kuldemeny.Erteknyilvanitas = Trim(row(j))
                            End If
                        Case 8
                            If IsNumeric(Trim(row(j))) Then
                                Kuldemeny.Utanvetel = Trim(row(j))
                            End If
                        Case 9
                            Kuldemeny.EFC = Trim(row(j))
                        Case 10
                            ' Only ", " is turned into ",", so "ALA, SK" becomes "ALA,SK" and
                            ' passes KulonszolgaltatasokEllenorzese's exact match. A double space
                            ' after a comma leaves a space in place.
                            Kuldemeny.Kulonszolgaltatasok = Replace(Trim(row(j)), ", ", ",")
                        Case 11
                            If IsNumeric(Trim(row(j))) Then
                                Kuldemeny.Dij = Trim(row(j))
                            End If
                        Case 12
                            Kuldemeny.Ragszam = Trim(row(j))
                        Case 13
                            Kuldemeny.Ugyfeladat1 = Microsoft.VisualBasic.Left(Trim(row(j)), 40)
                        Case 14
                            Kuldemeny.Ugyfeladat2 = Microsoft.VisualBasic.Left(Trim(row(j)), 40)
                        Case 15
                            Kuldemeny.Megjegyzes = Microsoft.VisualBasic.Left(Trim(row(j)), 20)
                        Case 16
                            Kuldemeny.Email = Trim(row(j))
                        Case 17
                            Kuldemeny.Telefon = Trim(row(j))
                        Case 18
                            Kuldemeny.Partnerkod = Microsoft.VisualBasic.Left(Trim(row(j)), 16)
                        Case 19
                            Kuldemeny.JegyzekNev = Trim(row(j))
                        Case Else
                        End Select
                    End If

                Next
                ImportalandoKuldemenyek.Add(Kuldemeny)
            Next

            Return True
        Catch ex As Exception
            MsgBox("Az excel fájl betöltése sikertelen")
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Reads every child of the root element as one record and every child element of it by tag
    ''' name; unknown names are ignored. Load runs before the Try, so a file that cannot be read or
    ''' parsed throws to the caller. An error inside the loop returns False with the records read so
    ''' far.
    ''' </summary>
    Public Function LoadXML(ByRef Filename As String) As Boolean
        Dim Kuldemeny As clsKuldemeny
        Dim SorXMLNode As XmlNode
        Dim XMLDocument As XmlDocument
        Dim XMLNode As XmlNode

        LoadXML = False

        ImportalandoKuldemenyek = New Collection()

        XMLDocument = New XmlDocument
        ' With no resolver, the parser fetches no external DTDs or entities referenced by the
        ' file.
        XMLDocument.XmlResolver = Nothing
        XMLDocument.Load(Filename)
        Try
            For Each SorXMLNode In XMLDocument.DocumentElement.ChildNodes
                Application.DoEvents()

                Kuldemeny = New clsKuldemeny()

                For Each XMLNode In SorXMLNode.ChildNodes
                    Select Case XMLNode.Name
                    Case "sorszam"
                        ' The running number written by ExportXML becomes the record id here,
                        ' through implicit conversion.
                        Kuldemeny.RekordAzonosito = XMLNode.InnerText
                    Case "nev"
                        Kuldemeny.Nev = Microsoft.VisualBasic.Left(Trim(XMLNode.InnerText), 70)
                    Case "iranyitoszam"
                        Kuldemeny.Iranyitoszam = XMLNode.InnerText
                    Case "telepules"
                        Kuldemeny.Telepules = Microsoft.VisualBasic.Left(Trim(XMLNode.InnerText), 35)
                    Case "cim"
                        Kuldemeny.Cim = Microsoft.VisualBasic.Left(Trim(XMLNode.InnerText), 45)
                    Case "tomeg"
                        Kuldemeny.Tomeg = XMLNode.InnerText
                    Case "alapdij"
                        If IsNumeric(XMLNode.InnerText) Then
                            Kuldemeny.Alapdij = XMLNode.InnerText
                        End If
                    Case "utanvet"
                        If IsNumeric(XMLNode.InnerText) Then
                            Kuldemeny.Utanvetel = XMLNode.InnerText
                        End If
                    Case "efc"
                        Kuldemeny.EFC = XMLNode.InnerText
                    Case "szolgaltatasok"
                        ' Every space is removed, undoing the ", " separators written by
                        ' ExportXML.
                        Kuldemeny.Kulonszolgaltatasok = Replace(XMLNode.InnerText, " ", "")
                    Case "dij"
                        If IsNumeric(XMLNode.InnerText) Then
                            Kuldemeny.Dij = XMLNode.InnerText
                        End If
                    Case "erteknyilvanitas"
                        If IsNumeric(XMLNode.InnerText) Then
                            Kuldemeny.Erteknyilvanitas = XMLNode.InnerText
                        End If
                    Case "ragszam"
                        Kuldemeny.Ragszam = XMLNode.InnerText
                    Case "ugyfeladat1"
                        Kuldemeny.Ugyfeladat1 = Microsoft.VisualBasic.Left(Trim(XMLNode.InnerText), 40)
                    Case "ugyfeladat2"
                        Kuldemeny.Ugyfeladat2 = Microsoft.VisualBasic.Left(Trim(XMLNode.InnerText), 40)
                    Case "megjegyzes"
                        Kuldemeny.Megjegyzes = Microsoft.VisualBasic.Left(Trim(XMLNode.InnerText), 20)
                    Case "email"
                        Kuldemeny.Email = XMLNode.InnerText
                    Case "telefon"
                        Kuldemeny.Telefon = XMLNode.InnerText
                    Case "partnerkod"
                        Kuldemeny.Partnerkod = Microsoft.VisualBasic.Left(Trim(XMLNode.InnerText), 16)
                    Case "jegyzeknev"
                        Kuldemeny.JegyzekNev = Trim(XMLNode.InnerText)
                    End Select
                Next

                ImportalandoKuldemenyek.Add(Kuldemeny)
            Next
        Catch ex As Exception
            Return False
        End Try
        XMLDocument = Nothing
        LoadXML = True
    End Function


    ''' <summary>
    ''' Reads the file line by line with the VB file functions. Empty lines are skipped and every
    ''' other line becomes one record. On an exception the file is closed and the function returns
    ''' False, the value set at the start, keeping the records read so far. An empty file returns
    ''' True with an empty collection.
    ''' </summary>
    Public Function LoadCSV(ByRef Filename As String) As Boolean
        Dim Valuesstr As List(Of String)
        Dim lInputFile As Int16
        Dim strLine As String
        Dim Kuldemeny As clsKuldemeny
        Dim RowIndex As Integer
        Dim Index As Integer
        Dim SzolgStr As String
        Dim SzolgaltatasXML As XmlDocument

        Try

            LoadCSV = False

            ImportalandoKuldemenyek = New Collection()

            lInputFile = FreeFile()
            FileOpen(lInputFile, Filename, OpenMode.Input)

            RowIndex = 0

            Do Until EOF(lInputFile)
                ' Drops a leading byte order mark character that LineInput may leave on the first
                ' line.
                strLine = LineInput(lInputFile).TrimStart(ChrW(&HFEFF))
                If strLine <> "" Then
                    Valuesstr = Regex.Split(strLine, """;""").ToList
                    If Valuesstr.Count < 2 Then
                        Valuesstr = Regex.Split(strLine, ";").ToList
                    End If

                    Application.DoEvents()
                    Kuldemeny = New clsKuldemeny

                    RowIndex = RowIndex + 1
                    For Index = 0 To Valuesstr.Count - 1
                        ' Removes the outer quotes left by the split, then any single quotes at
                        ' either end.
                        Valuesstr(Index) = Valuesstr(Index).Trim(""""c)
                        Valuesstr(Index) = Valuesstr(Index).Trim("'"c)
                        Select Case Index
                        Case 0
                            ' An empty or non-numeric first field, such as a header line, throws,
                            ' which ends the load with False.
                            Kuldemeny.RekordAzonosito = Convert.ToInt32(Valuesstr(Index))
                        Case 1
                            Kuldemeny.Nev = Microsoft.VisualBasic.Left(Trim(Valuesstr(Index)), 70)
                        Case 2
                            Kuldemeny.Iranyitoszam = Trim(Valuesstr(Index))
                        Case 3
                            Kuldemeny.Telepules = Microsoft.VisualBasic.Left(Trim(Valuesstr(Index)), 35)
                        Case 4
                            Kuldemeny.Cim = Microsoft.VisualBasic.Left(Trim(Valuesstr(Index)), 45)
                        Case 5
                            Kuldemeny.Tomeg = Trim(Valuesstr(Index))
                        Case 6
                            If IsNumeric(Trim(Valuesstr(Index))) Then
                                Kuldemeny.Alapdij = Trim(Valuesstr(Index))
                            End If
                        Case 7
                            If IsNumeric(Trim(Valuesstr(Index))) Then
                                Kuldemeny.Erteknyilvanitas = Trim(Valuesstr(Index))
                            End If
                        Case 8
                            If IsNumeric(Trim(Valuesstr(Index))) Then
                                Kuldemeny.Utanvetel = Trim(Valuesstr(Index))
                            End If
                        Case 9
                            Kuldemeny.EFC = Trim(Valuesstr(Index))
                        Case 10
                            ' All spaces are removed so the service codes can be matched exactly.
                            Kuldemeny.Kulonszolgaltatasok = Replace(Trim(Valuesstr(Index)), " ", "")
                        Case 11
                            If IsNumeric(Trim(Valuesstr(Index))) Then
                                Kuldemeny.Dij = Trim(Valuesstr(Index))
                            End If
                        Case 12
                            Kuldemeny.Ragszam = Trim(Valuesstr(Index))
                        Case 13
                            Kuldemeny.Ugyfeladat1 = Microsoft.VisualBasic.Left(Trim(Valuesstr(Index)), 40)
                        Case 14
                            Kuldemeny.Ugyfeladat2 = Microsoft.VisualBasic.Left(Trim(Valuesstr(Index)), 40)
                        Case 15
                            Kuldemeny.Megjegyzes = Microsoft.VisualBasic.Left(Trim(Valuesstr(Index)), 20)
                        Case 16
                            Kuldemeny.Email = Trim(Valuesstr(Index))
                        Case 17
                            Kuldemeny.Telefon = Trim(Valuesstr(Index))
                        Case 18
                            Kuldemeny.Partnerkod = Microsoft.VisualBasic.Left(Trim(Valuesstr(Index)), 16)
                        Case 19
                            Kuldemeny.JegyzekNev = Trim(Valuesstr(Index))
                        End Select

                    Next

                    ImportalandoKuldemenyek.Add(Kuldemeny)
                End If
            Loop
            FileClose(lInputFile)
            LoadCSV = True
            Exit Function
        Catch ex As Exception
            FileClose(lInputFile)
        End Try

    End Function


    ''' <summary>
    ''' Accepts "1-" followed by 7 digits; a two-digit prefix starting 4, 5, 6, 8 or 9, a dash and 6
    ''' or 7 digits; a prefix of 2, 3 or 7 plus 1 to 9, a dash and 6 or 7 digits; or 20, 30 or 70, a
    ''' dash and exactly 7 digits. So "30-1234567" matches and "30-123456" does not.
    ''' </summary>
    Private Const TelefonMinta As String = "^1\-\d{7}$|^[45689]\d\-\d{6}$|^[45689]\d\-\d{7}$|^[237][1-9]\-\d{6}$|^[237][1-9]\-\d{7}$|^[237]0\-\d{7}$"
    Private Const EmailMinta As String = "^(([^<>()[\]\\.,;:\s@\""]+(\.[^<>()[\]\\.,;:\s@\""]+)*)|(\"".+\""))@((\[[0-9]{1,3}\.[0-9]{1,3}\.[0-9]{1,3}\.[0-9]{1,3}\])|(([a-zA-Z\-0-9]+\.)+[a-zA-Z]{2,}))$"

    ''' <summary>
    ''' The services XML of a record: every node of BuildSzolgXML, the weight, the services its codes name, the declared
    ''' value, the cash on delivery and the e-notification (phone "T" or e-mail "E").
    ''' </summary>
    Private Function SzolgXML(ByVal Kuldemeny As clsKuldemeny) As XmlDocument
        Dim x As New XmlDocument
        x.LoadXml("<szolgaltatasok/>")
        BuildSzolgXML(x)
        For Each n As XmlNode In x.DocumentElement.ChildNodes
            ' Every node starts at "0", except the e-notification type and data, which start
            ' empty.
            n.InnerText = If(n.Name = "K_EFC_TIPUS" OrElse n.Name = "K_EFC_ADAT", "", "0")
        Next
        ' Codes are split and trimmed. A Nothing list becomes one empty code.
        Dim kodok = If(Kuldemeny.Kulonszolgaltatasok, "").Split(","c).Select(Function(c) c.Trim()).ToList()
        With x.DocumentElement
            .SelectSingleNode("suly").InnerText = Kuldemeny.Tomeg
            For i = 0 To AppManager.SzolgKodok.GetLength(0) - 1
                ' Column 1 of SzolgKodok holds a code as written in the file, and column 0 holds
                ' the services node it switches on.
                If kodok.Contains(AppManager.SzolgKodok(i, 1)) Then .SelectSingleNode(AppManager.SzolgKodok(i, 0)).InnerText = "1"
            Next
            .SelectSingleNode("K_ENY_OSSZEG").InnerText = Kuldemeny.Erteknyilvanitas
            .SelectSingleNode("K_UV_OSSZEG").InnerText = Kuldemeny.Utanvetel
            If kodok.Contains("EFC") Then
                ' A value matching the phone pattern gives "T"; anything else gives "E". The check
                ' pass has already rejected values matching neither pattern.
                .SelectSingleNode("K_EFC_TIPUS").InnerText = If(Regex.IsMatch(If(Kuldemeny.EFC, ""), TelefonMinta), "T", "E")
                .SelectSingleNode("K_EFC_ADAT").InnerText = If(Kuldemeny.EFC, "")
            End If
        End With
        Return x
    End Function

    ''' <summary>
    ''' Checks every record, and when none fails and CsakEllenorzes is False, saves them all into the open list with fees
    ''' and new tracking numbers (in mode "C" as leader and companion parcels). One failing record blocks the whole save.
    ''' CimiratValtozasbanErintettKuldemenyek gets the items whose printed label must be printed again.
    ''' </summary>
    Public Function AdatbazisbaTortenoImportalas(ByVal CsakEllenorzes As Boolean, ByRef CimiratValtozasbanErintettKuldemenyek As Collection) As Boolean
        ' The collection is replaced only when saving; in check-only mode the caller's collection
        ' is left as it was.
        If Not CsakEllenorzes Then CimiratValtozasbanErintettKuldemenyek = New Collection
        If DijtablazatXML IsNot Nothing Then
            Dim fj = DbManager_FeladoJegyzek.GetFeladoJegyzekById(FeladojegyzekId)
            ' The agreement reference is loaded on demand before its dsz_mod is read.
            If Not fj.megallapodasokReference.IsLoaded Then fj.megallapodasokReference.Load()
            DijszamitasTipus = fj.megallapodasok.dsz_mod
        End If
        ' Free tracking numbers in each pool. VanElerhetoRagszam counts them down per record, so
        ' the check fails once a pool is used up within this batch.
        Dim ceLeft As Integer = AppManager.RagszamFree("CE"), cuLeft As Integer = AppManager.RagszamFree("CU")
        Dim AdathibaVanE As Boolean = False
        Dim EllenorzottRekordok As Int16 = 0

        '-----------------------
        'Ellenőrzések
        '-----------------------
        For Each Kuldemeny As clsKuldemeny In ImportalandoKuldemenyek
            ' Keeps the UI responsive during the check pass.
            System.Windows.Forms.Application.DoEvents()
            ' Messages are cleared so results from an earlier check of the same records do not
            ' remain.
            Kuldemeny.ImportalasErrorMessage = ""
            Kuldemeny.ImportalasFigyelmeztetes = ""
            Dim kodok = If(Kuldemeny.Kulonszolgaltatasok, "").Split(","c).Select(Function(c) c.Trim()).ToList()
            ' The ElseIf chain stops at the first failed check, so a record gets at most one error
            ' message. A tracking number is reserved only for records that passed every check
            ' before it.
            If DijtablazatXML Is Nothing Then
                Kuldemeny.ImportalasErrorMessage = "Csak nyitott feladójegyzékbe lehet importálni!"
            ElseIf String.IsNullOrEmpty(Kuldemeny.Nev) Then
                Kuldemeny.ImportalasErrorMessage = "A címzett neve nincs megadva!"
            ElseIf String.IsNullOrEmpty(Kuldemeny.Iranyitoszam) Then
                Kuldemeny.ImportalasErrorMessage = "Az irányítószám nincs megadva!"
            ElseIf String.IsNullOrEmpty(Kuldemeny.Telepules) Then
                Kuldemeny.ImportalasErrorMessage = "A település neve nincs megadva!"
            ElseIf Not IranyitoszamEsTelepulesMegegyezik(Kuldemeny) Then
                Kuldemeny.ImportalasErrorMessage = "Az irányítószám és a település nem egyezik meg!"
            ElseIf Kuldemeny.Tomeg < 1 Or Kuldemeny.Tomeg > 30000 Then
                Kuldemeny.ImportalasErrorMessage = "A tömeg 1 és 30000 g között lehet!"
            ElseIf Not KulonszolgaltatasokEllenorzese(Kuldemeny) Then
                Kuldemeny.ImportalasErrorMessage = "Ismeretlen különszolgáltatás!"
            ElseIf Kuldemeny.Utanvetel > 0 AndAlso DijtablazatXML.DocumentElement.SelectNodes("utanvetel/savok/sav[number(hatar) >= " & Kuldemeny.Utanvetel & "]").Count = 0 Then
                Kuldemeny.ImportalasErrorMessage = "Az utánvétel összegéhez nincs díjsáv!"
            ElseIf Kuldemeny.Utanvetel > 50000 And Kuldemeny.Erteknyilvanitas <= 50000 Then
                Kuldemeny.ImportalasErrorMessage = "Ha az utánvétel összege meghaladja az 50000 Ft-ot, akkor az érték min. 50001 Ft-nak kell lennie!"
            ElseIf kodok.Contains("EFC") AndAlso Not (Regex.IsMatch(If(Kuldemeny.EFC, ""), TelefonMinta) Or Regex.IsMatch(If(Kuldemeny.EFC, ""), EmailMinta)) Then
                Kuldemeny.ImportalasErrorMessage = "Az e-értesítés telefonszáma vagy email címe nem megfelelő!"
            ElseIf Not String.IsNullOrEmpty(Kuldemeny.Email) AndAlso Not Regex.IsMatch(Kuldemeny.Email, EmailMinta) Then
                Kuldemeny.ImportalasErrorMessage = "Az email cím nem megfelelő!"
            ElseIf Not String.IsNullOrEmpty(Kuldemeny.Telefon) AndAlso Not Regex.IsMatch(Kuldemeny.Telefon, TelefonMinta) Then
                Kuldemeny.ImportalasErrorMessage = "A telefonszám nem megfelelő!"
            ElseIf Not VanElerhetoRagszam(Kuldemeny, ceLeft, cuLeft) Then
                Kuldemeny.ImportalasErrorMessage = "Nincs szabad ragszám!"
            Else
                ' Pricing uses "V" in mode "C" and "D" otherwise, on a fresh services document.
                Dim x = SzolgXML(Kuldemeny)
                If Not AppManager.ReCalcDij(x, DijtablazatXML, If(DijszamitasTipus = "C", "V", "D")) Then
                    Kuldemeny.ImportalasErrorMessage = "Díjszámítás nem lehetséges!"
                ElseIf Kuldemeny.Alapdij <> CInt(x.DocumentElement.SelectSingleNode("alapdij").InnerText) Or Kuldemeny.Dij <> CInt(x.DocumentElement.SelectSingleNode("dij").InnerText) Then
                    Kuldemeny.ImportalasFigyelmeztetes = "A díj eltér az állományban megadottól, a számított díj kerül rögzítésre."
                    Kuldemeny.Alapdij = CInt(x.DocumentElement.SelectSingleNode("alapdij").InnerText)
                    Kuldemeny.Dij = CInt(x.DocumentElement.SelectSingleNode("dij").InnerText)
                End If
            End If
            EllenorzottRekordok += 1
            RaiseEvent EllenorzottRekordokSzama(EllenorzottRekordok)
            ' The loop continues after an error so every record gets its own message.
            If Kuldemeny.ImportalasErrorMessage <> "" Then AdathibaVanE = True
        Next
        ' Also returns False in check-only mode when every record passed. Nothing is written
        ' unless all records passed.
        If CsakEllenorzes Or AdathibaVanE Then Return False

        '-----------------------
        'Mentés
        '-----------------------
        RaiseEvent EllenorzottRekordokSzama(-1)
        ' The caches are reloaded from the database for the save. New items are appended below, so
        ' rows later in the file see earlier ones as existing items or leaders.
        tmpKuldemenyek = (From k In DbManager.DbContext.kuldemenyek Where k.feladojegyzekek.id = FeladojegyzekId Select k).ToList
        tmpVezerKuldemenyek = (From k In tmpKuldemenyek Where k.tipus = "V" Select k).ToList
        ' Throws if no list has this id.
        Dim feladojegyzek = DbManager.DbContext.feladojegyzekek.First(Function(f) f.id = FeladojegyzekId)
        EllenorzottRekordok = 0
        For Each Kuldemeny As clsKuldemeny In ImportalandoKuldemenyek
            System.Windows.Forms.Application.DoEvents()
            ' The services document is built again, since the one from the check pass was not
            ' kept.
            Dim x = SzolgXML(Kuldemeny)
            Dim tipus As String = "D"
            Dim elozo As kuldemenyek = Nothing
            If DijszamitasTipus = "C" Then
                SetKuldemenyByTipus(Kuldemeny, x, CimiratValtozasbanErintettKuldemenyek)
                tipus = Kuldemeny.Tipus
            Else
                ' A second item to the same address makes both multi-item sendings.
                elozo = DbManager_Kuldmenyek.ListKuldemenyekByCimzettAdatok(FeladojegyzekId, Kuldemeny.Nev, Kuldemeny.Telepules, Kuldemeny.Cim, Kuldemeny.Iranyitoszam).FirstOrDefault
                If elozo IsNot Nothing Then x.DocumentElement.SelectSingleNode("tobbkuld").InnerText = "1"
            End If
            AppManager.ReCalcDij(x, DijtablazatXML, tipus)

            ' A partner is created when none has the same name, postcode and address. The partner
            ' code is stored only if no other partner already uses it; otherwise it is left empty.
            If DbManager_Partnerek.ListPartnerekByNevAndCim(Kuldemeny.Nev, Kuldemeny.Iranyitoszam, Kuldemeny.Cim).Count = 0 Then
                DbManager_Partnerek.SavePartner(New partnerek With {.nev = Kuldemeny.Nev, .irsz = Kuldemeny.Iranyitoszam, .telepules = Kuldemeny.Telepules, .cim = Kuldemeny.Cim,
                    .email = Kuldemeny.Email, .telefon = Kuldemeny.Telefon,
                    .partnerkod = If(Not String.IsNullOrEmpty(Kuldemeny.Partnerkod) AndAlso DbManager_Partnerek.GetPartnerByPartnerKod(Kuldemeny.Partnerkod) Is Nothing, Kuldemeny.Partnerkod, "")})
            End If

            Dim ragszamId As Integer
            ' New items start with an unprinted label and id_vezer 0. Fees come from the
            ' recalculated services document.
            Dim uj As New kuldemenyek With {.tipus = tipus, .cimirat_nyomtatva = "N", .id_vezer = 0,
                .cimzett_nev = Kuldemeny.Nev, .cimzett_irsz = Kuldemeny.Iranyitoszam, .cimzett_telepules_1 = Kuldemeny.Telepules, .cimzett_cim = Kuldemeny.Cim,
                .cimzett_email = Kuldemeny.Email, .cimzett_telefon = Kuldemeny.Telefon, .partnerkod = Kuldemeny.Partnerkod,
                .ugyfeladat1 = Kuldemeny.Ugyfeladat1, .ugyfeladat2 = Kuldemeny.Ugyfeladat2, .megjegyzes = Kuldemeny.Megjegyzes,
                .szolgaltatasok = x.InnerXml, .suly = Kuldemeny.Tomeg, .sulydij = CInt(x.DocumentElement.SelectSingleNode("alapdij").InnerText),
                .dij_osszesen = CInt(x.DocumentElement.SelectSingleNode("dij").InnerText), .eny_osszeg = Kuldemeny.Erteknyilvanitas, .uv_osszeg = Kuldemeny.Utanvetel}
            ' The pool follows the same rule as VanElerhetoRagszam: CU with cash on delivery,
            ' otherwise CE. ragszamId receives the id of the tracking-number row used just below.
            uj.ragszam = AppManager.RagszamGetNext(If(Kuldemeny.Utanvetel > 0, "CU", "CE"), ragszamId, True)
            ' Saved before it is linked, as frmNewKuldemeny saves an item: the save gives the new id.
            DbManager_Kuldmenyek.SaveKuldmeny(uj)
            uj.feladojegyzekek = feladojegyzek
            uj.ragszamok = DbManager.DbContext.ragszamok.First(Function(r) r.id = ragszamId)
            DbManager_Kuldmenyek.SaveKuldmeny(uj)
            ' Added to the cache so CheckKiserocsomagok can find it as a leader or companion.
            tmpKuldemenyek.Add(uj)
            Select Case tipus
                Case "V"
                    ' A leader points to itself. Adding it to the leader cache lets a later row to
                    ' the same address become its "K" companion.
                    uj.id_vezer = uj.id
                    DbManager_Kuldmenyek.SaveKuldmeny(uj)
                    tmpVezerKuldemenyek.Add(uj)
                Case "K"
                    ' A companion points to the database id of the leader found by
                    ' SetKuldemenyByTipus.
                    uj.id_vezer = Kuldemeny.VezerAzonosito
                    DbManager_Kuldmenyek.SaveKuldmeny(uj)
                    ' The leader is priced again on the shipment's new total weight.
                    If AppManager.CheckVezercsomag(Kuldemeny.VezerAzonosito, DijtablazatXML, False) Then CimiratraVar(CimiratValtozasbanErintettKuldemenyek, Kuldemeny.VezerAzonosito)
                Case "D"
                    ' For the first repeat of an address, the earlier item is marked as multi-item
                    ' too, priced again, has its label reset and is queued, then saved. For rows
                    ' A1, A2 and A3 to one address, A2 marks the item it finds. When A3 finds an
                    ' item already marked, only A3 itself carries the flag.
                    Dim ex = If(elozo Is Nothing, Nothing, XmlOf(elozo))
                    If ex IsNot Nothing AndAlso Val(ex.DocumentElement.SelectSingleNode("tobbkuld").InnerText) = 0 Then
                        ex.DocumentElement.SelectSingleNode("tobbkuld").InnerText = "1"
                        AppManager.ReCalcDij(ex, DijtablazatXML, "D")
                        elozo.szolgaltatasok = ex.InnerXml
                        elozo.sulydij = CInt(ex.DocumentElement.SelectSingleNode("alapdij").InnerText)
                        elozo.dij_osszesen = CInt(ex.DocumentElement.SelectSingleNode("dij").InnerText)
                        If elozo.cimirat_nyomtatva = "I" Then
                            elozo.cimirat_nyomtatva = "N"
                            CimiratraVar(CimiratValtozasbanErintettKuldemenyek, elozo.id)
                        End If
                        DbManager_Kuldmenyek.SaveKuldmeny(elozo)
                    End If
            End Select
            EllenorzottRekordok += 1
            RaiseEvent EllenorzottRekordokSzama(EllenorzottRekordok)
        Next
        ' Set only after every record has been saved.
        SikeresImportalas = True
        Return True
    End Function

    ''' <summary>
    ''' Parses an item's stored services XML into a new document; malformed XML throws.
    ''' </summary>
    Private Function XmlOf(ByVal k As kuldemenyek) As XmlDocument
        Dim x As New XmlDocument
        x.LoadXml(k.szolgaltatasok)
        Return x
    End Function

    ''' <summary>Queues an item for label reprinting once, with its tracking number.</summary>
    Private Sub CimiratraVar(ByVal Kuldemenyek As Collection, ByVal id As Integer)
        ' Skips ids already queued, so an item appears at most once in the collection.
        If Kuldemenyek.Cast(Of clsKuldemeny)().Any(Function(k) k.RekordAzonosito = id) Then Exit Sub
        Kuldemenyek.Add(New clsKuldemeny With {.RekordAzonosito = id, .Ragszam = AppManager.GetRagszamFromKuldemenyRagszamViewRow(DbManager.GetKuldemenyRagszamViewByKuldemenyID(id).Rows(0))})
    End Sub

    ''' <summary>
    ''' Resets the success flag; called by the constructor.
    ''' </summary>
    Private Sub Class_Initialize()
        SikeresImportalas = False
    End Sub

    ''' <summary>
    ''' Loads the partner, list, tracking-number and protected-data tables from DbManager.DbContext
    ''' into memory when the object is created. The postcode list comes separately from
    ''' GlobalContext, on first use.
    ''' </summary>
    Public Sub New()
        tmpPartnerek = (From p In DbManager.DbContext.partnerek Select p).ToList
        tmpFeladoJegyzekek = (From p In DbManager.DbContext.feladojegyzekek Select p).ToList
        tmpRagszamok = (From p In DbManager.DbContext.ragszamok Select p).ToList
        tmpIrasVedettAdat = (From p In DbManager.DbContext.irasvedett_adatok Select p).ToList

        Class_Initialize()
    End Sub
End Class

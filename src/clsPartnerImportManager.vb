' Holds a list of partner records waiting to be imported, fills it from an XML, CSV or Excel file,
' and writes it back out in any of those three formats. Each Load method replaces the list, and
' each export walks it in order, keeping the field order record id, name, town, address, postcode,
' phone, email, two notes and partner code. AdatbazisbaTortenoImportalas validates every record
' against lookup tables read once when the object is built, writes a message onto each failing
' record, and only saves to the database when no record failed. The EllenorzottRekordokSzama event
' reports a running record count during exports and validation so a caller can show progress.
Imports System.IO

Class clsPartnerImportManager

    ''' <summary>
    ''' VB Collection, so indexes are 1-based; every Load method assigns a new Collection here
    ''' rather than appending.
    ''' </summary>
    Public ImportalandoPartnerek As New Collection

    ''' <summary>
    ''' Set to True only by AdatbazisbaTortenoImportalas after a database save; no method here
    ''' resets it afterwards.
    ''' </summary>
    Public SikeresImportalas As Boolean

    Public Sub ImportalandoRekordTorlese(ByVal RekordSorszam As Integer)
        ' RekordSorszam is a 1-based Collection position, not a RekordAzonosito value, although
        ' the renumbering below keeps the two in step.
        ImportalandoPartnerek.Remove(RekordSorszam)
        Dim MyPartner As clsPartner
        Dim RS As Integer
        'Update rekord azonosítók
        RS = 0
        ' Renumbers the survivors from 1 in collection order, e.g. removing position 2 of three
        ' records leaves ids 1 and 2.
        For Each MyPartner In ImportalandoPartnerek
            RS = RS + 1
            MyPartner.RekordAzonosito = RS
        Next
    End Sub

    '-----------------------------------------------------------------------------------
    'Függvény: exportálás excel fájlba
    '-----------------------------------------------------------------------------------
    Public Sub ExportXLS(ByVal Filename As String)
        Dim objXLS As New clsOleXlsManager()
        AppManager.InitExcel(objXLS, Filename)
        ' The DataTable uses the same column order that LoadXLS reads, so an exported sheet can be
        ' loaded back.
        objXLS.CreateNewXlsFile(GetDataTableFromImportalandoPartnerek())
    End Sub

    '-----------------------------------------------------------------------------------
    'Függvény: exportálás xml fájlba
    '-----------------------------------------------------------------------------------
    Public Sub ExportXML(ByVal Filename As String)

        ' Any failure, including a bad path or a null field, jumps to ErrorRutin, which only shows
        ' a message; nothing is returned to the caller.
        On Error GoTo ErrorRutin

        Dim XMLEleme As System.Xml.XmlElement
        Dim objPartner As clsPartner
        Dim ExportXMLDoc As New System.Xml.XmlDocument
        Dim XMLGyokerEleme As System.Xml.XmlElement
        Dim RS As Integer

        ' XmlDocument.Save writes the file in the encoding named in this declaration.
        ExportXMLDoc.LoadXml("<?xml version=""1.0"" encoding=""iso-8859-2""?><adatok/>")
        XMLGyokerEleme = ExportXMLDoc.DocumentElement

        RS = 0
        For Each objPartner In ImportalandoPartnerek
            ' Lets the UI repaint between records, so a handler of the progress event can update
            ' the screen.
            System.Windows.Forms.Application.DoEvents()
            RS = RS + 1

            '################ Partner ################
            Dim objPartnerXML As System.Xml.XmlElement = ExportXMLDoc.CreateElement("partner")
            XMLGyokerEleme.AppendChild(objPartnerXML)

            XMLEleme = ExportXMLDoc.CreateElement("rekord_azon")
            ' Element names match the ones LoadXML looks up with SelectSingleNode, so this output
            ' round-trips through LoadXML.
            XMLEleme.InnerText = objPartner.RekordAzonosito
            objPartnerXML.AppendChild(XMLEleme)

            XMLEleme = ExportXMLDoc.CreateElement("nev")
            XMLEleme.InnerText = objPartner.Nev
            objPartnerXML.AppendChild(XMLEleme)

            XMLEleme = ExportXMLDoc.CreateElement("telepules")
            XMLEleme.InnerText = objPartner.Telepules
            objPartnerXML.AppendChild(XMLEleme)

            XMLEleme = ExportXMLDoc.CreateElement("cim")
            XMLEleme.InnerText = objPartner.Cim
            objPartnerXML.AppendChild(XMLEleme)

            XMLEleme = ExportXMLDoc.CreateElement("irsz")
            XMLEleme.InnerText = objPartner.Irsz
            objPartnerXML.AppendChild(XMLEleme)

            XMLEleme = ExportXMLDoc.CreateElement("telefonszam")
            XMLEleme.InnerText = objPartner.Telefonszam
            objPartnerXML.AppendChild(XMLEleme)

            XMLEleme = ExportXMLDoc.CreateElement("email")
            XMLEleme.InnerText = objPartner.Email
            objPartnerXML.AppendChild(XMLEleme)

            XMLEleme = ExportXMLDoc.CreateElement("megjegyzes_1")
            XMLEleme.InnerText = objPartner.Megjegyzes1
            objPartnerXML.AppendChild(XMLEleme)

            XMLEleme = ExportXMLDoc.CreateElement("megjegyzes_2")
            XMLEleme.InnerText = objPartner.Megjegyzes2
            objPartnerXML.AppendChild(XMLEleme)

            XMLEleme = ExportXMLDoc.CreateElement("partnerkod")
            XMLEleme.InnerText = objPartner.Partnerkod
            objPartnerXML.AppendChild(XMLEleme)

            ' Passes the 1-based count of records written so far.
            RaiseEvent EllenorzottRekordokSzama(RS)

        Next

        ' Nothing is written to disk until every record is built, so a failure mid-loop leaves no
        ' partial file.
        ExportXMLDoc.Save(Filename)
        MsgBox("Az exportálás sikerült!", MsgBoxStyle.Information)

        Exit Sub

ErrorRutin:
        MsgBox("Az exportálás nem sikerült!", MsgBoxStyle.Critical)

    End Sub

    '-----------------------------------------------------------------------------------
    'Függvény: exportálás csv fájlba
    '-----------------------------------------------------------------------------------
    Public Sub ExportCSV(ByVal Filename As String)
        Dim iSR As System.IO.StreamWriter
        Dim sor As String
        Dim EllenorzottRekordok As Integer
        Dim Partner As clsPartner

        On Error GoTo ErrorRutin

        ' The False argument replaces an existing file instead of appending to it. Encoding.Default
        ' is the system ANSI code page.
        iSR = New System.IO.StreamWriter(Filename, False, System.Text.Encoding.Default)

        EllenorzottRekordok = 0
        For Each Partner In ImportalandoPartnerek
            System.Windows.Forms.Application.DoEvents()
            EllenorzottRekordok = EllenorzottRekordok + 1

            sor = AppManager.MakeCSVField(Partner.RekordAzonosito)
            sor = sor & ";" & AppManager.MakeCSVField(Partner.Nev)
            sor = sor & ";" & AppManager.MakeCSVField(Partner.Telepules)
            sor = sor & ";" & AppManager.MakeCSVField(Partner.Cim)
            sor = sor & ";" & AppManager.MakeCSVField(Partner.Irsz)
            sor = sor & ";" & AppManager.MakeCSVField(Partner.Telefonszam)
            sor = sor & ";" & AppManager.MakeCSVField(Partner.Email)
            sor = sor & ";" & AppManager.MakeCSVField(Partner.Megjegyzes1)
            sor = sor & ";" & AppManager.MakeCSVField(Partner.Megjegyzes2)
            ' The line already ends with vbCrLf and WriteLine adds another terminator, so each
            ' record is followed by an empty line, which LoadCSV skips. The trailing ";" adds an
            ' empty eleventh field that LoadCSV ignores.
            sor = sor & ";" & AppManager.MakeCSVField(Partner.Partnerkod) & ";" & vbCrLf

            iSR.WriteLine(sor)

            RaiseEvent EllenorzottRekordokSzama(EllenorzottRekordok)
        Next

        iSR.Close()

        MsgBox("Az exportálás sikerült!", MsgBoxStyle.Information)

        Exit Sub

ErrorRutin:
        ' The writer may still be Nothing if the failure came from the constructor itself.
        If Not iSR Is Nothing Then iSR.Close()
        MsgBox("Az exportálás nem sikerült!", MsgBoxStyle.Critical)

    End Sub

    '-----------------------------------------------------------------------------------
    'Ellenőrzések
    '-----------------------------------------------------------------------------------
    Private _tmpPartnerek As List(Of partnerek) = (From p As partnerek In DbManager.DbContext.partnerek Select p).ToList()
    ''' <summary>
    ''' This and the partner list above are read once, when the object is constructed, so validation
    ''' sees the database as it was then; a new instance is needed to see later changes.
    ''' </summary>
    Private _tmpIrszam As List(Of irszam) = (From i As irszam In DbManager.GlobalContext.irszam Select i).ToList()

    ''' <summary>
    ''' True when the postcode and town appear together on at least one row of the postcode table,
    ''' compared case-insensitively.
    ''' </summary>
    Private Function IranyitoszamEsTelepulesMegegyezik(ByVal Partner As clsPartner) As Boolean
        Dim result As Boolean
        ' Callers reach this only after Irsz and Telepules were checked against "", which in VB
        ' also catches Nothing, so ToUpper has a value to work on.
        result = (From irsz As irszam In _tmpIrszam
                    Where irsz.irsz.ToUpper().Equals(Partner.Irsz.ToUpper) And
                           irsz.telepules.ToUpper().Equals(Partner.Telepules.ToUpper)
                    Select irsz.id).Count > 0
        Return result
    End Function

    ''' <summary>
    ''' Reports a conflict only when the code belongs to a stored partner that differs in name,
    ''' postcode or address; the same partner being re-imported with its own code is not a conflict.
    ''' </summary>
    Private Function VanAmegadottPartnerKoddalMasikPartner(ByVal Partner As clsPartner) As Boolean
        If String.IsNullOrEmpty(Partner.Partnerkod) Then Return False
        ' Only the first stored partner with this code is examined, using exact, case-sensitive
        ' code comparison.
        Dim _partner As partnerek = _tmpPartnerek.FirstOrDefault(Function(p) p.partnerkod = Partner.Partnerkod)

        If _partner Is Nothing Then Return False
        If UCase(Partner.Nev) = UCase(_partner.nev) And UCase(Partner.Irsz) = UCase(_partner.irsz) And UCase(Partner.Cim) = UCase(_partner.cim) Then Return False
        Return True
    End Function

    ''' <summary>
    ''' Plain List.Contains, so the comparison is case-sensitive.
    ''' </summary>
    Private Function IsItem(ByRef Kollekcio As List(Of String), ByVal Kulcs As String) As Boolean
        Dim result As Boolean
        result = Kollekcio.Contains(Kulcs)
        Return result
    End Function

    ''' <summary>
    ''' An empty email is accepted; otherwise AppManager.GetPos returning -1 for the pattern is
    ''' treated as an invalid address.
    ''' </summary>
    Private Function MegfeleloEmailCim(ByVal Partner As clsPartner) As Boolean
        If Partner.Email = "" Then
            Return True
        ElseIf AppManager.GetPos(Partner.Email, "^(([^<>()[\]\\.,;:\s@\""]+(\.[^<>()[\]\\.,;:\s@\""]+)*)|(\"".+\""))@((\[[0-9]{1,3}\.[0-9]{1,3}\.[0-9]{1,3}\.[0-9]{1,3}\])|(([a-zA-Z\-0-9]+\.)+[a-zA-Z]{2,}))$") = -1 Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' An empty phone number is accepted. By the pattern, "1-1234567", "46-123456" and "30-1234567"
    ''' pass, while "20-123456" fails because a second digit of 0 requires seven digits after the
    ''' dash.
    ''' </summary>
    Private Function MegfeleloTelefonszam(ByVal Partner As clsPartner) As Boolean
        If Partner.Telefonszam = "" Then
            Return True
        ElseIf AppManager.GetPos(Partner.Telefonszam, "^1\-\d{7}$|^[45689]\d\-\d{6}$|^[45689]\d\-\d{7}$|^[237][1-9]\-\d{6}$|^[237][1-9]\-\d{7}$|^[237]0\-\d{7}$") = -1 Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Returns True only when CsakEllenorzes is False and every record passed; a check-only run
    ''' returns False even when all records are valid, so callers must read each
    ''' ImportalasErrorMessage.
    ''' </summary>
    Public Function AdatbazisbaTortenoImportalas(ByVal CsakEllenorzes As Boolean) As Boolean

        Dim partner As clsPartner, uj_partner As partnerek
        ' Codes are stored with a "#" prefix, and both the Add and the IsItem lookup use it, so
        ' the prefix has no effect on matching.
        Dim PartnerkodekVektora As New List(Of String)
        Dim AdathibaVanE As Boolean = False
        Dim EllenorzottRekordok As Integer = 0

        '-----------------------
        'Ellenőrzések
        '-----------------------
        For Each partner In ImportalandoPartnerek
            System.Windows.Forms.Application.DoEvents()
            ' Clears any message from an earlier run so only the current result remains on the
            ' record.
            partner.ImportalasErrorMessage = ""
            If partner.Nev = "" Then
                partner.ImportalasErrorMessage = "A partner neve nincs megadva!"
            ElseIf partner.Telepules = "" Then
                partner.ImportalasErrorMessage = "A település neve nincs megadva!"
            ElseIf partner.Irsz = "" Then
                partner.ImportalasErrorMessage = "Az irányítószám nincs megadva!"
            ElseIf partner.Partnerkod <> "" And VanAmegadottPartnerKoddalMasikPartner(partner) Then
                partner.ImportalasErrorMessage = "Ezzel a partnerkóddal már létezik egy másik partner az adatbázisban!"
            ElseIf partner.Partnerkod <> "" And IsItem(PartnerkodekVektora, "#" & partner.Partnerkod) Then
                partner.ImportalasErrorMessage = "Ez a partnerkód többször létezik az importálandó állományban!"
            Else
                ' The code is registered before the postcode, phone and email checks, so a later
                ' row with the same code is reported as a duplicate even if this row fails one of
                ' those checks.
                If partner.Partnerkod <> "" Then
                    PartnerkodekVektora.Add("#" & partner.Partnerkod)
                End If
                ' Checks run in order postcode/town, phone, email, and only the first failure is
                ' recorded on the record.
                If IranyitoszamEsTelepulesMegegyezik(partner) Then
                    If MegfeleloTelefonszam(partner) Then
                        If Not MegfeleloEmailCim(partner) Then
                            partner.ImportalasErrorMessage = "Az email cím nem megfelelő!"
                        End If
                    Else
                        partner.ImportalasErrorMessage = "A telefonszám nem megfelelő!"
                    End If
                Else
                    partner.ImportalasErrorMessage = "Az irányítószám és a település nem egyezik meg!"
                End If
            End If

            EllenorzottRekordok = EllenorzottRekordok + 1
            RaiseEvent EllenorzottRekordokSzama(EllenorzottRekordok)
            ' One failing record blocks the database write for the whole batch below.
            If partner.ImportalasErrorMessage <> "" Then AdathibaVanE = True

        Next

        ' Records without errors are all considered here, but any that match a stored partner by
        ' name, postcode and address (case-insensitive) are skipped rather than updated.
        If Not CsakEllenorzes And AdathibaVanE = False Then
            Dim uj_partnerek As New List(Of partnerek)
            For Each partner In ImportalandoPartnerek
                System.Windows.Forms.Application.DoEvents()
                ' Unlike the validation, this lookup queries the live context rather than the
                ' snapshot taken at construction.
                If DbManager.DbContext.partnerek.FirstOrDefault(Function(p) p.nev.ToUpper().Equals(partner.Nev.ToUpper) And
                                p.irsz.ToUpper().Equals(partner.Irsz.ToUpper) And
                                p.cim.ToUpper().Equals(partner.Cim.ToUpper)) Is Nothing Then 'partner beírása ha nincs egyezés
                    uj_partner = New partnerek()
                    uj_partner.nev = partner.Nev
                    uj_partner.telepules = partner.Telepules
                    uj_partner.cim = partner.Cim
                    uj_partner.irsz = partner.Irsz
                    uj_partner.email = partner.Email
                    uj_partner.telefon = partner.Telefonszam
                    uj_partner.ugyfeladat1 = partner.Megjegyzes1
                    uj_partner.ugyfeladat2 = partner.Megjegyzes2
                    uj_partner.partnerkod = partner.Partnerkod
                    uj_partnerek.Add(uj_partner)
                End If
            Next
            ' All new partners are passed in one call after the loop, so nothing is saved if
            ' building the list fails.
            Call DbManager_Partnerek.SavePartnerek(uj_partnerek)
            AdatbazisbaTortenoImportalas = True
            SikeresImportalas = True
        End If

        PartnerkodekVektora = Nothing
    End Function

    '-----------------------------------------------------------------------------------
    'Függvény: xml fájlba betötése
    '-----------------------------------------------------------------------------------
    Public Function LoadXML(ByRef Filename As String) As Boolean
        Dim XMLBetoltoDoc As System.Xml.XmlDocument
        Dim PartnerElement As System.Xml.XmlElement
        Dim obj_partner As clsPartner

        Try

            'Kezdeti értékadások
            LoadXML = False
            ' The old list is discarded before loading, so a failed load leaves the list empty or
            ' only partly filled.
            ImportalandoPartnerek = New Collection

            XMLBetoltoDoc = New System.Xml.XmlDocument
            ' Truncates the import log to an empty file before reading.
            import_torles() 'Korább naplóállomány(ok) törlése
            XMLBetoltoDoc.Load(Filename)

            ' The "//" path finds partner elements at any depth, not only under the root.
            For Each PartnerElement In XMLBetoltoDoc.SelectNodes("//partner")
                System.Windows.Forms.Application.DoEvents()
                obj_partner = New clsPartner
                ' If any of these child elements is missing, SelectSingleNode gives Nothing and
                ' reading InnerText throws, sending control to the Catch, which returns False.
                obj_partner.RekordAzonosito = PartnerElement.SelectSingleNode("rekord_azon").InnerText
                obj_partner.Nev = PartnerElement.SelectSingleNode("nev").InnerText
                obj_partner.Telepules = PartnerElement.SelectSingleNode("telepules").InnerText
                obj_partner.Cim = PartnerElement.SelectSingleNode("cim").InnerText
                obj_partner.Irsz = PartnerElement.SelectSingleNode("irsz").InnerText
                obj_partner.Telefonszam = PartnerElement.SelectSingleNode("telefonszam").InnerText
                obj_partner.Email = PartnerElement.SelectSingleNode("email").InnerText
                obj_partner.Megjegyzes1 = PartnerElement.SelectSingleNode("megjegyzes_1").InnerText
                obj_partner.Megjegyzes2 = PartnerElement.SelectSingleNode("megjegyzes_2").InnerText
                obj_partner.Partnerkod = PartnerElement.SelectSingleNode("partnerkod").InnerText

                ImportalandoPartnerek.Add(obj_partner)

            Next
            XMLBetoltoDoc = Nothing
            LoadXML = True

        Catch ex As Exception
            FileClose(1)
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Builds the table that ExportXLS hands to the Excel writer, with one row per record in
    ''' collection order.
    ''' </summary>
    Private Function GetDataTableFromImportalandoPartnerek() As DataTable
        'Excel objektum feltöltése
        Dim dt As New DataTable
        Dim dr As DataRow, i As Integer
        Dim MyPartner As clsPartner

        ' An empty list yields a table with no columns and no rows.
        If Not ImportalandoPartnerek Is Nothing And ImportalandoPartnerek.Count > 0 Then

            ' Creates 16 columns named "0" to "15", of which only 0 to 9 are filled. Column 0
            ' holds RekordAzonosito, matching the indexes LoadXLS reads.
            For i = 0 To 15
                'dataTable header létrehozása oszlopnévkkel
                dt.Columns.Add(i.ToString())
            Next

            For Each MyPartner In ImportalandoPartnerek
                dr = dt.NewRow
                dr(0) = MyPartner.RekordAzonosito
                dr(1) = MyPartner.Nev
                dr(2) = MyPartner.Telepules
                dr(3) = MyPartner.Cim
                dr(4) = MyPartner.Irsz
                dr(5) = MyPartner.Telefonszam
                dr(6) = MyPartner.Email
                dr(7) = MyPartner.Megjegyzes1
                dr(8) = MyPartner.Megjegyzes2
                dr(9) = MyPartner.Partnerkod
                dt.Rows.Add(dr)
            Next

        End If
        Return dt
    End Function

    '-----------------------------------------------------------------------------------
    'Függvény: csv fájlba betötése
    '-----------------------------------------------------------------------------------
    Public Function LoadCSV(ByRef Filename As String) As Boolean
        Dim VektorLista As List(Of String)
        Dim CSVFile As Short
        Dim txtsor As String
        Dim i As Integer
        Dim MyPartner As clsPartner
        Dim RekordSzam As Integer

        On Error GoTo ErrorRutin

        ' Stays False if the error handler is reached, since that path falls off the end of the
        ' function.
        LoadCSV = False
        ImportalandoPartnerek = New Collection
        CSVFile = FreeFile()

        FileOpen(CSVFile, Filename, OpenMode.Input)

        RekordSzam = 0
        Do Until EOF(CSVFile)
            ' A byte-order mark (Encoding.Default writes one on Mono) is not part of the first field.
            txtsor = LineInput(CSVFile).TrimStart(ChrW(&HFEFF))
            If txtsor <> "" Then

                ' These removals apply to the whole line, so values lose their quotes, apostrophes
                ' and commas, e.g. a name "a, b" becomes "a b".
                txtsor = txtsor.Replace("""", "") 'idézőjelek kiszedése
                txtsor = txtsor.Replace("'", "") 'aposztrófok kiszedése
                txtsor = txtsor.Replace(",", "") 'vesszők kiszedése
                ' Splitting on ";" alone means a value containing a semicolon shifts every later
                ' field.
                VektorLista = txtsor.Split(";").ToList

                System.Windows.Forms.Application.DoEvents()

                MyPartner = New clsPartner
                RekordSzam = RekordSzam + 1
                ' Fields past index 9 are ignored, and missing trailing fields leave those
                ' properties at their defaults.
                For i = 0 To VektorLista.Count - 1
                    Select Case i
                        Case 0
                            MyPartner.RekordAzonosito = Trim(VektorLista.Item(i))
                        Case 1
                            MyPartner.Nev = Trim(VektorLista.Item(i))
                        Case 2
                            MyPartner.Telepules = Trim(VektorLista.Item(i))
                        Case 3
                            MyPartner.Cim = Trim(VektorLista.Item(i))
                        Case 4
                            MyPartner.Irsz = Trim(VektorLista.Item(i))
                        Case 5
                            MyPartner.Telefonszam = Trim(VektorLista.Item(i))
                        Case 6
                            MyPartner.Email = Trim(VektorLista.Item(i))
                        Case 7
                            MyPartner.Megjegyzes1 = Trim(VektorLista.Item(i))
                        Case 8
                            MyPartner.Megjegyzes2 = Trim(VektorLista.Item(i))
                        Case 9
                            MyPartner.Partnerkod = Trim(VektorLista.Item(i))
                    End Select
                Next

                ' Every non-empty line becomes a record, including a header line if the file has
                ' one.
                ImportalandoPartnerek.Add(MyPartner)
            End If
        Loop
        FileClose(CSVFile)

        Return True

ErrorRutin:
        ' Closes file number 1, which is not necessarily the number FreeFile returned above.
        FileClose(1)
    End Function

    '-----------------------------------------------------------------------------------
    'Függvény: xls fájlba betötése
    '-----------------------------------------------------------------------------------
    Public Function LoadXLS(ByRef Filename As String) As Boolean

        Dim objXLS As New clsOleXlsManager
        Dim DT As DataTable
        Dim RekCSV As DataRow
        Dim i As Integer
        Dim MyPartner As clsPartner
        ' Fixed name in the application folder, so each call reuses and overwrites the same copy.
        Dim tmp_import_file As String = My.Application.Info.DirectoryPath & "\__tmpPratner.xls"

        Try

            ' The sheet is read from a copy rather than from Filename itself; the True argument
            ' lets the copy overwrite an earlier one, including one left by a failed load.
            File.Copy(Filename, tmp_import_file, True)

            AppManager.InitExcel(objXLS, tmp_import_file)

            DT = objXLS.GetTable()

            ' The current list is replaced, as in LoadXML and LoadCSV.
            ImportalandoPartnerek = New Collection
            For Each RekCSV In DT.Rows
                MyPartner = New clsPartner
                For i = 0 To RekCSV.Table.Columns.Count - 1
                    ' Empty cells leave the matching property at its default, in place of the
                    ' empty string the CSV path assigns.
                    If Not RekCSV.IsNull(i) Then
                        Select Case i
                            Case 0
                                MyPartner.RekordAzonosito = Trim(RekCSV.Item(i))
                            Case 1
                                MyPartner.Nev = Trim(RekCSV.Item(i))
                            Case 2
                                MyPartner.Telepules = Trim(RekCSV.Item(i))
                            Case 3
                                MyPartner.Cim = Trim(RekCSV.Item(i))
                            Case 4
                                MyPartner.Irsz = Trim(RekCSV.Item(i))
                            Case 5
                                MyPartner.Telefonszam = Trim(RekCSV.Item(i))
                            Case 6
                                MyPartner.Email = Trim(RekCSV.Item(i))
                            Case 7
                                MyPartner.Megjegyzes1 = Trim(RekCSV.Item(i))
                            Case 8
                                MyPartner.Megjegyzes2 = Trim(RekCSV.Item(i))
                            Case 9
                                MyPartner.Partnerkod = Trim(RekCSV.Item(i))
                        End Select
                    End If
                Next

                ImportalandoPartnerek.Add(MyPartner)

            Next

            ' Reached only on success; after a failure the copy stays until the next call
            ' overwrites it.
            File.Delete(tmp_import_file)

            Return True

        Catch ex As Exception
            ' Failure is reported both to the user and through the False return value.
            MsgBox("Az excel fájl betőltése sikertelen")
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Opening in Output mode creates the log file or truncates it, so closing it at once leaves it
    ''' empty.
    ''' </summary>
    Public Sub import_torles()
        Dim LogFile As Short
        Dim FileBE As String
        '-----------------------------------------
        LogFile = FreeFile()
        FileBE = "\partner_import.log"
        FileOpen(LogFile, My.Application.Info.DirectoryPath & FileBE, OpenMode.Output)
        FileClose(LogFile)
    End Sub

    ''' <summary>
    ''' The database snapshots in the field initializers are already loaded by the time this runs
    ''' from the constructor.
    ''' </summary>
    Private Sub Class_Initialize()
        SikeresImportalas = False
    End Sub
    ''' <summary>
    ''' Field initializers run before this body, so constructing an instance queries the database.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Class_Initialize()
    End Sub

    ''' <summary>
    ''' Raised once per record with a 1-based running count during ExportXML, ExportCSV and
    ''' validation; the count is passed as a Short.
    ''' </summary>
    Public Event EllenorzottRekordokSzama(ByVal RekordSzama As Short)

End Class

''' <summary>
''' Generates an electronic posting list as two XML files: ugyfel.xml, a client header, and
''' adat.xml, one item per shipment. Both go into a timestamped subfolder under a per-sender folder.
''' The form can then email the files, print a receipt and write a state letter back to every list
''' involved. MyShow must set IDfj, Mode and the summary flag before ShowDialog, because Load reads
''' them. Load builds JegyzekAzonositok, the comma-separated list ids that make_jegyzek later splits
''' to choose shipments and to update states. In Silent mode Load calls make_jegyzek itself.
''' </summary>
Friend Class frmEfeladojegyzek
    ''' <summary>
    ''' State letter written to e_jegyzek_allapot of each list. "A" means the files were written,
    ''' and "E" means the email path passed validation or the mail was sent.
    ''' </summary>
    Dim allapot As String
    ''' <summary>
    ''' Set to True once adat.xml is saved; it gates receipt printing and the automatic close.
    ''' </summary>
    Private bizonylat As Boolean
    ''' <summary>
    ''' Id of the list the form was opened for, stored by MyShow.
    ''' </summary>
    Dim IDfj As Integer
    Dim sDeviceName As String
    Private Structure BrowseInfo
        Dim hWndOwner As Integer
        Dim pIDLRoot As Integer
        Dim pszDisplayName As Integer
        Dim lpszTitle As Integer
        Dim ulFlags As Integer
        Dim lpfnCallback As Integer
        Dim lParam As Integer
        Dim iImage As Integer
    End Structure

    Private ugyfel_XML As New System.Xml.XmlDocument
    Private alap_XML As New System.Xml.XmlDocument
    ''' <summary>
    ''' Lines drawn by BizonylatDocument_PrintPage; make_jegyzek creates a new list on each run.
    ''' </summary>
    Private BizonylatTexts As List(Of String)
    ''' <summary>
    ''' Comma-separated list ids. Load sets it to IDfj and may append related lists; make_jegyzek
    ''' reads shipments for each id and writes the state to each.
    ''' </summary>
    Public JegyzekAzonositok As String
    ''' <summary>
    ''' Tells Load whether to search for related lists to merge into one output.
    ''' </summary>
    Private OsszesitettFeladojegyzekKeszites As Boolean
    ''' <summary>
    ''' Taken from the agreement's dsz_mod, or "D" when there is no agreement.
    ''' </summary>
    Private DijszamitasTipus As String
    ''' <summary>
    ''' Declared WithEvents so that Print raises PrintPage into the handler below.
    ''' </summary>
    Private WithEvents BizonylatDocument As Printing.PrintDocument
    Private Mode As EFeladoJegyzekMode

    ''' <summary>
    ''' Only stores the arguments and opens the form modally; Load and the buttons run on these
    ''' stored values.
    ''' </summary>
    Public Sub MyShow(ByRef iIDfj As Integer, pMode As EFeladoJegyzekMode, ByRef iParent As Form, OsszesitettFeladojegyzekEllenorzes As Boolean)
        IDfj = iIDfj
        Mode = pMode
        OsszesitettFeladojegyzekKeszites = OsszesitettFeladojegyzekEllenorzes
        Me.ShowDialog()
    End Sub

    Private Sub btn_keszit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btn_keszit.Click
        ' The parentheses pass a copy of txtcel.Text, so the subfolders that make_jegyzek appends
        ' to its ByRef utvonal do not flow back into the text box.
        make_jegyzek((txtcel.Text), IDfj)
    End Sub

    Private Sub btn_talloz_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btn_talloz.Click
        ' The chosen folder is saved to configuration at once, so the next Load pre-fills it even
        ' if no list is produced.
        If FolderBrowserDialog.ShowDialog() = DialogResult.OK Then
            txtcel.Text = FolderBrowserDialog.SelectedPath
            AppManager.SetConfigData("mentesi_utvonal", FolderBrowserDialog.SelectedPath, True)
        End If
    End Sub

    Private Sub btnSettingsEMail_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnSettingsEMail.Click
        frmSettingsEMail.MyShow(Me)
    End Sub

    ''' <summary>
    ''' Loads the agreement, list, sender, account and protected data, then writes ugyfel.xml and
    ''' adat.xml into a new folder. After that it validates the email fields when a delivery type
    ''' other than index 0 is chosen, may send and print, stores the state on every list in
    ''' JegyzekAzonositok, then closes and saves settings. The folder check uses txtcel.Text, not
    ''' utvonal.
    ''' </summary>
    Public Sub make_jegyzek(ByRef utvonal As String, ByRef id_feladojegyzek As Integer)
        Dim nyilv_tetel As Xml.XmlNode
        Dim nyilv_tetelek As Xml.XmlNode

        Dim fajl_adat As Xml.XmlNode

        Dim tomeges_xml As New Xml.XmlDocument
        Dim szolgaltatas_lekerdezo As New Xml.XmlDocument
        Dim specszolg As String
        Dim specszolg_res As String
        Dim RagszamVezer As String
        Dim ertekcsat As String
        Dim ertekcim As String
        Dim arufiz_dij As Integer
        Dim tobbletkuld As String
        Dim tetel_attributumok As New Dictionary(Of String, String)
        Dim feladojegyzek As New feladojegyzekek
        Dim feladoID As feladok
        Dim ieAzonosito As String
        Dim attrName As String
        Dim xmlTetel As System.Xml.XmlNode
        Dim IrasvedettAdat As irasvedett_adatok
        Dim listKuldemenyekV2 As List(Of kuldemenyek)
        Dim megallapodas As megallapodasok
        Dim pSzamlaszamok As szamlaszamok
        Dim OsszdijTotal As Integer
        Dim xmlKuldemeny As New System.Xml.XmlDocument
        Dim AlkalmiT As Boolean = False

        listKuldemenyekV2 = New List(Of kuldemenyek)
        ' Every piece of header data comes from the agreement, list and sender loaded here, before
        ' the folder is checked.
        megallapodas = DbManager_Megallapodasok.GetMegallapodasByFeladoJegyzekId(id_feladojegyzek)
        megallapodas.irasvedett_adatokReference.Load()
        ' Only "C" switches on the midabex_vezer_azon element and the type check for K_BER below. Any
        ' other value behaves like the "D" default.
        DijszamitasTipus = IIf(megallapodas IsNot Nothing, megallapodas.dsz_mod, "D")
        feladojegyzek = DbManager_FeladoJegyzek.GetFeladoJegyzekById(id_feladojegyzek)
        feladojegyzek.feladokReference.Load()
        feladojegyzek.szamlaszamokReference.Load()
        feladoID = feladojegyzek.feladok
        pSzamlaszamok = feladojegyzek.szamlaszamok
        IrasvedettAdat = DbManager_IrasVedettAdatok.GetIrasvedettAdatByID(megallapodas.irasvedett_adatok.id)
        ' Without a usable target folder nothing is written or saved.
        If String.IsNullOrEmpty(txtcel.Text) Or Not System.IO.Directory.Exists(txtcel.Text) Then
            MsgBox("A célkönyvtár nem létezik vagy nincs megadva!", MsgBoxStyle.Exclamation, "E-feladójegyzék")
            Exit Sub
        End If
        ' Builds target\sender name\date time. The time's colons become dots, so 14:05:09 gives
        ' "14.05.09". The date part follows the current culture's short date format.
        utvonal = utvonal & "\" & AppManager.RemoveInvalidCharFromFolderName(feladoID.nev)
        If Not System.IO.Directory.Exists(utvonal) Then System.IO.Directory.CreateDirectory(utvonal)
        utvonal = utvonal & "\" & Date.Now.ToShortDateString & " " & Date.Now.ToLongTimeString.Replace(":", ".")

        If Not System.IO.Directory.Exists(utvonal) Then
            System.IO.Directory.CreateDirectory(utvonal)
        End If

        ' The timestamped folder is normally new, so this prompt appears only when a folder of the
        ' same name already holds adat.xml. No reopens the folder browser and stops, Cancel stops,
        ' and Yes continues and overwrites.
        If System.IO.File.Exists(utvonal & "\" & "adat.xml") Then
            Dim response As MsgBoxResult = MsgBox("A kiválasztott mappában már szerepelnek az elektronikus feladójegyzék fájlai!" & vbCrLf & "Felülírja?", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Information, "Figyelmeztetés")
            If response = MsgBoxResult.No Then
                btn_talloz_Click(btn_talloz, New EventArgs)
                Exit Sub
            ElseIf response = MsgBoxResult.Cancel Then
                Exit Sub
            End If
        End If

        ' Fixed header template; the elements below are filled by XPath, so their order in the
        ' file is the order in this template.
        xmlKuldemeny.LoadXml("<?xml version='1.0' encoding='windows-1250'?>" & vbCrLf & _
            "<ugyfel_adatok>" & vbCrLf & _
            "<azonosito></azonosito>" & vbCrLf & _
            "<nev/>" & vbCrLf & _
            "<iranyitoszam/>" & vbCrLf & _
            "<helyseg/>" & vbCrLf & _
            "<utca/>" & vbCrLf & _
            "<megallapodas/>" & vbCrLf & _
            "<ekpszamlaref/>" & vbCrLf & _
            "<adatfajlnev/>" & vbCrLf & _
            "<engedelyszam/>" & vbCrLf & _
            "</ugyfel_adatok>")
        xmlKuldemeny.SelectSingleNode("//ugyfel_adatok/azonosito").InnerText = IrasvedettAdat.azonosito
        xmlKuldemeny.SelectSingleNode("//ugyfel_adatok/nev").InnerText = AppManager.RemoveSpecialXMLChar(feladoID.nev)
        xmlKuldemeny.SelectSingleNode("//ugyfel_adatok/iranyitoszam").InnerText = feladoID.irsz
        xmlKuldemeny.SelectSingleNode("//ugyfel_adatok/helyseg").InnerText = feladoID.telepules
        xmlKuldemeny.SelectSingleNode("//ugyfel_adatok/utca").InnerText = feladoID.cim
        xmlKuldemeny.SelectSingleNode("//ugyfel_adatok/megallapodas").InnerText = megallapodas.azonosito.ToString
        xmlKuldemeny.SelectSingleNode("//ugyfel_adatok/ekpszamlaref").InnerText = pSzamlaszamok.azonosito

        xmlKuldemeny.SelectSingleNode("//ugyfel_adatok/adatfajlnev").InnerText = "adat.xml"
        ' engedelyszam receives the running application's version number.
        xmlKuldemeny.SelectSingleNode("//ugyfel_adatok/engedelyszam").InnerText = My.Application.Info.Version.ToString

        ' ugyfel.xml is written before any shipment is read, so a later failure can leave it
        ' without a matching adat.xml.
        xmlKuldemeny.Save(utvonal & "\" & "ugyfel.xml")

        BizonylatTexts = New List(Of String)
        tomeges_xml.LoadXml("<?xml version='1.0' encoding='windows-1250'?>" & vbCrLf & _
                            "<tomeges_adatok>" & vbCrLf & _
                            "</tomeges_adatok>")

        ' Every shipment item is appended under this single container element.
        nyilv_tetelek = tomeges_xml.CreateElement("nyilvantartott_tetelek")
        tomeges_xml.DocumentElement.AppendChild(nyilv_tetelek)
        ' The item number runs from 1 across all merged lists, not per list.
        Dim iSorszam As Int16 = 1
        listKuldemenyekV2 = New List(Of kuldemenyek)

        ' Shipments are sorted by recipient name within each list, and the lists are concatenated
        ' in the order of the ids. For "12,15", all of list 12 comes first, then all of list 15.
        For Each ieAzonosito In JegyzekAzonositok.Split(",")
            listKuldemenyekV2.AddRange((From k In DbManager.DbContext.kuldemenyek Where k.feladojegyzekek.id = CInt(ieAzonosito) Order By k.cimzett_nev Select k).ToList)
        Next
        For Each pKuldemeny In listKuldemenyekV2
            ' The per-shipment values below are reset for each shipment.
            AlkalmiT = False
            ertekcsat = Nothing
            ertekcim = Nothing
            arufiz_dij = 0
            tobbletkuld = Nothing
            ' The shipment's services are stored as XML, and each child of the root is one service
            ' or value.
            szolgaltatas_lekerdezo.LoadXml(pKuldemeny.szolgaltatasok)

            specszolg = String.Empty
            ' Listed codes are added to the special-service string unless their text is "0". Four
            ' of them are renamed. K_EFC_TIPUS and K_EFC_ADAT give the contact channel and
            ' address, and K_UV_DIJ gives the goods-payment fee. tobbkuld "0" maps to "1", "1"
            ' maps to "T", and any other value leaves tobbletkuld as Nothing, so that element is
            ' left out.
            For Each xmlTetel In szolgaltatas_lekerdezo.DocumentElement
                attrName = xmlTetel.Name
                If attrName = "K_MSZ" OrElse attrName = "K_BER" OrElse attrName = "K_TEV" OrElse attrName = "K_TER" OrElse attrName = "K_TOR" OrElse attrName = "K_SKZ" OrElse attrName = "K_DU" OrElse attrName = "K_AA" OrElse attrName = "K_ENY_OSSZEG" OrElse attrName = "K_UV_OSSZEG" OrElse attrName = "K_EFC_DIJ" Then
                    'Ha nincs érték az elem akkor nem kerül be a Xml-be!
                    If xmlTetel.InnerText.Equals("0") = False Then
                        Dim azonosito As String = xmlTetel.Name


                        Select Case xmlTetel.Name
                            Case "K_BER"
                                ' In "C" mode only shipments of type "V" become AlkalmiT; in any
                                ' other mode every shipment with K_BER does. An AlkalmiT shipment
                                ' gets zero fees and is left out of the receipt total.
                                AlkalmiT = IIf(DijszamitasTipus = "C", pKuldemeny.tipus = "V", True)
                            Case "K_ENY_OSSZEG"
                                azonosito = "K_ENY"
                            Case "K_UV_OSSZEG"
                                azonosito = "K_UVT"
                            Case "K_AA"
                                azonosito = "K_ALA"
                            Case "K_EFC_DIJ"
                                azonosito = "K_EFC"
                        End Select

                        ' Joins the codes with commas; K_MSZ followed by K_ENY_OSSZEG gives
                        ' "K_MSZ,K_ENY".
                        Dim alap As String = IIf(String.IsNullOrEmpty(specszolg), specszolg & azonosito, specszolg & "," & azonosito)
                        specszolg = alap
                    End If
                ElseIf attrName = "K_EFC_TIPUS" Then
                    ertekcsat = xmlTetel.InnerText
                ElseIf attrName = "K_EFC_ADAT" Then
                    ertekcim = xmlTetel.InnerText
                ElseIf attrName = "K_UV_DIJ" Then
                    ' CInt throws if the fee text is not numeric, which ends the whole run.
                    arufiz_dij = CInt(xmlTetel.InnerText)
                ElseIf attrName = "tobbkuld" Then
                    specszolg_res = xmlTetel.InnerText
                    Select Case specszolg_res
                        Case "0"
                            tobbletkuld = "1"
                        Case "1"
                            tobbletkuld = "T"
                    End Select
                End If
            Next

            ' K_ORZ is appended to every shipment, and K_IDO when the agreement has a time
            ' guarantee. An empty string becomes "K_ORZ", and "K_MSZ" with a guarantee becomes
            ' "K_MSZ,K_ORZ,K_IDO".
            specszolg = IIf(String.IsNullOrEmpty(specszolg), specszolg & "K_ORZ", specszolg & ",K_ORZ")

            If megallapodas.idogarancia <> 0 Then
                specszolg = IIf(String.IsNullOrEmpty(specszolg), specszolg & "K_IDO", specszolg & ",K_IDO")
            End If
            Dim iKezmod As Integer
            ' Handling mode is 3 above 50000 eny_osszeg and 2 otherwise, so exactly 50000 gives 2.
            If pKuldemeny.eny_osszeg > 50000 Then
                iKezmod = 3
            Else
                iKezmod = 2
            End If

            ' The parent shipment's tracking number is computed only in "C" mode, the only mode
            ' that writes it.
            If DijszamitasTipus = "C" Then
                RagszamVezer = AppManager.ragszam_full(id_feladojegyzek, pKuldemeny.id_vezer)
            End If


            ' Each key becomes a child element of the item further down. Add throws on a repeated
            ' key, so each name appears once per item.
            tetel_attributumok = New Dictionary(Of String, String)
            tetel_attributumok.Add("sorszam", iSorszam.ToString)
            tetel_attributumok.Add("azonosito", AppManager.ragszam_full(id_feladojegyzek, pKuldemeny.id))
            tetel_attributumok.Add("alapszolg", "A_173_EKP")
            tetel_attributumok.Add("iranyitoszam", pKuldemeny.cimzett_irsz)
            tetel_attributumok.Add("suly", (pKuldemeny.suly).ToString)
            tetel_attributumok.Add("tobb_kuld", tobbletkuld)

            tetel_attributumok.Add("kulonszolgok", specszolg)

            tetel_attributumok.Add("uv_osszeg", (pKuldemeny.uv_osszeg).ToString)
            tetel_attributumok.Add("eny_osszeg", (pKuldemeny.eny_osszeg).ToString)

            tetel_attributumok.Add("kezelesi_mod", iKezmod)
            tetel_attributumok.Add("alapdij", (pKuldemeny.sulydij).ToString)
            ' The extra fee is what remains after the weight fee and goods-payment fee: a total of
            ' 1500, weight fee 900 and goods fee 200 give 400.
            tetel_attributumok.Add("tobbletdij", (pKuldemeny.dij_osszesen - pKuldemeny.sulydij - arufiz_dij).ToString)
            tetel_attributumok.Add("arufizdij", arufiz_dij.ToString)

            ' The recipient name is cut to 35 characters before special XML characters are
            ' removed.
            tetel_attributumok.Add("cimzett", AppManager.RemoveSpecialXMLChar(Strings.Left(pKuldemeny.cimzett_nev, 35)))
            tetel_attributumok.Add("cimzett_hely", pKuldemeny.cimzett_telepules_1)

            tetel_attributumok.Add("cimzett_ertcsat", ertekcsat)
            tetel_attributumok.Add("cimzett_ertcim", ertekcim)

            tetel_attributumok.Add("orz_ido", megallapodas.orzesi_ido.ToString)
            tetel_attributumok.Add("dij", pKuldemeny.dij_osszesen)
            tetel_attributumok.Add("kozelebbi_cim", pKuldemeny.cimzett_cim)
            tetel_attributumok.Add("megjegyzes", AppManager.RemoveSpecialXMLChar(pKuldemeny.megjegyzes))
            tetel_attributumok.Add("ugyfadat1", AppManager.RemoveSpecialXMLChar(pKuldemeny.ugyfeladat1))
            tetel_attributumok.Add("ugyfadat2", AppManager.RemoveSpecialXMLChar(pKuldemeny.ugyfeladat2))
            ' Recipient email and phone are written only when their configuration value is exactly
            ' "YES".
            If AppManager.GetConfigData("CNYOMTATAS_EMAIL", False).Equals("YES") Then tetel_attributumok.Add("cimzett_email", pKuldemeny.cimzett_email)
            If AppManager.GetConfigData("CNYOMTATAS_TEL", False).Equals("YES") Then tetel_attributumok.Add("cimzett_telefon", pKuldemeny.cimzett_telefon)

            If DijszamitasTipus = "C" Then
                tetel_attributumok.Add("midabex_vezer_azon", IIf(DijszamitasTipus = "C", RagszamVezer, ""))
            End If
            ' With no goods-payment amount, the goods-payment fee is written as "0" whatever
            ' K_UV_DIJ held.
            If CDbl(tetel_attributumok("uv_osszeg")) = 0 Then
                tetel_attributumok("arufizdij") = "0"
            End If
            ' The zeroed fees are the string "0", not empty, so they are still written as
            ' elements.
            If AlkalmiT Then
                tetel_attributumok("alapdij") = "0"
                tetel_attributumok("tobbletdij") = "0"
                tetel_attributumok("dij") = "0"
            End If

            nyilv_tetel = tomeges_xml.CreateElement("nyilvantartott_tetel")
            nyilv_tetelek.AppendChild(nyilv_tetel)

            ' Entries that are Nothing or empty produce no element, which is how tobb_kuld,
            ' cimzett_ertcsat and similar optional values disappear.
            For Each attribute As String In tetel_attributumok.Keys
                If Not String.IsNullOrEmpty(tetel_attributumok(attribute)) Then
                    fajl_adat = tomeges_xml.CreateElement(attribute)
                    fajl_adat.InnerText = tetel_attributumok(attribute)
                    nyilv_tetel.AppendChild(fajl_adat)
                End If
            Next
            ' The receipt total sums dij_osszesen of the shipments that were not zeroed.
            If Not AlkalmiT Then
                OsszdijTotal += pKuldemeny.dij_osszesen
            End If
            iSorszam = iSorszam + 1
        Next
        ' After this save, the run counts as produced: state "A" and bizonylat True.
        tomeges_xml.Save(utvonal & "\adat.xml")
        allapot = "A"
        bizonylat = True
        If String.IsNullOrEmpty(txtcel.Text) Or Not System.IO.Directory.Exists(txtcel.Text) Then
            MsgBox("A célkönyvtár nem létezik vagy nincs megadva!", MsgBoxStyle.Exclamation, "E-feladójegyzék")
            Exit Sub
        Else
            txtMailFrom.Text = Trim(txtMailFrom.Text)
            txtSendTo.Text = Trim(txtSendTo.Text)
            txtCC.Text = Trim(txtCC.Text)
            ' Index 0 skips all email checks. Any other index validates the SMTP server, sender,
            ' recipient, each CC address and the subject. A failure shows a message and returns
            ' after the files exist but before any state is stored.
            If cb_tipus.SelectedIndex <> 0 Then
                If Not AppManager.IsValid(AppManager.GetConfigData("SMTP_SERVER", False), "^([A-Za-z0-9]+)(([\.\-]?[a-zA-Z0-9]+)*)\.([A-Za-z]{2,})$") Then
                    MsgBox("Hibás szerver cím!")
                    Exit Sub
                End If

                If Not AppManager.IsValid(txtMailFrom.Text, "^(([^<>()[\]\\.,;:\s@\""]+(\.[^<>()[\]\\.,;:\s@\""]+)*)|(\"".+\""))@((\[[0-9]{1,3}\.[0-9]{1,3}\.[0-9]{1,3}\.[0-9]{1,3}\])|(([a-zA-Z\-0-9]+\.)+[a-zA-Z]{2,}))$") Then
                    MsgBox("Feladó e-mail cím hibás!")
                    Exit Sub
                End If
                If Not AppManager.IsValid(txtSendTo.Text, "^(([^<>()[\]\\.,;:\s@\""]+(\.[^<>()[\]\\.,;:\s@\""]+)*)|(\"".+\""))@((\[[0-9]{1,3}\.[0-9]{1,3}\.[0-9]{1,3}\.[0-9]{1,3}\])|(([a-zA-Z\-0-9]+\.)+[a-zA-Z]{2,}))$") Then
                    MsgBox("Címzett e-mail cím hibás!")
                    Exit Sub
                End If

                Dim CCames As New List(Of String)
                If Not String.IsNullOrEmpty(txtCC.Text) Then
                    ' CC addresses are split on commas and trimmed only for validation; SendMail
                    ' gets the original text.
                    CCames = (From s As String In txtCC.Text.Split(",") Select s).ToList
                    For Each itterator As String In CCames
                        If Not AppManager.IsValid(Trim(itterator), "^(([^<>()[\]\\.,;:\s@\""]+(\.[^<>()[\]\\.,;:\s@\""]+)*)|(\"".+\""))@((\[[0-9]{1,3}\.[0-9]{1,3}\.[0-9]{1,3}\.[0-9]{1,3}\])|(([a-zA-Z\-0-9]+\.)+[a-zA-Z]{2,}))$") Then
                            MsgBox("A Másolatot kap mezőben valamely e-mail cím hibás!")
                            Exit Sub
                        End If
                    Next
                End If

                If String.IsNullOrEmpty(txtMessageSubject.Text) Then
                    MsgBox("Hiányzó adat!")
                    Exit Sub
                End If
                ' Passing validation alone marks the lists "E"; the mail itself is sent only for
                ' index 1 below.
                allapot = "E"
            End If
            ' The sender's name is stored as the email subject setting.
            AppManager.SetConfigData("email_targy", feladoID.nev, True)
            If cb_tipus.SelectedIndex = 1 Then
                Dim attachments As New Dictionary(Of String, String)
                attachments.Add(utvonal & "\" & "adat.xml", String.Empty)
                attachments.Add(utvonal & "\" & "ugyfel.xml", String.Empty)
                ' An empty return means success. On failure the state goes back to "A" and the
                ' method returns before the states are saved or the form closes.
                Dim Error_msg = AppManager.SendMail(txtMailFrom.Text, txtSendTo.Text, txtCC.Text, Nothing, txtMessageSubject.Text, "Elektronikus feladójegyzék csatolva", False, attachments, "")
                If String.IsNullOrEmpty(Error_msg) Then
                    bizonylat = True
                    allapot = "E"
                    MsgBox(String.Format("Az elektronikus feladójegyzék és elküldésre került a {0} címre!", txtSendTo.Text), MsgBoxStyle.OkOnly, "E-Feladójegyzék")
                Else
                    MsgBox("Email küldés sikertelen!" & vbNewLine & Error_msg, MsgBoxStyle.Exclamation, "Hiba")
                    allapot = "A"
                    Exit Sub
                End If
            End If
            If bizonylat Then
                If chbBizonylat.Checked Then
                    ' The receipt is printed only when the checkbox is set and the print dialog
                    ' returns OK. The lines are collected first, then Print raises PrintPage,
                    ' which draws them.
                    If PrintDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        BizonylatDocument = New Printing.PrintDocument
                        BizonylatDocument.PrinterSettings = PrintDialog.PrinterSettings
                        BizonylatTexts.Add("Számlaszám: " & pSzamlaszamok.szamlaszam)
                        BizonylatTexts.Add("Továbbítás módja: " & cb_tipus.Text)
                        BizonylatTexts.Add("Ügyfél azonosító: " & IrasvedettAdat.azonosito)
                        BizonylatTexts.Add("Ügyfél neve: " & feladoID.nev.ToString)
                        BizonylatTexts.Add("Továbbítás: " & Today)
                        BizonylatTexts.Add("Tételszám: " & listKuldemenyekV2.Count)
                        BizonylatTexts.Add("Összes számlázandó díj: " & OsszdijTotal & " Ft")
                        BizonylatTexts.Add("Megállapodás azonosító: " & megallapodas.azonosito)
                        BizonylatDocument.Print()
                    End If
                End If
                MsgBox("Az elektronikus feladójegyzék elkészült!", MsgBoxStyle.OkOnly, "E-Feladójegyzék")
            End If

            Dim feladojegyzekAz As feladojegyzekek
            ' Every merged list gets the same state, and all changes are stored by the one
            ' SaveChanges call.
            For Each strAzonosito As String In JegyzekAzonositok.Split(",")
                feladojegyzekAz = DbManager_FeladoJegyzek.GetFeladoJegyzekById(Convert.ToInt32(strAzonosito))
                feladojegyzekAz.e_jegyzek_allapot = allapot
            Next
            DbManager.DbContext.SaveChanges()


            ' The form closes before the settings are saved; the settings are read from controls
            ' that still exist.
            If bizonylat Then
                btnbezar_Click(btnbezar, New EventArgs)
            End If
            SaveConfigSettings()
        End If
    End Sub

    ''' <summary>
    ''' Stores the current field values so that the next Load restores them.
    ''' </summary>
    Private Sub SaveConfigSettings()
        AppManager.SetConfigData("felado_email", txtMailFrom.Text, True)
        AppManager.SetConfigData("cimzett_email", txtSendTo.Text, True)
        AppManager.SetConfigData("masolat_email", txtCC.Text, True)
        AppManager.SetConfigData("mentesi_utvonal", txtcel.Text, True)
        If chbBizonylat.Checked Then
            AppManager.SetConfigData("EFJ_PRINT_BIZONYLAT", "YES", True)
        Else
            AppManager.SetConfigData("EFJ_PRINT_BIZONYLAT", "NO", True)
        End If
        AppManager.SetConfigData("e-feladojegyzek.tovabbitasimod", cb_tipus.SelectedIndex.ToString, True)
    End Sub

    ''' <summary>
    ''' Draws in millimetres: the title at 60,10, a rule at y 20, then one text line every 10 mm
    ''' from y 30. The eight receipt lines land at y 30 to 100, just above the closing rule at y
    ''' 110.
    ''' </summary>
    Private Sub BizonylatDocument_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles BizonylatDocument.PrintPage
        Dim linecounter As Single = 30
        e.Graphics.PageUnit = GraphicsUnit.Millimeter
        If BizonylatTexts IsNot Nothing And BizonylatTexts.Count > 0 Then
            Using titleFont As New Font("Arial", 15)
                e.Graphics.DrawString("MIDABEX Elektronikus Feladójegyzék Bizonylat", titleFont, Brushes.Black, 60.0F, 10.0F)
            End Using
            e.Graphics.DrawLine(New Pen(New SolidBrush(Drawing.Color.Black), 0.3), 10, 20, 200, 20)
            Using lineFont As New Font("Arial", 12)
                For Each simple As String In BizonylatTexts
                    e.Graphics.DrawString(simple, lineFont, Brushes.Black, 20.0F, linecounter)
                    linecounter = linecounter + 10
                Next
            End Using
            e.Graphics.DrawLine(New Pen(New SolidBrush(Drawing.Color.Black), 0.3), 10, 110, 200, 110)
        End If
    End Sub

    ''' <summary>
    ''' Restores settings, sets control visibility from Mode, and outside Settings mode loads the
    ''' list to fill the subject and build JegyzekAzonositok. Silent mode hides the form and
    ''' produces the files directly.
    ''' </summary>
    Private Sub frmEfeladojegyzek_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim intertorles As Integer = 0
        If Mode = EFeladoJegyzekMode.Silent Then
            Me.Visible = False
        End If
        txtcel.Text = AppManager.GetConfigData("mentesi_utvonal", False)
        chbBizonylat.Checked = AppManager.GetConfigData("EFJ_PRINT_BIZONYLAT", False) = "YES"
        ' If the stored delivery type is missing or not a number, TryParse leaves 0, which selects
        ' the first entry.
        Integer.TryParse(AppManager.GetConfigData("e-feladojegyzek.tovabbitasimod", False), intertorles)
        cb_tipus.SelectedIndex = intertorles

        btnSave.Visible = Mode = EFeladoJegyzekMode.Settings
        txtMessageSubject.Visible = Mode = EFeladoJegyzekMode.Normal
        Label4.Visible = Mode = EFeladoJegyzekMode.Normal
        ' Settings mode shows only Save. Normal shows the subject, Create and Send. Silent shows
        ' Create and Send but no subject.
        btn_keszit.Visible = Mode = EFeladoJegyzekMode.Normal Or Mode = EFeladoJegyzekMode.Silent
        btnSendMail.Visible = Mode <> EFeladoJegyzekMode.Settings

        Dim EFEladoJegyzekByMegallPrev As List(Of feladojegyzekek)
        Dim feladasDatuma As DateTime
        Dim FeladoId As Integer

        txtMailFrom.Text = AppManager.GetConfigData("felado_email", False)
        ' The recipient address is replaced only when a non-empty one is stored.
        If Not String.IsNullOrEmpty(AppManager.GetConfigData("cimzett_email", False)) Then txtSendTo.Text = AppManager.GetConfigData("cimzett_email", False)
        txtCC.Text = AppManager.GetConfigData("masolat_email", False)
        If Mode = EFeladoJegyzekMode.Settings Then
            Me.Text = "Elektronikus feladójegyzék beállítás"
        Else
            Dim megallapodas As New megallapodasok
            Dim megallapodasAzon As Integer
            EFEladoJegyzekByMegallPrev = New List(Of feladojegyzekek)
            Dim fj As feladojegyzekek = DbManager_FeladoJegyzek.GetFeladoJegyzekById(IDfj)
            fj.feladokReference.Load()
            fj.szamlaszamokReference.Load()
            fj.megallapodasokReference.Load()
            megallapodas = fj.megallapodasok
            megallapodasAzon = Convert.ToInt32(megallapodas.id)
            FeladoId = Convert.ToInt32(fj.feladok.id)
            feladasDatuma = fj.datum_feladas
            Dim SzamlaSzam As String = fj.szamlaszamok.id
            txtMessageSubject.Text = fj.feladok.nev & " (" & megallapodas.felvevohely_nev & ", verzió: " & frmMain.lbVersion.Text & ")"
            ' Starts as the single list opened; related lists may be appended below.
            JegyzekAzonositok = IDfj
            If OsszesitettFeladojegyzekKeszites Then
                EFEladoJegyzekByMegallPrev = DbManager_FeladoJegyzek.ListFeladoJegyzekByMegallapodasBySzamlSzamByFelado(feladasDatuma, FeladoId, megallapodasAzon, SzamlaSzam)
                ' The summary dialog opens only when more than two lists match the same date,
                ' sender, agreement and account. On Yes, each id other than IDfj is appended:
                ' found ids 5, 7, 9 with IDfj 7 give "7,5,9".
                If EFEladoJegyzekByMegallPrev.Count > 2 Then
                    Dim fEFJ As New frmOsszesitettEFeladojegyzek
                    fEFJ.JegyzekekTable = EFEladoJegyzekByMegallPrev
                    fEFJ.ShowDialog()
                    If fEFJ.DialogResult = Windows.Forms.DialogResult.Yes Then
                        For Each EFeladojegyzek As feladojegyzekek In EFEladoJegyzekByMegallPrev
                            If IDfj <> EFeladojegyzek.id.ToString Then JegyzekAzonositok = JegyzekAzonositok & "," & EFeladojegyzek.id.ToString
                        Next
                    End If
                End If
            End If
        End If
        ' In Silent mode the files are produced during Load, using the settings and ids just
        ' prepared.
        If Mode = EFeladoJegyzekMode.Silent Then
            make_jegyzek((txtcel.Text), IDfj)
        End If


    End Sub

    Private Sub btnbezar_Click(sender As System.Object, e As System.EventArgs) Handles btnbezar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Settings mode saves the fields and closes without producing anything.
    ''' </summary>
    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        SaveConfigSettings()
        Me.Close()
    End Sub

    Private Sub frmEfeladojegyzek_PaddingChanged(sender As Object, e As System.EventArgs) Handles Me.PaddingChanged

    End Sub

    Private Sub btnSendMail_Click(sender As System.Object, e As System.EventArgs) Handles btnSendMail.Click
        ' Passes the list the form was opened for to the recipient email routine; merged lists are
        ' not included.
        AppManager.SendEmailToCimzett(DbManager_FeladoJegyzek.GetFeladoJegyzekById(IDfj))
    End Sub
End Class

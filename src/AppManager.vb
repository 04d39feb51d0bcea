Imports System.IO
Imports System.Net.Mail
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Xml
Imports midabex

Namespace Global.appCore

    ''' <summary>The program's common helpers: settings, tracking numbers, fees, text, CSV and e-mail.</summary>
    Public Module AppManager

        Public errorColor As Color = ColorTranslator.FromOle(8421631)
        Public passedColor As Color = SystemColors.Window

#Region "Settings"
        ''' <summary>The global value of the key, else (unless only the global one is asked for) the company's; "" when missing.</summary>
        Public Function GetConfigData(ByVal kulcs As String, Optional ByVal IsFromOnlyGlobalValue As Boolean = False) As String
            If String.IsNullOrEmpty(kulcs) Then Return ""
            Dim v As String = DbManager.GetConfigurationFromSettingsDb(kulcs)
            If v Is Nothing AndAlso Not IsFromOnlyGlobalValue AndAlso DbManager.CurrentDataBaseUri <> "" Then
                Dim t = DbManager.ExecuteStringQuery(String.Format("SELECT ertek FROM beallitasok WHERE kulcs = '{0}'", kulcs.Replace("'", "''")))
                If t.Rows.Count > 0 AndAlso t.Rows(0)("ertek") IsNot DBNull.Value Then v = t.Rows(0)("ertek")
            End If
            Return If(v, "")
        End Function

        ''' <summary>Writes the key into the settings database (IsGlobal) or into the open company database.</summary>
        Public Sub SetConfigData(ByVal kulcs As String, ByVal ertek As String, Optional ByVal IsGlobal As Boolean = True)
            If String.IsNullOrEmpty(kulcs) Then Return
            ertek = If(ertek, "")
            If IsGlobal Then
                DbManager.SetConfigureInSettings(kulcs, ertek)
                Return
            End If
            Dim k = kulcs.Replace("'", "''"), v = ertek.Replace("'", "''")
            Dim exists = DbManager.ExecuteStringQuery(String.Format("SELECT kulcs FROM beallitasok WHERE kulcs = '{0}'", k)).Rows.Count > 0
            DbManager.CreateSqlCeCommand(If(exists, String.Format("UPDATE beallitasok SET ertek = '{1}' WHERE kulcs = '{0}'", k, v),
                String.Format("INSERT INTO beallitasok (kulcs,ertek) VALUES('{0}','{1}')", k, v)), DbManager.GetConncetion(DbManager.CurrentDataBaseUri))
        End Sub
#End Region

#Region "Start-up and protected data"
        ''' <summary>Brings every registered company database to the schema the model needs (each step only where it is
        ''' missing), records the program's version in it and seeds the settings that forms read as numbers.</summary>
        Public Sub UpdateSystem()
            Dim version = midabex.My.Application.Info.Version.ToString()
            Dim uri = DbManager.CurrentDataBaseUri
            For Each db In DbManager.ListDataBases()
                DbManager.CurrentDataBaseUri = midabex.My.Application.Info.DirectoryPath & "\adatbazisok\" & db.file_name
                If Not DbManager.ExecuteStringQuery("SELECT * FROM kuldemenyek WHERE 1 = 0").Columns.Contains("tertiveveny_nyomtatva") Then
                    DbManager.CreateSqlCeCommand("ALTER TABLE kuldemenyek ADD tertiveveny_nyomtatva NCHAR(1) NOT NULL DEFAULT ' '", DbManager.GetConncetion(DbManager.CurrentDataBaseUri))
                End If
                For Each kulcs In {"cimirat_x", "cimirat_y", "cimirat_eltol"}
                    If GetConfigData(kulcs) = "" Then SetConfigData(kulcs, "0", False)
                Next
                SetConfigData("DB_VERSION", version, False)
            Next
            DbManager.CurrentDataBaseUri = uri
        End Sub

        ''' <summary>The file decrypted with the key (hex text or raw bytes), cut at the first U+0000; "" when it cannot be.</summary>
        Public Function DecryptFileToStr(ByVal fileName As String, ByVal key As String) As String
            Try
                Dim raw = File.ReadAllBytes(fileName)
                Dim text = Encoding.ASCII.GetString(raw).Trim()
                If text.Length > 0 AndAlso text.Length Mod 2 = 0 AndAlso Regex.IsMatch(text, "^[0-9A-Fa-f]+$") Then
                    Return clsStringTools.TruncateStringATUnicodeEnd(clsStringTools.strDecrypt(text, key))
                End If
                Dim plain = New clsRijndael().DecryptData(raw, Encoding.GetEncoding(1252).GetBytes(key))
                If plain Is Nothing Then Return ""
                Return clsStringTools.TruncateStringATUnicodeEnd(Encoding.GetEncoding(1250).GetString(plain))
            Catch ex As Exception
                Return ""
            End Try
        End Function

        ''' <summary>The program's own layout file, decrypted with its built-in key, which this build does not have.</summary>
        Public Function GetDecryptedXmlConfig(ByVal fileName As String) As String
            Dim xml = DecryptFileToStr(midabex.My.Application.Info.DirectoryPath & "\" & fileName, "<CONFIG_KEY>")
            If Not xml.StartsWith("<?xml version") Then Throw New Exception("XML betöltési hiba: " & fileName)
            Return xml
        End Function

        ''' <summary>Registers a new company: the protected-data file decrypted as frmSecuredData does, then loaded into the
        ''' company database that the caller has just made and opened.</summary>
        Public Function LoadNewSecureData(ByVal fileName As String, ByRef bIsEmptyData As Boolean) As Boolean
            Dim xml = DecryptFileToStr(fileName, "<DECRYPTION_KEY_PRIMARY>")
            If Not xml.StartsWith("<?xml version") Then xml = DecryptFileToStr(fileName, "<DECRYPTION_KEY_SECONDARY>")
            If Not xml.StartsWith("<?xml version") Then
                MsgBox("Az írás védett file nem megfelelő.", MsgBoxStyle.Critical, "XML betöltés")
                Return False
            End If
            Return LoadSecureDataXml(xml, bIsEmptyData)
        End Function

        ''' <summary>Loads decrypted protected data (customer, accounts, agreements with senders, tracking-number ranges) into the
        ''' open, empty company database. bIsEmptyData: the file held no agreement or range, so nothing usable was loaded.</summary>
        Public Function LoadSecureDataXml(ByVal xml As String, ByRef bIsEmptyData As Boolean) As Boolean
            Dim xDoc As New XmlDocument
            xDoc.LoadXml(xml)
            Dim rootNode = xDoc.DocumentElement
            If rootNode.Name <> "irasvedett_adatok" Then
                MsgBox("Az írás védett file nem megfelelő.", MsgBoxStyle.Critical, "XML betöltés")
                Return False
            End If
            Dim ragszamNodes = rootNode.SelectNodes("ragszamok/ragszam_tartomany")
            bIsEmptyData = rootNode.SelectNodes("megallapodasok/megallapodas").Count = 0 OrElse ragszamNodes.Count = 0
            If bIsEmptyData Then
                MsgBox("A betölteni kívánt írásvédett fájl nem tartalmaz megállapodást vagy ragszámtartományt!", MsgBoxStyle.Critical, "XML betöltés")
                Return False
            End If
            Dim erv_veg = DateTime.ParseExact(ragszamNodes(0).SelectSingleNode("erv_veg").InnerText, "yyyyMMdd", Globalization.CultureInfo.InvariantCulture)
            If Today > erv_veg Then
                MsgBox("A ragszámtartomány érvényessége lejárt!" & vbCrLf & "Kérjük, szíveskedjen felvenni a kapcsolatot személyes értékesítő munkatársunkkal!", CType(10, MsgBoxStyle), "XML betöltés")
                Return False
            End If
            Dim k = rootNode.SelectSingleNode("ervenyesseg_kezdete")?.InnerText
            Dim ugyfelAdatok As XmlElement = rootNode.SelectSingleNode("ugyfel_adatok")
            Dim iv As New irasvedett_adatok With {
                .ervenyesseg_kezdete = If(String.IsNullOrEmpty(k), Today, DateTime.ParseExact(k, "yyyyMMdd", Globalization.CultureInfo.InvariantCulture)),
                .azonosito = ugyfelAdatok.SelectSingleNode("azonosito").InnerText,
                .nev = ugyfelAdatok.SelectSingleNode("nev").InnerText,
                .irsz = ugyfelAdatok.SelectSingleNode("iranyitoszam").InnerText,
                .telepules = ugyfelAdatok.SelectSingleNode("telepules").InnerText,
                .cim = ugyfelAdatok.SelectSingleNode("cim").InnerText,
                .kulfadoalany = If(ugyfelAdatok.SelectSingleNode("kulfadoalany")?.InnerText = "1", "I", "N")}
            DbManager_IrasVedettAdatok.SaveIrasvedettAdat(iv)

            Dim szamlak As New List(Of szamlaszamok)
            For Each sz As XmlElement In rootNode.SelectNodes("bankszamla_szamok/szamla")
                szamlak.Add(New szamlaszamok With {.irasvedett_adatok = iv, .azonosito = Trim(sz.SelectSingleNode("azonosito").InnerText), .szamlaszam = Trim(sz.SelectSingleNode("szam").InnerText)})
            Next
            DbManager_Szamlaszamok.SaveSzamlaszamok(szamlak)

            For Each m As XmlElement In rootNode.SelectNodes("megallapodasok/megallapodas")
                Dim dijtablazat As New XmlDocument
                dijtablazat.LoadXml("<?xml version=""1.0"" encoding=""iso-8859-2""?>" & m.SelectSingleNode("dijtablazat").OuterXml)
                ConvertDijToNetto(dijtablazat)
                Dim megallapodas = DbManager_Megallapodasok.SaveMegallapodas(New megallapodasok With {
                    .azonosito = m.SelectSingleNode("azonosito").InnerText,
                    .felvevohely_nev = m.SelectSingleNode("felvevohelynev").InnerText,
                    .felvevohely_irsz = m.SelectSingleNode("felvevohelyirsz").InnerText,
                    .dijtablazat = "<?xml version=""1.0"" encoding=""iso-8859-2""?>" & m.SelectSingleNode("dijtablazat").OuterXml,
                    .dijtablazat_netto_1 = dijtablazat.InnerXml,
                    .irasvedett_adatok = iv,
                    .orzesi_ido = CInt(m.SelectSingleNode("orzesiido").InnerText),
                    .idogarancia = CInt(m.SelectSingleNode("idogarancia").InnerText),
                    .dsz_mod = If(m.SelectSingleNode("dijtipus") Is Nothing, "D", Strings.Left(m.SelectSingleNode("dijtipus").InnerText, 1))})
                Dim feladoNodes = m.SelectNodes("feladok/felado")
                For Each f As XmlElement In If(feladoNodes.Count > 0, feladoNodes.Cast(Of XmlElement)(), {ugyfelAdatok})
                    DbManager_Feladok.Savefelado(New feladok With {.megallapodasok = megallapodas, .nev = f.SelectSingleNode("nev").InnerText,
                        .telepules = f.SelectSingleNode("telepules").InnerText, .cim = f.SelectSingleNode("cim").InnerText, .irsz = f.SelectSingleNode("iranyitoszam").InnerText})
                Next
            Next

            For Each r As XmlElement In ragszamNodes
                Dim kezdo = Trim(r.SelectSingleNode("kezdo").InnerText)
                DbManager_Ragszamok.SaveRagszam(New ragszamok With {.kezdo = CInt(Mid(kezdo, 3, 7)), .zaro = CInt(Mid(Trim(r.SelectSingleNode("zaro").InnerText), 3, 7)),
                    .tipus = r.SelectSingleNode("tipus").InnerText, .felado_azonosito = Strings.Left(kezdo, 2), .irasvedett_adatok = iv, .erv_veg = erv_veg})
            Next
            Return True
        End Function

        ''' <summary>The net tariff: every fee with a VAT rate becomes gross / (100 + AFA) * 100, rounded.</summary>
        Public Sub ConvertDijToNetto(ByRef iXML As XmlDocument)
            Dim nodeList As XmlNodeList
            Dim j As Integer
            Dim Afa, bruttoErt As Decimal

            ' Only nodes with dij > 0 and AFA > 0 are touched, so entries of -1 and zero fees pass
            ' through unchanged.
            nodeList = iXML.DocumentElement.SelectNodes("(//sav | //szolg | //alap | //delta | //minimum | //maximum | //utanvetel | //kiserocsomag_alap)[dij>0 and AFA>0]")
            For j = 0 To nodeList.Count - 1
                bruttoErt = nodeList(j).SelectSingleNode("dij").InnerText
                Afa = nodeList(j).SelectSingleNode("AFA").InnerText

                ' net = gross / (100 + AFA) * 100, rounded to a whole number. Example: dij 1270 with
                ' AFA 27 gives 1270 / 127 * 100 = 1000. Math.Round uses banker's rounding, so 12.5
                ' becomes 12.
                nodeList(j).SelectSingleNode("dij").InnerText = Math.Round(bruttoErt / (100 + Afa) * 100)
            Next
        End Sub
#End Region

#Region "Fees and labels"
        ''' <summary>Service nodes of an item and the short codes the import and the exports use for them.</summary>
        Friend ReadOnly SzolgKodok As String(,) = {{"K_AA", "ALA"}, {"K_SKZ", "SK"}, {"K_TEV", "TV"}, {"K_TOR", "TOR"}, {"K_TER", "TER"},
            {"K_DU", "DU"}, {"K_MSZ", "SZO"}, {"K_BER", "POR"}, {"K_UK", "UK"}}

        Private Function NodeText(ByVal root As XmlNode, ByVal name As String) As String
            Dim n = root.SelectSingleNode(name)
            Return If(n Is Nothing, "", n.InnerText)
        End Function

        Private Sub SetNode(ByVal root As XmlElement, ByVal name As String, ByVal value As Object)
            Dim n = root.SelectSingleNode(name)
            If n Is Nothing Then n = root.AppendChild(root.OwnerDocument.CreateElement(name))
            n.InnerText = CStr(value)
        End Sub

        Private Function Selected(ByVal root As XmlElement, ByVal name As String) As Boolean
            Return Val(NodeText(root, name)) <> 0
        End Function

        ''' <summary>Fee of a tariff service for an amount: a fixed fee, a percentage ("%") of the amount, or (dij -1) the
        ''' tiered fee alap + started delta steps above alap/ertek, kept between minimum and maximum (-1: no bound).</summary>
        Private Function SzolgDij(ByVal szolg As XmlNode, ByVal ertek As Double) As Integer
            Dim dij = NodeText(szolg, "dij")
            If dij <> "-1" Then Return Szazalek(dij, ertek)
            Dim d = Szazalek(NodeText(szolg, "alap/dij"), ertek)
            Dim lepes = Val(NodeText(szolg, "delta/ertek"))
            If lepes > 0 Then d += CInt(Math.Ceiling(Math.Max(0, ertek - Val(NodeText(szolg, "alap/ertek"))) / lepes)) * Szazalek(NodeText(szolg, "delta/dij"), ertek)
            If NodeText(szolg, "minimum/dij") <> "-1" Then d = Math.Max(d, Szazalek(NodeText(szolg, "minimum/dij"), ertek))
            If NodeText(szolg, "maximum/dij") <> "-1" Then d = Math.Min(d, Szazalek(NodeText(szolg, "maximum/dij"), ertek))
            Return d
        End Function

        Private Function Szazalek(ByVal dij As String, ByVal ertek As Double) As Integer
            If dij.Contains("%") Then Return CInt(Math.Round(ertek * Val(dij.Replace("%", "")) / 100))
            Return CInt(Val(dij))
        End Function

        Private Function SzolgOf(ByVal tarifa As XmlElement, ByVal tipus As String, ByVal kod As String) As XmlNode
            For Each sz As XmlNode In tarifa.SelectNodes(If(tipus = "K", "kisero_tobblet/szolg", "tobbletszolgaltatasok/szolg"))
                If String.Equals(NodeText(sz, "nev").Trim(), kod, StringComparison.OrdinalIgnoreCase) Then Return sz
            Next
            Return Nothing
        End Function

        ''' <summary>Prices the item's services XML in place. tipus: D per piece, V leader parcel (whole shipment's weight),
        ''' K companion parcel. False when no weight or cash-on-delivery band covers the item. A tariff service prices the
        ''' service whose short code (ALA, SK, TV, TOR, TER, DU, SZO, ENY, EFC) its nev holds; "%" fees are a share of the
        ''' declared value for ENY and of the base fee otherwise.</summary>
        Public Function ReCalcDij(ByRef kuldemenyXml As XmlDocument, ByRef dijtablazatXml As XmlDocument, ByVal tipus As String) As Boolean
            Dim k = kuldemenyXml.DocumentElement, t = dijtablazatXml.DocumentElement
            Dim alapdij As Integer
            If tipus = "K" Then
                If t.SelectSingleNode("kiserocsomag_alap/dij") Is Nothing Then Return False
                alapdij = CInt(Val(NodeText(t, "kiserocsomag_alap/dij")))
            Else
                Dim suly = Val(If(tipus = "V" AndAlso NodeText(k, "osszsuly") <> "", NodeText(k, "osszsuly"), NodeText(k, "suly")))
                Dim sav = t.SelectNodes("alapdij/savok/sav" & If(tipus = "D", "[tobbkuld=" & CInt(Val(NodeText(k, "tobbkuld"))) & "]", "")).Cast(Of XmlNode)() _
                    .Where(Function(s) Val(NodeText(s, "hatar")) >= suly).OrderBy(Function(s) Val(NodeText(s, "hatar"))).FirstOrDefault()
                If sav Is Nothing Then Return False
                alapdij = CInt(Val(NodeText(sav, "dij")))
            End If
            Dim uv = Val(NodeText(k, "K_UV_OSSZEG")), uvDij = 0
            If uv > 0 Then
                Dim uvSav = t.SelectNodes("utanvetel/savok/sav").Cast(Of XmlNode)().Where(Function(s) Val(NodeText(s, "hatar")) >= uv).OrderBy(Function(s) Val(NodeText(s, "hatar"))).FirstOrDefault()
                If uvSav Is Nothing Then Return False
                uvDij = CInt(Val(NodeText(uvSav, "dij")))
            End If
            Dim dij = alapdij + uvDij
            For i = 0 To SzolgKodok.GetLength(0) - 1
                Dim sz = SzolgOf(t, tipus, SzolgKodok(i, 1))
                If sz IsNot Nothing AndAlso Selected(k, SzolgKodok(i, 0)) AndAlso SzolgKodok(i, 0) <> "K_UK" AndAlso SzolgKodok(i, 0) <> "K_BER" Then dij += SzolgDij(sz, alapdij)
            Next
            Dim eny = Val(NodeText(k, "K_ENY_OSSZEG")), enySzolg = SzolgOf(t, tipus, "ENY")
            SetNode(k, "K_ENY_DIJ", If(eny > 0 AndAlso enySzolg IsNot Nothing, SzolgDij(enySzolg, eny), 0))
            Dim efcSzolg = SzolgOf(t, tipus, "EFC")
            SetNode(k, "K_EFC_DIJ", If(NodeText(k, "K_EFC_TIPUS") <> "" AndAlso efcSzolg IsNot Nothing, SzolgDij(efcSzolg, alapdij), 0))
            SetNode(k, "K_UV_DIJ", uvDij)
            If NodeText(k, "K_TERTOR_DIJ") = "" Then SetNode(k, "K_TERTOR_DIJ", 0)
            dij += CInt(NodeText(k, "K_ENY_DIJ")) + CInt(NodeText(k, "K_EFC_DIJ"))
            SetNode(k, "alapdij", alapdij)
            SetNode(k, "dij", dij)
            If Selected(k, "K_UK") Then SetNode(k, "K_UK", alapdij)
            If Selected(k, "K_BER") Then SetNode(k, "K_BER", dij)
            Return True
        End Function

        ''' <summary>Mode C: the leader parcel repriced on the whole shipment's weight. True when its printed label changed;
        ''' it is then marked unprinted and, with bCimiratPrint, offered for printing.</summary>
        Public Function CheckVezercsomag(ByVal vezerId As Integer, ByVal dijtablazat As XmlDocument, ByVal bCimiratPrint As Boolean) As Boolean
            Dim vezer = DbManager_Kuldmenyek.GetKuldemenyById(vezerId)
            If vezer Is Nothing Then Return False
            Dim xml As New XmlDocument
            xml.LoadXml(vezer.szolgaltatasok)
            Dim regi = CType(xml.DocumentElement.CloneNode(True), XmlElement)
            Dim osszsuly = DbManager.DbContext.kuldemenyek.Where(Function(x) x.id_vezer = vezerId).Select(Function(x) x.suly).Sum()
            SetNode(xml.DocumentElement, "osszsuly", CInt(If(osszsuly, 0)))
            If Not ReCalcDij(xml, dijtablazat, "V") Then Return False
            vezer.szolgaltatasok = xml.OuterXml
            vezer.sulydij = Val(NodeText(xml.DocumentElement, "alapdij"))
            vezer.dij_osszesen = Val(NodeText(xml.DocumentElement, "dij"))
            Dim changed = vezer.cimirat_nyomtatva = "I" AndAlso CheckCimiratChanged(regi, xml.DocumentElement)
            If changed Then vezer.cimirat_nyomtatva = "N"
            DbManager_Kuldmenyek.SaveKuldmeny(vezer)
            If changed AndAlso bCimiratPrint AndAlso MsgBox("A változások miatt a szállítmány vezércsomagjának címiratát újra kell nyomtatni! Kívánja most nyomtatni?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Címirat") = MsgBoxResult.Yes Then
                midabex.My.Forms.frmCimiratnyomtatas.MyShow(CStr(vezerId), Form.ActiveForm)
            End If
            Return changed
        End Function

        ''' <summary>Mode C: each companion parcel takes over the leader's services printed for the whole shipment. Returns the
        ''' ids (comma-separated) of those whose printed label changed, and with bCimiratPrint offers them for printing.</summary>
        Public Function CheckKiserocsomagok(ByVal vezerId As Integer, Optional ByVal bCimiratPrint As Boolean = True) As String
            Dim vezer = DbManager_Kuldmenyek.GetKuldemenyById(vezerId)
            If vezer Is Nothing Then Return ""
            Dim vx As New XmlDocument
            vx.LoadXml(vezer.szolgaltatasok)
            Dim ids As New List(Of String)
            For Each kisero In DbManager.DbContext.kuldemenyek.Where(Function(x) x.id_vezer = vezerId And x.id <> vezerId).ToList()
                Dim kx As New XmlDocument
                kx.LoadXml(kisero.szolgaltatasok)
                If CheckSzallitmanyCimiratChanged(vx.DocumentElement, kx.DocumentElement) Then
                    If kisero.cimirat_nyomtatva = "I" Then
                        kisero.cimirat_nyomtatva = "N"
                        ids.Add(CStr(kisero.id))
                    End If
                    For Each n In {"K_DU", "K_MSZ", "K_AA", "K_SKZ", "K_BER", "K_UK"}
                        SetNode(kx.DocumentElement, n, If(Selected(vx.DocumentElement, n), "1", "0"))
                    Next
                    ' The companion is priced again on its new services, with the tariff the item window prices with.
                    If ReCalcDij(kx, midabex.My.Forms.frmNewKuldemeny.xmlDijtablazat, "K") Then
                        kisero.sulydij = Val(NodeText(kx.DocumentElement, "alapdij"))
                        kisero.dij_osszesen = Val(NodeText(kx.DocumentElement, "dij"))
                    End If
                    kisero.szolgaltatasok = kx.OuterXml
                    DbManager_Kuldmenyek.SaveKuldmeny(kisero)
                End If
            Next
            Dim result = String.Join(",", ids)
            If bCimiratPrint AndAlso result <> "" AndAlso MsgBox("A változások miatt a szállítmány kísérőcsamagjainak címiratát újra kell nyomtatni! Kívánja most nyomtatni?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Címirat") = MsgBoxResult.Yes Then
                midabex.My.Forms.frmCimiratnyomtatas.MyShow(result, Form.ActiveForm)
            End If
            Return result
        End Function

        ''' <summary>True when anything printed on the address label differs.</summary>
        Public Function CheckCimiratChanged(ByVal regi As XmlElement, ByVal uj As XmlElement) As Boolean
            For Each n In {"K_UV_OSSZEG", "K_ENY_OSSZEG", "K_UK", "K_BER"}
                If Val(NodeText(regi, n)) <> Val(NodeText(uj, n)) Then Return True
            Next
            For Each n In {"K_DU", "K_MSZ", "K_SKZ", "K_TEV", "K_TOR", "K_AA"}
                If Selected(regi, n) <> Selected(uj, n) Then Return True
            Next
            Return Selected(uj, "K_BER") AndAlso Val(NodeText(regi, "dij")) <> Val(NodeText(uj, "dij"))
        End Function

        ''' <summary>True when the leader and the companion differ in a service printed for the whole shipment.</summary>
        Public Function CheckSzallitmanyCimiratChanged(ByVal vezer As XmlElement, ByVal kisero As XmlElement) As Boolean
            Return {"K_DU", "K_MSZ", "K_AA", "K_SKZ", "K_BER", "K_UK"}.Any(Function(n) Selected(vezer, n) <> Selected(kisero, n))
        End Function

        ''' <summary>Lists the items whose label must be printed again, and prints them when the user agrees.</summary>
        Public Sub CimiratokUjranyomtatasa(ByVal kuldemenyek As Collection, ByVal owner As Form)
            If kuldemenyek Is Nothing OrElse kuldemenyek.Count = 0 Then Return
            Using dlg As New frmCimratUjranyomtatasBanErintettKuldemenyek With {.CimiratNyomtatasbanErintettKuldemenyek = kuldemenyek}
                dlg.ShowDialog(owner)
                If dlg.Result = MsgBoxResult.Yes Then
                    midabex.My.Forms.frmCimiratnyomtatas.MyShow(String.Join(",", kuldemenyek.Cast(Of clsKuldemeny)().Select(Function(x) CStr(x.RekordAzonosito))), owner)
                End If
            End Using
        End Sub

        ''' <summary>The selected services as the short codes the import accepts, joined by ",".</summary>
        Public Function GetKuldemenySzolgStr(ByVal szolgaltatasokXml As String) As String
            If String.IsNullOrEmpty(szolgaltatasokXml) Then Return ""
            Dim x As New XmlDocument
            x.LoadXml(szolgaltatasokXml)
            Dim r = x.DocumentElement, kodok As New List(Of String)
            For i = 0 To SzolgKodok.GetLength(0) - 1
                If Selected(r, SzolgKodok(i, 0)) Then kodok.Add(SzolgKodok(i, 1))
            Next
            If Val(NodeText(r, "K_ENY_OSSZEG")) > 0 Then kodok.Add("ENY")
            If Val(NodeText(r, "K_UV_OSSZEG")) > 0 Then kodok.Add("UV")
            If NodeText(r, "K_EFC_TIPUS") <> "" Then kodok.Add("EFC")
            Return String.Join(",", kodok)
        End Function
#End Region

#Region "Tracking numbers"
        ''' <summary>Check digit of a serial by the UPU S10 rule: weights 8,6,4,2,3,5,9,7 over the serial padded to 8 digits,
        ''' 11 - sum mod 11, where 10 gives 0 and 11 gives 5.</summary>
        Public Function GetCdvFromRagszam(ByVal ragszam As Object) As String
            If ragszam Is Nothing OrElse ragszam Is DBNull.Value Then Return ""
            Dim s = CStr(ragszam).PadLeft(8, "0"c)
            s = s.Substring(s.Length - 8)
            Dim weights = {8, 6, 4, 2, 3, 5, 9, 7}, sum = 0
            For i = 0 To 7
                sum += weights(i) * (AscW(s(i)) - AscW("0"c))
            Next
            Dim c = 11 - sum Mod 11
            Return If(c = 10, "0", If(c = 11, "5", CStr(c)))
        End Function

        ''' <summary>The item's 26-character code; "" when the item, its list or its range is missing.</summary>
        Public Function ragszam_full(ByVal id_feladojegyzek As Integer, ByVal id_kuldemeny As Integer) As String
            Dim t As DataTable = DbManager.GetKuldemenyRagszamViewByKuldemenyID(id_kuldemeny)
            Return If(t.Rows.Count = 0, "", GetRagszamFromKuldemenyRagszamViewRow(t.Rows(0)))
        End Function

        ''' <summary>Range type (2) + pickup postcode (4) + sender id (2) + serial (7) + check digit + recipient postcode (4)
        ''' + cash on delivery (6).</summary>
        Public Function GetRagszamFromKuldemenyRagszamViewRow(ByVal row As DataRow) As String
            Return row("tipus") & row("felvevohely_irsz") & row("felado_azonosito") & FillCharL(row("ragszam"), 7, "0") & GetCdvFromRagszam(row("ragszam")) &
                row("cimzett_irsz") & FillCharL(row("uv_osszeg"), 6, "0")
        End Function

        ''' <summary>The range of the type (CE, CU) in the newest protected data in force, while it is valid; else Nothing.</summary>
        Private Function AktualisTartomany(ByVal tipus As String) As ragszamok
            Try
                Return DbManager_Ragszamok.ListRagszamok().FirstOrDefault(Function(r) r.tipus = tipus AndAlso (r.erv_veg Is Nothing OrElse r.erv_veg >= Today))
            Catch ex As InvalidOperationException
                Return Nothing
            End Try
        End Function

        ''' <summary>The next serial of the range: past its last one, and past any number that items already carry from a
        ''' range of the same type and sender (a new protected-data file repeats a range in use).</summary>
        Private Function KovetkezoRagszam(ByVal r As ragszamok) As Integer
            Dim kovetkezo = If(r.utolso Is Nothing OrElse r.utolso < r.kezdo, r.kezdo.Value, r.utolso.Value + 1)
            Dim kezdo = r.kezdo, zaro = r.zaro, tipus = r.tipus, fa = r.felado_azonosito
            Dim used = DbManager.DbContext.kuldemenyek.Where(Function(k) k.ragszamok.tipus = tipus AndAlso k.ragszamok.felado_azonosito = fa AndAlso k.ragszam >= kezdo AndAlso k.ragszam <= zaro).Select(Function(k) k.ragszam).Max()
            Return If(used IsNot Nothing AndAlso used.Value >= kovetkezo, used.Value + 1, kovetkezo)
        End Function

        ''' <summary>How many serials of the type are still free; 0 when no range is in force.</summary>
        Public Function RagszamFree(ByVal tipus As String) As Integer
            Dim r = AktualisTartomany(tipus)
            If r Is Nothing Then Return 0
            Return Math.Max(0, r.zaro.Value - KovetkezoRagszam(r) + 1)
        End Function

        ''' <summary>The next serial of the type's range (0 when none is free); ragszamId gets the range's id, and bLefoglal
        ''' records the serial as used.</summary>
        Public Function RagszamGetNext(ByVal tipus As String, ByRef ragszamId As Integer, Optional ByVal bLefoglal As Boolean = True) As Integer
            Dim r = AktualisTartomany(tipus)
            If r Is Nothing Then Return 0
            Dim kovetkezo = KovetkezoRagszam(r)
            If kovetkezo > r.zaro Then Return 0
            ragszamId = r.id
            If bLefoglal Then
                r.utolso = kovetkezo
                DbManager.DbContext.SaveChanges()
            End If
            Return kovetkezo
        End Function

        ''' <summary>Shows the free CE and CU counts, with a warning when either is below the FUZ_RMIN setting.</summary>
        Public Sub ShowRagszamMessage()
            Dim ce = RagszamFree("CE"), cu = RagszamFree("CU"), min = Val(GetConfigData("FUZ_RMIN"))
            Dim szoveg = "Szabad ragszámok:" & vbCrLf & "CE (utánvét nélkül): " & ce & " db" & vbCrLf & "CU (utánvétes): " & cu & " db"
            If ce < min OrElse cu < min Then
                MsgBox(szoveg & vbCrLf & vbCrLf & "Figyelem! A szabad ragszámok száma " & min & " alá csökkent." & vbCrLf & "Kérjük, igényeljen új ragszámtartományt!", MsgBoxStyle.Exclamation, "Ragszámok")
            Else
                MsgBox(szoveg, MsgBoxStyle.Information, "Ragszámok")
            End If
        End Sub

        ''' <summary>False, after a message, when neither a CE nor a CU range is in force.</summary>
        Public Function CheckRagszamErvenyesseg(ByVal caption As String) As Boolean
            If AktualisTartomany("CE") IsNot Nothing OrElse AktualisTartomany("CU") IsNot Nothing Then Return True
            MsgBox("A ragszámtartomány érvényessége lejárt!" & vbCrLf & "Kérjük, szíveskedjen felvenni a kapcsolatot személyes értékesítő munkatársunkkal!", MsgBoxStyle.Critical, caption)
            Return False
        End Function
#End Region

#Region "Text, regular expressions, CSV, files"
        Public Function FillCharL(ByVal value As Object, ByVal length As Integer, ByVal fillChar As String) As String
            Dim s = If(value Is Nothing OrElse value Is DBNull.Value, "", CStr(value))
            Return s.PadLeft(length, fillChar(0))
        End Function

        Public Function MakeCSVField(ByVal value As Object) As String
            Dim s = If(value Is Nothing OrElse value Is DBNull.Value, "", CStr(value))
            Return """" & s.Replace("""", """""").Replace(vbCrLf, vbLf).Replace(vbCr, vbLf) & """"
        End Function

        ''' <summary>Records end with CRLF, fields are separated by ";" and may be quoted (holding ";", LF and doubled quotes).
        ''' Columns are named "0".."n-1"; blank lines are skipped. IsFile: source is a path (read as ANSI), else the text itself.</summary>
        Public Function ReadCSV(ByVal source As String, ByVal IsFile As Boolean) As DataTable
            Dim text = If(IsFile, File.ReadAllText(source, Encoding.Default), If(source, ""))
            Dim table As New DataTable()
            Dim row As New List(Of String), field As New StringBuilder(), quoted = False, i = 0, started = False
            Dim endRecord = Sub()
                                If started OrElse field.Length > 0 Then row.Add(field.ToString())
                                If row.Count > 0 AndAlso Not (row.Count = 1 AndAlso row(0) = "") Then
                                    While table.Columns.Count < row.Count
                                        table.Columns.Add(CStr(table.Columns.Count))
                                    End While
                                    table.Rows.Add(row.Cast(Of Object).ToArray())
                                End If
                                row = New List(Of String) : field.Clear() : started = False
                            End Sub
            While i < text.Length
                Dim c = text(i)
                If quoted Then
                    If c = """"c AndAlso i + 1 < text.Length AndAlso text(i + 1) = """"c Then
                        field.Append(""""c) : i += 1
                    ElseIf c = """"c Then
                        quoted = False
                    Else
                        field.Append(c)
                    End If
                ElseIf c = """"c Then
                    quoted = True : started = True
                ElseIf c = ";"c Then
                    row.Add(field.ToString()) : field.Clear() : started = False
                ElseIf c = vbCr OrElse c = vbLf Then
                    If c = vbCr AndAlso i + 1 < text.Length AndAlso text(i + 1) = vbLf Then i += 1
                    endRecord()
                Else
                    field.Append(c) : started = True
                End If
                i += 1
            End While
            endRecord()
            Return table
        End Function

        Public Function WriteToFile(ByVal text As String, ByVal fileName As String) As Boolean
            Try
                File.WriteAllText(fileName, text, Encoding.Default)
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Function ReplaceByRegEx(ByVal pattern As String, ByVal input As String, ByVal replacement As Object) As String
            Dim r = If(replacement Is Nothing OrElse replacement Is DBNull.Value, "", CStr(replacement))
            Return Regex.Replace(If(input, ""), pattern, Function(m) r)
        End Function

        ''' <summary>With a text as third argument, replaces every match; with -1, returns the first match.</summary>
        Public Function RegExText(ByVal pattern As String, ByVal input As Object, ByVal replacementOrIndex As Object) As String
            Dim s = If(input Is Nothing OrElse input Is DBNull.Value, "", CStr(input))
            If TypeOf replacementOrIndex Is Integer Then Return Regex.Match(s, pattern).Value
            Dim r = CStr(replacementOrIndex)
            Return Regex.Replace(s, pattern, Function(m) r)
        End Function

        Public Function IsValid(ByVal input As Object, ByVal pattern As String) As Boolean
            Return Regex.IsMatch(If(input Is Nothing OrElse input Is DBNull.Value, "", CStr(input)), pattern)
        End Function

        ''' <summary>Index of the first match, -1 when there is none.</summary>
        Public Function GetPos(ByVal input As String, ByVal pattern As String) As Integer
            Dim m = Regex.Match(If(input, ""), pattern)
            Return If(m.Success, m.Index, -1)
        End Function

        ''' <summary>Town text before the postcode lookups: trimmed, Latin-1 look-alikes of ő and ű made Hungarian.</summary>
        Public Function GetReplacedText(ByVal text As String) As String
            Return If(text, "").Trim().Replace("õ", "ő").Replace("ô", "ő").Replace("û", "ű").Replace("Õ", "Ő").Replace("Ô", "Ő").Replace("Û", "Ű")
        End Function

        Public Function RemoveSpecialXMLChar(ByVal text As String) As String
            Return Regex.Replace(If(text, ""), "[&<>""'\x00-\x08\x0B\x0C\x0E-\x1F]", "")
        End Function

        Public Function RemoveInvalidCharFromFolderName(ByVal name As String) As String
            If String.IsNullOrEmpty(name) Then Return "_"
            Dim s = name
            For Each c In Path.GetInvalidFileNameChars().Concat("\/:*?""<>|")
                s = s.Replace(c, "_"c)
            Next
            s = s.TrimEnd("."c, " "c)
            Return If(s = "", "_", s)
        End Function

        ''' <summary>The longest start of the text, cut at a space where it can be, that fits maxWidth millimetres in font.</summary>
        Public Function nevdarabolas(ByVal text As Object, ByVal maxWidth As Integer, ByVal font As Font) As String
            Dim s = If(text Is Nothing OrElse text Is DBNull.Value, "", CStr(text))
            Using bmp As New Bitmap(1, 1), g = Graphics.FromImage(bmp)
                g.PageUnit = GraphicsUnit.Millimeter
                If g.MeasureString(s, font).Width <= maxWidth Then Return s
                Dim n = s.Length
                While n > 0 AndAlso g.MeasureString(s.Substring(0, n), font).Width > maxWidth
                    n -= 1
                End While
                Dim space = s.LastIndexOf(" "c, Math.Max(0, n - 1), n)
                Return s.Substring(0, If(space > 0, space, n))
            End Using
        End Function

        ''' <summary>Asks for a value in frmInputDialog; Cancel keeps the default.</summary>
        Public Function InputBoxEx(ByVal title As String, ByVal prompt As String, Optional ByVal defaultValue As Object = "") As String
            Dim def = If(defaultValue Is Nothing OrElse defaultValue Is DBNull.Value, "", CStr(defaultValue))
            Using dlg As New frmInputDialog
                dlg.Text = title
                dlg.Title.Text = prompt
                dlg.Value.Text = def
                dlg.ShowDialog()
                Return If(dlg.Response = MsgBoxResult.Ok, dlg.Value.Text, def)
            End Using
        End Function
#End Region

#Region "E-mail"
        ''' <summary>Sends a mail through the SMTP server of the settings (SMTP_SERVER; SMTP_AUTH with SMTP_USER and SMTP_PASS;
        ''' SMTP_SSL). cc is comma-separated; attachments are file paths; logo is an image file shown in an HTML body as
        ''' cid:logo. Returns "" when sent, else the error text.</summary>
        Public Function SendMail(ByVal from As String, ByVal [to] As String, ByVal cc As String, ByVal bcc As String, ByVal subject As String, ByVal body As String,
                                 ByVal isBodyHtml As Boolean, ByVal attachments As Dictionary(Of String, String), ByVal logo As String) As String
            Try
                Using msg As New MailMessage(from, [to], subject, body), client As New SmtpClient(GetConfigData("SMTP_SERVER"))
                    msg.IsBodyHtml = isBodyHtml
                    msg.BodyEncoding = Encoding.UTF8
                    msg.SubjectEncoding = Encoding.UTF8
                    For Each a In If(cc, "").Split(","c).Select(Function(x) x.Trim()).Where(Function(x) x <> "")
                        msg.CC.Add(a)
                    Next
                    If Not String.IsNullOrEmpty(bcc) Then msg.Bcc.Add(bcc)
                    If attachments IsNot Nothing Then
                        For Each a In attachments.Keys
                            msg.Attachments.Add(New Attachment(a))
                        Next
                    End If
                    If isBodyHtml AndAlso Not String.IsNullOrEmpty(logo) AndAlso File.Exists(logo) Then
                        Dim view = AlternateView.CreateAlternateViewFromString(body, Encoding.UTF8, "text/html")
                        view.LinkedResources.Add(New LinkedResource(logo, "image/jpeg") With {.ContentId = "logo"})
                        msg.AlternateViews.Add(view)
                    End If
                    If GetConfigData("SMTP_AUTH") = "YES" Then client.Credentials = New Net.NetworkCredential(GetConfigData("SMTP_USER"), GetConfigData("SMTP_PASS"))
                    client.EnableSsl = GetConfigData("SMTP_SSL") = "YES"
                    client.Send(msg)
                End Using
                Return ""
            Catch ex As Exception
                Return ex.Message & If(ex.InnerException Is Nothing, "", " " & ex.InnerException.Message)
            End Try
        End Function

        ''' <summary>Mails each recipient of the list who has an e-mail address the notice of their items.</summary>
        Public Sub SendEmailToCimzett(ByVal feladojegyzek As feladojegyzekek)
            Dim felado = GetConfigData("SEND_EMAIL_SENDER")
            If Not IsValid(felado, "^[^@\s]+@[^@\s]+\.[^@\s]+$") OrElse GetConfigData("SMTP_SERVER") = "" Then
                MsgBox("Az értesítő levelek küldéséhez adja meg a feladó e-mail címét és az SMTP szervert!", MsgBoxStyle.Exclamation, "E-mail küldés")
                Return
            End If
            Dim fjId = feladojegyzek.id
            Dim csoportok = DbManager.DbContext.kuldemenyek.Where(Function(k) k.feladojegyzekek.id = fjId AndAlso k.cimzett_email <> "").ToList() _
                .GroupBy(Function(k) k.cimzett_email.Trim().ToLower())
            Dim sikeres = 0, hibas = 0
            For Each cs In csoportok
                Dim body = GenerateEmailFromFeladoJegyzekClose(GetConfigData("SEND_EMAIL_FJCLOSE_TEMPLATE"), cs.ToList())
                Dim hiba = SendMail(felado, cs.First().cimzett_email.Trim(), "", If(GetConfigData("SEND_EMAIL_BCC") = "YES", felado, Nothing),
                                    "Értesítés küldemény feladásáról", body, True, Nothing, GetConfigData("logo_url"))
                If hiba = "" Then sikeres += 1 Else hibas += 1
            Next
            MsgBox(String.Format("Elküldött értesítők: {0} db, sikertelen: {1} db.", sikeres, hibas), If(hibas = 0, MsgBoxStyle.Information, MsgBoxStyle.Exclamation), "E-mail küldés")
        End Sub

        ''' <summary>The HTML notice for one recipient: the template, then a table of their items with tracking number, posting
        ''' date and cash on delivery.</summary>
        Public Function GenerateEmailFromFeladoJegyzekClose(ByVal template As String, ByVal kuldemenyek As List(Of kuldemenyek)) As String
            Dim sorok As New StringBuilder()
            For Each k In kuldemenyek
                If Not k.feladojegyzekekReference.IsLoaded AndAlso k.EntityState <> EntityState.Added AndAlso k.EntityState <> EntityState.Detached Then k.feladojegyzekekReference.Load()
                Dim fj = k.feladojegyzekek
                sorok.AppendFormat("<tr><td>{0}</td><td>{1}</td><td>{2}</td><td style=""text-align:right"">{3} Ft</td></tr>",
                    Net.WebUtility.HtmlEncode(If(fj Is Nothing, "", ragszam_full(fj.id, k.id))), If(fj Is Nothing OrElse fj.datum_feladas Is Nothing, "", fj.datum_feladas.Value.ToString("yyyy.MM.dd.")),
                    Net.WebUtility.HtmlEncode(k.cimzett_nev), If(k.uv_osszeg, 0))
            Next
            Dim tabla = "<table border=""1"" cellspacing=""0"" cellpadding=""3""><tr><th>Ragszám</th><th>Feladás dátuma</th><th>Címzett</th><th>Utánvét</th></tr>" & sorok.ToString() & "</table>"
            Return GetEmailTemplate(template).Replace("</body>", tabla & "</body>")
        End Function

        ''' <summary>A whole HTML document: the logo (logo_url) when set, then the text, HTML-encoded, with its line breaks.</summary>
        Public Function GetEmailTemplate(ByVal text As String) As String
            Dim logo = GetConfigData("logo_url")
            Dim kep = If(logo <> "" AndAlso File.Exists(logo), "<img src=""cid:logo"" alt="""" /><br>", "")
            Dim szoveg = Net.WebUtility.HtmlEncode(If(text, "")).Replace(vbCrLf, "<br>").Replace(vbLf, "<br>")
            Return "<html><head><meta charset=""utf-8""></head><body>" & kep & "<p>" & szoveg & "</p></body></html>"
        End Function
#End Region

#Region "Outside files"
        ''' <summary>Points the .xls reader and writer at the file.</summary>
        Public Sub InitExcel(ByRef xls As clsOleXlsManager, ByVal fileName As String)
            If xls Is Nothing Then xls = New clsOleXlsManager
            xls.FileName = fileName
        End Sub

        Private MdbConnectionString As String

        ''' <summary>The old program's Access database (Jet OLE DB, as My.Settings names it); False, after a message, when it
        ''' cannot be opened.</summary>
        Public Function SetMdbConncetionString(ByVal mdbFile As String) As Boolean
            Dim cs = Regex.Replace(midabex.My.Settings.midabexConnectionString, "Data Source=[^;]*", "Data Source=" & mdbFile.Replace("$", "$$"))
            Try
                Using conn As New OleDb.OleDbConnection(cs)
                    conn.Open()
                End Using
                MdbConnectionString = cs
                Return True
            Catch ex As Exception
                MsgBox("Az Access adatbázis nem nyitható meg: " & ex.Message, MsgBoxStyle.Critical, "Adatimport")
                Return False
            End Try
        End Function

        Public Function SelectFromMdbFile(ByVal query As String) As DataTable
            Dim t As New DataTable
            Using da As New OleDb.OleDbDataAdapter(query, MdbConnectionString)
                da.Fill(t)
            End Using
            Return t
        End Function
#End Region


    End Module

End Namespace

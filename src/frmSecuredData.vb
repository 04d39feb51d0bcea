' Lets the user load an encrypted file of customer contract data or of postal codes, view the
' stored contract records in a grid, and export the price tables to HTML. When a contract file is
' loaded, btnNewXML_Click saves the customer record, bank accounts, agreements, senders and
' tracking-number ranges in that order, reloads the grid, and then calls JegyzekekUjraArazasa.
' That method moves the affected dispatch lists to the new agreements and recalculates their
' shipment fees. Shipments whose fee fields change are queued for address labels to be printed
' again. btnDijtablazat_Click fills HTML templates from the record selected in the grid, whose
' first cell holds the record id that ReloadGrid puts there.
Imports System.Data.Objects
Imports System.Xml

''' <summary>
''' Form that lists the stored contract data records and handles loading, repricing and price table
''' export. The grid is filled only by ReloadGrid.
''' </summary>
Friend Class frmSecuredData
    Inherits System.Windows.Forms.Form

    Private Sub btnClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs after a new contract data record is saved. Each qualifying dispatch list is moved to
    ''' the agreement with the same identifier in the new record, its shipments are recalculated,
    ''' and the labels whose fee fields changed are reprinted. Changes for all lists are written by
    ''' one SaveChanges call after the loop, so an exception on any shipment leaves nothing from
    ''' this run saved.
    ''' </summary>
    Private Sub JegyzekekUjraArazasa(ByVal IrasvedettAdatId As Integer)
        Dim feladojegyzekek As Global.System.Collections.Generic.List(Of feladojegyzekek)
        Dim jegyzekek As feladojegyzekek
        ' Collects clsKuldemeny items for shipments whose label must be printed again; it is
        ' passed to CimiratokUjranyomtatasa only when it is not empty.
        Dim jegyzekkuldemenyek As Microsoft.VisualBasic.Collection
        Dim jegyzekMegallapodas As megallapodasok
        Dim megallapodasXML, kuldemenyXML As New XmlDocument
        Dim ujDktAr As String
        Dim regiDktAr As String
        Dim KezdoErvenyesseg As DateTime
        Dim KezdoMegallapodas As String
        Dim felVanKeszitenICimirat As Boolean

        jegyzekkuldemenyek = New Microsoft.VisualBasic.Collection

        ' First throws if no record has this id, so the caller must pass the id of a record that
        ' has already been saved.
        KezdoErvenyesseg = (From i As irasvedett_adatok In DbManager.DbContext.irasvedett_adatok Where i.id = IrasvedettAdatId).First.ervenyesseg_kezdete

        ' Only lists dated on or after the new validity start, with status "L" and
        ' e_jegyzek_allapot "N", are repriced; earlier lists keep their old agreement.
        feladojegyzekek = (From fj As feladojegyzekek In DbManager.DbContext.feladojegyzekek Where fj.datum_feladas >= KezdoErvenyesseg And fj.allapot = "L" And fj.e_jegyzek_allapot = "N").ToList
        If feladojegyzekek.Count > 0 Then
            For Each jegyzekek In feladojegyzekek
                ' The agreement, its contract data record and the shipments are loaded explicitly
                ' so that the navigation properties used below are filled in.
                jegyzekek.megallapodasokReference.Load()
                jegyzekek.megallapodasok.irasvedett_adatokReference.Load()
                jegyzekek.kuldemenyek.Load()

                KezdoMegallapodas = jegyzekek.megallapodasok.azonosito

                ' Agreements are matched by identifier within the new record only. For example, a
                ' list on agreement "X" under the old record moves to the agreement "X" of the new
                ' record.
                jegyzekMegallapodas = (From m As megallapodasok In DbManager.DbContext.megallapodasok Where m.azonosito.Equals(KezdoMegallapodas) And m.irasvedett_adatok.id = IrasvedettAdatId).FirstOrDefault

                ' The agreement is absent from the new file, so the list is left unchanged and the
                ' user is only warned that the agreement stops being valid from the new start
                ' date.
                If jegyzekMegallapodas Is Nothing Then
                    MsgBox("Felhívjuk szíves figyelmét, hogy a " & jegyzekek.megallapodasok.azonosito & " számú megállapodás (" & jegyzekek.megallapodasok.felvevohely_nev & ") nem szerepel az új írásvédett fájlban, de Ön erre már készített jövőbeli feladási dátummal feladójegyzéket. A jelzett megállapodást már nem használhatja " & KezdoErvenyesseg & " naptól, csak ezt megelőzen adhatja fel előre összeállított csomagjait.", MsgBoxStyle.Information, Nothing)
                Else
                    megallapodasXML = New XmlDocument

                    ' The net or gross table is chosen from the foreign-taxpayer flag of the
                    ' record the list still points to, because the list is only reassigned
                    ' afterwards.
                    If jegyzekek.megallapodasok.irasvedett_adatok.kulfadoalany.Equals("I") Then
                        megallapodasXML.LoadXml(jegyzekMegallapodas.dijtablazat_netto_1)
                    Else
                        megallapodasXML.LoadXml(jegyzekMegallapodas.dijtablazat)
                    End If

                    ' From here on, jegyzekek.megallapodasok is the new agreement, so the label
                    ' code built below uses the new agreement's felvevohely_irsz.
                    jegyzekek.megallapodasok = jegyzekMegallapodas

                    For Each kuldemeny As kuldemenyek In jegyzekek.kuldemenyek
                        kuldemeny.ragszamokReference.Load()

                        felVanKeszitenICimirat = False
                        kuldemenyXML = New XmlDocument
                        kuldemenyXML.LoadXml(kuldemeny.szolgaltatasok)

                        ' K_UK and K_BER are read before and after recalculation; only these two
                        ' values decide whether a label is reprinted.
                        regiDktAr = kuldemenyXML.DocumentElement.SelectSingleNode("K_UK").InnerText

                        Dim dszMod, regiBer, ujBer As String
                        regiBer = kuldemenyXML.DocumentElement.SelectSingleNode("K_BER").InnerText

                        dszMod = "D"
                        ' ReCalcDij rewrites kuldemenyXML in place, which is why the same document
                        ' is read again after the call. The mode passed is always "D" here.
                        AppManager.ReCalcDij(kuldemenyXML, megallapodasXML, dszMod)

                        ujDktAr = kuldemenyXML.DocumentElement.SelectSingleNode("K_UK").InnerText
                        ujBer = kuldemenyXML.DocumentElement.SelectSingleNode("K_BER").InnerText

                        ' The recalculated XML and its numeric fields are copied back to the
                        ' entity. CInt throws on non-numeric text, which aborts the whole method
                        ' before anything is saved.
                        kuldemeny.szolgaltatasok = kuldemenyXML.InnerXml
                        kuldemeny.suly = CInt(kuldemenyXML.DocumentElement.SelectSingleNode("suly").InnerText)
                        kuldemeny.sulydij = CInt(kuldemenyXML.DocumentElement.SelectSingleNode("alapdij").InnerText)
                        kuldemeny.dij_osszesen = CInt(kuldemenyXML.DocumentElement.SelectSingleNode("dij").InnerText)
                        kuldemeny.eny_osszeg = CInt(kuldemenyXML.DocumentElement.SelectSingleNode("K_ENY_OSSZEG").InnerText)
                        kuldemeny.uv_osszeg = CInt(kuldemenyXML.DocumentElement.SelectSingleNode("K_UV_OSSZEG").InnerText)

                        ' A change in either value marks the label for reprinting; a change
                        ' limited to other fee fields such as dij does not.
                        If Not regiDktAr = ujDktAr Then felVanKeszitenICimirat = True
                        If Not regiBer = ujBer Then felVanKeszitenICimirat = True

                        If felVanKeszitenICimirat Then
                            kuldemeny.cimirat_nyomtatva = "N"
                            Dim tmpKuldemeny As New clsKuldemeny
                            tmpKuldemeny.RekordAzonosito = kuldemeny.id
                            ' Builds the label code from, in order: range type, pickup postcode,
                            ' sender id, the tracking number passed to FillCharL with width 7 and
                            ' fill "0", the check digit from GetCdvFromRagszam, the recipient
                            ' postcode, and the cash-on-delivery amount passed to FillCharL with
                            ' width 6 and fill "0".
                            tmpKuldemeny.Ragszam = kuldemeny.ragszamok.tipus & jegyzekek.megallapodasok.felvevohely_irsz & kuldemeny.ragszamok.felado_azonosito & AppManager.FillCharL(kuldemeny.ragszam, 7, "0") & AppManager.GetCdvFromRagszam(kuldemeny.ragszam) & kuldemeny.cimzett_irsz & AppManager.FillCharL(kuldemeny.uv_osszeg, 6, "0")
                            jegyzekkuldemenyek.Add(tmpKuldemeny)
                        End If
                    Next

                End If
            Next
            ' One save covers every reassigned list and every updated shipment. It runs only when
            ' at least one list qualified.
            DbManager.DbContext.SaveChanges()
        End If

        ' Reprinting is offered only when at least one shipment had a K_UK or K_BER change.
        If jegyzekkuldemenyek.Count > 0 Then
            AppManager.CimiratokUjranyomtatasa(jegyzekkuldemenyek, Me)
        End If
    End Sub

    ''' <summary>
    ''' Builds dijtablazat.html for the contract data record selected in the grid. The main template
    ''' is filled with customer data, and then one filled sub-template per agreement is inserted at
    ''' the &lt;:megallapodasok:&gt; marker.
    ''' </summary>
    Private Sub btnDijtablazat_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnDijtablazat.Click
        Dim contractId As Integer, html, contracts, contract, alapdijak, alapdijak_tobbk, kiserocsomag_tobbletszlg, tobbletszlg, utanvetoben As String
        ' Takes the first column of the row of the first selected cell, which ReloadGrid fills
        ' with the contract data record id. That id is used both as the record key and as
        ' id_irasvedett_adat for the agreements.
        contractId = gridSecData.Rows(gridSecData.SelectedCells(0).RowIndex).Cells(0).Value

        ' The templates are read from the application directory with the system default encoding;
        ' a missing file throws here.
        html = System.IO.File.ReadAllText(My.Application.Info.DirectoryPath & "\dijtablazat_sablon.html", System.Text.Encoding.Default)

        Dim dtFr As DataTable
        dtFr = DbManager.ExecuteStringQuery("SELECT * FROM irasvedett_adatok WHERE id = " & contractId, Nothing)

        Dim dt As DataTable
        dt = DbManager.ExecuteStringQuery("SELECT * FROM megallapodasok WHERE id_irasvedett_adat = " & contractId, Nothing)

        ' Each ReplaceByRegEx call swaps a <:name:> marker for a value; the angle brackets and
        ' colons are escaped in the pattern.
        html = AppManager.ReplaceByRegEx("\<\:ervenyesseg\:\>", html, dtFr.Rows(0).Item("ervenyesseg_kezdete"))

        html = AppManager.ReplaceByRegEx("\<\:kulfadoalany\:\>", html, IIf(dtFr.Rows(0).Item("kulfadoalany") = "I", "Igen", "Nem"))

        html = AppManager.ReplaceByRegEx("\<\:azonosito\:\>", html, dtFr.Rows(0).Item("azonosito"))
        ' The customer block is name, town, address and postcode separated by <br>.
        html = AppManager.ReplaceByRegEx("\<\:ugyfel\:\>", html, dtFr.Rows(0).Item("Nev") & "<br>" & dtFr.Rows(0).Item("Telepules") & "<br>" & dtFr.Rows(0).Item("Cim") & "<br>" & dtFr.Rows(0).Item("Irsz"))

        Dim vxml As New XmlDocument
        For Each dr As DataRow In dt.Rows
            ' Agreements with DSZ_MOD "D" use the _md template and all others use the _mc
            ' template; the file is read again for every agreement.
            contracts = System.IO.File.ReadAllText(My.Application.Info.DirectoryPath & IIf(dr.Item("DSZ_MOD") = "D", "\dijtablazat_sablon_md.html", "\dijtablazat_sablon_mc.html"), System.Text.Encoding.Default)
            contract = AppManager.ReplaceByRegEx("\<\:sablon\:\>", contracts, "megallapodas_" & dr.Item("azonosito"))
            contract = AppManager.ReplaceByRegEx("\<\:mazonosito\:\>", contract, dr.Item("azonosito"))
            contract = AppManager.ReplaceByRegEx("\<\:bruttonetto\:\>", contract, IIf(dtFr.Rows(0).Item("kulfadoalany") = "I", "nettó", "bruttó"))
            contract = AppManager.ReplaceByRegEx("\<\:dijszamitas\:\>", contract, IIf(dr.Item("DSZ_MOD") = "D", "darabszám alapú", "címzett alapú"))

            ' Loads the net table when the record's foreign-taxpayer flag is "I", otherwise the
            ' gross table, so the prices shown match the "nettó"/"bruttó" label above.
            vxml.LoadXml(IIf(dtFr.Rows(0).Item("kulfadoalany") = "I", dr.Item("dijtablazat_netto"), dr.Item("dijtablazat")))
            Dim xNode As XmlNodeList

            ' In mode "D" the base fee bands are split into two tables by the tobbkuld value, 0 or
            ' 1. In other modes all bands go into one table, and the second slot holds only the
            ' single kiserocsomag_alap fee.
            If dr.Item("DSZ_MOD") = "D" Then
                xNode = vxml.DocumentElement.SelectNodes("alapdij/savok/sav[tobbkuld=0]")
                Dim xnodeElement As XmlElement
                Dim tableBodyElem As String = ""
                For Each xnodeElement In xNode
                    ' Each band is one row with its weight limit in grams and its fee in Ft; the
                    ' rows are concatenated without a closing </tr>.
                    tableBodyElem = tableBodyElem & "<tr><td style=""text-align:right"">" & xnodeElement.SelectSingleNode("hatar").InnerText & " g" & "</td><td style=""text-align:right"">" & xnodeElement.SelectSingleNode("dij").InnerText & " Ft" & "</td>"
                Next
                alapdijak = tableBodyElem
                xNode = vxml.DocumentElement.SelectNodes("alapdij/savok/sav[tobbkuld=1]")
                Dim tableBodyElemTobbk As String = ""
                For Each xnodeElement In xNode
                    tableBodyElemTobbk = tableBodyElemTobbk & "<tr><td style=""text-align:right"">" & xnodeElement.SelectSingleNode("hatar").InnerText & " g" & "</td><td style=""text-align:right"">" & xnodeElement.SelectSingleNode("dij").InnerText & " Ft" & "</td>"
                Next
                alapdijak_tobbk = tableBodyElemTobbk
            Else
                xNode = vxml.DocumentElement.SelectNodes("alapdij/savok/sav")
                Dim xnodeElement As XmlElement
                Dim tableBodyElem As String = ""
                For Each xnodeElement In xNode
                    tableBodyElem = tableBodyElem & "<tr><td style=""text-align:right"">" & xnodeElement.SelectSingleNode("hatar").InnerText & " g" & "</td><td style=""text-align:right"">" & xnodeElement.SelectSingleNode("dij").InnerText & " Ft" & "</td>"
                Next
                alapdijak = tableBodyElem
                alapdijak_tobbk = vxml.DocumentElement.SelectSingleNode("kiserocsomag_alap/dij").InnerText
            End If

            ' Extra services. A dij other than "-1" is a single value; "-1" means the fee is
            ' tiered and described by the alap, delta, minimum and maximum nodes.
            xNode = vxml.DocumentElement.SelectNodes("tobbletszolgaltatasok/szolg")
            Dim xnoder As XmlElement
            Dim tableBodyElem2 As String = ""
            Dim dijertek2 As String
            For Each xnoder In xNode
                dijertek2 = xnoder.SelectSingleNode("dij").InnerText
                If dijertek2 <> "-1" Then
                    ' Shows the digits matched by RegExText followed by " %" when the value
                    ' contains a percent sign, otherwise " Ft". For example, "15%" is shown as 15
                    ' % and "250" as 250 Ft.
                    tableBodyElem2 = tableBodyElem2 & "<tr><td>" & xnoder.SelectSingleNode("nev").InnerText & "</td><td style=""text-align:right"">" & AppManager.RegExText("\d+", dijertek2, -1) & IIf(AppManager.IsValid(dijertek2, "\%"), " %", " Ft") & "</td>"
                Else
                    Dim alapErtek, alapDij, deltaErtek, deltaDij, minimumErtek, maximumErtek As String
                    alapErtek = xnoder.SelectSingleNode("alap/ertek").InnerText
                    alapDij = xnoder.SelectSingleNode("alap/dij").InnerText
                    deltaErtek = xnoder.SelectSingleNode("delta/ertek").InnerText
                    deltaDij = xnoder.SelectSingleNode("delta/dij").InnerText
                    minimumErtek = xnoder.SelectSingleNode("minimum/dij").InnerText
                    maximumErtek = xnoder.SelectSingleNode("maximum/dij").InnerText
                    ' Tiered fee text. For example, alap ertek 100000 and dij 500, with delta
                    ' ertek 50000 and dij 200, gives "Alapdíj: 100000 Ft-ig 500 Ft" and then " +
                    ' 50000 Ft-onként 200 Ft". A minimum or maximum of "-1" is shown as "-".
                    tableBodyElem2 = tableBodyElem2 & "<tr><td>" & xnoder.SelectSingleNode("nev").InnerText & "</td><td>" & _
                            "Alapdíj: " & alapErtek & " Ft-ig " & _
                                            AppManager.RegExText("\d+", alapDij, -1) & IIf(AppManager.IsValid(alapDij, "\%"), " %", " Ft") & _
                                            "<br>" & _
                                            " + " & deltaErtek & " Ft-onként " & _
                                            AppManager.RegExText("\d+", deltaDij, -1) & IIf(AppManager.IsValid(deltaDij, "\%"), " %", " Ft") & _
                                            "<br>" & _
                                            "minimum: " & IIf(minimumErtek = "-1", "-", AppManager.RegExText("\d+", minimumErtek, -1) & IIf(AppManager.IsValid(minimumErtek, "\%"), " %", " Ft")) & _
                                            "<br>" & _
                                            "maximum: " & IIf(maximumErtek = "-1", "-", AppManager.RegExText("\d+", maximumErtek, -1) & IIf(AppManager.IsValid(maximumErtek, "\%"), " %", " Ft")) & "</td>"
                End If
            Next
            tobbletszlg = tableBodyElem2

            ' Only agreements of mode "C" have a separate extra-service list for the accompanying
            ' parcels, rendered with the same rules as the main list.
            If dr.Item("DSZ_MOD") = "C" Then
                xNode = vxml.DocumentElement.SelectNodes("kisero_tobblet/szolg")
                Dim xnoderk As XmlElement
                Dim tableBodyElemk As String = ""
                Dim dijertek3 As String
                For Each xnoderk In xNode
                    dijertek3 = xnoderk.SelectSingleNode("dij").InnerText
                    If dijertek3 <> "-1" Then
                        tableBodyElemk = tableBodyElemk & "<tr><td>" & xnoderk.SelectSingleNode("nev").InnerText & "</td><td style=""text-align:right"">" & AppManager.RegExText("\d+", dijertek3, -1) & IIf(AppManager.IsValid(dijertek3, "\%"), " %", " Ft") & "</td>"
                    Else
                        Dim alapErtek, alapDij, deltaErtek, deltaDij, minimumErtek, maximumErtek As String
                        alapErtek = xnoderk.SelectSingleNode("alap/ertek").InnerText
                        alapDij = xnoderk.SelectSingleNode("alap/dij").InnerText
                        deltaErtek = xnoderk.SelectSingleNode("delta/ertek").InnerText
                        deltaDij = xnoderk.SelectSingleNode("delta/dij").InnerText
                        minimumErtek = xnoderk.SelectSingleNode("minimum/dij").InnerText
                        maximumErtek = xnoderk.SelectSingleNode("maximum/dij").InnerText
                        tableBodyElemk = tableBodyElemk & "<tr><td>" & xnoderk.SelectSingleNode("nev").InnerText & "</td><td>" & _
                                "Alapdíj: " & alapErtek & " Ft-ig " & _
                                                AppManager.RegExText("\d+", alapDij, -1) & IIf(AppManager.IsValid(alapDij, "\%"), " %", " Ft") & _
                                                "<br>" & _
                                                " + " & deltaErtek & " Ft-onként " & _
                                                AppManager.RegExText("\d+", deltaDij, -1) & IIf(AppManager.IsValid(deltaDij, "\%"), " %", " Ft") & _
                                                "<br>" & _
                                                "minimum: " & IIf(minimumErtek = "-1", "-", AppManager.RegExText("\d+", minimumErtek, -1) & IIf(AppManager.IsValid(minimumErtek, "\%"), " %", " Ft")) & _
                                                "<br>" & _
                                                "maximum: " & IIf(maximumErtek = "-1", "-", AppManager.RegExText("\d+", maximumErtek, -1) & IIf(AppManager.IsValid(maximumErtek, "\%"), " %", " Ft")) & "</td>"
                    End If
                Next
                kiserocsomag_tobbletszlg = tableBodyElemk
            End If

            ' Cash-on-delivery bands: an amount limit and a fee, both in Ft.
            xNode = vxml.DocumentElement.SelectNodes("utanvetel/savok/sav")
            Dim xnoderu As XmlElement
            Dim tableBodyElemUv As String = ""
            For Each xnoderu In xNode
                tableBodyElemUv = tableBodyElemUv & "<tr><td style=""text-align:right"">" & xnoderu.SelectSingleNode("hatar").InnerText & " Ft" & "</td><td style=""text-align:right"">" & xnoderu.SelectSingleNode("dij").InnerText & " Ft" & "</td>"
            Next
            utanvetoben = tableBodyElemUv

            ' The two modes use different marker names for the same two base-fee tables, so the
            ' pattern is chosen by DSZ_MOD.
            contract = AppManager.ReplaceByRegEx(IIf(dr.Item("DSZ_MOD") = "D", "\<\:alap_egyk\:\>", "\<\:alap_vezer\:\>"), contract, alapdijak)
            contract = AppManager.ReplaceByRegEx(IIf(dr.Item("DSZ_MOD") = "D", "\<\:alap_tobbk\:\>", "\<\:alap_kisero\:\>"), contract, alapdijak_tobbk)
            If dr.Item("DSZ_MOD") = "D" Then
                contract = AppManager.ReplaceByRegEx("\<\:tobbletszolg\:\>", contract, tobbletszlg)
            Else
                contract = AppManager.ReplaceByRegEx("\<\:tobbletszolg_vezer\:\>", contract, tobbletszlg)
                contract = AppManager.ReplaceByRegEx("\<\:tobbletszolg_kisero\:\>", contract, kiserocsomag_tobbletszlg)
            End If
            contract = AppManager.ReplaceByRegEx("\<\:utanvetel\:\>", contract, utanvetoben)
            ' The marker is put back after the inserted agreement so that the next agreement is
            ' appended after it. With two agreements the page holds both, followed by one marker.
            html = AppManager.ReplaceByRegEx("\<\:megallapodasok\:\>", html, contract & "<:megallapodasok:>")
        Next

        ' Removes the last remaining marker once every agreement has been inserted.
        html = AppManager.ReplaceByRegEx("\<\:megallapodasok\:\>", html, "")
        Dim fname As String = My.Application.Info.DirectoryPath & "\dijtablazat.html"

        ' The output file is overwritten on every export and then the price table form is shown
        ' modally.
        AppManager.WriteToFile(html, fname)
        frmDijtablazat.ShowDialog()
    End Sub

    ''' <summary>
    ''' Loads an encrypted XML file. A root named iranyitoszamok replaces the postal code table. Any
    ''' other root is treated as contract data and is stored as a new record, followed by repricing.
    ''' </summary>
    Private Sub btnNewXML_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnNewXML.Click
        Dim unicodeEnc As New System.Text.UnicodeEncoding, xml As String
        Dim dt As DataTable
        Dim i
        Dim k As String

        Dim mindenNapon As String

        Dim xDoc As XmlDocument
        Dim rootNode As XmlElement
        Dim jelenegIratkezelo As Short
        Dim maiNap As DateTime
        Dim dtString As String

        Try
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            '--------------------------------------
            'feladójegyzék nyitva van, BÉ nem lehet
            dt = DbManager.ExecuteStringQuery("SELECT count(id) as darab FROM feladojegyzekek WHERE allapot = 'N'", Nothing)
            ' Loading is refused while any dispatch list has status 'N'.
            If dt.Rows(0).Item("darab") > 0 Then
                dt = Nothing
                MsgBox("Írásvédett adat feltöltése nem engedélyezett, amíg van nyitott feladójegyzék!", MsgBoxStyle.Critical, "Írásvédett adat feltöltése")
                Exit Sub
            End If
            '--------------------------------------

            If ODOpen.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                ' Repaints the form after the file dialog closes and restores the wait cursor.
                Me.Refresh()
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

                ' The file is decrypted with the first key. If the result does not start with an
                ' XML declaration, the second key is tried, and an empty result from the second
                ' key aborts with an exception.
                xml = AppManager.DecryptFileToStr(ODOpen.FileName, "<DECRYPTION_KEY_PRIMARY>")
                If Not xml.StartsWith("<?xml version") Then
                    xml = AppManager.DecryptFileToStr(ODOpen.FileName, "<DECRYPTION_KEY_SECONDARY>")
                    If String.IsNullOrEmpty(xml) Then Throw New Exception
                End If

                xDoc = New XmlDocument
                xDoc.LoadXml(xml)
                rootNode = xDoc.DocumentElement

                ' Contract files carry their start date in ervenyesseg_kezdete and postal code
                ' files in datum; both are expected as eight digits, year then month then day.
                If rootNode.Name = "irasvedett_adatok" Then
                    k = rootNode.SelectSingleNode("ervenyesseg_kezdete").InnerText
                Else
                    k = rootNode.SelectSingleNode("datum").InnerText
                End If

                ' With no date in the file, today's date is used in the same eight-character
                ' layout, because the slicing below works by position.
                If k = "" Then
                    k = Year(Today) & AppManager.FillCharL(Month(Today), 2, "0") & AppManager.FillCharL(DateAndTime.Day(Today), 2, "0")
                End If

                maiNap = Today
                dtString = maiNap.ToShortDateString
                jelenegIratkezelo = 0
                ' Counts the leading digits of today's short date to find the first separator
                ' character the current culture uses in dates.
                While IsNumeric(Mid(dtString, jelenegIratkezelo + 1, 1))
                    jelenegIratkezelo = jelenegIratkezelo + 1
                End While
                mindenNapon = Mid(dtString, jelenegIratkezelo + 1, 1)

                ' Inserts that separator after the year and after the month, so DateValue can
                ' parse the result under the current culture. For example, YYYYMMDD becomes
                ' YYYY.MM.DD when the separator is a dot.
                k = Strings.Left(k, 4) & mindenNapon & Mid(k, 5, 2) & mindenNapon & Strings.Right(k, 2)

                If Not rootNode.Name = "iranyitoszamok" Then
                    '----------------
                    'irásvédett adat
                    '----------------

                    Dim iratadoId As Integer
                    Dim megallapodasId As Integer

                    ' Any stored record whose start is on or after the new start makes the load
                    ' fail below. Single quotes in k are doubled before it goes into the SQL text.
                    dt = DbManager.ExecuteStringQuery("SELECT * FROM irasvedett_adatok WHERE ervenyesseg_kezdete >= '" & k.Replace("'", "''") & "'", Nothing)
                    ' The file's customer id must equal the id of the first stored record; First
                    ' throws if the table is empty.
                    If Not rootNode.SelectSingleNode("ugyfel_adatok").SelectSingleNode("azonosito").InnerText.Equals(DbManager.DbContext.irasvedett_adatok.First.azonosito) Then
                        MsgBox("Az aktuális adatbázisban szereplő vevőkóddal nem egyező vevőkódú írásvédett állomány betöltése nem engedélyezett." & vbCrLf & " Új cég regisztráláshoz kérem belépéskor adja meg az új írásvédett állományt. ", MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If

                    If rootNode.Name = "iranyitoszamok" Then
                        Dim x
                        x = AppManager.GetConfigData("IrszamLastDate", True)
                        If Not x = "" Then
                            If DateAndTime.DateValue(x) >= DateAndTime.DateValue(k) Then
                                MsgBox("Az irányítószám adatbáziss frissebb a betöltendőnél!", MsgBoxStyle.Critical, "XML betöltés")
                                rootNode = Nothing
                                xDoc = Nothing
                                Exit Sub
                            End If
                        End If
                        AppManager.SetConfigData("IrszamLastDate", k, True)
                        DbManager.CreateSettingsDbCommand("DELETE FROM irszam")
                        Dim n As XmlNodeList = rootNode.SelectNodes("adat")

                        Dim newIrsz As irszam
                        Dim newIrszCollection As New List(Of midabex.irszam)

                        For i = 0 To n.Count - 1
                            newIrsz = New irszam
                            newIrsz.telepules = Trim(n(i).SelectSingleNode("telepules").InnerText)
                            newIrsz.irsz = Trim(n(i).SelectSingleNode("irszam").InnerText)
                            newIrsz.szolg = CInt(Val(n(i).SelectSingleNode("szolg").InnerText))
                            DbManager.GlobalContext.AddToirszam(newIrsz)
                        Next
                        DbManager.GlobalContext.SaveChanges()
                        n = Nothing
                        MsgBox("Irányítószám adatbázis frissítése kész.", MsgBoxStyle.Information, "Írásvédett adatok")
                        Call ReloadGrid()
                        xDoc = Nothing

                        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                    End If

                    ' Rejected when such a newer or equal record exists, or when today is more
                    ' than 15 days past the start. For example, a start 15 days ago is accepted,
                    ' and one 16 days ago is not.
                    If (dt.Rows.Count > 0) Or (DateAndTime.Today > DateTime.FromOADate(DateAndTime.DateValue(k).ToOADate + 15)) Then
                        MsgBox("Az írásvédett fájl betöltése nem lehetséges, mert az érvényesség kezdete elavult," & vbCrLf & "vagy 15 napnál régebben megkezdődött!" & vbCrLf & "Kérjük, szíveskedjen felvenni a kapcsolatot személyes értékesítő munkatársunkkal!", MsgBoxStyle.Critical, "XML betöltés")
                        rootNode = Nothing
                        xDoc = Nothing
                        Exit Sub
                    End If

                    Dim ragszamok As XmlNodeList, erv_veg As String
                    ' Tracking-number ranges; the expiry date of the first range is applied to
                    ' every range saved below.
                    ragszamok = rootNode.SelectNodes("ragszamok/ragszam_tartomany")
                    erv_veg = ""
                    Try
                        ' If the file has no range, ragszamok(0) is Nothing and reading it throws
                        ' with erv_veg still empty. The file is then reported as an older version
                        ' and the load stops.
                        erv_veg = ragszamok(0).SelectSingleNode("erv_veg").InnerText
                        erv_veg = Strings.Left(erv_veg, 4) & mindenNapon & Mid(erv_veg, 5, 2) & mindenNapon & Strings.Right(erv_veg, 2)
                    Catch ex As Exception
                        If erv_veg = "" Then
                            MsgBox("A betölteni kívánt írásvédett fájl régebbi verziójú!" & vbCrLf & "Újabb írásvédett fájl igényléséhez kérjük, szíveskedjen felvenni a kapcsolatot személyes értékesítő munkatársunkkal!", CType(10, MsgBoxStyle), "XML betöltés")
                            ragszamok = Nothing
                            rootNode = Nothing
                            xDoc = Nothing
                            Exit Sub
                        ElseIf Today > DateAndTime.DateValue(erv_veg) Then
                            MsgBox("A ragszámtartomány érvényessége lejárt!" & vbCrLf & "Kérjük, szíveskedjen felvenni a kapcsolatot személyes értékesítő munkatársunkkal!", CType(10, MsgBoxStyle), "XML betöltés")
                            ragszamok = Nothing
                            rootNode = Nothing
                            xDoc = Nothing
                            Exit Sub
                        Else
                            Exit Sub
                        End If
                    End Try

                    Dim ugyfelAdatok As XmlElement
                    ugyfelAdatok = rootNode.SelectSingleNode("ugyfel_adatok")

                    Dim newContract As irasvedett_adatok
                    Dim newContractCollection As New List(Of midabex.irasvedett_adatok)

                    ' The new record's date comes from the separator-formatted k, so its parsing
                    ' depends on the current culture.
                    newContract = New irasvedett_adatok
                    newContract.ervenyesseg_kezdete = DateAndTime.DateValue(k)
                    newContract.azonosito = ugyfelAdatok.SelectSingleNode("azonosito").InnerText
                    newContract.nev = ugyfelAdatok.SelectSingleNode("nev").InnerText
                    newContract.irsz = ugyfelAdatok.SelectSingleNode("iranyitoszam").InnerText
                    newContract.telepules = ugyfelAdatok.SelectSingleNode("telepules").InnerText
                    newContract.cim = ugyfelAdatok.SelectSingleNode("cim").InnerText

                    ' A kulfadoalany element with text "1" maps to "I"; any other text maps to
                    ' "N", and so does a missing element.
                    If ugyfelAdatok.SelectNodes("kulfadoalany").Count > 0 Then
                        newContract.kulfadoalany = IIf(ugyfelAdatok.SelectSingleNode("kulfadoalany").InnerText = "1", "I", "N")
                    Else
                        newContract.kulfadoalany = "N"   'Default érték
                    End If

                    Dim isKulfaa As Boolean = newContract.kulfadoalany = "I"

                    ' After saving, the new record's id is taken as the largest id in the table,
                    ' which assumes ids grow with insertion order. Accounts, agreements and ranges
                    ' are all linked through that id.
                    DbManager_IrasVedettAdatok.SaveIrasvedettAdat(newContract)

                    iratadoId = DbManager.DbContext.irasvedett_adatok.Select(Function(s) s.id).Max

                    dt = Nothing
                    Dim kdk As XmlNodeList
                    kdk = rootNode.SelectNodes("bankszamla_szamok/szamla")
                    Dim newSzamlaszamColl As New List(Of midabex.szamlaszamok)

                    Dim newSzamlaszam As szamlaszamok

                    For i = 0 To kdk.Count - 1
                        newSzamlaszam = New szamlaszamok
                        newSzamlaszam.irasvedett_adatok = DbManager.DbContext.irasvedett_adatok.First(Function(ir) ir.id = iratadoId)
                        newSzamlaszam.azonosito = Trim(kdk(i).SelectSingleNode("azonosito").InnerText)
                        newSzamlaszam.szamlaszam = Trim(kdk(i).SelectSingleNode("szam").InnerText)
                        newSzamlaszamColl.Add(newSzamlaszam)
                    Next
                    DbManager_Szamlaszamok.SaveSzamlaszamok(newSzamlaszamColl)

                    Dim kdm As XmlNodeList

                    kdm = rootNode.SelectNodes("megallapodasok/megallapodas")

                    Dim newMegallapodas As megallapodasok
                    Dim newMegallapodasColl As New List(Of megallapodasok)
                    Dim newFelado As feladok
                    Dim newFeladoColl As New List(Of feladok)
                    Dim dijtablazat As New XmlDocument

                    For i = 0 To kdm.Count - 1
                        ' Each price table gets an iso-8859-2 XML declaration. The loaded document
                        ' is then passed to ConvertDijToNetto, and the result is stored in
                        ' dijtablazat_netto_1, while dijtablazat keeps the text as it was in the
                        ' file.
                        dijtablazat.LoadXml("<?xml version=""1.0"" encoding=""iso-8859-2""?>" & kdm(i).SelectSingleNode("dijtablazat").OuterXml)
                        ConvertDijToNetto(dijtablazat)

                        newMegallapodas = New megallapodasok
                        newMegallapodas.azonosito = kdm(i).SelectSingleNode("azonosito").InnerText
                        newMegallapodas.felvevohely_nev = kdm(i).SelectSingleNode("felvevohelynev").InnerText
                        newMegallapodas.felvevohely_irsz = kdm(i).SelectSingleNode("felvevohelyirsz").InnerText
                        newMegallapodas.dijtablazat = "<?xml version=""1.0"" encoding=""iso-8859-2""?>" & kdm(i).SelectSingleNode("dijtablazat").OuterXml

                        newMegallapodas.dijtablazat_netto_1 = dijtablazat.InnerXml

                        newMegallapodas.irasvedett_adatok = DbManager.DbContext.irasvedett_adatok.First(Function(ir) ir.id = iratadoId)
                        newMegallapodas.orzesi_ido = CInt(kdm(i).SelectSingleNode("orzesiido").InnerText)
                        newMegallapodas.idogarancia = CInt(kdm(i).SelectSingleNode("idogarancia").InnerText)
                        ' Agreements without dijtipus default to mode "D"; otherwise the first
                        ' character of dijtipus is the mode.
                        If kdm(i).SelectNodes("dijtipus").Count = 0 Then
                            newMegallapodas.dsz_mod = "D"
                        Else
                            newMegallapodas.dsz_mod = Strings.Left(kdm(i).SelectSingleNode("dijtipus").InnerText, 1)
                        End If

                        DbManager_Megallapodasok.SaveMegallapodas(newMegallapodas)

                        ' As with the contract record, the agreement just saved is found by taking
                        ' the largest id, and its senders are linked to it.
                        megallapodasId = DbManager.DbContext.megallapodasok.Select(Function(m) m.id).Max
                        newMegallapodasColl = New List(Of midabex.megallapodasok)

                        Dim ks As XmlNodeList
                        ks = kdm(i).SelectNodes("feladok/felado")

                        ' An agreement with no sender entries gets one sender copied from the
                        ' customer's own name and address.
                        If ks.Count > 0 Then
                            Dim xf As XmlElement
                            For Each xf In ks
                                newFelado = New feladok
                                newFelado.megallapodasok = DbManager.DbContext.megallapodasok.First(Function(p) p.id = megallapodasId)
                                newFelado.nev = xf.SelectSingleNode("nev").InnerText
                                newFelado.telepules = xf.SelectSingleNode("telepules").InnerText
                                newFelado.cim = xf.SelectSingleNode("cim").InnerText
                                newFelado.irsz = xf.SelectSingleNode("iranyitoszam").InnerText
                                DbManager_Feladok.Savefelado(newFelado)
                            Next
                        Else
                            newFelado = New feladok
                            newFelado.megallapodasok = DbManager.DbContext.megallapodasok.First(Function(p) p.id = megallapodasId)

                            newFelado.nev = ugyfelAdatok.SelectSingleNode("nev").InnerText
                            newFelado.telepules = ugyfelAdatok.SelectSingleNode("telepules").InnerText
                            newFelado.cim = ugyfelAdatok.SelectSingleNode("cim").InnerText
                            newFelado.irsz = ugyfelAdatok.SelectSingleNode("iranyitoszam").InnerText
                            DbManager_Feladok.Savefelado(newFelado)
                        End If

                    Next
                    dijtablazat = Nothing
                    '=======================

                    Dim newRsz As ragszamok
                    Dim newRszColl As New List(Of ragszamok)

                    For i = 0 To ragszamok.Count - 1
                        newRsz = New ragszamok
                        ' The start and end numbers are seven characters taken from the fourth
                        ' character on. The first two characters are stored as the sender id; for
                        ' example, "AB1234567" gives sender "AB" and number 1234567.
                        newRsz.kezdo = CInt(Mid(Trim(ragszamok(i).SelectSingleNode("kezdo").InnerText), 3, 7))
                        newRsz.zaro = CInt(Mid(Trim(ragszamok(i).SelectSingleNode("zaro").InnerText), 3, 7))
                        newRsz.tipus = ragszamok(i).SelectSingleNode("tipus").InnerText
                        newRsz.felado_azonosito = Strings.Left(Trim(ragszamok(i).SelectSingleNode("kezdo").InnerText), 2)
                        newRsz.irasvedett_adatok = DbManager.DbContext.irasvedett_adatok.First(Function(ia) ia.id = iratadoId)
                        ' erv_veg is already in the separator layout, so DateValue parses it the
                        ' same way as k.
                        newRsz.erv_veg = DateAndTime.DateValue(erv_veg)
                        DbManager_Ragszamok.SaveRagszam(newRsz)
                    Next

                    ' The grid is reloaded before repricing, so the new record is already shown
                    ' while lists are moved to it.
                    ReloadGrid()

                    JegyzekekUjraArazasa(iratadoId)

                Else
                    '--------------------------
                    'irányítószám compare fájl
                    '--------------------------

                    Dim x As String
                    ' The postal code file is rejected unless its date is later than the stored
                    ' IrszamLastDate.
                    x = AppManager.GetConfigData("IrszamLastDate", False)
                    If Not x = "" Then
                        If DateAndTime.DateValue(x) >= DateAndTime.DateValue(k) Then
                            MsgBox("Az irányítószám adatbáziss frissebb a betöltendőnél!", MsgBoxStyle.Critical, "XML betöltés")
                            rootNode = Nothing
                            xDoc = Nothing
                            Exit Sub
                        End If
                    End If

                    ' The new date is stored before the table is replaced, and every existing
                    ' postal code row is deleted and saved before the new rows are added.
                    AppManager.SetConfigData("IrszamLastDate", k, True)
                    For Each regiIrsz As irszam In DbManager.GlobalContext.irszam
                        DbManager.GlobalContext.DeleteObject(regiIrsz)
                    Next
                    DbManager.GlobalContext.SaveChanges()
                    Dim n As XmlNodeList = rootNode.SelectNodes("adat")

                    Dim newIrsz As irszam

                    For i = 0 To n.Count - 1
                        newIrsz = New irszam
                        ' Ids are assigned explicitly from 1 upward in file order.
                        newIrsz.id = i + 1
                        newIrsz.telepules = Trim(n(i).SelectSingleNode("telepules").InnerText)
                        newIrsz.irsz = Trim(n(i).SelectSingleNode("irszam").InnerText)
                        newIrsz.szolg = CInt(Trim(n(i).SelectSingleNode("szolg").InnerText))
                        DbManager.GlobalContext.AddToirszam(newIrsz)
                    Next
                    DbManager.GlobalContext.SaveChanges()

                    MsgBox("Irányítószám adatbázis frissítése kész.", MsgBoxStyle.Information, "Írásvédett adatok")
                End If
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Fills the grid from all contract data records, newest start date first. Column 0 is the
    ''' record id, which the price table export reads back.
    ''' </summary>
    Private Sub ReloadGrid()

        gridSecData.Rows.Clear()

        Try

            For Each i As irasvedett_adatok In (From ia As irasvedett_adatok In DbManager.DbContext.irasvedett_adatok Order By ia.ervenyesseg_kezdete Descending Select ia)
                i.ragszamok.Load()
                ' First throws when a record has no "CE" or no "CU" range. The catch below shows
                ' the message, and the records not yet added stay missing from the grid.
                Dim ragszamCE As ragszamok = (From i1 As ragszamok In i.ragszamok Where i1.tipus = "CE").First
                ' Range text is the sender id followed by the start and end numbers, each passed
                ' to FillCharL with width 7 and fill "0". For example, sender AB with start 123
                ' gives "AB 0000123 - " followed by the end number.
                Dim CE As String = String.Format("{0} {1} - {2}", ragszamCE.felado_azonosito, AppManager.FillCharL(ragszamCE.kezdo.ToString, 7, "0"), AppManager.FillCharL(ragszamCE.zaro.ToString, 7, "0"))
                Dim ragszamCU As ragszamok = (From i1 As ragszamok In i.ragszamok Where i1.tipus = "CU").First
                Dim CU As String = String.Format("{0} {1} - {2}", ragszamCU.felado_azonosito, AppManager.FillCharL(ragszamCU.kezdo.ToString, 7, "0"), AppManager.FillCharL(ragszamCU.zaro.ToString, 7, "0"))
                ' The expiry shown is the earlier of the CE and CU expiry dates.
                Dim ragszErv As Date? = (From rr As ragszamok In i.ragszamok Where (rr.tipus = "CE") Or (rr.tipus = "CU") Select rr.erv_veg).Min
                Dim kulfoldiAdoAlany As String = IIf(i.kulfadoalany = "I", "Igen", "Nem")
                gridSecData.Rows.Add(i.id, i.ervenyesseg_kezdete, i.nev, i.irsz, i.telepules, i.cim, i.azonosito, CE, CU, ragszErv, kulfoldiAdoAlany)
            Next

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        gridSecData_SelChange(gridSecData, New EventArgs)

        ' Shows the date stored by the last postal code load.
        lbIrszamLastUpdate.Text = AppManager.GetConfigData("IrszamLastDate", True)

        gridSecData_SelChange(gridSecData, New EventArgs)
    End Sub

    Private Sub frmSecuredData_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ReloadGrid()
    End Sub

    Private Sub gridSecData_SelChange(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles gridSecData.SelectionChanged
    End Sub

End Class

' Rogzit saves the kuldemenyek record being edited on this form, in one of three modes chosen by
' IsNew and IsMultiSelect. In new mode it checks that the range is free, finds or creates a
' partnerek row, builds a new record from the edit boxes and ResultXml, and assigns the next
' ragszam. It then links the record to the IDv lead and runs the follow-up for flagTipus. In
' single-edit mode it reloads the record by IDk and compares old and new data to decide whether
' the cimirat must be reprinted and a new ragszam taken, then reconciles the partner. In
' multi-select mode frmModKuldemenyek returns a list of node names that are copied from ResultXml
' into each selected record's stored XML before ReCalcDij runs. Form state shared across these
' paths includes ResultXml, IDk, IDv, flagTipus, xmlDijtablazat and LastKuldmeny.
Imports System.Xml

Partial Class frmNewKuldemeny
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when the save went ahead, and False when the user declined, the dialog was not
    ''' confirmed or no free range was found. ResultXml must contain K_UV_OSSZEG, K_EFC_TIPUS,
    ''' K_EFC_ADAT, suly, alapdij, dij and K_ENY_OSSZEG, because SelectSingleNode returns Nothing
    ''' for a missing node and reading InnerText on it throws.
    ''' </summary>
    Private Function Rogzit() As Boolean
        ' back starts True, is set to False only by the failing checks, and is the function's
        ' result.
        Dim back As Boolean = True
        Dim akt_partner As partnerek
        Dim akt_kuldemeny As kuldemenyek
        ' After each RagszamGetNext call, the value held here is used to look up the matching
        ' ragszamok row.
        Dim RagszamID As Integer

        Dim partnerek_list As New List(Of partnerek)

        If IsNew Then
            ' The range is chosen by exact text: "0" selects "CE" and any other text selects "CU".
            ' For example, "00" or "5000" both go to "CU". RagszamGetNext uses the same split
            ' further down, so the range checked here is the range drawn from.
            If ResultXml.DocumentElement.SelectSingleNode("K_UV_OSSZEG").InnerText = "0" Then
                If AppManager.RagszamFree("CE") = 0 Then back = False
            Else
                If AppManager.RagszamFree("CU") = 0 Then back = False
            End If

            ' Exits before any partner or kuldemenyek row is written, so a missing range leaves
            ' the database untouched.
            If Not back Then
                MsgBox("Nincs szabad ragszámtartomány!", MsgBoxStyle.Critical, "Küldemény rögzítés / módosítás")
                Rogzit = back : Exit Function
            End If

            ' The match uses only name, postcode and address. Settlement, email and phone are not
            ' part of it, so a partner who differs only in those is treated as the same partner.
            partnerek_list = DbManager_Partnerek.ListPartnerekByNevAndCim(editNev.Text, editIrsz.Text, editCim.Text)

            If partnerek_list.Count <= 0 Then
                akt_partner = New partnerek
                akt_partner.nev = editNev.Text
                akt_partner.irsz = editIrsz.Text
                akt_partner.telepules = editTelepules.Text
                akt_partner.cim = editCim.Text
                akt_partner.email = editEmail.Text
                akt_partner.telefon = editTelefon.Text
                akt_partner.partnerkod = String.Empty
                ' A typed partner code is stored only when it is non-empty and no other partner
                ' already holds it; otherwise the new partner keeps an empty code.
                If Not String.IsNullOrEmpty(editPartnerkod.Text) And DbManager_Partnerek.GetPartnerByPartnerKod(editPartnerkod.Text) Is Nothing Then akt_partner.partnerkod = editPartnerkod.Text
                DbManager_Partnerek.SavePartner(akt_partner)
            Else
                ' The first match is reused. Its code is filled in only when its stored code is
                ' empty and the typed code is either unused or already belongs to this same
                ' partner, so two partners never receive the same code here.
                akt_partner = partnerek_list(0)
                If Not String.IsNullOrEmpty(Trim(editPartnerkod.Text)) And String.IsNullOrEmpty(akt_partner.partnerkod) Then
                    Dim akt_partneretmp As New partnerek
                    akt_partneretmp = DbManager_Partnerek.GetPartnerByPartnerKod(Trim(editPartnerkod.Text))
                    If akt_partneretmp Is Nothing Then
                        akt_partner.partnerkod = Trim(editPartnerkod.Text)
                    Else
                        If Not akt_partneretmp Is Nothing And akt_partneretmp.id = akt_partner.id Then akt_partner.partnerkod = Trim(editPartnerkod.Text)
                    End If


                End If

            End If

            ' With K_EFC_TIPUS "E" or "T", K_EFC_ADAT fills the partner's email or phone only when
            ' that field is empty. The value is also written to the edit box, so the cimzett_email
            ' or cimzett_telefon set below picks it up.
            Select Case ResultXml.DocumentElement.SelectSingleNode("K_EFC_TIPUS").InnerText
                Case "E"
                    If String.IsNullOrEmpty(akt_partner.email) Then
                        akt_partner.email = ResultXml.DocumentElement.SelectSingleNode("K_EFC_ADAT").InnerText
                        editEmail.Text = ResultXml.DocumentElement.SelectSingleNode("K_EFC_ADAT").InnerText
                    End If

                Case "T"
                    If String.IsNullOrEmpty(akt_partner.telefon) Then
                        akt_partner.telefon = ResultXml.DocumentElement.SelectSingleNode("K_EFC_ADAT").InnerText
                        editTelefon.Text = ResultXml.DocumentElement.SelectSingleNode("K_EFC_ADAT").InnerText
                    End If
            End Select
            ' Writes the partner changes made above, including changes to an existing matched
            ' partner that SavePartner was not called for.
            DbManager.DbContext.SaveChanges()
            akt_kuldemeny = New kuldemenyek
            With akt_kuldemeny

                DbManager_Kuldmenyek.SaveKuldmeny(akt_kuldemeny)
                ' First throws if no feladojegyzekek row has id IDfj, so IDfj must point to an
                ' existing row before saving.
                .feladojegyzekek = (From f As feladojegyzekek In DbManager.DbContext.feladojegyzekek Where f.id = IDfj).First
                ' When dsz_mod is "C" the record takes flagTipus as its tipus; in every other mode
                ' it is forced to "D".
                .tipus = IIf(MegalapodasRow.dsz_mod = "C", flagTipus, "D")

                ' A new record always starts as not printed ("N"). id_vezer is 0 only until the
                ' lead id is known further down.
                .cimirat_nyomtatva = "N"
                .id_vezer = 0
                .cimzett_nev = editNev.Text
                .cimzett_irsz = editIrsz.Text
                .cimzett_telepules_1 = editTelepules.Text
                .cimzett_cim = editCim.Text
                .cimzett_telefon = editTelefon.Text
                .cimzett_email = editEmail.Text
                .ugyfeladat1 = editUgyfeladat1.Text
                .ugyfeladat2 = editUgyfeladat2.Text
                .megjegyzes = editMegjegyzes.Text
                ' The whole ResultXml is stored as text; the edit paths reload it with LoadXml to
                ' compare it or patch it.
                .szolgaltatasok = ResultXml.InnerXml
                ' Convert.ToInt32 throws a FormatException on non-integer text such as "1.5", so
                ' the weight and fee nodes must hold whole numbers.
                .suly = Convert.ToInt32(ResultXml.DocumentElement.SelectSingleNode("suly").InnerText)
                .sulydij = Convert.ToInt32(ResultXml.DocumentElement.SelectSingleNode("alapdij").InnerText)
                .dij_osszesen = Convert.ToInt32(ResultXml.DocumentElement.SelectSingleNode("dij").InnerText)

                .eny_osszeg = Convert.ToInt32(ResultXml.DocumentElement.SelectSingleNode("K_ENY_OSSZEG").InnerText)
                .uv_osszeg = Convert.ToInt32(ResultXml.DocumentElement.SelectSingleNode("K_UV_OSSZEG").InnerText)
                If Not ResultXml.DocumentElement.SelectSingleNode("K_UV_OSSZEG").InnerText.Equals("0") Then
                    .ragszam = AppManager.RagszamGetNext("CU", RagszamID, True)
                Else
                    .ragszam = AppManager.RagszamGetNext("CE", RagszamID, True)
                End If
                .ragszamok = (From rg As ragszamok In DbManager.DbContext.ragszamok Where rg.id = RagszamID).First
                .partnerkod = akt_partner.partnerkod
                ' This save has to come before id_vezer is set, because the first record in "C"
                ' mode uses its own newly assigned id as the lead.
                DbManager_Kuldmenyek.SaveKuldmeny(akt_kuldemeny)
                ' In "C" mode the first record saved while IDv is 0 becomes the lead, and later
                ' ones reuse it. For example, if the first save gets id 120, then IDv becomes 120
                ' and that record and the following ones get id_vezer 120. In other modes id_vezer
                ' is 0.
                If MegalapodasRow.dsz_mod = "C" Then
                    If IDv = 0 Then
                        IDv = akt_kuldemeny.id
                    End If
                Else
                    IDv = 0
                End If
                .id_vezer = IDv
                DbManager_Kuldmenyek.SaveKuldmeny(akt_kuldemeny)
            End With


            LastKuldmeny = akt_kuldemeny

            ' Keeps the weight text typed on the form under KR_LAST_WEIGHT.
            AppManager.SetConfigData("KR_LAST_WEIGHT", editSuly.Text, False)

            ' "V" and "K" pass the lead id IDv to the AppManager checks, and "K" also passes the
            ' fee table. "D" instead looks for another record sent to the same address.
            Select Case flagTipus
                Case "V"
                    AppManager.CheckKiserocsomagok(IDv, True)
                Case "K"
                    AppManager.CheckVezercsomag(IDv, xmlDijtablazat, True)
                Case "D"
                    ' Only when KuldemenyCount is 1, the first other record on the same
                    ' feladojegyzekek with identical name, settlement, address and postcode is
                    ' marked with tobbkuld "1". Its fee is then recalculated against
                    ' xmlDijtablazat.
                    If KuldemenyCount = 1 Then
                        Dim akt_kildemeny_tmp As kuldemenyek = (From k As kuldemenyek In DbManager_Kuldmenyek.ListKuldemenyekByCimzettAdatok(akt_kuldemeny.feladojegyzekek.id, akt_kuldemeny.cimzett_nev, akt_kuldemeny.cimzett_telepules_1, akt_kuldemeny.cimzett_cim, akt_kuldemeny.cimzett_irsz) Where k.id <> akt_kuldemeny.id).FirstOrDefault
                        If akt_kildemeny_tmp IsNot Nothing Then
                            Dim akt_xml_dij As New XmlDocument
                            akt_xml_dij.LoadXml(akt_kildemeny_tmp.szolgaltatasok)
                            With akt_xml_dij.DocumentElement
                                ' The stored XML of that other record must already contain a
                                ' tobbkuld node, or this line throws.
                                .SelectSingleNode("tobbkuld").InnerText = "1"
                                AppManager.ReCalcDij(akt_xml_dij, xmlDijtablazat, "D")

                                ' The recalculated XML, alapdij and dij are copied back so the
                                ' stored text and the fee columns agree.
                                akt_kildemeny_tmp.szolgaltatasok = akt_xml_dij.InnerXml
                                akt_kildemeny_tmp.sulydij = Convert.ToInt32(.SelectSingleNode("alapdij").InnerText)
                                akt_kildemeny_tmp.dij_osszesen = Convert.ToInt32(.SelectSingleNode("dij").InnerText)
                                DbManager_Kuldmenyek.SaveKuldmeny(akt_kildemeny_tmp)
                                ' If the other record's cimirat was already printed ("I"), the
                                ' user is offered a reprint. Answering No resets the flag to "N",
                                ' so the record shows as unprinted.
                                If akt_kildemeny_tmp.cimirat_nyomtatva = "I" Then
                                    If MsgBox("A változtatások miatt a korábbi azonos címre szoló csomag címiratát újra kell nyomtatni!" & vbLf & "Kinyomtatja most a címiratot?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MIDABEX - Küldemény módosítás") = vbYes Then
                                        frmCimiratnyomtatas.MyShow(CStr(akt_kildemeny_tmp.id), Me)
                                        MsgBox("FIGYELEM! A módosított küldeményekhez korábban kinyomtatott címiratok felhasználása TILOS!", MsgBoxStyle.Exclamation, "Küldemények módosítása")
                                    Else
                                        akt_kildemeny_tmp.cimirat_nyomtatva = "N"
                                        DbManager_Kuldmenyek.SaveKuldmeny(akt_kildemeny_tmp)
                                    End If
                                End If

                            End With
                        End If
                    End If
            End Select
        Else

            ' Single edit of the record identified by IDk; declining the confirmation leaves
            ' everything untouched and returns False.
            If Not IsMultiSelect Then
                Dim msg As String = "Biztosan módosítja a tételt?"
                Dim style = MsgBoxStyle.YesNo + MsgBoxStyle.Question
                Dim csere As Boolean = False
                If MsgBox(msg, style, "Küldemények módosítása") = MsgBoxResult.Yes Then
                    Dim printed_ch As Boolean = False
                    Dim id_partner_kod As String = ""
                    Dim uj_partner As Boolean = False
                    Dim old_cimirat As String

                    Dim old_adat_nev As String
                    Dim old_adat_irszam As String
                    Dim old_adat_telepules As String
                    Dim old_adat_cim As String
                    Dim old_adat_email As String
                    Dim old_adat_telefon As String


                    akt_kuldemeny = DbManager_Kuldmenyek.GetKuldemenyById(CInt(IDk))

                    ' csere is set when uv_osszeg switches between zero and non-zero in either
                    ' direction, because that moves the record to the other range. For example,
                    ' stored 0 with new "5000" checks "CU", while stored 3000 with new "2000"
                    ' triggers nothing. And binds tighter than Or, so the two directions are
                    ' tested as separate pairs.
                    If akt_kuldemeny.uv_osszeg = 0 And ResultXml.DocumentElement.SelectSingleNode("K_UV_OSSZEG").InnerText <> "0" Or akt_kuldemeny.uv_osszeg <> 0 And ResultXml.DocumentElement.SelectSingleNode("K_UV_OSSZEG").InnerText = "0" Then
                        csere = True
                        If ResultXml.DocumentElement.SelectSingleNode("K_UV_OSSZEG").InnerText = "0" Then
                            If AppManager.RagszamFree("CE") = 0 Then back = False
                        Else
                            If AppManager.RagszamFree("CU") = 0 Then back = False
                        End If
                    End If

                    If Not back Then
                        MsgBox("Nincs szabad ragszámtartomány!", MsgBoxStyle.Critical, "Küldemény rögzítés / módosítás")
                        Rogzit = back : Exit Function
                    Else

                        ' The old recipient data is kept so the partner lookup below can still
                        ' find the partner by the values stored before this edit.
                        old_adat_nev = akt_kuldemeny.cimzett_nev
                        old_adat_irszam = akt_kuldemeny.cimzett_irsz
                        old_adat_telepules = akt_kuldemeny.cimzett_telepules_1
                        old_adat_cim = akt_kuldemeny.cimzett_cim
                        old_adat_email = akt_kuldemeny.cimzett_email
                        old_adat_telefon = akt_kuldemeny.cimzett_telefon

                        Dim szoges_xml As New XmlDocument
                        szoges_xml.LoadXml(akt_kuldemeny.szolgaltatasok)

                        ' A reprint is needed only if the cimirat was printed. It is needed when
                        ' name, postcode, settlement or address differ, or when
                        ' CheckCimiratChanged reports a change between the stored and new XML.
                        ' Email, phone and the two ugyfeladat fields count only when their
                        ' CNYOMTATAS_ config value is "YES"; each And pairs one config check with
                        ' its own field.
                        If akt_kuldemeny.cimirat_nyomtatva = "I" Then
                            printed_ch = CBool((akt_kuldemeny.cimzett_nev <> editNev.Text) Or
                                               (akt_kuldemeny.cimzett_irsz <> editIrsz.Text) Or
                                               (akt_kuldemeny.cimzett_telepules_1 <> editTelepules.Text) Or
                                               (akt_kuldemeny.cimzett_cim <> editCim.Text) Or
                                               (AppManager.GetConfigData("CNYOMTATAS_EMAIL", False) = "YES") And (akt_kuldemeny.cimzett_email <> editEmail.Text) Or
                                               (AppManager.GetConfigData("CNYOMTATAS_TEL", False) = "YES") And (akt_kuldemeny.cimzett_telefon <> editTelefon.Text) Or
                                               (AppManager.GetConfigData("CNYOMTATAS_KUA1", False) = "YES") And (akt_kuldemeny.ugyfeladat1 <> Trim(editUgyfeladat1.Text)) Or
                                               (AppManager.GetConfigData("CNYOMTATAS_KUA2", False) = "YES") And (akt_kuldemeny.ugyfeladat2 <> Trim(editUgyfeladat2.Text)) Or
                                               AppManager.CheckCimiratChanged(szoges_xml.DocumentElement, ResultXml.DocumentElement))
                        Else
                            printed_ch = False
                        End If


                        akt_kuldemeny.cimzett_nev = editNev.Text
                        akt_kuldemeny.cimzett_irsz = editIrsz.Text
                        akt_kuldemeny.cimzett_telepules_1 = editTelepules.Text
                        akt_kuldemeny.cimzett_cim = editCim.Text
                        akt_kuldemeny.cimzett_email = editEmail.Text
                        akt_kuldemeny.cimzett_telefon = editTelefon.Text
                        ' CR and LF are each replaced by a space and the result is trimmed, so
                        ' multi-line text is stored on one line. For example, "a\r\nb" becomes "a
                        ' b".
                        akt_kuldemeny.ugyfeladat1 = Trim(AppManager.ReplaceByRegEx("\r|\n", editUgyfeladat1.Text, " "))
                        akt_kuldemeny.ugyfeladat2 = Trim(AppManager.ReplaceByRegEx("\r|\n", editUgyfeladat2.Text, " "))
                        akt_kuldemeny.megjegyzes = Trim(AppManager.ReplaceByRegEx("\r|\n", editMegjegyzes.Text, " "))
                        akt_kuldemeny.szolgaltatasok = ResultXml.InnerXml
                        akt_kuldemeny.suly = CInt(ResultXml.DocumentElement.SelectSingleNode("suly").InnerText)
                        akt_kuldemeny.sulydij = CInt(ResultXml.DocumentElement.SelectSingleNode("alapdij").InnerText)
                        akt_kuldemeny.dij_osszesen = CInt(ResultXml.DocumentElement.SelectSingleNode("dij").InnerText)
                        ' Both amounts are assigned from node text, which relies on Visual Basic's
                        ' implicit string-to-number conversion.
                        akt_kuldemeny.eny_osszeg = ResultXml.DocumentElement.SelectSingleNode("K_ENY_OSSZEG").InnerText
                        ' This comparison runs before uv_osszeg is overwritten on the next line,
                        ' so it sees the old amount against the new one.
                        If akt_kuldemeny.uv_osszeg <> CInt(ResultXml.DocumentElement.SelectSingleNode("K_UV_OSSZEG").InnerText) Then
                            old_cimirat = "N"
                        End If
                        akt_kuldemeny.uv_osszeg = ResultXml.DocumentElement.SelectSingleNode("K_UV_OSSZEG").InnerText

                        ' old_cimirat is "N" only when the amount changed; otherwise it is still
                        ' Nothing and this test is False. A changed amount on a printed record
                        ' therefore also forces a reprint.
                        If old_cimirat = "N" And akt_kuldemeny.cimirat_nyomtatva = "I" Then printed_ch = True

                        ' When a reprint is needed or the range switched, the ragszam and its
                        ' ragszamok row are replaced and the printed flag is cleared. The record
                        ' then counts as unprinted until the cimirat is printed again.
                        If printed_ch Or csere Then
                            akt_kuldemeny.ragszam = If(akt_kuldemeny.uv_osszeg = 0 And ResultXml.DocumentElement.SelectSingleNode("K_UV_OSSZEG").InnerText.Equals("0") Or akt_kuldemeny.uv_osszeg <> 0 And ResultXml.DocumentElement.SelectSingleNode("K_UV_OSSZEG").InnerText = "0", AppManager.RagszamGetNext("CE", RagszamID, True), AppManager.RagszamGetNext("CU", RagszamID, True))
                            akt_kuldemeny.ragszamok = (From rg As ragszamok In DbManager.DbContext.ragszamok Where rg.id = RagszamID).First
                            akt_kuldemeny.cimirat_nyomtatva = "N"
                        End If

                        DbManager_Kuldmenyek.SaveKuldmeny(akt_kuldemeny)


                        LastKuldmeny = akt_kuldemeny

                        ' The reprint is only offered; answering No leaves the record with the
                        ' flag already cleared above.
                        If printed_ch Then
                            If MsgBox("A változtatások miatt a csomag címiratát újra kell nyomtatni!" & vbLf & "Kinyomtatja most a címiratot?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "MIDABEX - Küldemény módosítás") = vbYes Then
                                frmCimiratnyomtatas.MyShow(IDk, Me)
                                MsgBox("FIGYELEM! A módosított küldeményekhez korábban kinyomtatott címiratok felhasználása TILOS!", MsgBoxStyle.Exclamation, "Küldemények módosítása")
                            End If
                        End If

                        ' Only "V" and "K" are rechecked after an edit; the same-address handling
                        ' for "D" runs only when a record is created.
                        Select Case flagTipus
                            Case "V"
                                AppManager.CheckKiserocsomagok(IDv, True)
                            Case "K"
                                AppManager.CheckVezercsomag(IDv, xmlDijtablazat, True)
                        End Select

                    End If
                    ' This match also requires phone and email, with arguments in the order name,
                    ' address, postcode, phone, email. An exact match keeps that partner and only
                    ' its code may change. With no match, the search is repeated with the data
                    ' from before the edit.
                    partnerek_list = DbManager_Partnerek.ListPartnerekByNevAndCimAndEmailAndPhone(editNev.Text, editCim.Text, editIrsz.Text, editTelefon.Text, editEmail.Text)
                    If partnerek_list.Count = 0 Then
                        partnerek_list = DbManager_Partnerek.ListPartnerekByNevAndCimAndEmailAndPhone(old_adat_nev, old_adat_cim, old_adat_irszam, old_adat_telefon, old_adat_email)
                        ' Neither the new nor the old data matches a partner, so a new one is
                        ' created, with the same partner-code rule as in new mode.
                        If partnerek_list.Count = 0 Then
                            akt_partner = New partnerek
                            akt_partner.partnerkod = String.Empty
                            If (Not String.IsNullOrEmpty(editPartnerkod.Text)) And DbManager_Partnerek.GetPartnerByPartnerKod(editPartnerkod.Text) Is Nothing Then akt_partner.partnerkod = editPartnerkod.Text
                            uj_partner = True
                        ElseIf MsgBox("Címzett adatai megváltoztak!" & vbCrLf & _
                                       "Kívánja módosítani a partnertörzsben is?" & vbCrLf & _
                                       "Ha nem, akkor új partnerként kerül rögzítésre.", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Küldemény rögzítés") = vbNo Then
                            akt_partner = New partnerek
                            uj_partner = True
                            akt_partner.partnerkod = String.Empty
                            If Not String.IsNullOrEmpty(editPartnerkod.Text) And DbManager_Partnerek.GetPartnerByPartnerKod(editPartnerkod.Text) Is Nothing Then akt_partner.partnerkod = editPartnerkod.Text
                        Else
                            ' Yes updates the first old match with the new data below. SaveChanges
                            ' persists it, since SavePartner is called only for new partners.
                            akt_partner = partnerek_list(0)
                            If Not String.IsNullOrEmpty(Trim(editPartnerkod.Text)) Then
                                Dim akt_partnerkod As New partnerek
                                akt_partnerkod = DbManager_Partnerek.GetPartnerByPartnerKod(Trim(editPartnerkod.Text))
                                If akt_partnerkod Is Nothing Then
                                    akt_partner.partnerkod = Trim(editPartnerkod.Text)
                                Else
                                    If Not akt_partnerkod Is Nothing And akt_partnerkod.id = akt_partner.id Then akt_partner.partnerkod = Trim(editPartnerkod.Text)
                                End If

                            End If
                        End If
                        akt_partner.nev = editNev.Text
                        akt_partner.irsz = editIrsz.Text
                        akt_partner.telepules = editTelepules.Text
                        akt_partner.cim = editCim.Text
                        akt_partner.email = editEmail.Text
                        akt_partner.telefon = editTelefon.Text
                        If uj_partner Then DbManager_Partnerek.SavePartner(akt_partner)
                    Else
                        akt_partner = partnerek_list(0)
                        ' The code is replaced only when the typed code is non-empty, differs from
                        ' the stored one, and is unused or already belongs to this partner.
                        If Not String.IsNullOrEmpty(Trim(editPartnerkod.Text)) And (Not Trim(editPartnerkod.Text).Equals(Trim(akt_partner.partnerkod))) Then
                            Dim akt_partnertmp As New partnerek
                            akt_partnertmp = DbManager_Partnerek.GetPartnerByPartnerKod(Trim(editPartnerkod.Text))
                            If akt_partnertmp Is Nothing Then
                                akt_partner.partnerkod = Trim(editPartnerkod.Text)
                            Else
                                If Not akt_partnertmp Is Nothing And akt_partnertmp.id = akt_partner.id Then akt_partner.partnerkod = Trim(editPartnerkod.Text)
                            End If
                        End If
                    End If

                    ' Same email or phone fallback as in new mode, but the edit boxes are not
                    ' updated here, and the record's own cimzett fields were already saved.
                    Select Case ResultXml.DocumentElement.SelectSingleNode("K_EFC_TIPUS").InnerText
                        Case "E"
                            If String.IsNullOrEmpty(akt_partner.email) Then
                                akt_partner.email = ResultXml.DocumentElement.SelectSingleNode("K_EFC_ADAT").InnerText
                            End If

                        Case "T"
                            If String.IsNullOrEmpty(akt_partner.telefon) Then
                                akt_partner.telefon = ResultXml.DocumentElement.SelectSingleNode("K_EFC_ADAT").InnerText
                            End If
                    End Select
                    ' The partner code is read before SaveChanges, then written to a freshly
                    ' reloaded copy of the record identified by IDk.
                    id_partner_kod = akt_partner.partnerkod
                    DbManager.DbContext.SaveChanges()

                    If back Then
                        akt_kuldemeny = DbManager_Kuldmenyek.GetKuldemenyById(CInt(IDk))


                        akt_kuldemeny.partnerkod = id_partner_kod
                        DbManager_Kuldmenyek.SaveKuldmeny(akt_kuldemeny)
                    End If

                Else
                    back = False
                End If
            Else

                ' One XmlDocument is reused for every selected record; each LoadXml replaces its
                ' previous content.
                Dim szoge_xml2 As New XmlDocument
                Dim id As String = ""
                Dim akt_ret As New frmModKuldemenyek
                ' After the dialog, id is read back as a comma-separated list of the node names to
                ' copy into each selected record.
                If akt_ret.MyShow(id, Me) = DialogResult.OK Then
                    Dim tobbkldu As Integer
                    Dim printed_changed As Boolean
                    Dim ret_string_list As New List(Of String)
                    ret_string_list = (From s As String In Split(id, ",", -1, CompareMethod.Text) Select s).ToList
                    printed_changed = False
                    Dim ids_split As New List(Of String)
                    ' IDk holds the selected record ids separated by commas; CInt throws if any
                    ' part is not a number.
                    ids_split = (From s As String In Split(IDk, ",") Select s).ToList
                    For Each akt_id As String In ids_split
                        tobbkldu = 0
                        akt_kuldemeny = DbManager_Kuldmenyek.GetKuldemenyById(CInt(akt_id))
                        szoge_xml2.LoadXml(akt_kuldemeny.szolgaltatasok)
                        Dim data_root As XmlElement = szoge_xml2.DocumentElement
                        Dim old_adat_nev As String
                        Dim old_adat_irszam As String
                        Dim old_adat_telepules As String
                        Dim old_adat_cim As String
                        old_adat_nev = akt_kuldemeny.cimzett_nev
                        old_adat_irszam = akt_kuldemeny.cimzett_irsz
                        old_adat_telepules = akt_kuldemeny.cimzett_telepules_1
                        old_adat_cim = akt_kuldemeny.cimzett_cim
                        Dim akt_irszamok As New List(Of irszam)
                        ' The first row's szolg for the old postcode and settlement acts as a bit
                        ' mask: bit 1 allows K_DU and bit 2 allows K_MSZ. For example, szolg 3
                        ' allows both and 2 allows only K_MSZ. With no row, tobbkldu stays 0 and
                        ' both values are zeroed.
                        akt_irszamok = DbManager.GetSzolgByTelepulesAndIrSzam(old_adat_irszam, old_adat_telepules)
                        If akt_irszamok.Count > 0 Then
                            tobbkldu = akt_irszamok(0).szolg.ToString
                        End If
                        For Each s In ret_string_list
                            Select Case s
                                Case "K_UV"
                                    ' K_UV is copied only when the amount switches between zero
                                    ' and non-zero. A change from 3000 to 2000 is not written to
                                    ' this record. A missing range sets back to False, and because
                                    ' back is never reset, that record and every later one in the
                                    ' loop are not saved.
                                    If CStr(akt_kuldemeny.uv_osszeg) <> ResultXml.DocumentElement.SelectSingleNode("K_UV_OSSZEG").InnerText Then
                                        If akt_kuldemeny.uv_osszeg = 0 And ResultXml.DocumentElement.SelectSingleNode("K_UV_OSSZEG").InnerText <> "0" Or akt_kuldemeny.uv_osszeg <> 0 And ResultXml.DocumentElement.SelectSingleNode("K_UV_OSSZEG").InnerText = "0" Then
                                            data_root.SelectSingleNode("K_UV_OSSZEG").InnerText = ResultXml.DocumentElement.SelectSingleNode("K_UV_OSSZEG").InnerText
                                            If ResultXml.DocumentElement.SelectSingleNode("K_UV_OSSZEG").InnerText = "0" Then
                                                If AppManager.RagszamFree("CE") = 0 Then back = False
                                            Else
                                                If AppManager.RagszamFree("CU") = 0 Then back = False
                                            End If
                                        End If
                                    End If
                                Case "K_DU"
                                    ' A non-zero value is kept only where the postcode allows it;
                                    ' otherwise the node is set to 0.
                                    If CInt(ResultXml.DocumentElement.SelectSingleNode(s).InnerText) <> 0 And (tobbkldu And 1) = 1 Then
                                        data_root.SelectSingleNode(s).InnerText = ResultXml.DocumentElement.SelectSingleNode(s).InnerText
                                    Else
                                        data_root.SelectSingleNode(s).InnerText = 0
                                    End If
                                Case "K_MSZ"
                                    If CInt(ResultXml.DocumentElement.SelectSingleNode(s).InnerText) <> 0 And (tobbkldu And 2) = 2 Then
                                        data_root.SelectSingleNode(s).InnerText = ResultXml.DocumentElement.SelectSingleNode(s).InnerText
                                    Else
                                        data_root.SelectSingleNode(s).InnerText = 0
                                    End If
                                ' Empty entries, such as those left by a trailing comma, are
                                ' skipped.
                                Case ""
                                Case Else
                                    ' Any other name is copied as is; the node must exist in both
                                    ' documents or this line throws.
                                    data_root.SelectSingleNode(s).InnerText = ResultXml.DocumentElement.SelectSingleNode(s).InnerText
                            End Select
                        Next

                        If back Then
                            If Not data_root.SelectSingleNode("tobbkuld") Is Nothing Then
                                ' tobbkuld is refreshed from CheckTobbKuld only when the stored
                                ' XML has that node.
                                data_root.SelectSingleNode("tobbkuld").InnerText = If(Not CheckTobbKuld(), "0", "1")
                            End If
                            ' The record is written only when ReCalcDij returns True; otherwise it
                            ' keeps its previous values.
                            If AppManager.ReCalcDij(szoge_xml2, xmlDijtablazat, "D") Then
                                Dim old_cimirat As String = akt_kuldemeny.cimirat_nyomtatva
                                akt_kuldemeny.szolgaltatasok = szoge_xml2.InnerXml
                                akt_kuldemeny.suly = CInt(data_root.SelectSingleNode("suly").InnerText)
                                akt_kuldemeny.sulydij = CInt(data_root.SelectSingleNode("alapdij").InnerText)
                                akt_kuldemeny.dij_osszesen = CInt(data_root.SelectSingleNode("dij").InnerText)
                                akt_kuldemeny.eny_osszeg = data_root.SelectSingleNode("K_ENY_OSSZEG").InnerText
                                ' This compares the stored amount with the patched XML before
                                ' uv_osszeg is updated, so a zero/non-zero switch draws a new
                                ' ragszam from the matching range.
                                If akt_kuldemeny.uv_osszeg = 0 And data_root.SelectSingleNode("K_UV_OSSZEG").InnerText <> "0" Or akt_kuldemeny.uv_osszeg <> 0 And data_root.SelectSingleNode("K_UV_OSSZEG").InnerText = "0" Then

                                    If data_root.SelectSingleNode("K_UV_OSSZEG").InnerText = "0" Then
                                        akt_kuldemeny.ragszam = AppManager.RagszamGetNext("CE", RagszamID, True)
                                    Else
                                        akt_kuldemeny.ragszam = AppManager.RagszamGetNext("CU", RagszamID, True)
                                    End If
                                    akt_kuldemeny.ragszamok = (From rg As ragszamok In DbManager.DbContext.ragszamok Where rg.id = RagszamID).First

                                End If
                                ' An amount change clears the printed flag. If the record had been
                                ' printed, one summary warning is raised after the loop.
                                If akt_kuldemeny.uv_osszeg <> CInt(data_root.SelectSingleNode("K_UV_OSSZEG").InnerText) Then
                                    old_cimirat = "N"
                                End If
                                akt_kuldemeny.uv_osszeg = data_root.SelectSingleNode("K_UV_OSSZEG").InnerText
                                If old_cimirat = "N" And akt_kuldemeny.cimirat_nyomtatva = "I" Then printed_changed = True
                                ' With an unchanged amount, old_cimirat still holds the previous
                                ' flag, so the printed state is kept.
                                akt_kuldemeny.cimirat_nyomtatva = old_cimirat

                                DbManager_Kuldmenyek.SaveKuldmeny(akt_kuldemeny)
                            End If
                        End If
                    Next
                    ' A single pair of warnings covers all changed records, and no reprint is
                    ' offered on this path.
                    If printed_changed Then
                        MsgBox("FIGYELEM! A egy vagy több módosított küldeményhez új címiratot kell nyomtatnia!", MsgBoxStyle.Exclamation, "MIDABEX - Küldemény módosítás")
                        MsgBox("FIGYELEM! A módosított küldeményekhez korábban kinyomtatott címiratok felhasználása TILOS!", MsgBoxStyle.Exclamation, "Küldemények módosítása")

                    End If
                Else
                    back = False
                End If

            End If
        End If

        ' back is False only after a declined confirmation, a cancelled dialog or a missing range.
        Return back
    End Function

End Class

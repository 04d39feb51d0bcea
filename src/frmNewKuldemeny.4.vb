' Drives the shipment entry and edit dialog: it validates the recipient fields as the user types,
' colours each field by its result, and only then enables the fee-calculation controls. Edits to
' the name, postcode, settlement and partner fields feed CheckCimzett, which ends by calling
' CimzettKesz to switch between the two step labels and, for new entries, to pre-fill service
' choices. Postcode and settlement lookups fill the cmbIrszTelep combo, and name searches fill the
' cmbNev partner combo. The guard flags IsIrszCmbLoading, cmbNevInChange and editFieldInChange
' stop these handlers from re-entering one another. Service checkboxes and amount fields all call
' VisualCalc, and OK or OK-and-new saves through DoRogzit.
Partial Friend Class frmNewKuldemeny
    Inherits System.Windows.Forms.Form

#Region "Modositas Mezok"
#End Region

    Private Sub btnCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCancel.Click
        ' Asks for confirmation with wording that depends on whether a new shipment is being
        ' entered or an existing one edited. Only a Yes answer closes the dialog.
        Dim msg = ""

        If IsNew Then
            msg = "Biztosan elveti ezt a rögzítést?"
        Else
            msg = "Biztosan elveti a módosításokat?"
        End If

        If MsgBox(msg, MsgBoxStyle.YesNo, "MIDABEX - Küldemény rögzítés / módosítás") = MsgBoxResult.Yes Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            ' Clears LastKuldmeny so the dialog hands back no record after a cancel.
            Me.LastKuldmeny = Nothing
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' When iCheckCimzett is True it sets IDv and flagTipus and pre-fills service boxes; either way
    ''' it toggles the step labels and the fee frame. It returns at once for edits, so an existing
    ''' shipment's choices are never overwritten.
    ''' </summary>
    Private Sub CimzettKesz(ByVal iCheckCimzett As Boolean)

        If Not IsNew Then
            Exit Sub
        End If

        ' Ez a kisegítő sub a kézi rögzítés (egyelőre) legutóbbi rekordjából előjegyzi az előtöltendő jelöléseket.
        ' Ezért csak akkor végez szerepet, ha a címzett ellenőrzés sikeres (iCheckCimzett=True)

        Dim kuldRow As kuldemenyek
        Dim resKuld As New List(Of kuldemenyek)
        Dim KuldemenyXML As System.Xml.XmlElement
        Dim xmlK As New System.Xml.XmlDocument

        If iCheckCimzett Then
            ' Only in "C" mode is the last shipment to the same recipient (name, settlement,
            ' address, postcode) looked up. Every other mode sets flagTipus to "D".
            If MegalapodasRow.dsz_mod.Equals("C") Then
                resKuld = DbManager_Kuldmenyek.ListKuldemenyekByCimzettAdatokByVType(IDfj, editNev.Text, editTelepules.Text, editCim.Text, editIrsz.Text)
                If resKuld.Count > 0 Then
                    kuldRow = resKuld(0)
                    ' The services column holds XML whose child elements K_AA, K_SKZ and so on
                    ' give the earlier choices. K_AA counts as set only when it is "1", the others
                    ' whenever their integer value is above 0.
                    xmlK.LoadXml(kuldRow.szolgaltatasok)
                    KuldemenyXML = xmlK.DocumentElement
                    IDv = kuldRow.id_vezer
                    flagTipus = "K"

                    cbK_AA.Checked = (KuldemenyXML.SelectSingleNode("K_AA").InnerText = "1")
                    cbK_SKZ.Checked = (CInt(KuldemenyXML.SelectSingleNode("K_SKZ").InnerText) > 0)
                    cbK_DU.Checked = (CInt(KuldemenyXML.SelectSingleNode("K_DU").InnerText) > 0)
                    cbK_MSZ.Checked = (CInt(KuldemenyXML.SelectSingleNode("K_MSZ").InnerText) > 0)
                    cbK_BER.Checked = (CInt(KuldemenyXML.SelectSingleNode("K_BER").InnerText) > 0)
                    cbK_UK.Checked = (CInt(KuldemenyXML.SelectSingleNode("K_UK").InnerText) > 0)

                    ' The notification option is always reset, not copied, so its phone or email
                    ' target has to be entered afresh each time.
                    cbK_EFC.Checked = False
                    _rbK_EFC_0.Checked = True
                    editK_EFC.Text = ""

                Else
                    ' No earlier shipment to this recipient: IDv is zeroed and the type becomes
                    ' "V".
                    IDv = 0
                    flagTipus = "V"
                End If
            Else
                flagTipus = "D"
            End If

            SetControlsEnabled()

        End If

        ' Step 1 stays visible until the recipient is valid, then step 2 shows and the fee frame
        ' opens.
        labelStep1.Visible = Not iCheckCimzett
        labelStep2.Visible = iCheckCimzett
        frameDijszamitas.Enabled = iCheckCimzett

    End Sub

    ''' <summary>
    ''' Validates, calculates the fee and saves. On success it closes the form with iModalResult as
    ''' its DialogResult, and on failure it leaves the form open after a message.
    ''' </summary>
    Private Function DoRogzit(ByRef iModalResult As System.Windows.Forms.DialogResult) As Boolean
        Dim res As Boolean = True

        ' VB's And does not short-circuit, so both checks always run and both paint their invalid
        ' fields red in one pass.
        If CheckCimzett() And CheckDijszamitas() Then
            ' DoCalc returning False means no tariff matched the weight, and the save is not
            ' attempted.
            If Not DoCalc() Then
                MsgBox("Díjszámítás nem lehetséges!" & vbNewLine & _
                       "Nem található díjszabás a megadott tömeghez.", MsgBoxStyle.Exclamation, "MIDABEX - Küldemény rögzítés")
                res = False
            Else
                res = Rogzit()
            End If
        Else
            MsgBox("A pirossal jelzett mezők helyes kitöltése kötelező!", MsgBoxStyle.Exclamation, "MIDABEX - Küldemény rögzítés / módosítás")
            res = False
        End If

        If res Then
            Me.DialogResult = iModalResult
            Me.Close()
        End If

        Return res
    End Function

    Private Sub btnOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnOK.Click
        ' OK and OK-and-new share one path and differ only in the DialogResult the form closes
        ' with: OK or Retry.
        DoRogzit(DialogResult.OK)
    End Sub

    Private Sub btnOKandNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnOKandNew.Click
        DoRogzit(DialogResult.Retry)
    End Sub

    Private Sub cbK_AA_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbK_AA.CheckStateChanged
        ' K_AA and K_SKZ exclude each other. Clearing the other box fires its own handler, so
        ' VisualCalc runs twice.
        If cbK_AA.Checked Then
            cbK_SKZ.Checked = False
        End If
        VisualCalc()
    End Sub

    Private Sub cbK_BER_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbK_BER.CheckStateChanged
        VisualCalc()
    End Sub

    Private Sub cbK_DU_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbK_DU.CheckStateChanged
        VisualCalc()
    End Sub

    ''' <summary>
    ''' Shared by the notification checkbox and both radio buttons, so switching between phone
    ''' (_rbK_EFC_0) and email refills the target field.
    ''' </summary>
    Private Sub cbK_EFC_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbK_EFC.CheckStateChanged, _rbK_EFC_0.CheckedChanged, _rbK_EFC_1.CheckedChanged

        frameK_EFC.Enabled = cbK_EFC.Checked

        If cbK_EFC.CheckState = CheckState.Checked Then
            Dim phone As String = ""
            Dim email As String = ""
            ' The phone or email comes from GetPhoneMail. An empty value leaves whatever the user
            ' already typed in editK_EFC.
            GetPhoneMail(phone, email)

            If _rbK_EFC_0.Checked Then
                If phone <> "" Then
                    editK_EFC.Text = phone
                End If
            Else
                If email <> "" Then
                    editK_EFC.Text = email
                End If
            End If
        Else
            editK_EFC.Clear()
        End If

        VisualCalc()
    End Sub

    Private Sub cbK_ENY_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbK_ENY.CheckStateChanged

        editK_ENY.Enabled = cbK_ENY.Checked
        If cbK_ENY.Checked Then
            ' Calls the text handler directly so the fee is recalculated with the amount already
            ' in the field when the box is ticked.
            editK_ENY_TextChanged(editK_ENY, New System.EventArgs())
        End If
        VisualCalc()
    End Sub

    Private Sub cbK_MSZ_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbK_MSZ.CheckStateChanged
        VisualCalc()
    End Sub

    Private Sub cbK_SKZ_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbK_SKZ.CheckStateChanged
        If cbK_SKZ.Checked Then
            cbK_AA.Checked = False
        End If
        VisualCalc()
    End Sub

    Private Sub cbK_TER_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbK_TER.CheckStateChanged
        VisualCalc()
    End Sub

    Private Sub cbK_TEV_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbK_TEV.CheckStateChanged
        VisualCalc()
    End Sub

    Private Sub cbK_TOR_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbK_TOR.CheckStateChanged
        VisualCalc()
    End Sub

    Private Sub cbK_UV_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbK_UV.CheckStateChanged
        editK_UV.Enabled = cbK_UV.Checked
        ' As with K_ENY, the existing amount in editK_UV is applied at once when the option is
        ' switched on.
        If cbK_UV.Checked Then
            editK_UV_TextChanged(editK_UV, New System.EventArgs())
        End If
        VisualCalc()
    End Sub

    Private Sub cmbIrszTelep_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbIrszTelep.SelectedIndexChanged
        ' Acts only when the combo is the active address editor, so filling the combo from code
        ' elsewhere does not overwrite the fields.
        If AktualisCimSzerkesztoMezo = CimSzerkeztoMezo.ComboBox Then
            editFieldInChange = True

            ' Items are built as "postcode settlement" with a 4-digit postcode. For "1051
            ' Budapest" (13 characters) Left gives "1051" and Right(13-5=8) gives "Budapest".
            editIrsz.Text = Microsoft.VisualBasic.Left(cmbIrszTelep.Text, 4)
            editTelepules.Text = Microsoft.VisualBasic.Right(cmbIrszTelep.Text, Len(cmbIrszTelep.Text) - 5)

            editFieldInChange = False
            CheckCimzett()
        End If
    End Sub

    Private Sub editCim_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles editCim.Leave
        ' Trimming to an unchanged text raises no TextChanged, so the handler is called explicitly
        ' to force validation on leaving the field.
        editCim.Text = Trim(editCim.Text)
        editCim_TextChanged(editCim, New System.EventArgs())
    End Sub

    Private Sub editCim_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles editCim.TextChanged
        ' Name and address edits pass True to CheckCimzett, unlike the email and phone handlers.
        CheckCimzett(True)
    End Sub

    Private Sub editEmail_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles editEmail.TextChanged
        CheckCimzett()
    End Sub

    Private Sub editIrsz_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles editIrsz.TextChanged
        ' Runs the lookup only while the user is typing in the postcode box. Postcodes set by
        ' code, for example from a partner or the combo, skip it.
        If AktualisCimSzerkesztoMezo = CimSzerkeztoMezo.Irszam And editIrsz.Focused Then
            LoadIrszCmb()

            Dim res As New List(Of irszam)
            Dim irsz As Integer
            ' TryParse keeps non-numeric or partial text from reaching Convert.ToInt32. The first
            ' settlement for a matching postcode is copied into the settlement field.
            If Integer.TryParse(editIrsz.Text, irsz) Then
                res = DbManager.ListTelepulesByIranyitoszam(Convert.ToInt32(editIrsz.Text))
                If res.Count > 0 Then
                    editTelepules.Text = res(0).telepules
                End If

            End If
            CheckCimzett()
        End If
    End Sub

    Private Sub editK_EFC_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles editK_EFC.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If _rbK_EFC_0.Checked Then
            ' In phone mode control characters (below 32), the hyphen (45) and the digits 48–57
            ' pass, and any other key becomes 0 and is swallowed.
            If KeyAscii >= 32 And KeyAscii <> 45 Then
                If (KeyAscii < 48) Or (KeyAscii > 57) Then
                    KeyAscii = 0
                End If
            End If
        ElseIf Not _rbK_EFC_0.Checked Then
            ' In email mode only the space is blocked.
            If KeyAscii = 32 Then
                KeyAscii = 0
            End If
        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub editK_EFC_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles editK_EFC.TextChanged
        ' Turning the timer off and on restarts its countdown, so its tick comes only once typing
        ' has paused for a full interval.
        timerK_EFC.Enabled = False
        timerK_EFC.Enabled = True
    End Sub

    ''' <summary>
    ''' Clearing each checkbox fires its CheckStateChanged handler, so VisualCalc runs repeatedly
    ''' here before the fee labels are zeroed at the end.
    ''' </summary>
    Private Sub ResetForm()
        editSuly.Text = "0"
        cbK_AA.Checked = False
        cbK_BER.Checked = False
        cbK_DU.Checked = False
        cbK_EFC.Checked = False
        cbK_ENY.Checked = False
        cbK_MSZ.Checked = False
        cbK_SKZ.Checked = False
        cbK_TER.Checked = False
        cbK_TEV.Checked = False
        cbK_TOR.Checked = False
        cbK_UK.Checked = False
        cbK_UV.Checked = False
        _rbK_EFC_0.Checked = True
        editPartnerkod.Text = String.Empty
        editK_EFC.Text = String.Empty
        editK_UV.Text = String.Empty
        editK_ENY.Text = String.Empty
        labelAlapdij.Text = "0"
        labelSzolgdij.Text = "0"
        labelOsszesen.Text = "0"
        labelSzallitmanyDij.Text = "0"
    End Sub

    Private Sub editK_ENY_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles editK_ENY.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Reuses the weight filter on a copy of the key event, so this field accepts only digits
        ' and control keys, with no hyphen.
        Dim sulyArgs As New System.Windows.Forms.KeyPressEventArgs(Chr(KeyAscii))
        editSuly_KeyPress(editSuly, sulyArgs)
        KeyAscii = Asc(sulyArgs.KeyChar)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub editK_ENY_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles editK_ENY.TextChanged
        VisualCalc()
    End Sub

    Private Sub editK_UV_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles editK_UV.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Dim sulyArgs As New System.Windows.Forms.KeyPressEventArgs(Chr(KeyAscii))
        editSuly_KeyPress(editSuly, sulyArgs)
        KeyAscii = Asc(sulyArgs.KeyChar)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub editK_UV_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles editK_UV.TextChanged
        VisualCalc()
    End Sub

    Private Sub editMegjegyzes_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles editMegjegyzes.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        ' Blocking Enter keeps the remark on a single line.
        If KeyAscii = 13 Then KeyAscii = 0 ' 13-as enter

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub editNev_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles editNev.Leave
        editNev.Text = Trim(editNev.Text)
        editNev_TextChanged(editNev, New System.EventArgs())
    End Sub

    Private Sub editNev_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles editNev.TextChanged
        CheckCimzett(True)
    End Sub

    Private Sub editPartnerkod_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles editPartnerkod.TextChanged
        Dim partner As New partnerek
        ' An empty partner code does nothing. An unknown code leaves the recipient fields
        ' untouched.
        If Not String.IsNullOrEmpty(editPartnerkod.Text) Then
            partner = DbManager_Partnerek.GetPartnerByPartnerKod(editPartnerkod.Text)
            If Not partner Is Nothing Then
                FillCimzettFromPartnerekRow(partner)
            End If
        End If
    End Sub

    Private Sub editSuly_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles editSuly.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Control keys below 32 (backspace and so on) pass. Every other non-digit is turned into 0
        ' and marked handled, so only whole numbers can be typed.
        If KeyAscii >= 32 And ((KeyAscii < 48) Or (KeyAscii > 57)) Then
            KeyAscii = 0
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub editSuly_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles editSuly.Leave
        ' An empty weight is put back to "0" on leaving the field, matching ResetForm's starting
        ' value.
        If editSuly.Text = "" Then editSuly.Text = CStr(0)
    End Sub

    Private Sub editSuly_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles editSuly.TextChanged
        VisualCalc()
    End Sub

    Private Sub editTelefon_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles editTelefon.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Same rule as the phone mode of editK_EFC: digits, hyphen and control keys only, which
        ' fits the hyphenated pattern checked in CheckCimzett.
        If KeyAscii >= 32 And KeyAscii <> 45 Then
            If (KeyAscii < 48) Or (KeyAscii > 57) Then
                KeyAscii = 0
            End If
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub editTelefon_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles editTelefon.TextChanged
        CheckCimzett()
    End Sub

    Private Sub editTelepules_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles editTelepules.Leave
        editTelepules.Text = Trim(editTelepules.Text)
        editTelepules_TextChanged(editTelepules, New System.EventArgs())
    End Sub

    Private Sub editTelepules_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles editTelepules.TextChanged
        ' Settlement lookups happen only when the settlement box is the active address editor.
        If AktualisCimSzerkesztoMezo = CimSzerkeztoMezo.TelepulesNev Then

            LoadIrszCmb()

            If Not String.IsNullOrEmpty(editTelepules.Text) Then
                ' Looks the typed name up together with the current postcode and, on a hit,
                ' replaces both fields with the stored spelling. That change re-enters this
                ' handler.
                Dim telepules As irszam = DbManager.GetTelepulesByNev(editTelepules.Text, editIrsz.Text)
                If Not telepules Is Nothing Then
                    editIrsz.Text = telepules.irsz
                    editTelepules.Text = telepules.telepules
                End If
            End If

            CheckCimzett()

        End If
    End Sub

    ''' <summary>
    ''' Refills the postcode/settlement combo from whichever field the user is editing and keeps the
    ''' address fields in step with it.
    ''' </summary>
    Private Sub LoadIrszCmb()

        ' Ha már töltődik, akkor azonnal visszatér
        If IsIrszCmbLoading Then
            Exit Sub
        End If
        IsIrszCmbLoading = True

        Dim lastTelepNev As String
        Dim loadExactTelep As Boolean = True
        Dim irszamList As New List(Of irszam)
        Dim irszTelepList As New List(Of String)

        If editIrsz.Focused Then
            ' A full 4-character postcode is searched exactly, and anything shorter as a prefix,
            ' so "10" lists every postcode that begins with it.
            If editIrsz.Text.Length = 4 Then
                irszamList = DbManager.ListTelepulesByIranyitoszam(Convert.ToInt32(editIrsz.Text))
            Else
                irszamList = DbManager.ListTelepulesByIranyitoszamResz(editIrsz.Text)
            End If
        Else
            If Not String.IsNullOrEmpty(editTelepules.Text) Then
                lastTelepNev = editTelepules.Text
                ' The list was just created empty, so the loose name search always runs in this
                ' branch.
                If irszamList.Count = 0 Then
                    irszamList = DbManager.ListTelepulesByLikeNev(editTelepules.Text)
                    loadExactTelep = False
                End If

                If irszamList.Count > 0 Then
                    ' When no result matches the typed name exactly (ignoring case), the postcode
                    ' takes the first loose match's value.
                    Dim exactIrsz As irszam = irszamList.FirstOrDefault(Function(dx) dx.telepules.ToLower = editTelepules.Text.ToLower)
                    If exactIrsz Is Nothing Then
                        editIrsz.Text = irszamList(0).irsz
                    End If
                End If
            End If
        End If

        If irszamList.Count > 0 Then
            For Each irsz In irszamList
                irszTelepList.Add(irsz.irsz & " " & irsz.telepules)
            Next

            ' Each item is "postcode settlement", the format the combo's SelectedIndexChanged
            ' handler splits apart.
            cmbIrszTelep.DataSource = New BindingSource(irszTelepList, Nothing)

            ' lastTelepNev is set only in the settlement branch. It puts the typed name back with
            ' the caret at its end, so typing carries on where it stopped.
            If Not String.IsNullOrEmpty(lastTelepNev) Then
                editTelepules.Text = lastTelepNev
                editTelepules.SelectionStart = lastTelepNev.Length
            End If
        End If

        Me.CheckCimzett()
        ' The flag is cleared only at the end, so the CheckCimzett call above cannot start another
        ' load.
        IsIrszCmbLoading = False
    End Sub

    Private Sub cmbNev_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbNev.DropDown

        Dim cmbNevSrc As New Dictionary(Of Integer, String)

        ' cmbNevInChange tells CheckCimzett and the selection handler to ignore the events that
        ' rebinding the combo fires.
        If Not cmbNevInChange Then
            cmbNevInChange = True

            If editNev.Text.Length >= 1 Then

                Dim akt_nev As String = editNev.Text

                Dim partnerList As List(Of partnerek) = DbManager_Partnerek.ListPartnerekLikeNev(Trim(akt_nev))
                If partnerList.Count > 0 Then
                    For Each partner In partnerList
                        ' Keyed by partner id, and the display text combines the name with
                        ' postcode, settlement and address so that partners with the same name can
                        ' be told apart.
                        cmbNevSrc.Add(partner.id, partner.nev & " (" & partner.irsz & " " & partner.telepules & " " & partner.cim & ")")
                    Next
                    cmbNev.DataSource = New BindingSource(cmbNevSrc, Nothing)
                End If

                ' Rebinding changes the combo text, so the typed name is put back.
                cmbNev.Text = akt_nev

            End If

            cmbNevInChange = False
        End If

    End Sub

    Private Sub cmbNev_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbNev.SelectedIndexChanged
        If Not cmbNevInChange Then
            ' Runs only for a real user choice: the selected value is turned into a partner id and
            ' that partner fills the recipient fields.
            Dim partner As partnerek = DbManager_Partnerek.GetPartnerByID(Convert.ToInt32(cmbNev.SelectedValue))
            FillCimzettFromPartnerekRow(partner)

            editNev.Focus()
            CheckCimzett(True)
        Else
            CheckCimzett(True)
        End If

    End Sub

#Region "Helyi fv-ek"
    Private Sub editIrsz_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles editIrsz.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Dim sulyArgs As New System.Windows.Forms.KeyPressEventArgs(Chr(KeyAscii))
        editSuly_KeyPress(editSuly, sulyArgs)
        KeyAscii = Asc(sulyArgs.KeyChar)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Returns whether every recipient field is valid. On the way it colours each field, sets
    ''' flagDUSZO and enables or clears the DU and MSZ boxes.
    ''' </summary>
    Private Function CheckCimzett(Optional ByVal LetezoPartnerEllenorzes As Boolean = False) As Boolean
        ' A fv visszaadja hogy helyes e a címzett, ez alapján engedélyezzük a Díjszámítás frame vezérlőit!

        If cmbNevInChange Then
            ' cmbNevi mező módosításakor többször is lefut az event - épp ezért csak egyszer futtatjuk ezt az eljárást!
            Exit Function
        End If

        Dim res As Boolean = True

        If editNev.Text.Length < 3 Then
            res = False
            editNev.BackColor = errorColor
        Else
            editNev.BackColor = passedColor
        End If

        cmbNev.BackColor = editNev.BackColor

        ' AppManager.GetPos returning 0 is treated as a match here and for the email and phone
        ' patterns below. The postcode must be exactly four digits.
        If AppManager.GetPos(editIrsz.Text, "^\d{4}$") = 0 Then
            editIrsz.BackColor = passedColor
        Else
            editIrsz.BackColor = errorColor
            res = False
        End If

        If editTelepules.Text.Length < 2 Then
            res = False
            editTelepules.BackColor = errorColor
        Else
            editTelepules.BackColor = passedColor
        End If

        cmbIrszTelep.BackColor = editTelepules.BackColor

        flagDUSZO = 0
        Dim szolgac As New List(Of irszam)

        ' The postcode and settlement pair must also exist in the postcode table. flagDUSZO holds
        ' its service bits, and it stays 0 when the address is incomplete.
        If editIrsz.Text.Length = 4 And editTelepules.Text.Length >= 2 Then
            If Not (IsMultiSelect) Then
                'Single selected kuldemeny
                szolgac = DbManager.GetSzolgByTelepulesAndIrSzam(editIrsz.Text, editTelepules.Text)
                If szolgac.Count = 0 Then
                    editIrsz.BackColor = errorColor
                    editTelepules.BackColor = errorColor
                    res = False
                Else
                    editIrsz.BackColor = passedColor
                    editTelepules.BackColor = passedColor
                    flagDUSZO = CType(szolgac(0).szolg, Integer)
                End If
            Else
                'Multiedit kuldemenyek
                Dim rs As New DataTable
                Dim idList As New List(Of String)
                ' IDk is a comma-separated id list. Only parts that parse as Long go into the
                ' query, so " 12, x ,7" gives "12,7".
                For Each idPart As String In Split(IDk, ",")
                    Dim idValue As Long
                    If Long.TryParse(Trim(idPart), idValue) Then idList.Add(CStr(idValue))
                Next
                Try
                    rs = DbManager.ExecuteStringQuery(String.Format("SELECT i.irsz, i.telepules, MAX(i.szolg) AS mszolg FROM (kuldemenyek k LEFT OUTER JOIN irszam i ON i.irsz = k.cimzett_irsz AND i.telepules = k.cimzett_telepules) WHERE (k.id IN ({0})) GROUP BY i.irsz, i.telepules", String.Join(",", idList)), DbManager.GetConncetion(DbManager.Settings_DataBaseUri))
                Catch ex As Exception
                End Try

                If rs.Rows.Count > 0 Then
                    ' Starts from the first row and ANDs in every row, so only services available
                    ' at all selected addresses stay on. For example, rows of 3 and 1 give 1.
                    flagDUSZO = CType(rs.Rows(0)("mszolg"), Short)
                    For Each rw As DataRow In rs.Rows
                        flagDUSZO = flagDUSZO And rw("mszolg")
                    Next
                Else
                    flagDUSZO = 0
                End If
            End If
        Else
            res = False
            editIrsz.BackColor = errorColor
            editTelepules.BackColor = errorColor
        End If
        cmbIrszTelep.BackColor = editTelepules.BackColor

        If Not (IsMultiSelect) Then
            ' Bit 1 enables the DU box and bit 2 the MSZ box. In multi-select both keep their
            ' current enabled state, but a disabled box is still cleared below.
            cbK_DU.Enabled = ((flagDUSZO And 1) = 1)
            cbK_MSZ.Enabled = ((flagDUSZO And 2) = 2)
        End If
        If Not cbK_DU.Enabled Then cbK_DU.Checked = False
        If Not cbK_MSZ.Enabled Then cbK_MSZ.Checked = False

        If editCim.Text.Length < 3 Then
            res = False
            editCim.BackColor = errorColor
        Else
            editCim.BackColor = passedColor
        End If

        ' Trimming fires this field's TextChanged, which calls this method again. The trimmed text
        ' no longer changes, so the nested call does not recurse further.
        editEmail.Text = Trim(editEmail.Text)
        ' Email is optional: an empty field passes, and anything else must match the address
        ' pattern.
        If (editEmail.Text.Length > 0) And Not AppManager.GetPos(editEmail.Text, "^(([^<>()[\]\\.,;:\s@\""]+(\.[^<>()[\]\\.,;:\s@\""]+)*)|(\"".+\""))@((\[[0-9]{1,3}\.[0-9]{1,3}\.[0-9]{1,3}\.[0-9]{1,3}\])|(([a-zA-Z\-0-9]+\.)+[a-zA-Z]{2,}))$") = 0 Then
            res = False
            editEmail.BackColor = errorColor
        Else
            editEmail.BackColor = passedColor
        End If

        editTelefon.Text = Trim(editTelefon.Text)
        ' Phone is optional. A filled value must be "1-" plus 7 digits, a 4/5/6/8/9-led two-digit
        ' prefix with 6 or 7 digits, 21–29/31–39/71–79 with 6 or 7 digits, or 20/30/70 with 7
        ' digits.
        If Not editTelefon.Text.Length = 0 And Not AppManager.GetPos(editTelefon.Text, "^1\-\d{7}$|^[45689]\d\-\d{6}$|^[45689]\d\-\d{7}$|^[237][1-9]\-\d{6}$|^[237][1-9]\-\d{7}$|^[237]0\-\d{7}$") = 0 Then
            res = False
            editTelefon.BackColor = errorColor
        Else
            editTelefon.BackColor = passedColor
        End If

        ' The final result decides whether the fee step opens and whether CimzettKesz pre-fills
        ' the services.
        CimzettKesz(res)
        SetKuldemenyCounter()

        Return res
    End Function

    Private Sub FillCimzettFromPartnerekRow(ByRef partner As partnerek)
        If Not partner Is Nothing Then
            ' Each assignment fires that field's TextChanged handler, so validation and lookups
            ' run as the fields fill.
            editNev.Text = partner.nev
            editIrsz.Text = partner.irsz
            editTelepules.Text = partner.telepules
            editCim.Text = partner.cim
            editEmail.Text = partner.email
            editTelefon.Text = partner.telefon
            editPartnerkod.Text = partner.partnerkod

            ' When configured, customer data is copied only into empty fields, so values the user
            ' already entered are kept.
            If GetConfigData("KR_PUA1", False) = "YES" Then
                If String.IsNullOrEmpty(editUgyfeladat1.Text) Then editUgyfeladat1.Text = partner.ugyfeladat1
            End If

            If GetConfigData("KR_PUA2", False) = "YES" Then
                If String.IsNullOrEmpty(editUgyfeladat2.Text) Then editUgyfeladat2.Text = partner.ugyfeladat2
            End If
        End If
    End Sub


#End Region
End Class

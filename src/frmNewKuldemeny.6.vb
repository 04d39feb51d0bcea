' Builds or edits a shipment record on a form. On load it either starts a fresh services XML or
' loads the stored one along with the addressee fields of the first selected row, then enables
' controls by shipment type and fee mode. New services XML is seeded by walking the control tree
' and adding a default node for each tagged input in the fee frames. The entered address is
' matched against the address list loaded for IDfj to count parcels per address. The
' e-notification phone or mail comes first from the XML, then from matching partner records.
Imports System.Xml

Partial Friend Class frmNewKuldemeny
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
#End Region

    ''' <summary>
    ''' Walks the control tree depth first and adds default result nodes for tagged inputs directly
    ''' inside the four fee frames. Timer-named types are skipped, but their children are still
    ''' visited. A tag seen twice adds nothing extra, because CreateResultNode only creates missing
    ''' nodes.
    ''' </summary>
    Private Sub BuildResultXMLFromControlsChild(ByRef parent As Control)
        For Each C As System.Windows.Forms.Control In parent.Controls
            If Not C.GetType.Name.Equals("Timer") Then
                If C.Parent Is frameDijszamitas Or C.Parent Is frameK_EFC Or C.Parent Is frameK_ENY Or C.Parent Is frameK_UV Then
                    If C.GetType.Name = "CheckBox" Or C.GetType.Name = "TextBox" Or C.GetType.Name = "OptionButton" Or C.GetType.Name = "RadioButton" Then
                        ' Grouped tags expand to several nodes. For example, a control tagged
                        ' "K_EFC" yields K_EFC_DIJ, K_EFC_TIPUS and K_EFC_ADAT. Any other tag, or
                        ' no tag, adds nothing.
                        Select Case C.Tag
                            Case "K_ENY"
                                CreateResultNode("K_ENY_OSSZEG")
                                CreateResultNode("K_ENY_DIJ")
                            Case "K_UV"
                                CreateResultNode("K_UV_OSSZEG")
                                CreateResultNode("K_UV_DIJ")
                            Case "K_EFC"
                                CreateResultNode("K_EFC_DIJ")
                                CreateResultNode("K_EFC_TIPUS")
                                CreateResultNode("K_EFC_ADAT")
                            Case "suly", "K_AA", "K_SKZ", "K_TEV", "K_TOR", "K_DU", "K_MSZ", "K_TER", "K_BER", "K_UK"
                                CreateResultNode(C.Tag)
                        End Select
                    End If
                End If
            End If

            ' The recursion goes into every child, so inputs nested in panels or group boxes
            ' inside a frame are reached too. A control with no children just loops zero times.
            If parent.Controls.Count > 0 Then
                BuildResultXMLFromControlsChild(C)
            End If
        Next C
    End Sub

    ''' <summary>
    ''' Adds the node to the result XML when it is missing: "" for the e-notification type and address, "0" for the rest.
    ''' </summary>
    Private Sub CreateResultNode(ByVal NodeName As String)
        ' SelectSingleNode with a bare name only finds a direct child of the root. Values already
        ' loaded from a stored services XML are kept rather than overwritten. ResultXml must
        ' already hold a document element.
        If ResultXml.DocumentElement.SelectSingleNode(NodeName) Is Nothing Then
            ResultXml.DocumentElement.AppendChild(ResultXml.CreateElement(NodeName)).InnerText = If(NodeName = "K_EFC_TIPUS" OrElse NodeName = "K_EFC_ADAT", "", "0")
        End If
    End Sub

    ''' <summary>
    ''' The nodes created after the control walk are always present, even when no control carries
    ''' their tag.
    ''' </summary>
    Private Sub BuildResultXML()
        BuildResultXMLFromControlsChild(Me)
        'backward compatibility
        CreateResultNode("tobbkuld")
        CreateResultNode("alapdij")
        CreateResultNode("dij")
        CreateResultNode("K_TERTOR_DIJ")
    End Sub

    ''' <summary>
    ''' Swallows the Enter key, code 13, by turning it into character 0 and marking it handled.
    ''' Every other key passes through unchanged.
    ''' </summary>
    Private Sub editUgyfeladat1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles editUgyfeladat1.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            KeyAscii = 0
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same Enter suppression as the first client-data box.
    ''' </summary>
    Private Sub editUgyfeladat2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles editUgyfeladat2.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 13 Then
            KeyAscii = 0
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub frmNewKuldemeny_Layout(ByVal sender As Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles Me.Layout
    End Sub

    Private Sub frmNewKuldemeny_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ResetForm()

        ' KuldemenyCount is reset before the address checks below run. SetKuldemenyCounter sets it
        ' again once an address matches.
        KuldemenyCount = 0

        ToolTip1.SetToolTip(editEmail, "Szabályos e-mail cím pl.: valaki@valami.hu")
        ToolTip1.SetToolTip(editTelefon, "A telefonszám formátumának illeszkednie kell valamely mintához: 1-1234567, 23-123456, 70-1234567")

        ResultXml = New XmlDocument
        ' Cimhelyek holds one entry per address with its parcel count (darab). CheckTobbKuld and
        ' SetKuldemenyCounter compare the typed address against it.
        Cimhelyek = DbManager.GetKuldemenyCimhelyByFeladoJegyzekID(IDfj)

        ' With several shipments selected, the e-notification inputs are disabled, since one phone
        ' or mail cannot be shown for them all.
        frameK_EFC.Enabled = Not IsMultiSelect
        cbK_EFC.Enabled = frameK_EFC.Enabled
        _rbK_EFC_0.Enabled = frameK_EFC.Enabled
        _rbK_EFC_1.Enabled = frameK_EFC.Enabled
        editK_EFC.Enabled = frameK_EFC.Enabled
        ' Any kulfadoalany value other than "I" shows gross. For example, "N" gives "(bruttó)".
        lbBruttoNetto.Text = If(Not MegalapodasRow.irasvedett_adatok.kulfadoalany.Equals("I"), "(bruttó)", "(nettó)")
        If MegalapodasRow.dsz_mod.Equals("D") Then
            LabelDijszam.Text = "Darab alapú díjszámítás"
        End If

        labelSzallitmanyDij.Visible = MegalapodasRow.dsz_mod.ToUpper.Equals("C")
        LabelDijszam.Visible = MegalapodasRow.dsz_mod.ToUpper.Equals("C")

        If IsNew Then
            'New kuldemeny
            frameCimzett.Enabled = True
            frameInfo.Enabled = True
            frameDijszamitas.Enabled = False

            editNev.Text = ""
            editTelepules.Text = ""
            editCim.Text = ""
            editIrsz.Text = ""
            editEmail.Text = ""
            editTelefon.Text = ""
            editUgyfeladat1.Text = ""
            editUgyfeladat2.Text = ""
            editMegjegyzes.Text = ""
            ' A new shipment gets an empty services root, which BuildResultXML then fills with
            ' defaults: "0", or "" for the e-notification type and data.
            ResultXml.LoadXml("<?xml version=""1.0"" encoding=""iso-8859-2""?><szolgaltatasok/>")
            BuildResultXML()
            btnOKandNew.Visible = True
            Me.AcceptButton = btnOKandNew

        Else
            ' In edit mode the stored services XML is used as loaded, with no default-filling
            ' pass. Nodes read later, such as K_EFC_TIPUS and K_EFC_ADAT in GetPhoneMail, must
            ' therefore already be in it. With several IDs, only the first row fills the fields.
            ResultXml = New XmlDocument
            KuldemenyekTable = DbManager_Kuldmenyek.ListKuldemenyekByIDs(IDk)
            frameCimzett.Enabled = MegalapodasRow.dsz_mod = "D" And Not IsMultiSelect
            frameInfo.Enabled = Not IsMultiSelect
            frameDijszamitas.Enabled = True
            With KuldemenyekTable(0)
                ResultXml.LoadXml(.szolgaltatasok)
                flagTipus = .tipus
                IDv = .id_vezer
                editNev.Text = .cimzett_nev
                editTelepules.Text = .cimzett_telepules_1
                editCim.Text = .cimzett_cim
                editIrsz.Text = .cimzett_irsz
                editEmail.Text = .cimzett_email
                editTelefon.Text = .cimzett_telefon
                editUgyfeladat1.Text = .ugyfeladat1
                editUgyfeladat2.Text = .ugyfeladat2
                editMegjegyzes.Text = .megjegyzes
                editPartnerkod.Text = .partnerkod
            End With

            SetDijszamitas()
            btnOKandNew.Visible = False
            Me.AcceptButton = btnOK
        End If


        ' The plus-parcel button sets this flag before saving, so the next load copies the
        ' previous addressee over the fields set above. It is cleared at once, so it applies to a
        ' single load.
        If IsLoadLastCimhely Then
            IsLoadLastCimhely = False
            With LastKuldmeny
                editPartnerkod.Text = .partnerkod
                editNev.Text = .cimzett_nev
                editCim.Text = .cimzett_cim
                editTelepules.Text = .cimzett_telepules_1
                editIrsz.Text = .cimzett_irsz
                editEmail.Text = .cimzett_email
                editTelefon.Text = .cimzett_telefon
                editUgyfeladat1.Text = .ugyfeladat1
                editUgyfeladat2.Text = .ugyfeladat2
            End With
        End If

        ' These run after the fields are filled. SetControlsEnabled relies on flagTipus, which is
        ' set from the stored row in edit mode.
        CheckCimzett(False)

        CheckDijszamitas()

        SetControlsEnabled()

        If IsNew Then
            ' The last weight is reused only when the option is "YES" and a saved value exists.
            If AppManager.GetConfigData("KR_REMEMBER_LAST_WEIGHT", False) = "YES" And Not AppManager.GetConfigData("KR_LAST_WEIGHT", False) = "" Then
                editSuly.Text = AppManager.GetConfigData("KR_LAST_WEIGHT", False)
            End If

            If AppManager.GetConfigData("FUZ_RMIN_KR", False) = "YES" Then
                AppManager.ShowRagszamMessage()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Compares name, address and town case-insensitively and the postcode exactly. A match counts
    ''' as a multi-parcel address for a new shipment, or when the address already holds more than
    ''' one. For example, editing a shipment whose address has darab 1 gives False, but a new one
    ''' for that address gives True.
    ''' </summary>
    Private Function CheckTobbKuld() As Boolean
        For Each k As KuldemenyCimhely In Cimhelyek
            If (k.Cimzett_cim.ToUpper.Equals(editCim.Text.ToUpper) And _
                k.Cimzett_irsz.Equals(editIrsz.Text) And _
                k.Cimzett_nev.ToUpper.Equals(editNev.Text.ToUpper) And _
                k.Cimzett_telepules.ToUpper.Equals(editTelepules.Text.ToUpper) And _
                (IsNew Or k.darab > 1)) Then

                Return True
            End If
        Next

        Return False
    End Function

    Private Sub SetKuldemenyCounter()
        For Each k As KuldemenyCimhely In Cimhelyek
            If (k.Cimzett_cim.ToUpper.Equals(editCim.Text.ToUpper) And _
                k.Cimzett_irsz.Equals(editIrsz.Text) And _
                k.Cimzett_nev.ToUpper.Equals(editNev.Text.ToUpper) And _
                k.Cimzett_telepules.ToUpper.Equals(editTelepules.Text.ToUpper)) Then
                ' The first match with a positive count shows the counter and exits. A match with
                ' count 0 keeps searching, and the value it sets is overwritten with 0 after the
                ' loop.
                If k.darab > 0 Then
                    lblCimzetKuldCounter.Visible = True
                    lblCimzetKuldCounter.Text = k.darab.ToString + " db"
                    lblCimzetKuldText.Visible = True
                    KuldemenyCount = k.darab
                    If MegalapodasRow.dsz_mod.ToUpper.Equals("D") Then
                        LabelDijszam.Visible = True
                        LabelDijszam.Text = "Több csomag / cím"
                    End If
                    Exit Sub
                Else
                    KuldemenyCount = k.darab
                End If
            End If
        Next

        lblCimzetKuldCounter.Visible = False
        lblCimzetKuldText.Visible = False
        KuldemenyCount = 0
        If MegalapodasRow.dsz_mod.ToUpper.Equals("D") Then
            LabelDijszam.Visible = True
            LabelDijszam.Text = "Egy csomag / cím"
        End If
    End Sub

    Private Sub rbK_EFC_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        ' Both radio buttons raise this event when the choice switches, so only the one becoming
        ' checked refreshes the field. Checked is read late-bound from the Object sender.
        If eventSender.Checked Then

            Dim Iphone As String = ""
            Dim IMail As String = ""
            GetPhoneMail(Iphone, IMail)

            ' Option 0 shows the phone number and the other option shows the e-mail address.
            If _rbK_EFC_0.Checked Then
                editK_EFC.Text = Iphone
            Else
                editK_EFC.Text = IMail
            End If
            VisualCalc()
        End If
    End Sub

    Private Sub GetPhoneMail(ByRef Iphone As String, ByRef IMail As String)

        Dim root As XmlElement = ResultXml.DocumentElement
        ' A stored value takes priority: type "T" puts the data into the phone, any other
        ' non-empty type into the mail.
        If root.SelectSingleNode("K_EFC_TIPUS").InnerText <> "" Then
            If root.SelectSingleNode("K_EFC_TIPUS").InnerText = "T" Then
                Iphone = root.SelectSingleNode("K_EFC_ADAT").InnerText
            Else
                IMail = root.SelectSingleNode("K_EFC_ADAT").InnerText
            End If
        End If


        ' Remaining blanks are filled from the first partner record with a non-empty value.
        ' Callers pass in empty strings.
        For Each p As partnerek In DbManager_Partnerek.ListPartnerekByNevAndCim(editNev.Text, editIrsz.Text, editCim.Text)
            If String.IsNullOrEmpty(IMail) Then
                IMail = p.email
            End If
            If String.IsNullOrEmpty(Iphone) Then
                Iphone = p.telefon
            End If
        Next
    End Sub

    Private Sub timerK_EFC_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles timerK_EFC.Tick
        ' The timer is stopped first, so each start produces exactly one recalculation.
        timerK_EFC.Enabled = False
        VisualCalc()
    End Sub

    Private Sub SetControlsEnabled()

        ' Type "K" locks most extra services and the e-notification frame. Every other type
        ' enables them.
        Select Case flagTipus
            Case "K"
                cbK_AA.Enabled = False
                cbK_SKZ.Enabled = False
                cbK_DU.Enabled = False
                cbK_MSZ.Enabled = False
                cbK_BER.Enabled = False
                cbK_UK.Enabled = False
                cbK_EFC.Enabled = False
                frameK_EFC.Enabled = False
            Case Else
                cbK_AA.Enabled = True
                cbK_SKZ.Enabled = True
                ' flagDUSZO is a bit set: 1 enables DU and 2 enables MSZ, as in CheckCimzett, e.g. 3
                ' enables both, 0 neither.
                cbK_DU.Enabled = ((flagDUSZO And 1) = 1)
                cbK_MSZ.Enabled = ((flagDUSZO And 2) = 2)
                cbK_BER.Enabled = True
                cbK_UK.Enabled = True
                cbK_EFC.Enabled = True
        End Select
        ' These four services are enabled for every type.
        cbK_TEV.Enabled = True
        cbK_TOR.Enabled = True
        cbK_TER.Enabled = True
        cbK_ENY.Enabled = True

        ' Enabling a checkbox raises no state-change event. Calling the handlers directly syncs
        ' their dependent inputs with the current check states.
        cbK_ENY_CheckStateChanged(cbK_ENY, New System.EventArgs())
        cbK_UV_CheckStateChanged(cbK_UV, New System.EventArgs())
        cbK_EFC_CheckStateChanged(cbK_EFC, New System.EventArgs())

    End Sub

    Private Sub cmbIrszTelep_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbIrszTelep.DropDown
        ' Records which address field is being edited: here the postcode-town combo.
        AktualisCimSzerkesztoMezo = CimSzerkeztoMezo.ComboBox
    End Sub

    Private Sub editTelepules_BackColorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles editTelepules.BackColorChanged
        ' The panel behind the town box follows the box's background colour.
        Panel2.BackColor = editTelepules.BackColor
    End Sub

    Private Sub editNev_BackColorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles editNev.BackColorChanged
        Panel1.BackColor = editNev.BackColor
    End Sub

    Private Sub btnPluszCsomag_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPluszCsomag.Click
        ' The flag makes the form reload with the same addressee after the save.
        IsLoadLastCimhely = True
        DoRogzit(DialogResult.Retry)
    End Sub

    Private Sub editIrsz_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles editIrsz.Enter
        AktualisCimSzerkesztoMezo = CimSzerkeztoMezo.Irszam
    End Sub

    Private Sub editTelepules_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles editTelepules.Enter
        AktualisCimSzerkesztoMezo = CimSzerkeztoMezo.TelepulesNev
    End Sub

    Private Sub cmbIrszTelep_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbIrszTelep.DropDownClosed
        ' Picking a postcode and town from the list re-runs the addressee check.
        CheckCimzett(False)
    End Sub
End Class

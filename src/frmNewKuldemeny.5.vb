' Validates the fee inputs of a parcel form, copies the control values into the ResultXml document
' and shows the fee that results. VisualCalc calls DoCalc, which runs CheckDijszamitas first. Only
' when every check passes does DoCalc write the weight, an optional summed weight and the tagged
' control values into ResultXml, then hand it with xmlDijtablazat to AppManager.ReCalcDij. When a
' check fails, the fee nodes are set to "0", so the labels show zeros. The DijszamitasInLoad flag
' stops the calculation while the form loads.
Imports System.Windows.Forms
Imports System.Xml
Partial Class frmNewKuldemeny
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs every check instead of stopping at the first failure, because each check also sets its
    ''' field's colour and tooltip; the result is False if any check failed.
    ''' </summary>
    Private Function CheckDijszamitas() As Boolean
        Dim _IsValid As Boolean = True
        Dim sOsszSuly As System.Nullable(Of Integer) = Nothing
        Dim sOsszSuly_text As String
        Dim patternToCheck As String

        Dim ndList As XmlNodeList

        With xmlDijtablazat.DocumentElement
            editSuly.BackColor = passedColor
            ' The weight is rounded before the range test, so "0.4" becomes 0 and fails, and the
            ' allowed range after rounding is 1 to 30000.
            If Math.Round(Val(editSuly.Text)) <= 0 Or Math.Round(Val(editSuly.Text)) > 30000 Then
                editSuly.BackColor = errorColor
                _IsValid = False
            Else
                ' In mode "C", the weights of the other parcels under leader IDv plus this weight
                ' must not exceed 1000000; for example 999500 already stored plus 600 entered
                ' gives 1000100, which marks the field.
                If MegalapodasRow.dsz_mod.Equals("C") Then
                    If IsNew Then
                        ' When IDv is 0 the query is skipped, sOsszSuly stays Nothing and the
                        ' stored sum counts as "0".
                        If IDv > 0 Then
                            sOsszSuly = (From k In DbManager.DbContext.kuldemenyek _
                                            Where (k.id_vezer = IDv) _
                                            Select k.suly).Sum
                        End If
                        If sOsszSuly IsNot Nothing Then sOsszSuly_text = sOsszSuly.ToString Else sOsszSuly_text = "0"
                    Else
                        ' For an existing parcel its own row is excluded by id, so its old weight
                        ' is not counted together with the newly entered one.
                        sOsszSuly = (From k In DbManager.DbContext.kuldemenyek _
                                        Where (k.id_vezer = IDv) And (k.id <> CType(IDk, Double))
                                        Select k.suly).Sum
                        If sOsszSuly IsNot Nothing Then sOsszSuly_text = sOsszSuly.ToString Else sOsszSuly_text = "0"
                    End If
                    If Not String.IsNullOrEmpty(sOsszSuly_text) Then
                        If CInt(sOsszSuly_text) + CInt(Math.Round(Val(editSuly.Text))) > 1000000 Then
                            editSuly.BackColor = errorColor
                            _IsValid = False
                        End If
                    End If
                End If

            End If

            ' The checkbox makes the amount mandatory: checked with an amount that rounds to 0 or
            ' less is an error, and unchecked always restores the normal colour.
            If (cbK_ENY.Checked And Math.Round(Val(editK_ENY.Text)) <= 0) Then
                editK_ENY.BackColor = errorColor
                _IsValid = False
            Else
                editK_ENY.BackColor = SystemColors.Window
            End If

            ndList = .SelectNodes("utanvetel/savok/sav[number(hatar) >= " & Math.Round(Val(editK_UV.Text)) & "]")
            If (cbK_UV.Checked And (Math.Round(Val(editK_UV.Text)) <= 0 Or ndList.Count = 0)) Then
                editK_UV.BackColor = errorColor
                _IsValid = False
            Else
                ' An amount above 50000 needs cbK_ENY checked with an amount above 50000 as well;
                ' K_UV 60000 with K_ENY 40000 marks both fields, while K_ENY 60000 passes.
                If cbK_UV.Checked And Math.Round(Val(editK_UV.Text)) > 50000 And (Not cbK_ENY.Checked Or Math.Round(Val(editK_ENY.Text)) <= 50000) Then
                    editK_UV.BackColor = errorColor
                    editK_ENY.BackColor = errorColor
                    _IsValid = False
                    ToolTip1.SetToolTip(editK_UV, "Ha az utánvétel összege meghaladja az 50000 Ft-ot, akkor az érték min. 50001 Ft-nak kell lennie")
                Else
                    ToolTip1.SetToolTip(editK_UV, "")
                    editK_UV.BackColor = SystemColors.Window
                End If
            End If
            If cbK_EFC.Checked Then
                If _rbK_EFC_0.Checked Then
                    ' Phone pattern: "1-" plus 7 digits, or a two-digit prefix, a dash and 6 or 7
                    ' digits; prefixes 20, 30 and 70 need 7 digits, so "20-123456" fails and
                    ' "20-1234567" passes.
                    patternToCheck = "^1\-\d{7}$|^[45689]\d\-\d{6}$|^[45689]\d\-\d{7}$|^[237][1-9]\-\d{6}$|^[237][1-9]\-\d{7}$|^[237]0\-\d{7}$"
                Else
                    patternToCheck = "^(([^<>()[\]\\.,;:\s@\""]+(\.[^<>()[\]\\.,;:\s@\""]+)*)|(\"".+\""))@((\[[0-9]{1,3}\.[0-9]{1,3}\.[0-9]{1,3}\.[0-9]{1,3}\])|(([a-zA-Z\-0-9]+\.)+[a-zA-Z]{2,}))$"
                End If
                If Not IsValid(editK_EFC.Text, patternToCheck) Then
                    editK_EFC.BackColor = errorColor
                    _IsValid = False
                Else
                    editK_EFC.BackColor = SystemColors.Window
                End If
                If (editK_EFC.BackColor = errorColor) Then
                    ' Picks the hint by comparing the string with the phone literal, so both
                    ' copies of that pattern must be kept identical or phone errors get the e-mail
                    ' hint.
                    If patternToCheck = "^1\-\d{7}$|^[45689]\d\-\d{6}$|^[45689]\d\-\d{7}$|^[237][1-9]\-\d{6}$|^[237][1-9]\-\d{7}$|^[237]0\-\d{7}$" Then
                        ToolTip1.SetToolTip(editK_EFC, "A telefonszám formátumának illeszkednie kell valamely mintához: 1-1234567, 23-123456, 70-1234567")
                    Else
                        ToolTip1.SetToolTip(editK_EFC, "Szabályos e-mail cím pl.: valaki@valami.hu")
                    End If
                End If
            Else
                editK_EFC.BackColor = SystemColors.Window
                ToolTip1.SetToolTip(editK_EFC, "")
            End If
        End With

        Return _IsValid
    End Function

    ''' <summary>
    ''' Recalculates the fee from the controls and shows it: base fee, extra services, total and, in mode "C", the
    ''' shipment's total with the other parcels under the same leader. Zeros when no fee can be calculated.
    ''' </summary>
    Private Sub VisualCalc()
        ' ResetForm runs in Load before ResultXml exists, and its resets fire the handlers that call this.
        If ResultXml Is Nothing OrElse ResultXml.DocumentElement Is Nothing OrElse xmlDijtablazat Is Nothing OrElse DijszamitasInLoad Then Exit Sub
        ' Both fees stay 0 when DoCalc fails, so the three labels then show zeros.
        Dim alapdij, dij As Integer
        If DoCalc() Then
            alapdij = CInt(Val(ResultXml.DocumentElement.SelectSingleNode("alapdij").InnerText))
            dij = CInt(Val(ResultXml.DocumentElement.SelectSingleNode("dij").InnerText))
        End If
        labelAlapdij.Text = alapdij.ToString()
        labelSzolgdij.Text = (dij - alapdij).ToString()
        labelOsszesen.Text = dij.ToString()
        Dim szallitmany As Double = dij
        ' The shipment total adds dij_osszesen of the other parcels under IDv; for a new parcel
        ' sajat is 0, and If turns an empty Nothing sum into 0. For example, dij 1200 with others
        ' 800 and 500 shows 2500.
        If dij > 0 AndAlso MegalapodasRow.dsz_mod.Equals("C") AndAlso IDv > 0 Then
            Dim sajat As Integer = If(IsNew, 0, CInt(Val(IDk)))
            szallitmany += If((From k In DbManager.DbContext.kuldemenyek Where k.id_vezer = IDv And k.id <> sajat Select k.dij_osszesen).Sum, 0)
        End If
        labelSzallitmanyDij.Text = szallitmany.ToString()
    End Sub

    Private Function DoCalc() As Boolean
        Dim _IsValid As Boolean = False
        Dim sOsszSuly As System.Nullable(Of Integer)

        Dim DijszamitasOK As Boolean = False
        ' Returns False while loading without touching ResultXml.
        If DijszamitasInLoad Then Return _IsValid

        With ResultXml.DocumentElement
            DijszamitasOK = CheckDijszamitas()

            ' Zeroing the fee nodes keeps a fee from an earlier valid state from staying in
            ' ResultXml.
            If Not DijszamitasOK Then
                .SelectSingleNode("alapdij").InnerText = "0"
                .SelectSingleNode("dij").InnerText = "0"
            Else
                ' The name of the weight node comes from the text box's Tag.
                .SelectSingleNode(editSuly.Tag).InnerText = editSuly.Text

                ' For type "V", the weights of the other parcels under IDv are summed, leaving out
                ' the row whose id is IDv. The total plus this weight is stored in osszsuly, which
                ' is created on first use; for example 300 + 200 stored and 150 entered gives
                ' "650".
                If flagTipus = "V" Then
                    sOsszSuly = (From k In DbManager.DbContext.kuldemenyek _
                                    Where (k.id_vezer = IDv) And (k.id <> IDv) And (k.id_vezer > 0)
                                    Select k.suly).Sum
                    If sOsszSuly Is Nothing Then sOsszSuly = 0
                    If .SelectNodes("osszsuly").Count = 0 Then
                        .AppendChild(ResultXml.CreateElement("osszsuly")).InnerText = ""
                    End If

                    .SelectSingleNode("osszsuly").InnerText = (sOsszSuly + CInt(Val(editSuly.Text))).ToString
                End If

                ' All inputs are written before ReCalcDij reads ResultXml, and its result becomes
                ' the return value.
                FillXmlFromControls(Me, ResultXml.DocumentElement)

                .SelectSingleNode("tobbkuld").InnerText = If(Not CheckTobbKuld(), "0", "1")

                _IsValid = AppManager.ReCalcDij(ResultXml, xmlDijtablazat, flagTipus)
            End If
        End With

        Return _IsValid

    End Function

    ''' <summary>
    ''' Walks the whole control tree. It writes only CheckBox, TextBox and RadioButton controls
    ''' whose direct parent is one of the four frames, choosing the target node by Tag. Every target
    ''' node must already exist in xmlResRoot, since its InnerText is set without a Nothing check.
    ''' </summary>
    Private Sub FillXmlFromControls(ByRef parent As Control, ByRef xmlResRoot As XmlElement)
        Dim ctr As Control


        For Each ctr In parent.Controls
            If TypeName(ctr) <> "Timer" Then
                If (ctr.Parent Is frameDijszamitas Or ctr.Parent Is frameK_EFC Or ctr.Parent Is frameK_ENY Or ctr.Parent Is frameK_UV) And _
                    (ctr.GetType().Name = "CheckBox" Or ctr.GetType().Name = "TextBox" Or ctr.GetType().Name = "OptionButton" Or ctr.GetType().Name = "RadioButton") Then
                    Select Case ctr.Tag
                        Case "K_ENY"
                            ' An unchecked amount is written as "0" whatever the text box holds.
                            xmlResRoot.SelectSingleNode("K_ENY_OSSZEG").InnerText = If(cbK_ENY.Checked, editK_ENY.Text, "0")
                        Case "K_UV"
                            xmlResRoot.SelectSingleNode("K_UV_OSSZEG").InnerText = If(cbK_UV.Checked, editK_UV.Text, "0")
                        Case "K_EFC"
                            ' "T" stands for the first radio button (phone), "E" for the other;
                            ' both nodes are emptied when the box is unchecked.
                            xmlResRoot.SelectSingleNode("K_EFC_TIPUS").InnerText = If(cbK_EFC.Checked, If(_rbK_EFC_0.Checked, "T", "E"), "")
                            xmlResRoot.SelectSingleNode("K_EFC_ADAT").InnerText = If(cbK_EFC.Checked, editK_EFC.Text, "")
                        Case "K_AA"
                            xmlResRoot.SelectSingleNode("K_AA").InnerText = If(cbK_AA.Checked, "1", "0")
                        Case "K_UK"
                            xmlResRoot.SelectSingleNode("K_UK").InnerText = If(cbK_UK.Checked, "1", "0")
                        ' Here the Tag itself is the node name, and DirectCast requires that only
                        ' CheckBoxes carry these tags.
                        Case "K_SKZ", "K_TEV", "K_TOR", "K_DU", "K_MSZ", "K_TER", "K_BER"
                            xmlResRoot.SelectSingleNode(ctr.Tag).InnerText = If(DirectCast(ctr, CheckBox).Checked, "1", "0")
                    End Select
                End If
            End If
            ' Recurses whether or not the control matched, so controls nested inside the frames
            ' are reached.
            If (ctr.Controls.Count > 0) Then FillXmlFromControls(ctr, xmlResRoot)
        Next ctr

    End Sub

End Class

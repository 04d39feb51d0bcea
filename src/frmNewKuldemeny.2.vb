' Partial form that parses a supplied XML string into xmlDijtablazat, opens itself modally through
' MyShow, and copies values from ResultXml into its checkboxes and text boxes in SetDijszamitas.
' MyShow stores its arguments in form-level fields (IDfj, IDk, IsNew, IsMultiSelect,
' MegalapodasRow, LastKuldmeny, IsLoadLastCimhely) before calling ShowDialog, so any code that
' runs while the dialog is open already sees them. SetDijszamitas raises DijszamitasInLoad while
' it changes controls and lowers it at the end. It needs ResultXml to hold a document with a root
' element.
Partial Class frmNewKuldemeny
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set from the K_DU element in SetDijszamitas like the other cbK_ checkboxes.
    ''' </summary>
    Public WithEvents cbK_DU As CheckBox
    ''' <summary>
    ''' Hidden by MyShow whenever more than one id is passed in iIDk.
    ''' </summary>
    Public WithEvents btnPluszCsomag As Button
    Public WithEvents lblCimzetKuldText As Label
    Public WithEvents lblCimzetKuldCounter As Label

#Region "Property"
#End Region
#Region "Calculator"
    ''' <summary>
    ''' Replaces xmlDijtablazat with a new document and parses iXML into it; on a parse error it
    ''' shows two message boxes and returns normally rather than rethrowing.
    ''' </summary>
    Sub InitCalculator(ByRef iXML As String)

        ' The old document is discarded before parsing, so after a failed load the field still
        ' refers to this new instance, not the previous content.
        xmlDijtablazat = New Xml.XmlDocument

        Try
            Call xmlDijtablazat.LoadXml(iXML)

        Catch ex As Exception
            MsgBox("XML betöltési hiba (díjtáblázat):" & ex.Message)
            ' The second box adds the stack trace and uses the critical icon.
            MsgBox("Hiba az alkalmazás futása során!" & vbCr & ex.Message & ":   " & ex.StackTrace, vbCritical, "Alkalmazás hiba")

        End Try
    End Sub
#End Region
    ''' <summary>
    ''' Stores its arguments in form fields, shows the form modally and returns its DialogResult;
    ''' having no As clause, the function's return type is Object.
    ''' </summary>
    Public Function MyShow(ByRef iIDfj As Int32, ByRef iIDk As String, ByVal bIsNew As Boolean, ByRef iParent As Form, Optional ByVal CimhelySource As kuldemenyek = Nothing)

        IDfj = iIDfj
        IsNew = bIsNew
        IDk = iIDk
        ' iIDk is a comma-separated id list: "12,15" splits into 2 parts, so multi-select is True;
        ' "12" or an empty string split into 1 part, so it is False.
        IsMultiSelect = IDk.Split(",").Count > 1
        MegalapodasRow = DbManager_Megallapodasok.GetMegallapodasByFeladoJegyzekId(iIDfj)
        ' Loads the related irasvedett_adatok entity now, so it can be read from MegalapodasRow
        ' while the dialog is open.
        MegalapodasRow.irasvedett_adatokReference.Load()
        btnPluszCsomag.Visible = Not IsMultiSelect
        ' Without a source, LastKuldmeny and IsLoadLastCimhely keep whatever values they already
        ' had.
        If Not CimhelySource Is Nothing Then
            LastKuldmeny = CimhelySource
            IsLoadLastCimhely = True
        End If
        ' Blocks until the form closes; DialogResult is read after that.
        Me.ShowDialog()
        Return Me.DialogResult

    End Function
#Region "Díjszámítás"
    ''' <summary>
    ''' Copies the calculation result in ResultXml's root element into the form's controls, or
    ''' resets them to defaults when the root has no children.
    ''' </summary>
    Private Sub SetDijszamitas()
        Dim calcElem As Xml.XmlElement = ResultXml.DocumentElement
        DijszamitasInLoad = True
        ' With children present, every element read below must exist: SelectSingleNode returns
        ' Nothing for a missing name, and reading InnerText on it throws.
        If calcElem.HasChildNodes Then

            editSuly.Text = calcElem.SelectSingleNode("suly").InnerText
            ' K_AA counts only as the exact text "1", while the other flags use CInt > 0: "2"
            ' leaves cbK_AA unchecked but checks cbK_SKZ. An empty or non-numeric value makes CInt
            ' throw.
            If calcElem.SelectSingleNode("K_AA").InnerText = "1" Then
                cbK_AA.CheckState = CheckState.Checked
            Else
                cbK_AA.CheckState = CheckState.Unchecked
            End If
            If CInt(calcElem.SelectSingleNode("K_SKZ").InnerText) > 0 Then
                cbK_SKZ.CheckState = CheckState.Checked
            Else
                cbK_SKZ.CheckState = CheckState.Unchecked
            End If
            If CInt(calcElem.SelectSingleNode("K_TEV").InnerText) > 0 Then
                cbK_TEV.CheckState = CheckState.Checked
            Else
                cbK_TEV.CheckState = CheckState.Unchecked
            End If

            If CInt(calcElem.SelectSingleNode("K_TOR").InnerText) > 0 Then
                cbK_TOR.CheckState = CheckState.Checked
            Else
                cbK_TOR.CheckState = CheckState.Unchecked
            End If
            If CInt(calcElem.SelectSingleNode("K_DU").InnerText) > 0 Then
                cbK_DU.CheckState = CheckState.Checked
            Else
                cbK_DU.CheckState = CheckState.Unchecked
            End If
            If CInt(calcElem.SelectSingleNode("K_MSZ").InnerText) > 0 Then
                cbK_MSZ.CheckState = CheckState.Checked
            Else
                cbK_MSZ.CheckState = CheckState.Unchecked
            End If
            If CInt(calcElem.SelectSingleNode("K_TER").InnerText) > 0 Then
                cbK_TER.CheckState = CheckState.Checked
            Else
                cbK_TER.CheckState = CheckState.Unchecked
            End If
            If CInt(calcElem.SelectSingleNode("K_BER").InnerText) > 0 Then
                cbK_BER.CheckState = CheckState.Checked
            Else
                cbK_BER.CheckState = CheckState.Unchecked
            End If
            If CInt(calcElem.SelectSingleNode("K_UK").InnerText) > 0 Then
                cbK_UK.CheckState = CheckState.Checked
            Else
                cbK_UK.CheckState = CheckState.Unchecked
            End If

            ' The amount text is shown as is and also decides the checkbox: "0" unchecks cbK_ENY
            ' but leaves "0" in the box; "1500" checks it.
            editK_ENY.Text = calcElem.SelectSingleNode("K_ENY_OSSZEG").InnerText
            If CInt(editK_ENY.Text) > 0 Then
                cbK_ENY.CheckState = CheckState.Checked
            Else
                cbK_ENY.CheckState = CheckState.Unchecked
            End If
            editK_UV.Text = calcElem.SelectSingleNode("K_UV_OSSZEG").InnerText
            If CInt(editK_UV.Text) > 0 Then
                cbK_UV.CheckState = CheckState.Checked
            Else
                cbK_UV.CheckState = CheckState.Unchecked
            End If

            ' An empty K_EFC_TIPUS unchecks cbK_EFC and leaves editK_EFC and the radio buttons as
            ' they were; "T" selects _rbK_EFC_0 and any other non-empty text selects _rbK_EFC_1.
            If calcElem.SelectSingleNode("K_EFC_TIPUS").InnerText <> "" Then
                cbK_EFC.CheckState = CheckState.Checked
                If calcElem.SelectSingleNode("K_EFC_TIPUS").InnerText = "T" Then
                    _rbK_EFC_0.Checked = True
                Else
                    _rbK_EFC_1.Checked = True
                End If
                editK_EFC.Text = calcElem.SelectSingleNode("K_EFC_ADAT").InnerText

            Else
                cbK_EFC.CheckState = CheckState.Unchecked

            End If

        Else
            ' Defaults when the root is empty: weight "0", every option unchecked, amount fields
            ' cleared and the first EFC radio button selected.
            editSuly.Text = "0"
            cbK_AA.Checked = False
            cbK_SKZ.Checked = False
            cbK_TEV.Checked = False
            cbK_TOR.Checked = False
            cbK_DU.Checked = False
            cbK_MSZ.Checked = False
            cbK_TER.Checked = False
            cbK_BER.Checked = False
            cbK_UK.Checked = False
            cbK_ENY.Checked = False
            editK_ENY.Text = ""
            cbK_UV.Checked = False
            editK_UV.Text = ""
            cbK_EFC.Checked = False
            _rbK_EFC_0.Checked = True
            editK_EFC.Text = ""
        End If
        ' Applies the same values a second time through the Checked property instead of
        ' CheckState; for two-state checkboxes both set the same final state.
        If calcElem.HasChildNodes Then
            editSuly.Text = calcElem.SelectSingleNode("suly").InnerText
            If calcElem.SelectSingleNode("K_AA").InnerText = "1" Then
                cbK_AA.Checked = True
            Else
                cbK_AA.Checked = False
            End If
            If CInt(calcElem.SelectSingleNode("K_SKZ").InnerText) > 0 Then
                cbK_SKZ.Checked = True
            Else
                cbK_SKZ.Checked = False
            End If
            If CInt(calcElem.SelectSingleNode("K_TEV").InnerText) > 0 Then
                cbK_TEV.Checked = True
            Else
                cbK_TEV.Checked = False
            End If

            If CInt(calcElem.SelectSingleNode("K_TOR").InnerText) > 0 Then
                cbK_TOR.Checked = True
            Else
                cbK_TOR.Checked = False
            End If
            If CInt(calcElem.SelectSingleNode("K_DU").InnerText) > 0 Then
                cbK_DU.Checked = True
            Else
                cbK_DU.Checked = False
            End If
            If CInt(calcElem.SelectSingleNode("K_MSZ").InnerText) > 0 Then
                cbK_MSZ.Checked = True
            Else
                cbK_MSZ.Checked = False
            End If
            If CInt(calcElem.SelectSingleNode("K_TER").InnerText) > 0 Then
                cbK_TER.Checked = True
            Else
                cbK_TER.Checked = False
            End If
            If CInt(calcElem.SelectSingleNode("K_BER").InnerText) > 0 Then
                cbK_BER.Checked = True
            Else
                cbK_BER.Checked = False
            End If
            If CInt(calcElem.SelectSingleNode("K_UK").InnerText) > 0 Then
                cbK_UK.Checked = True
            Else
                cbK_UK.Checked = False
            End If


            editK_ENY.Text = calcElem.SelectSingleNode("K_ENY_OSSZEG").InnerText
            If CInt(editK_ENY.Text) > 0 Then
                cbK_ENY.Checked = True
            Else
                cbK_ENY.Checked = False
            End If
            editK_UV.Text = calcElem.SelectSingleNode("K_UV_OSSZEG").InnerText
            If CInt(editK_UV.Text) > 0 Then
                cbK_UV.Checked = True
            Else
                cbK_UV.Checked = False
            End If

            If calcElem.SelectSingleNode("K_EFC_TIPUS").InnerText <> "" Then
                cbK_EFC.Checked = True
                If calcElem.SelectSingleNode("K_EFC_TIPUS").InnerText = "T" Then
                    _rbK_EFC_0.Checked = True
                Else
                    _rbK_EFC_1.Checked = True
                End If
                editK_EFC.Text = calcElem.SelectSingleNode("K_EFC_ADAT").InnerText
            Else
                cbK_EFC.Checked = False
            End If

        Else
            ' Same defaults as the first empty-root branch, written through CheckState.
            editSuly.Text = "0"
            cbK_AA.CheckState = CheckState.Unchecked
            cbK_SKZ.CheckState = CheckState.Unchecked
            cbK_TEV.CheckState = CheckState.Unchecked
            cbK_TOR.CheckState = CheckState.Unchecked
            cbK_DU.CheckState = CheckState.Unchecked
            cbK_MSZ.CheckState = CheckState.Unchecked
            cbK_TER.CheckState = CheckState.Unchecked
            cbK_BER.CheckState = CheckState.Unchecked
            cbK_UK.CheckState = CheckState.Unchecked
            cbK_ENY.CheckState = CheckState.Unchecked
            editK_ENY.Text = ""
            cbK_UV.CheckState = CheckState.Unchecked
            editK_UV.Text = ""
            cbK_EFC.CheckState = CheckState.Unchecked
            _rbK_EFC_0.Checked = True
            editK_EFC.Text = ""
        End If
        ' Cleared only on normal completion; an exception above leaves the flag True.
        DijszamitasInLoad = False
    End Sub


#End Region

End Class

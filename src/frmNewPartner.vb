''' <summary>
''' A dialog form for creating a new partner record or editing an existing one; the ID passed to
''' MyShow decides which, and 0 means a new partner. On load it stores each text box's original
''' background colour in its Tag, fills the fields when editing, and runs CheckForm, which paints
''' invalid fields with AppManager.errorColor and restores valid ones from the Tag. Typing a postal
''' code or a settlement queries DbManager and fills cmbIrszTelep with "code settlement" entries,
''' and picking an entry splits it back into both boxes. The editFieldInChange flag stops these
''' programmatic text changes from starting further lookups. btnOK repeats the validation, rejects
''' duplicate partner codes and saves through DbManager_Partnerek.
''' </summary>
Friend Class frmNewPartner
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Partner ID: 0 means a new partner, and a positive value is the ID of the partner loaded for
    ''' editing.
    ''' </summary>
    Dim IDp As Integer
    Dim ModalResult As System.Windows.Forms.DialogResult
    ''' <summary>
    ''' Set while handlers write into txbIrsz or txbTelepules, so that the TextChanged those writes
    ''' raise does not run another database lookup.
    ''' </summary>
    Dim editFieldInChange As Boolean
    Const errorColor As Integer = 8421631

    ''' <summary>
    ''' The record that gets saved: a new partnerek when IDp is 0, otherwise the one reloaded from
    ''' the database by ID.
    ''' </summary>
    Dim drPartner As partnerek
    Dim dtPartner As List(Of partnerek)

    ''' <summary>
    ''' IDp must be set before ShowDialog, because the Load handler reads it to decide whether to
    ''' fill the fields. The result is OK only after a successful save.
    ''' </summary>
    Public Function MyShow(ByVal iIDp As Integer, ByVal iParent As System.Windows.Forms.Form) As System.Windows.Forms.DialogResult
        IDp = iIDp
        ShowDialog()
        Return Me.DialogResult
    End Function
    Private Sub btnCancel_Click(ByVal eventSender As System.Object, _
                                ByVal eventArgs As System.EventArgs) _
                                Handles btnCancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
        Me.Dispose()
    End Sub
	''' <summary>
	''' Each failing check overwrites errorMessage, so only the last failure's text is shown. For
	''' example, a 2-character name plus a 3-digit postal code reports only the postal code message.
	''' </summary>
	Private Sub btnOK_Click(ByVal eventSender As System.Object, _
                            ByVal eventArgs As System.EventArgs) _
                            Handles btnOK.Click

        ' Az összes mező formájának ellenőrzése, ha hiba van, elmondja, hogy mi az 

        Dim errorMessage As String = String.Empty
        Dim partnerkod As String
        Dim resultCheckData As Boolean
        Dim partnerbe As Boolean
        Dim partnerSzures As New List(Of partnerek)

        resultCheckData = True

        ' Minden adat megléte
        If txbNev.Text.Length < 3 Then
            errorMessage = "Név nem megfelelő! (min. 3 karakter)"
            resultCheckData = False
        End If
        If txbIrsz.Text.Length <> 4 Then
            errorMessage = "Irányítószám nem megfelelő! (4 számjegy)"
            resultCheckData = False
        End If

        If txbTelepules.Text.Length < 2 Then
            errorMessage = "Település nem megfelelő! (min. 3 karakter)"
            resultCheckData = False
        End If

        If txbUtca.Text.Length < 3 Then
            errorMessage = "Cím nem megfelelő! (min. 3 karakter)"
            resultCheckData = False
        End If


        If Not String.IsNullOrEmpty(txbEmail.Text) Then
            ' Rejects any nonzero GetPos result. CheckForm tests the same pattern but colours the
            ' box only when the result is -1.
            If GetPos(txbEmail.Text, "^(([^<>()[\]\\.,;:\s@\""]+(\.[^<>()[\]\\.,;:\s@\""]+)*)|(\"".+\""))@((\[[0-9]{1,3}\.[0-9]{1,3}\.[0-9]{1,3}\.[0-9]{1,3}\])|(([a-zA-Z\-0-9]+\.)+[a-zA-Z]{2,}))$") <> 0 Then
                errorMessage = "E-mail cím nem megfelelő!"
                resultCheckData = False
            End If
        End If

        If Not String.IsNullOrEmpty(txbTelefon.Text) Then
            ' Accepts forms such as 1-1234567, 23-123456 or 70-1234567: a prefix, a hyphen, then 6
            ' or 7 digits.
            If GetPos(txbTelefon.Text, "^1\-\d{7}$|^[45689]\d\-\d{6}$|^[45689]\d\-\d{7}$|^[237][1-9]\-\d{6}$|^[237][1-9]\-\d{7}$|^[237]0\-\d{7}$") <> 0 Then
                errorMessage = "Telefonszám nem megfelelő!"
                resultCheckData = False
            End If
        End If

        ' Non-short-circuit And, so CheckForm always runs and refreshes the red highlighting even
        ' when an earlier check already failed.
        resultCheckData = resultCheckData And CheckForm()

		If resultCheckData = False Then

            ' Reached when only CheckForm failed, for example when the postal code and settlement
            ' pair is not in the lookup table. In that case the generic "red fields" message is
            ' shown.
            If String.IsNullOrEmpty(errorMessage) Then
                errorMessage = "A pirossal jelölt mezők helyes kitöltése kötelező!"
            End If

            MsgBox(errorMessage, MsgBoxStyle.Critical, "Partner adatok rögzítése")
        Else

            ' Ha ez egy új partner, akkor megnézzük, hogy a megadott partnerkóddal létezik-e már valaki
            partnerkod = txbPartnerKod.Text

            partnerbe = False
            ' An empty partner code skips the uniqueness check entirely. A new partner is compared
            ' against every existing record, while an edited one excludes its own ID.
            If Not String.IsNullOrEmpty(partnerkod) Then
                If IDp = 0 Then
                    If DbManager_Partnerek.GetPartnerByPartnerKod(partnerkod) IsNot Nothing Then
                        partnerbe = True
                    End If
                Else
                    If DbManager_Partnerek.GetDataWithOutIdByPartnerKod(partnerkod, IDp) IsNot Nothing Then
                        partnerbe = True
                    End If
                End If
            End If

            If partnerbe Then
                MsgBox("A megadott partnerkód már létezik!", MsgBoxStyle.Critical, "Partner adatok rögzítése")
                ' Leaves the dialog open so that the code can be corrected.
                Exit Sub
            End If

            ' Ha idáig eljutunk, akkor rögzítjük a partnert , ha nincs azonosító, akkor új partner, ha van ID-je, akkor módosítás
            If IDp = 0 Then
                drPartner = New partnerek
            Else
                ' Reloads the stored record so that fields not shown on the form keep their values
                ' when the visible ones are overwritten below.
                drPartner = DbManager_Partnerek.GetPartnerByID(IDp)
            End If

            With drPartner

                .nev = txbNev.Text
                .irsz = txbIrsz.Text
                .telepules = txbTelepules.Text
                .cim = txbUtca.Text
                .email = txbEmail.Text
                .telefon = txbTelefon.Text
                .ugyfeladat1 = txbUgyfelAdat1.Text
                .ugyfeladat2 = txbUgyfelAdat2.Text
                .partnerkod = txbPartnerKod.Text

            End With

            Try
                DbManager_Partnerek.SavePartner(drPartner)
            Catch ex As Exception
                Throw ex
            End Try

            If IDp = 0 Then
                MsgBox("Partner felvitele megtörtént", MsgBoxStyle.Information, "Partner adatok rögzítése")
            Else
                MsgBox("Partner módosítása megtörtént", MsgBoxStyle.Information, "Partner adatok rögzítése")
            End If
            ' Setting OK here is what MyShow returns to the caller.
            DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
            Me.Dispose()
        End If

	End Sub

    ''' <summary>
    ''' Only the name, postal code, settlement, address and the pair lookup affect the return value.
    ''' Invalid e-mail or phone values are only coloured, and btnOK rejects them separately.
    ''' </summary>
    Private Function CheckForm() As Boolean
        ' Végigmegyünk az állapotsoron és leellenőrizzük, hogy minden rendben van-e

        Dim resultCheckData As Boolean
        Dim listIrszam As List(Of irszam)

        resultCheckData = True

        If txbNev.Text.Length < 3 Then
            resultCheckData = False
            txbNev.BackColor = AppManager.errorColor
        Else
            ' Valid fields get back the colour that the Load handler saved in Tag as an OLE colour
            ' integer.
            txbNev.BackColor = System.Drawing.ColorTranslator.FromOle(CInt(txbNev.Tag))
        End If
        If GetPos(txbIrsz.Text, "^\d{4}$") <> 0 Then
            txbIrsz.BackColor = AppManager.errorColor
            resultCheckData = False
        Else
            txbIrsz.BackColor = System.Drawing.ColorTranslator.FromOle(CInt(txbIrsz.Tag))
        End If
        If txbTelepules.Text.Length < 2 Then
            resultCheckData = False
            txbTelepules.BackColor = AppManager.errorColor
            cmbIrszTelep.BackColor = AppManager.errorColor
        Else
            txbTelepules.BackColor = System.Drawing.ColorTranslator.FromOle(CInt(txbTelepules.Tag))
        End If

        ' Jelöljük, hogy az irányítószám település pár létezik-e
        If txbIrsz.Text.Length = 4 And txbTelepules.Text.Length >= 2 Then
            listIrszam = New List(Of irszam)
            listIrszam = DbManager.GetSzolgByTelepulesAndIrSzam(txbIrsz.Text, txbTelepules.Text)
            If listIrszam.Count = 0 Then
                txbIrsz.BackColor = AppManager.errorColor
                txbTelepules.BackColor = AppManager.errorColor
                cmbIrszTelep.BackColor = AppManager.errorColor
                resultCheckData = False
            Else
                txbIrsz.BackColor = System.Drawing.ColorTranslator.FromOle(CInt(txbIrsz.Tag))
                ' The combo is restored with the postal code box's saved colour, because its own
                ' Tag is never set.
                cmbIrszTelep.BackColor = System.Drawing.ColorTranslator.FromOle(CInt(txbIrsz.Tag))
                txbTelepules.BackColor = txbIrsz.BackColor
            End If
        Else
            txbIrsz.BackColor = AppManager.errorColor
            cmbIrszTelep.BackColor = AppManager.errorColor
            resultCheckData = False
        End If

        If txbUtca.Text.Length < 3 Then
            resultCheckData = False
            txbUtca.BackColor = AppManager.errorColor
        Else
            txbUtca.BackColor = System.Drawing.ColorTranslator.FromOle(CInt(txbUtca.Tag))
        End If

        ' Trimming can change Text and raise TextChanged, which calls CheckForm again. The second
        ' pass finds nothing left to trim.
        txbEmail.Text = Trim(txbEmail.Text)

        txbEmail.BackColor = System.Drawing.ColorTranslator.FromOle(CInt(txbEmail.Tag))
        If txbEmail.Text <> "" Then
            ' Email címnél
            If GetPos(txbEmail.Text, "^(([^<>()[\]\\.,;:\s@\""]+(\.[^<>()[\]\\.,;:\s@\""]+)*)|(\"".+\""))@((\[[0-9]{1,3}\.[0-9]{1,3}\.[0-9]{1,3}\.[0-9]{1,3}\])|(([a-zA-Z\-0-9]+\.)+[a-zA-Z]{2,}))$") = -1 Then
                txbEmail.BackColor = AppManager.errorColor
            Else
                txbEmail.BackColor = System.Drawing.ColorTranslator.FromOle(CInt(txbEmail.Tag))
            End If
        End If

        txbTelefon.Text = Trim(txbTelefon.Text)

        txbTelefon.BackColor = System.Drawing.ColorTranslator.FromOle(CInt(txbTelefon.Tag))
        If txbTelefon.Text <> "" Then
            ' Telefonszámnál
            If GetPos(txbTelefon.Text, "^1\-\d{7}$|^[45689]\d\-\d{6}$|^[45689]\d\-\d{7}$|^[237][1-9]\-\d{6}$|^[237][1-9]\-\d{7}$|^[237]0\-\d{7}$") = -1 Then
                txbTelefon.BackColor = AppManager.errorColor
            Else
                txbTelefon.BackColor = System.Drawing.ColorTranslator.FromOle(CInt(txbTelefon.Tag))
            End If
        End If

        CheckForm = resultCheckData
    End Function

    ''' <summary>
    ''' Combo entries are built as "code settlement", so for "1051 Budapest" Left(…,4) gives "1051"
    ''' and dropping the first 5 characters gives "Budapest".
    ''' </summary>
    Private Sub cmbIrszTelep_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbIrszTelep.SelectedIndexChanged

        ' Without this flag, each assignment below would start a settlement lookup and rebuild the
        ' combo being read.
        editFieldInChange = True

        txbIrsz.Text = Microsoft.VisualBasic.Left(cmbIrszTelep.Text, 4)
        txbTelepules.Text = Microsoft.VisualBasic.Right(cmbIrszTelep.Text, Len(cmbIrszTelep.Text) - 5)

        editFieldInChange = False
        CheckForm()

    End Sub

    Private Sub editData_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) _
        Handles txbNev.TextChanged, txbIrsz.TextChanged, txbTelepules.TextChanged, txbUtca.TextChanged, txbEmail.TextChanged, txbTelefon.TextChanged

        Dim listIrszam As New List(Of irszam)
        Dim thisIrszam As irszam
        Dim thisListIrszam As irszam
        Dim thisField As String
        Dim irszSentWithTelepules As Boolean

        ' The guard skips lookups for text set by code, but CheckForm at the end still runs on
        ' every change.
        If editFieldInChange = False Then
            editFieldInChange = True

            thisField = CType(eventSender, System.Windows.Forms.TextBox).Name

            Select Case thisField

                Case txbIrsz.Name

                    ' Fires once the fourth digit is typed. It rebuilds the combo with every
                    ' settlement for that code and copies the first one into txbTelepules.
                    If txbIrsz.Text.Length = 4 Then     ' Ha négy karaktere van
                        cmbIrszTelep.Items.Clear()
                        listIrszam = DbManager.ListTelepulesByIranyitoszam(txbIrsz.Text)
                        For Each thisIrszam In listIrszam
                            If cmbIrszTelep.Items.Count = 0 Then    ' Beállítom az alapértelmezetten első elemet
                                txbTelepules.Text = thisIrszam.telepules
                            End If
                            cmbIrszTelep.Items.Add(thisIrszam.irsz & " " & thisIrszam.telepules)
                        Next
                    End If

                Case txbTelepules.Name

                    If Not String.IsNullOrEmpty(txbTelepules.Text) Then
                        cmbIrszTelep.Items.Clear()
                        irszSentWithTelepules = False
                        ' Tries the exact code and settlement pair first. Only if none is found
                        ' does it fall back to a name-similarity search, which fills the combo but
                        ' leaves the postal code untouched.
                        listIrszam = DbManager.GetSzolgByTelepulesAndIrSzam(txbIrsz.Text, GetReplacedText(txbTelepules.Text))
                        If listIrszam.Count > 0 Then
                            irszSentWithTelepules = True
                        Else
                            listIrszam = DbManager.ListTelepulesByLikeNev(GetReplacedText(txbTelepules.Text))
                        End If
                        If listIrszam.Count > 0 Then
                            For Each thisListIrszam In listIrszam
                                ' Only an exact pair match overwrites the postal code, and only
                                ' from the first result.
                                If cmbIrszTelep.Items.Count = 0 And irszSentWithTelepules Then
                                    txbIrsz.Text = thisListIrszam.irsz
                                End If
                                cmbIrszTelep.Items.Add(thisListIrszam.irsz & " " & thisListIrszam.telepules)
                            Next
                        End If
                    End If


            End Select

            editFieldInChange = False

        End If

        CheckForm()

    End Sub

    ''' <summary>
    ''' Keys below 32 (control keys such as backspace) always pass. Postal code accepts only digits
    ''' 48–57, and phone also accepts 45, the hyphen. Typing "a" (97) into the postal code gives 0,
    ''' and the key is swallowed.
    ''' </summary>
    Private Sub editData_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) _
        Handles txbIrsz.KeyPress, txbTelefon.KeyPress

        Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))

        Select Case CType(eventSender, System.Windows.Forms.TextBox).Name

            Case txbIrsz.Name

                If KeyAscii >= 32 And (KeyAscii < 48 Or KeyAscii > 57) Then
                    KeyAscii = 0
                End If

            Case txbTelefon.Name

                If KeyAscii >= 32 And (KeyAscii < 48 Or KeyAscii > 57) And KeyAscii <> 45 Then
                    KeyAscii = 0
                End If

        End Select

        ' Runs before the key reaches the box, so it sees the old text. The TextChanged that
        ' follows re-checks with the new text.
        CheckForm()

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            ' Handled stops the rejected character from being inserted.
            eventArgs.Handled = True
        End If

    End Sub

    Private Sub frmNewPartner_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' Ha üres szöveg, akkor pirossal kerettel jelezzük

        Dim tbname As System.Windows.Forms.Control
        Dim tempPartner As partnerek

        ' Runs before any CheckForm call, because CheckForm restores colours from these Tags.
        For Each tbname In Controls
            If TypeOf tbname Is TextBox Then
                tbname.Tag = System.Drawing.ColorTranslator.ToOle(tbname.BackColor)
            End If
            ' Sets txbTelepules's Tag explicitly, so it gets a saved colour whether or not it sits
            ' directly in Controls.
            txbTelepules.Tag = System.Drawing.ColorTranslator.ToOle(txbTelepules.BackColor)
        Next tbname

        If IDp > 0 Then     ' Módosításnál

            tempPartner = DbManager_Partnerek.GetPartnerByID(IDp)
            If tempPartner IsNot Nothing Then
                drPartner = tempPartner
                ' Filling the boxes raises TextChanged, so the lookups and the combo contents are
                ' rebuilt from the loaded data.
                FillTextBox()
            End If

        End If

        ToolTip1.SetToolTip(txbEmail, "Szabályos e-mail cím pl.: valaki@valami.hu")
        ToolTip1.SetToolTip(txbTelefon, "A telefonszám formátumának illeszkednie kell valamely mintához: 1-1234567, 23-123456, 70-1234567")

        ' Ellenőrzés
        CheckForm()


    End Sub

    Private Sub FillTextBox()

        txbPartnerKod.Text = drPartner.partnerkod
        txbNev.Text = drPartner.nev
        ' The postal code must be set before the settlement. Its TextChanged writes the first
        ' settlement for that code into txbTelepules, and the next line then overwrites it with
        ' the stored value.
        txbIrsz.Text = drPartner.irsz
        txbTelepules.Text = drPartner.telepules
        txbUtca.Text = drPartner.cim
        txbEmail.Text = drPartner.email
        txbTelefon.Text = drPartner.telefon
        txbUgyfelAdat1.Text = drPartner.ugyfeladat1
        txbUgyfelAdat2.Text = drPartner.ugyfeladat2

    End Sub

End Class

' Runs a modal dialog that creates or edits a feladojegyzekek record. OpenNewJegyzek loads the
' megallapodasok choices, filtered by the irasvedett_adatok id of the existing record or by 0 for
' a new one, and stops with a message if there are none. Otherwise it fills the dependent combos,
' restores either the stored record's values or the last-used combo positions from config, and
' shows the form. btnOK checks the date, builds or reloads the record, saves it and writes the
' chosen combo indices back to config for the next new dialog.
Option Strict Off
Option Explicit On

Friend Class frmNewJegyzek
	Inherits System.Windows.Forms.Form

	Private ModalResult As DialogResult
    Private IDfj As Integer
	Private Const patternFileName As String = "^[A-Za-z0-9]+\.xml$"
	Private IsModify As Boolean
	''' <summary>
	''' Returns the form's DialogResult. It is Cancel when no megallapodas exists or the user
	''' cancels, and OK only after btnOK has saved.
	''' </summary>
	Public Function OpenNewJegyzek(ByRef iIDfj As Integer, ByRef iParent As System.Windows.Forms.Form) As Object
		Dim dt As DataTable = New DataTable
		Dim bres As Boolean
        Dim tmpList As New Dictionary(Of Integer, String)
		' A positive id means modify mode. The references are loaded explicitly so that the
		' navigation properties can be read for the irasvedett_adatok id.
		If (iIDfj > 0) Then
			Dim feladojegyzek = DbManager_FeladoJegyzek.GetFeladoJegyzekById(iIDfj)
			feladojegyzek.megallapodasokReference.Load()
			feladojegyzek.megallapodasok.irasvedett_adatokReference.Load()
			Dim irasvedettAdatId As Integer = feladojegyzek.megallapodasok.irasvedett_adatok.id

            tmpList = DbManager_Megallapodasok.GetMegallapodasokByIrasvedettAdat(irasvedettAdatId)
			IsModify = True
		Else
			tmpList = DbManager_Megallapodasok.GetMegallapodasokByIrasvedettAdat(0)
			IsModify = False
		End If
		' Kept so that SetForModify and btnOK can reload the same record by id.
		IDfj = iIDfj

		If (tmpList.Count > 0) Then
			Me.cmbMegallapodas.DataSource = New BindingSource(tmpList, Nothing)
			bres = True
		Else
			MsgBox("Töltse be az írásvédett adatokat a programba, melyet CD-n, vagy e-mailben továbbítottunk Ön részére." & vbNewLine _
				& "Amennyiben CD-ről kívánja betölteni a fájlt, az Irasvedett_adat mappában fogja megtalálni.", vbExclamation)
			bres = False
		End If

		' Cancel is preset so that closing the window any other way returns Cancel. Only btnOK
		' switches it to OK.
		DialogResult = System.Windows.Forms.DialogResult.Cancel

		If (bres) Then
            If (AppManager.GetConfigData("FUZ_RMIN_FJ", False) = "YES") Then
                AppManager.ShowRagszamMessage()
            End If
			' Called directly so the felado and szamlaszam combos are filled for the current
			' megallapodas before selections are applied.
			cmbMegallapodas_SelectedIndexChanged(cmbMegallapodas, New System.EventArgs())

			If IsModify Then
				' The megallapodas of an existing record cannot change, so its combo is locked.
				cmbMegallapodas.Enabled = False
                SetForModify()
            Else
                cmbMegallapodas.Enabled = True
			End If

            If Not IsModify Then
                Dim feladoPos As Short
                Dim szamlaPos As Short
                Dim megall As Short

                ' Val turns a missing or non-numeric setting into 0, which selects the first item.
                ' The bound checks ignore stale indices: a stored 3 with two items leaves the
                ' selection as it is. The megallapodas is set first because that fires
                ' SelectedIndexChanged, which rebinds the other two combos.
                megall = Val(AppManager.GetConfigData("NEW_FJ_MEGALL_POS", False))
                feladoPos = Val(AppManager.GetConfigData("NEW_FJ_FELADO_POS", False))
                szamlaPos = Val(AppManager.GetConfigData("NEW_FJ_SZAMLA_POS", False))

                If megall < cmbMegallapodas.Items.Count And megall >= 0 Then cmbMegallapodas.SelectedIndex = megall
                If feladoPos < cmbFelado.Items.Count And feladoPos >= 0 Then cmbFelado.SelectedIndex = feladoPos
                If szamlaPos < cmbSzamlaszam.Items.Count And szamlaPos >= 0 Then cmbSzamlaszam.SelectedIndex = szamlaPos

            End If

			Me.ShowDialog()

		End If
		OpenNewJegyzek = DialogResult
	End Function

    Private Sub SetForModify()
        Dim feladoJegyzekListToSave As List(Of feladojegyzekek) = New List(Of feladojegyzekek)

        Dim _feladoJegyzek As feladojegyzekek = DbManager_FeladoJegyzek.GetFeladoJegyzekById(Me.IDfj)
        If _feladoJegyzek Is Nothing Then
            _feladoJegyzek = New feladojegyzekek
        End If

        If Not _feladoJegyzek Is Nothing Then
            Me.cmbMegallapodas.SelectedValue = _feladoJegyzek.megallapodasok.id
            Me.cmbFelado.SelectedValue = _feladoJegyzek.feladok.id
            Me.cmbSzamlaszam.SelectedValue = _feladoJegyzek.szamlaszamok.id
            Me.dtpFeladasDatuma.Value = _feladoJegyzek.datum_feladas
            Me.txtFeladojegyzekNev.Text = _feladoJegyzek.jegyzeknev
        End If
    End Sub

	Private Sub btnCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCancel.Click
		Me.ModalResult = System.Windows.Forms.DialogResult.Cancel
		Me.Close()
	End Sub

	Private Sub btnOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnOK.Click

        Dim selectedId As Integer

		' Today is midnight, so any time today passes, while earlier days are rejected.
		If (Me.dtpFeladasDatuma.Value < Today) Then
			MsgBox("A mai napnál korábbi dátum nem adható meg!")
			Exit Sub
		End If

		Dim feladoJegyzekListToSave As New List(Of feladojegyzekek)
		Dim _feladoJegyzek As feladojegyzekek = Nothing

		' New records get their megallapodas from the combo, the current time as opening time and
		' state "N". Modified records keep these values from the database.
		If Not IsModify Then
			_feladoJegyzek = New feladojegyzekek

			selectedId = Me.cmbMegallapodas.SelectedValue
			_feladoJegyzek.megallapodasok = DbManager.DbContext.megallapodasok.First(Function(p) p.id = selectedId)
			_feladoJegyzek.datum_nyitas = DateTime.Now
			_feladoJegyzek.allapot = "N"
            _feladoJegyzek.e_jegyzek_allapot = "N"

        Else
            _feladoJegyzek = DbManager_FeladoJegyzek.GetFeladoJegyzekById(IDfj)
		End If


		selectedId = Me.cmbFelado.SelectedValue
		_feladoJegyzek.feladok = DbManager.DbContext.feladok.First(Function(p) p.id = selectedId)
		_feladoJegyzek.datum_feladas = Me.dtpFeladasDatuma.Value

		selectedId = Me.cmbSzamlaszam.SelectedValue
		_feladoJegyzek.szamlaszamok = DbManager.DbContext.szamlaszamok.First(Function(p) p.id = selectedId)

		' The filename comes from the NEW_FJ_FILE_POS config value, not from user input.
		_feladoJegyzek.filename = AppManager.GetConfigData("NEW_FJ_FILE_POS", False)
		_feladoJegyzek.jegyzeknev = Me.txtFeladojegyzekNev.Text

        DbManager_FeladoJegyzek.SaveFeladoJegyzek(_feladoJegyzek)

		' The indices are stored after both new and modified saves, and are reused when the next
		' new dialog opens.
		AppManager.SetConfigData("NEW_FJ_MEGALL_POS", Me.cmbMegallapodas.SelectedIndex, False)
		AppManager.SetConfigData("NEW_FJ_FELADO_POS", Me.cmbFelado.SelectedIndex, False)
		AppManager.SetConfigData("NEW_FJ_SZAMLA_POS", Me.cmbSzamlaszam.SelectedIndex, False)

		DialogResult = System.Windows.Forms.DialogResult.OK

		Me.Close()

	End Sub

	''' <summary>
	''' SelectedValue is converted with Convert.ToInt32 to get the megallapodas id. The felado list
	''' is wrapped in a BindingSource, while the szamlaszam list is bound directly.
	''' </summary>
	Private Sub cmbMegallapodas_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbMegallapodas.SelectedIndexChanged
		If (Me.cmbMegallapodas.Items.Count > 0) Then
			Me.cmbFelado.DataSource = New BindingSource((DbManager_Feladok.GetComboBoxSourceFeladokByMegallapodasID(Convert.ToInt32(Me.cmbMegallapodas.SelectedValue))), Nothing)
            Dim listOfAllSzamla = New List(Of szamlaszamok)
            listOfAllSzamla = DbManager_Szamlaszamok.ListSzamlaszamokByMegallapodasId(Convert.ToInt32(Me.cmbMegallapodas.SelectedValue))
			Me.cmbSzamlaszam.DataSource = listOfAllSzamla
		End If
	End Sub

	''' <summary>
	''' Runs inside ShowDialog, after OpenNewJegyzek has set IsModify, so the title and the default
	''' date follow the mode.
	''' </summary>
	Private Sub frmNewJegyzek_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
		If IsModify Then
			Me.Text = "Feladójegyzék módosítása"
		Else
			Me.Text = "Új feladójegyzék nyitása"
			dtpFeladasDatuma.Value = Today
		End If
	End Sub
End Class

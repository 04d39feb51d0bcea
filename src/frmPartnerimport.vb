Imports System.IO
Imports System.Xml
Imports System.Text
Imports System.Data.OleDb

Friend Class frmPartnerimport
	Inherits System.Windows.Forms.Form

	Private WithEvents PartnerImportManager As clsPartnerImportManager

#Region "eseménykezelők"

	''' <summary>
	''' kilépés (mégse-gombra kattintás)
	''' </summary>
	Private Sub btnClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnClose.Click
		Me.Close()
	End Sub

	''' <summary>
	''' visszadja a kiválasztott file tipust
	''' </summary>
	''' <returns>kiválasztott file tipus</returns>
	Private Function KivalasztottFileTipus() As String
		Dim fileTipus As String
		fileTipus = String.Empty
		If rbCsv.Checked Then
			fileTipus = "csv"
		ElseIf rbXml.Checked Then
			fileTipus = "xml"
		ElseIf rbXls.Checked Then
			fileTipus = "xls"
		End If
		Return fileTipus
	End Function

	''' <summary>
	''' file név bekérés
	''' </summary>
	Private Sub btnDlg_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnDlg.Click
		' The format string is used three times, giving a filter such as "csv(*.csv)|*.csv".
		Dim fileTypeFilter As String = Me.KivalasztottFileTipus() & "(*." & Me.KivalasztottFileTipus() & ")|*." & Me.KivalasztottFileTipus()
		'Fájlnév bekérése
		dlgImport.InitialDirectory = My.Application.Info.DirectoryPath
		dlgExport.InitialDirectory = My.Application.Info.DirectoryPath
		dlgImport.Filter = fileTypeFilter
		dlgExport.Filter = fileTypeFilter
		If rbExport.Checked = True Then
			dlgExport.Title = "Kérem adja meg az import állományt!"
			If dlgExport.ShowDialog() = Windows.Forms.DialogResult.OK Then
				editFileName.Text = dlgExport.FileName
			Else
				editFileName.Text = String.Empty
			End If
		Else
			dlgImport.Title = "Kérem adja meg az export állományt!"
			If dlgImport.ShowDialog() = Windows.Forms.DialogResult.OK Then
				editFileName.Text = dlgImport.FileName
			Else
				editFileName.Text = String.Empty
			End If
		End If

		'Dioablozzuk, vagy engedélyezzük a rádiócsoportokat...
		If editFileName.Text <> "" Then
			rbExport.Enabled = False
			rbImport.Enabled = False
			rbCsv.Enabled = False
			rbXml.Enabled = False
			rbXls.Enabled = False
			btnStart.Enabled = True
		Else
			rbExport.Enabled = True
			rbImport.Enabled = True
			rbCsv.Enabled = True
			rbXml.Enabled = True
			rbXls.Enabled = True
			btnStart.Enabled = False
		End If
	End Sub

	Private Sub btnStart_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnStart.Click
		Dim Success As Boolean

		If rbExport.Checked = True Then
			Success = PartnerekExport(editFileName.Text)
		Else
			Success = PartnerekImport(editFileName.Text)
		End If

		Me.LabelProgress.Text = ""

		' The form stays open on failure, so the user can pick another file and retry.
		If Success Then
			Me.Close()
		End If
	End Sub

	Private Sub frmPartnerimport_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' The manager must exist before Start is pressed, because the import and the progress
		' events both go through it.
		Me.PartnerImportManager = New clsPartnerImportManager
	End Sub

	''' <summary>
	''' eseményekre reagáló rutin, mely jelzi, hány rekordot ellenőriztünk az adatbázisbahelyezés ellenőrzése során
	''' </summary>
	''' <param name="RekordSzama">ellenőrzött rekordok száma</param>
	Private Sub PartnerImportManager_EllenorzottRekordokSzama(ByVal RekordSzama As Short) Handles PartnerImportManager.EllenorzottRekordokSzama
		' The count must stay within Minimum..Maximum, which PartnerekImport sets to the number of
		' records before validation starts.
		Me.FolyamatJelzo.Value = RekordSzama
	End Sub

#End Region

#Region "eljárások (export/import)"

	''' <summary>
	''' visszadja a partnerlista egy sorát ';'-jelek közt
	''' </summary>
	Private Function GetCsvLine(ByVal row As partnerek, ByVal index As Integer) As String
		' Ten fields separated by ';', with no header line. The order is record number, nev,
		' telepules, cim, irsz, telefon, email, ugyfeladat1, ugyfeladat2, partnerkod.
		GetCsvLine = AppManager.MakeCSVField(CStr(index)) & ";" & AppManager.MakeCSVField(row.nev) & ";" & AppManager.MakeCSVField(row.telepules) & ";" & AppManager.MakeCSVField(row.cim) & ";" & AppManager.MakeCSVField(row.irsz) & ";" & AppManager.MakeCSVField(row.telefon) & ";" & AppManager.MakeCSVField(row.email) & ";" & AppManager.MakeCSVField(row.ugyfeladat1) & ";" & AppManager.MakeCSVField(row.ugyfeladat2) & ";" & AppManager.MakeCSVField(row.partnerkod)
	End Function

	Private Function ExportCSV(ByVal Filename As String) As Boolean
		Dim DS As System.Collections.Generic.List(Of partnerek)
		Dim SW As StreamWriter
		Dim LastEx As Exception

		Try
			DS = DbManager.DbContext.partnerek.ToList()
			' False overwrites any existing file. Encoding.Default is the system ANSI code page,
			' not UTF-8.
			SW = New StreamWriter(Filename, False, Encoding.Default)
			FolyamatJelzo.Minimum = 0
			FolyamatJelzo.Value = 0
			' Maximum is the partner count, so the per-row increment never passes it. A
			' ProgressBar rejects a Value above Maximum. With no partners the loop does not run
			' and the file is left empty.
			FolyamatJelzo.Maximum = DS.Count
			For Each srec As partnerek In DS
				' The record number is the progress value plus one, so numbers run from 1 to
				' Count. With 3 partners the lines get 1, 2 and 3, and the bar ends at 3, which
				' equals Maximum.
				SW.WriteLine(GetCsvLine(srec, FolyamatJelzo.Value + 1))
				FolyamatJelzo.Value += 1
			Next

			SW.Close()

			MsgBox("Az exportálás sikerült!", MsgBoxStyle.Information)
			Return True
		Catch LastEx
			If SW IsNot Nothing Then SW.Close()
			MsgBox("Az exportálás nem sikerült!" & vbCrLf & LastEx.Message, MsgBoxStyle.Critical)
		End Try
	End Function


	Private Function ExportXML(ByVal Filename As String) As Boolean
		Dim DS As System.Collections.Generic.List(Of partnerek)
		Dim Doc As XmlDocument
		Dim Root As XmlElement
		Dim Elem As XmlElement
		Dim Rec As XmlElement
		Dim Index As Integer
		Dim LastEx As Exception

		Try
			DS = DbManager.DbContext.partnerek.ToList()
			FolyamatJelzo.Minimum = 0
			FolyamatJelzo.Value = 0
			FolyamatJelzo.Maximum = DS.Count

			Doc = New XmlDocument
			' XmlDocument.Save writes the file in the encoding named in this declaration.
			Doc.LoadXml("<?xml version=""1.0"" encoding=""iso-8859-2""?><adatok/>")
			Root = Doc.DocumentElement

			For Each srec As partnerek In DS
				' Index starts at 0, so rekord_azon runs from 1, the same numbering as the CSV.
				Index += 1
				Rec = Doc.CreateElement("partner")
				Root.AppendChild(Rec)
				Elem = Doc.CreateElement("rekord_azon")
				Elem.InnerText = CStr(Index)
				Rec.AppendChild(Elem)
				Elem = Doc.CreateElement("nev")
				Elem.InnerText = srec.nev
				Rec.AppendChild(Elem)
				Elem = Doc.CreateElement("telepules")
				Elem.InnerText = srec.telepules
				Rec.AppendChild(Elem)
				Elem = Doc.CreateElement("cim")
				Elem.InnerText = srec.cim
				Rec.AppendChild(Elem)
				Elem = Doc.CreateElement("irsz")
				Elem.InnerText = srec.irsz
				Rec.AppendChild(Elem)
				' The element names telefonszam and megjegyzes_1/2 differ from the field names
				' telefon and ugyfeladat1/2.
				Elem = Doc.CreateElement("telefonszam")
				Elem.InnerText = srec.telefon
				Rec.AppendChild(Elem)
				Elem = Doc.CreateElement("email")
				Elem.InnerText = srec.email
				Rec.AppendChild(Elem)
				Elem = Doc.CreateElement("megjegyzes_1")
				Elem.InnerText = srec.ugyfeladat1
				Rec.AppendChild(Elem)
				Elem = Doc.CreateElement("megjegyzes_2")
				Elem.InnerText = srec.ugyfeladat2
				Rec.AppendChild(Elem)
				Elem = Doc.CreateElement("partnerkod")
				Elem.InnerText = srec.partnerkod
				Rec.AppendChild(Elem)

				FolyamatJelzo.Value += 1
			Next

			Doc.Save(Filename)

			MsgBox("Az exportálás sikerült!", MsgBoxStyle.Information)
			ExportXML = True
		Catch LastEx
			MsgBox("Az exportálás nem sikerült!" & vbCrLf & LastEx.Message, MsgBoxStyle.Critical)
		End Try


	End Function

	Private Function ExportXLS(ByVal Filename As String) As Boolean
		' XLS export goes through a temporary CSV in the application folder. That file is
		' overwritten on each run and deleted afterwards. If the CSV step fails, nothing else runs
		' and the function returns its default False.
		If ExportCSV(My.Application.Info.DirectoryPath & "\__temp.txt") Then
			Dim XLS As New clsOleXlsManager
			AppManager.InitExcel(XLS, Filename)
			XLS.CreateNewXlsFile(AppManager.ReadCSV(My.Application.Info.DirectoryPath & "\__temp.txt", True))
			Kill(My.Application.Info.DirectoryPath & "\__temp.txt")
			Return True
		End If

	End Function

	''' <summary>
	''' végrehajtja az import műveteletet
	''' </summary>
	''' <param name="Filename">állomány neve</param>
	''' <returns>true-val tér vissza, ha sikerült az importálás, egyébként false-szal (plusz adatok kiírása messagebox-ban)</returns>
	Private Function PartnerekImport(ByVal Filename As String) As Boolean
		' Stays False when loading fails, so the caller keeps the form open.
		Dim ret As Boolean = False
		Dim ok As Boolean = False
		Dim success As Boolean = False

		Me.LabelProgress.Text = "Állomány beolvasás folyamatban..."

		'Állomány beolvasása változóba
		If rbCsv.Checked = True Then
			ok = PartnerImportManager.LoadCSV(Filename)
		ElseIf rbXml.Checked = True Then
			ok = PartnerImportManager.LoadXML(Filename)
		ElseIf rbXls.Checked Then
			ok = PartnerImportManager.LoadXLS(Filename)
		End If

		Me.LabelProgress.Text = ""

		If ok Then

			'progress bar beállítása
			FolyamatJelzo.Minimum = 0
			' The bar's range is the number of records loaded, matching the count reported during
			' checking.
			FolyamatJelzo.Maximum = PartnerImportManager.ImportalandoPartnerek.Count
			FolyamatJelzo.Value = 0
			FolyamatJelzo.Visible = True

			Me.LabelProgress.Text = "Adatellenőrzés folyamatban..."

			'ha a teljes adatállományt fel akarjuk dolgozni, akkor "true"-t kell beállítanunk az eljárás 1. paraméterének, de ehhez megfelelően kell módosítanunk a programot:
			'azt kellene kiírnunk hibaüzenetként, hogy hány rekord volt jó, melyik volt hibás, hogy az alapján tudja dönteni a felhasználó, hogy
			'a helyes adatállományt import-állományként behúzzuk-e, vagy meg is szakítjuk a műveletet.
			'jelen esetben azt csináljuk, ha van hibás rekord az import állományban, akkor megszakítjuk az egész import-folyamatot.
			success = PartnerImportManager.AdatbazisbaTortenoImportalas(False)

			If success Then
				'az import sikeres volt
				MsgBox("A partnerek importálása megtörtént!")
				ret = True
			Else
				'módosítandó az import állomány
				Dim importFajlModositas As New frmImportalandoPartnerekModositasa

				'átadjuk az elkészült partnerImportManagert  az import ellenörző képernyőre
				importFajlModositas.PartnerImportManager = PartnerImportManager

				'beállítjuk az export menüpont default értékéül is szolgáló - importálandó - fájl tipusát
				If Me.rbCsv.Checked Then
					importFajlModositas.ExportalasTipusaCsv.Checked = True
				ElseIf Me.rbXml.Checked Then
					importFajlModositas.ExportalasTipusaXml.Checked = True
				ElseIf Me.rbXls.Checked Then
					importFajlModositas.ExportalasTipusaXls.Checked = True
				End If

				importFajlModositas.ShowDialog()

				'reseteljük a progress bart, hogy minden rekord újravalidálásra kerüljön
				FolyamatJelzo.Minimum = 0
				FolyamatJelzo.Maximum = PartnerImportManager.ImportalandoPartnerek.Count

				'ha az állomány teljes egészében bekerült vagy visszatért a felhasználó a menübe
				ret = PartnerImportManager.SikeresImportalas

			End If

			Me.LabelProgress.Text = ""
		Else
			MsgBox("Az adatállomány betöltése nem sikerült!", MsgBoxStyle.Critical)
		End If

		'progressbar elrejtése
		FolyamatJelzo.Visible = False

		'visszaadjuk a felhasználónak a sikerességet
		PartnerekImport = ret

	End Function

	''' <summary>
	''' partnerek exportálása
	''' </summary>
	Private Function PartnerekExport(ByVal Filename As String) As Boolean
		' With no format checked, the function returns its default False.
		If rbCsv.Checked = True Then
			PartnerekExport = ExportCSV(Filename)
		ElseIf rbXml.Checked = True Then
			PartnerekExport = ExportXML(Filename)
		ElseIf rbXls.Checked Then
			PartnerekExport = ExportXLS(Filename)
		End If
	End Function

#End Region

End Class

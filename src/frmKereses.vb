' Searches the shipment records for a date range and shows the matches. A query is built from
' either one free-text term or several per-field terms, and each row becomes a clsKeresesiEredmeny
' in KeresesiEredmenyek. That collection is the shared state: each search replaces it,
' KeresesiEredmenyekRendezese replaces it again with a copy sorted by the three-level Compare, and
' the grid and all exports read it in that order. Up to 500 results fill the grid; above that the
' export dialog opens instead. Export writes CSV or XML directly, and XLS through a temporary CSV.
' Option Strict Off lets Compare and the radio handler use late binding on Object values.
Option Strict Off
Option Explicit On
Imports System.Data
Friend Class frmKereses
    Inherits System.Windows.Forms.Form
	
	'Rendezési algoritmus inkrementálisan (figyelembe véve a rendezési sorrendet és a rendezés irányát)
	'A függvény visszatérési értéke - 0: egyenlő, 1: csökkenő, -1: növekvő
	
	'Mozgatási,méretezési algoritmushoz használatos változók:
	
	Private MoveVertical As Collection
	
	Private MoveHorizontal As Collection
	
	Private ResizeVertical As Collection
	
	Private ResizeHorizontal As Collection
	
	Private MinWidth As Integer
	
	Private MinHeight As Integer
	
	Private PrevWidth As Integer
	
	Private PrevHeight As Integer
	
	''' <summary>
	''' Result count above which EredmenyTablazatFrissites does not fill the grid and goes straight
	''' to the export dialog instead.
	''' </summary>
	Private Const MaximalisMegjelenitendoDarab As Short = 500
	
	''' <summary>
	''' Created empty on load, replaced by each search and then by its sorted copy; the grid and
	''' exports iterate it in collection order.
	''' </summary>
	Private KeresesiEredmenyek As Collection
	
	''' <summary>
	''' Writes one sor element per result under the export root, with children in the same field
	''' order as the CSV export, and advances the progress bar once per row.
	''' </summary>
	Private Sub ExportXML(ByVal Filename As String)
		Dim I As Integer
		Dim Sor As clsKeresesiEredmeny
		Dim ExportDoc As System.Xml.XmlDocument
		Dim xmlElem, Element As System.Xml.XmlElement
		
		FolymatJelzo.Minimum = 0
		FolymatJelzo.Value = 0
		FolymatJelzo.Maximum = KeresesiEredmenyek.Count
		FolymatJelzo.Visible = True
		
		ExportDoc = New System.Xml.XmlDocument
		' XmlDocument.Save writes the file in the encoding named in this declaration.
		ExportDoc.LoadXml("<?xml version=""1.0"" encoding=""iso-8859-2""?><export/>")
		xmlElem = ExportDoc.DocumentElement
		I = 0
		For	Each Sor In KeresesiEredmenyek
			' Repaints the form so the progress bar visibly advances during a long loop.
			Me.Refresh()
			I = I + 1
			' xmlElem is reused below for each child element, so it must point back at the root
			' here; otherwise the next sor would be nested inside the previous row's last child.
			xmlElem = ExportDoc.DocumentElement
			
			Element = ExportDoc.CreateElement("sor")
			xmlElem.AppendChild(Element)

            xmlElem = ExportDoc.CreateElement("sorszam")
            Element.AppendChild(xmlElem)
            ' The number is the 1-based position in the sorted collection, not a stored value, so
            ' it matches the CSV first field and the grid's row number.
            xmlElem.InnerText = CStr(I)
            xmlElem = ExportDoc.CreateElement("nev")
            Element.AppendChild(xmlElem)
            xmlElem.InnerText = Sor.Nev
            xmlElem = ExportDoc.CreateElement("iranyitoszam")
            Element.AppendChild(xmlElem)
            xmlElem.InnerText = Sor.Iranyitoszam
            xmlElem = ExportDoc.CreateElement("telepules")
            Element.AppendChild(xmlElem)
            xmlElem.InnerText = Sor.Telepules
            xmlElem = ExportDoc.CreateElement("cim")
            Element.AppendChild(xmlElem)
            xmlElem.InnerText = Sor.Cim
            xmlElem = ExportDoc.CreateElement("tomeg")
            Element.AppendChild(xmlElem)
            xmlElem.InnerText = CStr(Sor.Tomeg)
            xmlElem = ExportDoc.CreateElement("alapdij")
            Element.AppendChild(xmlElem)
            xmlElem.InnerText = CStr(Sor.Alapdij)
            xmlElem = ExportDoc.CreateElement("erteknyilvanitas")
            Element.AppendChild(xmlElem)
            xmlElem.InnerText = CStr(Sor.Erteknyilvanitas)
            xmlElem = ExportDoc.CreateElement("utanvet")
            Element.AppendChild(xmlElem)
            xmlElem.InnerText = CStr(Sor.Utanvet)
            xmlElem = ExportDoc.CreateElement("efc")
            Element.AppendChild(xmlElem)
            xmlElem.InnerText = Sor.EFCEmailCim
            xmlElem = ExportDoc.CreateElement("szolgaltatasok")
            Element.AppendChild(xmlElem)
            xmlElem.InnerText = Sor.Tobbletszolgaltatasok
            xmlElem = ExportDoc.CreateElement("dij")
            Element.AppendChild(xmlElem)
            xmlElem.InnerText = CStr(Sor.Dij)
            xmlElem = ExportDoc.CreateElement("ragszam")
            Element.AppendChild(xmlElem)
            xmlElem.InnerText = Sor.Ragszam
            xmlElem = ExportDoc.CreateElement("ugyfeladat1")
            Element.AppendChild(xmlElem)
            xmlElem.InnerText = Sor.Ugyfeladat1
            xmlElem = ExportDoc.CreateElement("ugyfeladat2")
            Element.AppendChild(xmlElem)
            xmlElem.InnerText = Sor.Ugyfeladat2
            xmlElem = ExportDoc.CreateElement("megjegyzes")
            Element.AppendChild(xmlElem)
            xmlElem.InnerText = Sor.Megjegyzes
            xmlElem = ExportDoc.CreateElement("email")
            Element.AppendChild(xmlElem)
            xmlElem.InnerText = Sor.EmailCim
            xmlElem = ExportDoc.CreateElement("telefon")
            Element.AppendChild(xmlElem)
            xmlElem.InnerText = Sor.Telefonszam
            xmlElem = ExportDoc.CreateElement("partnerkod")
            Element.AppendChild(xmlElem)
            xmlElem.InnerText = Sor.Partnerkod
            xmlElem = ExportDoc.CreateElement("jegyzeknev")
            Element.AppendChild(xmlElem)
            xmlElem.InnerText = Sor.FeladojegyzekNeve
            xmlElem = ExportDoc.CreateElement("feladasdatuma")
            Element.AppendChild(xmlElem)
            ' CStr formats the date with the current culture.
            xmlElem.InnerText = CStr(Sor.FeladasDatuma)
            FolymatJelzo.Value = FolymatJelzo.Value + 1
        Next Sor
		ExportDoc.Save(Filename)
		FolymatJelzo.Visible = False
	End Sub
	
	''' <summary>
	''' Reuses the CSV exporter: the rows are written to __temp.txt in the application folder, read
	''' back with ReadCSV and passed to clsOleXlsManager, so the XLS has exactly the CSV columns.
	''' </summary>
	Private Sub ExportXLS(ByVal Filename As String)
		Dim OX As clsOleXlsManager
		Dim sTempFile As String
		
		sTempFile = My.Application.Info.DirectoryPath & "\__temp.txt"
		
		'excel tábla előkészítése-a temp file törlése
		If System.IO.File.Exists(sTempFile) Then
			' Removes a temp file left over from an earlier run before it is written again.
			System.IO.File.Delete(sTempFile)
		End If
		
		'Exportálás CSV-be
		ExportCSV(sTempFile)
		
		'xls file létrehozása
		OX = New clsOleXlsManager
		' Prepares the workbook for the target file; this must come before CreateNewXlsFile fills
		' it.
		AppManager.InitExcel(OX, Filename)
		
		'tábla feltöltése és formázása
		OX.CreateNewXlsFile(AppManager.ReadCSV(sTempFile, True))
		
		'temp file törlése
		Kill(sTempFile)
	End Sub
	
	''' <summary>
	''' Writes one line per result with the fields joined by semicolons, each passed through
	''' MakeCSVField, with no header line; the field order matches the XML export.
	''' </summary>
	Private Sub ExportCSV(ByRef Filename As String)
		Dim SorSzoveg As String
		Dim Writer As System.IO.StreamWriter
		Dim i As Integer
		Dim Sor As clsKeresesiEredmeny
		
		' False means an existing file is overwritten. Encoding.Default is the system ANSI code page.
		Writer = New System.IO.StreamWriter(Filename, False, System.Text.Encoding.Default)
		
		FolymatJelzo.Minimum = 0
		FolymatJelzo.Value = 0
		FolymatJelzo.Maximum = KeresesiEredmenyek.Count
		FolymatJelzo.Visible = True
		
		i = 0
		For	Each Sor In KeresesiEredmenyek
			Me.Refresh()
			i = i + 1
			' The first field is the running number, so the third result's line begins with the
			' MakeCSVField form of "3".
			SorSzoveg = AppManager.MakeCSVField(CStr(i))
			SorSzoveg = SorSzoveg & ";" & AppManager.MakeCSVField(Sor.Nev)
			SorSzoveg = SorSzoveg & ";" & AppManager.MakeCSVField(Sor.Iranyitoszam)
			SorSzoveg = SorSzoveg & ";" & AppManager.MakeCSVField(Sor.Telepules)
			SorSzoveg = SorSzoveg & ";" & AppManager.MakeCSVField(Sor.Cim)
            SorSzoveg = SorSzoveg & ";" & AppManager.MakeCSVField(CStr(Sor.Tomeg))
            SorSzoveg = SorSzoveg & ";" & AppManager.MakeCSVField(CStr(Sor.Alapdij))
            SorSzoveg = SorSzoveg & ";" & AppManager.MakeCSVField(CStr(Sor.Erteknyilvanitas))
            SorSzoveg = SorSzoveg & ";" & AppManager.MakeCSVField(CStr(Sor.Utanvet))
            SorSzoveg = SorSzoveg & ";" & AppManager.MakeCSVField(Sor.EFCEmailCim)

            SorSzoveg = SorSzoveg & ";" & AppManager.MakeCSVField(Sor.Tobbletszolgaltatasok)

            SorSzoveg = SorSzoveg & ";" & AppManager.MakeCSVField(CStr(Sor.Dij))
            SorSzoveg = SorSzoveg & ";" & AppManager.MakeCSVField(Sor.Ragszam)
            SorSzoveg = SorSzoveg & ";" & AppManager.MakeCSVField(Sor.Ugyfeladat1)
            SorSzoveg = SorSzoveg & ";" & AppManager.MakeCSVField(Sor.Ugyfeladat2)
            SorSzoveg = SorSzoveg & ";" & AppManager.MakeCSVField(Sor.Megjegyzes)
            SorSzoveg = SorSzoveg & ";" & AppManager.MakeCSVField(Sor.EmailCim)
            SorSzoveg = SorSzoveg & ";" & AppManager.MakeCSVField(Sor.Telefonszam)
            SorSzoveg = SorSzoveg & ";" & AppManager.MakeCSVField(Sor.Partnerkod)
            SorSzoveg = SorSzoveg & ";" & AppManager.MakeCSVField(Sor.FeladojegyzekNeve)
            SorSzoveg = SorSzoveg & ";" & AppManager.MakeCSVField(CStr(Sor.FeladasDatuma))
            Writer.WriteLine(SorSzoveg)
            FolymatJelzo.Value = FolymatJelzo.Value + 1
        Next Sor
		' Closing flushes the file, which ExportXLS reads back right after this method returns.
		Writer.Close()
		FolymatJelzo.Visible = False
	End Sub
	
	''' <summary>
	''' Sorszam is the sort level, 0 to 2. The result is -1 when Elem1 belongs before Elem2 and 1
	''' when after. It is 0 only when every level from Sorszam through 2 ties, or when the direction
	''' index matches no Case, which leaves the default 0.
	''' </summary>
	Private Function Compare(ByRef Sorszam As Short, ByRef Elem1 As clsKeresesiEredmeny, ByRef Elem2 As clsKeresesiEredmeny) As Short
		Dim Elem1_kovi, Elem2_kovi As Object
		Dim Irany As Short
		
		' Simple search uses fixed keys: level 0 is the posting date, level 1 the name, level 2
		' the settlement.
		If rbKeresesTipusa_Egyszeru.Checked = True Then
			'Egyszerű keresés
			Select Case Sorszam
				Case 0
					Elem1_kovi = Elem1.FeladasDatuma
					Elem2_kovi = Elem2.FeladasDatuma
				Case 1
					Elem1_kovi = Elem1.Nev
					Elem2_kovi = Elem2.Nev
				Case 2
					Elem1_kovi = Elem1.Telepules
					Elem2_kovi = Elem2.Telepules
			End Select
			Irany = 0 'egyszerű keresés esetén mindig növekvő irányú a rendezés
		Else
			'Összetett keresés (ebben az esetben kezeljük a több párhuzamos rendezést is)
			Select Case CType(Frame3.Controls("cmbRendezes_" & Sorszam.ToString()), System.Windows.Forms.ComboBox).SelectedIndex
				Case 0 'Név
					Elem1_kovi = Elem1.Nev
					Elem2_kovi = Elem2.Nev
				Case 1 'Irányítószám
					Elem1_kovi = Elem1.Iranyitoszam
					Elem2_kovi = Elem2.Iranyitoszam
				Case 2 'Település
					Elem1_kovi = Elem1.Telepules
					Elem2_kovi = Elem2.Telepules
				Case 3 'Cim
					Elem1_kovi = Elem1.Cim
					Elem2_kovi = Elem2.Cim
				Case 4 'Tömeg
					Elem1_kovi = Elem1.Tomeg
					Elem2_kovi = Elem2.Tomeg
				Case 5 'Alapdíj
					Elem1_kovi = Elem1.Alapdij
					Elem2_kovi = Elem2.Alapdij
				Case 6 'Értéknyilvánítás
					Elem1_kovi = Elem1.Erteknyilvanitas
					Elem2_kovi = Elem2.Erteknyilvanitas
				Case 7 'Utánvét
					Elem1_kovi = Elem1.Utanvet
					Elem2_kovi = Elem2.Utanvet
				Case 8 'Díj
					Elem1_kovi = Elem1.Dij
					Elem2_kovi = Elem2.Dij
				Case 9 'Ragszám
					Elem1_kovi = Elem1.Ragszam
					Elem2_kovi = Elem2.Ragszam
				Case 10 'Ügyféladat1
					Elem1_kovi = Elem1.Ugyfeladat1
					Elem2_kovi = Elem2.Ugyfeladat1
				Case 11 'Ügyféladat2
					Elem1_kovi = Elem1.Ugyfeladat2
					Elem2_kovi = Elem2.Ugyfeladat2
				Case 12 'Megjegyzés
					Elem1_kovi = Elem1.Megjegyzes
					Elem2_kovi = Elem2.Megjegyzes
				Case 13 'Email
					Elem1_kovi = Elem1.EmailCim
					Elem2_kovi = Elem2.EmailCim
				Case 14 'Telefonszám
					Elem1_kovi = Elem1.Telefonszam
					Elem2_kovi = Elem2.Telefonszam
				Case 15 'Jegyzék neve
					Elem1_kovi = Elem1.FeladojegyzekNeve
					Elem2_kovi = Elem2.FeladojegyzekNeve
				Case 16 'Feladás dátuma
					Elem1_kovi = Elem1.FeladasDatuma
					Elem2_kovi = Elem2.FeladasDatuma
			End Select
			' Index 0 of the direction combo is ascending and 1 is descending.
			Irany = CShort(CType(Frame3.Controls("cmbRendezesIranya_" & Sorszam.ToString()), System.Windows.Forms.ComboBox).SelectedIndex)
		End If
		
		' Late-bound comparison on the runtime types: strings compare as strings, Integer amounts
		' numerically and dates by time. Example: Tomeg 900 against 1200 with direction 1 takes
		' this branch and returns 1, so the heavier item sorts first.
		If Elem1_kovi < Elem2_kovi Then
			Select Case Irany
				Case 0
					Compare = -1
				Case 1
					Compare = 1
			End Select
		ElseIf Elem1_kovi > Elem2_kovi Then 
			Select Case Irany
				Case 0
					Compare = 1
				Case 1
					Compare = -1
			End Select
		Else
			' Level 2 is the last key, so a tie there is final; otherwise the tie passes to the
			' next level. For example, two equal dates at level 0 are then ordered by the level 1
			' key.
			If Sorszam = 2 Then
				Compare = 0
			Else
				Compare = Me.Compare(CShort(Sorszam + 1), Elem1, Elem2)
			End If
		End If
	End Function
	
	''' <summary>
	''' Builds a new 1-based Collection by inserting each result at its place. Elso and Meret
	''' bracket the search range. Example: inserting 25 into [10,20,30] starts with Elso=1 and
	''' Meret=3; the midpoint 2 holds 20, which is not greater, so Elso becomes 2. The range is now
	''' adjacent, 25 is not below item 2 but is below item 3, and it is added after position 2.
	''' </summary>
	Private Sub KeresesiEredmenyekRendezese()
		'Az új sor beillesztése algoritmusa: bináris beillesztés.
		Dim Elso As Long
		Dim Sor As clsKeresesiEredmeny
		Dim RendezettHalmaz As Collection
		Dim Meret As Long
		
		RendezettHalmaz = New Collection
		For	Each Sor In KeresesiEredmenyek
			'Vegyük a rendezett halmaz méretét:
			Meret = RendezettHalmaz.Count
			If Meret = 0 Then
				'Üres rendezett halmaz esetén direkt hozzáadás.
				RendezettHalmaz.Add(Sor)
			Else
				'Egyébként bináris beillesztés 
				Elso = 1
				' Narrows until Elso and Meret are adjacent, or equal when the set has one item.
				' An equal key moves Elso right, so a tie lands after the existing equal items and
				' input order is kept among ties.
				Do While (Meret - Elso) > 1
					If Me.Compare(0, Sor, CType(RendezettHalmaz.Item((Elso + Meret) \ 2), clsKeresesiEredmeny)) < 0 Then
						Meret = (Elso + Meret) \ 2
					Else
						Elso = (Elso + Meret) \ 2
					End If
				Loop 
				' Three placements: before Elso, between Elso and Meret, or after Meret. Inserting
				' 5 into [10] takes the first and 15 the last.
				If Me.Compare(0, Sor, CType(RendezettHalmaz.Item(Elso), clsKeresesiEredmeny)) < 0 Then
					RendezettHalmaz.Add(Sor, , Elso)
				Else
					If Me.Compare(0, Sor, CType(RendezettHalmaz.Item(Meret), clsKeresesiEredmeny)) < 0 Then
						RendezettHalmaz.Add(Sor, , , Elso)
					Else
						RendezettHalmaz.Add(Sor, , , Meret)
					End If
				End If
			End If
		Next Sor
		
		KeresesiEredmenyek = RendezettHalmaz
	End Sub
	
	''' <summary>
	''' Sorts the results, then either hands them to export or refills the grid. The wait form
	''' passed in is closed on both paths.
	''' </summary>
	Private Sub EredmenyTablazatFrissites(ByVal plsWait As frmRefreshDatabase)
		Dim Sor As clsKeresesiEredmeny
		Dim Sorszam, oszlopaktiv As Integer
		
		'Az eredmény halmaz rendezése:
		KeresesiEredmenyekRendezese()
		
		Export.Enabled = True
		' On this path the grid is not cleared or refilled. The wait form is closed before the
		' save dialog opens, and Export_Click is called directly with the Export button as sender.
		If KeresesiEredmenyek.Count > MaximalisMegjelenitendoDarab Then
			plsWait.Close()
			Export_Click(Export, New System.EventArgs())
			
		Else
			' An empty result leaves nothing to export.
			If KeresesiEredmenyek.Count = 0 Then
				Export.Enabled = False
			End If
			Sorszam = 0
			
			'Az utolsó aktív oszlop beállítása (az első rekord beállításakor érintjük meg a fókuszt ezen az oszlopon).
			oszlopaktiv = 1
			
			If Kuldemenyek.Rows.Count > 0 Then
				oszlopaktiv = Kuldemenyek.SelectedCells(0).ColumnIndex
			End If
			
			'A tábla kiürítése
			Kuldemenyek.Rows.Clear()
			' Row numbers start at 1, and set_TextMatrix adds a row the first time a new number
			' appears, so rows must be filled in order, one at a time.
			For	Each Sor In KeresesiEredmenyek
				Sorszam = Sorszam + 1
				
				set_TextMatrix(Sorszam, Oszlopok.Sorszam, CStr(Sorszam))
				set_TextMatrix(Sorszam, Oszlopok.FeladojegyzekNeve, Sor.FeladojegyzekNeve)
				set_TextMatrix(Sorszam, Oszlopok.FeladasDatuma, CStr(Sor.FeladasDatuma))
				set_TextMatrix(Sorszam, Oszlopok.Vevokod, Sor.Partnerkod) 'A Vevokod helyett Partnerkod
				set_TextMatrix(Sorszam, Oszlopok.Nev, Sor.Nev)
				set_TextMatrix(Sorszam, Oszlopok.Iranyitoszam, Sor.Iranyitoszam)
				set_TextMatrix(Sorszam, Oszlopok.Telepules, Sor.Telepules)
				set_TextMatrix(Sorszam, Oszlopok.Cim, Sor.Cim)
                set_TextMatrix(Sorszam, Oszlopok.Tomeg, CStr(Sor.Tomeg))
                set_TextMatrix(Sorszam, Oszlopok.Alapdij, CStr(Sor.Alapdij))
                set_TextMatrix(Sorszam, Oszlopok.Erteknyilvanitas, CStr(Sor.Erteknyilvanitas))
                set_TextMatrix(Sorszam, Oszlopok.Utanvet, CStr(Sor.Utanvet))
                set_TextMatrix(Sorszam, Oszlopok.EFCEmailCim, Sor.EFCEmailCim)
                set_TextMatrix(Sorszam, Oszlopok.Tobbletszolgaltatasok, Sor.Tobbletszolgaltatasok)
                set_TextMatrix(Sorszam, Oszlopok.Dij, CStr(Sor.Dij))
                set_TextMatrix(Sorszam, Oszlopok.Ragszam, Sor.Ragszam)
                set_TextMatrix(Sorszam, Oszlopok.Ugyfeladat1, Sor.Ugyfeladat1)
                set_TextMatrix(Sorszam, Oszlopok.Ugyfeladat2, Sor.Ugyfeladat2)
                set_TextMatrix(Sorszam, Oszlopok.Megjegyzes, Sor.Megjegyzes)
                set_TextMatrix(Sorszam, Oszlopok.EmailCim, Sor.EmailCim)
                set_TextMatrix(Sorszam, Oszlopok.Telefonszam, Sor.Telefonszam)
            Next Sor
			
			If Kuldemenyek.Rows.Count > 0 Then
				' Puts the selection on the first row, in the column that was selected before the
				' refill.
				Kuldemenyek.Rows.Item(0).Cells(oszlopaktiv).Selected = True
			End If
			
			If Not plsWait Is Nothing Then
				plsWait.Close()
			End If
			
		End If
	End Sub
	
	''' <summary>
	''' rowIndex is 1-based and colIndex is an Oszlopok value, which must match the grid's column
	''' order. Only one row is added per call, so rowIndex may exceed the row count by at most one;
	''' for example, row 1 on an empty grid adds a row and writes to index 0.
	''' </summary>
	Private Sub set_TextMatrix(ByVal rowIndex As Integer, ByVal colIndex As Integer, ByVal value As String)
		'Ez a metódus szimmulálja a vb 6-os TextMatrix propertijét a datagrid-en
		If rowIndex > Kuldemenyek.Rows.Count Then
			Kuldemenyek.Rows.Add()
		End If
		Kuldemenyek.Rows.Item(rowIndex - 1).Cells(colIndex).Value = value
	End Sub
	
	Private Sub Bezaras_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Bezaras.Click
		
		Close()
	End Sub
	
	Private Sub EgyszeruKeresesInditasa_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EgyszeruKeresesInditasa.Click
		
		KeresesInditasa()
	End Sub
	
	''' <summary>
	''' Sets the save dialog's extension and filter from the chosen export type, then calls the
	''' matching exporter with the chosen path. Canceling or leaving the name empty exports nothing.
	''' </summary>
	Private Sub Export_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Export.Click
		Dim MentesEredmenye As System.Windows.Forms.DialogResult
		
		If rbExportalasTipusaCsv.Checked = True Then
			FileSaveDialogSave.DefaultExt = "csv"
			FileSaveDialogSave.Filter = "CSV állományok (*.csv)|*.csv"
		ElseIf rbExportalasTipusaXml.Checked = True Then 
			FileSaveDialogSave.DefaultExt = "xml"
			FileSaveDialogSave.Filter = "XML állományok (*.xml)|*.xml"
		ElseIf rbExportalasTipusaXls.Checked = True Then 
			FileSaveDialogSave.DefaultExt = "xls"
			FileSaveDialogSave.Filter = "Microsoft Excel állományok (*.xls)|*.xls"
		End If
		
		FileSaveDialogSave.Title = "Adja meg az export állományt"
		MentesEredmenye = FileSaveDialogSave.ShowDialog()
		
		If FileSaveDialogSave.FileName = "" Or MentesEredmenye = System.Windows.Forms.DialogResult.Cancel Then
			Exit Sub
		End If
		
		If rbExportalasTipusaCsv.Checked = True Then
			ExportCSV(FileSaveDialogSave.FileName)
		ElseIf rbExportalasTipusaXml.Checked = True Then 
			ExportXML(FileSaveDialogSave.FileName)
		ElseIf rbExportalasTipusaXls.Checked = True Then 
			ExportXLS(FileSaveDialogSave.FileName)
		End If
		MsgBox("Az exportálás megtörtént.", MsgBoxStyle.Information)
	End Sub
	
	''' <summary>
	''' Defaults the dates to today and the three sort levels to posting date, name and settlement,
	''' all ascending: the same keys that simple search uses in Compare.
	''' </summary>
	Private Sub frmKereses_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		'Az egyszerű keresés az indulási forma:
		FrameEgyszeruKereses.Visible = True
		FrameOsszetettKereses.Visible = False
		
		'Üres üzenőtábla
		KeresesiEredmenyek = New Collection
		
		Datumtol.Value = Now
		Datumig.Value = Now
		
		'Rendezés kritériuma megadva
		cmbRendezes_0.SelectedIndex = 16
		cmbRendezes_1.SelectedIndex = 0
		cmbRendezes_2.SelectedIndex = 2
		
		'Rendezés irányának megadása
		cmbRendezesIranya_0.SelectedIndex = 0
		cmbRendezesIranya_1.SelectedIndex = 0
		cmbRendezesIranya_2.SelectedIndex = 0
	End Sub
	
	Private Sub frmKereses_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
		
	End Sub
	
	''' <summary>
	''' Doubles single quotes so the text can sit inside a quoted SQL literal; for example, O'Brien
	''' becomes O''Brien.
	''' </summary>
	Private Function SqlEscape(ByVal Szoveg As String) As String
		Return Replace(Szoveg, "'", "''")
	End Function
	
	''' <summary>
	''' Builds the SQL, runs it, maps each row to a clsKeresesiEredmeny, shows the hit count and
	''' hands the wait form to EredmenyTablazatFrissites, which closes it.
	''' </summary>
	Private Sub KeresesInditasa()
		Dim Sor As clsKeresesiEredmeny
		Dim Tabla As DataTable
		Dim SqlStr, WrkStr As String
		Dim szolgaltatasok_xml As System.Xml.XmlDocument
		Dim xmlElem As System.Xml.XmlElement
		Dim plsWait As New frmRefreshDatabase
		Dim row As DataRow
		
		plsWait.Text = "Adatok betöltése..." & vbCrLf & "Kérem, várjon!"
		plsWait.Show()
		
		' Lets the wait form paint before the blocking query starts.
		Application.DoEvents()
		
		szolgaltatasok_xml = New System.Xml.XmlDocument
		' With no resolver, LoadXml fetches no external resources such as DTDs while parsing the
		' services column.
		szolgaltatasok_xml.XmlResolver = Nothing
		KeresesiEredmenyek = New Collection
		' The range runs from the start of Datumtol's day to 23:59:59 on Datumig's day. The dates
		' are written month first, and in a .NET custom format the slashes become the current
		' culture's date separator.
		SqlStr = "SELECT kuldemenyek.partnerkod,kuldemenyek.cimzett_nev,kuldemenyek.cimzett_irsz,kuldemenyek.cimzett_telepules,kuldemenyek.cimzett_cim, " & "kuldemenyek.suly,kuldemenyek.sulydij, kuldemenyek.eny_osszeg, kuldemenyek.uv_osszeg, kuldemenyek.szolgaltatasok, kuldemenyek.dij_osszesen, " & "kuldemenyek.ugyfeladat1, kuldemenyek.ugyfeladat2, kuldemenyek.megjegyzes, kuldemenyek.cimzett_email, kuldemenyek.cimzett_telefon, " & "feladojegyzekek.jegyzeknev, feladojegyzekek.datum_feladas, ragszamok.tipus, megallapodasok.felvevohely_irsz, ragszamok.felado_azonosito, kuldemenyek.ragszam " & "FROM megallapodasok RIGHT JOIN (feladojegyzekek RIGHT JOIN (kuldemenyek LEFT JOIN ragszamok ON kuldemenyek.id_ragszam = ragszamok.id) ON feladojegyzekek.id = kuldemenyek.id_feladojegyzek) ON megallapodasok.id = feladojegyzekek.id_megallapodas " & " WHERE (feladojegyzekek.datum_feladas <= '" & Datumig.Value.Date.ToString("MM/dd/yyy") & " 23:59:59') AND (feladojegyzekek.datum_feladas >= '" & Datumtol.Value.Date.ToString("MM/dd/yyy") & " 00:00:00')"
		
		If rbKeresesTipusa_Egyszeru.Checked = True Then
			' Trim only decides whether a term was given; the untrimmed text is matched with LIKE
			' against ten columns, joined by OR.
			If Trim(KeresendoSzovegEgyszeruKereses.Text) <> "" Then
				SqlStr = SqlStr & " AND ("
				SqlStr = SqlStr & " (kuldemenyek.cimzett_nev LIKE '%" & SqlEscape(KeresendoSzovegEgyszeruKereses.Text) & "%') OR "
				SqlStr = SqlStr & " (kuldemenyek.cimzett_telepules LIKE '%" & SqlEscape(KeresendoSzovegEgyszeruKereses.Text) & "%') OR"
				SqlStr = SqlStr & " (kuldemenyek.cimzett_cim LIKE '%" & SqlEscape(KeresendoSzovegEgyszeruKereses.Text) & "%') OR"
				SqlStr = SqlStr & " (kuldemenyek.ugyfeladat1 LIKE '%" & SqlEscape(KeresendoSzovegEgyszeruKereses.Text) & "%') OR"
				SqlStr = SqlStr & " (kuldemenyek.ugyfeladat2 LIKE '%" & SqlEscape(KeresendoSzovegEgyszeruKereses.Text) & "%') OR"
				SqlStr = SqlStr & " (kuldemenyek.megjegyzes LIKE '%" & SqlEscape(KeresendoSzovegEgyszeruKereses.Text) & "%') OR"
				SqlStr = SqlStr & " (kuldemenyek.cimzett_email LIKE '%" & SqlEscape(KeresendoSzovegEgyszeruKereses.Text) & "%') OR"
				SqlStr = SqlStr & " (kuldemenyek.cimzett_telefon LIKE '%" & SqlEscape(KeresendoSzovegEgyszeruKereses.Text) & "%') OR"
				SqlStr = SqlStr & " (kuldemenyek.partnerkod LIKE '%" & SqlEscape(KeresendoSzovegEgyszeruKereses.Text) & "%') OR"
				SqlStr = SqlStr & " (feladojegyzekek.jegyzeknev LIKE '%" & SqlEscape(KeresendoSzovegEgyszeruKereses.Text) & "%')"
				SqlStr = SqlStr & " )"
			End If
		Else
			' Each non-empty, trimmed field adds its own LIKE condition, and these are joined by
			' AND; if every field is empty, only the date range applies.
			WrkStr = ""
			If Trim(CimzettNeveben.Text) <> "" Then
				If WrkStr <> "" Then
					WrkStr = WrkStr & " AND "
				End If
				WrkStr = WrkStr & " (kuldemenyek.cimzett_nev LIKE '%" & SqlEscape(Trim(CimzettNeveben.Text)) & "%')"
			End If
			If Trim(Telepulesben.Text) <> "" Then
				If WrkStr <> "" Then
					WrkStr = WrkStr & " AND "
				End If
				WrkStr = WrkStr & " (kuldemenyek.cimzett_telepules LIKE '%" & SqlEscape(Trim(Telepulesben.Text)) & "%')"
			End If
			If Trim(Cimben.Text) <> "" Then
				If WrkStr <> "" Then
					WrkStr = WrkStr & " AND "
				End If
				WrkStr = WrkStr & " (kuldemenyek.cimzett_cim LIKE '%" & SqlEscape(Trim(Cimben.Text)) & "%')"
			End If
			If Trim(Ugyfeladat1ben.Text) <> "" Then
				If WrkStr <> "" Then
					WrkStr = WrkStr & " AND "
				End If
				WrkStr = WrkStr & " (kuldemenyek.ugyfeladat1 LIKE '%" & SqlEscape(Trim(Ugyfeladat1ben.Text)) & "%')"
			End If
			If Trim(Ugyfeladat2ben.Text) <> "" Then
				If WrkStr <> "" Then
					WrkStr = WrkStr & " AND "
				End If
				WrkStr = WrkStr & " (kuldemenyek.ugyfeladat2 LIKE '%" & SqlEscape(Trim(Ugyfeladat2ben.Text)) & "%')"
			End If
			If Trim(Megjegyzesben.Text) <> "" Then
				If WrkStr <> "" Then
					WrkStr = WrkStr & " AND "
				End If
				WrkStr = WrkStr & " (kuldemenyek.megjegyzes LIKE '%" & SqlEscape(Trim(Megjegyzesben.Text)) & "%')"
			End If
			If Trim(CimzettEmailCimeben.Text) <> "" Then
				If WrkStr <> "" Then
					WrkStr = WrkStr & " AND "
				End If
				WrkStr = WrkStr & " (kuldemenyek.cimzett_email LIKE '%" & SqlEscape(Trim(CimzettEmailCimeben.Text)) & "%')"
			End If
			If Trim(JegyzekNeveben.Text) <> "" Then
				If WrkStr <> "" Then
					WrkStr = WrkStr & " AND "
				End If
				WrkStr = WrkStr & " (feladojegyzekek.jegyzeknev LIKE '%" & SqlEscape(Trim(JegyzekNeveben.Text)) & "%')"
			End If
			If Trim(Telefonszamban.Text) <> "" Then
				If WrkStr <> "" Then
					WrkStr = WrkStr & " AND "
				End If
				WrkStr = WrkStr & " (kuldemenyek.cimzett_telefon LIKE '%" & SqlEscape(Trim(Telefonszamban.Text)) & "%')"
			End If
			If Trim(Vevokodban.Text) <> "" Then
				If WrkStr <> "" Then
					WrkStr = WrkStr & " AND "
				End If
				WrkStr = WrkStr & " (kuldemenyek.partnerkod LIKE '%" & SqlEscape(Trim(Vevokodban.Text)) & "%')"
			End If
			If WrkStr <> "" Then
				SqlStr = SqlStr & " AND (" & WrkStr & ") "
			End If
		End If
		Tabla = DbManager.ExecuteStringQuery(SqlStr, Nothing)
		For Each row In Tabla.Rows
			Sor = New clsKeresesiEredmeny
			Sor.Nev = GetCellVaule(row, "cimzett_nev")
			Sor.Iranyitoszam = GetCellVaule(row, "cimzett_irsz")
			Sor.Telepules = GetCellVaule(row, "cimzett_telepules")
			Sor.Cim = GetCellVaule(row, "cimzett_cim")
            ' GetCellVaule returns the empty string for NULL, and CInt cannot convert that, so
            ' these columns must hold numeric text.
            Sor.Tomeg = CInt(GetCellVaule(row, "suly"))
            Sor.Alapdij = CInt(GetCellVaule(row, "sulydij"))
            Sor.Erteknyilvanitas = CInt(GetCellVaule(row, "eny_osszeg"))
            Sor.Utanvet = CInt(GetCellVaule(row, "uv_osszeg"))
            ' The services column must hold XML with a K_EFC_ADAT child of the root, or
            ' SelectSingleNode returns Nothing and reading InnerText fails. The same text is also
            ' passed to GetKuldemenySzolgStr.
            szolgaltatasok_xml.LoadXml(GetCellVaule(row, "szolgaltatasok"))
            xmlElem = szolgaltatasok_xml.DocumentElement
            Sor.EFCEmailCim = xmlElem.SelectSingleNode("K_EFC_ADAT").InnerText

            Sor.Tobbletszolgaltatasok = AppManager.GetKuldemenySzolgStr(GetCellVaule(row, "szolgaltatasok"))
            Sor.Partnerkod = GetCellVaule(row, "partnerkod")
            Sor.Dij = CInt(GetCellVaule(row, "dij_osszesen"))

            ' The tracking string joins, in order: tipus, felvevohely_irsz, felado_azonosito,
            ' ragszam through FillCharL with width 7 and "0", the GetCdvFromRagszam result,
            ' cimzett_irsz, and uv_osszeg through FillCharL with width 6 and "0".
            Sor.Ragszam = GetCellVaule(row, "tipus") & GetCellVaule(row, "felvevohely_irsz") & GetCellVaule(row, "felado_azonosito") & _
                 AppManager.FillCharL(GetCellVaule(row, "ragszam"), 7, "0"c) & _
                 AppManager.GetCdvFromRagszam(CInt(GetCellVaule(row, "ragszam"))) & GetCellVaule(row, "cimzett_irsz") & _
                 AppManager.FillCharL(GetCellVaule(row, "uv_osszeg"), 6, "0"c)

            Sor.Ugyfeladat1 = GetCellVaule(row, "ugyfeladat1")
            Sor.Ugyfeladat2 = GetCellVaule(row, "ugyfeladat2")
            Sor.Megjegyzes = GetCellVaule(row, "megjegyzes")
            Sor.EmailCim = GetCellVaule(row, "cimzett_email")
            Sor.Telefonszam = GetCellVaule(row, "cimzett_telefon")
            Sor.FeladojegyzekNeve = GetCellVaule(row, "jegyzeknev")
            ' CDate parses the column's text form with the current culture.
            Sor.FeladasDatuma = CDate(GetCellVaule(row, "datum_feladas"))
            KeresesiEredmenyek.Add(Sor)
            Sor = Nothing
        Next
        TalalatokSzama.Text = "Találatok száma : " & CStr(KeresesiEredmenyek.Count)
        EredmenyTablazatFrissites(plsWait)
    End Sub

    ''' <summary>
    ''' Turns a DBNull cell into the empty string and any other value into its ToString text.
    ''' </summary>
    Private Function GetCellVaule(ByVal row As DataRow, ByVal colName As String) As String
        If row.IsNull(colName) Then
            Return String.Empty
        Else
            Return row.Item(colName).ToString
        End If
    End Function

    Private Sub KeresesTipusa_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbKeresesTipusa_Egyszeru.CheckedChanged, rbKeresesTipusa_Osszetett.CheckedChanged
        
        ' Both radios raise this event when the choice changes; only the one being checked acts,
        ' so the frames are switched once. Checked is read through late binding.
        If eventSender.Checked Then
            If rbKeresesTipusa_Egyszeru.Checked = True Then
                FrameEgyszeruKereses.Visible = True
                FrameOsszetettKereses.Visible = False
            Else
                FrameEgyszeruKereses.Visible = False
                FrameOsszetettKereses.Visible = True
            End If
        End If
    End Sub

    Private Sub OsszetettKeresesInditasa_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OsszetettKeresesInditasa.Click

        KeresesInditasa()
    End Sub

    ''' <summary>
    ''' Grid column indexes for set_TextMatrix, from 0 for the row number through 20 for the phone
    ''' number; they follow a different order from the export fields.
    ''' </summary>
    Private Enum Oszlopok
        Sorszam             'A tábla külön oszlopa.
        FeladasDatuma
        FeladojegyzekNeve
        Vevokod
        Nev
        Iranyitoszam
        Telepules
        Cim
        Tomeg
        Alapdij
        Erteknyilvanitas
        Utanvet
        EFCEmailCim
        Tobbletszolgaltatasok
        Dij
        Ragszam
        Ugyfeladat1
        Ugyfeladat2
        Megjegyzes
        EmailCim
        Telefonszam
    End Enum

End Class

' Shows the partners waiting for import in a grid, lets the user correct or delete them, and
' writes them to the database or exports them to a file. The grid is rebuilt from the manager's
' ImportalandoPartnerek collection, and grid row i always stands for collection item i + 1. After
' each edit or deletion the manager's import routine is run again with True, and then the grid is
' rebuilt, so the red and green colours and the error count stay current. The manager's progress
' event moves the progress bar during the import, the re-check and the export.
Option Strict Off
Option Explicit On

Friend Class frmImportalandoPartnerekModositasa
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so that EllenorzottRekordokSzama can drive the progress bar. It must be
    ''' set before the form loads, because Load reads its collection straight away.
    ''' </summary>
    Public WithEvents PartnerImportManager As clsPartnerImportManager

    ''' <summary>
    ''' Rebuilds the grid from the collection. It colours each row from that partner's
    ''' ImportalasErrorMessage and shows the Load button only when no row has an error.
    ''' </summary>
    Public Sub PartnerekTablaFrissites()
        Dim DT As New DataTable
        ' Columns.Add with an integer names each column after its position, for example "0" to
        ' "9". The rows below index them by the Oszlopok ordinal, so the enum order must match
        ' this column order.
        DT.Columns.Add(0)
        DT.Columns.Add(1)
        DT.Columns.Add(2)
        DT.Columns.Add(3)
        DT.Columns.Add(4)
        DT.Columns.Add(5)
        DT.Columns.Add(6)
        DT.Columns.Add(7)
        DT.Columns.Add(8)
        DT.Columns.Add(9)

        ' A nyers adatokat végigpörgetve feltölti a felületen megjelenítő adattáblát
        Dim DR As DataRow
        Dim lPart As clsPartner

        Dim MarVoltHiba As Boolean
        Dim HibasRek As Integer = 0

        ' Rows are added in enumeration order, and this keeps the grid index in step with the
        ' 1-based Item index used throughout the form.
        For Each lPart In PartnerImportManager.ImportalandoPartnerek
            DR = DT.NewRow
            DR(Oszlopok.Sorszam) = lPart.RekordAzonosito
            DR(Oszlopok.Partnerkod) = lPart.Partnerkod
            DR(Oszlopok.Nev) = lPart.Nev
            DR(Oszlopok.Iranyitoszam) = lPart.Irsz
            DR(Oszlopok.Telepules) = lPart.Telepules
            DR(Oszlopok.Cim) = lPart.Cim
            DR(Oszlopok.Email) = lPart.Email
            DR(Oszlopok.Telefon) = lPart.Telefonszam
            DR(Oszlopok.Ugyfeladat1) = lPart.Megjegyzes1
            DR(Oszlopok.Ugyfeladat2) = lPart.Megjegyzes2
            DT.Rows.Add(DR)
        Next

        ParnerekTabla.AutoGenerateColumns = False
        ParnerekTabla.DataSource = DT

        'Hibák színezése
        MarVoltHiba = False
        For Each sor As DataGridViewRow In ParnerekTabla.Rows
            ' Each row gets its own copy of its style, so setting BackColor changes only that row.
            sor.DefaultCellStyle = New DataGridViewCellStyle(sor.DefaultCellStyle)
            ' Grid index 0 maps to collection item 1. Any error text, however short, marks the row
            ' red.
            If PartnerImportManager.ImportalandoPartnerek.Item(sor.Index + 1).ImportalasErrorMessage <> "" Then
                sor.DefaultCellStyle.BackColor = Drawing.Color.Red
                HibasRek += 1
                ' Only the first faulty row gets a selected cell, so the error shown below belongs
                ' to that row.
                If MarVoltHiba = False Then
                    MarVoltHiba = True
                    sor.Cells(1).Selected = True
                End If
            Else
                sor.DefaultCellStyle.BackColor = Drawing.Color.Lime
            End If

        Next

        HibasRekordokSzama.Text = "Hibás rekordok száma: " & HibasRek

        ' With no faulty record, for example 3 rows and a count of 0, loading is allowed.
        ' Otherwise the button is hidden until every error is corrected.
        If HibasRek = 0 Then
            Betoltes.Visible = True
        Else
            Betoltes.Visible = False
            If ParnerekTabla.SelectedCells.Count > 0 Then
                If ParnerekTabla.Rows(ParnerekTabla.SelectedCells.Item(0).RowIndex).DefaultCellStyle.BackColor = Drawing.Color.Red Then
                    ErrorMessage.Text = PartnerImportManager.ImportalandoPartnerek.Item(ParnerekTabla.SelectedCells.Item(0).RowIndex + 1).ImportalasErrorMessage
                    ErrorMessage.Visible = True
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' The progress bar's range is the record count, and the value is set by the manager's progress
    ''' event. With False the routine performs the database import, and then the form closes.
    ''' </summary>
    Private Sub Betoltes_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Betoltes.Click
        FolyamatJelzo.Minimum = 0
        FolyamatJelzo.Maximum = PartnerImportManager.ImportalandoPartnerek.Count
        FolyamatJelzo.Visible = True
        FolyamatJelzo.Value = 0
        PartnerImportManager.AdatbazisbaTortenoImportalas(False)
        FolyamatJelzo.Visible = False
        MsgBox("A partnerek importálása megtörtént!")
        Me.Close()
    End Sub

    Private Sub Export_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Export.Click
        If ExportalasTipusaCsv.Checked Then
            FileSaveDialogSave.DefaultExt = "csv"
            FileSaveDialogSave.Filter = "CSV állományok (*.csv)|*.csv"
        ElseIf ExportalasTipusaXml.Checked Then
            FileSaveDialogSave.DefaultExt = "xml"
            FileSaveDialogSave.Filter = "XML állományok (*.xml)|*.xml"
        ElseIf ExportalasTipusaXls.Checked Then
            FileSaveDialogSave.DefaultExt = "xls"
            FileSaveDialogSave.Filter = "Microsoft Excel állományok (*.xls)|*.xls"
        End If

        FileSaveDialogSave.Title = "Adja meg az export állományt"
        ' Cancelling the dialog or giving no file name leaves without exporting anything.
        If FileSaveDialogSave.ShowDialog() <> System.Windows.Forms.DialogResult.OK OrElse FileSaveDialogSave.FileName = "" Then
            Exit Sub
        End If

        FolyamatJelzo.Minimum = 0
        FolyamatJelzo.Value = 0
        FolyamatJelzo.Maximum = PartnerImportManager.ImportalandoPartnerek.Count
        FolyamatJelzo.Visible = True

        ' The same radio button that chose the file filter also chooses the export format.
        If ExportalasTipusaCsv.Checked Then
            PartnerImportManager.ExportCSV(FileSaveDialogSave.FileName)
        ElseIf ExportalasTipusaXml.Checked Then
            PartnerImportManager.ExportXML(FileSaveDialogSave.FileName)
        ElseIf ExportalasTipusaXls.Checked Then
            PartnerImportManager.ExportXLS(FileSaveDialogSave.FileName)
        End If

        FolyamatJelzo.Visible = False
    End Sub

    Private Sub frmImportalandoPartnerekModositasa_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        PartnerekTablaFrissites()
    End Sub

    ' Sorraclikkelésre kiírja az hibaüzenetet
    Private Sub ParnerekTabla_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ParnerekTabla.Click
        ' Shows the error of the clicked row, using the same 1-based mapping. Valid rows get an
        ' empty text.
        Dim Part As clsPartner = PartnerImportManager.ImportalandoPartnerek.Item(ParnerekTabla.SelectedCells.Item(0).RowIndex + 1)
        ErrorMessage.Text = Part.ImportalasErrorMessage
    End Sub

    ''' <summary>
    ''' Runs the manager's import routine with True rather than False, then redraws the grid. The
    ''' grid is disabled while this runs, so clicks cannot land on rows that are being replaced.
    ''' </summary>
    Private Sub AdatokUjraellenorzese()
        ErrorMessage.Text = ""
        ParnerekTabla.Enabled = False
        FolyamatJelzo.Minimum = 0
        FolyamatJelzo.Maximum = PartnerImportManager.ImportalandoPartnerek.Count
        FolyamatJelzo.Visible = True
        FolyamatJelzo.Value = 0
        PartnerImportManager.AdatbazisbaTortenoImportalas(True)
        FolyamatJelzo.Visible = False
        PartnerekTablaFrissites()
        ParnerekTabla.Enabled = True
    End Sub

    ''' <summary>
    ''' The ordinals 0 to 9 are both the DataTable column positions and the grid column indexes
    ''' checked on double-click.
    ''' </summary>
    Private Enum Oszlopok
        Sorszam
        Partnerkod
        Nev
        Iranyitoszam
        Telepules
        Cim
        Email
        Telefon
        Ugyfeladat1
        Ugyfeladat2
    End Enum

    ''' <summary>
    ''' Opens an editor for the double-clicked field based on its column, writes the new value to
    ''' the partner, and then re-checks every record.
    ''' </summary>
    Private Sub ParnerekTabla_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ParnerekTabla.CellDoubleClick
        Dim Oszlop As Integer
        Dim Part As clsPartner
        Dim Sor As Integer
        Sor = ParnerekTabla.SelectedCells.Item(0).RowIndex
        Oszlop = ParnerekTabla.SelectedCells.Item(0).ColumnIndex

        Part = PartnerImportManager.ImportalandoPartnerek.Item(Sor + 1)

        Select Case Oszlop
            ' Sorszam and the two Ugyfeladat columns have no editor, so double-clicking them
            ' changes nothing.
            Case Oszlopok.Sorszam
                'Sorszámot nem lehet módosítani
            Case Oszlopok.Partnerkod
                ' Whatever the input box returns is stored without validation, an empty value
                ' included.
                Part.Partnerkod = AppManager.InputBoxEx("Partnerkód módosítása", "Partnerkód:", Part.Partnerkod)
                ParnerekTabla.Rows.Item(Sor).Cells(Oszlop).Value = Part.Partnerkod
                AdatokUjraellenorzese()
            Case Oszlopok.Nev
                Part.Nev = AppManager.InputBoxEx("Név módosítása", "Név:", Part.Nev)
                ParnerekTabla.Rows.Item(Sor).Cells(Oszlop).Value = Part.Nev
                AdatokUjraellenorzese()
            Case Oszlopok.Iranyitoszam, Oszlopok.Telepules
                Dim Vtelep As New frmTelepulesValasztas
                Vtelep.mIranyitoszam = Part.Irsz
                Vtelep.mTelepules = Part.Telepules
                Vtelep.ShowDialog()
                ' Postcode and town are edited together and are written back only when the
                ' selection dialog returns Ok.
                If Vtelep.Result = MsgBoxResult.Ok Then
                    Part.Irsz = Vtelep.mIranyitoszam
                    Part.Telepules = Vtelep.mTelepules
                    ParnerekTabla.Rows.Item(Sor).Cells(Oszlopok.Iranyitoszam).Value = Part.Irsz
                    ParnerekTabla.Rows.Item(Sor).Cells(Oszlopok.Telepules).Value = Part.Telepules
                    AdatokUjraellenorzese()
                End If
            Case Oszlopok.Cim
                Part.Cim = AppManager.InputBoxEx("Cím módosítása", "Cím:", Part.Cim)
                ParnerekTabla.Rows.Item(Sor).Cells(Oszlopok.Cim).Value = Part.Cim
                AdatokUjraellenorzese()
            Case Oszlopok.Email
                Dim str As String
                str = AppManager.InputBoxEx("Email cím módosítása", "Email cím:", Part.Email)
                ' An empty input clears the e-mail. Other input is stored only if GetPos finds a
                ' match for the pattern. A result of -1 shows an error and leaves the partner
                ' unchanged.
                If str = "" Then
                    Part.Email = str
                    ParnerekTabla.Rows.Item(Sor).Cells(Oszlopok.Email).Value = Part.Email
                    AdatokUjraellenorzese()
                ElseIf AppManager.GetPos(str, "^(([^<>()[\]\\.,;:\s@\""]+(\.[^<>()[\]\\.,;:\s@\""]+)*)|(\"".+\""))@((\[[0-9]{1,3}\.[0-9]{1,3}\.[0-9]{1,3}\.[0-9]{1,3}\])|(([a-zA-Z\-0-9]+\.)+[a-zA-Z]{2,}))$") = -1 Then
                    MsgBox("Nem megfelelő email cím!", Microsoft.VisualBasic.MsgBoxStyle.Critical)
                Else
                    Part.Email = str
                    ParnerekTabla.Rows.Item(Sor).Cells(Oszlop).Value = Part.Email
                    AdatokUjraellenorzese()
                End If
            Case Oszlopok.Telefon
                Dim str As String
                str = AppManager.InputBoxEx("Telefonszám módosítása", "Telefonszám:", Part.Telefonszam)
                ' An empty input clears the number. Otherwise the area code, a dash and the
                ' subscriber digits must match one pattern. For example, "1-1234567" and
                ' "20-1234567" pass, but "30-123456" fails, because a second digit of 0 requires
                ' seven digits.
                If str = "" Then
                    Part.Telefonszam = str
                    ParnerekTabla.Rows.Item(Sor).Cells(Oszlop).Value = Part.Telefonszam
                    AdatokUjraellenorzese()
                ElseIf AppManager.GetPos(str, "^1\-\d{7}$|^[45689]\d\-\d{6}$|^[45689]\d\-\d{7}$|^[237][1-9]\-\d{6}$|^[237][1-9]\-\d{7}$|^[237]0\-\d{7}$") = -1 Then
                    MsgBox("Nem megfelelő telefonszám!", Microsoft.VisualBasic.MsgBoxStyle.Critical)
                Else
                    Part.Telefonszam = str
                    ParnerekTabla.Rows.Item(Sor).Cells(Oszlop).Value = Part.Telefonszam
                    AdatokUjraellenorzese()
                End If
            Case Oszlopok.Ugyfeladat1
            Case Oszlopok.Ugyfeladat2
        End Select
    End Sub

    ''' <summary>
    ''' Called by the manager with the number of records processed so far. It sets the bar directly,
    ''' within the Maximum set by the caller.
    ''' </summary>
    Private Sub PartnerImportManager_EllenorzottRekordokSzama(ByVal RekordSzama As Short) Handles PartnerImportManager.EllenorzottRekordokSzama
        FolyamatJelzo.Value = RekordSzama
    End Sub


    Private Sub Torles_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Torles.Click
        If ParnerekTabla.SelectedCells.Count > 0 Then
            Dim TorlendoSorszam As Integer
            ' The number asked about and passed on is the 1-based position in the collection, not
            ' the record's own Sorszam value.
            TorlendoSorszam = ParnerekTabla.SelectedCells.Item(0).RowIndex + 1
            If MsgBox("Valóban törölni szeretné az importálandó partnerek közül az alábbi sorszámmal rendelkezőt: " & TorlendoSorszam & "?", MsgBoxStyle.YesNo, "Importálandó partner rekord törlése") = MsgBoxResult.Yes Then
                PartnerImportManager.ImportalandoRekordTorlese(TorlendoSorszam)
                AdatokUjraellenorzese()
            End If
            ' The range is reset from the rebuilt grid, so the next run counts the smaller record
            ' set.
            FolyamatJelzo.Maximum = ParnerekTabla.RowCount
        End If
    End Sub
End Class

' Lets the user review, correct, export or delete shipment records waiting in
' KuldemenyImportManager.ImportalandoKuldemenyek before they are loaded. KuldemenyTablaFrissites
' copies every record into a DataTable shown in KuldemenyTabla and colours each row by its error
' or warning state. It also shows the load button only when no errors remain. Double-clicking an
' editable cell changes that record, writes the value back to the grid, and runs the manager's
' import routine with True to re-check the records before a full table rebuild. Grid rows map to
' collection items by row index plus one, so row order must match the collection's order. Progress
' during checking and loading arrives through the EllenorzottRekordokSzama event.
Option Strict Off
Option Explicit On
Imports midabex.clsKuldemenyImportManager

Friend Class frmImportalandoKuldemenyekModositasa
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so the form receives the EllenorzottRekordokSzama progress event. It
    ''' must be set before the form is shown, because the Load handler reads it at once.
    ''' </summary>
    Public WithEvents KuldemenyImportManager As clsKuldemenyImportManager

    ''' <summary>
    ''' Grid column positions used by the double-click handler to tell which field was edited.
    ''' Values 0 to 17 match the DataTable columns filled in KuldemenyTablaFrissites, so the
    ''' designer grid columns must keep this order.
    ''' </summary>
    Private Enum Oszlopok
        Sorszam = 0
        Nev = 1
        Iranyitoszam = 2
        Telepules = 3
        Cim = 4
        Tomeg = 5
        Alapdij = 6
        FeladasiDij = 7
        Kulonszolgaltatasok = 8
        ertek = 9
        Utanvetel = 10
        Email = 11
        Telefon = 12
        Ugyfeladat1 = 13
        Ugyfeladat2 = 14
        Megjegyzes = 15
        Partnerkod = 16
        JegyzekNev = 17
        IsJavitva = 18
        TempId = 19
    End Enum

    ''' <summary>
    ''' Stays -1 until the first refresh, then holds the error count of that first fill.
    ''' </summary>
    Private OsszesHibaSzama As Integer = -1
    ''' <summary>
    ''' Records whose error disappeared after an edit in the double-click handler. It is kept across
    ''' refreshes and is not reset when a refresh runs.
    ''' </summary>
    Private JavitottRekordokSzama As Integer = 0
    ''' <summary>
    ''' Recomputed on every refresh as the number of rows that have a warning but no error.
    ''' </summary>
    Private AutomatikusanJavítottRekordok As Integer = 0

    ''' <summary>
    ''' Rebuilds the grid from the current collection, recolours every row, updates the error and
    ''' corrected counters and decides whether loading is offered. Every edit, re-check and deletion
    ''' ends by calling this method.
    ''' </summary>
    Public Sub KuldemenyTablaFrissites()
        Dim hibauzenet As Object = String.Empty

        Dim DT As New DataTable
        Dim DR As DataRow
        Dim rekord As clsKuldemeny
        Dim ok As Boolean = False


        ' Column names are the numbers 0 to 17 as text. The DR(n) assignments below fill them by
        ' position, so n equals the matching Oszlopok value.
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
        DT.Columns.Add(10)
        DT.Columns.Add(11)
        DT.Columns.Add(12)
        DT.Columns.Add(13)
        DT.Columns.Add(14)
        DT.Columns.Add(15)
        DT.Columns.Add(16)
        DT.Columns.Add(17)
        Dim rowIdx As Integer = 0
        Dim errorCount As Integer = 0
        AutomatikusanJavítottRekordok = 0
        KuldemenyTabla.DataSource = KuldemenyImportManager.ImportalandoKuldemenyek


        ' Rows are added in the collection's enumeration order, which the row-index-plus-one
        ' lookups below rely on.
        For Each rekord In KuldemenyImportManager.ImportalandoKuldemenyek
            DR = DT.NewRow

            DR(0) = rekord.RekordAzonosito
            DR(1) = rekord.Nev
            DR(2) = rekord.Iranyitoszam
            DR(3) = rekord.Telepules
            DR(4) = rekord.Cim
            DR(5) = rekord.Tomeg
            DR(6) = rekord.Alapdij
            DR(7) = rekord.Dij
            DR(8) = rekord.Kulonszolgaltatasok
            DR(9) = rekord.Erteknyilvanitas
            DR(10) = rekord.Utanvetel
            DR(11) = rekord.Email
            DR(12) = rekord.Telefon
            DR(13) = rekord.Ugyfeladat1
            DR(14) = rekord.Ugyfeladat2
            DR(15) = rekord.Megjegyzes
            DR(16) = rekord.Partnerkod
            DR(17) = rekord.JegyzekNev

            DT.Rows.Add(DR)
        Next


        ' Turned off so the grid keeps its designer-defined columns instead of creating one column
        ' per DataTable column.
        KuldemenyTabla.AutoGenerateColumns = False
        KuldemenyTabla.DataSource = DT

        Dim isError As Boolean = False
        For Each sor As DataGridViewRow In KuldemenyTabla.Rows
            ' Each row gets its own copy of its style before its colour is set.
            sor.DefaultCellStyle = New DataGridViewCellStyle(sor.DefaultCellStyle)
            ' Grid row 0 is collection item 1. An error takes precedence over a warning, so a
            ' record with both is shown red and counted only as an error.
            If KuldemenyImportManager.ImportalandoKuldemenyek(sor.Index + 1).ImportalasErrorMessage <> "" Then
                sor.DefaultCellStyle.BackColor = Color.Red
                errorCount += 1
                ' Only the first error row is selected, and only its message is shown below the
                ' grid.
                If Not isError Then
                    isError = True
                    sor.Cells(0).Selected = True
                    hibauzenet = KuldemenyImportManager.ImportalandoKuldemenyek(sor.Index + 1).ImportalasErrorMessage
                End If
            ElseIf KuldemenyImportManager.ImportalandoKuldemenyek(sor.Index + 1).ImportalasFigyelmeztetes <> "" Then
                sor.DefaultCellStyle.BackColor = Color.Yellow
                ' A warning with no error is counted as an automatic correction.
                AutomatikusanJavítottRekordok += 1

            Else
                sor.DefaultCellStyle.BackColor = Color.Lime
            End If
        Next
        HibasRekordokSzama.Text = "Hibás rekordok száma: " & errorCount

        ' -1 marks the first fill of the table, when the initial error count is recorded. Later
        ' refreshes show the manual corrections plus the current warnings.
        If OsszesHibaSzama < 0 Then
            JavitottTetelekSzama.Text = "Javított rekordok száma: " & AutomatikusanJavítottRekordok.ToString
            OsszesHibaSzama = errorCount
        Else
            JavitottTetelekSzama.Text = "Javított rekordok száma: " & (JavitottRekordokSzama + AutomatikusanJavítottRekordok)
        End If

        ' When no row has an error, this stays the empty string it started with and clears the
        ' message label.
        ErrorMessage.Text = hibauzenet

        ' Warnings alone never hide the load button; any single error does.
        If errorCount = 0 Then
            Betoltes.Visible = True
        Else
            Betoltes.Visible = False
        End If


        ' Lets the grid repaint its new colours before control returns.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Loads the records with False and a collection argument, then reports success and offers
    ''' reprinting for whatever the call left in cimiratData before closing the form.
    ''' </summary>
    Private Sub Betoltes_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Betoltes.Click
        ' Dropping Maximum to 0 first pulls any leftover Value down, so the new range always
        ' starts from an empty bar.
        FolyamatJelzo.Maximum = 0
        FolyamatJelzo.Maximum = KuldemenyImportManager.ImportalandoKuldemenyek.Count
        FolyamatJelzo.Visible = True
        FolyamatJelzo.Value = 0
        Dim cimiratData As Collection
        Try
            KuldemenyImportManager.AdatbazisbaTortenoImportalas(False, cimiratData)
        Catch ex As Exception
            ' A failure propagates to the caller, and the steps after the Try block do not run.
            Throw ex
        End Try
        FolyamatJelzo.Visible = False
        MsgBox("A küldemények importálása megtörtént!")
        ' Reprinting is offered only when the import call left at least one item in cimiratData.
        If cimiratData.Count > 0 Then
            AppManager.CimiratokUjranyomtatasa(cimiratData, Me)
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Exports the whole collection in the format of the checked radio button. If none is checked,
    ''' the dialog keeps its previous filter and no export method is called.
    ''' </summary>
    Private Sub Export_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Export.Click

        If rbCsv.Checked Then
            FileSaveDialogSave.DefaultExt = "csv"
            FileSaveDialogSave.Filter = "CSV állományok (*.csv)|*.csv"

        ElseIf rbXml.Checked Then
            FileSaveDialogSave.DefaultExt = "xml"
            FileSaveDialogSave.Filter = "XML állományok (*.xml)|*.xml"

        ElseIf rbXls.Checked Then
            FileSaveDialogSave.DefaultExt = "xls"
            FileSaveDialogSave.Filter = "Microsoft Excel állományok (*.xls)|*.xls"

        End If
        FileSaveDialogSave.Title = "Adja meg az export állományt"

        ' Cancel or an empty file name ends the export without writing anything.
        If FileSaveDialogSave.ShowDialog() <> System.Windows.Forms.DialogResult.OK OrElse FileSaveDialogSave.FileName = "" Then

            Exit Sub
        End If

        FolyamatJelzo.Minimum = 0
        FolyamatJelzo.Value = 0
        ' The bar's range is the record count, so any progress value from the manager can stay
        ' within it.
        FolyamatJelzo.Maximum = KuldemenyImportManager.ImportalandoKuldemenyek.Count
        FolyamatJelzo.Visible = True


        If rbCsv.Checked Then
            KuldemenyImportManager.ExportCSV(FileSaveDialogSave.FileName)
        ElseIf rbXml.Checked Then
            KuldemenyImportManager.ExportXML(FileSaveDialogSave.FileName)
        ElseIf rbXls.Checked Then
            KuldemenyImportManager.ExportXLS(FileSaveDialogSave.FileName)
        End If
        FolyamatJelzo.Visible = False

    End Sub

    Private Sub frmImportalandoKuldemenyekModositasa_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        KuldemenyTablaFrissites()

    End Sub

    ''' <summary>
    ''' Runs the manager's import routine with True and no collection, then rebuilds the table so
    ''' the colours and counters reflect the new state.
    ''' </summary>
    Private Sub AdatokUjraellenorzese()
        ErrorMessage.Text = ""
        ' The grid is disabled while checking so no click can read a row from a table that is
        ' about to be rebuilt.
        KuldemenyTabla.Enabled = False

        FolyamatJelzo.Minimum = 0
        FolyamatJelzo.Maximum = KuldemenyImportManager.ImportalandoKuldemenyek.Count
        FolyamatJelzo.Visible = True
        FolyamatJelzo.Value = 0

        Try
            KuldemenyImportManager.AdatbazisbaTortenoImportalas(True, Nothing)
        Catch ex As Exception
            Throw ex

        End Try

        FolyamatJelzo.Visible = False

        KuldemenyTablaFrissites()
        KuldemenyTabla.Enabled = True
    End Sub

    ''' <summary>
    ''' A value of -1 resets the bar and pumps messages. Any other value must lie between 0 and
    ''' Maximum, the record count, or the ProgressBar throws ArgumentOutOfRangeException.
    ''' </summary>
    Private Sub KuldemenyImportManager_EllenorzottRekordokSzama(ByVal RekordSzama As Short) Handles KuldemenyImportManager.EllenorzottRekordokSzama


        If RekordSzama = -1 Then
            FolyamatJelzo.Value = 0
            Application.DoEvents()
        Else
            FolyamatJelzo.Value = RekordSzama
        End If

    End Sub


    Private Sub KuldemenyTabla_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles KuldemenyTabla.CellClick

        ' Uses the first selected cell's row, plus one for the collection's numbering.
        Dim kuldemeny As clsKuldemeny = KuldemenyImportManager.ImportalandoKuldemenyek.Item(KuldemenyTabla.SelectedCells(0).RowIndex + 1)

        If kuldemeny.ImportalasErrorMessage <> "" Then
            ErrorMessage.Text = kuldemeny.ImportalasErrorMessage
            ErrorMessage.ForeColor = Color.Red
        ElseIf kuldemeny.ImportalasFigyelmeztetes <> "" Then
            ErrorMessage.Text = kuldemeny.ImportalasFigyelmeztetes
            ErrorMessage.ForeColor = Color.Blue
        Else
            ' ForeColor is left as it was, which does not matter while the label is empty.
            ErrorMessage.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Edits one field of the double-clicked record, chosen by column. An accepted value goes to
    ''' the record and the grid cell, then the records are re-checked. A rejected value shows a
    ''' message and leaves the record unchanged.
    ''' </summary>
    Private Sub KuldemenyTabla_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles KuldemenyTabla.CellDoubleClick
        Dim x As Integer = KuldemenyTabla.SelectedCells(0).RowIndex
        Dim y As Integer = KuldemenyTabla.SelectedCells(0).ColumnIndex

        Dim rekord As clsKuldemeny = KuldemenyImportManager.ImportalandoKuldemenyek.Item(x + 1)
        ' Captured before the edit so the check after the Select can detect an error that the edit
        ' cleared.
        Dim error_volt As Boolean = rekord.ImportalasErrorMessage <> ""

        Select Case y
            Case Oszlopok.Iranyitoszam, Oszlopok.Telepules

                Dim frmTelepulesValasztas As New frmTelepulesValasztas


                frmTelepulesValasztas.mIranyitoszam = rekord.Iranyitoszam
                frmTelepulesValasztas.mTelepules = rekord.Telepules

                frmTelepulesValasztas.ShowDialog()

                ' Both postcode and settlement are taken from the dialog together, and only when
                ' it ends with OK.
                If frmTelepulesValasztas.Result = MsgBoxResult.Ok Then

                    rekord.Iranyitoszam = frmTelepulesValasztas.mIranyitoszam
                    rekord.Telepules = frmTelepulesValasztas.mTelepules

                    KuldemenyTabla.Rows(x).Cells(Oszlopok.Iranyitoszam).Value = rekord.Iranyitoszam
                    KuldemenyTabla.Rows(x).Cells(Oszlopok.Telepules).Value = rekord.Telepules

                    AdatokUjraellenorzese()
                End If
            Case Oszlopok.Tomeg
                Dim ert As String = AppManager.InputBoxEx("Tömeg módosítása", "Tömeg:", rekord.Tomeg)

                If IsNumeric(ert) Then
                    ' Accepts only whole numbers. For "3" or "3.0", CType to Integer and to Double
                    ' both give 3, so the value is accepted. For "2.5", CInt gives 2 but CDbl
                    ' gives 2.5, so it is rejected. A value outside the Integer range throws
                    ' OverflowException from CType.
                    If CType(ert, Integer) = CType(ert, Double) Then
                        rekord.Tomeg = CType(ert, Integer)
                        KuldemenyTabla.Rows(x).Cells(Oszlopok.Tomeg).Value = rekord.Tomeg

                        AdatokUjraellenorzese()
                    Else
                        MsgBox("Nem megfelelő érték!", MsgBoxStyle.Critical)
                    End If
                Else
                    MsgBox("Nem megfelelő érték!", MsgBoxStyle.Critical)
                End If

            Case Oszlopok.Kulonszolgaltatasok
                ' Not validated, so any text, including an empty one, is stored and re-checked.
                rekord.Kulonszolgaltatasok = AppManager.InputBoxEx("Különszolgáltatások módosítása", "Különszolgáltatások:", rekord.Kulonszolgaltatasok)
                KuldemenyTabla.Rows(x).Cells(Oszlopok.Kulonszolgaltatasok).Value = rekord.Kulonszolgaltatasok
                AdatokUjraellenorzese()
            Case Oszlopok.ertek
                Dim ertek As String = AppManager.InputBoxEx("Értéknyilvánítás módosítása", "Értéknyilvánítás:", rekord.Erteknyilvanitas)
                If IsNumeric(ertek) Then
                    If CType(ertek, Integer) = CType(ertek, Double) Then
                        rekord.Erteknyilvanitas = CType(ertek, Integer)
                        KuldemenyTabla.Rows(x).Cells(Oszlopok.ertek).Value = rekord.Erteknyilvanitas
                        AdatokUjraellenorzese()
                    Else
                        MsgBox("Nem megfelelő érték!", MsgBoxStyle.Critical)
                    End If
                Else
                    MsgBox("Nem megfelelő érték!", MsgBoxStyle.Critical)
                End If

            Case Oszlopok.Utanvetel
                Dim utanvetelErtek As String = AppManager.InputBoxEx("Utánvétel módosítása", "Utánvétel:", rekord.Utanvetel)
                If IsNumeric(utanvetelErtek) Then
                    If CType(utanvetelErtek, Integer) = CType(utanvetelErtek, Double) Then
                        rekord.Utanvetel = CType(utanvetelErtek, Integer)
                        KuldemenyTabla.Rows(x).Cells(Oszlopok.Utanvetel).Value = rekord.Utanvetel
                        AdatokUjraellenorzese()
                    Else
                        MsgBox("Nem megfelelő érték!", MsgBoxStyle.Critical)
                    End If
                Else
                    MsgBox("Nem megfelelő érték!", MsgBoxStyle.Critical)
                End If
            Case Oszlopok.Email
                Dim emailCim As String = AppManager.InputBoxEx("Email cím módosítása", "Email cím:", rekord.Email)
                ' An empty answer is allowed and clears the email.
                If emailCim = "" Then
                    rekord.Email = emailCim
                    KuldemenyTabla.Rows(x).Cells(y).Value = rekord.Email
                    AdatokUjraellenorzese()
                ElseIf AppManager.GetPos(emailCim, "^(([^<>()[\]\\.,;:\s@\""]+(\.[^<>()[\]\\.,;:\s@\""]+)*)|(\"".+\""))@((\[[0-9]{1,3}\.[0-9]{1,3}\.[0-9]{1,3}\.[0-9]{1,3}\])|(([a-zA-Z\-0-9]+\.)+[a-zA-Z]{2,}))$") = -1 Then
                    MsgBox("Nem megfelelő email cím!", MsgBoxStyle.Critical)
                Else
                    rekord.Email = emailCim
                    KuldemenyTabla.Rows(x).Cells(y).Value = rekord.Email
                    AdatokUjraellenorzese()
                End If
            ' Stored without validation; the re-check decides whether the new code causes an
            ' error.
            Case Oszlopok.Partnerkod
                Dim ujPartnerkod As String = AppManager.InputBoxEx("Partnerkód módosítása", "Partnerkód:", rekord.Partnerkod)
                rekord.Partnerkod = ujPartnerkod
                KuldemenyTabla.Rows(x).Cells(y).Value = rekord.Partnerkod
                AdatokUjraellenorzese()
            Case Oszlopok.Telefon
                Dim telefonszam As String = AppManager.InputBoxEx("Telefonszám módosítása", "Telefonszám:", rekord.Telefon)
                ' An empty answer is allowed and clears the phone number.
                If telefonszam = "" Then
                    rekord.Telefon = telefonszam
                    KuldemenyTabla.Rows(x).Cells(y).Value = rekord.Telefon
                    AdatokUjraellenorzese()
                ElseIf AppManager.GetPos(telefonszam, "^1\-\d{7}$|^[45689]\d\-\d{6}$|^[45689]\d\-\d{7}$|^[237][1-9]\-\d{6}$|^[237][1-9]\-\d{7}$|^[237]0\-\d{7}$") = -1 Then
                    MsgBox("Nem megfelelő telefonszám!", MsgBoxStyle.Critical)
                Else
                    rekord.Telefon = telefonszam
                    KuldemenyTabla.Rows(x).Cells(y).Value = rekord.Telefon
                    AdatokUjraellenorzese()
                End If
        End Select
        ' Counts a manual correction only when this edit turned an erroring record into one with
        ' no error. A rejected input skips the re-check, so it never counts.
        If (error_volt And rekord.ImportalasErrorMessage = "") Then
            JavitottRekordokSzama += 1
            JavitottTetelekSzama.Text = "Javított rekordok száma: " & (JavitottRekordokSzama + AutomatikusanJavítottRekordok)
        End If
    End Sub

    Private Sub KuldemenyTabla_CellMouseEnter(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles KuldemenyTabla.CellMouseEnter
    End Sub

    Private Sub KuldemenyTabla_CellMouseLeave(sender As Object, e As DataGridViewCellEventArgs) Handles KuldemenyTabla.CellMouseLeave

    End Sub

    Private Sub Torles_Click(sender As System.Object, e As System.EventArgs) Handles Torles.Click
        ' MessageBox returns a DialogResult. With Option Strict Off it is stored as MsgBoxResult,
        ' and both enums give Yes the value 6.
        Dim valasz As MsgBoxResult = MessageBox.Show("Valóban törölni szeretné a kijelölt küldeményt?", "Küldemény törlés.", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If valasz = MsgBoxResult.Yes Then
            ' Removes the item at the selected row's 1-based position. The rebuild that follows
            ' renumbers the grid, so later rows move up by one.
            KuldemenyImportManager.ImportalandoKuldemenyek.Remove(KuldemenyTabla.SelectedCells(0).RowIndex + 1)
            KuldemenyTablaFrissites()
        End If
    End Sub

    Private Sub KuldemenyTabla_Scroll(sender As Object, e As System.Windows.Forms.ScrollEventArgs) Handles KuldemenyTabla.Scroll
    End Sub


End Class

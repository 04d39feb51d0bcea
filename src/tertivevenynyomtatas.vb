' Prints one page for each selected kuldemenyek record whose szolgaltatasok text lacks the K_TEV
' zero flag, drawing a Code128 barcode and text fields at positions read from a decrypted XML
' layout. MyShow stores the comma-separated id list and shows the form, and Load fills
' SettingsXML. StartPrinting then collects the records, runs PrintDocument and saves the
' tertiveveny_nyomtatva flags that PrintPage sets. PrintPage walks the collected list through the
' shared counter, one record per page. A separate module wraps the shell folder-browse dialog and
' its callback.
Imports System.Xml
Public Class frmTertivevenynyomtatas

    ''' <summary>
    ''' Comma-separated record ids set by MyShow. StartPrinting and GetNyomtatandoKuldemenyek both
    ''' split this string, so it must be set before printing starts.
    ''' </summary>
    Private kuldIDs As String

    ''' <summary>
    ''' Layout document in which each field is an XPath node with betu/nev, betu/meret, pozicio/x
    ''' and pozicio/y children.
    ''' </summary>
    Private SettingsXML As New XmlDocument

    Private Sub frmTertivevenynyomtatas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The config file is stored encrypted and is decrypted to an XML string before
            ' parsing; any failure is thrown again out of Load.
            SettingsXML.LoadXml(AppManager.GetDecryptedXmlConfig("Tertiveveny_config.dat"))
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub btn_kilep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_kilep.Click
        Close()
        Dispose()
    End Sub

    Private Sub btn_Printersetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Printersetup.Click

        Dim res As Integer

        ' Opens the settings form modally, and focus returns here after any result other than
        ' None.
        res = frmTertivevenybeallitasok.ShowDialog

        If (res <> Windows.Forms.DialogResult.None) Then
            Me.Focus()
        End If


    End Sub

    Private Sub btn_teszt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Test mode makes GetNyomtatandoKuldemenyek return after the first qualifying record, so
        ' only one page prints.
        StartPrinting(True)

    End Sub

    Private Sub btn_nyomtatas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_nyomtatas.Click

        StartPrinting(False)

    End Sub

#Region "PrintingSector"

    ''' <summary>
    ''' Records for the current job; PrintPage indexes into this list with counter.
    ''' </summary>
    Private NyomtatandoKuldemenyek As List(Of kuldemenyek)

    Private Sub StartPrinting(ByVal IsTestMode As Boolean)
        ' Nothing happens unless the user confirms the print dialog, and the chosen printer
        ' settings are then copied onto PrintDocument.
        If CommonDialogPrint.ShowDialog() = Windows.Forms.DialogResult.OK Then
            PrintDocument.PrinterSettings = CommonDialogPrint.PrinterSettings
            ' Landscape is used only when the TertiLandscape config value equals exactly YES.
            Landscape = AppManager.GetConfigData("TertiLandscape", False).Equals("YES")
            PrintDocument.DefaultPageSettings.Landscape = Landscape
            ' Fixed custom paper size with zero margins, so that layout positions are measured
            ' from the paper edge.
            PrintDocument.DefaultPageSettings.PaperSize = New System.Drawing.Printing.PaperSize("S1", 413, 630)
            PrintDocument.DefaultPageSettings.PaperSize.RawKind = 220
            PrintDocument.DefaultPageSettings.Margins = New Drawing.Printing.Margins(0, 0, 0, 0)

            ' The buttons stay disabled while the job runs so it cannot be restarted or the form
            ' closed mid-print; they are enabled again before the form closes.
            btn_Printersetup.Enabled = False
            btn_kilep.Enabled = False
            btn_nyomtatas.Enabled = False

            pb_cimirat.Value = 0
            ' The maximum counts every id, including those later skipped, so "3,7,9" gives a
            ' maximum of 3 even if only two pages print.
            pb_cimirat.Maximum = kuldIDs.Split(","c).Length
            pb_cimirat.Minimum = 0
            ' Both counters are reset because PrintPage indexes the list from zero using counter.
            counter = 0
            nyomtattotCimiratok = 0

            NyomtatandoKuldemenyek = GetNyomtatandoKuldemenyek(IsTestMode)

            If NyomtatandoKuldemenyek IsNot Nothing AndAlso NyomtatandoKuldemenyek.Count > 0 Then
                ' Print raises PrintPage for each page, and each page marks its record;
                ' SaveChanges must follow Print so that those marks reach the database.
                PrintDocument.Print()
                DbManager.DbContext.SaveChanges()
                MessageBox.Show(nyomtattotCimiratok & " db tértivevény kinyomtatásra került.", "Tértivevény nyomtatás...", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("Nincs nyomtatandó tértivevény. (A listában szereplő küldemények egyike sem rendelkezik tértivevény szolgáltatással).", "Tértivevény nyomtatás...", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

            pb_cimirat.Value = 0
            btn_Printersetup.Enabled = True
            btn_kilep.Enabled = True
            btn_nyomtatas.Enabled = True
            ' The form closes after any confirmed attempt, including when no record qualified.
            Me.Close()
        End If
    End Sub


    Public Sub MyShow(ByRef iIDs As String, ByRef iParent As System.Windows.Forms.Form)
        kuldIDs = iIDs
        Me.ShowDialog()
    End Sub


    Private Function GetNyomtatandoKuldemenyek(ByVal IsTestMode As Boolean) As List(Of kuldemenyek)
        Dim Result As New List(Of kuldemenyek)
        Dim k As kuldemenyek
        ' Each id is looked up in the shared DbContext, and the first match is taken.
        For Each SelectedKuld As String In kuldIDs.Split(CChar(","))
            k = (From q As kuldemenyek In DbManager.DbContext.kuldemenyek Where q.id = SelectedKuld Select q).FirstOrDefault
            ' A record qualifies only if its szolgaltatasok text lacks the literal
            ' <K_TEV>0</K_TEV>. Its related feladojegyzekek, feladok, megallapodasok and
            ' irasvedett_adatok are loaded here because PrintPage reads them.
            If k.szolgaltatasok.Contains("<K_TEV>0</K_TEV>") = False Then
                k.feladojegyzekekReference.Load()
                k.feladojegyzekek.feladokReference.Load()
                k.feladojegyzekek.megallapodasokReference.Load()
                k.feladojegyzekek.megallapodasok.irasvedett_adatokReference.Load()
                Result.Add(k)

                If IsTestMode Then
                    Return Result
                End If

            End If
        Next

        Return Result
    End Function

    ''' <summary>
    ''' StartPrinting overwrites this from config before each job.
    ''' </summary>
    Private Landscape As Boolean = True
    Private Sub PrintDocument_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument.PrintPage

        Dim offsetx As Single = 0
        Dim offsety As Single = 0

        ' TertiPozX and TertiPozY shift the barcode and every field; an unparsable value leaves
        ' that offset at 0.
        Single.TryParse(AppManager.GetConfigData("TertiPozX", False), offsetx)
        Single.TryParse(AppManager.GetConfigData("TertiPozY", False), offsety)

        ' From here on, all XML positions and font sizes are in millimetres.
        e.Graphics.PageUnit = Drawing.GraphicsUnit.Millimeter
        e.PageSettings.Margins = New Drawing.Printing.Margins(0, 0, 0, 0)
        e.PageSettings.Margins.Left = 0
        e.PageSettings.Margins.Top = 0
        Dim ragszam As String = String.Empty

        ' counter picks the record for this page; it starts at 0 and grows by one at the end of
        ' each call.
        Dim k As kuldemenyek = NyomtatandoKuldemenyek(counter)
        ' The barcode text is built from the feladojegyzekek id and the record id. It is drawn
        ' both as a 70 by 8 millimetre Code128 image and as text under //ragszam.
        ragszam = AppManager.ragszam_full(k.feladojegyzekek.id, k.id)
        Using barcode As Image = Code128Rendering.MakeBarcodeImage(ragszam, 1, True)
            e.Graphics.DrawImage(barcode, CSng(SettingsXML.SelectSingleNode("//vonalkod/pozicio/x").InnerText) + offsetx, CSng(SettingsXML.SelectSingleNode("//vonalkod/pozicio/y").InnerText) + offsety, 70.0!, 8.0!)
        End Using

        Nyomtat(ragszam, "//ragszam", e, offsetx, offsety)
        Nyomtat(k.feladojegyzekek.megallapodasok.irasvedett_adatok.azonosito, "//azonosito", e, offsetx, offsety)
        Nyomtat(k.cimzett_nev, "//cimzett_nev", e, offsetx, offsety)
        Nyomtat(k.cimzett_telepules_1, "//cimzett_telepules", e, offsetx, offsety)
        Nyomtat(k.feladojegyzekek.megallapodasok.felvevohely_nev, "//felvevohely", e, offsetx, offsety)
        Nyomtat(k.cimzett_cim, "//cimzett_utca", e, offsetx, offsety)
        Nyomtat(k.cimzett_irsz, "//cimzett_irsz", e, offsetx, offsety)
        Nyomtat(k.ugyfeladat1, "//ugyfel_adat_1", e, offsetx, offsety)
        Nyomtat(k.ugyfeladat2, "//ugyfel_adat_2", e, offsetx, offsety)
        Nyomtat(k.feladojegyzekek.feladok.nev, "//felado_nev", e, offsetx, offsety)
        Nyomtat(k.feladojegyzekek.feladok.telepules, "//felado_telepules", e, offsetx, offsety)
        Nyomtat(k.feladojegyzekek.feladok.cim, "//felado_utca", e, offsetx, offsety)
        Nyomtat(k.feladojegyzekek.feladok.irsz, "//felado_irsz", e, offsetx, offsety)
        ' An X is printed at //x_skz when the K_SKZ zero flag is absent, and at //x_uv when
        ' uv_osszeg is positive.
        If k.szolgaltatasok.Contains("<K_SKZ>0</K_SKZ>") = False Then
            Nyomtat("X", "//x_skz", e, offsetx, offsety)
        End If
        If k.uv_osszeg > 0 Then
            Nyomtat("X", "//x_uv", e, offsetx, offsety)
        End If

        pb_cimirat.Value += 1
        ' The flag is set only in memory here; it is persisted by the SaveChanges call after Print
        ' returns.
        k.tertiveveny_nyomtatva = "I"
        nyomtattotCimiratok += 1
        ' Lets the progress bar repaint between pages during the synchronous Print call.
        Application.DoEvents()


        ' More pages are requested until the last index has been drawn. With 3 records, the calls
        ' at counter 0 and 1 set HasMorePages, and the call at counter 2 ends the job.
        If counter < (NyomtatandoKuldemenyek.Count - 1) Then
            e.HasMorePages = True
        End If

        counter += 1
    End Sub

    ''' <summary>
    ''' Draws one text field with the font name, font size and position stored under the given node,
    ''' adding the global offsets. The font is disposed after each draw.
    ''' </summary>
    Private Sub Nyomtat(ByVal text As String, ByVal node As String, ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal x As Single, ByVal y As Single)
        Using f As New Font(SettingsXML.SelectSingleNode(node & "/betu/nev").InnerText, CSng(SettingsXML.SelectSingleNode(node & "/betu/meret").InnerText), FontStyle.Regular, Drawing.GraphicsUnit.Millimeter)
            e.Graphics.DrawString(text, f, Brushes.Black, CSng(SettingsXML.SelectSingleNode(node & "/pozicio/x").InnerText) + x, CSng(SettingsXML.SelectSingleNode(node & "/pozicio/y").InnerText) + y)
        End Using
    End Sub

    ''' <summary>
    ''' Page index into NyomtatandoKuldemenyek, shared by StartPrinting and PrintPage.
    ''' </summary>
    Dim counter As Integer = 0
    ''' <summary>
    ''' Pages printed in the current job, reported in the final message.
    ''' </summary>
    Dim nyomtattotCimiratok As Integer = 0

#End Region



End Class

''' <summary>
''' Wraps the shell folder browser. BrowseCallbackProc preselects m_CurrentDirectory when the dialog
''' opens and shows each newly selected path as status text.
''' </summary>
Module BrowseDirectorysOnly

#Region " Public Fields "
    '// Szöveg, amely kijelöli az aktuális könyvtárat
    Private m_CurrentDirectory As String
#End Region

#Region " DllImports "
    '// Use MS Shell Lib for stuff this API lacking (shlobj.h)
    Private Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hWnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As String) As Integer
    Private Declare Function SHBrowseForFolder Lib "shell32" Alias "SHBrowseForFolder" (ByRef lpbi As BrowseInfo) As Integer
    Private Declare Function SHGetPathFromIDList Lib "shell32" Alias "SHGetPathFromIDList" (ByVal pidList As Integer, ByVal lpBuffer As String) As Integer
    Private Declare Function lstrcat Lib "kernel32" Alias "lstrcatA" (ByVal lpString1 As String, ByVal lpString2 As String) As Integer
#End Region

#Region " Private Methods "
    '// Callback function used by SHBrowseForFolder's lpfn field.
    Private Function BrowseCallbackProc(ByVal hWnd As Integer, ByVal uMsg As Integer, ByVal lp As Integer, ByVal pData As Integer) As Integer
        ' Errors inside the callback are ignored so that none propagate back into the shell's
        ' call.
        On Error Resume Next
        Select Case uMsg
            Case BFFM_INITIALIZED
                ' A wParam of 1 tells the dialog that lParam is a path string rather than an item
                ' id list.
                SendMessage(hWnd, CInt(BFFM_SETSELECTION), 1, m_CurrentDirectory)
            Case BFFM_SELCHANGED
                Dim pszPath As String
                Dim r As Integer
                ' The buffer is MAX_PATH spaces long for SHGetPathFromIDList to fill, and the
                ' status text is set only when the call returns 1.
                pszPath = Space(MAX_PATH)
                r = SHGetPathFromIDList(lp, pszPath)
                If r = 1 Then
                    SendMessage(hWnd, CInt(BFFM_SETSTATUSTEXT), 0, pszPath)
                End If
        End Select
    End Function

    '// Return address of function
    Private Function GetAddressofFunction(ByRef add As Integer) As Integer
        ' Returns the value passed in, unchanged.
        GetAddressofFunction = add
        GetAddressofFunction = add
    End Function
#End Region

#Region " Private Structs "

    ''' <summary>
    ''' Field order matches the shell BROWSEINFO structure, with every handle and pointer held as a
    ''' 32-bit Integer.
    ''' </summary>
    Private Structure BrowseInfo
        Public hWndOwner As Integer
        Public pIDLRoot As Integer
        Public pszDisplayName As Integer
        Public lpszTitle As Integer
        Public ulFlags As Integer
        Public lpfnCallback As Integer
        Public lParam As Integer
        Public iImage As Integer
    End Structure

#End Region

#Region " Private Constants "
    '// Browse Info dialog messages
    Private Const BIF_STATUSTEXT As Integer = &H4
    Private Const BIF_USERNEWUI As Integer = &H40
    Private Const BIF_RETURNONLYFSDIRS As Short = 1
    Private Const BIF_DONTGOBELOWDOMAIN As Short = 2
    Private Const MAX_PATH As Short = 260
    Private Const WM_USER As Integer = &H400
    Private Const BFFM_INITIALIZED As Short = 1
    Private Const BFFM_SELCHANGED As Short = 2
    ''' <summary>
    ''' These are declared as Decimal, so they are converted with CInt before being sent as
    ''' messages.
    ''' </summary>
    Private Const BFFM_SETSTATUSTEXT As Decimal = 1124
    Private Const BFFM_SETSELECTION As Decimal = 1126
#End Region

End Module

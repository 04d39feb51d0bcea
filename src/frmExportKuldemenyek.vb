' Exports the kuldemenyek of one feladojegyzek to CSV, XML or XLS, or imports them from a file
' through a clsKuldemenyImportManager, as a modal dialog. MyShow stores the feladojegyzek id
' before showing the form, so the Load handler can create the import manager, pick CSV export as
' the default and enable import when the feladojegyzek state allows it. btnStart_Click then
' branches on FFileAction and FFileType, which the radio-button handlers keep in step. Export
' builds the whole output in strCSV or XMLDoc row by row in WriteOutRow, then writes it in one
' step. Import hands the file to the manager, whose events drive the progress bar.
Option Explicit On
Imports System.Data.SqlServerCe
Imports System.Xml
Imports System.IO
Imports System.Xml.Serialization
Imports System.Data.Common
Imports System.Data.OleDb
Imports appCore.AppManager
Imports System.Data.Objects

''' <summary>
''' Küldemények exportálásért, illetve importálásáért felelős űrlap típusa.
''' </summary>
Friend Class frmExportKuldemenyek
    Inherits System.Windows.Forms.Form

#Region "Konstansok"
    ''' <summary>
    ''' Log-ba kiírt adatok állománynéve.
    ''' </summary>
    Private Const LogFileName As String = "kuldemeny_import.log"
#End Region

    ''' <summary>
    ''' Fájl művelete típus
    ''' </summary>
    Private Enum TFileAction
        ''' <summary>
        ''' Exportálás
        ''' </summary>
        faExport
        ''' <summary>
        ''' Importálás
        ''' </summary>
        faImport
    End Enum

    ''' <summary>
    ''' Fájl típusa
    ''' </summary>
    Private Enum TFileType
        ''' <summary>
        ''' CSV
        ''' </summary>
        ftCSV
        ''' <summary>
        ''' XML
        ''' </summary>
        ftXML
        ''' <summary>
        ''' XLS
        ''' </summary>
        ftXLS
    End Enum

#Region "Privát változók"
    ''' <summary>
    ''' Kiválasztott művelet típusa.
    ''' </summary>
    Private FFileAction As TFileAction

    ''' <summary>
    ''' Kiválasztott fájl típusa.
    ''' </summary>
    Private FFileType As TFileType

    ''' <summary>
    ''' Exportálandó adatok átmeneti tárolása CSV-ben.
    ''' </summary>
    Private strCSV As String

    ''' <summary>
    ''' Exportálandó adatok átmeneti tárolása XML-ben.
    ''' </summary>
    Private XMLDoc As XmlDocument

    ''' <summary>
    ''' Id of the feladojegyzek the dialog works on. MyShow sets it before ShowDialog, so the Load
    ''' handler and btnStart_Click can rely on it.
    ''' </summary>
    Private IDfj As Integer
    ''' <summary>
    ''' Kuldemenyek of the feladojegyzek, loaded in btnStart_Click only when at least one exists,
    ''' and then passed to WriteOutRow one at a time.
    ''' </summary>
    Private rstKuld As List(Of kuldemenyek)
    ''' <summary>
    ''' Loaded in btnStart_Click before any row is written, because WriteOutRow reads its
    ''' megallapodasok for the vonalkod and its jegyzeknev for every row.
    ''' </summary>
    Private feladojegyzek As feladojegyzekek

    ''' <summary>
    ''' Ciklusváltozó
    ''' </summary>
    Private wCounter As Integer
#End Region

    ''' <summary>
    ''' Shows the form modally and returns whether the import option was selected when it closed.
    ''' iParent is not used. IDfj must be assigned before ShowDialog, because the Load handler runs
    ''' during ShowDialog and reads it.
    ''' </summary>
    Public Function MyShow(ByVal iIDFJ As Integer, ByRef iParent As Form) As Boolean
        IDfj = iIDFJ
        Me.ShowDialog()
        MyShow = rbImport.Checked
    End Function

    Private Sub btnClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sets the extension and filter on both dialogs to match the current file type. Export then
    ''' uses the save dialog and import uses the open dialog. The chosen name is copied to the other
    ''' dialog, so dlgSaveOpen.FileName holds the result either way.
    ''' </summary>
    Private Sub btnDlg_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnDlg.Click
        Select Case FFileType
            Case TFileType.ftCSV
                dlgSaveOpen.DefaultExt = "csv"
                dlgSaveSave.DefaultExt = "csv"
                dlgSaveOpen.Filter = "CSV állományok (*.csv)|*.csv"
                dlgSaveSave.Filter = "CSV állományok (*.csv)|*.csv"
            Case TFileType.ftXML
                dlgSaveOpen.DefaultExt = "xml"
                dlgSaveSave.DefaultExt = "xml"
                dlgSaveOpen.Filter = "XML állományok (*.xml)|*.xml"
                dlgSaveSave.Filter = "XML állományok (*.xml)|*.xml"
            Case TFileType.ftXLS
                dlgSaveOpen.DefaultExt = "xls"
                dlgSaveSave.DefaultExt = "xls"
                dlgSaveOpen.Filter = "Microsoft Excel állományok (*.xls)|*.xls"
                dlgSaveSave.Filter = "Microsoft Excel állományok (*.xls)|*.xls"
        End Select
        Select Case FFileAction
            Case TFileAction.faExport
                dlgSaveOpen.Title = "Adja meg az export állományt"
                dlgSaveSave.Title = "Adja meg az export állományt"
                dlgSaveOpen.FileName = String.Empty
                dlgSaveSave.FileName = String.Empty
                ' The name is cleared just before this call, so cancelling export leaves it empty
                ' and editFileName keeps its old text. On import the name is not cleared, so
                ' cancelling returns the previous choice.
                dlgSaveSave.ShowDialog()
                dlgSaveOpen.FileName = dlgSaveSave.FileName
            Case TFileAction.faImport
                dlgSaveOpen.Title = "Adja meg az import állományt"
                dlgSaveSave.Title = "Adja meg az import állományt"
                dlgSaveOpen.ShowDialog()
                dlgSaveSave.FileName = dlgSaveOpen.FileName
        End Select
        If dlgSaveOpen.FileName <> "" Then editFileName.Text = dlgSaveOpen.FileName
    End Sub

    ''' <summary>
    ''' Created in the Load handler. It is declared WithEvents so that its EllenorzottRekordokSzama
    ''' event can move the progress bar while it checks the data.
    ''' </summary>
    Private WithEvents KuldemenyImportManager As clsKuldemenyImportManager

    ''' <summary>
    ''' Küldemény import
    ''' </summary>
    ''' <param name="Filename">Az importálandó fájl neve.</param>
    Private Sub KuldemenyekImport(ByVal Filename As String)
        ' isLoadOK covers parsing the file into the manager. ImportOK covers the later
        ' check-and-save step. A load failure only shows an error and never opens the correction
        ' form.
        Dim isLoadOK As Boolean = False
        Dim ImportOK As Boolean = False

        LabelProgress.Text = "Állomány beolvasás folyamatban..."
        Select Case FFileType
            Case TFileType.ftCSV
                'CSV import
                isLoadOK = KuldemenyImportManager.LoadCSV(Filename)
            Case TFileType.ftXML
                'XML import
                isLoadOK = KuldemenyImportManager.LoadXML(Filename)
            Case TFileType.ftXLS
                'Excel import
                isLoadOK = KuldemenyImportManager.LoadXLS(Filename)
        End Select
        LabelProgress.Text = ""

        If isLoadOK Then
            FolyamatJelzo.Minimum = 0
            ' The bar's range is the number of parsed records. The manager's progress events then
            ' set its value directly, up to that count.
            FolyamatJelzo.Maximum = KuldemenyImportManager.ImportalandoKuldemenyek.Count
            FolyamatJelzo.Value = 0
            FolyamatJelzo.Visible = True

            LabelProgress.Text = "Adatellenőrzés folyamatban..."
            Dim nyomtatando As Collection
            ' False is passed through unchanged to the manager. nyomtatando comes back by
            ' reference and holds items that are handed to AppManager.CimiratokUjranyomtatasa
            ' after a successful import, when it has any.
            ImportOK = KuldemenyImportManager.AdatbazisbaTortenoImportalas(False, nyomtatando)
            If ImportOK Then
                MsgBox("A küldemények importálása megtörtént!")
                If nyomtatando.Count > 0 Then
                    Dim myself As System.Windows.Forms.Form = Me
                    AppManager.CimiratokUjranyomtatasa(nyomtatando, myself)
                End If
            Else
                ' When the import does not succeed, the same manager instance is handed to the
                ' correction form, together with its already loaded records. The matching
                ' file-type radio button is pre-selected there.
                Dim ImportalandoKuldemenyekModositasa As New frmImportalandoKuldemenyekModositasa
                ImportalandoKuldemenyekModositasa.KuldemenyImportManager = KuldemenyImportManager
                Select Case FFileType
                    Case TFileType.ftCSV
                        ImportalandoKuldemenyekModositasa.rbCsv.Checked = True
                    Case TFileType.ftXML
                        ImportalandoKuldemenyekModositasa.rbXml.Checked = True
                    Case TFileType.ftXLS
                        ImportalandoKuldemenyekModositasa.rbXls.Checked = True
                End Select
                ImportalandoKuldemenyekModositasa.ShowDialog()
            End If
            LabelProgress.Text = ""
        Else
            MsgBox("Az adatállomány betöltése nem sikerült!", MsgBoxStyle.Critical)
        End If
        FolyamatJelzo.Visible = False
    End Sub

    ''' <summary>
    ''' Hiba stays False only on a completed action, and then the form closes through
    ''' btnClose_Click. A missing file name, an empty feladojegyzek or a failed CSV write keeps the
    ''' dialog open so the user can retry.
    ''' </summary>
    Private Sub btnStart_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnStart.Click
        Dim Hiba As Boolean = False

        ' The feladojegyzek and its megallapodasok are loaded before branching. WriteOutRow needs
        ' both for every exported row.
        feladojegyzek = (From f In DbManager.DbContext.feladojegyzekek
                         Where f.id = Me.IDfj).FirstOrDefault()
        feladojegyzek.megallapodasokReference.Load()

        ' The trimmed name is written back to the text box, so the empty check and the file
        ' operations use the same value.
        editFileName.Text = Trim(editFileName.Text)
        Select Case FFileAction
            Case TFileAction.faExport
                If editFileName.Text <> "" Then

                    Hiba = False

                    ' Clears the output buffer for this run. For XML it starts a new document
                    ' whose empty export root receives one sor element per row.
                    Select Case FFileType
                        Case TFileType.ftCSV, TFileType.ftXLS
                            strCSV = ""
                        Case TFileType.ftXML
                            XMLDoc = New XmlDocument
                            XMLDoc.LoadXml("<?xml version=""1.0"" encoding=""iso-8859-2""?><export/>")
                    End Select

                    Dim rowCount = 0
                    ' Rows are counted first, so an empty feladojegyzek shows a message and sets
                    ' Hiba without loading any entities.
                    rowCount = (From k In DbManager.DbContext.kuldemenyek
                            Where k.feladojegyzekek.id = Me.IDfj
                            Select k.id).Count()

                    If rowCount > 0 Then

                        rstKuld = (From k In DbManager.DbContext.kuldemenyek
                                   Where k.feladojegyzekek.id = Me.IDfj
                                   ).ToList()

                        ' WriteOutRow increments the bar once per row. Its value therefore doubles
                        ' as the 1-based sequence number written into each row.
                        FolyamatJelzo.Maximum = rstKuld.Count
                        FolyamatJelzo.Value = 0

                        For Each row In rstKuld
                            WriteOutRow(row)
                        Next

                        ' Only the CSV branch sets Hiba from the write result. XML saves the
                        ' document and releases it. XLS parses strCSV back with ReadCSV, header
                        ' flag False, and gives the result to clsOleXlsManager, so XLS shares the
                        ' CSV row layout.
                        Select Case FFileType
                            Case TFileType.ftCSV
                                Hiba = Not WriteToFile(strCSV, editFileName.Text)
                            Case TFileType.ftXML
                                XMLDoc.Save(editFileName.Text)
                                XMLDoc = Nothing
                            Case TFileType.ftXLS
                                Dim ole As New clsOleXlsManager
                                Call AppManager.InitExcel(ole, editFileName.Text)
                                ole.CreateNewXlsFile(ReadCSV(strCSV, False))
                        End Select

                        If Hiba Then
                            MsgBox("Export állomány létrehozása sikertelen!", MsgBoxStyle.Critical, "Exportálás")
                        Else
                            MsgBox("Exportálás kész!", MsgBoxStyle.Information, "Exportálás")
                        End If
                    Else
                        MsgBox("Nincs exportálható adat!", MsgBoxStyle.Information, "Exportálás")
                        Hiba = True
                    End If
                Else
                    MsgBox("Export állomány nincs megadva!", MsgBoxStyle.Exclamation, "Exportálás")
                    Hiba = True
                End If
            Case TFileAction.faImport
                ' Import needs both a non-empty name and an existing file. Otherwise Hiba keeps
                ' the dialog open.
                If editFileName.Text <> "" And System.IO.File.Exists(editFileName.Text) Then
                    KuldemenyekImport(editFileName.Text)
                Else
                    MsgBox("Import állomány nincs megadva vagy nem elérhető!", MsgBoxStyle.Exclamation, "Exportálás")
                    Hiba = True
                End If
                LabelProgress.Text = ""
        End Select

        If Not Hiba Then btnClose_Click(btnClose, New System.EventArgs())
    End Sub


    ''' <summary>
    ''' Prepares one CSV field. Each double quote is doubled, CR LF pairs and lone CRs are turned
    ''' into LF, and the result is wrapped in quotes. The CR LF pass runs before the lone CR pass,
    ''' so a CR LF pair becomes one LF rather than two. For example, ab"c becomes "ab""c".
    ''' </summary>
    Private Function MakeCSVField(ByVal iStr As String) As String
        Dim re As String

        iStr = RegExText("\""", iStr, """""")
        iStr = RegExText("\x0d\x0a", iStr, Chr(10))
        iStr = RegExText("\x0d", iStr, Chr(10))
        re = """" & iStr & """"

        MakeCSVField = re
    End Function

    ''' <summary>
    ''' Küldemény adatsorok kiírása állományba.
    ''' </summary>
    ''' <param name="row">Adatsor</param>
    Private Sub WriteOutRow(ByRef row As kuldemenyek)
        ' vonalkod is built once per row and used both as a CSV column and as the ragszam element
        ' in XML.
        Dim vonalkod As String
        Dim Element, Sor, Node As XmlElement
        Dim XMLKDoc As XmlDocument = New XmlDocument()
        ' With a null XmlResolver the szolgaltatasok XML is parsed without fetching any external
        ' resources it may reference.
        XMLKDoc.XmlResolver = Nothing

        ' ragszamok is loaded explicitly because the vonalkod needs its tipus and
        ' felado_azonosito.
        row.ragszamokReference.Load()
        ' row.szolgaltatasok must be well-formed XML. Its root must have suly, alapdij,
        ' K_ENY_OSSZEG, K_UV_OSSZEG, K_EFC_ADAT and dij as direct children, or the InnerText reads
        ' below throw.
        XMLKDoc.LoadXml(row.szolgaltatasok)

        Dim XMLDocK As XmlElement = XMLKDoc.DocumentElement

        FolyamatJelzo.Value = FolyamatJelzo.Value + 1
        ' Concatenates, in order, the ragszamok tipus, the felvevohely_irsz of the megallapodasok
        ' and the felado_azonosito. It then adds the ragszam passed through FillCharL with width 7
        ' and "0", its GetCdvFromRagszam value, the cimzett_irsz, and the uv_osszeg passed through
        ' FillCharL with width 6 and "0".
        vonalkod = row.ragszamok.tipus & feladojegyzek.megallapodasok.felvevohely_irsz _
                        & row.ragszamok.felado_azonosito.ToString _
                        & FillCharL(CStr(row.ragszam), 7, "0") _
                        & GetCdvFromRagszam(row.ragszam) _
                        & row.cimzett_irsz.ToString _
                        & FillCharL(row.uv_osszeg.ToString, 6, "0")

        Select Case FFileType
            Case TFileType.ftCSV, TFileType.ftXLS
                ' Appends one CR LF-terminated line of 20 semicolon-separated, quoted fields. The
                ' field order matches the child elements of the XML sor branch, so CSV, XLS and
                ' XML carry the same columns.
                strCSV = strCSV _
                        & AppManager.MakeCSVField(FolyamatJelzo.Value) & ";" _
                        & AppManager.MakeCSVField(row.cimzett_nev) & ";" _
                        & AppManager.MakeCSVField(row.cimzett_irsz) & ";" _
                        & AppManager.MakeCSVField(row.cimzett_telepules_1) & ";" _
                        & AppManager.MakeCSVField(row.cimzett_cim) & ";" _
                        & AppManager.MakeCSVField(XMLDocK.SelectSingleNode("suly").InnerText) & ";" _
                        & AppManager.MakeCSVField(XMLDocK.SelectSingleNode("alapdij").InnerText) & ";" _
                        & AppManager.MakeCSVField(XMLDocK.SelectSingleNode("K_ENY_OSSZEG").InnerText) & ";" _
                        & AppManager.MakeCSVField(XMLDocK.SelectSingleNode("K_UV_OSSZEG").InnerText) & ";" _
                        & AppManager.MakeCSVField(XMLDocK.SelectSingleNode("K_EFC_ADAT").InnerText) & ";" _
                        & AppManager.MakeCSVField(GetKuldemenySzolgStr(row.szolgaltatasok)) & ";" _
                        & AppManager.MakeCSVField(XMLDocK.SelectSingleNode("dij").InnerText) & ";" _
                        & AppManager.MakeCSVField(vonalkod) & ";" _
                        & AppManager.MakeCSVField(row.ugyfeladat1) & ";" _
                        & AppManager.MakeCSVField(row.ugyfeladat2) & ";" _
                        & AppManager.MakeCSVField(row.megjegyzes) & ";" _
                        & AppManager.MakeCSVField(row.cimzett_email) & ";" _
                        & AppManager.MakeCSVField(row.cimzett_telefon) & ";" _
                        & AppManager.MakeCSVField(row.partnerkod) & ";" _
                        & AppManager.MakeCSVField(feladojegyzek.jegyzeknev) _
                        & vbCrLf
            ' Each row becomes a sor element under the export root. Nullable string fields are
            ' written as empty text, so every sor has the same set of child elements.
            Case TFileType.ftXML
                Element = XMLDoc.DocumentElement
                Sor = XMLDoc.CreateElement("sor")
                Element.AppendChild(Sor)
                Node = XMLDoc.CreateElement("sorszam")
                Sor.AppendChild(Node)
                Node.InnerText = FolyamatJelzo.Value
                Node = XMLDoc.CreateElement("nev")
                Sor.AppendChild(Node)
                Node.InnerText = If((Not String.IsNullOrEmpty(row.cimzett_nev)), row.cimzett_nev, String.Empty)
                Node = XMLDoc.CreateElement("iranyitoszam")
                Sor.AppendChild(Node)
                Node.InnerText = If((Not String.IsNullOrEmpty(row.cimzett_irsz)), row.cimzett_irsz, String.Empty)
                Node = XMLDoc.CreateElement("telepules")
                Sor.AppendChild(Node)
                Node.InnerText = If((Not String.IsNullOrEmpty(row.cimzett_telepules_1)), row.cimzett_telepules_1, String.Empty)
                Node = XMLDoc.CreateElement("cim")
                Sor.AppendChild(Node)
                Node.InnerText = If((Not String.IsNullOrEmpty(row.cimzett_cim)), row.cimzett_cim, String.Empty)
                Node = XMLDoc.CreateElement("tomeg")
                Sor.AppendChild(Node)
                Node.InnerText = XMLDocK.SelectSingleNode("suly").InnerText
                Node = XMLDoc.CreateElement("alapdij")
                Sor.AppendChild(Node)
                Node.InnerText = XMLDocK.SelectSingleNode("alapdij").InnerText
                Node = XMLDoc.CreateElement("erteknyilvanitas")
                Sor.AppendChild(Node)
                Node.InnerText = XMLDocK.SelectSingleNode("K_ENY_OSSZEG").InnerText
                Node = XMLDoc.CreateElement("utanvet")
                Sor.AppendChild(Node)
                Node.InnerText = XMLDocK.SelectSingleNode("K_UV_OSSZEG").InnerText
                Node = XMLDoc.CreateElement("efc")
                Sor.AppendChild(Node)
                Node.InnerText = XMLDocK.SelectSingleNode("K_EFC_ADAT").InnerText
                Node = XMLDoc.CreateElement("szolgaltatasok")
                Sor.AppendChild(Node)
                Node.InnerText = GetKuldemenySzolgStr(row.szolgaltatasok)
                Node = XMLDoc.CreateElement("dij")
                Sor.AppendChild(Node)
                Node.InnerText = XMLDocK.SelectSingleNode("dij").InnerText
                Node = XMLDoc.CreateElement("ragszam")
                Sor.AppendChild(Node)
                Node.InnerText = vonalkod
                Node = XMLDoc.CreateElement("ugyfeladat1")
                Sor.AppendChild(Node)
                Node.InnerText = If((Not String.IsNullOrEmpty(row.ugyfeladat1)), row.ugyfeladat1, String.Empty)
                Node = XMLDoc.CreateElement("ugyfeladat2")
                Sor.AppendChild(Node)
                Node.InnerText = If((Not String.IsNullOrEmpty(row.ugyfeladat2)), row.ugyfeladat2, String.Empty)
                Node = XMLDoc.CreateElement("megjegyzes")
                Sor.AppendChild(Node)
                Node.InnerText = If((Not String.IsNullOrEmpty(row.megjegyzes)), row.megjegyzes, String.Empty)
                Node = XMLDoc.CreateElement("email")
                Sor.AppendChild(Node)
                Node.InnerText = If((Not String.IsNullOrEmpty(row.cimzett_email)), row.cimzett_email, String.Empty)
                Node = XMLDoc.CreateElement("telefon")
                Sor.AppendChild(Node)
                Node.InnerText = If((Not String.IsNullOrEmpty(row.cimzett_telefon)), row.cimzett_telefon, String.Empty)
                Node = XMLDoc.CreateElement("partnerkod")
                Sor.AppendChild(Node)
                Node.InnerText = If((Not String.IsNullOrEmpty(row.partnerkod)), row.partnerkod, String.Empty)
                Node = XMLDoc.CreateElement("jegyzeknev")
                Sor.AppendChild(Node)
                Node.InnerText = If((Not String.IsNullOrEmpty(feladojegyzek.jegyzeknev)), feladojegyzek.jegyzeknev, String.Empty)
        End Select
    End Sub

    ''' <summary>
    ''' Returns an empty string for a DBNull column and otherwise the column value converted to
    ''' String.
    ''' </summary>
    Private Function GetValueStringForRow(ByVal row As DataRow, ByVal col As String) As String
        If row.IsNull(col) Then
            GetValueStringForRow = String.Empty
        Else
            GetValueStringForRow = row(col)
        End If
    End Function

    ''' <summary>
    ''' Runs during ShowDialog from MyShow, after IDfj is set. The manager is created first, because
    ''' the rest of the form calls it and handles its events.
    ''' </summary>
    Private Sub frmExportKuldemenyek_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        KuldemenyImportManager = New clsKuldemenyImportManager

        FolyamatJelzo.Value = 0
        rbExport.Checked = True
        FFileAction = TFileAction.faExport
        rbFileType_CSV.Checked = True
        FFileType = TFileType.ftCSV
        ' This local shadows the feladojegyzek field. The field is filled later, in
        ' btnStart_Click.
        Dim feladojegyzek As feladojegyzekek = DbManager_FeladoJegyzek.GetFeladoJegyzekById(Me.IDfj)
        feladojegyzek.megallapodasokReference.Load()
        feladojegyzek.megallapodasok.irasvedett_adatokReference.Load()

        editFileName.Text = String.Empty

        KuldemenyImportManager.FeladojegyzekId = Me.IDfj
        ' DijtablazatXML is reset to Nothing and only loaded for feladojegyzek state N. That is
        ' also the only case in which this handler enables the import option.
        KuldemenyImportManager.DijtablazatXML = Nothing

        If feladojegyzek.allapot = "N" Then
            KuldemenyImportManager.DijtablazatXML = New XmlDocument
            KuldemenyImportManager.DijtablazatXML.XmlResolver = Nothing
            ' Uses dijtablazat_netto_1 when the irasvedett_adatok kulfadoalany flag is I, and
            ' dijtablazat otherwise. The chosen text must be valid XML for LoadXml.
            KuldemenyImportManager.DijtablazatXML.LoadXml(IIf(feladojegyzek.megallapodasok.irasvedett_adatok.kulfadoalany = "I", feladojegyzek.megallapodasok.dijtablazat_netto_1, feladojegyzek.megallapodasok.dijtablazat))
            rbImport.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Both radio buttons raise CheckedChanged, one when it is unchecked and one when it is
    ''' checked. The Checked guard lets only the newly checked one update FFileAction.
    ''' </summary>
    Private Sub rbAction_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbImport.CheckedChanged, rbExport.CheckedChanged
        If eventSender.Checked Then
            Dim Index As Short = CShort(IIf(rbExport.Checked, TFileAction.faExport, TFileAction.faImport))
            FFileAction = Index
        End If
    End Sub

    ''' <summary>
    ''' The same guard applies to the three file-type radio buttons. The chain of checks maps
    ''' whichever button is now checked to its TFileType value.
    ''' </summary>
    Private Sub rbFileType_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbFileType_CSV.CheckedChanged, rbFileType_XML.CheckedChanged, rbFileTypeXLS.CheckedChanged
        If eventSender.Checked Then
            Dim Index As Short
            If rbFileType_CSV.Checked Then
                Index = TFileType.ftCSV
            ElseIf rbFileType_XML.Checked Then
                Index = TFileType.ftXML
            ElseIf rbFileTypeXLS.Checked Then
                Index = TFileType.ftXLS
            End If
            FFileType = Index
        End If
    End Sub

    ''' <summary>
    ''' The manager reports progress through this event. -1 marks the start of the save phase: the
    ''' label changes, the bar resets to 0 and DoEvents lets the form repaint. Any other value is
    ''' the number of records checked so far, within the range set in KuldemenyekImport.
    ''' </summary>
    Private Sub KuldemenyImportManager_EllenorzottRekordokSzama(ByVal RekordSzama As Short) Handles KuldemenyImportManager.EllenorzottRekordokSzama
        If RekordSzama = -1 Then
            LabelProgress.Text = "Adatok Mentése..."
            FolyamatJelzo.Value = 0
            Application.DoEvents()
        Else
            FolyamatJelzo.Value = RekordSzama
        End If
    End Sub

    Private Sub FolyamatJelzo_Enter(sender As Object, e As System.EventArgs)

    End Sub
End Class

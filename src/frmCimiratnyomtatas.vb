' Turns a list of shipment records into printed address labels, two per page, and then marks them
' as printed in the database. BuildPrintMap reads each record, places every text, ruling line,
' barcode and icon at coordinates taken from a decrypted XML layout, and appends them in order to
' the shared PrintMap list; nothing is drawn at that stage. PrintDocument.Print then raises
' PrintPage, which replays PrintMap from PrintMapIndex and starts a new sheet at each NewPage
' entry. The positioning helpers (nyomtat, ragszam_new, ikon, nyomtat_setfont_font) share
' CurrentPrintFont and the base offset fields, so the layout XML must be loaded before
' BuildPrintMap runs. OsszegToSzoveg with Kiolvas3 and Kiolvas1 spells a cash-on-delivery amount
' out in Hungarian words.
Imports System.Xml
Imports System.Drawing.Printing
Imports midabex.DbManager
Imports System.Math
Imports System.Data.Objects
Imports System.Linq
Imports System.Linq.Expressions


''' <summary>
''' Modal form: MyShow supplies the shipment ids, the print or test button loads the layout and runs
''' BuildPrintMap, and the form closes itself once a print attempt has finished.
''' </summary>
Friend Class frmCimiratnyomtatas
  Inherits System.Windows.Forms.Form

	''' <summary>
	''' True while a test print runs: only the first record is mapped and the database is not
	''' updated.
	''' </summary>
	Private IsTestMode As Boolean
	''' <summary>
	''' Shipment id list passed straight to DbManager.ListKuldemenyRagszamViewByKuldemenyIDs in
	''' BuildPrintMap.
	''' </summary>
	Private kuldIDs As String
  ''' <summary>
  ''' Font given to each text entry added to PrintMap; it stays Arial 8 until a layout node supplies
  ''' its own font settings, and it keeps its last value whenever reading those settings fails.
  ''' </summary>
  Private CurrentPrintFont As Font = New Font("Arial", 8)
	Private sDeviceName As String
	''' <summary>
	''' Layout document: every position, line end point and font setting is looked up in it by
	''' XPath.
	''' </summary>
	Private XMLDocument_nyomtat As XmlDocument
	''' <summary>
	''' Ordered drawing instructions; PrintPage draws them in list order, so the order of the Add
	''' calls is the order on paper.
	''' </summary>
	Private PrintMap As New List(Of Line)
	''' <summary>
	''' Next PrintMap entry for PrintPage to draw; it carries over between PrintPage calls so each
	''' sheet resumes where the previous one stopped.
	''' </summary>
	Private PrintMapIndex As Integer

	''' <summary>
	''' Vertical shift applied to every item of the second label on a sheet; 149 is added to the
	''' configured "cimirat_eltol" value, so a setting of 1 gives a shift of 150.
	''' </summary>
	Private gELTOL_Y As Integer = AppManager.GetConfigData("cimirat_eltol", False) + 149
	''' <summary>
	''' Base X and Y offsets added to every layout coordinate, letting the whole label be moved from
	''' configuration without changing the XML.
	''' </summary>
	Private gALAP_X = CInt(AppManager.GetConfigData("cimirat_x", False))
	Private gALAP_Y = CDbl(AppManager.GetConfigData("cimirat_y", False))
  Dim BarCodeGenerator As Code128Rendering

	''' <summary>
	''' The parent argument is not used; the form always opens modally, and the call returns only
	''' after the form has closed.
	''' </summary>
	Public Sub MyShow(ByRef iIDs As String, ByRef iParent As Form)
		kuldIDs = iIDs
		ShowDialog()
	End Sub

	Private Sub btn_Printersetup_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btn_Printersetup.Click
		Dim frmCimiratnyomtatasObj As New frmCimiratbeallitas
		frmCimiratnyomtatasObj.ShowDialog()
	End Sub

  ''' <summary>
  ''' Chooses the first layout option so cb_cimirat.Text has a value for the "Hosszított" checks,
  ''' and creates the empty layout document that the print buttons fill.
  ''' </summary>
  Private Sub frmCimiratnyomtatas_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Me.cb_cimirat.SelectedIndex = 0
		XMLDocument_nyomtat = New XmlDocument
  End Sub

	''' <summary>
	''' Also called directly after a print attempt, so the form always closes after printing,
	''' whether it succeeded or failed.
	''' </summary>
	Private Sub btn_kilep_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btn_kilep.Click
		Me.Close()
		Me.Dispose()
	End Sub

	''' <summary>
	''' Reads the offsets and layout again on each click so changes saved in the setup dialog take
	''' effect without reopening the form. If the layout fails to load, the form closes.
	''' </summary>
	Private Sub btn_nyomtatas_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btn_nyomtatas.Click
		Try
			gELTOL_Y = AppManager.GetConfigData("cimirat_eltol", False) + 149
			gALAP_X = CInt(AppManager.GetConfigData("cimirat_x", False))
			gALAP_Y = CDbl(AppManager.GetConfigData("cimirat_y", False))

			XMLDocument_nyomtat.LoadXml(AppManager.GetDecryptedXmlConfig("cimirat_config.xml"))
		Catch ex As Exception
			MsgBox("XML betöltési hiba:" & ex.Message)
			Me.Close()
			Exit Sub
		End Try

		' Nothing happens if the print dialog is cancelled. Otherwise the chosen printer is
		' applied to PrintDocument before BuildPrintMap, because BuildPrintMap itself calls Print.
		If CommonDialogPrint.ShowDialog() = DialogResult.OK Then
			PrintDocument.PrinterSettings = CommonDialogPrint.PrinterSettings
			' The other button is disabled so a test print and a real print cannot be combined;
			' BuildPrintMap enables both again only when it reaches its end.
			btn_teszt.Enabled = False
			IsTestMode = False
      Try
        ' Any exception from building, printing or saving is reduced to one generic message; the
        ' form then closes.
        Call BuildPrintMap()
      Catch ex As Exception
        MsgBox("A nyomtatás sikertelen.", MsgBoxStyle.Critical)
      End Try
      Call btn_kilep_Click(btn_kilep, New System.EventArgs())
        End If
	End Sub

  ''' <summary>
  ''' Unlike the real print, this keeps the offsets read at form creation or by an earlier print
  ''' click, and on a layout error it only returns without closing the form.
  ''' </summary>
  Private Sub btn_teszt_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btn_teszt.Click
    Try
      XMLDocument_nyomtat.LoadXml(AppManager.GetDecryptedXmlConfig("cimirat_config.xml"))
    Catch ex As Exception
      MsgBox("XML betöltési hiba:" & ex.Message)
      Exit Sub
    End Try

    If CommonDialogPrint.ShowDialog() = DialogResult.OK Then
      PrintDocument.PrinterSettings = CommonDialogPrint.PrinterSettings
      btn_nyomtatas.Enabled = False
      IsTestMode = True
      Try
        Call BuildPrintMap()
      Catch ex As Exception
        MsgBox("A nyomtatás sikertelen.", MsgBoxStyle.Critical)
      End Try
      Call btn_kilep_Click(btn_kilep, New System.EventArgs())
    End If
  End Sub

  ''' <summary>
  ''' One drawing instruction stored in PrintMap; which fields matter depends on Type, and each
  ''' constructor overload fills only the fields for one kind.
  ''' </summary>
  Private Class Line
    ''' <summary>
    ''' Text draws Value with Font at X,Y; Line draws from X,Y to X2,Y2; Vonalkod draws the Vonalkod
    ''' bitmap scaled to Width by Height; NewPage ends the current sheet; Ikon loads an image file
    ''' whose path is in Value.
    ''' </summary>
    Enum LineType
      Text = 0
      Line = 1
      Vonalkod = 2
      NewPage = 3
      Ikon = 5
    End Enum
    Public Value As String
    Public Font As System.Drawing.Font
    Public X As Integer
    Public Y As Integer
    Public X2 As Integer
    Public Y2 As Integer
    ''' <summary>
    ''' For Ikon entries a Width below zero means the image is drawn at its own size and Height is
    ''' then ignored.
    ''' </summary>
    Public Width As Integer
    Public Height As Integer
    Public Type As LineType
    Public Vonalkod As System.Drawing.Bitmap
    ''' <summary>
    ''' Text entry: X and Y are the upper-left corner of the string in millimetres once PrintPage
    ''' sets the page unit.
    ''' </summary>
    Public Sub New(ByVal pType As LineType, ByVal pValue As String, ByVal pFont As System.Drawing.Font, ByVal pX As Integer, ByVal pY As Integer, Optional ByVal pMaxWidth As Short = 0)
      Value = pValue
      Font = pFont
      X = pX
      Y = pY
      Type = pType
    End Sub
    ''' <summary>
    ''' Ikon entry: Value holds the image file path, and a width of -1 makes PrintPage draw it
    ''' unscaled.
    ''' </summary>
    Public Sub New(ByVal pType As LineType, ByVal pValue As String, ByVal pX As Integer, ByVal pY As Integer, ByVal pWidth As Integer, ByVal pHeight As Integer)
      Value = pValue
      X = pX
      Y = pY
      Type = pType
      Width = pWidth
      Height = pHeight
    End Sub
    ''' <summary>
    ''' Marker entry with no position, used for NewPage.
    ''' </summary>
    Public Sub New(ByVal pType As LineType)
      Type = pType
    End Sub
    ''' <summary>
    ''' Ruling line from (pX, pY) to (pX2, pY2).
    ''' </summary>
    Public Sub New(ByVal pType As LineType, ByVal pX As Integer, ByVal pY As Integer, ByVal pX2 As Integer, ByVal pY2 As Integer)
      Type = pType
      X = pX
      Y = pY
      X2 = pX2
      Y2 = pY2
    End Sub
    ''' <summary>
    ''' Barcode entry holding an already rendered image.
    ''' </summary>
    Public Sub New(ByVal pType As LineType, ByVal pValue As System.Drawing.Image, ByVal pX As Integer, ByVal pY As Integer, ByVal pWidth As Integer, ByVal pHeight As Integer)
      Vonalkod = pValue
      X = pX
      Y = pY
      Type = pType
      Width = pWidth
      Height = pHeight
    End Sub
  End Class

  ''' <summary>
  ''' Builds PrintMap for every record, prints it, and in a real print flags each record as printed
  ''' and saves. Layout: records alternate between the upper label (x = 1) and the lower label (x =
  ''' 2, shifted by gELTOL_Y), with a NewPage entry after every lower label except the last
  ''' record's.
  ''' </summary>
  Public Sub BuildPrintMap()
    Dim qData As New DataTable
    Dim uv_nyomtat_arv As New Dictionary(Of String, Bitmap)
    Dim IsSecondPage As Boolean
    Dim Record As DataRow
    Dim DuKezbesitesEllen As Boolean
    Dim alloiktatószam As String
    Dim TEMPalloiktatoszam As String
    Dim Email As String
    Dim Telefon As String
    Dim cimzett_email As String
    Dim cimzett_telefon As String
    Dim elerh As String
    Dim elerh_temp As String
    Dim ugyfel1 As String
    Dim ugyfel2 As String
    Dim ugyfel3 As String
    Dim felado_temp As String
    Dim uresado As String
    Dim uresado_temp As String

    Dim ragszam As String
    Dim ragszam_db As String
    Dim ragszam_temp As String
    Dim vonalkod As Boolean

    Dim Dij As Decimal
    Dim DijBemutat As Decimal
    Dim Cimzett_Fizet As Decimal
    Dim UKD_Osszeg As Decimal
    Dim DB_Osszeg As Decimal
    Dim AA_Osszeg As Decimal
    Dim feladat As New DataTable

    Dim node_kep As String
    Dim x As Short
    Dim x_KepCount As Short
    Dim eltolas As Boolean
    Dim felulirni As Boolean
    Dim szoveg As String
    Dim szoveg1 As String
    Dim kiemelt_font As Font
    Dim PL As String
    Dim node As Short
    Dim konyvelt As String

    Dim Kupon As String
    Dim szolgi As String
    Dim osszeg_text As String
    Dim nev1 As Object
    Dim szolgIndex As Integer
    Dim multi_stream As Object
    Dim FJ As feladojegyzekek

    Dim dijszamitasTipus As String = String.Empty
    Dim kuldIDlista As String = String.Empty

    ' Each of these four settings switches an optional field on only when it equals "YES" exactly:
    ' recipient e-mail, recipient phone, and the two customer data lines.
    Email = AppManager.GetConfigData("CNYOMTATAS_EMAIL", False)
    Telefon = AppManager.GetConfigData("CNYOMTATAS_TEL", False)
    ugyfel1 = AppManager.GetConfigData("CNYOMTATAS_KUA1", False)
    ugyfel2 = AppManager.GetConfigData("CNYOMTATAS_KUA2", False)

    qData = DbManager.ListKuldemenyRagszamViewByKuldemenyIDs(kuldIDs)

    Dim i As Short
    Dim db As Short
    Dim osszesen As Decimal

    Dim nyomtat_konyvtar As String
    Dim konyvtar As String
    Dim is_szolgi As Boolean
    Dim jo_db As Boolean
    Dim Row As DataRow
    Dim konyvtar_ex As Boolean
    Dim darabszam As Integer
    Dim darabszam_kiiras As String
    Dim KRParameter As String
    Dim r As Short
    Dim kimenet_kep As String
    Dim valaszto As Short

    ' The sender list, agreement and sender are taken from the first record only and then used for
    ' every record. With no rows FJ stays Nothing, so reading its agreement below throws and the
    ' caller shows the failure message.
    If qData.Rows.Count > 0 Then
      Row = qData.Rows(0)

      FJ = DbManager_FeladoJegyzek.GetFeladoJegyzekById(Integer.Parse(CStr(Row.Item("id_feladojegyzek"))))
      FJ.megallapodasokReference.Load()
      FJ.feladokReference.Load()

      dijszamitasTipus = FJ.megallapodasok.dsz_mod

    End If

    Dim sz As Short
    Dim Logo As String
    Dim szovegek As String

    Dim kiolvasando As String
    Dim darab As String

    Dim sz_M As New XmlDocument
    Dim docSz As System.Xml.XmlDocument = New System.Xml.XmlDocument
    ' The agreement's fee table, used to recalculate fees for each record when the read-only data
    ' flag kulfadoalany is "I".
    docSz.LoadXml(FJ.megallapodasok.dijtablazat)

    Dim fadat As feladok = FJ.feladok

    db = qData.Rows.Count
    ' The progress bar counts mapped records; in a test print it reaches only 1 until the end sets
    ' it to the full count.
    pb_cimirat.Maximum = db
    pb_cimirat.Value = 0
    btn_nyomtatas.Enabled = False
    Dim szolgaltatasok As XmlDocument = New XmlDocument

    Dim aranyvalasztas As Boolean
    Dim llar As Decimal
    Dim muv_szam As Boolean

    Dim KOZB_FIZ As String
    Dim KOZB_FIZ_2 As String
    Dim imgstr(6, 2) As String

    IsSecondPage = False

    ' x is the position on the sheet: 1 for the upper label, 2 for the lower one.
    x = 1
    x_KepCount = 0

    Dim Line1 As String
    Dim ugyfel4 As String
    Dim b As Boolean

    For Each Record In qData.Rows
      row = Record

      ' sz_M holds the recalculated fees for this record and is read later by the K_BER and K_UK
      ' branches; it is loaded only in this case, and those branches read it only under the same
      ' condition.
      If FJ.megallapodasok.irasvedett_adatok.kulfadoalany = "I" Then
        sz_M.LoadXml(Record("szolgaltatasok"))
        AppManager.ReCalcDij(sz_M, docSz, "D")
      End If
      ' The lower label of a sheet receives the vertical shift; every helper below is given this
      ' flag.
      If x = 2 Then
        IsSecondPage = True
      Else
        IsSecondPage = False
      End If

      ' i stays 0 in a real print, so every record is mapped; a test print sets it to 1 after the
      ' first record, so later records are only collected into kuldIDlista.
      If i = 0 Then
        ragszam_db = AppManager.ragszam_full(CInt(Record("id_feladojegyzek")), CInt(Record("id")))
        ' An empty tracking number ends the whole method before Print is called.
        If String.IsNullOrEmpty(ragszam_db) Then Exit Sub

        PL = Mid(ragszam_db, 1, 2)
        ' The tracking number is sliced by fixed character positions; characters 3 to 6 go through
        ' CShort, so a non-numeric value there throws and the caller shows the failure message.
        node = CShort(Mid(ragszam_db, 3, 4))
        konyvelt = Mid(ragszam_db, 9, 4)
        konyvtar = Mid(ragszam_db, 13, 3)
        nyomtat_konyvtar = Mid(ragszam_db, 7, 2)


        alloiktatószam = konyvelt & konyvtar
        node_kep = AppManager.FillCharL(Record("uv_osszeg"), 6, "0"c)

        ' The extended layout adds an upper recipient block and a first tracking-number group; in
        ' nyomtat the same check adds a second barcode.
        If cb_cimirat.Text = "Hosszított" Then

          Call ragszam_new(ragszam_db, "//ragszam1", IsSecondPage)
          Call nyomtat_setfont_font("//cimzett/felso/nev")
          ' The font is set first so nevdarabolas works with the font that will print the name.
          ' The second line then gets whatever follows the returned prefix: a 30-character name
          ' with a 20-character prefix leaves the last 10 characters, trimmed.
          kiolvasando = AppManager.nevdarabolas(Record("cimzett_nev"), 50, CurrentPrintFont)
          Call nyomtat("//cimzett/felso/nev", True, False, False, IsSecondPage, kiolvasando)
          Call nyomtat("//cimzett/felso/nev2", True, False, False, IsSecondPage, Trim(Microsoft.VisualBasic.Right(Row("cimzett_nev"), Len(Record("cimzett_nev")) - Len(kiolvasando))))
          Call nyomtat("//cimzett/felso/telepules", True, False, False, IsSecondPage, Row("cimzett_telepules"))
          Call nyomtat("//cimzett/felso/cim", True, False, False, IsSecondPage, Microsoft.VisualBasic.Left(Row("cimzett_cim"), 35))
          Call nyomtat("//cimzett/felso/irsz", True, False, False, IsSecondPage, Row("cimzett_irsz"))
        End If


        ' Barcode call: the text is encoded rather than printed, and the positions come from the
        ' "//ragszam1" and "//ragszam2" layout nodes, not from "//ragszam" itself.
        Call nyomtat("//ragszam", False, True, False, IsSecondPage, ragszam_db)
        Call ragszam_new(ragszam_db, "//ragszam2", IsSecondPage)
        Call ragszam_new(ragszam_db, "//ragszam3", IsSecondPage)

        Call nyomtat("//fix_szovegek/szoveg1", True, False, False, IsSecondPage, "EGYSZERÜSÍTETT UTÁNVÉTKEZELÉSES CSOMAG")
        Call nyomtat("//fix_szovegek/szoveg2", True, False, False, IsSecondPage, "MAGYAR POSTA LOGISZTIKA")
        Call nyomtat("//fix_szovegek/szoveg3", True, False, False, IsSecondPage, "ÉRTÉK:")
        Call nyomtat("//fix_szovegek/szoveg4", True, False, False, IsSecondPage, "UTÁNKÜLDÉS DÍJA:")
        Call nyomtat("//fix_szovegek/szoveg5", True, False, False, IsSecondPage, "CÍMZETT FIZET DÍJA:")
        Call nyomtat("//fix_szovegek/szoveg7", True, False, False, IsSecondPage, "INFORMÁCIÓK:")
        Call nyomtat("//fix_szovegek/szoveg8", True, False, False, IsSecondPage, "FELADÓ:")
        Call nyomtat("//fix_szovegek/szoveg9", True, False, False, IsSecondPage, "CÍMZETT:")
        Call nyomtat("//fix_szovegek/szoveg10", True, False, False, IsSecondPage, "FELVÉTEL IDEJE,HELYE:")

        ' Only the logo is drawn at its own size; all service icons are drawn 15 by 15.
        Call ikon("logo", IsSecondPage, "logo.jpg", True)

        ' Lines take their end points from x1, y1, x2 and y2 under each node, and pass no text, so
        ' no text entry is added.
        Call nyomtat("//vonalak/vonal1", False, False, True, IsSecondPage, "")
        Call nyomtat("//vonalak/vonal2", False, False, True, IsSecondPage, "")
        Call nyomtat("//vonalak/vonal3", False, False, True, IsSecondPage, "")
        Call nyomtat("//vonalak/vonal4", False, False, True, IsSecondPage, "")
        Call nyomtat("//vonalak/vonal5", False, False, True, IsSecondPage, "")

        Call nyomtat_setfont_font("//cimzett/kozepso/nev")
        kiolvasando = AppManager.nevdarabolas(Record("cimzett_nev"), 50, CurrentPrintFont)
        Call nyomtat("//cimzett/kozepso/nev", True, False, False, IsSecondPage, kiolvasando)
        Call nyomtat("//cimzett/kozepso/nev2", True, False, False, IsSecondPage, Trim(Microsoft.VisualBasic.Right(Record("cimzett_nev"), Len(Row("cimzett_nev")) - Len(kiolvasando))))
        Call nyomtat("//cimzett/kozepso/telepules", True, False, False, IsSecondPage, Microsoft.VisualBasic.Left(Record("cimzett_telepules"), 35))
        Call nyomtat("//cimzett/kozepso/cim", True, False, False, IsSecondPage, Microsoft.VisualBasic.Left(Record("cimzett_cim"), 35))
        Call nyomtat("//cimzett/kozepso/irsz", True, False, False, IsSecondPage, Record("cimzett_irsz"))

        Call nyomtat_setfont_font("//cimzett/also/nev")

        Call nyomtat("//cimzett/also/nev", True, False, False, IsSecondPage, kiolvasando)
        Call nyomtat("//cimzett/also/nev2", True, False, False, IsSecondPage, Trim(Microsoft.VisualBasic.Right(Record("cimzett_nev"), Len(Row("cimzett_nev")) - Len(kiolvasando))))
        Call nyomtat("//cimzett/also/telepules", True, False, False, IsSecondPage, Microsoft.VisualBasic.Left(Record("cimzett_telepules"), 35))
        Call nyomtat("//cimzett/also/cim", True, False, False, IsSecondPage, Microsoft.VisualBasic.Left(Record("cimzett_cim"), 35))
        Call nyomtat("//cimzett/also/irsz", True, False, False, IsSecondPage, Record("cimzett_irsz"))


        cimzett_email = ""
        cimzett_telefon = ""
        elerh_temp = ""
        TEMPalloiktatoszam = ""

        ' The contact line joins e-mail and phone with ", " when an e-mail exists; with an e-mail
        ' and no phone it ends in ", ", and with neither it is empty and nyomtat adds nothing.
        If Email = "YES" And Record.IsNull("cimzett_email") = False Then
          cimzett_email = Record("cimzett_email")
        End If
        If Telefon = "YES" And Record.IsNull("cimzett_telefon") = False Then
          cimzett_telefon = Record("cimzett_telefon")
        End If

        If cimzett_email <> "" Then
          elerh = cimzett_email & ", " & cimzett_telefon
        Else
          elerh = cimzett_telefon
        End If

        Call nyomtat("//cimzett/elerhetoseg", True, False, False, IsSecondPage, elerh)


        Call nyomtat_setfont_font("//felado/nev")
        felado_temp = AppManager.nevdarabolas(fadat.nev, 90, CurrentPrintFont)
        Call nyomtat("//felado/nev", True, False, False, IsSecondPage, felado_temp)
        Call nyomtat("//felado/nev2", True, False, False, IsSecondPage, Trim(Microsoft.VisualBasic.Right(fadat.nev, Len(fadat.nev) - Len(felado_temp))))
        Call nyomtat("//felado/telepules", True, False, False, IsSecondPage, fadat.telepules)
        Call nyomtat("//felado/cim", True, False, False, IsSecondPage, Microsoft.VisualBasic.Left(fadat.cim, 35))
        Call nyomtat("//felado/irsz", True, False, False, IsSecondPage, fadat.irsz)

        Call nyomtat("//felvetel_helye", True, False, False, IsSecondPage, Microsoft.VisualBasic.Left(FJ.megallapodasok.felvevohely_nev, 35))
        If FJ.datum_feladas.HasValue Then Call nyomtat("//felvetel_datuma", True, False, False, IsSecondPage, FJ.datum_feladas.Value.ToShortDateString)

        ' Each child element of the record's service XML is one service flag or amount; a value of
        ' "0" means the service is not used.
        szolgaltatasok.LoadXml(Record("szolgaltatasok"))
        szolgIndex = 0
        sz = 0

        ' szolgi keeps the last icon name set, and the icon check below runs after every child,
        ' not only after the child that set it. Icons are placed in the slots "ikon1", "ikon2", …
        ' in the order that sz counts them.
        Do While szolgIndex < szolgaltatasok.DocumentElement.ChildNodes.Count
          Select Case szolgaltatasok.DocumentElement.ChildNodes(szolgIndex).Name
            Case "K_UV_OSSZEG"
              If szolgaltatasok.DocumentElement.ChildNodes(szolgIndex).InnerText <> "0" Then
                ' The amount is zero-padded to six digits: 4500 gives "UTÁNVÉTEL:  ***004500***
                ' Ft".
                osszeg_text = "UTÁNVÉTEL:  ***" & AppManager.FillCharL(szolgaltatasok.DocumentElement.ChildNodes(szolgIndex).InnerText, 6, "0"c) & "*** Ft"
                Call nyomtat("//szolgaltatasok/arufizetes/osszeg", True, False, False, IsSecondPage, osszeg_text)

                osszeg_text = OsszegToSzoveg(Convert.ToDouble(szolgaltatasok.DocumentElement.ChildNodes(szolgIndex).InnerText))

                ' A spelled-out amount longer than 35 characters is split at its first hyphen,
                ' which OsszegToSzoveg places after the thousands or millions group. The first
                ' line keeps the hyphen and the second line ends in " * Ft".
                If Len(osszeg_text) > 35 Then
                  nev1 = Split(osszeg_text, "-", 2, CompareMethod.Binary)
                  Call nyomtat("//szolgaltatasok/arufizetes/szoveg", True, False, False, IsSecondPage, "*" & nev1(0) & "-")
                  Call nyomtat("//szolgaltatasok/arufizetes/szoveg2", True, False, False, IsSecondPage, nev1(1) & " * Ft")
                Else
                  Call nyomtat("//szolgaltatasok/arufizetes/szoveg", True, False, False, IsSecondPage, "*" & osszeg_text & "* Ft")
                End If
              Else
                osszeg_text = "UTÁNVÉTEL:  ***" & AppManager.FillCharL(szolgaltatasok.DocumentElement.ChildNodes(szolgIndex).InnerText, 6, "0"c) & "*** Ft"
                Call nyomtat("//szolgaltatasok/arufizetes/osszeg", True, False, False, IsSecondPage, osszeg_text)
                Call nyomtat("//szolgaltatasok/arufizetes/szoveg", True, False, False, IsSecondPage, "*nulla* Ft")
              End If


            Case "K_ENY_OSSZEG"
              If szolgaltatasok.DocumentElement.ChildNodes.Item(szolgIndex).InnerText <> "0" Then
                osszeg_text = "*** " & AppManager.FillCharL(szolgaltatasok.DocumentElement.ChildNodes.Item(szolgIndex).InnerText, 6, "0"c) & " *** Ft"
                ' A declared value above 50000 adds the value icon; a value of exactly 50000 does
                ' not.
                If CInt(szolgaltatasok.DocumentElement.ChildNodes(szolgIndex).InnerText) > 50000 Then
                  szolgi = "ert.jpg"
                  sz = sz + 1
                End If
              Else
                osszeg_text = "*** " & AppManager.FillCharL(szolgaltatasok.DocumentElement.ChildNodes(szolgIndex).InnerText, 6, "0"c) & " *** Ft"
              End If
              Call nyomtat("//szolgaltatasok/ertek", True, False, False, IsSecondPage, osszeg_text)
            Case "K_DU"
              If szolgaltatasok.DocumentElement.ChildNodes.Item(szolgIndex).InnerText <> "0" Then
                szolgi = "du_kezbesites.jpg"
                sz = sz + 1
              End If
            Case "K_MSZ"
              If szolgaltatasok.DocumentElement.ChildNodes.Item(szolgIndex).InnerText <> "0" Then
                szolgi = "sz_kezbesites.jpg"
                sz = sz + 1
              End If

            Case "K_SKZ"
              If szolgaltatasok.DocumentElement.ChildNodes.Item(szolgIndex).InnerText <> "0" Then
                szolgi = "skz.jpg"
                sz = sz + 1
              End If

            Case "K_TEV"
              If szolgaltatasok.DocumentElement.ChildNodes.Item(szolgIndex).InnerText <> "0" Then
                szolgi = "tv.jpg"
                sz = sz + 1
              End If
            Case "K_TOR"
              If szolgaltatasok.DocumentElement.ChildNodes.Item(szolgIndex).InnerText <> "0" Then
                szolgi = "tor.jpg"
                sz = sz + 1
              End If
            Case "K_BER"
              If szolgaltatasok.DocumentElement.ChildNodes(szolgIndex).InnerText <> "0" Then
                FJ.megallapodasok.irasvedett_adatokReference.Load()
                If FJ.megallapodasok.irasvedett_adatok.kulfadoalany = "I" Then
                  ' The amount is the recalculated "dij" or the record's dij_osszesen, reduced by
                  ' 1 when the record's tipus is "K": a fee of 1200 with tipus "K" prints "1199
                  ' Ft".
                  Call nyomtat("//szolgaltatasok/cimzett_fizet", True, False, False, IsSecondPage, CInt(Val(sz_M.DocumentElement.SelectSingleNode("dij").InnerText)) - IIf(Row("tipus") = "K", 1, 0) & " Ft")
                Else
                  Call nyomtat("//szolgaltatasok/cimzett_fizet", True, False, False, IsSecondPage, Record("dij_osszesen") - IIf(Row("tipus") = "K", 1, 0) & " Ft")
                End If
              End If

            Case "K_AA"
              If szolgaltatasok.DocumentElement.ChildNodes.Item(szolgIndex).InnerText <> "0" Then
                szolgi = "alkalmi.jpg"
                sz = sz + 1
              End If
            Case "K_UK"
              If szolgaltatasok.DocumentElement.ChildNodes.Item(szolgIndex).InnerText <> "0" Then
                If FJ.megallapodasok.irasvedett_adatok.kulfadoalany = "I" Then
                  ' The amount is printed only when the agreement's dsz_mod (dijszamitasTipus) is "D";
                  ' otherwise the line reads "0 Ft".
                  Call nyomtat("//szolgaltatasok/utankuldes", True, False, False, IsSecondPage, IIf(dijszamitasTipus = "D", sz_M.DocumentElement.SelectSingleNode("alapdij").InnerText, "0") & " Ft")
                Else
                  ' Without the recalculation the forwarding amount is this service element's own
                  ' text, again only when the agreement's dsz_mod is "D".
                  Call nyomtat("//szolgaltatasok/utankuldes", True, False, False, IsSecondPage, IIf(dijszamitasTipus = "D", szolgaltatasok.DocumentElement.ChildNodes.Item(szolgIndex).InnerText, "0") & " Ft")
                End If
              End If
          End Select
          If szolgi <> "" And sz > 0 Then
            Call ikon("ikon" & sz, IsSecondPage, szolgi, False)
          End If
          szolgIndex = szolgIndex + 1
        Loop

        ' The agreement's keeping period adds one icon only for the values 0, 5 and 10; any other
        ' value adds none.
        Select Case FJ.megallapodasok.orzesi_ido

          Case Is = 0
            szolgi = "orzesido_0.jpg"
            sz = sz + 1
            Call ikon("ikon" & sz, IsSecondPage, szolgi, False)
          Case Is = 5
            szolgi = "orzesido_5.jpg"
            sz = sz + 1
            Call ikon("ikon" & sz, IsSecondPage, szolgi, False)
          Case Is = 10
            szolgi = "orzesido_10.jpg"
            sz = sz + 1
            Call ikon("ikon" & sz, IsSecondPage, szolgi, False)
        End Select

        ' Any nonzero time guarantee adds one more icon after the keeping-period icon.
        Select Case FJ.megallapodasok.idogarancia
          Case Is <> 0
            szolgi = "ido.jpg"
            sz = sz + 1
            Call ikon("ikon" & sz, IsSecondPage, szolgi, False)
        End Select

        Line1 = ""
        ugyfel4 = ""

        ' The first customer data line is cut to what nevdarabolas returns for 125 with this
        ' node's font. Any overflow is carried into ugyfel4 and printed ahead of the second data
        ' line.
        Call nyomtat_setfont_font("//cimzett/ugyfeladat1")
        If ugyfel1 = "YES" And Row.IsNull("ugyfeladat1") = False Then
          Line1 = AppManager.nevdarabolas(Row("ugyfeladat1"), 125, CurrentPrintFont)
          If Line1 <> "" Then
            Call nyomtat("//cimzett/ugyfeladat1", True, False, False, IsSecondPage, Line1)
            ugyfel4 = Trim(Microsoft.VisualBasic.Right(Row("ugyfeladat1"), Len(Row("ugyfeladat1")) - Len(Line1)))
          End If
        Else
          Line1 = ""
        End If

        If ugyfel2 = "YES" And Row.IsNull("ugyfeladat2") = False Then
          If ugyfel4 <> "" Then
            ugyfel4 = ugyfel4 & " "
          End If
          ugyfel4 = ugyfel4 & Row("ugyfeladat2")
          If Line1 <> "" Then
            Call nyomtat("//cimzett/ugyfeladat2", True, False, False, IsSecondPage, ugyfel4)
          Else
            Line1 = ugyfel4
            Call nyomtat("//cimzett/ugyfeladat1", True, False, False, IsSecondPage, Line1)
            Call nyomtat("//cimzett/ugyfeladat2", True, False, False, IsSecondPage, Trim(Microsoft.VisualBasic.Right(ugyfel4, Len(ugyfel4) - Len(Line1))))
          End If
        Else
          Call nyomtat("//cimzett/ugyfeladat2", True, False, False, IsSecondPage, ugyfel4)
        End If


        ' Both branches print the same label, so the service count does not change the output.
        If sz < 8 Then
          Call nyomtat("//fix_szovegek/szoveg6", True, False, False, IsSecondPage, "KÉZB. FIZ.:")
        Else
          Call nyomtat("//fix_szovegek/szoveg6", True, False, False, IsSecondPage, "KÉZB. FIZ.:")
        End If

        ' The NewPage entry follows each lower label unless the record is the last one, which
        ' avoids a blank final sheet. With three records: first upper, second lower then NewPage,
        ' third upper on the next sheet.
        If x = 2 And Not Record("id") = qData.Rows(qData.Rows.Count - 1)("id") Then
          PrintMap.Add(New Line(Line.LineType.NewPage))
          x = 0
        End If
		  If IsTestMode = True Then
			  i = 1
		  End If

		  x_KepCount = x_KepCount + 1
		  pb_cimirat.Value = x_KepCount
        x = x + 1
      End If

      ' Collects every record id separated by ";", including records skipped in a test print. Only
      ' the real-print branch reads the list.
      kuldIDlista = IIf(String.IsNullOrEmpty(kuldIDlista), Record("id"), kuldIDlista & ";" & Record("id"))

    Next Record

    ' Print raises PrintPage synchronously until HasMorePages is False, so the whole PrintMap is
    ' drawn before the database update below.
    PrintDocument.Print()

    If IsTestMode = True Then
      pb_cimirat.Value = db
      db = 1
      MsgBox("A Teszt nyomtatás elkészült!")
    Else
      Dim ur As kuldemenyek
      Dim data As New frmCimiratnyomtatas.br

      ' The loop variable is the ic field of a br instance, used only to hold each id string.
      For Each data.ic In kuldIDlista.Split(";")
        ' Writes the flag into the in-memory row held in Row, which after the loop is the last
        ' record. The database change comes from the entity below.
        Row("cimirat_nyomtatva") = "I"
        ' First throws if no shipment has the id, and the loop then ends before SaveChanges, so
        ' none of the flags are saved.
        ur = DbManager.DbContext.kuldemenyek.First(Function(k) k.id = CInt(data.ic))
        ur.cimirat_nyomtatva = "I"
      Next
      ' All flags are saved in one SaveChanges call after the loop.
      DbManager.DbContext.SaveChanges()
      MsgBox("A " & db & " db cimirat nyomtatása elkészült!")
    End If

    ' Assigning Nothing to an Integer sets it to 0, so the next print replays PrintMap from its
    ' first entry.
    PrintMapIndex = Nothing
    szolgaltatasok = Nothing
    multi_stream = Nothing
    btn_nyomtatas.Enabled = True
    btn_teszt.Enabled = True
  End Sub


  ''' <summary>
  ''' Builds CurrentPrintFont from the node's betu/nev (face), betu/meret (size), and three Boolean
  ''' flags: kiemelt for bold, dolt for italic and alahuzott for underline. Each flag text must
  ''' convert with CType to Boolean. If any lookup or conversion fails, the exception is swallowed
  ''' and the previous font stays in effect, so nodes without font settings inherit the last font.
  ''' </summary>
  Public Sub nyomtat_setfont_font(ByRef node As String)
    Try
      Dim kiemelt As Boolean = CType(XMLDocument_nyomtat.SelectSingleNode(node & "/betu/kiemelt").InnerText, Boolean)
      Dim dolt As Boolean = CType(XMLDocument_nyomtat.SelectSingleNode(node & "/betu/dolt").InnerText, Boolean)
      Dim alahuzott As Boolean = CType(XMLDocument_nyomtat.SelectSingleNode(node & "/betu/alahuzott").InnerText, Boolean)
      Dim kiemelt_font As Font

      ' The branches cover all eight combinations of the three flags, from the most specific to
      ' the plain font.
      If kiemelt And alahuzott And dolt Then
        CurrentPrintFont = New Font(CStr(XMLDocument_nyomtat.SelectSingleNode(node & "/betu/nev").InnerText), Convert.ToSingle(CDec(XMLDocument_nyomtat.SelectSingleNode(node & "/betu/meret").InnerText)), FontStyle.Underline Or FontStyle.Bold Or FontStyle.Italic)
      ElseIf kiemelt And alahuzott Then
        CurrentPrintFont = New Font(CStr(XMLDocument_nyomtat.SelectSingleNode(node & "/betu/nev").InnerText), Convert.ToSingle(CDec(XMLDocument_nyomtat.SelectSingleNode(node & "/betu/meret").InnerText)), FontStyle.Underline Or FontStyle.Bold)
      ElseIf kiemelt And dolt Then
        CurrentPrintFont = New Font(CStr(XMLDocument_nyomtat.SelectSingleNode(node & "/betu/nev").InnerText), Convert.ToSingle(CDec(XMLDocument_nyomtat.SelectSingleNode(node & "/betu/meret").InnerText)), FontStyle.Italic Or FontStyle.Bold)
      ElseIf alahuzott And dolt Then
        CurrentPrintFont = New Font(CStr(XMLDocument_nyomtat.SelectSingleNode(node & "/betu/nev").InnerText), Convert.ToSingle(CDec(XMLDocument_nyomtat.SelectSingleNode(node & "/betu/meret").InnerText)), FontStyle.Italic Or FontStyle.Underline)
      ElseIf kiemelt Then
        CurrentPrintFont = New Font(CStr(XMLDocument_nyomtat.SelectSingleNode(node & "/betu/nev").InnerText), Convert.ToSingle(CDec(XMLDocument_nyomtat.SelectSingleNode(node & "/betu/meret").InnerText)), FontStyle.Bold)
      ElseIf dolt Then
        CurrentPrintFont = New Font(CStr(XMLDocument_nyomtat.SelectSingleNode(node & "/betu/nev").InnerText), Convert.ToSingle(CDec(XMLDocument_nyomtat.SelectSingleNode(node & "/betu/meret").InnerText)), FontStyle.Italic)
      ElseIf alahuzott Then
        CurrentPrintFont = New Font(CStr(XMLDocument_nyomtat.SelectSingleNode(node & "/betu/nev").InnerText), Convert.ToSingle(CDec(XMLDocument_nyomtat.SelectSingleNode(node & "/betu/meret").InnerText)), FontStyle.Underline)
      Else
        CurrentPrintFont = New Font(CStr(XMLDocument_nyomtat.SelectSingleNode(node & "/betu/nev").InnerText), Convert.ToSingle(CDec(XMLDocument_nyomtat.SelectSingleNode(node & "/betu/meret").InnerText)))
      End If
    Catch ex As Exception
      Return
    End Try

  End Sub

  ''' <summary>
  ''' Adds the entries for one layout node to PrintMap. A text entry is placed at the base offset
  ''' plus node/pozicio, shifted by gELTOL_Y when eltolas is True. A barcode entry encodes szoveg
  ''' with Code128Rendering. A line entry uses node/x1..y2. The betu flag reloads the font from the
  ''' same node first.
  ''' </summary>
  Public Sub nyomtat(ByRef node As String, ByRef betu As Boolean, ByRef vonalkod As Boolean, ByRef vonal As Boolean, ByRef eltolas As Boolean, ByRef szoveg As String)


    Dim elto_y As Integer = 0
    Dim ALAP_X As Integer
    Dim ALAP_Y As Integer
    Dim X As Integer
    Dim Y As Integer
    Dim X2 As Integer
    Dim Y2 As Integer

    If eltolas = True Then
      elto_y = gELTOL_Y
    End If


    ALAP_X = gALAP_X
    ' gALAP_Y is read as a Double from configuration, and its sum with the shift is converted to
    ' Integer here, so any fraction of the configured offset is rounded away.
    ALAP_Y = gALAP_Y + elto_y


    ' Barcode and line calls skip this lookup because their nodes have no pozicio child; X and Y
    ' are then set by the line branch or stay 0.
    If vonalkod = False And vonal = False Then
      X = ALAP_X + CInt(XMLDocument_nyomtat.SelectSingleNode(node & "/pozicio/x").InnerText)
      Y = ALAP_Y + CInt(XMLDocument_nyomtat.SelectSingleNode(node & "/pozicio/y").InnerText)
    End If


    If betu Then Call nyomtat_setfont_font(node)


    If vonalkod = True Then
      If cb_cimirat.Text = "Hosszított" Then
        ' The barcode positions come from sibling nodes named by appending "1" or "2" to the node
        ' path. For node "//ragszam" that gives "//ragszam1/vonalkod/pozicio" and
        ' "//ragszam2/vonalkod/pozicio". Each barcode is drawn 70 by 20 millimetres.
        PrintMap.Add(New Line(Line.LineType.Vonalkod, Code128Rendering.MakeBarcodeImage(szoveg, 1, True), CInt(ALAP_X + CInt(XMLDocument_nyomtat.SelectSingleNode(node & "1/vonalkod//pozicio/x").InnerText)), CInt(ALAP_Y + CInt(XMLDocument_nyomtat.SelectSingleNode(node & "1/vonalkod/pozicio/y").InnerText)), 70, 20))
      End If
      PrintMap.Add(New Line(Line.LineType.Vonalkod, Code128Rendering.MakeBarcodeImage(szoveg, 1, True), CInt(ALAP_X + CInt(XMLDocument_nyomtat.SelectSingleNode(node & "2/vonalkod//pozicio/x").InnerText)), CInt(ALAP_Y + CInt(XMLDocument_nyomtat.SelectSingleNode(node & "2/vonalkod/pozicio/y").InnerText)), 70, 20))
    End If

    If vonal = True Then
      X = ALAP_X + CInt(XMLDocument_nyomtat.SelectSingleNode(node & "/x1").InnerText)
      Y = ALAP_Y + CInt(XMLDocument_nyomtat.SelectSingleNode(node & "/y1").InnerText)
      X2 = ALAP_X + CInt(XMLDocument_nyomtat.SelectSingleNode(node & "/x2").InnerText)
      Y2 = ALAP_Y + CInt(XMLDocument_nyomtat.SelectSingleNode(node & "/y2").InnerText)
      PrintMap.Add(New Line(Line.LineType.Line, X, Y, X2, Y2))
    End If

    ' Empty text adds no entry, which is how line calls and absent optional fields leave nothing
    ' on the label.
    If szoveg = "" Or vonalkod = True Then Exit Sub

    ' The entry stores a reference to the current font, set by the betu call above or left from an
    ' earlier node.
    PrintMap.Add(New Line(Line.LineType.Text, szoveg, CurrentPrintFont, X, Y))
  End Sub

  ''' <summary>
  ''' Prints the tracking number in separate groups under node/szoveg, sliced by position.
  ''' Characters 1–2, 3–6 and 7–8 form the first three groups, 9–16 are printed as one
  ''' eight-character group, 17–20 form the next, and the last six characters form the final group.
  ''' A string shorter than 20 characters gives shorter or empty groups, and empty groups add no
  ''' entry.
  ''' </summary>
  Public Function ragszam_new(ByRef ragszam_db As String, ByRef node As String, ByRef eltol As Boolean)
    Dim POSZ As String
    Dim ky1 As String
    Dim ky2 As String
    Dim ky3 As String

    Dim PL As String = Mid(ragszam_db, 1, 2)
    Dim PIRSZ As String = Mid(ragszam_db, 3, 4)
    Dim ELSZ As String = Mid(ragszam_db, 7, 2)
    ky1 = Mid(ragszam_db, 9, 4)
    ky2 = Mid(ragszam_db, 13, 4)
    ky3 = ky1 & ky2
    POSZ = Mid(ragszam_db, 17, 4)
    Dim d As String = Microsoft.VisualBasic.Right(ragszam_db, 6)

    Call nyomtat(node & "/szoveg/kod", True, False, False, eltol, PL)
    Call nyomtat(node & "/szoveg/postai_irsz", True, False, False, eltol, PIRSZ)
    Call nyomtat(node & "/szoveg/ugyfelazon", True, False, False, eltol, ELSZ)
    Call nyomtat(node & "/szoveg/ragszam", True, False, False, eltol, ky3)
    Call nyomtat(node & "/szoveg/cimzett_irsz", True, False, False, eltol, POSZ)
    Call nyomtat(node & "/szoveg/utanvetertek", True, False, False, eltol, d)
  End Function

  ''' <summary>
  ''' Adds an image entry for a file under the kepek folder of the application directory. The
  ''' position comes from "//szolgaltatasok/" plus node, so service icons and the logo must sit
  ''' under that element in the layout. The file is opened only when PrintPage draws the entry.
  ''' </summary>
  Public Sub ikon(ByRef node As String, ByRef eltolas As Boolean, ByRef kepnev As String, ByVal IsOriginalSize As Boolean)
    Dim elto_y As Short
    Dim ALAP_X As Single
    Dim ALAP_Y As Single

    If eltolas = True Then
      elto_y = gELTOL_Y
    End If


    ALAP_X = gALAP_X
    ALAP_Y = gALAP_Y + elto_y

    ' The original-size entry stores width -1, which PrintPage draws unscaled; the other entries
    ' are drawn 15 by 15 millimetres.
    If IsOriginalSize Then
      PrintMap.Add(New Line(Line.LineType.Ikon, My.Application.Info.DirectoryPath & "\kepek\" & kepnev, CInt(ALAP_X + Convert.ToSingle(XMLDocument_nyomtat.SelectSingleNode("//szolgaltatasok/" & node & "/pozicio/x").InnerText)), CInt(ALAP_Y + Convert.ToSingle(XMLDocument_nyomtat.SelectSingleNode("//szolgaltatasok/" & node & "/pozicio/y").InnerText)), -1, -1))
    Else
      PrintMap.Add(New Line(Line.LineType.Ikon, My.Application.Info.DirectoryPath & "\kepek\" & kepnev, CInt(ALAP_X + Convert.ToSingle(XMLDocument_nyomtat.SelectSingleNode("//szolgaltatasok/" & node & "/pozicio/x").InnerText)), CInt(ALAP_Y + Convert.ToSingle(XMLDocument_nyomtat.SelectSingleNode("//szolgaltatasok/" & node & "/pozicio/y").InnerText)), 15, 15))
    End If
  End Sub

  Private Sub frmCimiratnyomtatas_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    XMLDocument_nyomtat = Nothing
    Dispose()
  End Sub


  ''' <summary>
  ''' Draws PrintMap entries from PrintMapIndex until a NewPage entry or the end of the list. At a
  ''' NewPage entry the index moves past it and HasMorePages is set, so the next call starts the
  ''' following sheet at the right entry.
  ''' </summary>
  Private Sub PrintDocument_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument.PrintPage

    ' All stored coordinates and sizes, including the 0.1 pen width and the 70 by 20 barcode size,
    ' are in millimetres because of this unit.
    e.Graphics.PageUnit = GraphicsUnit.Millimeter
    Dim CurrentLine As Line
    While PrintMapIndex < PrintMap.Count
      CurrentLine = PrintMap(PrintMapIndex)
      Select Case CurrentLine.Type
        Case Line.LineType.Text
          e.Graphics.DrawString(CurrentLine.Value, CurrentLine.Font, Brushes.Black, CurrentLine.X, CurrentLine.Y)
        Case Line.LineType.NewPage
          e.HasMorePages = True
          PrintMapIndex = PrintMapIndex + 1
          Return
        Case Line.LineType.Line
          e.Graphics.DrawLine(New Pen(Color.Black, 0.1), CurrentLine.X, CurrentLine.Y, CurrentLine.X2, CurrentLine.Y2)
        Case Line.LineType.Vonalkod
          e.Graphics.DrawImage(CurrentLine.Vonalkod, CurrentLine.X, CurrentLine.Y, CurrentLine.Width, CurrentLine.Height)
        Case Line.LineType.Ikon
          ' Each icon file is loaded and disposed for every drawing, so a missing file throws at
          ' print time rather than when the entry is added.
          Using t As New Bitmap(CurrentLine.Value)
            If CurrentLine.Width < 0 Then
              e.Graphics.DrawImageUnscaled(t, CurrentLine.X, CurrentLine.Y)
            Else
              e.Graphics.DrawImage(t, CurrentLine.X, CurrentLine.Y, CurrentLine.Width, CurrentLine.Height)
            End If
          End Using
      End Select
      PrintMapIndex = PrintMapIndex + 1
    End While
    e.HasMorePages = False
  End Sub

  ''' <summary>
  ''' No setup runs before printing; BuildPrintMap resets PrintMapIndex itself once printing has
  ''' finished.
  ''' </summary>
  Private Sub PrintDocument_BeginPrint(ByVal sender As Object, ByVal e As Printing.PrintEventArgs) Handles PrintDocument.BeginPrint
  End Sub

  ''' <summary>
  ''' Spells a number out in Hungarian words from its ToString text, so the decimal checks that look
  ''' for "," apply only when the current culture prints a comma separator. Negative values get the
  ''' "mínusz " prefix, and zero gives "nulla". Exponent forms or more than two decimals return an
  ''' explanatory message instead of words. Up to two decimals are appended as " egész … század".
  ''' </summary>
  Private Function OsszegToSzoveg(ByVal kiolvasando As Decimal) As String
    Dim Result As String = ""
    Dim millio As String = ""
    Dim milli As String = ""
    Dim ezer As String = ""
    Dim szaz As String = ""
    Dim tizhuszonegy As String = ""
    Dim magyarul As String = ""
    If kiolvasando = Math.Abs(kiolvasando) Then
      Result = ""
    Else
      Result = "mínusz "
    End If

    If kiolvasando.ToString().Length = 1 AndAlso kiolvasando.ToString() = "0" Then
      magyarul = "nulla"
    Else
      ' ha => 1.000 E 01
      If kiolvasando.ToString().Length > 3 Then
        ' If the fourth character from the end is "E", the number is taken to be in exponent form
        ' and the message is returned instead of words.
        If kiolvasando.ToString().Substring(kiolvasando.ToString().Length - 4).Substring(0, 1) = "E" Then
          magyarul = "A bevitt érték csak normálalakon értelmezhető: " & Convert.ToString(kiolvasando)
          Return magyarul
        End If
      End If
      ' ha az , után kettő tizedesnél több van
      If kiolvasando.ToString().IndexOf(",", 0, StringComparison.OrdinalIgnoreCase) + 1 <> 0 AndAlso kiolvasando.ToString().IndexOf(",", 0, StringComparison.OrdinalIgnoreCase) + 1 <= kiolvasando.ToString().Length - 3 Then
        magyarul = "A modul csak két tizedes pontosságig dolgozik!"
        Return magyarul
      End If

      If kiolvasando.ToString().Substring(kiolvasando.ToString().Length - 1) = "#" Then
        kiolvasando = Decimal.Parse(kiolvasando.ToString().Substring(0, kiolvasando.ToString().Length - 1))
      End If


      ' Two decimals: the tens and units digits are read through Kiolvas1 with no following digit,
      ' then cut off so that only the integer part is left. With one decimal, "12,5" gives "őtven"
      ' for the 5 read as tens, then " egész őtven század"; "tizen" and "huszon" become "tíz" and
      ' "húsz" because no units digit follows.
      If kiolvasando.ToString().Length >= 3 AndAlso kiolvasando.ToString().Substring(kiolvasando.ToString().Length - 3).Substring(0, 1) = "," Then
        tizhuszonegy = Kiolvas1(kiolvasando.ToString().Substring(kiolvasando.ToString().Length - 2).Substring(0, 1), 1, Nothing) + Kiolvas1(kiolvasando.ToString().Substring(kiolvasando.ToString().Length - 1), 0, Nothing)
        If (tizhuszonegy <> "") Then
          tizhuszonegy = " egész " & tizhuszonegy & " század"
        End If

        kiolvasando = Decimal.Parse(kiolvasando.ToString().Substring(0, kiolvasando.ToString().Length - 3))
      ElseIf kiolvasando.ToString().Length >= 2 AndAlso kiolvasando.ToString().Substring(kiolvasando.ToString().Length - 2).Substring(0, 1) = "," Then
        tizhuszonegy = Kiolvas1(kiolvasando.ToString().Substring(kiolvasando.ToString().Length - 1), 1, Nothing)
        If tizhuszonegy = "tizen" Then tizhuszonegy = "tíz"
        If tizhuszonegy = "huszon" Then tizhuszonegy = "húsz"
        If (tizhuszonegy <> "") Then
          tizhuszonegy = " egész " & tizhuszonegy & " század"
        End If
        kiolvasando = Decimal.Parse(kiolvasando.ToString().Substring(0, kiolvasando.ToString().Length - 2))
      End If

      ' Up to three integer digits are read in one group; this path alone puts a space between the
      ' sign prefix and the words.
      If kiolvasando.ToString().Length <= 3 Then
        magyarul = Result & " " & Kiolvas3(kiolvasando.ToString()) + tizhuszonegy
      Else
        ' Four to six digits split into the last three digits and the thousands before them: 1500
        ' gives "egy" + "ezer-" + "őtszáz" = "egyezer-őtszáz".
        If kiolvasando.ToString().Length <= 6 Then
          szaz = Kiolvas3(kiolvasando.ToString().Substring(kiolvasando.ToString().Length - 3).Substring(0, 3))
          ezer = Kiolvas3(kiolvasando.ToString().Substring(0, kiolvasando.ToString().Length - 3))
        ElseIf kiolvasando.ToString().Length <= 9 Then
          szaz = Kiolvas3(kiolvasando.ToString().Substring(kiolvasando.ToString().Length - 3).Substring(0, 3))
          ezer = Kiolvas3(kiolvasando.ToString().Substring(0, kiolvasando.ToString().Length - 3).Substring(kiolvasando.ToString().Substring(0, kiolvasando.ToString().Length - 3).Length - 3))
          millio = Kiolvas3(kiolvasando.ToString().Substring(0, kiolvasando.ToString().Length - 6))
        ElseIf kiolvasando.ToString().Length > 9 Then
          If kiolvasando.ToString().Length <= 12 Then
            szaz = Kiolvas3(kiolvasando.ToString().Substring(0, kiolvasando.ToString().Length - 9).Substring(kiolvasando.ToString().Substring(0, kiolvasando.ToString().Length - 9).Length - 3))
          ElseIf kiolvasando.ToString().Length <= 15 Then
            szaz = Kiolvas3(kiolvasando.ToString().Substring(0, kiolvasando.ToString().Length - 9).Substring(kiolvasando.ToString().Substring(0, kiolvasando.ToString().Length - 9).Length - 3))
            ezer = Kiolvas3(kiolvasando.ToString().Substring(0, kiolvasando.ToString().Length - 12).Substring(kiolvasando.ToString().Substring(0, kiolvasando.ToString().Length - 12).Length - 3))
          End If
          If ezer <> "" Then ezer += "ezer"
          milli = millio + ezer + szaz + "milliárd-"

          szaz = Kiolvas3(kiolvasando.ToString().Substring(kiolvasando.ToString().Length - 3))
          ezer = Kiolvas3(kiolvasando.ToString().Substring(0, kiolvasando.ToString().Length - 3).Substring(kiolvasando.ToString().Substring(0, kiolvasando.ToString().Length - 3).Length - 3))
          millio = Kiolvas3(kiolvasando.ToString().Substring(0, kiolvasando.ToString().Length - 6).Substring(kiolvasando.ToString().Substring(0, kiolvasando.ToString().Length - 6).Length - 3))
        End If
        If ezer <> "" Then ezer += "ezer-"
        If millio <> "" Then millio += "millió-"
        ' A trailing hyphen is removed when nothing follows it: 2000 gives "kettőezer-" with empty
        ' hundreds, which becomes "kettőezer".
        If szaz = "" AndAlso ezer <> "" Then ezer = ezer.Substring(0, ezer.Length - 1)
        If ezer = "" AndAlso millio <> "" Then millio = millio.Substring(0, millio.Length - 1)
        If (millio & ezer & szaz) = "" Then
          milli = milli.Substring(0, milli.Length - 1)
        End If
        magyarul = Result & milli & millio & ezer & szaz & tizhuszonegy
      End If
    End If

    Return magyarul
  End Function

  ''' <summary>
  ''' Reads a group of one to three digits by passing each digit to Kiolvas1 with its place value
  ''' (2, 1 or 0) and the digit after it. "125" gives "egyszáz" + "huszon" + "őt", and "20" gives
  ''' "húsz" + "" because the next digit is 0. Any other length returns an empty string.
  ''' </summary>
  Private Function Kiolvas3(ByVal sOsszeg As String) As String
    Dim result As String = ""
    Select Case sOsszeg.Length
      Case 3
        For n As Integer = sOsszeg.Length - 2 To sOsszeg.Length
          result += Kiolvas1(sOsszeg.Substring(n - 1, 1), sOsszeg.Length - n, If(n < sOsszeg.Length, sOsszeg.Substring(n, 1), Nothing))
        Next
      Case 2
        For n As Integer = sOsszeg.Length - 1 To sOsszeg.Length
          result += Kiolvas1(sOsszeg.Substring(n - 1, 1), sOsszeg.Length - n, If(n < sOsszeg.Length, sOsszeg.Substring(n, 1), Nothing))
        Next
      Case 1
        result += Kiolvas1(sOsszeg, 0, Nothing)
    End Select
    Return result
  End Function


  ''' <summary>
  ''' Returns the word for one digit at place value 0 (units), 1 (tens) or 2 (hundreds), and "" for
  ''' zero. For 1 and 2 in the tens place, selotte holds the following digit: when it is "0" the
  ''' standalone "tíz" or "húsz" is used, otherwise the combining forms "tizen" or "huszon".
  ''' </summary>
  Private Function Kiolvas1(ByVal sSzam As String, ByVal helyiertek As Integer, ByVal selotte As String) As String

    Dim nvReturnValue As String = ""
    Select Case sSzam
      Case "0"
        nvReturnValue = ""
      Case "1"
        Select Case helyiertek
          Case 0
            nvReturnValue = "egy"
          Case 1
            If selotte = "0" Then
              nvReturnValue = "tíz"
            Else
              nvReturnValue = "tizen"
            End If
          Case 2
            nvReturnValue = "egyszáz"
        End Select
      Case "2"
        Select Case helyiertek
          Case 0
            nvReturnValue = "kettő"
          Case 1
            If selotte = "0" Then
              nvReturnValue = "húsz"
            Else
              nvReturnValue = "huszon"
            End If
          Case 2
            nvReturnValue = "kettőszáz"
        End Select
      Case "3"
        Select Case helyiertek
          Case 0
            nvReturnValue = "három"
          Case 1
            nvReturnValue = "harminc"
          Case 2
            nvReturnValue = "háromszáz"
        End Select
      Case "4"
        Select Case helyiertek
          Case 0
            nvReturnValue = "négy"
          Case 1
            nvReturnValue = "negyven"
          Case 2
            nvReturnValue = "négyszáz"
        End Select
      Case "5"
        Select Case helyiertek
          Case 0
            nvReturnValue = "őt"
          Case 1
            nvReturnValue = "őtven"
          Case 2
            nvReturnValue = "őtszáz"
        End Select
      Case "6"
        Select Case helyiertek
          Case 0
            nvReturnValue = "hat"
          Case 1
            nvReturnValue = "hatvan"
          Case 2
            nvReturnValue = "hatszáz"
        End Select
      Case "7"
        Select Case helyiertek
          Case 0
            nvReturnValue = "hét"
          Case 1
            nvReturnValue = "hetven"
          Case 2
            nvReturnValue = "hétszáz"
        End Select
      Case "8"
        Select Case helyiertek
          Case 0
            nvReturnValue = "nyolc"
          Case 1
            nvReturnValue = "nyolcvan"
          Case 2
            nvReturnValue = "nyolcszáz"
        End Select
      Case "9"
        Select Case helyiertek
          Case 0
            nvReturnValue = "kilenc"
          Case 1
            nvReturnValue = "kilencven"
          Case 2
            nvReturnValue = "kilencszáz"
        End Select
    End Select

    Return nvReturnValue
  End Function

  ''' <summary>
  ''' Holder whose ic field serves as the loop variable when BuildPrintMap walks the saved id list.
  ''' </summary>
  Friend Class br
    Public ic As String
  End Class

End Class

' A dialog that exports every row of a caller-supplied DataGridView to a CSV, XML or Excel file.
' MyShow stores the grid and opens the form modally; the radio buttons set the shared file type,
' which btnDlg uses for the save filter and btnStart uses for the build and write steps. btnStart
' resets the buffers, calls WriteOutRow once per row while advancing the progress bar, then writes
' the file. The XLS export reuses the CSV text.
Option Strict Off
Option Explicit On

Imports System.Xml

Friend Class frmExportGrid
	Inherits System.Windows.Forms.Form
	
  Private srcGrid As DataGridView

  ''' <summary>
  ''' Chosen by the radio buttons and read by btnDlg_Click, btnStart_Click and WriteOutRow, so all
  ''' three agree on the format.
  ''' </summary>
  Private FFileType As TFileType
  ''' <summary>
  ''' Accumulates CSV text across WriteOutRow calls. btnStart_Click clears it before each export.
  ''' </summary>
  Private strCSV As String
  Private xmlExport As XmlDocument
	
  Private Enum TFileType
    ftCSV
    ftXML
    ftXLS
  End Enum
	
  ''' <summary>
  ''' srcGrid must be set before btnStart_Click runs, which is why it is assigned before the modal
  ''' ShowDialog.
  ''' </summary>
  Public Sub MyShow(ByRef iGrid As DataGridView, ByRef iParent As Form)
    srcGrid = iGrid
    Me.ShowDialog()
  End Sub
	
	''CODE OK
	Private Sub btnClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnClose.Click
		Me.Close()
	End Sub
	
	
	
	''CODE OK
	Private Sub btnDlg_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnDlg.Click
    Select Case FFileType
      Case TFileType.ftCSV
        dlgSaveSave.DefaultExt = "csv"
        dlgSaveSave.Filter = "CSV állományok (*.csv)|*.csv"
      Case TFileType.ftXML
        dlgSaveSave.DefaultExt = "xml"
        dlgSaveSave.Filter = "XML állományok (*.xml)|*.xml"
      Case TFileType.ftXLS
        dlgSaveSave.DefaultExt = "xls"
        dlgSaveSave.Filter = "Microsoft Excel állományok (*.xls)|*.xls"
    End Select

    Call dlgSaveSave.ShowDialog()

    ' Only a non-empty dialog file name replaces the text box contents.
    If dlgSaveSave.FileName <> "" Then
      editFileName.Text = dlgSaveSave.FileName
    End If

	End Sub
	

	''CODE OK
	Private Sub btnStart_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnStart.Click
		Dim iRow As DataGridViewRow
		Dim hasError As Boolean
		
		editFileName.Text = Trim(editFileName.Text)
		
		If editFileName.Text <> "" Then
			Select Case FFileType
				Case TFileType.ftCSV, TFileType.ftXLS
					strCSV = ""
				Case TFileType.ftXML
          xmlExport = New XmlDocument
          ' The root is export. WriteOutRow appends one sor element per grid row.
          xmlExport.LoadXml("<?xml version=""1.0"" encoding=""iso-8859-2""?><export/>")
			End Select
			
      ' WriteOutRow adds one per row, so the bar ends exactly at Maximum.
      pbExport.Maximum = srcGrid.Rows.Count
			pbExport.Value = 0
			For Each iRow In srcGrid.Rows
				Call WriteOutRow(iRow)
			Next iRow
			
			Try
				Select Case FFileType
					Case TFileType.ftCSV
              ' A False result from WriteToFile is treated as a failure, just like a thrown
              ' exception.
              hasError = Not (AppManager.WriteToFile(strCSV, editFileName.Text))
					Case TFileType.ftXML
              Call xmlExport.Save(editFileName.Text)
              xmlExport = Nothing
					Case TFileType.ftXLS
              ' As in frmExportKuldemenyek, the CSV text is read back into rows for the sheet.
              Dim ole As New clsOleXlsManager
              Call AppManager.InitExcel(ole, editFileName.Text)
              ole.CreateNewXlsFile(AppManager.ReadCSV(strCSV, False))
				End Select
			Catch ex As Exception
				hasError = True
			End Try
			
			If hasError Then
				MsgBox("Export állomány létrehozása sikertelen!", MsgBoxStyle.Critical, "Exportálás")
			Else
				MsgBox("Exportálás kész!", MsgBoxStyle.Information, "Exportálás")
			End If
		Else
			MsgBox("Export állomány nincs megadva!", MsgBoxStyle.Exclamation, "Exportálás")
		End If
	End Sub
	
	''CODE OK
  Private Sub WriteOutRow(ByRef iRow As DataGridViewRow)
		Dim oCell As DataGridViewCell
		Dim oAddEl As XmlElement
		Dim oRowEl As XmlElement
		Dim oRootEl As XmlElement
    Dim iNum As Integer

    pbExport.Value = pbExport.Value + 1

    With srcGrid
		Select Case FFileType
			Case TFileType.ftCSV, TFileType.ftXLS
        For Each oCell In iRow.Cells
          ' Each cell becomes a quoted field followed by a semicolon. The value is first passed
          ' through RegExText with a quote pattern and then a carriage-return pattern.
          strCSV = strCSV & """" & AppManager.RegExText("\x0d", AppManager.RegExText("\""", oCell.Value, """"""), vbLf) & """;"
        Next

			Case TFileType.ftXML

        oRootEl = xmlExport.DocumentElement
        oRowEl = xmlExport.CreateElement("sor")
        oRootEl.AppendChild(oRowEl)

        iNum = 1
        For Each oCell In iRow.Cells

          ' Children are numbered by cell position: adat_1, adat_2 and so on.
          oAddEl = xmlExport.CreateElement("adat_" & CStr(iNum))
          oRowEl.AppendChild(oAddEl)

          oAddEl.InnerText = AppManager.RemoveSpecialXMLChar(CStr(oCell.Value))

          iNum = iNum + 1
        Next
		End Select
		
		Select Case FFileType
			Case TFileType.ftCSV, TFileType.ftXLS
        ' Drops the row's trailing semicolon and ends the line. For cells a and b, "a";"b";
        ' becomes "a";"b" followed by CRLF.
        strCSV = Strings.Left(strCSV, Len(strCSV) - 1) & vbCrLf
			Case TFileType.ftXML
		End Select
    End With
	End Sub

  Private Sub frmExportGrid_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
    pbExport.Value = 0
    rbFileType_CSV.Checked = True
    FFileType = TFileType.ftCSV
  End Sub
	
	''CODE OK
	Private Sub rbFileType_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbFileType_CSV.CheckedChanged, rbFileType_XLS.CheckedChanged, rbFileType_XML.CheckedChanged
		' Option Strict Off allows late-bound Checked here. Acting only for the newly checked
		' button means the type is set once per switch, not also for the button being unchecked.
		If eventSender.Checked Then
			Select Case True
				Case rbFileType_CSV.Checked
					FFileType = TFileType.ftCSV
				Case rbFileType_XML.Checked
					FFileType = TFileType.ftXML
				Case rbFileType_XLS.Checked
					FFileType = TFileType.ftXLS
			End Select
		End If
	End Sub
End Class

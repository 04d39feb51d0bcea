Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel

''' <summary>Reads and writes an Excel .xls sheet as a DataTable (through NPOI). AppManager.InitExcel sets the file.</summary>
Public Class clsOleXlsManager
    Public FileName As String

    ''' <summary>Writes the table as the first sheet, its column names as the header row, overwriting the file.</summary>
    Public Sub CreateNewXlsFile(ByVal Table As DataTable)
        Dim book As New HSSFWorkbook()
        Dim sheet = book.CreateSheet("Munka1")
        Dim header = sheet.CreateRow(0)
        For c = 0 To Table.Columns.Count - 1
            header.CreateCell(c).SetCellValue(Table.Columns(c).ColumnName)
        Next
        For r = 0 To Table.Rows.Count - 1
            Dim row = sheet.CreateRow(r + 1)
            For c = 0 To Table.Columns.Count - 1
                Dim v = Table.Rows(r)(c)
                If v IsNot DBNull.Value Then row.CreateCell(c).SetCellValue(CStr(v))
            Next
        Next
        Using f As New IO.FileStream(FileName, IO.FileMode.Create, IO.FileAccess.Write)
            book.Write(f)
        End Using
    End Sub

    ''' <summary>The first sheet, its first row taken as the column names; cells as text.</summary>
    Public Function GetTable() As DataTable
        Dim table As New DataTable()
        Dim fmt As New DataFormatter()
        Using f As New IO.FileStream(FileName, IO.FileMode.Open, IO.FileAccess.Read)
            Dim sheet = New HSSFWorkbook(f).GetSheetAt(0)
            Dim header = sheet.GetRow(sheet.FirstRowNum)
            If header Is Nothing Then Return table
            For c = 0 To header.LastCellNum - 1
                Dim name = fmt.FormatCellValue(header.GetCell(c))
                table.Columns.Add(If(name = "" OrElse table.Columns.Contains(name), CStr(c), name))
            Next
            For r = sheet.FirstRowNum + 1 To sheet.LastRowNum
                Dim row = sheet.GetRow(r)
                If row Is Nothing Then Continue For
                Dim values(table.Columns.Count - 1) As Object
                For c = 0 To table.Columns.Count - 1
                    values(c) = fmt.FormatCellValue(row.GetCell(c))
                Next
                table.Rows.Add(values)
            Next
        End Using
        Return table
    End Function
End Class

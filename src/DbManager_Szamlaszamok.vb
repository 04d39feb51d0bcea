''' <summary>
''' Reads szamlaszamok rows by id or by megallapodas id, and saves lists of them through the shared
''' DbManager.DbContext. New rows are numbered after the table's current maximum id.
''' </summary>
Public Class DbManager_Szamlaszamok
    Public Shared Function GetSzamlaszamById(id As Integer) As szamlaszamok
        Dim retSzamla As szamlaszamok = (From sz In DbManager.DbContext.szamlaszamok _
                               Where sz.id = id).FirstOrDefault()
        Return retSzamla
    End Function

    Public Shared Function ListSzamlaszamokByMegallapodasId(pMegAllapodasId As Integer) As List(Of szamlaszamok)
        ' Joins szamlaszamok with megallapodasok and keeps rows whose irasvedett_adatok id equals
        ' that of the given megallapodas; no match gives an empty list.
        Return (From sz In DbManager.DbContext.szamlaszamok,
                m In DbManager.DbContext.megallapodasok
                Where (sz.irasvedett_adatok.id = m.irasvedett_adatok.id AndAlso m.id = pMegAllapodasId)
                Select sz).ToList
    End Function

    Public Shared Function SaveSzamlaszamok(szamlaszamList As List(Of midabex.szamlaszamok)) As List(Of midabex.szamlaszamok)
        Try
            Dim maxID As Integer = 0
            If DbManager.DbContext.szamlaszamok.Count > 0 Then
                maxID = (From s In DbManager.DbContext.szamlaszamok Select s.id).Max()
            End If
            ' Rows with id 0 get consecutive numbers, e.g. 10 and 11 after a maximum of 9; the
            ' same list is returned with those ids filled in.
            For Each szamlaszam In szamlaszamList
                If szamlaszam.id = 0 Then
                    szamlaszam.id = maxID + 1
                    DbManager.DbContext.AddToszamlaszamok(szamlaszam)
                    maxID = szamlaszam.id
                End If
            Next
            DbManager.DbContext.SaveChanges()
        Catch ex As Exception
            Throw ex
        End Try
        Return szamlaszamList
    End Function
End Class

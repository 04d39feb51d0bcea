''' <summary>
''' Looks up and saves irasvedett_adatok rows through the shared DbManager.DbContext. Both save
''' methods give each row whose id is 0 the next number after the table's current maximum. They add
''' that row to the context and commit with one SaveChanges.
''' </summary>
Public Class DbManager_IrasVedettAdatok
    Public Shared Function GetIrasvedettAdatByID(pid As Integer) As irasvedett_adatok
        Try
            Return (From ia In DbManager.DbContext.irasvedett_adatok
               Where ia.id = pid).FirstOrDefault()
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Shared Sub SaveIrasvedettAdatok(irasvedetAdatList As List(Of irasvedett_adatok))
        Try
            Dim maxID As Integer = 0
            If DbManager.DbContext.irasvedett_adatok.Count > 0 Then
                maxID = (From s In DbManager.DbContext.irasvedett_adatok Select s.id).Max()
            End If

            ' maxID moves up with each new row, so with a maximum of 4 two new rows get 5 and 6;
            ' rows with a nonzero id keep it and are not added.
            For Each irasvedet In irasvedetAdatList
                If irasvedet.id = 0 Then
                    irasvedet.id = maxID + 1
                    DbManager.DbContext.AddToirasvedett_adatok(irasvedet)
                    maxID = irasvedet.id
                End If
            Next
            DbManager.DbContext.SaveChanges()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Shared Sub SaveIrasvedettAdat(irasvedetAdat As irasvedett_adatok)
        Try
            Dim maxID As Integer = 0
            ' Max runs only on a non-empty table; otherwise the first new id is 1.
            If DbManager.DbContext.irasvedett_adatok.Count > 0 Then
                maxID = (From s In DbManager.DbContext.irasvedett_adatok Select s.id).Max()
            End If
            If irasvedetAdat.id = 0 Then
                irasvedetAdat.id = maxID + 1
                DbManager.DbContext.AddToirasvedett_adatok(irasvedetAdat)
                maxID = irasvedetAdat.id
            End If
            DbManager.DbContext.SaveChanges()
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

End Class

''' <summary>
''' Reads, saves and deletes feladojegyzekek rows on the shared DbManager.DbContext. Lookups return
''' the first match or Nothing. New records are numbered after the current maximum id. Each change
''' is committed by one SaveChanges at the end of its method.
''' </summary>
Public Class DbManager_FeladoJegyzek

    Public Shared Sub DeleteByID(pid As Integer)
        Try
            ' Every kuldemeny linked to the record is marked for deletion with it, and the single
            ' SaveChanges below commits all of them together.
            For Each kuldemeny In (From k In DbManager.DbContext.kuldemenyek
                       Where k.feladojegyzekek.id = pid)
                DbManager.DbContext.DeleteObject(kuldemeny)
            Next

            DbManager.DbContext.DeleteObject(
                (From fj In DbManager.DbContext.feladojegyzekek
                   Where fj.id = pid).FirstOrDefault())
            DbManager.DbContext.SaveChanges()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Shared Function GetFeladoJegyzekById(pid As Integer) As feladojegyzekek
        Try
            Return (From fj In DbManager.DbContext.feladojegyzekek _
                   Where fj.id = pid).FirstOrDefault()
        Catch ex As Exception
            Throw ex
        End Try
    End Function


    Public Shared Function SaveFeladoJegyzek(feladojegyzek As feladojegyzekek) As feladojegyzekek
        Try
            Dim maxID As Integer = 0
            ' Max runs only on a non-empty table, so on an empty one maxID stays 0 and the first
            ' id is 1; with ids up to 7 a new record gets 8.
            If DbManager.DbContext.feladojegyzekek.Count > 0 Then
                maxID = (From s In DbManager.DbContext.feladojegyzekek Select s.id).Max()
            End If
            If feladojegyzek.id = 0 Then
                feladojegyzek.id = maxID + 1
                DbManager.DbContext.AddTofeladojegyzekek(feladojegyzek)
                maxID = feladojegyzek.id
            End If
            DbManager.DbContext.SaveChanges()
        Catch ex As Exception
            Throw ex
        End Try
        Return feladojegyzek
    End Function

    Public Shared Function ListFeladoJegyzekByMegallapodasBySzamlSzamByFelado(pFeladas_datum As Date, id_felado As Integer, id_megallapodas As Integer, id_szamlaszam As Integer) As List(Of feladojegyzekek)
        Try

            Return (From i In DbManager.DbContext.feladojegyzekek
                Where (If(i.e_jegyzek_allapot.Equals("N") And i.datum_feladas = pFeladas_datum And i.feladok.id = id_felado And _
                           i.szamlaszamok.id = id_szamlaszam And _
                          i.megallapodasok.id = id_megallapodas, False))
                Select i).ToList()
        Catch ex As Exception
            Throw ex
        End Try
    End Function

End Class

''' <summary>
''' Builds a lookup of feladok for one megallapodasok id and saves feladok through the shared
''' DbManager.DbContext, giving new rows the next id after the current maximum.
''' </summary>
Public Class DbManager_Feladok

    Public Shared Function GetComboBoxSourceFeladokByMegallapodasID(megallapodas_id As Integer) As Dictionary(Of Integer, String)
        Dim retHash = New Dictionary(Of Integer, String)
        For Each f As feladok In DbManager.DbContext.feladok.Where(Function(s) s.megallapodasok.id = megallapodas_id) _
            .Select(Function(s) s)
            retHash.Add(f.id, f.nev + " (" + f.irsz + " " + f.telepules + " " + f.cim + ")")
        Next
        Return retHash
    End Function

    Public Shared Function Savefelado(felado As feladok) As feladok
        Try

            Dim maxid As Integer = 0
            If DbManager.DbContext.feladok.Count > 0 Then
                maxid = DbManager.DbContext.feladok.Max(Function(s) s.id)
            End If
            ' An id of 0 marks a new felado: it gets the maximum id plus one (1 on an empty table)
            ' and is added before SaveChanges, while other ids are only saved.
            If felado.id = 0 Then
                felado.id = maxid + 1
                DbManager.DbContext.AddTofeladok(felado)
            End If
            DbManager.DbContext.SaveChanges()

        Catch ex As Exception
            Throw ex
        End Try
        Return felado
    End Function

End Class

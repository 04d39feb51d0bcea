''' <summary>
''' Lists, looks up and saves ragszamok through DbManager.DbContext. The list holds only types CE
''' and CU belonging to the newest irasvedett_adatok already in force. The lookup goes through the
''' kuldemenyek row, and new records get the maximum id plus one.
''' </summary>
Public Class DbManager_Ragszamok
    Public Shared Function ListRagszamok() As List(Of ragszamok)
        Dim retList As List(Of ragszamok)
        Try
            ' The newest record by id whose ervenyesseg_kezdete is not later than now; a start
            ' equal to the current time counts here.
            Dim irasvedett_adat_id = DbManager.DbContext.irasvedett_adatok.Where(Function(ia) ia.ervenyesseg_kezdete <= DateAndTime.Now).Max(Function(ia) ia.id)
            retList = DbManager.DbContext.ragszamok.Where(Function(r) _
                    r.irasvedett_adatok.id = irasvedett_adat_id _
            And (r.tipus.Equals("CE") Or r.tipus.Equals("CU"))).Select(Function(r) r).ToList()
        Catch ex As Exception
            Throw ex
        End Try
        Return retList
    End Function

    ''' <summary>
    ''' Visszaadja az adott kuldeményhez a rag_id-t
    ''' </summary>
    ''' <param name="kId"></param> küldemény id
    ''' <returns></returns>ragszam objektum. Nothing, ha nincs adat.
    Public Shared Function GetRagszamByKuldemenyId(kId As Integer) As ragszamok
        Dim retRagszam As ragszamok
        Try
            retRagszam = DbManager.DbContext.kuldemenyek.Where(Function(k) k.id = kId).Select(Function(k) k.ragszamok).FirstOrDefault
        Catch ex As Exception
            Throw ex
        End Try
        Return retRagszam
    End Function

    Public Shared Function SaveRagszam(ragszam As ragszamok) As ragszamok

        Try
            Dim maxid As Integer = 0
            If DbManager.DbContext.ragszamok.Count > 0 Then
                maxid = DbManager.DbContext.ragszamok.Max(Function(s) s.id)
            End If
            ' An id of 0 means insert: with ids up to 41, the new ragszam gets 42. Nonzero ids
            ' skip the insert and only commit changes the context already tracks.
            If ragszam.id = 0 Then
                ragszam.id = maxid + 1
                DbManager.DbContext.AddToragszamok(ragszam)
            End If
            DbManager.DbContext.SaveChanges()

        Catch ex As Exception
            Throw ex
        End Try
        Return ragszam
    End Function
End Class

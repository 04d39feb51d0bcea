Namespace Global.appCore

    Public Class DbManager_Kuldmenyek
        Public Shared Function SaveKuldmeny(ByVal kuldemeny As midabex.kuldemenyek) As midabex.kuldemenyek
            ' Id 0 marks a new item, which gets the highest id plus one (the first is 1); any other id
            ' only saves the changes the context tracks.
            If kuldemeny.id = 0 Then
                Dim maxID As Integer = 0
                If midabex.DbManager.DbContext.kuldemenyek.Count > 0 Then
                    maxID = (From k In midabex.DbManager.DbContext.kuldemenyek Select k.id).Max()
                End If
                kuldemeny.id = maxID + 1
                midabex.DbManager.DbContext.AddTokuldemenyek(kuldemeny)
            End If
            midabex.DbManager.DbContext.SaveChanges()
            Return kuldemeny
        End Function

        ''' <summary>The items of a comma-separated id list, in the list's order; ids with no item are skipped.</summary>
        Public Shared Function ListKuldemenyekByIDs(ByVal ids As String) As List(Of midabex.kuldemenyek)
            Dim parsedId As Integer
            Dim idList = If(ids, "").Split(","c).Where(Function(s) Integer.TryParse(s, parsedId)).Select(Function(s) CInt(s)).ToList()
            Dim found = midabex.DbManager.DbContext.kuldemenyek.Where(Function(k) idList.Contains(k.id)).ToList()
            Return idList.Select(Function(id) found.FirstOrDefault(Function(k) k.id = id)).Where(Function(k) k IsNot Nothing).ToList()
        End Function

        Public Shared Function GetKuldemenyById(ByVal id As Integer) As midabex.kuldemenyek
            Return midabex.DbManager.DbContext.kuldemenyek.Where(Function(k) k.id = id).FirstOrDefault()
        End Function

        ''' <summary>The list's items sent to the same recipient name, town, address and postcode.</summary>
        Public Shared Function ListKuldemenyekByCimzettAdatok(ByVal id_feladojegyzek As Integer, ByVal nev As String, ByVal telepules As String, ByVal cim As String, ByVal irsz As String) As List(Of midabex.kuldemenyek)
            Return midabex.DbManager.DbContext.kuldemenyek.Where(Function(k) k.feladojegyzekek.id = id_feladojegyzek AndAlso k.cimzett_nev = nev AndAlso
                k.cimzett_telepules_1 = telepules AndAlso k.cimzett_cim = cim AndAlso k.cimzett_irsz = irsz).ToList()
        End Function

        ''' <summary>The same, leader parcels (tipus V) only.</summary>
        Public Shared Function ListKuldemenyekByCimzettAdatokByVType(ByVal id_feladojegyzek As Integer, ByVal nev As String, ByVal telepules As String, ByVal cim As String, ByVal irsz As String) As List(Of midabex.kuldemenyek)
            Return ListKuldemenyekByCimzettAdatok(id_feladojegyzek, nev, telepules, cim, irsz).Where(Function(k) k.tipus = "V").ToList()
        End Function

        ''' <summary>The companions of a leader that is going away follow the new leader.</summary>
        Public Shared Sub UpdateKiseroCsomagVezerID(ByVal ujVezerId As Integer, ByVal regiVezerId As Integer)
            For Each k In midabex.DbManager.DbContext.kuldemenyek.Where(Function(x) x.id_vezer = regiVezerId).ToList()
                k.id_vezer = ujVezerId
            Next
            midabex.DbManager.DbContext.SaveChanges()
        End Sub

        ''' <summary>Deletes the listed items, and the companions of any listed leader.</summary>
        Public Shared Sub DeleteKiseroCsomagByIds(ByVal ids As String)
            Dim parsedId As Integer
            Dim idList = If(ids, "").Split(","c).Where(Function(s) Integer.TryParse(s, parsedId)).Select(Function(s) CInt(s)).ToList()
            For Each k In midabex.DbManager.DbContext.kuldemenyek.Where(Function(x) idList.Contains(x.id) OrElse (x.id_vezer <> 0 AndAlso idList.Contains(x.id_vezer.Value))).ToList()
                midabex.DbManager.DbContext.DeleteObject(k)
            Next
            midabex.DbManager.DbContext.SaveChanges()
        End Sub
    End Class

End Namespace

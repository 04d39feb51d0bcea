' Gives the rest of the program access to SQL Server Compact database files, through raw SQL text
' and through two Entity Framework contexts. BuildEntityConnection sets the shared
' CurrentDataBaseUri and DbContext. When ExecuteStringQuery gets no connection, it uses
' CurrentDataBaseUri, so BuildEntityConnection must run first for the shipment queries to reach
' the intended file. Queries are built as SQL text and passed to ExecuteStringQuery, which opens
' the connection, loads a DataTable and closes it. Writes go through CreateSqlCeCommand. Settings
' are read and written in a separate settings file, and postal-code lookups use LINQ over
' GlobalContext.
Imports System.Data
Imports System.Data.SqlServerCe
Imports System.Linq
Imports System.Data.Entity
Imports System.Data.EntityClient
Imports System.Data.Objects
Public Class DbManager
    ''' <summary>
    ''' Path of the settings database below the application directory, used by every settings read
    ''' and write.
    ''' </summary>
    Public Shared Settings_DataBaseUri As String = My.Application.Info.DirectoryPath & "\adatbazisok\midabex_settings.sdf"
    ''' <summary>
    ''' Empty until BuildEntityConnection assigns it, and used by ExecuteStringQuery whenever no
    ''' connection is passed.
    ''' </summary>
    Public Shared CurrentDataBaseUri As String = String.Empty
    ''' <summary>
    ''' Starts with the parameterless constructor and is replaced each time BuildEntityConnection
    ''' runs.
    ''' </summary>
    Public Shared DbContext As midabexEntities = New midabexEntities()
    ''' <summary>
    ''' Source for the postal-code and database-list LINQ queries; nothing in this class replaces
    ''' it.
    ''' </summary>
    Public Shared GlobalContext As GlobalEntities = New GlobalEntities()
    ''' <summary>
    ''' Assigned only by ExecuteStringQuery; other methods declare local variables with the same
    ''' name, which hide it.
    ''' </summary>
    Private Shared command As SqlCeCommand

    ''' <summary>
    ''' Returns a new, unopened connection, so the caller opens and closes it; the size limits are
    ''' fixed in the connection string.
    ''' </summary>
    Public Shared Function GetConncetion(ByVal file_name As String) As SqlCeConnection
        Return New SqlCeConnection("Data Source=" & file_name & ";Max Database Size = 4091; Max Buffer Size = 2048")
    End Function


    ''' <summary>
    ''' Collapses the shipments of one feladojegyzek into one entry per distinct address: ids 5, 7
    ''' and 9 at the same address give one KuldemenyCimhely(5) with darab 3.
    ''' </summary>
    Public Shared Function GetKuldemenyCimhelyByFeladoJegyzekID(ByVal feladojegyzek_id As Integer) As List(Of KuldemenyCimhely)
        Dim cimhelyList As List(Of KuldemenyCimhely) = New List(Of KuldemenyCimhely)
        Dim cimhely As KuldemenyCimhely

        Dim command As String
        command = " SELECT   MIN(id) AS minid, cimzett_nev, cimzett_irsz, cimzett_telepules, cimzett_cim, COUNT(id) AS     darab  FROM kuldemenyek " & _
            " WHERE(id_feladojegyzek = " & feladojegyzek_id & " ) GROUP BY cimzett_nev, cimzett_irsz, cimzett_telepules, cimzett_cim "


        ' Runs against CurrentDataBaseUri, because no connection is passed.
        Dim table As DataTable = DbManager.ExecuteStringQuery(command)
        For Each i As DataRow In table.Rows()
            ' Each field is assigned from an Object column value by implicit conversion.
            cimhely = New KuldemenyCimhely(i("minid"))
            cimhely.Cimzett_nev = i("cimzett_nev")
            cimhely.Cimzett_irsz = i("cimzett_irsz")
            cimhely.Cimzett_telepules = i("cimzett_telepules")
            cimhely.Cimzett_cim = i("cimzett_cim")
            cimhely.darab = i("darab")
            cimhelyList.Add(cimhely)
        Next
        Return cimhelyList
    End Function
    ''' <summary>
    ''' Returns the joined DataTable for one shipment id; the return type is undeclared, so callers
    ''' receive Object. Every join is INNER, so a shipment without a matching ragszamok,
    ''' feladojegyzekek or megallapodasok row yields no row. Expr1 and Expr2 are aliases that keep
    ''' the duplicated and clashing column names distinct.
    ''' </summary>
    Public Shared Function GetKuldemenyRagszamViewByKuldemenyID(ByVal KuldemenyID As Integer)
        Dim MyExecuteQuery = "SELECT ragszamok.tipus, megallapodasok.felvevohely_irsz, ragszamok.felado_azonosito, kuldemenyek.ragszam, kuldemenyek.id, kuldemenyek.id_feladojegyzek, kuldemenyek.cimzett_nev, kuldemenyek.cimzett_telepules, kuldemenyek.cimzett_cim, kuldemenyek.cimzett_irsz, kuldemenyek.suly, kuldemenyek.sulydij, " & _
                             " kuldemenyek.dij_osszesen, kuldemenyek.szolgaltatasok, kuldemenyek.eny_osszeg, kuldemenyek.uv_osszeg, kuldemenyek.ugyfeladat1, kuldemenyek.ugyfeladat2,  kuldemenyek.megjegyzes, kuldemenyek.id_ragszam, kuldemenyek.ragszam AS Expr1, kuldemenyek.cimirat_nyomtatva," & _
                             " kuldemenyek.cimzett_email, kuldemenyek.cimzett_telefon, kuldemenyek.partnerkod, kuldemenyek.tipus AS Expr2, kuldemenyek.id_vezer FROM            ragszamok INNER JOIN megallapodasok INNER JOIN feladojegyzekek ON megallapodasok.id = feladojegyzekek.id_megallapodas INNER JOIN" & _
                             "                         kuldemenyek ON feladojegyzekek.id = kuldemenyek.id_feladojegyzek ON ragszamok.id = kuldemenyek.id_ragszam WHERE        (kuldemenyek.id = " & KuldemenyID & ") "
        Return ExecuteStringQuery(MyExecuteQuery)
    End Function

  
    ''' <summary>
    ''' Takes a comma-separated id list and returns the matching shipment rows rearranged into the
    ''' order in which the ids were given.
    ''' </summary>
    Public Shared Function ListKuldemenyRagszamViewByKuldemenyIDs(ByVal KuldemenyIDs As String)
        Dim parsedId As Long
        ' Keeps only the pieces that Long.TryParse accepts, so only numbers reach the SQL text:
        ' "12, 7,x" becomes "12, 7". parsedId only receives the parsed value and is otherwise
        ' unused.
        Dim safeIds As String = String.Join(",", KuldemenyIDs.Split(","c).Where(Function(s) Long.TryParse(s, parsedId)))
        ' An empty list becomes IN (NULL), which matches nothing, so the result is an empty table
        ' that still has its columns.
        If safeIds = String.Empty Then safeIds = "NULL"
        Dim command As String = "SELECT k.* FROM kuldemenyek k LEFT JOIN ragszamok r ON r.id = k.id_ragszam WHERE k.id in (" & safeIds & ") ORDER BY k.id, k.cimzett_nev, k.cimzett_irsz, k.cimzett_telepules, k.cimzett_cim, k.tipus DESC, k.id_vezer, r.tipus, k.ragszam"
        Dim table As DataTable = New DataTable()
        table = ExecuteStringQuery(command)
        Dim row As DataRow
        Dim nr As DataRow
        ' Repeats the same filter so that the loop positions line up with the ids that were sent
        ' to SQL.
        Dim ids = KuldemenyIDs.Split(","c).Where(Function(s) Long.TryParse(s, parsedId)).ToArray()
        For i As Integer = 0 To ids.Length - 1
            ' Finds the row whose first column equals the i-th id. For ids "9,3" over a table
            ' sorted 3,9: at i=0, row 9 is copied to index 0 and the original is removed, giving
            ' [9,3]; at i=1, 3 is already at index 1 and is recopied in place.
            row = (From r As DataRow In table Where r(0) = ids(i) Select r).FirstOrDefault()
            If row IsNot Nothing Then
                ' A copy is needed because a DataRow that already belongs to the table cannot be
                ' inserted into it a second time.
                nr = table.NewRow()
                nr.ItemArray = row.ItemArray
                table.Rows.InsertAt(nr, i)
                ' The original row is removed by reference, so the new copy stays at index i.
                table.Rows.Remove(row)

            End If
        Next
        Return table
    End Function

    ''' <summary>
    ''' Returns the sender name, the concatenated sender address, the pickup place and the shipment
    ''' count for one feladojegyzek. The outer joins keep a feladojegyzek that has no shipments, in
    ''' which case darab is NULL.
    ''' </summary>
    Public Shared Function ListKuldemenyCountsByFeladoJegyzek(ByVal idFj As Integer)

        Dim command As String = "SELECT        fa.nev, fa.irsz + ' ' + fa.telepules + ' ' + fa.cim AS felado_cim, m.felvevohely_irsz + ' ' + m.felvevohely_nev AS felvevohely, k.db as darab" & _
                                  " FROM            ((feladojegyzekek f LEFT OUTER JOIN megallapodasok m ON m.id = f.id_megallapodas) LEFT OUTER JOIN " & _
                         " feladok fa ON fa.id = f.id_felado) LEFT OUTER JOIN" & _
                         " (    SELECT     id_feladojegyzek" & _
                         "  ,COUNT(id) as db " & _
                         "      FROM(kuldemenyek)" & _
                         "    GROUP BY id_feladojegyzek " & _
                         ") as k ON k.id_feladojegyzek" & _
                         "  = f.id WHERE   (f.id = " & idFj & ") ORDER BY f.allapot DESC, f.datum_zaras DESC, f.datum_nyitas DESC"
        Return DbManager.ExecuteStringQuery(command)
    End Function

    ''' <summary>
    ''' Points both raw SQL and DbContext at the named file in the adatbazisok folder. It either
    ''' returns True or rethrows, and never returns False. CurrentDataBaseUri is assigned before the
    ''' context is built, so it has already changed if a later step throws.
    ''' </summary>
    Public Shared Function BuildEntityConnection(ByVal dbName As String) As Boolean
        Try
            CurrentDataBaseUri = My.Application.Info.DirectoryPath & "\adatbazisok\" & dbName
            ' The connection is created only for its connection string and is never opened here.
            Dim conn As SqlCeConnection = GetConncetion(My.Application.Info.DirectoryPath & "\adatbazisok\" & dbName)
            Dim ec As EntityConnectionStringBuilder = New EntityConnectionStringBuilder()
            ec.Provider = "System.Data.SqlServerCe.3.5"
            ec.ProviderConnectionString = conn.ConnectionString
            ' The three model metadata files are listed with '|' separators, all in the
            ' application directory.
            ec.Metadata = String.Format("{0}\Midabex_Model.csdl|{0}\Midabex_Model.ssdl|{0}\Midabex_Model.msl", My.Application.Info.DirectoryPath)
            DbContext = New midabexEntities(ec.ToString())
            Return True

        Catch ex As Exception
            Throw (ex)
        End Try
    End Function
    ''' <summary>
    ''' Lists every shipment of one feladojegyzek with a combined recipient text and the ragszam
    ''' prefix built from r.tipus, felvevohely_irsz and felado_azonosito. OsszSuly joins on id_vezer
    ''' = k.id, so a row receives the summed weight of the shipments whose id_vezer points to it:
    ''' two such shipments weighing 2 and 3 give 5, and rows that none point to get NULL. The ORDER
    ''' BY keeps shipments with the same address together.
    ''' </summary>
    Public Shared Function GedKuldemenyGridDataSource(ByVal idFj As Integer)
        Dim command As String = "SELECT k.id, k.cimzett_nev + '  ' + k.cimzett_irsz + ' ' + k.cimzett_telepules + ', ' + k.cimzett_cim AS cimzett, k.suly, k.sulydij, k.dij_osszesen, k.szolgaltatasok, " & _
                                   "   k.cimzett_irsz, k.eny_osszeg, k.uv_osszeg, k.ugyfeladat1, k.ugyfeladat2, k.megjegyzes, r.tipus + ' ' + m.felvevohely_irsz + ' ' + r.felado_azonosito AS ragsz_eleje, " & _
                                    "k.cimirat_nyomtatva AS cimirat, k.ragszam, k.tipus, k2_1.OsszSuly" & _
                                    " FROM            ((megallapodasok m RIGHT OUTER JOIN (feladojegyzekek fj RIGHT OUTER JOIN  " & _
                                     " (kuldemenyek k LEFT OUTER JOIN      " & _
                                         " ragszamok r ON r.id = k.id_ragszam) ON fj.id = k.id_feladojegyzek) ON m.id = fj.id_megallapodas) LEFT OUTER JOIN" & _
                                          " (SELECT        id_feladojegyzek, id_vezer, SUM(suly) AS OsszSuly" & _
                                           " FROM            kuldemenyek k2      " & _
                                            "GROUP BY id_feladojegyzek, id_vezer) k2_1 ON k2_1.id_feladojegyzek = k.id_feladojegyzek AND k2_1.id_vezer = k.id)" & _
                                    " WHERE        (fj.id = " & idFj & ")" & _
                                     " ORDER BY k.cimzett_nev, k.cimzett_irsz, k.cimzett_telepules, k.cimzett_cim, k.tipus DESC, k.id_vezer, k.id, r.tipus, k.ragszam"
        Return DbManager.ExecuteStringQuery(command)
    End Function
    ''' <summary>
    ''' Returns the ertek value for a key from the settings file, or Nothing when the key is null or
    ''' empty or has no row. Single quotes are doubled, so O'Brien is sent as 'O''Brien'.
    ''' </summary>
    Public Shared Function GetConfigurationFromSettingsDb(ByRef iKulcs) As String
        If Not String.IsNullOrEmpty(iKulcs) Then
            Dim query As String = String.Format("SELECT ertek FROM beallitasok WHERE kulcs = '{0}'", CStr(iKulcs).Replace("'", "''"))
            Dim table As DataTable = ExecuteStringQuery(query, GetConncetion(Settings_DataBaseUri))
            If table.Rows.Count > 0 Then
                Return table.Rows(0).Item("ertek")
            End If
        End If
        Return Nothing
    End Function
    ''' <summary>
    ''' Inserts or updates a key in the settings file, choosing INSERT when the lookup returns
    ''' Nothing and UPDATE otherwise.
    ''' </summary>
    Public Shared Sub SetConfigureInSettings(ByVal iKulcs As String, ByVal iErtek As String)
        Dim query As String = String.Empty
        Dim ertek As String
        iErtek = iErtek.Replace("'", "''")
        ' The lookup receives the unescaped key because GetConfigurationFromSettingsDb escapes it
        ' itself; escaping first would double the quotes.
        ertek = DbManager.GetConfigurationFromSettingsDb(iKulcs)
        Dim kulcs As String = If(iKulcs, String.Empty).Replace("'", "''")
        If ertek Is Nothing Then
            query = String.Format("INSERT INTO beallitasok (kulcs,ertek) VALUES('{0}','{1}')", kulcs, iErtek)
        Else
            query = String.Format("UPDATE beallitasok SET ertek = '{1}' WHERE kulcs = '{0}'", kulcs, iErtek)
        End If
        ' Executes the chosen statement as a non-query against the settings file.
        CreateSqlCeCommand(query, GetConncetion(Settings_DataBaseUri))
    End Sub
    ''' <summary>
    ''' Runs any statement against the settings file through ExecuteStringQuery and discards the
    ''' resulting table.
    ''' </summary>
    Public Shared Sub CreateSettingsDbCommand(ByVal query As String)
        Dim table As DataTable = ExecuteStringQuery(query, GetConncetion(Settings_DataBaseUri))
    End Sub

    ''' <summary>
    ''' Opens the given file and scans INFORMATION_SCHEMA.TABLES, comparing the TABLE_NAME column
    ''' (index 2) with tableName, ignoring case, and stops at the first match.
    ''' </summary>
    Public Shared Function CheckTableExists(ByVal fileName As String, ByVal tableName As String) As Boolean
        Dim bExists As Boolean = False
        ' intialize the data connection
        Using iConn As SqlCeConnection = GetConncetion(fileName)
            ' creates the query to check
            Dim cmdQueryTables As New SqlCeCommand(("SELECT * FROM INFORMATION_SCHEMA.TABLES"), iConn)
            Dim param(3) As String
            param(2) = tableName
            iConn.Open()
            ' executes the query
            Using rdrResults As Common.DbDataReader = cmdQueryTables.ExecuteReader
                Do While rdrResults.Read
                    ' checks if there is any row with the specified name
                    If tableName.Equals(rdrResults(2).ToString, StringComparison.OrdinalIgnoreCase) Then
                        bExists = True
                        Exit Do
                    End If
                Loop
            End Using
        End Using
        Return bExists
    End Function

    ''' <summary>
    ''' Runs a SELECT and returns all of its rows as a DataTable, falling back to CurrentDataBaseUri
    ''' when conn is Nothing.
    ''' </summary>
    Public Shared Function ExecuteStringQuery(ByVal Query As String, Optional ByVal conn As SqlCeConnection = Nothing) As DataTable
        Dim returnDt As DataTable = New DataTable()
        If conn Is Nothing Then
            conn = GetConncetion(CurrentDataBaseUri)
        End If
        command = New SqlCeCommand(Query, conn)
        command.CommandText = Query
        Dim results As SqlCeDataReader
        Try
            conn.Open()
            ' CloseConnection closes the connection once the reader closes, and the Finally block
            ' closes it again when loading fails.
            results = command.ExecuteReader(CommandBehavior.CloseConnection)
            returnDt.Load(results, LoadOption.OverwriteChanges)
        Catch ex As Exception
            Throw (ex)  ' caused by errors in sql statement
        Finally
            conn.Close()
        End Try

        Return returnDt
    End Function
    ''' <summary>
    ''' Executes a statement without results on the caller's connection; the Open call sits outside
    ''' the Try, so a failed open leaves nothing to close.
    ''' </summary>
    Public Shared Sub CreateSqlCeCommand(ByVal myExecuteQuery As String, ByVal conn As SqlCeConnection)
        Dim command As SqlCeCommand
        'create Sql Server Compact Edition command and
        'pass SQL query and connection object
        command = New SqlCeCommand(myExecuteQuery, conn)
        'open sql server compact
        command.Connection.Open()
        Try
            'command executed here
            command.ExecuteNonQuery()
        Finally
            'close sql server compact connection
            command.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Returns the postal entries whose irsz and telepules both match exactly.
    ''' </summary>
    Public Shared Function GetSzolgByTelepulesAndIrSzam(ByVal irsz As String, ByVal telepules As String) As List(Of irszam)

        Dim result As List(Of irszam) = New List(Of irszam)
        result = (From i As irszam In GlobalContext.irszam
                  Where i.irsz.Equals(irsz) And i.telepules.Equals(telepules)
                    Select i).ToList
        Return result
    End Function
    ''' <summary>
    ''' Returns the settlements whose name starts with the given text, ignoring case, sorted by name
    ''' and then irsz.
    ''' </summary>
    Public Shared Function ListTelepulesByLikeNev(ByVal telepules As String) As List(Of irszam)

        Dim result As List(Of irszam) = New List(Of irszam)
        result = (From i As irszam In GlobalContext.irszam
                  Where i.telepules.ToUpper.StartsWith(telepules.ToUpper)
                  Order By i.telepules, i.irsz
                    Select i).ToList
        Return result
    End Function
    ''' <summary>
    ''' Matches the settlement name ignoring case and prefers the entry whose irsz equals irszam,
    ''' also ignoring case. For Szeged with 6700 and 6710, passing "6710" returns 6710, while ""
    ''' falls back to the first entry in sort order, 6700.
    ''' </summary>
    Public Shared Function GetTelepulesByNev(ByVal telepules As String, Optional ByVal irszam As String = "") As irszam

        Dim result As List(Of irszam) = (From i As irszam In GlobalContext.irszam
                  Where i.telepules.ToUpper = telepules.ToUpper
                  Order By i.telepules, i.irsz
                    Select i).ToList()
        ' ToList never returns Nothing, so only the Count test decides between returning an entry
        ' and returning Nothing.
        If result IsNot Nothing AndAlso result.Count > 0 Then
            Dim tf As irszam = result.FirstOrDefault(Function(i) i.irsz.ToLower = irszam.ToLower)
            If tf Is Nothing Then
                Return result(0)
            Else
                Return tf
            End If
        Else
            Return Nothing
        End If


    End Function
    Public Shared Function SavePartnerek(ByVal partnerList As List(Of partnerek)) As List(Of partnerek)
        Try
            For Each p As partnerek In partnerList
                If p.id = 0 Then

                End If
            Next
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function
    ''' <summary>
    ''' Lists the databases with the default ones first.
    ''' </summary>
    Public Shared Function ListDataBases() As List(Of databases)
        Dim result As List(Of databases) = (From d As databases In GlobalContext.databases
        Order By d.is_default Descending
        Select d).ToList()
        Return result
    End Function
    ''' <summary>
    ''' Returns the first database whose azonosito matches, ignoring case, or Nothing when none
    ''' does.
    ''' </summary>
    Public Shared Function GetDataBasesByAzonosito(ByVal azonosito As String) As databases
        Return GlobalContext.databases.FirstOrDefault(Function(d) d.azonosito.ToUpper() = azonosito.ToUpper)
    End Function
    ''' <summary>
    ''' Returns exact irsz matches, sorted by settlement, irsz and szolg.
    ''' </summary>
    Public Shared Function ListTelepulesByIranyitoszam(ByVal irsz As String) As List(Of irszam)
        Dim result As List(Of irszam) = New List(Of irszam)
        result = (From i As irszam In GlobalContext.irszam
                  Where i.irsz.Equals(irsz)
                  Order By i.telepules, i.irsz, i.szolg
                    Select i).ToList
        Return result
    End Function
    ''' <summary>
    ''' Prefix match on irsz: "67" matches both 6700 and 6710.
    ''' </summary>
    Public Shared Function ListTelepulesByIranyitoszamResz(ByVal irsz As String) As List(Of irszam)
        Dim result As List(Of irszam) = New List(Of irszam)
        result = (From i As irszam In GlobalContext.irszam
                  Where i.irsz.StartsWith(irsz)
                  Order By i.telepules, i.irsz, i.szolg
                    Select i).ToList
        Return result
    End Function
    ''' <summary>
    ''' Returns entries that match irsz exactly and the settlement name ignoring case.
    ''' </summary>
    Public Shared Function GetTelepulesByIrSzamAndNev(ByVal irsz As String, ByVal telepules As String) As List(Of irszam)

        Dim result As List(Of irszam) = New List(Of irszam)
        result = (From i As irszam In GlobalContext.irszam
                  Where i.irsz.Equals(irsz) And i.telepules.ToUpper = telepules.ToUpper
                    Select i).ToList
        Return result
    End Function

End Class

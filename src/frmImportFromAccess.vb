' Moves one customer's data from the legacy Access (.mdb) database into a new SQL Server Compact
' file for that customer, running the whole import as soon as the form loads and closing the form
' afterwards. Importalas picks the mode from how many distinct azonosito values irasvedett_adatok
' holds: one means a raw copy of every table, and several means only the customer with the latest
' validity start is taken. adatbazis_letrehozasa runs first in both modes to create the .sdf from
' the template and register it. Then either AdatAttoltes copies all tables as SQL inserts, or
' ReszlegesAdatAttoltes rebuilds that customer's records as entity objects and AdatAttoltes copies
' only four shared tables. The Import* methods walk a tree from irasvedett_adatok down to
' kuldemenyek and share three id dictionaries, so the order in which they are called matters.
Imports System.IO
Imports System.Data.SqlServerCe
Imports midabex.DbManager


Public Class frmImportFromAccess
    Public IsAutomaticImport = False
    Private ActualDbVersion As String
    ''' <summary>
    ''' Keyed by the row id from the Access file, these let feladojegyzekek and kuldemenyek link to
    ''' entity objects created earlier in the same run; they are form fields and are never cleared,
    ''' so they build up across every irasvedett_adatok row.
    ''' </summary>
    Private lstIdsFeladok As New Dictionary(Of Integer, feladok)
    Private lstIdsRagszamok As New Dictionary(Of Integer, ragszamok)
    Private lstIdsMegallapodas As New Dictionary(Of Integer, megallapodasok)
    ''' <summary>
    ''' The import runs synchronously inside Load, so the form is made visible first; otherwise its
    ''' labels and progress bars would not appear until the import had finished.
    ''' </summary>
    Private Sub frmImportFromAccess_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Visible = True
        Importalas()
        Me.Close()
    End Sub
    Private Sub Importalas()
        Dim db As New DataTable
        Dim Azonosito As String = String.Empty
        Me.Visible = True
        ' The number of distinct azonosito values chooses the branch: more than one means a
        ' partial import, zero aborts, and exactly one means a full copy.
        db = AppManager.SelectFromMdbFile("SELECT DISTINCT azonosito FROM irasvedett_adatok")
        If db.Rows.Count > 1 Then
            ' With several customers, ordering by ervenyesseg_kezdete DESC and taking the first
            ' row selects the customer whose record starts latest. For example, if A's record
            ' starts earlier than B's, only B is imported.
            Azonosito = AppManager.SelectFromMdbFile("SELECT azonosito FROM(irasvedett_adatok) ORDER BY ervenyesseg_kezdete DESC").Rows(0).Item(0)
            ' If the user declines to overwrite an existing database, the jump skips the import,
            ' the DB_VERSION write and every message.
            If Not adatbazis_letrehozasa(Azonosito) Then GoTo EndFunction
            ' The entity graph is saved before AdatAttoltes because partial mode only deletes and
            ' refills beallitasok, bizonylatok, kodkatalogus and partnerek, so the records just
            ' saved stay in place.
            ReszlegesAdatAttoltes(Azonosito)
            AdatAttoltes(Azonosito, True)
            AppManager.SetConfigData("DB_VERSION", ActualDbVersion, False)
            MessageBox.Show("Az importálandó adatbázis több, eltérő vevőkódú ügyfél adatait tartalmazza ezért csak az utolsó aktív írásvédett adat szerinti cég adatai lettek importálva!" & vbCrLf _
                       & "A régi adatokat tartalmazó adatbázis továbbra is elérhetőek a " & My.Application.Info.DirectoryPath & "\archive\old_midabex_database.mdf helyen!", _
                       "Részleges importálás!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        ElseIf db.Rows.Count = 0 Then
            MsgBox("Az importálandó adatbázis nem tartalmaz ügyfél adatott ezért nem importálható!", MsgBoxStyle.Critical)
        Else
            ' In this Else branch the count is neither 0 nor above 1, so the condition always
            ' holds here.
            If db.Rows.Count = 1 Then
                Azonosito = db.Rows(0).Item(0)
                If Not adatbazis_letrehozasa(Azonosito) Then GoTo EndFunction
                AdatAttoltes(Azonosito, False)
            End If
            AppManager.SetConfigData("DB_VERSION", ActualDbVersion, False)
            MsgBox("Az adatbázis importálása sikeresen megtörtént.")
        End If
EndFunction:
    End Sub

    ''' <summary>
    ''' Returns True once the .sdf exists and is registered, and False only when the user cancels
    ''' overwriting it. Exceptions reach Importalas, which does not catch them.
    ''' </summary>
    Public Function adatbazis_letrehozasa(ByVal pAzonosito As String)
        Try
            If File.Exists(My.Application.Info.DirectoryPath & "\adatbazisok\" & pAzonosito & ".sdf") Then
                ' Overwriting needs explicit confirmation; with OK, both the file and its entry in
                ' the databases list are removed before the template is copied again.
                If System.Windows.Forms.MessageBox.Show("Az importálandó adatbázisban szereplő ügyfélhez létezik már adatbázis az új rendszerben. Az új adatbázisban található adatok törlésre kerülnek, ha importálja az adatokat. ", "Adatbázis importálás", MessageBoxButtons.OKCancel, MessageBoxIcon.Information) = DialogResult.OK Then
                    IO.File.Delete(My.Application.Info.DirectoryPath & "\adatbazisok\" & pAzonosito & ".sdf")
                    GlobalContext.DeleteObject(DbManager.GetDataBasesByAzonosito(pAzonosito))
                    GlobalContext.SaveChanges()
                Else
                    Return False
                End If
            End If
            ' Each new customer database starts as a copy of the DbSource.dat template, so its
            ' schema and default beallitasok rows come from that file.
            FileCopy(My.Application.Info.DirectoryPath & "\DbSource.dat", My.Application.Info.DirectoryPath & "\adatbazisok\" & pAzonosito & ".sdf")
            ' The entity context must point at the new file before DbContext is queried on the
            ' next line and before the Import* methods save through it.
            BuildEntityConnection(pAzonosito & ".sdf")
            ' Read right after the template copy, before AdatAttoltes deletes and reloads
            ' beallitasok, so this holds the template's DB_VERSION rather than the imported one.
            ' It is written back after the import.
            ActualDbVersion = DbManager.DbContext.beallitasok.FirstOrDefault(Function(b) b.kulcs = "DB_VERSION").ertek
            ' Registers the file in the databases table behind Settings_DataBaseUri with
            ' is_default '0'. The company name is the nev of the first matching irasvedett_adatok
            ' row, which must exist because the azonosito was read from that table. Every value
            ' has its quotes doubled.
            ExecuteStringQuery(String.Format("INSERT INTO databases (azonosito,ceg_nev,file_name,is_default) VALUES('{0}','{1}','{2}','0')", pAzonosito.Replace("'", "''"), AppManager.SelectFromMdbFile("SELECT nev FROM irasvedett_adatok WHERE azonosito = '" & pAzonosito.Replace("'", "''") & "'").Rows(0).Item(0).ToString.Replace("'", "''"), (pAzonosito & ".sdf").Replace("'", "''")), GetConncetion(Settings_DataBaseUri))
            Return True
        Catch ex As Exception
            Throw ex
        End Try

    End Function
    ''' <summary>
    ''' Empties the listed tables of the new .sdf and refills them row by row from the same-named
    ''' Access tables. With IsResszleges True, only the four tables shared by all customers are
    ''' handled.
    ''' </summary>
    Public Sub AdatAttoltes(ByVal Azonosito As String, ByVal IsResszleges As Boolean)
        Dim parancs As SqlCeCommand
        Dim kapcsolat As SqlCeConnection
        Dim lekerdez As String
        Dim feltolt As String
        Dim cmdText As String

        Dim tabla_nevek As New List(Of String)
        ' The delete order puts each table before the tables named by its id_ columns: kuldemenyek
        ' refers to feladojegyzekek and ragszamok, while feladojegyzekek refers to feladok,
        ' megallapodasok and szamlaszamok.
        If Not IsResszleges Then
            tabla_nevek.Add("kuldemenyek")
            tabla_nevek.Add("feladojegyzekek")
            tabla_nevek.Add("feladok")
            tabla_nevek.Add("megallapodasok")
            tabla_nevek.Add("ragszamok")
            tabla_nevek.Add("szamlaszamok")
            tabla_nevek.Add("irasvedett_adatok")
        End If
        tabla_nevek.Add("beallitasok")
        tabla_nevek.Add("bizonylatok")
        tabla_nevek.Add("kodkatalogus")
        tabla_nevek.Add("partnerek")

        ' The connection opens the .sdf by path with raised size limits, separately from the
        ' entity connection built in adatbazis_letrehozasa.
        kapcsolat = New SqlCeConnection("Data Source=" & My.Application.Info.DirectoryPath & "\adatbazisok\" & Azonosito & ".sdf;Max Database Size = 4091; Max Buffer Size = 2048")
        parancs = New SqlCeCommand
        parancs.Connection = kapcsolat
        ' The delete list and the insert list have the same number of entries, so this maximum
        ' gives one outer step for each table inserted.
        ProgressBar1.Maximum = tabla_nevek.Count
        ProgressBar1.Value = 0
        ProgressBar1.Minimum = 0

        kapcsolat.Open()
        Try
            For Each s In tabla_nevek
                parancs.CommandText = "DELETE " & s
                parancs.ExecuteNonQuery()
            Next
            tabla_nevek.Clear()
            ' The insert order is the reverse idea: each table comes after the tables its id_
            ' columns refer to, so irasvedett_adatok comes first and kuldemenyek last.
            If Not IsResszleges Then
                tabla_nevek.Add("irasvedett_adatok")
                tabla_nevek.Add("szamlaszamok")
                tabla_nevek.Add("megallapodasok")
                tabla_nevek.Add("feladok")
                tabla_nevek.Add("feladojegyzekek")
                tabla_nevek.Add("ragszamok")
                tabla_nevek.Add("kuldemenyek")
            End If
            tabla_nevek.Add("beallitasok")
            tabla_nevek.Add("bizonylatok")
            tabla_nevek.Add("kodkatalogus")
            tabla_nevek.Add("partnerek")
            Dim oRow As DataRow
            Dim oCol As DataColumn
            For Each s In tabla_nevek
                ' The form is repainted by hand because the import blocks the UI thread, and the
                ' label and bars would otherwise stay stale.
                Refresh()
                Label1.Text = s
                Dim dt As DataTable = AppManager.SelectFromMdbFile("SELECT * FROM " & s)
                ProgressBar2.Value = 0
                ProgressBar2.Maximum = dt.Rows.Count

                For Each oRow In dt.Rows
                    ' Column and value lists start with a leading comma that is removed after the
                    ' loop.
                    lekerdez = "INSERT INTO " & s & " ("
                    feltolt = "VALUES("
                    cmdText = String.Empty

                    For Each oCol In oRow.Table.Columns
                        lekerdez += "," & oCol.Caption
                        ' Dates are written in a fixed invariant format so the SQL text does not
                        ' depend on the machine's culture. Null dates fall through to the Else
                        ' branch and become null.
                        If oCol.DataType Is GetType(DateTime) And Not oRow.IsNull(oCol) Then
                            feltolt += "," & IIf(oRow.IsNull(oCol), "null", "'" & CDate(oRow(oCol)).ToString("MM/dd/yyy HH:mm:ss", Globalization.CultureInfo.InvariantCulture) & "'")
                        Else
                            feltolt += "," & IIf(oRow.IsNull(oCol), "null", "'" & oRow(oCol).ToString.Replace("'", "''") & "'")
                        End If

                    Next
                    ' The extra comma after the parenthesis is removed from both lists. For
                    ' columns id and nev with the values 5 and O'Brien, the command becomes INSERT
                    ' INTO feladok (id,nev) VALUES('5','O''Brien').
                    lekerdez = lekerdez.Replace("(,", "(") & ") "
                    feltolt = feltolt.Remove(feltolt.IndexOf("(,") + 1, 1) & ") "
                    cmdText = cmdText & lekerdez & feltolt
                    parancs.CommandText = cmdText
                    ' A failed row is only reported in a message box and the loop continues, so a
                    ' rejected insert leaves that table incomplete without stopping the import.
                    Try
                        parancs.ExecuteNonQuery()
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try

                    ProgressBar2.Value += 1
                Next
                ProgressBar1.Value += 1
            Next
        Catch ex As Exception
            Throw ex
        Finally
            ' The connection is closed whether the copy finishes or a delete fails.
            kapcsolat.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds, for every irasvedett_adatok row of the chosen customer, the full object tree
    ''' beneath it and saves each tree through DbManager_IrasVedettAdatok.
    ''' </summary>
    Public Function ReszlegesAdatAttoltes(ByVal pAzonosito As String)
        Dim IrasVedetAdatok As DataTable = AppManager.SelectFromMdbFile("SELECT * FROM irasvedett_adatok WHERE azonosito = '" & pAzonosito.Replace("'", "''") & "'")
        Dim IrasVedettAdat As irasvedett_adatok
        For Each IrasVedettAdatRow As DataRow In IrasVedetAdatok.Rows
            IrasVedettAdat = New irasvedett_adatok
            IrasVedettAdat.azonosito = IrasVedettAdatRow("azonosito")
            IrasVedettAdat.nev = IrasVedettAdatRow("nev")
            IrasVedettAdat.telepules = IrasVedettAdatRow("telepules")
            IrasVedettAdat.cim = IrasVedettAdatRow("cim")
            IrasVedettAdat.irsz = IrasVedettAdatRow("irsz")
            IrasVedettAdat.ervenyesseg_kezdete = IrasVedettAdatRow("ervenyesseg_kezdete")
            IrasVedettAdat.kulfadoalany = IrasVedettAdatRow("kulfadoalany")
            ' Ragszamok and megallapodasok (which also load feladok) must be loaded before
            ' szamlaszamok, because the feladojegyzekek and kuldemenyek loaded under szamlaszamok
            ' look their parents up in the id dictionaries.
            ImportRagszamokByIrasVedettAdat(IrasVedettAdat, IrasVedettAdatRow("id"))
            ImportMegallapodasokByIrasVedettAdat(IrasVedettAdat, IrasVedettAdatRow("id"))
            ImportSzamlaszamokByIrasvedettadat(IrasVedettAdat, IrasVedettAdatRow("id"))
            ' Each irasvedett_adatok record is saved with all its children before the next one is
            ' built.
            DbManager_IrasVedettAdatok.SaveIrasvedettAdat(IrasVedettAdat)
        Next

    End Function
    Public Sub ImportRagszamokByIrasVedettAdat(ByRef IrasVedetAdat As irasvedett_adatok, ByVal pIrasVedettAdatId As String)
        For Each ragszamRow As DataRow In AppManager.SelectFromMdbFile(String.Format("SELECT  id, kezdo, zaro, utolso, tipus, felado_azonosito, id_irasvedett_adat, erv_veg FROM(ragszamok) WHERE (id_irasvedett_adat = {0})", pIrasVedettAdatId)).Rows
            Dim Ujragszam = New ragszamok
            Ujragszam.id = ragszamRow("id")
            Ujragszam.kezdo = ragszamRow("kezdo")
            Ujragszam.zaro = ragszamRow("zaro")
            ' A null utolso becomes Nothing instead of DBNull, which could not be assigned to the
            ' property.
            Ujragszam.utolso = If(ragszamRow.IsNull("utolso"), Nothing, ragszamRow("utolso"))
            Ujragszam.tipus = ragszamRow("tipus")
            Ujragszam.felado_azonosito = ragszamRow("felado_azonosito")
            Ujragszam.erv_veg = ragszamRow("erv_veg")
            ' Dictionary.Add throws if the same ragszam id is met again. Because the dictionary is
            ' never cleared, this also applies across several irasvedett_adatok rows.
            lstIdsRagszamok.Add(Convert.ToInt32(ragszamRow("id")), Ujragszam)
            IrasVedetAdat.ragszamok.Add(Ujragszam)
        Next
    End Sub
    Public Sub ImportMegallapodasokByIrasVedettAdat(ByRef IrasVedetAdat As irasvedett_adatok, ByVal pIrasVedettAdatId As String)
        For Each megallMegallapodasokow As DataRow In AppManager.SelectFromMdbFile(String.Format("SELECT id, azonosito, felvevohely_nev, felvevohely_irsz, dijtablazat, id_irasvedett_adat, orzesi_ido, idogarancia, dijtablazat_netto, dsz_mod FROM  megallapodasok WHERE  (id_irasvedett_adat = {0})", pIrasVedettAdatId)).Rows
            Dim UjMegallapodas As New megallapodasok
            UjMegallapodas.id = megallMegallapodasokow("id")
            UjMegallapodas.azonosito = megallMegallapodasokow("azonosito")
            UjMegallapodas.felvevohely_nev = megallMegallapodasokow("felvevohely_nev")
            UjMegallapodas.felvevohely_irsz = megallMegallapodasokow("felvevohely_irsz")
            UjMegallapodas.dijtablazat = megallMegallapodasokow("dijtablazat")
            UjMegallapodas.orzesi_ido = megallMegallapodasokow("orzesi_ido")
            UjMegallapodas.idogarancia = megallMegallapodasokow("idogarancia")
            UjMegallapodas.dijtablazat_netto_1 = megallMegallapodasokow("dijtablazat_netto")
            UjMegallapodas.dsz_mod = megallMegallapodasokow("dsz_mod")
            ' The feladok of this agreement are attached and registered in lstIdsFeladok before
            ' any feladojegyzek can look them up.
            ImportFeladokByMegallapodas(UjMegallapodas, megallMegallapodasokow("id"))
            lstIdsMegallapodas.Add(megallMegallapodasokow("id"), UjMegallapodas)
            IrasVedetAdat.megallapodasok.Add(UjMegallapodas)
        Next
    End Sub
    Public Sub ImportFeladokByMegallapodas(ByRef megallapodas As megallapodasok, ByVal pMegalapodasId As String)
        For Each feladoRow As DataRow In AppManager.SelectFromMdbFile(String.Format("SELECT id, id_megallapodas, nev, telepules, cim, irsz FROM feladok  WHERE (id_megallapodas = {0})", pMegalapodasId)).Rows
            Dim feladoObj As New feladok
            feladoObj.id = feladoRow("id")
            feladoObj.nev = feladoRow("nev")
            feladoObj.telepules = feladoRow("telepules")
            feladoObj.cim = feladoRow("cim")
            feladoObj.irsz = feladoRow("irsz")
            megallapodas.feladok.Add(feladoObj)
            lstIdsFeladok.Add(Convert.ToInt32(feladoRow("id")), feladoObj)
        Next
    End Sub
    Public Sub ImportSzamlaszamokByIrasvedettadat(ByRef irasvedett_adat As irasvedett_adatok, ByVal pIrasvedett_adat_Id As String)
        For Each SzamlaszamRow As DataRow In AppManager.SelectFromMdbFile(String.Format("SELECT id, id_irasvedett_adat, azonosito, szamlaszam FROM  szamlaszamok WHERE     (id_irasvedett_adat = {0})", pIrasvedett_adat_Id)).Rows
            Dim Szamlaszam = New szamlaszamok
            Szamlaszam.id = SzamlaszamRow("id")
            Szamlaszam.azonosito = SzamlaszamRow("azonosito")
            Szamlaszam.szamlaszam = SzamlaszamRow("szamlaszam")
            ImportFeladojegyzekBySzamlaszamok(Szamlaszam, SzamlaszamRow("id"))
            irasvedett_adat.szamlaszamok.Add(Szamlaszam)
        Next
    End Sub
    Public Sub ImportFeladojegyzekBySzamlaszamok(ByRef szamlaszam As szamlaszamok, ByVal pSzamlaszam_Id As String)
        For Each feladoJegyzekRow As DataRow In AppManager.SelectFromMdbFile(String.Format("SELECT     id, id_megallapodas, datum_nyitas, allapot, datum_zaras, id_felado, id_szamlaszam, filename, e_jegyzek_allapot, jegyzeknev, datum_feladas FROM         feladojegyzekek WHERE     (id_szamlaszam = {0})", pSzamlaszam_Id)).Rows
            Dim feladojegyzek = New feladojegyzekek
            feladojegyzek.id = feladoJegyzekRow("id")
            ' The value goes through the fixed invariant text format and is parsed back, so the
            ' stored time keeps whole seconds and loses any fraction.
            feladojegyzek.datum_nyitas = Date.Parse(CDate(feladoJegyzekRow("datum_nyitas")).ToString("MM/dd/yyy HH:mm:ss", Globalization.CultureInfo.InvariantCulture), Globalization.CultureInfo.InvariantCulture)
            feladojegyzek.allapot = feladoJegyzekRow("allapot")
            feladojegyzek.datum_zaras = If(Not feladoJegyzekRow.IsNull("datum_zaras"), feladoJegyzekRow("datum_zaras"), Nothing)
            ' The lookup needs the felado to be loaded already through
            ' ImportMegallapodasokByIrasVedettAdat; an id that is not in the dictionary throws
            ' KeyNotFoundException.
            feladojegyzek.feladok = lstIdsFeladok(Convert.ToInt32(feladoJegyzekRow("id_felado")))
            feladojegyzek.filename = feladoJegyzekRow("filename")
            feladojegyzek.e_jegyzek_allapot = feladoJegyzekRow("e_jegyzek_allapot")
            feladojegyzek.jegyzeknev = feladoJegyzekRow("jegyzeknev")
            ' The same rule applies to the agreement: id_megallapodas must match a megallapodasok
            ' row loaded earlier in this run.
            feladojegyzek.megallapodasok = lstIdsMegallapodas(feladoJegyzekRow("id_megallapodas"))
            feladojegyzek.datum_feladas = If(Not feladoJegyzekRow.IsNull("datum_feladas"), feladoJegyzekRow("datum_feladas"), Nothing)
            ImportKuldemenyekByFeladjegyzekekk(feladojegyzek, feladoJegyzekRow("id"))
            szamlaszam.feladojegyzekek.Add(feladojegyzek)
        Next

    End Sub
    Public Sub ImportKuldemenyekByFeladjegyzekekk(ByRef feladojegyzek As feladojegyzekek, ByVal pFeladoJegyzek_Id As String)
        For Each kuldemenyRow As DataRow In AppManager.SelectFromMdbFile(String.Format("SELECT id, id_feladojegyzek, cimzett_nev, cimzett_telepules, cimzett_cim, cimzett_irsz, suly, sulydij, dij_osszesen, szolgaltatasok, eny_osszeg, uv_osszeg, ugyfeladat1, ugyfeladat2, megjegyzes, id_ragszam, ragszam, cimirat_nyomtatva, cimzett_email, cimzett_telefon, partnerkod, tipus, id_vezer FROM kuldemenyek WHERE (id_feladojegyzek = {0})", pFeladoJegyzek_Id)).Rows
            Dim kuldemeny As New kuldemenyek
            kuldemeny.id = kuldemenyRow("id")
            kuldemeny.cimzett_nev = kuldemenyRow("cimzett_nev")
            kuldemeny.cimzett_cim = kuldemenyRow("cimzett_cim")
            kuldemeny.cimzett_irsz = kuldemenyRow("cimzett_irsz")
            kuldemeny.suly = kuldemenyRow("suly")
            kuldemeny.sulydij = kuldemenyRow("sulydij")
            kuldemeny.dij_osszesen = kuldemenyRow("dij_osszesen")
            kuldemeny.szolgaltatasok = kuldemenyRow("szolgaltatasok")
            kuldemeny.eny_osszeg = kuldemenyRow("eny_osszeg")
            kuldemeny.uv_osszeg = kuldemenyRow("uv_osszeg")
            kuldemeny.ugyfeladat1 = If(Not kuldemenyRow.IsNull("ugyfeladat1"), kuldemenyRow("ugyfeladat1"), Nothing)
            kuldemeny.ugyfeladat2 = If(Not kuldemenyRow.IsNull("ugyfeladat2"), kuldemenyRow("ugyfeladat2"), Nothing)
            kuldemeny.megjegyzes = If(Not kuldemenyRow.IsNull("megjegyzes"), kuldemenyRow("megjegyzes"), Nothing)
            ' The ragszam object is taken from lstIdsRagszamok, which
            ' ImportRagszamokByIrasVedettAdat filled earlier; an unknown id_ragszam throws.
            kuldemeny.ragszamok = lstIdsRagszamok(Convert.ToInt32(kuldemenyRow("id_ragszam")))
            kuldemeny.ragszam = kuldemenyRow("ragszam")
            kuldemeny.cimirat_nyomtatva = kuldemenyRow("cimirat_nyomtatva")
            kuldemeny.cimzett_email = If(Not kuldemenyRow.IsNull("cimzett_email"), kuldemenyRow("cimzett_email"), Nothing)
            kuldemeny.cimzett_telefon = If(Not kuldemenyRow.IsNull("cimzett_telefon"), kuldemenyRow("cimzett_telefon"), Nothing)
            kuldemeny.partnerkod = If(Not kuldemenyRow.IsNull("partnerkod"), kuldemenyRow("partnerkod"), Nothing)
            kuldemeny.tipus = kuldemenyRow("tipus")
            kuldemeny.id_vezer = kuldemenyRow("id_vezer")
            ' The column cimzett_telepules is mapped to the property cimzett_telepules_1, just as
            ' dijtablazat_netto is mapped to dijtablazat_netto_1 for megallapodasok.
            kuldemeny.cimzett_telepules_1 = kuldemenyRow("cimzett_telepules")
            feladojegyzek.kuldemenyek.Add(kuldemeny)
        Next
    End Sub

End Class

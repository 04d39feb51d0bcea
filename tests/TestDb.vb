Imports midabex
Imports appCore

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>A fresh company database, copied from the template the way frmLogin makes one, and opened with BuildEntityConnection.</summary>
Module TestDb
    ''' <summary>
    ''' A fee table shared by both agreements and by InitCalculator. The ENY service has dij -1 with
    ''' alap, delta, minimum and maximum elements. Its minimum, 1%, is what the fee table test
    ''' expects to see shown as a percent.
    ''' </summary>
    Public ReadOnly Tarifa As XElement =
        <dijtablazat>
            <alapdij><savok>
                <sav><hatar>50</hatar><dij>300</dij><tobbkuld>0</tobbkuld><AFA>27</AFA></sav>
                <sav><hatar>500</hatar><dij>500</dij><tobbkuld>0</tobbkuld><AFA>27</AFA></sav>
                <sav><hatar>2000</hatar><dij>900</dij><tobbkuld>0</tobbkuld><AFA>27</AFA></sav>
                <sav><hatar>500</hatar><dij>450</dij><tobbkuld>1</tobbkuld><AFA>27</AFA></sav>
            </savok></alapdij>
            <kiserocsomag_alap><dij>200</dij><AFA>27</AFA></kiserocsomag_alap>
            <tobbletszolgaltatasok>
                <szolg><nev>ALA</nev><dij>100</dij><AFA>27</AFA></szolg>
                <szolg><nev>ENY</nev><dij>-1</dij><alap><ertek>10000</ertek><dij>200</dij></alap><delta><ertek>5000</ertek><dij>50</dij></delta>
                    <minimum><dij>1%</dij></minimum><maximum><dij>1000</dij></maximum><AFA>27</AFA></szolg>
            </tobbletszolgaltatasok>
            <kisero_tobblet><szolg><nev>ALA</nev><dij>10%</dij><AFA>27</AFA></szolg></kisero_tobblet>
            <utanvetel><savok><sav><hatar>20000</hatar><dij>400</dij></sav><sav><hatar>100000</hatar><dij>800</dij></sav></savok></utanvetel>
        </dijtablazat>

    ''' <summary>Protected data as the post sends it: a customer, an account, two agreements (modes C and D) and two ranges.</summary>
    Function VedettAdat() As XElement
        ' Ranges expire one year after today, in yyyyMMdd form, so they stay valid whenever the
        ' tests run.
        Dim ervVeg = Today.AddYears(1).ToString("yyyyMMdd")
        Return <irasvedett_adatok>
                      <ervenyesseg_kezdete><%= Today.ToString("yyyyMMdd") %></ervenyesseg_kezdete>
                      <ugyfel_adatok><azonosito>12345678</azonosito><nev>Teszt Kft.</nev><iranyitoszam>6720</iranyitoszam><telepules>Szeged</telepules><cim>Fő tér 1.</cim><kulfadoalany>1</kulfadoalany></ugyfel_adatok>
                      <bankszamla_szamok><szamla><azonosito>SZ1</azonosito><szam>11111111-22222222</szam></szamla></bankszamla_szamok>
                      <megallapodasok>
                          <megallapodas><azonosito>M1</azonosito><felvevohelynev>Szeged 1</felvevohelynev><felvevohelyirsz>6720</felvevohelyirsz><orzesiido>5</orzesiido><idogarancia>0</idogarancia>
                              <dijtipus>C</dijtipus><%= Tarifa %><feladok><felado><nev>Raktár</nev><iranyitoszam>6724</iranyitoszam><telepules>Szeged</telepules><cim>Kikötő u. 2.</cim></felado></feladok></megallapodas>
                          <megallapodas><azonosito>M2</azonosito><felvevohelynev>Debrecen 1</felvevohelynev><felvevohelyirsz>4024</felvevohelyirsz><orzesiido>10</orzesiido><idogarancia>1</idogarancia><%= Tarifa %></megallapodas>
                      </megallapodasok>
                      <ragszamok>
                          <ragszam_tartomany><kezdo>AB0000001</kezdo><zaro>AB0000100</zaro><tipus>CE</tipus><erv_veg><%= ervVeg %></erv_veg></ragszam_tartomany>
                          <ragszam_tartomany><kezdo>AB0000101</kezdo><zaro>AB0000150</zaro><tipus>CU</tipus><erv_veg><%= ervVeg %></erv_veg></ragszam_tartomany>
                      </ragszamok>
                  </irasvedett_adatok>
    End Function

    ''' <summary>A company database loaded with VedettAdat behind the gate, and an open list on an agreement (M2: mode D, M1: mode C).</summary>
    Function NewOpenList(Optional ByVal megallapodas As String = "M2") As feladojegyzekek
        ' Each call starts from a new database file, so no items or lists carry over from an
        ' earlier test.
        NewCompanyDb()
        AppManager.LoadSecureDataXml("<?xml version=""1.0""?>" & VedettAdat().ToString(), False)
        Dim ctx = DbManager.DbContext
        ' First throws unless the code names an agreement in VedettAdat, which holds only M1 and
        ' M2.
        Dim m = ctx.megallapodasok.First(Function(x) x.azonosito = megallapodas)
        ' The list takes the agreement's first sender and the first bank account.
        Return DbManager_FeladoJegyzek.SaveFeladoJegyzek(New feladojegyzekek With {.jegyzeknev = "Teszt", .allapot = "N", .e_jegyzek_allapot = "N",
            .datum_nyitas = Now, .datum_feladas = Today, .megallapodasok = m, .feladok = ctx.feladok.First(Function(f) f.megallapodasok.id = m.id),
            .szamlaszamok = ctx.szamlaszamok.First()})
    End Function
    ''' <summary>The program's default form instances.</summary>
    ReadOnly Property Forms As midabex.My.MyProject.MyForms
        Get
            Return midabex.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>An item with cash on delivery and a return receipt, saved and then linked to the list as frmNewKuldemeny does.</summary>
    Function NewItem(ByVal fj As feladojegyzekek, Optional ByVal uv As Integer = 1500, Optional ByVal email As String = Nothing) As kuldemenyek
        ' After RagszamGetNext returns, id is read to find the range row that the number came
        ' from.
        Dim id As Integer
        ' A positive amount draws from the CU range, otherwise from CE. The default 1500 gives a
        ' CU number, and 0 gives a CE one. The item is saved first without its list.
        Dim k = DbManager_Kuldmenyek.SaveKuldmeny(New kuldemenyek With {.cimzett_nev = "Kiss Éva", .cimzett_email = email, .cimzett_irsz = "6720", .cimzett_telepules_1 = "Szeged", .cimzett_cim = "Fő u. 1.",
            .suly = 400, .sulydij = 500, .dij_osszesen = 900, .uv_osszeg = uv, .eny_osszeg = 0, .id_vezer = 0, .ragszam = AppManager.RagszamGetNext(If(uv > 0, "CU", "CE"), id), .cimirat_nyomtatva = "N", .tipus = "D",
            .szolgaltatasok = String.Format("<szolgaltatasok><suly>400</suly><K_AA>0</K_AA><K_SKZ>0</K_SKZ><K_TEV>1</K_TEV><K_TOR>0</K_TOR><K_DU>0</K_DU><K_MSZ>0</K_MSZ><K_TER>0</K_TER><K_BER>0</K_BER><K_UK>0</K_UK>" &
                "<K_ENY_OSSZEG>0</K_ENY_OSSZEG><K_ENY_DIJ>0</K_ENY_DIJ><K_UV_OSSZEG>{0}</K_UV_OSSZEG><K_UV_DIJ>400</K_UV_DIJ><K_EFC_DIJ>0</K_EFC_DIJ><K_EFC_TIPUS></K_EFC_TIPUS><K_EFC_ADAT></K_EFC_ADAT>" &
                "<tobbkuld>0</tobbkuld><alapdij>500</alapdij><dij>900</dij><K_TERTOR_DIJ>0</K_TERTOR_DIJ></szolgaltatasok>", uv)})
        ' The list and range links are set on the returned entity, and the second save stores
        ' them.
        k.feladojegyzekek = fj
        k.ragszamok = DbManager.DbContext.ragszamok.First(Function(r) r.id = id)
        Return DbManager_Kuldmenyek.SaveKuldmeny(k)
    End Function

    ''' <summary>
    ''' Counts the databases made in this process, so each copy gets its own file name.
    ''' </summary>
    Private _n As Integer

    Function NewCompanyDb() As String
        _n += 1
        ' The third database in process 4242 is named teszt_4242_3.sdf.
        Dim name = String.Format("teszt_{0}_{1}.sdf", Process.GetCurrentProcess().Id, _n)
        Dim dir = My.Application.Info.DirectoryPath
        ' Overwrites any file left under that name, and the connection below is then built on this
        ' fresh copy.
        File.Copy(Path.Combine(dir, "DbSource.dat"), Path.Combine(dir, "adatbazisok", name), True)
        DbManager.BuildEntityConnection(name)
        ' The label offsets that AppManager.UpdateSystem seeds at start-up.
        For Each kulcs In {"cimirat_x", "cimirat_y", "cimirat_eltol"}
            ' Sets each of the three label offsets to "0".
            AppManager.SetConfigData(kulcs, "0", False)
        Next
        Return name
    End Function
End Module

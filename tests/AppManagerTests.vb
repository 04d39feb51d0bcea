Imports System.Xml
Imports midabex
Imports appCore

Public Class AppManagerTests

    ''' <summary>
    ''' Round-trips the XElement through its text so the code under test gets the XmlDocument type
    ''' it reads, with the same elements and values.
    ''' </summary>
    Private Shared Function Doc(ByVal x As XElement) As XmlDocument
        Dim d As New XmlDocument
        d.LoadXml(x.ToString())
        Return d
    End Function

    ''' <summary>
    ''' Builds one item with weight, value declaration and cash-on-delivery amounts; K_AA and K_BER
    ''' start as 1 and the fee fields start empty, so the assertions read only what ReCalcDij writes
    ''' back.
    ''' </summary>
    Private Shared Function Tetel(ByVal suly As Integer, ByVal eny As Integer, ByVal uv As Integer, Optional ByVal osszsuly As String = "") As XmlDocument
        Return Doc(<szolgaltatasok><suly><%= suly %></suly><K_AA>1</K_AA><K_SKZ>0</K_SKZ><K_UK>0</K_UK><K_BER>1</K_BER>
                       <K_ENY_OSSZEG><%= eny %></K_ENY_OSSZEG><K_ENY_DIJ/><K_UV_OSSZEG><%= uv %></K_UV_OSSZEG><K_UV_DIJ/>
                       <K_EFC_DIJ/><K_EFC_TIPUS/><K_EFC_ADAT/><tobbkuld>0</tobbkuld><alapdij/><dij/><K_TERTOR_DIJ/><osszsuly><%= osszsuly %></osszsuly></szolgaltatasok>)
    End Function

    <Fact>
    Sub ReCalcDijPricesWeightBandsTieredValueAndCashOnDelivery()
        Dim t = Doc(Tarifa)
        Dim d = Tetel(400, 22000, 15000)
        Dim root = d.DocumentElement
        ' ReCalcDij returns True when it can price the item and fills the fee fields in place;
        ' K_BER, given as 1, comes back equal to the total in dij.
        Assert.True(AppManager.ReCalcDij(d, t, "D"))
        ' 500 base + 100 registered + (200 + 3 started steps of 50) value declaration + 400 cash on delivery
        Assert.Equal({"500", "350", "400", "1350", "1350"}, {root("alapdij").InnerText, root("K_ENY_DIJ").InnerText, root("K_UV_DIJ").InnerText, root("dij").InnerText, root("K_BER").InnerText})

        ' The weight is still 400, but mode V expects a base of 900 instead of 500, so in this
        ' mode the price follows the 1500 given in osszsuly.
        Dim v = Tetel(400, 0, 0, "1500")
        Assert.True(AppManager.ReCalcDij(v, t, "V"))
        Assert.Equal("900", v.DocumentElement("alapdij").InnerText)

        Dim k = Tetel(400, 0, 0)
        Assert.True(AppManager.ReCalcDij(k, t, "K"))
        ' Mode K expects 200 for the base and 220 in total, so 20 is added beyond the base.
        Assert.Equal({"200", "220"}, {k.DocumentElement("alapdij").InnerText, k.DocumentElement("dij").InnerText})

        ' A weight of 3000 and a cash-on-delivery amount of 150000 both return False, so each
        ' falls outside what the tariff covers.
        Assert.False(AppManager.ReCalcDij(Tetel(3000, 0, 0), t, "D"))
        Assert.False(AppManager.ReCalcDij(Tetel(400, 0, 150000), t, "D"))
        Dim maxed = Tetel(400, 500000, 0)
        AppManager.ReCalcDij(maxed, t, "D")
        ' A declared value of 500000 yields a value-declaration fee of 1000, so that fee stops
        ' rising at 1000 however large the value is.
        Assert.Equal("1000", maxed.DocumentElement("K_ENY_DIJ").InnerText)
    End Sub

    <Fact>
    Sub CheckDigitFollowsTheS10Rule()
        ' Worked trace: the digits 4 7 3 1 2 4 8 2 times the weights 8 6 4 2 3 5 9 7 give 200, and
        ' 200 mod 11 is 2, so the digit is 11 - 2 = 9. Shorter numbers are zero-filled on the left
        ' to eight digits: 1234567 gives 160, 160 mod 11 is 6, and 11 - 6 = 5.
        Assert.Equal("9", AppManager.GetCdvFromRagszam(47312482))
        Assert.Equal("5", AppManager.GetCdvFromRagszam(1234567))
        ' 8 gives 8×7 = 56 with remainder 1, so 11 - 1 = 10, which is written as 0; for 0 the
        ' remainder is 0, and 11 is written as 5.
        Assert.Equal("0", AppManager.GetCdvFromRagszam(8))
        Assert.Equal("5", AppManager.GetCdvFromRagszam(0))
        ' With no number, the result is an empty string.
        Assert.Equal("", AppManager.GetCdvFromRagszam(Nothing))
    End Sub

    <Fact>
    Sub TrackingNumbersRunOutAndSkipNumbersInUse()
        NewCompanyDb()
        Dim iv As New irasvedett_adatok With {.azonosito = "1", .ervenyesseg_kezdete = Today.AddDays(-1)}
        DbManager_IrasVedettAdatok.SaveIrasvedettAdat(iv)
        ' Range CE holds 1 to 3 and is valid for a year, while range CU ended yesterday; the item
        ' saved next uses number 2 of CE.
        Dim ce = DbManager_Ragszamok.SaveRagszam(New ragszamok With {.tipus = "CE", .felado_azonosito = "AB", .kezdo = 1, .zaro = 3, .erv_veg = Today.AddYears(1), .irasvedett_adatok = iv})
        DbManager_Ragszamok.SaveRagszam(New ragszamok With {.tipus = "CU", .felado_azonosito = "AB", .kezdo = 1, .zaro = 9, .erv_veg = Today.AddDays(-1), .irasvedett_adatok = iv})
        DbManager_Kuldmenyek.SaveKuldmeny(New kuldemenyek With {.ragszam = 2, .ragszamok = ce})

        ' The expired CU range counts no free numbers, even though all nine are unused.
        Assert.Equal(0, AppManager.RagszamFree("CU"))
        ' Only 3 counts as free, not 1 and 3, so only numbers after the highest one in use are
        ' handed out.
        Assert.Equal(1, AppManager.RagszamFree("CE"))
        Dim id As Integer
        ' The ByRef id receives the id of the range the number was taken from.
        Assert.Equal(3, AppManager.RagszamGetNext("CE", id, True))
        Assert.Equal(ce.id, id)
        Assert.Equal(0, AppManager.RagszamFree("CE"))
        ' Once the range is used up, 0 stands for "no number".
        Assert.Equal(0, AppManager.RagszamGetNext("CE", id, True))
        Assert.True(AppManager.CheckRagszamErvenyesseg("Küldemények"))
    End Sub

    <Fact>
    Sub SettingsReadGlobalFirstThenCompanyAndEmptyWhenMissing()
        NewCompanyDb()
        Dim key = "TESZT_" & Guid.NewGuid().ToString("N")
        ' With False the value is stored for the company; with True it is stored in the shared
        ' settings, as the next reads show.
        AppManager.SetConfigData(key, "cég", False)
        Assert.Equal("cég", AppManager.GetConfigData(key))
        ' Asking only the shared settings misses the company value and returns an empty string.
        Assert.Equal("", AppManager.GetConfigData(key, True))
        AppManager.SetConfigData(key, "gép", True)
        ' Once both levels hold a value, the shared one wins.
        Assert.Equal("gép", AppManager.GetConfigData(key))
        Assert.Equal("", AppManager.GetConfigData(key & "_nincs"))
    End Sub

    <Fact>
    Sub CsvFieldsComeBackThroughReadCsv()
        ' The fields hold a quote, the separator, a line break, a number and Nothing, so each
        ' quoting rule of MakeCSVField is tried once.
        Dim sor = String.Join(";", {"a""b", "x;y", "első" & vbCrLf & "második", 12, Nothing}.Select(Function(v) AppManager.MakeCSVField(v))) & vbCrLf
        ' With False the first argument is CSV text rather than a path. The blank line between the
        ' two rows yields no row, so the count is 2.
        Dim t = AppManager.ReadCSV(sor & vbCrLf & sor, False)
        Assert.Equal(2, t.Rows.Count)
        ' The CRLF inside the quoted field comes back as a bare LF; the number comes back as text
        ' and Nothing as an empty string.
        Assert.Equal(New Object() {"a""b", "x;y", "első" & vbLf & "második", "12", ""}, t.Rows(1).ItemArray)
        Dim file = Path.GetTempFileName()
        Assert.True(AppManager.WriteToFile(sor, file))
        ' With True the argument is a file path, and the separator inside quotes still stays
        ' within the field.
        Assert.Equal("x;y", AppManager.ReadCSV(file, True).Rows(0)(1))
    End Sub

    <Fact>
    Sub SendMailDeliversToTheSmtpServerOfTheSettings()
        Using sink As New SmtpSink
            Dim att = Path.GetTempFileName()
            File.WriteAllText(att, "<adat/>")
            ' An empty return means the mail was sent. Both the To and the Cc addresses reach the
            ' sink in that order, and the attachment is a file keyed by its path.
            Assert.Equal("", AppManager.SendMail("felado@example.hu", "cimzett@example.hu", "masolat@example.hu", Nothing, "Feladójegyzék", "Csatolva", False, New Dictionary(Of String, String) From {{att, ""}}, ""))
            Assert.Equal({"cimzett@example.hu", "masolat@example.hu"}, sink.Recipients.ToArray())
            Assert.Contains("PGFkYXQvPg==", sink.Messages.Single())
            ' An address that cannot be parsed yields a non-empty error text and no exception.
            Assert.NotEqual("", AppManager.SendMail("felado@example.hu", "nem cím", "", Nothing, "x", "x", False, Nothing, ""))
        End Using
    End Sub

    <Fact>
    Sub ProtectedDataIsRefusedWhenPlainAndLoadedBehindTheGate()
        Dim plain = Path.GetTempFileName()
        File.WriteAllText(plain, "<?xml version=""1.0""?><irasvedett_adatok/>")
        ' A plain, unencrypted file cannot be decrypted, and the result is an empty string.
        Assert.Equal("", AppManager.DecryptFileToStr(plain, "<FILE_KEY_PRIMARY>"))

        NewCompanyDb()
        Dim empty As Boolean
        ' The ByRef flag reports whether the data lacked agreements and tracking-number ranges;
        ' here it stays False.
        Assert.True(AppManager.LoadSecureDataXml("<?xml version=""1.0""?>" & VedettAdat().ToString(), empty))
        Assert.False(empty)
        Dim ctx = DbManager.DbContext
        Assert.Equal("I", ctx.irasvedett_adatok.Single().kulfadoalany)
        Assert.Equal("11111111-22222222", ctx.szamlaszamok.Single().szamlaszam)
        Assert.Equal({"C", "D"}, ctx.megallapodasok.OrderBy(Function(m) m.id).Select(Function(m) m.dsz_mod).ToArray())
        Assert.Contains("<dij>394</dij>", ctx.megallapodasok.First().dijtablazat_netto_1)
        Assert.Equal({"Raktár", "Teszt Kft."}, ctx.feladok.OrderBy(Function(f) f.id).Select(Function(f) f.nev).ToArray())
        ' After loading, the CE and CU ranges count 100 and 50 free numbers, so the loaded ranges
        ' are usable at once.
        Assert.Equal(100, AppManager.RagszamFree("CE"))
        Assert.Equal(50, AppManager.RagszamFree("CU"))

        Using boxes As New Ui
            ' Data with only customer details is refused: the flag turns True and exactly one
            ' message box names the missing parts.
            Assert.False(AppManager.LoadSecureDataXml("<?xml version=""1.0""?><irasvedett_adatok><ugyfel_adatok/></irasvedett_adatok>", empty))
            Assert.True(empty)
            Assert.Equal("A betölteni kívánt írásvédett fájl nem tartalmaz megállapodást vagy ragszámtartományt!", boxes.Texts.Single())
        End Using
    End Sub
End Class

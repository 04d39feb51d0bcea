-- Company database template (DbSource.dat): one copy per company, adatbazisok\<azonosito>.sdf.
-- Made by the build with sqlite3; text compares case-insensitively (NOCASE, widened to all letters by the provider).
CREATE TABLE beallitasok (kulcs nvarchar NOT NULL PRIMARY KEY COLLATE NOCASE, ertek ntext COLLATE NOCASE);
CREATE TABLE irasvedett_adatok (id int NOT NULL PRIMARY KEY, azonosito nvarchar COLLATE NOCASE, nev nvarchar COLLATE NOCASE,
  telepules nvarchar COLLATE NOCASE, cim nvarchar COLLATE NOCASE, irsz nvarchar COLLATE NOCASE, ervenyesseg_kezdete datetime,
  kulfadoalany nvarchar COLLATE NOCASE);
CREATE TABLE szamlaszamok (id int NOT NULL PRIMARY KEY, id_irasvedett_adat int REFERENCES irasvedett_adatok(id),
  azonosito nvarchar COLLATE NOCASE, szamlaszam nvarchar COLLATE NOCASE);
CREATE TABLE megallapodasok (id int NOT NULL PRIMARY KEY, azonosito nvarchar COLLATE NOCASE, felvevohely_nev nvarchar COLLATE NOCASE,
  felvevohely_irsz nvarchar COLLATE NOCASE, dijtablazat ntext COLLATE NOCASE, id_irasvedett_adat int REFERENCES irasvedett_adatok(id),
  orzesi_ido int, idogarancia int, dijtablazat_netto ntext COLLATE NOCASE, dsz_mod nvarchar COLLATE NOCASE);
CREATE TABLE feladok (id int NOT NULL PRIMARY KEY, id_megallapodas int REFERENCES megallapodasok(id), nev nvarchar COLLATE NOCASE,
  telepules nvarchar COLLATE NOCASE, cim nvarchar COLLATE NOCASE, irsz nvarchar COLLATE NOCASE);
CREATE TABLE feladojegyzekek (id int NOT NULL PRIMARY KEY, id_megallapodas int REFERENCES megallapodasok(id), datum_nyitas datetime,
  allapot nvarchar COLLATE NOCASE, datum_zaras datetime, id_felado int REFERENCES feladok(id), id_szamlaszam int REFERENCES szamlaszamok(id),
  filename nvarchar COLLATE NOCASE, e_jegyzek_allapot nvarchar COLLATE NOCASE, jegyzeknev nvarchar COLLATE NOCASE, datum_feladas datetime);
CREATE TABLE ragszamok (id int NOT NULL PRIMARY KEY, kezdo int, zaro int, utolso int, tipus nvarchar COLLATE NOCASE,
  felado_azonosito nvarchar COLLATE NOCASE, id_irasvedett_adat int REFERENCES irasvedett_adatok(id), erv_veg datetime);
CREATE TABLE kuldemenyek (id int NOT NULL PRIMARY KEY, id_feladojegyzek int REFERENCES feladojegyzekek(id), cimzett_nev nvarchar COLLATE NOCASE,
  cimzett_telepules nvarchar COLLATE NOCASE, cimzett_cim nvarchar COLLATE NOCASE, cimzett_irsz nvarchar COLLATE NOCASE, suly float,
  sulydij float, dij_osszesen float, szolgaltatasok ntext COLLATE NOCASE, eny_osszeg int, uv_osszeg int, ugyfeladat1 nvarchar COLLATE NOCASE,
  ugyfeladat2 nvarchar COLLATE NOCASE, megjegyzes nvarchar COLLATE NOCASE, id_ragszam int REFERENCES ragszamok(id), ragszam int,
  cimirat_nyomtatva nvarchar COLLATE NOCASE, cimzett_email nvarchar COLLATE NOCASE, cimzett_telefon nvarchar COLLATE NOCASE,
  partnerkod nvarchar COLLATE NOCASE, tipus nvarchar COLLATE NOCASE, id_vezer int, tertiveveny_nyomtatva nvarchar NOT NULL DEFAULT ' ' COLLATE NOCASE);
CREATE TABLE bizonylatok (id int NOT NULL PRIMARY KEY, id_feladojegyzek int REFERENCES feladojegyzekek(id),
  id_szamlaszam int REFERENCES szamlaszamok(id), kk int, tetelek_szama int, fizetendo_dij real);
CREATE TABLE kodkatalogus (id int NOT NULL PRIMARY KEY, id_kategoria int, nev nvarchar COLLATE NOCASE);
CREATE TABLE partnerek (id int NOT NULL PRIMARY KEY, nev nvarchar COLLATE NOCASE, telepules nvarchar COLLATE NOCASE, cim nvarchar COLLATE NOCASE,
  irsz nvarchar COLLATE NOCASE, email nvarchar COLLATE NOCASE, telefon nvarchar COLLATE NOCASE, ugyfeladat1 nvarchar COLLATE NOCASE,
  ugyfeladat2 nvarchar COLLATE NOCASE, partnerkod nvarchar COLLATE NOCASE);
INSERT INTO beallitasok (kulcs, ertek) VALUES ('DB_VERSION', '1.0.0.0');

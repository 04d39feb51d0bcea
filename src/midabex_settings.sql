-- Settings database (adatbazisok\midabex_settings.sdf): companies, postcodes and the machine's settings.
-- Made by the build with sqlite3. irszam holds a small sample; the post's postcode file replaces it
-- (szolg: bit 1 afternoon delivery, bit 2 Saturday delivery).
CREATE TABLE databases (id INTEGER PRIMARY KEY AUTOINCREMENT, azonosito nvarchar COLLATE NOCASE, ceg_nev nvarchar COLLATE NOCASE,
  file_name nvarchar COLLATE NOCASE, is_default int);
CREATE TABLE irszam (id INTEGER PRIMARY KEY AUTOINCREMENT, telepules nvarchar COLLATE NOCASE, irsz nvarchar COLLATE NOCASE, szolg int);
CREATE TABLE beallitasok (kulcs nvarchar NOT NULL PRIMARY KEY COLLATE NOCASE, ertek ntext COLLATE NOCASE);
INSERT INTO irszam (telepules, irsz, szolg) VALUES
  ('Budapest', '1011', 3), ('Budapest', '1051', 3), ('Budapest', '1052', 3), ('Budapest', '1061', 3), ('Budapest', '1072', 3),
  ('Budapest', '1085', 3), ('Budapest', '1117', 3), ('Budapest', '1134', 3), ('Budapest', '1146', 3), ('Budapest', '1203', 1),
  ('Debrecen', '4024', 3), ('Debrecen', '4032', 1), ('Szeged', '6720', 3), ('Szeged', '6724', 1), ('Pécs', '7621', 3),
  ('Győr', '9021', 3), ('Miskolc', '3525', 1), ('Eger', '3300', 1), ('Székesfehérvár', '8000', 2), ('Kecskemét', '6000', 1),
  ('Sopron', '9400', 2), ('Veszprém', '8200', 0), ('Szentendre', '2000', 0), ('Érd', '2030', 0), ('Ágfalva', '9423', 0);

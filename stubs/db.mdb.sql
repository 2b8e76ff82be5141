-- Stand-in for the Access file C:\telreTo\db.mdb that Form4's E-Mail and "ftp mag 2" read through
-- Jet OLE DB: the same tables as a SQLite file (stubs/OleDb.vb opens it). Every column is text,
-- since Form4 reads them with GetString. Config holds one row for this machine: the FTP stand-in
-- (columns 6 to 8, as "ftp mag 2" reads them) and the mail stand-in (columns 9 to 13, as E-Mail
-- reads them).
CREATE TABLE Config (
  id TEXT, descrizione TEXT, oggetto TEXT, percorso TEXT, utente TEXT, password TEXT,
  servermagazzino TEXT, usernamemagazzino TEXT, passwordmagazzino TEXT,
  mittente TEXT, smtp TEXT, oggetto_mail TEXT, testo_mail TEXT, dest_mail TEXT
);
INSERT INTO Config VALUES ('1', 'SELL', '', '', '', '', '127.0.0.1:2121', 'sell', 'sell',
  'agente@example.it', 'localhost', 'Ordini', 'Ordini in allegato', 'ordini@example.it');

-- The lines of an order; "ftp mag 2" sends those of magazzino '2', joined with CLIENTI.
CREATE TABLE oc_corpo (
  ID TEXT, prezzo TEXT, rifdoc TEXT, prodotto TEXT, descrizione TEXT, quantita TEXT,
  confezione TEXT, cliente TEXT, data TEXT, magazzino TEXT
);

-- The customers; codice_magazzino (ordinal 19 of the join) starts each line of ord2.csv.
CREATE TABLE CLIENTI (
  CODICE TEXT, RAGSOC TEXT, INDIRIZZO TEXT, CAP TEXT, CITTA TEXT, PROVINCIA TEXT, PIVA TEXT,
  TELEFONO TEXT, EMAIL TEXT, codice_magazzino TEXT
);

CREATE TABLE oc_testata (rifdoc TEXT, export TEXT);

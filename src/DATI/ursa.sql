-- Catalogo dei prodotti: nr -1 riga del catalogo di un prodotto a più strati, 0 prodotto singolo, 1..n strati.
CREATE TABLE materiali (ID INTEGER, nr INTEGER DEFAULT 0, tipo TEXT, cat VARCHAR(5), descr TEXT, rho DOUBLE, lambda DOUBLE, spess DOUBLE, C DOUBLE, mu DOUBLE);

-- Database dell'utente (copiato una volta in ~/URSA/ursaU.mdb).
-- tc: una riga per software e versione; la data della prima esecuzione avvia il periodo di prova.
CREATE TABLE tc (SN TEXT, PW DOUBLE DEFAULT 0, software TEXT, versMa INTEGER DEFAULT 0, versMi INTEGER DEFAULT 0, anno INTEGER DEFAULT 0, dataAtt DATE);

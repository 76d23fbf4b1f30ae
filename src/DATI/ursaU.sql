-- Database dell'utente (copiato una volta in ~/URSA/ursaU.mdb).
-- tc: una riga per software e versione; la data della prima esecuzione avvia il periodo di prova.
CREATE TABLE tc (SN TEXT, PW DOUBLE DEFAULT 0, software TEXT, versMa INTEGER DEFAULT 0, versMi INTEGER DEFAULT 0, anno INTEGER DEFAULT 0, dataAtt DATE);
-- materiali: i materiali dell'utente (colonne di CreaTabMateriali e azienda), C in kcal/kgK.
CREATE TABLE materiali (ID INT DEFAULT 0, nr INT DEFAULT 0, cat VARCHAR(3), descr VARCHAR(255), spess DOUBLE DEFAULT 0, rho DOUBLE DEFAULT 0, lambda DOUBLE DEFAULT 0, c DOUBLE DEFAULT 0, mu DOUBLE DEFAULT 0, lambdaD DOUBLE DEFAULT 0, tipo INTEGER DEFAULT 0, Tprog DOUBLE DEFAULT 0, fT DOUBLE DEFAULT 0, W100 DOUBLE DEFAULT 0, URrif DOUBLE DEFAULT 0, Wrif DOUBLE DEFAULT 0, fw DOUBLE DEFAULT 0, URprog DOUBLE DEFAULT 0, rigDin DOUBLE DEFAULT 0, azienda VARCHAR(255) DEFAULT 'UTE');
-- pareti e paretiMat: l'archivio delle strutture (ClsParetePan.Salva, SalvaParArch).
CREATE TABLE pareti (IDpar INTEGER, descr TEXT, orient INTEGER, bSupE TINYINT, bSupI TINYINT, Rsi DOUBLE, Rse DOUBLE, indBagnato INTEGER, area DOUBLE, perim DOUBLE, spessT DOUBLE, lambdaT DOUBLE, prof DOUBLE, hVesp DOUBLE, Uw DOUBLE, areaAp DOUBLE, vVento DOUBLE, fw DOUBLE, Umuro DOUBLE, Upav DOUBLE, UpavSosp DOUBLE);
CREATE TABLE paretiMat (IDpar INTEGER, nr INTEGER, cat VARCHAR(3), ID INTEGER, descr TEXT, descrMulti TEXT, bUte TINYINT, spess DOUBLE, rho DOUBLE, lambda DOUBLE, C DOUBLE, mu DOUBLE, orient INTEGER, epsEst DOUBLE, epsInt DOUBLE, vent TINYINT, areaVent DOUBLE, sdvar TEXT);
-- sdvar: sd dei materiali con mu = -1 secondo l'umidità relativa; Cp: curve del calore specifico dei PCM (×1000).
CREATE TABLE sdvar (IDmat INTEGER, ur DOUBLE, sd DOUBLE);
CREATE TABLE Cp (IDcurva INTEGER, T DOUBLE, Cp DOUBLE, CpDec DOUBLE);
-- mataziende: materiali delle aziende (CreaTabMatAziende).
CREATE TABLE mataziende (ID INT DEFAULT 0, cat VARCHAR(3), descr VARCHAR(255), spess DOUBLE DEFAULT 0, rho DOUBLE DEFAULT 0, lambda DOUBLE DEFAULT 0, c DOUBLE DEFAULT 0, mu DOUBLE DEFAULT 0, azienda VARCHAR(255) DEFAULT 'UTE');

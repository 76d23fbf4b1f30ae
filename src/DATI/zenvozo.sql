-- Dati climatici (UNI 10349) e materiali di riferimento.
CREATE TABLE prov (ID INTEGER, sigla VARCHAR(2), prov TEXT);
CREATE TABLE comuni (ID INTEGER, sigla VARCHAR(2), comune TEXT);
CREATE TABLE confProv (sigla VARCHAR(2), siglaConf VARCHAR(2));

-- Catalogo dei prodotti: nr -1 riga del catalogo di un prodotto a più strati, 0 prodotto singolo, 1..n strati.
CREATE TABLE materiali (ID INTEGER, nr INTEGER DEFAULT 0, tipo TEXT, cat VARCHAR(5), descr TEXT, rho DOUBLE, lambda DOUBLE, spess DOUBLE, C DOUBLE, mu DOUBLE);
INSERT INTO materiali (ID, nr, tipo, cat, descr, rho, lambda, spess, C, mu) VALUES
(1,0,'XPS ECO','XPS','XPS ECO, pannello in polistirene estruso a pelle liscia',30,0.034,0.05,0.347,100),
(2,0,'XPS ECO','XPS','XPS ECO, pannello battentato per coperture',32,0.035,0.08,0.347,100),
(3,0,'XPS','XPS','XPS, pannello in polistirene estruso per isolamento a cappotto',33,0.033,0.06,0.347,100),
(4,0,'Terra','TERRA','Feltro in lana minerale per sottotetti',15,0.04,0.1,0.246,1),
(5,0,'GW','GW','Pannello in lana di vetro per intercapedini',20,0.035,0.06,0.246,1),
(6,0,'Pureone','PURE','Pannello in lana minerale con legante acrilico',16,0.035,0.08,0.246,1),
(7,-1,'Tectonic','MR','Pannello accoppiato in lana minerale e lastra di gesso rivestito',40,0.034,0.05,0.246,1),
(7,1,'Tectonic','MR','Lana minerale del pannello accoppiato',40,0.034,0.05,0.246,1),
(7,2,'Tectonic','VAR','Lastra di gesso rivestito del pannello accoppiato',900,0.25,0.0125,0.239,10),
(8,0,'WW','WW','Pannello in lana di legno mineralizzata',400,0.08,0.025,0.43,5);

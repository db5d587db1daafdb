-- Empty project database: the build makes DbSbTermostrisce.sqlite from this text and packs it into
-- Database/DbSbTermostrisce.mst, which is unpacked for every new project.
CREATE TABLE _Info (Versione DOUBLE);
INSERT INTO _Info (Versione) VALUES (5.1);

CREATE TABLE DatiGenerali (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    Progettista TEXT, Edificio TEXT, Indirizzo TEXT, Note TEXT, Data TEXT,
    TemperaturaMandata INTEGER, SaltoTermico INTEGER, TipoEsecuzione INTEGER, TipoDiamTermo INTEGER, TipoProgetto INTEGER,
    IGA_Unit TEXT, IGA_NumberFormat TEXT, IGA_GridStep TEXT,
    DPLineare DOUBLE, IncrFabbisogno DOUBLE DEFAULT 0,
    PortataPompa DOUBLE DEFAULT 0, PrevalenzaPompa_A DOUBLE DEFAULT 0, PrevalenzaPompa_R DOUBLE DEFAULT 0, ContH2OTot DOUBLE DEFAULT 0);

CREATE TABLE DatiPiani (NumeroPiano INTEGER, NomePiano TEXT, QuotaPiano DOUBLE);

CREATE TABLE DatiZone (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    Zona INTEGER, NumeroPiano INTEGER, IDUnivoco TEXT, Descrizione TEXT,
    SupPianta DOUBLE, Altezza INTEGER, Volume DOUBLE, Temperatura INTEGER, Fabbisogno DOUBLE, Percentuale DOUBLE,
    TipoDiCalcolo INTEGER, Lunghezza DOUBLE, Larghezza DOUBLE, FlagAggiornato INTEGER DEFAULT 0);

CREATE TABLE DatiSottozone (
    IDSZona INTEGER PRIMARY KEY AUTOINCREMENT,
    IDZona INTEGER, Piano INTEGER, Progressivo INTEGER, LunghTermo INTEGER, DBCID TEXT, LunghSZona DOUBLE);

CREATE TABLE DatiTermostrisce (
    IDCalc INTEGER PRIMARY KEY AUTOINCREMENT,
    IDZona INTEGER, IDDatiArch INTEGER, GruppoDatiTecnici INTEGER, Modello TEXT, Orientamento INTEGER, TipoDiCalcolo INTEGER,
    TipoAndataRitorno INTEGER, NLinee INTEGER, LunghezzaLinee INTEGER, AvvisatoTroppoLunghe INTEGER DEFAULT 0, DaRicalcolare INTEGER DEFAULT 0,
    ResaTot DOUBLE, ResaLin DOUBLE, ResaColl DOUBLE, DpLinea DOUBLE, DpLineaAlM DOUBLE, ValoreY DOUBLE,
    PortataTot DOUBLE, PortataLin DOUBLE, ContH2O DOUBLE, ContH2OAlM DOUBLE, ContH2OColl DOUBLE, Altezza DOUBLE, InterasseLinee DOUBLE);

CREATE TABLE LunghezzaStriscie (
    IDLinea INTEGER PRIMARY KEY AUTOINCREMENT,
    IDCalc INTEGER, IDSZona INTEGER, ProgrDSerie INTEGER, DBCID TEXT, NumeroLinea INTEGER, Piano INTEGER, Orientamento INTEGER,
    TipoAndataRitorno INTEGER, Lunghezza INTEGER, Verso INTEGER, Progressivo INTEGER, Numero TEXT, IndiceCoppia INTEGER DEFAULT 0,
    DPStriscia DOUBLE, ResaStriscia DOUBLE, PortataStriscia DOUBLE, ContH2OStriscia DOUBLE,
    FlagAggiornato BIT DEFAULT 0, FlagRimuovi BIT DEFAULT 0);

CREATE TABLE DatiUSP (
    IDAero INTEGER PRIMARY KEY AUTOINCREMENT,
    IDZona INTEGER, Piano INTEGER, GruppoDatiTecnici INTEGER, Progressivo INTEGER, Batteria INTEGER, Poli INTEGER,
    DBCID TEXT, Numero TEXT, Modello TEXT, DP DOUBLE, Portata DOUBLE, Resa DOUBLE, ContenutoAcqua DOUBLE DEFAULT 0);

CREATE TABLE Nodi (
    IDNodo INTEGER PRIMARY KEY AUTOINCREMENT,
    DBCID TEXT, Piano INTEGER, NumNodo INTEGER, TipoNodo INTEGER, IDTerminale INTEGER, TipoRete INTEGER);

CREATE TABLE Tratti (
    IDTratto INTEGER PRIMARY KEY AUTOINCREMENT,
    DBCID TEXT, Piano INTEGER, TipoRete INTEGER, TipoTratto INTEGER, TipoTrattoDSerie INTEGER, NumTratto INTEGER DEFAULT 0, Gruppo INTEGER,
    IDArchTubo INTEGER DEFAULT 0, NI INTEGER, PianoI INTEGER, NF INTEGER, PianoF INTEGER, Passato INTEGER DEFAULT 0,
    Lunghezza DOUBLE, CorrLunghezza DOUBLE DEFAULT 0, Portata DOUBLE DEFAULT 0, Velocita DOUBLE DEFAULT 0, DPTubo DOUBLE DEFAULT 0,
    DPAccid DOUBLE DEFAULT 0, DPBil DOUBLE DEFAULT 0, DPTermo DOUBLE DEFAULT 0, DPValle DOUBLE DEFAULT 0);

CREATE TABLE DatiInputTabellare (ID INTEGER PRIMARY KEY AUTOINCREMENT, TipoCalcZona INTEGER, FabTotCalore INTEGER);

CREATE TABLE DatiAccessori (IDAcc INTEGER PRIMARY KEY AUTOINCREMENT, IDZona INTEGER, IDCategory INTEGER, Quantity DOUBLE);

CREATE TABLE DatiEdifici (ID INTEGER PRIMARY KEY AUTOINCREMENT);

-- AMDatabase: the schema and start-up rows of the ObveVik main database (SQL Server, T-SQL).
-- Every table and column is one that the SQL in src/ or the typed datasets name; the tables the
-- program creates or upgrades itself (FormAggiornamenti, ClScrittureContabili.Update_Contabilità,
-- PannelloPrincipale.AvviaPannello) are here in their latest form, because the demo path never runs
-- those steps. Seed rows: company 1, its TAB_PARAMETRI row (NumVersione 3018, the last upgrade
-- step), the administrator, document types, VAT codes, payment methods, warehouse, price lists,
-- lookups, and the rows the program's own upgrade code inserts.
-- Loaded by stubs/start-services.sh (SQL Server stand-in, --load AMDatabase=...) into a new database.

CREATE TABLE [ANAGRAFICA] (
    [IDAnagrafica] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Codice] nvarchar(50) NULL,
    [TipoContatto] int NULL,
    [IDTipologia] int NULL,
    [IDAzienda] int NULL,
    [IDNaturaGiuridica] int NULL,
    [DescrizioneNominativo] nvarchar(500) NULL,
    [RiferimentoPersona] nvarchar(300) NULL,
    [RagSociale] nvarchar(255) NULL,
    [Cognome] nvarchar(250) NULL,
    [Nome] nvarchar(250) NULL,
    [DataDiNascita] nvarchar(10) NULL,
    [ComuneNascita] nvarchar(300) NULL,
    [IDStatoCivile] nvarchar(50) NULL,
    [Piva] nvarchar(300) NULL,
    [CodiceFiscale] nvarchar(300) NULL,
    [Indirizzo] nvarchar(300) NULL,
    [Cap] nvarchar(50) NULL,
    [Città] nvarchar(300) NULL,
    [Provincia] nvarchar(50) NULL,
    [Telefono] nvarchar(300) NULL,
    [Telefono2] nvarchar(300) NULL,
    [Cellulare] nvarchar(300) NULL,
    [Fax] nvarchar(300) NULL,
    [Email] nvarchar(300) NULL,
    [PEC] nvarchar(300) NULL,
    [SitoWeb] nvarchar(300) NULL,
    [Listino] int NULL,
    [IDCodiceIVA] int NULL,
    [SelezionataIVA] bit NULL,
    [DescrizioneIVA] nvarchar(300) NULL,
    [IDBanca] int NULL,
    [Banca] nvarchar(300) NULL,
    [ABI] nvarchar(10) NULL,
    [CAB] nvarchar(10) NULL,
    [CCNum] nvarchar(50) NULL,
    [CIN] nvarchar(10) NULL,
    [IBAN] nvarchar(50) NULL,
    [IDModPagamento] int NULL,
    [Note] nvarchar(max) NULL,
    [IDAgenteAssociato] int NULL,
    [Provvigione] real NULL,
    [Affidabilita] nvarchar(300) NULL,
    [CreditoIniziale] money NULL,
    [TotaleFatturato] money NULL,
    [TotalePagato] money NULL,
    [TotaleDaPagare] money NULL,
    [Fido] decimal(18,6) NULL,
    [Nazione] nvarchar(300) NULL,
    [Sconto] real NULL,
    [PasswordWeb] nvarchar(50) NULL,
    [Sconto1] real NULL,
    [Sconto2] real NULL,
    [Sconto3] real NULL,
    [IDDestinazionePred] int NULL,
    [IDSpedizionaAMezzo] int NULL,
    [IDPorto] int NULL,
    [IDVettore] int NULL,
    [bitCliente] bit NULL,
    [bitFornitore] bit NULL,
    [ModDataProdLotto] int NULL,
    [IDcategoriaCliente] int NULL,
    [IvaSospesa] bit NULL,
    [bitDisabilita] bit NULL,
    [CodUfficioPA] nvarchar(20) NULL,
    [bitClientePA] bit NULL,
    [CodCentroDiCosto] nvarchar(30) NULL,
    [TipoDocIdentità] nvarchar(100) NULL,
    [NumDocIdentità] nvarchar(100) NULL,
    [bitAttivaFido] bit NULL,
    [EscludiInPartitario] bit NULL
)
GO

CREATE TABLE [ARTICOLI] (
    [IDArticolo] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [IDAzienda] int NULL,
    [CodiceArticolo] nvarchar(50) NULL,
    [CodiceArtSostituito] nvarchar(50) NULL,
    [CodiceFornitore] nvarchar(50) NULL,
    [IDcategorie] int NULL,
    [Descrizione] nvarchar(4000) NULL,
    [UM] nvarchar(50) NULL,
    [IDCodiceIva] int NULL,
    [IDAnagraficaFornitore] int NULL,
    [PrezzoFornitore] decimal(18,6) NULL,
    [EcoContributo] money NULL,
    [CostoMedio] decimal(18,6) NULL,
    [Barcode] nvarchar(50) NULL,
    [NoteArticolo] nvarchar(max) NULL,
    [QtàMinima] real NULL,
    [QtàDisponibile] real NULL,
    [Assemblato] bit NULL,
    [Foto] varbinary(max) NULL,
    [selezionato] bit NULL,
    [ProdottoSfuso] bit NULL,
    [Finitura] nvarchar(50) NULL,
    [CodFinitura] nvarchar(50) NULL,
    [Misure] nvarchar(50) NULL,
    [Provvigione] real NULL,
    [Sc1Art] real NULL,
    [Sc2Art] real NULL,
    [Sc3Art] real NULL,
    [IDContoAcquisti] int NULL,
    [IDContoVendita] int NULL,
    [CampoLibero1] nvarchar(200) NULL,
    [CampoLibero2] nvarchar(200) NULL,
    [PrezzoFornitoreIvato] decimal(18,6) NULL,
    [IDTipologiaArticolo] int NULL,
    [UltimoFornitore] nvarchar(500) NULL,
    [AliquotaIva] decimal(18,2) NULL,
    [IDTaglia] int NULL,
    [Peso] real NULL,
    [PathFileImmagine] nvarchar(max) NULL,
    [UMPeso] nvarchar(50) NULL,
    [NomeFileImmagine] nvarchar(300) NULL,
    [StatoInvioSuWeb] bit NULL,
    [TipoOperazione] nvarchar(50) NULL,
    [Modello] nvarchar(300) NULL,
    [Marca] nvarchar(300) NULL,
    [Tipo] nvarchar(300) NULL,
    [Serie] nvarchar(300) NULL,
    [CodiceMultiplo] nvarchar(50) NULL,
    [IDMagazzinoAssociato] int NULL,
    [QtàRiordino] real NULL,
    [MarcaArticolo] nvarchar(300) NULL,
    [ArticoloWebOrdini] bit NULL,
    [TempConsegnaOrdWeb] nvarchar(50) NULL,
    [DataUltimoCarico] date NULL,
    [QtàOrdinata] real NULL,
    [PrzAcqScontato] decimal(18,6) NULL,
    [PrzAcqScontatoIvato] decimal(18,6) NULL,
    [Sc1Forn] real NULL,
    [Sc2Forn] real NULL,
    [Sc3Forn] real NULL,
    [LastSincr] nvarchar(50) NULL,
    [EffettuatoDa] nvarchar(50) NULL,
    [OpDaEseguire] nvarchar(50) NULL
)
GO

CREATE TABLE [ARTICOLI_AGENTE] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [IDArticolo] int NULL,
    [IDAgente] int NULL,
    [percProvv] decimal(18,6) NULL
)
GO

CREATE TABLE [ARTICOLI_CLIENTE] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [IDAzienda] int NULL,
    [CodArticoloASS] nvarchar(50) NULL,
    [Sconto1ASS] decimal(18,3) NULL,
    [Sconto2ASS] decimal(18,3) NULL,
    [Sconto3ASS] decimal(18,3) NULL,
    [PrezzoScontatoASS] decimal(18,6) NULL,
    [Descrizione] nvarchar(4000) NULL,
    [Prezzo] decimal(18,6) NULL,
    [IDAnagrafica] int NULL,
    [IDArticolo] int NULL,
    [IDCodiceIVA] int NULL,
    [UM] nvarchar(50) NULL,
    [IDcategorie] int NULL,
    [Abilita] bit NULL,
    [IDMagazzino] int NULL
)
GO

CREATE TABLE [ARTICOLI_LOTTIESERIALI] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [IDArticolo] int NULL,
    [SerialeLotto] nvarchar(50) NULL,
    [Scadenza] datetime NULL,
    [Giacenza] real NULL
)
GO

CREATE TABLE [ARTICOLI_POS_VB] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [IDCategoria] int NULL,
    [IDArticolo] int NULL,
    [IDCodIva] int NULL,
    [AliqIva] real NULL,
    [categoria] nvarchar(50) NULL,
    [bitCategPos] bit NULL,
    [bitArticoloPos] bit NULL,
    [DescrBtn] nvarchar(50) NULL,
    [IDPulsante] int NULL,
    [bitPrezzoDaListino] bit NULL,
    [prezzo] decimal(18,6) NULL,
    [prezzoIvato] decimal(18,6) NULL,
    [IDAzienda] int NULL,
    [Listino1] decimal(18,6) NULL,
    [Listino2] decimal(18,6) NULL,
    [Listino3] decimal(18,6) NULL,
    [Listino4] decimal(18,6) NULL,
    [Listino5] decimal(18,6) NULL,
    [Listino6] decimal(18,6) NULL,
    [Listino7] decimal(18,6) NULL,
    [Listino8] decimal(18,6) NULL,
    [Listino9] decimal(18,6) NULL,
    [Listino10] decimal(18,6) NULL,
    [IDArticoloOld] int NULL
)
GO

CREATE TABLE [ARTICOLI_PROD] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [IDCategoriaProd] int NULL,
    [IDTipologia] int NULL,
    [DescrizioneProd] nvarchar(4000) NULL,
    [PrezzoFornitore] decimal(18,6) NULL,
    [IDArtProd] int NULL,
    [IDArticolo] int NULL,
    [CodArticoloProd] nvarchar(255) NULL,
    [Quantità] decimal(18,6) NULL,
    [IDCodiceIva] int NULL,
    [Provvigione] decimal(18,6) NULL,
    [IDMovArticoli] int NULL,
    [IDTipoConto] int NULL
)
GO

CREATE TABLE [ARTICOLI_REPARTI] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [NumReparto] int NULL,
    [Descrizione] nvarchar(50) NULL,
    [IDCodiceIva] int NULL,
    [Aliquota] decimal(18,2) NULL
)
GO

CREATE TABLE [ARTICOLI_VARIANTI] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [IDArticolo] int NULL
)
GO

CREATE TABLE [AZIENDA] (
    [IDAzienda] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Denominazione] nvarchar(255) NULL,
    [Telefono1] nvarchar(50) NULL,
    [Telefono2] nvarchar(50) NULL,
    [Fax] nvarchar(50) NULL,
    [Email] nvarchar(50) NULL,
    [SitoWeb] nvarchar(50) NULL,
    [Indirizzo] nvarchar(100) NULL,
    [Città] nvarchar(50) NULL,
    [Provincia] nvarchar(50) NULL,
    [Cap] nvarchar(50) NULL,
    [IndirizzoSO] nvarchar(100) NULL,
    [CittàSO] nvarchar(50) NULL,
    [ProvinciaSO] nvarchar(50) NULL,
    [CapSO] nvarchar(50) NULL,
    [Telefono1SO] nvarchar(50) NULL,
    [FaxSO] nvarchar(50) NULL,
    [Indirizzo_Sede2] nvarchar(100) NULL,
    [Città_Sede2] nvarchar(50) NULL,
    [Provincia_Sede2] nvarchar(50) NULL,
    [Cap_Sede2] nvarchar(50) NULL,
    [Telefono_Sede2] nvarchar(50) NULL,
    [Fax_Sede2] nvarchar(50) NULL,
    [BLOBData] varbinary(max) NULL,
    [PartitaIVA] nvarchar(50) NULL,
    [CodiceFiscale] nvarchar(50) NULL,
    [NumCCIAA] nvarchar(50) NULL,
    [Settore] nvarchar(50) NULL,
    [Amministratore] nvarchar(200) NULL,
    [IDBancaPredef] int NULL,
    [NomeBanca] nvarchar(200) NULL,
    [CodIBAN] nvarchar(50) NULL,
    [CodCIN] nvarchar(10) NULL,
    [CodABI] nvarchar(10) NULL,
    [CodCAB] nvarchar(10) NULL,
    [NumeroCC] nvarchar(50) NULL,
    [CodBIC] nvarchar(50) NULL,
    [Homebanking] nvarchar(50) NULL,
    [PathFileLogo] nvarchar(500) NULL,
    [Nazione] nvarchar(50) NULL,
    [CodStato] nvarchar(10) NULL,
    [PathDB] nvarchar(300) NULL,
    [NomeArchivio] nvarchar(50) NULL,
    [IvaPerCassa] bit NULL,
    [CapitaleSociale] nvarchar(100) NULL,
    [PECAziendale] nvarchar(200) NULL,
    [ProvUfficioREA] nvarchar(10) NULL,
    [CodRegimeFiscale] nvarchar(50) NULL,
    [DescrRegimeFiscale] nvarchar(200) NULL,
    [SocioUnico] bit NULL,
    [InLiquidazione] bit NULL,
    [SerHdPCServer] nvarchar(50) NULL,
    [PathFileBackupLocale] nvarchar(500) NULL,
    [PathFIleBackupPredef] nvarchar(500) NULL,
    [LastBackup] nvarchar(50) NULL
)
GO

CREATE TABLE [BARCODE_ARTICOLI] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [NPezzi] real NULL,
    [Barcode] nvarchar(50) NULL,
    [CodiceArticolo] nvarchar(50) NULL,
    [StatoInvioSuWeb] bit NULL,
    [TipoOperazione] nvarchar(50) NULL,
    [Tipologia] nvarchar(50) NULL,
    [IDArticolo] int NULL
)
GO

CREATE TABLE [BARCODE_VARIANTI] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [IDArticolo] int NULL,
    [imgBarcode] varbinary(max) NULL,
    [Barcode] nvarchar(50) NULL,
    [IDColore] int NULL,
    [IDTaglia] int NULL,
    [Colore] nvarchar(100) NULL,
    [Taglia] nvarchar(50) NULL,
    [CodiceArticolo] nvarchar(50) NULL,
    [StatoInvioSuWeb] bit NULL,
    [TipoOperazione] nvarchar(50) NULL,
    [NPezzi] decimal(18,3) NULL,
    [Tipologia] nvarchar(50) NULL
)
GO

CREATE TABLE [CATEGORIE] (
    [IDcategorie] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [categoria] nvarchar(50) NULL,
    [IDAzienda] int NULL
)
GO

CREATE TABLE [DestinazioneMerce] (
    [IDDestinazione] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [IDAnagrafica] int NULL,
    [TipoAnagrafica] int NULL,
    [SocietàCL2] nvarchar(500) NULL,
    [Indirizzo2] nvarchar(100) NULL,
    [Città2] nvarchar(50) NULL,
    [Provincia2] nvarchar(50) NULL,
    [CAP2] nvarchar(50) NULL,
    [Nazione2] nvarchar(50) NULL,
    [TipoDestinazione] nvarchar(250) NULL,
    [Telefono] nvarchar(50) NULL,
    [Telefono2] nvarchar(50) NULL,
    [Fax] nvarchar(50) NULL
)
GO

CREATE TABLE [DestinazioneTipo] (
    [IDTipoDestinazione] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [TipoDestinazione] nvarchar(250) NULL
)
GO

CREATE TABLE [ElencoProvvigioni] (
    [IDElencoProvv] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Cliente] nvarchar(300) NULL,
    [Agente] nvarchar(300) NULL,
    [Documento] nvarchar(300) NULL,
    [IDDoc] int NULL,
    [TipoDoc] int NULL,
    [IDAgente] int NULL,
    [DataLiquidazione] datetime NULL,
    [IDAnagrafica] int NULL,
    [DataDoc] datetime NULL,
    [TotDocIvato] decimal(18,6) NULL,
    [TotIvaDoc] decimal(18,6) NULL,
    [TotImpDoc] decimal(18,6) NULL,
    [TotProvvigione] decimal(18,6) NULL,
    [ProvvLiquidata] bit NULL,
    [TotProvvigioneSuArticolo] decimal(18,6) NULL,
    [PercProvvigioneAgente] decimal(18,6) NULL
)
GO

CREATE TABLE [gComuni] (
    [IDComune] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Nome] nvarchar(200) NULL,
    [IDProvincia] int NULL,
    [CAP] nvarchar(5) NULL,
    [NomeProvincia] nvarchar(200) NULL,
    [Sigla] nvarchar(2) NULL,
    [NomeRegione] nvarchar(200) NULL
)
GO

CREATE TABLE [GestioneFido] (
    [IDGestFido] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO

CREATE TABLE [MovimentazioneArticoli] (
    [IDMovArticoli] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [DataProduzioneLotto] datetime NULL,
    [IdFornitoreRiferimento] int NULL,
    [NomeFornitoreRiferimento] nvarchar(500) NULL,
    [IDTaglia] int NULL,
    [Taglia] nvarchar(50) NULL,
    [IDColore] int NULL,
    [Colore] nvarchar(100) NULL,
    [SerialeLottoPadre] nvarchar(50) NULL,
    [CodProduzione] int NULL,
    [NumFattFornitore] nvarchar(500) NULL,
    [DataFattFornitore] datetime NULL,
    [SerialeLotto] nvarchar(50) NULL,
    [Scadenza] datetime NULL,
    [IDTipologiaArticolo] int NULL,
    [PrzUnitarioIvato] decimal(18,6) NULL,
    [PrzAcqIvato] money NULL,
    [ImpTotVendutoIvato] money NULL,
    [ImportoTotIvato] decimal(18,6) NULL,
    [Reso] bit NULL,
    [Note] nvarchar(500) NULL,
    [Peso] decimal(18,3) NULL,
    [UMPeso] nvarchar(50) NULL,
    [StatoInvioSuWeb] bit NULL,
    [TipoOperazione] nvarchar(50) NULL,
    [IDCassa] nvarchar(50) NULL,
    [IDMovArtTabWeb] int NULL,
    [TotImponibileRicavo] decimal(18,6) NULL,
    [Caricato] decimal(18,3) NULL,
    [Scaricato] decimal(18,3) NULL,
    [QtaInArrivo] decimal(18,3) NULL,
    [Sconto1] decimal(18,3) NULL,
    [Sconto2] decimal(18,3) NULL,
    [Sconto3] decimal(18,3) NULL,
    [Descrizione] nvarchar(4000) NULL,
    [RagSociale_DescNominativo] nvarchar(500) NULL,
    [PrezzoUnitario] decimal(18,6) NULL,
    [PrzAcqScontato] decimal(18,6) NULL,
    [PrzAcqScontatoIvato] decimal(18,6) NULL,
    [ImportoTotale] decimal(18,6) NULL,
    [Causale] nvarchar(max) NULL,
    [IDDocumento] int NULL,
    [Sconto] decimal(18,6) NULL,
    [IDAnagrafica] int NULL,
    [IDArticolo] int NULL,
    [IDTipoDoc] int NULL,
    [TipologiaConto] nvarchar(255) NULL,
    [IDTipoConto] int NULL,
    [IDMagazzino] int NULL,
    [Magazzino] nvarchar(100) NULL,
    [ImportoTotVenduto] decimal(18,6) NULL,
    [DataOperazione] datetime NULL,
    [categoria] nvarchar(50) NULL,
    [IDAzienda] int NULL,
    [CodiceArticolo] nvarchar(50) NULL,
    [IDcategorie] int NULL,
    [IDRegistro] int NULL,
    [AnnoDocumento] int NULL,
    [percRicarico] decimal(18,6) NULL,
    [IDListino] int NULL,
    [IDArtAssemblato] int NULL,
    [IDUtente] int NULL,
    [IDAliqIva] int NULL,
    [AliqIva] decimal(18,6) NULL,
    [TipoContatto] int NULL,
    [EcoContributo] decimal(18,6) NULL,
    [IDDettDoc] int NULL,
    [TipoMovimento] nvarchar(255) NULL,
    [LastSincr] nvarchar(50) NULL,
    [EffettuatoDa] nvarchar(50) NULL,
    [IDMovTabLocale] int NULL
)
GO

CREATE TABLE [PianoConti_B] (
    [ID_B] int NOT NULL PRIMARY KEY,
    [LivelloB] nvarchar(200) NULL,
    [ID_A] nvarchar(10) NULL
)
GO

CREATE TABLE [PianoConti_C] (
    [ID_C] int NOT NULL PRIMARY KEY,
    [LivelloC] nvarchar(200) NULL,
    [ID_B] int NULL
)
GO

CREATE TABLE [PianoConti_D] (
    [ID_D] int NOT NULL PRIMARY KEY,
    [LivelloD] nvarchar(200) NULL,
    [ID_C] int NULL
)
GO

CREATE TABLE [SpeseCalcolate] (
    [IDSpesaC] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Importo] decimal(18,6) NULL,
    [Descrizione] nvarchar(200) NULL
)
GO

CREATE TABLE [SpeseDocumento] (
    [IDSpesaDoc] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Prezzo] decimal(18,6) NULL,
    [Descrizione] nvarchar(200) NULL,
    [AliquotaIVA] decimal(18,6) NULL
)
GO

CREATE TABLE [Tab_CodiciISOStati] (
    [IDStato] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [CodContinente] int NULL,
    [DenomContinente] nvarchar(200) NULL,
    [CodiceArea] nvarchar(10) NULL,
    [DenominazioneArea] nvarchar(200) NULL,
    [CodiceISTAT] nvarchar(10) NULL,
    [Descrizione] nvarchar(200) NULL,
    [DescrizioneEN] nvarchar(200) NULL,
    [CodiceMin] nvarchar(10) NULL,
    [CodiceAT] nvarchar(10) NULL,
    [CodiceUNSDM49] nvarchar(10) NULL,
    [CodISO] nvarchar(10) NULL,
    [CodiceISO3166alpha3] nvarchar(10) NULL,
    [CodiceISTATStatoPadre] nvarchar(10) NULL,
    [CodiceISOalpha3StatoPadre] nvarchar(10) NULL,
    [ID] int NULL
)
GO

CREATE TABLE [Tab_LogAttività] (
    [IDLog] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Data] datetime NULL,
    [Ora] nvarchar(10) NULL,
    [FormInteressata] nvarchar(max) NULL,
    [OperazioneEseguita] nvarchar(300) NULL,
    [UtenteOperatore] nvarchar(100) NULL,
    [IDUtente] int NULL,
    [Cassa] nvarchar(50) NULL,
    [IDDocumento] int NULL,
    [IDTipoDoc] int NULL,
    [IDArticolo] int NULL
)
GO

CREATE TABLE [Tab_MarcheArticoli] (
    [IDMarcaArticolo] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [MarcaArticolo] nvarchar(300) NULL
)
GO

CREATE TABLE [Tab_NaturaGiuridica] (
    [IDNaturaGiuridica] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO

CREATE TABLE [TAB_PARAMETRI] (
    [IDAzienda] int NOT NULL PRIMARY KEY,
    [IDMagazzinoPredef] int NULL,
    [IDCategoriaPredef] int NULL,
    [IDUmPredef] int NULL,
    [verificaInsCodFiscale] bit NULL,
    [verificaInsPiva] bit NULL,
    [PathCartellaFileAllegati] nvarchar(500) NULL,
    [ImpostazScontiDettArtNeiDoc] nvarchar(10) NULL,
    [NotaStampaPieDiPagFatt] nvarchar(max) NULL,
    [NotaStampaNotaGenFatt] nvarchar(max) NULL,
    [NotaStampaPieDiPagFattProf] nvarchar(max) NULL,
    [NotaStampaNotaGenFattProf] nvarchar(max) NULL,
    [NotaStampaPieDiPagDDT] nvarchar(max) NULL,
    [NotaStampaNotaGenDDT] nvarchar(max) NULL,
    [NotaStampaPieDiPagPrev] nvarchar(max) NULL,
    [NotaStampaNotaGenPrev] nvarchar(max) NULL,
    [NotaStampaPieDiPagNC] nvarchar(max) NULL,
    [NotaStampaNotaGenNC] nvarchar(max) NULL,
    [NotaStampaPieDiPagOrdineVen] nvarchar(max) NULL,
    [NotaStampaNotaGenOrdineVen] nvarchar(max) NULL,
    [NotaStampaPieDiPagOrdineAcq] nvarchar(max) NULL,
    [NotaStampaNotaGenOrdineAcq] nvarchar(max) NULL,
    [NotaStampaPieDiPagVB] nvarchar(max) NULL,
    [NotaStampaNotaGenVB] nvarchar(max) NULL,
    [IDNumPredefOrdV] int NULL,
    [IDNumPredefOrdAcq] int NULL,
    [MovimentaArticoloQtaZero] bit NULL,
    [InFattcaricoInsPrzDaUltimaFatt] bit NULL,
    [NumListini] int NULL,
    [IncrementaQtaInRigaDoc] bit NULL,
    [ProponiLottoScadImmediata] bit NULL,
    [NumVersione] nvarchar(20) NULL,
    [CopiaFileInCartellaPredefinita] bit NULL,
    [PathCartellaAllegatiDoc] nvarchar(1000) NULL,
    [CodContoUBanca] nvarchar(20) NULL,
    [CodContoEBanca] nvarchar(20) NULL,
    [CodContoUCassa] nvarchar(20) NULL,
    [CodContoECassa] nvarchar(20) NULL,
    [CodContoCorrisp] nvarchar(20) NULL,
    [GeneraBarcode] bit NULL,
    [CentriDiCosto] bit NULL,
    [NumFattPA] nvarchar(10) NULL,
    [IDContoCassa] int NULL,
    [IDContoBanca] int NULL,
    [UmPesoPredef] nvarchar(10) NULL,
    [NumerazUgualFatt_NotaCredito] bit NULL,
    [LastCountBarcode] int NULL,
    [IDModEmailPredefPdfNominativo] int NULL,
    [API_KEY_FATTPRO] nvarchar(200) NULL,
    [UserLoginOrdiniWeb] nvarchar(100) NULL,
    [PassLoginOrdiniWeb] nvarchar(100) NULL,
    [AliquotaPredef] nvarchar(10) NULL,
    [IDContoAcq] int NULL,
    [IDContoVend] int NULL,
    [AvvisaQtaInferiore] bit NULL,
    [PercRitAcconto] decimal(18,6) NULL,
    [EcoContributo] bit NULL,
    [NotaStampaPieDiPagRF] nvarchar(max) NULL,
    [NotaStampaNotaGenRF] nvarchar(max) NULL,
    [DBAttivaLogin] bit NULL,
    [IDContoServ] int NULL,
    [NumDecPrezzo] int NULL,
    [NumDecQta] int NULL,
    [NumDecTotaliDoc] int NULL,
    [IDNumPredefDDTV] int NULL,
    [IDNumPredefFV] int NULL,
    [IDNumPredefPREV] int NULL,
    [IDNumPredefVB] int NULL,
    [IDNumPredefRF] int NULL,
    [IDNumPredefNC] int NULL,
    [AttivaMultiAzienda] bit NULL,
    [ListinoPredefVB] int NULL,
    [IDNumPredefFC] int NULL
)
GO

CREATE TABLE [Tab_SkTrasporto] (
    [IDSkTrasporto] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [IDDocumento] int NULL,
    [StampaSk] bit NULL,
    [RagSocVettore] nvarchar(300) NULL,
    [IndirizzoVettore] nvarchar(300) NULL,
    [ComuneVettore] nvarchar(300) NULL,
    [CapVettore] nvarchar(10) NULL,
    [PrVettore] nvarchar(10) NULL,
    [PivaVettore] nvarchar(30) NULL,
    [TelVettore] nvarchar(30) NULL,
    [RagSocCommittente] nvarchar(300) NULL,
    [IndirizzoCommittente] nvarchar(300) NULL,
    [ComuneCommittente] nvarchar(300) NULL,
    [CapCommittente] nvarchar(10) NULL,
    [PrCommittente] nvarchar(10) NULL,
    [PivaCommittente] nvarchar(30) NULL,
    [TelCommittente] nvarchar(30) NULL,
    [RagSocCaricatore] nvarchar(300) NULL,
    [IndirizzoCaricatore] nvarchar(300) NULL,
    [ComuneCaricatore] nvarchar(300) NULL,
    [CapCaricatore] nvarchar(10) NULL,
    [PrCaricatore] nvarchar(10) NULL,
    [PivaCaricatore] nvarchar(30) NULL,
    [TelCaricatore] nvarchar(30) NULL,
    [RagSocProprietario] nvarchar(300) NULL,
    [IndirizzoProprietario] nvarchar(300) NULL,
    [ComuneProprietario] nvarchar(300) NULL,
    [CapProprietario] nvarchar(10) NULL,
    [PrProprietario] nvarchar(10) NULL,
    [PivaProprietario] nvarchar(30) NULL,
    [TelProprietario] nvarchar(30) NULL,
    [NominativoCompilatore] nvarchar(300) NULL,
    [IndirizzoLuogocarico] nvarchar(300) NULL,
    [ComuneLuogoCarico] nvarchar(300) NULL,
    [CapLuogoCarico] nvarchar(10) NULL,
    [PrLuogocarico] nvarchar(10) NULL,
    [IndirizzoLuogoScarico] nvarchar(300) NULL,
    [ComuneLuogoScarico] nvarchar(300) NULL,
    [CapLuogoScarico] nvarchar(10) NULL,
    [PrLuogoScarico] nvarchar(10) NULL,
    [StatoInvioSuWeb] bit NULL,
    [TipoOperazione] nvarchar(50) NULL,
    [LastSincr] nvarchar(50) NULL,
    [EffettuatoDa] nvarchar(50) NULL
)
GO

CREATE TABLE [Tab_TipoConto] (
    [IDTipoConto] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [CodConto] nvarchar(20) NULL,
    [CodConto1] nvarchar(20) NULL,
    [CodConto2] nvarchar(20) NULL,
    [Descrizione] nvarchar(200) NULL,
    [SezioneBilancio] nvarchar(20) NULL,
    [Tipologia] nvarchar(20) NULL,
    [A] nvarchar(20) NULL,
    [B] nvarchar(20) NULL,
    [C] nvarchar(20) NULL,
    [D] nvarchar(20) NULL,
    [Visibile] bit NULL,
    [IDTipoContoOld] int NULL,
    [CodContropartita] nvarchar(20) NULL
)
GO

CREATE TABLE [Tab_TipologiaSoggetto] (
    [IDTipologia] int NOT NULL PRIMARY KEY,
    [Descrizione] nvarchar(50) NULL,
    [Note] nvarchar(300) NULL
)
GO

CREATE TABLE [TabAltriDatiLineeFattPA] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [IDDocumento] int NULL,
    [NRiga] int NULL,
    [TipoDettaglio] nvarchar(100) NULL,
    [CodiceTipo] nvarchar(100) NULL,
    [CodiceValore] nvarchar(100) NULL,
    [TipoDato] nvarchar(100) NULL,
    [RiferimentoTesto] nvarchar(50) NULL,
    [RiferimentoNumero] int NULL,
    [RiferimentoData] datetime NULL
)
GO

CREATE TABLE [TabAspettoBeni] (
    [IDAspettoBeni] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [AspettoBeni] nvarchar(255) NULL
)
GO

CREATE TABLE [TabBanche] (
    [IDBanca] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [NomeBanca] nvarchar(100) NULL,
    [IBAN] nvarchar(100) NULL,
    [CIN] nvarchar(50) NULL,
    [ABI] nvarchar(50) NULL,
    [CAB] nvarchar(50) NULL,
    [CCNum] nvarchar(50) NULL,
    [BIC] nvarchar(50) NULL,
    [IDAzienda] int NULL,
    [IDAnagrafica] int NULL,
    [IDTipoContatto] int NULL,
    [DescrizioneContatto] nvarchar(50) NULL,
    [Predefinito] bit NULL,
    [HomeBanking] nvarchar(50) NULL,
    [CodiceSIA] nvarchar(50) NULL,
    [IDConto] int NULL
)
GO

CREATE TABLE [TabCategoriaCliente] (
    [IDcategoriaCliente] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [CategoriaCliente] nvarchar(100) NULL
)
GO

CREATE TABLE [TabCausaleTrasporto] (
    [IDCausale] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [CausaleTrasporto] nvarchar(50) NULL
)
GO

CREATE TABLE [TabCodFiscEU] (
    [CodiceCatasto] nvarchar(10) NOT NULL PRIMARY KEY,
    [Provincia] nvarchar(10) NULL,
    [Luogo] nvarchar(200) NULL
)
GO

CREATE TABLE [TabCodificaFattPA] (
    [IDCodifica] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Codifica] nvarchar(50) NULL,
    [Descrizione] nvarchar(300) NULL,
    [TipoCodifica] nvarchar(50) NULL,
    [predefinito] bit NULL,
    [AswCodIVA] nvarchar(100) NULL
)
GO

CREATE TABLE [TabColori] (
    [IDColore] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [DescrizioneColore] nvarchar(100) NULL,
    [Abilitato] bit NULL
)
GO

CREATE TABLE [TabContiPredefiniti] (
    [IDAssoc] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [IDConto] int NULL,
    [CodConto] nvarchar(20) NULL,
    [DescrizioneConto] nvarchar(50) NULL,
    [Tipologia] nvarchar(20) NULL,
    [OperazioneAssociata] nvarchar(100) NULL,
    [SezioneBilancio] nvarchar(20) NULL,
    [TipoMastrino] nvarchar(10) NULL
)
GO

CREATE TABLE [TabContrattiCompravendita] (
    [IDContratto] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [NumContratto] int NULL,
    [Numerazione] nvarchar(50) NULL,
    [DataStipulaContratto] datetime NULL,
    [LuogoStipula] nvarchar(200) NULL,
    [TipoContratto] nvarchar(50) NULL,
    [NominativoAcquirente] nvarchar(300) NULL,
    [NominativoVenditore] nvarchar(300) NULL,
    [CodFiscaleAcquirente] nvarchar(50) NULL,
    [CodFiscaleVenditore] nvarchar(50) NULL,
    [PivaAcquirente] nvarchar(50) NULL,
    [PivaVenditore] nvarchar(50) NULL,
    [DataNascitaAcquirente] nvarchar(10) NULL,
    [DataNascitaVenditore] nvarchar(10) NULL,
    [LuogoNascitaAcquirente] nvarchar(300) NULL,
    [LuogoNascitaVenditore] nvarchar(300) NULL,
    [TipoENumDocIDentitàVenditore] nvarchar(300) NULL,
    [TipoENumDocIDentitàAcquirente] nvarchar(300) NULL,
    [IndirizzoAcquirente] nvarchar(300) NULL,
    [IndirizzoVenditore] nvarchar(300) NULL,
    [CittàAcquirente] nvarchar(300) NULL,
    [CittàVenditore] nvarchar(300) NULL,
    [ProvinciaAcquirente] nvarchar(50) NULL,
    [ProvinciaVenditore] nvarchar(50) NULL,
    [CapAcquirente] nvarchar(10) NULL,
    [CapVenditore] nvarchar(10) NULL,
    [TelefonoAcquirente] nvarchar(50) NULL,
    [TelefonoVenditore] nvarchar(50) NULL,
    [CellulareAcquirente] nvarchar(50) NULL,
    [CellulareVenditore] nvarchar(50) NULL,
    [EmailVenditore] nvarchar(50) NULL,
    [EmailAcquirente] nvarchar(50) NULL,
    [IDVeicolo] int NULL,
    [Impegnato] bit NULL,
    [Venduto] bit NULL,
    [TipoVeicolo] nvarchar(50) NULL,
    [Marca] nvarchar(50) NULL,
    [ModelloAutomezzo] nvarchar(50) NULL,
    [NumTarga] nvarchar(50) NULL,
    [NumTelaio] nvarchar(50) NULL,
    [NumLIbrettoCircolazione] nvarchar(50) NULL,
    [NumCertificatoProprietà] nvarchar(50) NULL,
    [Alimentazione] nvarchar(50) NULL,
    [Colore] nvarchar(50) NULL,
    [KmPercorsi] nvarchar(50) NULL,
    [Cilindrata] nvarchar(50) NULL,
    [DataImmatricolazione] nvarchar(50) NULL,
    [DataUltimaRevisione] nvarchar(50) NULL,
    [DataProssimaRevisione] nvarchar(50) NULL,
    [DataUltimoTagliando] nvarchar(50) NULL,
    [ProvenienzaEstera] nvarchar(10) NULL,
    [Accessori] nvarchar(max) NULL,
    [InGaranzia] bit NULL,
    [DataScadenzaGaranzia] nvarchar(10) NULL,
    [ProlungaGaranzia] bit NULL,
    [NumProprietariPrecedenti] nvarchar(10) NULL,
    [StatoConservazioneAutomezzo] nvarchar(200) NULL,
    [ModalitàPagamento] nvarchar(300) NULL,
    [Prezzo] decimal(18,6) NULL,
    [ImportoCauzione] decimal(18,6) NULL,
    [ForoDiCompetenza] nvarchar(300) NULL,
    [Annotazioni] nvarchar(max) NULL,
    [LuogoConsegna] nvarchar(200) NULL,
    [DataConsegna] nvarchar(30) NULL,
    [OraConsegna] nvarchar(30) NULL
)
GO

CREATE TABLE [TabDichiarazioneIntento] (
    [IDDicIntento] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [IDAnagrafica] int NULL,
    [AnnoCompetenza] nvarchar(10) NULL,
    [NumProtocollo] nvarchar(50) NULL,
    [DataRicevuta] date NULL,
    [Tipo] nvarchar(50) NULL,
    [Plafond] decimal(18,6) NULL,
    [TotFatturato] decimal(18,6) NULL,
    [DataRevoca] date NULL
)
GO

CREATE TABLE [TabDocInclusiFatturePA] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [IDDocumento] int NULL,
    [IDDocIncluso] int NULL,
    [IDTipoDoc] int NULL,
    [DescrizioneDoc] nvarchar(50) NULL,
    [NumDoc] nvarchar(50) NULL,
    [DataDoc] datetime NULL,
    [NumItem] nvarchar(50) NULL,
    [CodCommessa] nvarchar(100) NULL,
    [CodiceCup] nvarchar(50) NULL,
    [CodiceCIG] nvarchar(50) NULL
)
GO

CREATE TABLE [TabDocumenti] (
    [IDDocumento] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [IDAzienda] int NULL,
    [TipoDocumento] int NULL,
    [CodDocumento] nvarchar(50) NULL,
    [IDAnagrafica] int NULL,
    [TipoContatto] int NULL,
    [IDTipologiaNominativo] int NULL,
    [RagSociale_Nominativo] nvarchar(500) NULL,
    [Indirizzo] nvarchar(100) NULL,
    [Città] nvarchar(50) NULL,
    [Provincia] nvarchar(10) NULL,
    [Cap] nvarchar(10) NULL,
    [Nazione] nvarchar(50) NULL,
    [Piva] nvarchar(50) NULL,
    [CodiceFiscale] nvarchar(50) NULL,
    [Denominazione_D2] nvarchar(max) NULL,
    [Indirizzo_D2] nvarchar(max) NULL,
    [Città_D2] nvarchar(50) NULL,
    [Provincia_D2] nvarchar(10) NULL,
    [Cap_D2] nvarchar(10) NULL,
    [Nazione_D2] nvarchar(50) NULL,
    [IDDestinazione] int NULL,
    [NumeroDocumento] int NULL,
    [NumSec] nvarchar(50) NULL,
    [Numerazione] nvarchar(50) NULL,
    [AnnoDocumento] int NULL,
    [DataDocumento] datetime NULL,
    [ModalitàPagamento] nvarchar(50) NULL,
    [SpedizioneMezzo] nvarchar(50) NULL,
    [CausaleTrasporto] nvarchar(50) NULL,
    [Porto] nvarchar(50) NULL,
    [Vettore] nvarchar(300) NULL,
    [ColliAspetto] nvarchar(50) NULL,
    [ColliNum] nvarchar(10) NULL,
    [Sconto] real NULL,
    [TotaleImponibile] decimal(18,6) NULL,
    [TotaleIVA] decimal(18,6) NULL,
    [TotaleIvato] decimal(18,6) NULL,
    [NettoAPagare] decimal(18,6) NULL,
    [Peso] nvarchar(30) NULL,
    [NoteGeneriche] nvarchar(max) NULL,
    [DataTrasporto] datetime NULL,
    [OraTrasporto] nvarchar(10) NULL,
    [IDModPagamento] int NULL,
    [IDUtente] int NULL,
    [IDAgente] int NULL,
    [IDSpesaDoc] int NULL,
    [DescrizioneSpesa] nvarchar(100) NULL,
    [AliqIVASpesa] decimal(18,2) NULL,
    [PrezzoSpesa] money NULL,
    [NotePieDiPagina] nvarchar(max) NULL,
    [TotaleCosto] decimal(18,6) NULL,
    [TotaleRicavo] decimal(18,6) NULL,
    [percRitAcconto] real NULL,
    [percSuImponRitAcc] real NULL,
    [RitAcconto] real NULL,
    [Contante] decimal(18,6) NULL,
    [Resto] decimal(18,6) NULL,
    [TotaleSaldato] decimal(18,6) NULL,
    [TotaleSaldoResiduo] decimal(18,6) NULL,
    [Esportato] bit NULL,
    [Acconto] decimal(18,6) NULL,
    [Pagato] bit NULL,
    [DescrizioneDoc] nvarchar(max) NULL,
    [StatoDocumento] nvarchar(300) NULL,
    [IDDocGenerato] int NULL,
    [IDTipoDocGenerato] int NULL,
    [NumFattFornitore] nvarchar(500) NULL,
    [DataFattFornitore] datetime NULL,
    [NumDDT] nvarchar(500) NULL,
    [DataDDT] datetime NULL,
    [IDCassa] nvarchar(50) NULL,
    [Ora] nvarchar(20) NULL,
    [ScontrinoEmesso] bit NULL,
    [IndirizzoCL] nvarchar(50) NULL,
    [CittàCL] nvarchar(50) NULL,
    [ProvinciaCL] nvarchar(10) NULL,
    [CapCL] nvarchar(10) NULL,
    [PivaCL] nvarchar(50) NULL,
    [CodiceFiscaleCL] nvarchar(50) NULL,
    [EmessaFattura] bit NULL,
    [NumeroIDFattura] int NULL,
    [DataFattura] nvarchar(50) NULL,
    [IDcategoriaCliente] int NULL,
    [Evaso] bit NULL,
    [DataSaldoDoc] datetime NULL,
    [RifOrdine] nvarchar(50) NULL,
    [IvaPerCassa] bit NULL,
    [IDCentroDiCosto] int NULL,
    [IvaSospesa] bit NULL,
    [IDBanca] int NULL,
    [DocEmesso] bit NULL,
    [OraConsegna] nvarchar(10) NULL,
    [DataIngresso] nvarchar(10) NULL,
    [StatoInvioSuWeb] bit NULL,
    [TipoOperazione] nvarchar(50) NULL,
    [TotaleVenduto] decimal(18,6) NULL,
    [PercRicavo] decimal(18,3) NULL,
    [DocConPrzIvati] bit NULL,
    [StatoSchedaIntervento] nvarchar(100) NULL,
    [DescrizioneLavori] nvarchar(500) NULL,
    [Segnalazioni] nvarchar(500) NULL,
    [ListaDanni] nvarchar(500) NULL,
    [SpesaPreventivo] nvarchar(500) NULL,
    [Libero1] nvarchar(500) NULL,
    [Libero2] nvarchar(500) NULL,
    [Libero3] nvarchar(500) NULL,
    [DocStampato] bit NULL,
    [OrdineWeb] bit NULL,
    [IDOrdineWeb] int NULL,
    [OrdineWebImportato] bit NULL,
    [NumAllgatiWeb] int NULL,
    [AllegatoImportato] bit NULL,
    [ComandaOrdWeb] bit NULL,
    [UrgenteOrdWeb] bit NULL,
    [OriginaliOrdWeb] bit NULL,
    [NonUrgenteOrdWeb] bit NULL,
    [PreventivoOrdWeb] bit NULL,
    [DiConcorrenzaOrdWeb] bit NULL,
    [Marca] nvarchar(300) NULL,
    [ModelloAutomezzo] nvarchar(500) NULL,
    [Targa] nvarchar(255) NULL,
    [EffettuatoDa] nvarchar(50) NULL,
    [LastSincr] nvarchar(50) NULL,
    [StatoLavoro] nvarchar(255) NULL,
    [ResponsabileTecnico] nvarchar(255) NULL,
    [DifettoRiscontrato] nvarchar(255) NULL,
    [InterventoEseguito] nvarchar(255) NULL,
    [DataConsegna] datetime NULL,
    [IDVeicoloCliente] int NULL,
    [KmPercorsi] nvarchar(50) NULL,
    [Telaio] nvarchar(255) NULL,
    [OpDaEseguire] nvarchar(50) NULL
)
GO

CREATE TABLE [TabDocumenti_Dettaglio] (
    [IDRiga] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [QtaConsegnata] real NULL,
    [QtaDaConsegnare] real NULL,
    [DataProduzioneLotto] datetime NULL,
    [IdFornitoreRiferimento] int NULL,
    [NomeFornitoreRiferimento] nvarchar(100) NULL,
    [IDTaglia] int NULL,
    [Taglia] nvarchar(50) NULL,
    [IDColore] int NULL,
    [Colore] nvarchar(100) NULL,
    [NumReparto] int NULL,
    [NumColli] real NULL,
    [Reso] bit NULL,
    [IDCentroDicosto] int NULL,
    [selezionato] bit NULL,
    [StatoInvioSuWeb] bit NULL,
    [TipoOperazione] nvarchar(50) NULL,
    [TotImponibileRicavo] decimal(18,6) NULL,
    [IDAnagrafica] int NULL,
    [IDDicIntento] int NULL,
    [NumProtocollo] nvarchar(50) NULL,
    [DataRicevuta] date NULL,
    [IDOrigineOrdine] int NULL,
    [IDOrigineDDT] int NULL,
    [nPos] int NULL,
    [Consegnato] bit NULL,
    [UnitàMisura] nvarchar(30) NULL,
    [Descrizione] nvarchar(4000) NULL,
    [Scadenza] datetime NULL,
    [Sconto1] decimal(18,3) NULL,
    [Sconto2] decimal(18,3) NULL,
    [Sconto3] decimal(18,3) NULL,
    [PrezzoUnitario] decimal(18,6) NULL,
    [TotaleImposta] decimal(18,6) NULL,
    [TotaleImponibile] decimal(18,6) NULL,
    [PrezzoAcquisto] decimal(18,6) NULL,
    [CodiceArticolo] nvarchar(50) NULL,
    [Quantità] decimal(18,6) NULL,
    [Scarica] bit NULL,
    [categoria] nvarchar(50) NULL,
    [IDarticolo] int NULL,
    [IDCodiceIva] int NULL,
    [AliquotaIVA] decimal(18,6) NULL,
    [Listino] int NULL,
    [Provvigione] decimal(18,6) NULL,
    [CalcRitAcconto] bit NULL,
    [IDMagazzino] int NULL,
    [IDcategorie] int NULL,
    [IDTipoConto] int NULL,
    [IDTipologiaArticolo] int NULL,
    [SerialeLotto] nvarchar(50) NULL,
    [IDDocumento] int NULL,
    [Carica] bit NULL,
    [Sconto] decimal(18,6) NULL,
    [IDDocIncluso] int NULL,
    [IDTipoDocIncluso] int NULL,
    [IDTipoDocumento] int NULL,
    [NumeroDocumento] int NULL,
    [AnnoDocumento] int NULL,
    [percRicarico] decimal(18,6) NULL,
    [EcoContributo] decimal(18,6) NULL,
    [LastSincr] nvarchar(50) NULL,
    [TipoDocumento] int NULL
)
GO

CREATE TABLE [TabeAmezzo] (
    [IDAmezzo] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Descrizione] nvarchar(200) NULL
)
GO

CREATE TABLE [TabElencoCasse] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Postazione] nvarchar(255) NULL
)
GO

CREATE TABLE [TabElencoFatturePA] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [IDDocumento] int NULL,
    [DescrizioneDoc] nvarchar(200) NULL,
    [DataDoc] datetime NULL,
    [NumDoc] nvarchar(50) NULL,
    [XMLGenerato] bit NULL,
    [XMLInviato] bit NULL,
    [DataCreazioneXML] datetime NULL,
    [DataInvioXML] datetime NULL,
    [NumProgressivo] int NULL,
    [Note] nvarchar(max) NULL,
    [token] nvarchar(100) NULL,
    [status] nvarchar(100) NULL,
    [status_desc] nvarchar(100) NULL,
    [FormatoTrasmissione] nvarchar(50) NULL,
    [CodiceValuta] nvarchar(10) NULL,
    [BolloVirtuale] nvarchar(50) NULL,
    [ImportoBollo] decimal(18,6) NULL,
    [TipoCassa] nvarchar(10) NULL,
    [AlCassa] decimal(18,6) NULL,
    [ImportoContributoCassa] decimal(18,6) NULL,
    [ImponibileCassa] decimal(18,6) NULL,
    [AliquotaIVA] decimal(18,6) NULL,
    [RitenutaCassa] nvarchar(10) NULL,
    [NaturaCassa] nvarchar(10) NULL,
    [RifAmministrazioneCassa] nvarchar(50) NULL,
    [CodRifAmministrativoCedente] nvarchar(50) NULL,
    [Anno] int NULL,
    [CodTipoDocumento] nvarchar(10) NULL,
    [XMLConsegnato] bit NULL,
    [CausaleFatturaPA] nvarchar(300) NULL,
    [CIG] nvarchar(300) NULL,
    [CUP] nvarchar(300) NULL,
    [CondizioniPagamento] nvarchar(300) NULL,
    [DocDiRiferimento] nvarchar(300) NULL,
    [EsigibilitàIVA] nvarchar(300) NULL,
    [CausalePagamRitenuta] nvarchar(300) NULL,
    [TipoRitenuta] nvarchar(300) NULL,
    [NumDocRiferim] nvarchar(100) NULL,
    [DataDocRiferim] nvarchar(100) NULL
)
GO

CREATE TABLE [TabellaCodiciIva] (
    [IDCodiceIva] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [CodiceIva] nvarchar(255) NULL,
    [AliquotaIva] decimal(18,2) NULL,
    [Descrizione] nvarchar(500) NULL,
    [predefinita] bit NULL,
    [CodIvaImport] nvarchar(50) NULL,
    [Natura] nvarchar(20) NULL,
    [AswCodIVA] nvarchar(100) NULL
)
GO

CREATE TABLE [TabellaRegistri] (
    [CodiceRegistro] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO

CREATE TABLE [TabellaUnitaMisura] (
    [IDUnitaMisura] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [UM] nvarchar(50) NULL,
    [Descrizione] nvarchar(200) NULL
)
GO

CREATE TABLE [TAbePorto] (
    [IDPorto] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Descrizione] nvarchar(200) NULL
)
GO

CREATE TABLE [TabFileAllegati] (
    [IDallegato] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Percorso] nvarchar(1000) NULL,
    [NomeFile] nvarchar(1000) NULL,
    [NomeTabella] nvarchar(100) NULL,
    [IDTabella] int NULL,
    [EsportaInFattPA] bit NULL
)
GO

CREATE TABLE [TabImmaginiProdotto] (
    [Id_image] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Id_Articolo] int NULL,
    [Id_Attributo] int NULL,
    [Barcode] nvarchar(50) NULL,
    [cover] bit NULL,
    [path] nvarchar(max) NULL,
    [name] nvarchar(max) NULL
)
GO

CREATE TABLE [TabImpostaScadenzaIVA] (
    [IDDataScadTrim] int IDENTITY(1,1) NOT NULL PRIMARY KEY
)
GO

CREATE TABLE [TabLibroGiornale] (
    [IDMastrino] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Tipologia] nvarchar(20) NULL,
    [IDCausale] int NULL,
    [NProgr] int NULL,
    [Anno] int NULL,
    [DataReg] datetime NULL,
    [IDAnagrafica] int NULL,
    [IDConto] int NULL,
    [CodConto] nvarchar(20) NULL,
    [DescrizioneConto] nvarchar(50) NULL,
    [Dare] decimal(18,6) NULL,
    [Avere] decimal(18,6) NULL,
    [DescrizioneMovimento] nvarchar(200) NULL,
    [IDDocumento] int NULL,
    [DataDoc] datetime NULL,
    [RagioneSociale] nvarchar(300) NULL,
    [SezioneBilancio] nvarchar(20) NULL
)
GO

CREATE TABLE [TabListiniDescrizione] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [IDListino] int NULL,
    [IDAzienda] int NULL,
    [abilitato] bit NULL,
    [AggAutomDaPrzBase] bit NULL,
    [PrzBaseSelezionato] bit NULL,
    [IDPrzBaseSelezioto] int NULL,
    [Ricarico] decimal(18,2) NULL,
    [Sconto] real NULL,
    [AssociaAliquota] bit NULL,
    [IDCodIvaAssociata] int NULL,
    [Descrizione] nvarchar(200) NULL
)
GO

CREATE TABLE [TabListiniPrezzi] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [AliquotaIva] decimal(18,2) NULL,
    [PrezzoIvato] decimal(18,6) NULL,
    [IDCodiceIva] int NULL,
    [ImportoFisso] decimal(18,6) NULL,
    [IDPrzBase] int NULL,
    [Manuale] bit NULL,
    [PrzBaseSelezionato] bit NULL,
    [CodiceArticolo] nvarchar(50) NULL,
    [StatoInvioSuWeb] bit NULL,
    [TipoOperazione] nvarchar(50) NULL,
    [Prezzo] decimal(18,6) NULL,
    [IDArticolo] int NULL,
    [IDListino] int NULL,
    [percRicarico] decimal(18,6) NULL,
    [sconto1] decimal(18,6) NULL,
    [sconto2] decimal(18,6) NULL,
    [sconto3] decimal(18,6) NULL,
    [AggAutomDaPrzBase] bit NULL,
    [EffettuatoDa] nvarchar(50) NULL,
    [LastSincr] nvarchar(50) NULL
)
GO

CREATE TABLE [TabMagazzini] (
    [IDMagazzino] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Magazzino] nvarchar(100) NULL,
    [IDAzienda] int NULL
)
GO

CREATE TABLE [TabMarketing] (
    [IDMarketing] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Descrizione_Servizio] nvarchar(50) NULL,
    [Tipo_Servizio] nvarchar(50) NULL,
    [URL_Servizio] nvarchar(max) NULL
)
GO

CREATE TABLE [TabMemo] (
    [IDMemo] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [IDAzienda] int NULL,
    [Data] datetime NULL
)
GO

CREATE TABLE [TabModalitaPagamento] (
    [IDModPagamento] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [descrizione] nvarchar(300) NULL,
    [Predefinito] bit NULL,
    [AccreditoIn] nvarchar(50) NULL,
    [PagamentoImmediato] bit NULL,
    [TipoPagamento] nvarchar(50) NULL,
    [IDBanca] int NULL,
    [nGiorniAdd] int NULL,
    [opzGiorniAdd] bit NULL
)
GO

CREATE TABLE [TabModelliEmail] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ModelloEmail] nvarchar(300) NULL,
    [Oggetto] nvarchar(300) NULL,
    [TestoEmail] nvarchar(max) NULL,
    [PathPredefinitoAllegato] nvarchar(max) NULL
)
GO

CREATE TABLE [TabModello_Tipo_Serie] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Descrizione] nvarchar(300) NULL,
    [Tipologia] nvarchar(50) NULL
)
GO

CREATE TABLE [TabNoteDocumento] (
    [IDNoteDoc] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [NoteDoc] nvarchar(4000) NULL
)
GO

CREATE TABLE [TabNotePieDiPagina] (
    [IDNotePieDiagina] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [VociNotePieDiPagina] nvarchar(max) NULL
)
GO

CREATE TABLE [TabNumerazioneDoc] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [NumDDT] nvarchar(50) NULL,
    [DataDDT] datetime NULL,
    [IDAnagrafica] int NULL,
    [TipoDocumento] int NULL,
    [NumFattFornitore] nvarchar(255) NULL,
    [DataFattFornitore] datetime NULL,
    [Numerazione] nvarchar(255) NULL,
    [DataDocumento] datetime NULL,
    [NumeroDocumento] int NULL,
    [NumSec] nvarchar(50) NULL,
    [AnnoDocumento] int NULL
)
GO

CREATE TABLE [TabNumerazioneSec] (
    [IDNumSec] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [TipoNumerazione] nvarchar(200) NULL,
    [Descrizione] nvarchar(200) NULL
)
GO

CREATE TABLE [TabPagamenti] (
    [IDPagamento] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [IDAzienda] int NULL,
    [Acconto] bit NULL,
    [Note] nvarchar(max) NULL,
    [AccreditoIn] nvarchar(50) NULL,
    [TipoPagamento] nvarchar(300) NULL,
    [StatoInvioSuWeb] bit NULL,
    [TipoOperazione] nvarchar(50) NULL,
    [AssegnoIncassato] bit NULL,
    [DataVersamentoAssegno] datetime NULL,
    [RibaEmessa] bit NULL,
    [RagSociale_Nominativo] nvarchar(500) NULL,
    [DescrizioneDoc] nvarchar(500) NULL,
    [DescrBancaAzienda] nvarchar(500) NULL,
    [DescrbancaNominativo] nvarchar(500) NULL,
    [ImportoRata] decimal(18,6) NULL,
    [ImportoSaldato] decimal(18,6) NULL,
    [ImportoResiduo] decimal(18,6) NULL,
    [ImportoDocumento] decimal(18,6) NULL,
    [IDAnagrafica] int NULL,
    [TipoContatto] int NULL,
    [DataPagamento] datetime NULL,
    [Saldato] bit NULL,
    [IDModPagamento] int NULL,
    [IDDocumento] int NULL,
    [Entrata] bit NULL,
    [Uscita] bit NULL,
    [DataScadenzaRata] datetime NULL,
    [TipoDocumento] int NULL,
    [LastSincr] nvarchar(50) NULL,
    [EffettuatoDa] nvarchar(50) NULL,
    [DescrizionePagamento] nvarchar(max) NULL,
    [NumeroDocumento] int NULL,
    [DataFattura] datetime NULL,
    [IDTipoConto] int NULL,
    [Bloccato] bit NULL,
    [IDBancaAzienda] int NULL,
    [IDBancaNominativo] int NULL
)
GO

CREATE TABLE [TabPagamentiPrimaRegistrazione] (
    [IDPagamento] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [IDDocumento] int NULL,
    [IDModPagamento] int NULL,
    [ModalitàPagamento] nvarchar(300) NULL,
    [DataScadenzaRata] datetime NULL,
    [ImportoRata] decimal(18,6) NULL
)
GO

CREATE TABLE [TabPlanning] (
    [IDPlanning] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Data] datetime NULL,
    [OraInizio] nvarchar(10) NULL,
    [OraFine] nvarchar(10) NULL,
    [IDRisorsa] int NULL,
    [IDAttivitàEvento] int NULL,
    [IDCliente] int NULL,
    [Cliente] nvarchar(300) NULL,
    [NomeRisorsa] nvarchar(300) NULL,
    [NomeAttivitàEvento] nvarchar(300) NULL,
    [DescrAttivitàDaSvolgere] nvarchar(1000) NULL,
    [Note] nvarchar(1000) NULL,
    [ColoreAssociato] nvarchar(50) NULL
)
GO

CREATE TABLE [TabPosizioneArticolo] (
    [IDPosizione] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [IDMagazzino] int NULL,
    [DescrizionePosizione] nvarchar(300) NULL
)
GO

CREATE TABLE [TabPrimaNota] (
    [IDPrimaNota] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [IDAzienda] int NULL,
    [IDDocumento] int NULL,
    [NumeroDocumento] int NULL
)
GO

CREATE TABLE [TabPrimaNotaContabile] (
    [IDPrimaNotaContabile] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Esportato] bit NULL,
    [IDAzienda] int NULL,
    [Entrate] money NULL,
    [Uscite] money NULL,
    [IDCodiceIva] int NULL,
    [ImportoIva] decimal(18,6) NULL,
    [ImportoImponibile] decimal(18,6) NULL,
    [TipoPagamento] nvarchar(100) NULL,
    [Note] nvarchar(max) NULL,
    [CodContropartita] nvarchar(50) NULL,
    [StatoInvioSuWeb] bit NULL,
    [TipoOperazione] nvarchar(50) NULL,
    [DataFattFornitore] nvarchar(10) NULL,
    [DescrizioneConto] nvarchar(2000) NULL,
    [RagSociale_Nominativo] nvarchar(500) NULL,
    [ImportoDoc] decimal(18,6) NULL,
    [IDTipoConto] int NULL,
    [IDAnagrafica] int NULL,
    [TipoDocumento] int NULL,
    [DescrizionePagamento] nvarchar(max) NULL,
    [LastSincr] nvarchar(50) NULL,
    [IDDocumento] int NULL,
    [EffettuatoDa] nvarchar(50) NULL,
    [Data] datetime NULL,
    [Operazione] nvarchar(255) NULL,
    [IDUtente] int NULL,
    [NumeroRegistro] int NULL,
    [IDBanca] int NULL,
    [NomeBanca] nvarchar(200) NULL,
    [Anno] int NULL,
    [AccreditoIn] nvarchar(50) NULL,
    [IDPagamento] int NULL,
    [TipoContatto] int NULL,
    [Tipologia] nvarchar(20) NULL
)
GO

CREATE TABLE [TabPromemoriaConti] (
    [IDConto] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [DataAvvisoPromemoria] datetime NULL,
    [MostraOltrelaScadenza] bit NULL,
    [Nominativo] nvarchar(500) NULL,
    [TotAcquistato] decimal(18,6) NULL,
    [IDAnagrafica] int NULL,
    [TotSaldato] decimal(18,6) NULL,
    [Data] datetime NULL,
    [Descrizione] nvarchar(max) NULL
)
GO

CREATE TABLE [TabRatePagamenti] (
    [IDRata] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [nGiorniScad] int NULL,
    [IDModPagamento] int NULL,
    [PagFineMese] bit NULL
)
GO

CREATE TABLE [TabRegFatturaPagamenti_Dettaglio] (
    [IDRiga] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [IDCentroDicosto] int NULL,
    [StatoInvioSuWeb] bit NULL,
    [TipoOperazione] nvarchar(50) NULL,
    [Descrizione] nvarchar(4000) NULL,
    [Importo] decimal(18,6) NULL,
    [TotaleImponibile] decimal(18,6) NULL,
    [TotaleImposta] decimal(18,6) NULL,
    [IDTipoCOnto] int NULL,
    [IDDocumento] int NULL,
    [IDDocIncluso] int NULL,
    [LastSincr] nvarchar(50) NULL,
    [EffettuatoDa] nvarchar(50) NULL,
    [IDCodiceIva] int NULL,
    [AliquotaIva] decimal(18,6) NULL,
    [CalcRitAcconto] bit NULL,
    [IDTipoDocIncluso] int NULL
)
GO

CREATE TABLE [TabRifCodici] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Oggetto] nvarchar(50) NULL,
    [Riferimento] nvarchar(50) NULL,
    [Codice] nvarchar(50) NULL,
    [UgualeA] nvarchar(50) NULL,
    [Descrizione] nvarchar(200) NULL
)
GO

CREATE TABLE [TabRisorsePlanning] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Tipologia] nvarchar(50) NULL,
    [AttivitàLuogo] nvarchar(500) NULL,
    [Indirizzo] nvarchar(300) NULL,
    [Città] nvarchar(300) NULL,
    [Cap] nvarchar(10) NULL,
    [Provincia] nvarchar(10) NULL,
    [Telefono] nvarchar(200) NULL,
    [Email] nvarchar(300) NULL,
    [Note] nvarchar(1000) NULL,
    [ColoreAssociatoAttività] nvarchar(50) NULL,
    [ColoreAssociatoRisorsa] nvarchar(50) NULL,
    [NominativoRisorsa] nvarchar(255) NULL
)
GO

CREATE TABLE [TabServerEmail] (
    [IDServerPosta] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [DescrizioneAccount] nvarchar(50) NULL,
    [DestinatariPredefinitiCcn] nvarchar(4000) NULL,
    [DestinatariPredefiniti] nvarchar(4000) NULL,
    [Username] nvarchar(50) NULL,
    [Password] nvarchar(50) NULL,
    [ServerSMTP] nvarchar(50) NULL,
    [PortaSMTP] nvarchar(10) NULL,
    [EnableSSL] bit NULL,
    [Credenziali] bit NULL,
    [ConfermaDiLettura] bit NULL,
    [EmailMIttente] nvarchar(100) NULL,
    [NomeMittente] nvarchar(300) NULL,
    [Predefinito] bit NULL
)
GO

CREATE TABLE [TabServerSMTP] (
    [IDServer] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Smtp] nvarchar(255) NULL,
    [Selezionato] bit NULL,
    [Descrizione] nvarchar(200) NULL
)
GO

CREATE TABLE [TabServiziOfferti] (
    [IDServizi] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [IDAzienda] int NULL,
    [UnitàMisura] nvarchar(10) NULL,
    [ColoreAssociato] nvarchar(50) NULL,
    [QtàServizio] real NULL,
    [IDCodTariffa] int NULL,
    [IDDescrizione] int NULL,
    [Prezzo] decimal(18,6) NULL,
    [AliquotaIVA] decimal(18,6) NULL,
    [IDCoDIva] int NULL,
    [IDTipoConto] int NULL
)
GO

CREATE TABLE [TabServiziOfferti_CodTariffa] (
    [IDCodTariffa] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [CodTariffa] nvarchar(100) NULL
)
GO

CREATE TABLE [TabServiziOfferti_Descrizione] (
    [IDDescrizione] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [DescrizioneServizio] nvarchar(500) NULL
)
GO

CREATE TABLE [TabStatoSincr] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [SincrInCorso] bit NULL,
    [IDCassa] nvarchar(255) NULL,
    [LastData] datetime NULL
)
GO

CREATE TABLE [TabTaglie] (
    [IDTaglia] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [DescrizioneTaglia] nvarchar(50) NULL,
    [Taglia1] nvarchar(50) NULL,
    [Taglia2] nvarchar(50) NULL,
    [Taglia3] nvarchar(50) NULL,
    [Taglia4] nvarchar(50) NULL,
    [Taglia5] nvarchar(50) NULL,
    [Taglia6] nvarchar(50) NULL,
    [Taglia7] nvarchar(50) NULL,
    [Taglia8] nvarchar(50) NULL,
    [Taglia9] nvarchar(50) NULL,
    [Taglia10] nvarchar(50) NULL,
    [Taglia11] nvarchar(50) NULL,
    [Taglia12] nvarchar(50) NULL,
    [Taglia13] nvarchar(50) NULL,
    [Taglia14] nvarchar(50) NULL,
    [Taglia15] nvarchar(50) NULL,
    [Taglia16] nvarchar(50) NULL,
    [Taglia17] nvarchar(50) NULL,
    [Taglia18] nvarchar(50) NULL,
    [Taglia19] nvarchar(50) NULL,
    [Taglia20] nvarchar(50) NULL
)
GO

CREATE TABLE [TabTipiBarcode] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Tipo] nvarchar(50) NULL,
    [Lunghezza] int NULL,
    [CheckDigit] bit NULL,
    [Alfanumerico] bit NULL,
    [CodNazione] int NULL,
    [Abilitato] bit NULL,
    [predefinito] bit NULL,
    [CodiceFisso] nvarchar(50) NULL
)
GO

CREATE TABLE [TabUbicazioneArticolo] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [IDMagazzino] int NULL,
    [IDArticolo] int NULL,
    [IDUbicazione] int NULL,
    [IDPosizione] int NULL
)
GO

CREATE TABLE [TabUbicazioneVoci] (
    [IDUbicazione] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [IDMagazzino] int NULL,
    [Descrizione] nvarchar(200) NULL
)
GO

CREATE TABLE [TabVeicoli_Marche] (
    [IDMarca] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Marca] nvarchar(300) NULL
)
GO

CREATE TABLE [TabVeicoli_Modelli] (
    [IDModello] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ModelloVeicolo] nvarchar(300) NULL,
    [Marca] nvarchar(300) NULL,
    [Cavalli] nvarchar(50) NULL,
    [Valvole] nvarchar(50) NULL,
    [Cilindrata] nvarchar(50) NULL,
    [Tipomotore] nvarchar(50) NULL,
    [Kilowatt] nvarchar(50) NULL,
    [IDmarca] int NULL,
    [Alimentazione] nvarchar(50) NULL
)
GO

CREATE TABLE [TabVeicoli_OptionalsCaricato] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Prezzo] decimal(18,6) NULL
)
GO

CREATE TABLE [TabVeicoli_ScadenzeAuto] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [IDVeicolo] int NULL,
    [TipoScadenza] nvarchar(100) NULL,
    [DataScadenza] datetime NULL
)
GO

CREATE TABLE [TabVeicoli_SchedaCliente] (
    [IDVeicoloCliente] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Kilowatt] nvarchar(500) NULL,
    [Tipomotore] nvarchar(500) NULL,
    [CFront1] nvarchar(300) NULL,
    [CFront2] nvarchar(300) NULL,
    [CFront3] nvarchar(300) NULL,
    [CFront4] nvarchar(300) NULL,
    [CFront5] nvarchar(300) NULL,
    [CBack1] nvarchar(300) NULL,
    [CBack2] nvarchar(300) NULL,
    [CBack3] nvarchar(300) NULL,
    [CBack4] nvarchar(300) NULL,
    [CBack5] nvarchar(300) NULL,
    [CLeft1] nvarchar(300) NULL,
    [CLeft2] nvarchar(300) NULL,
    [CLeft3] nvarchar(300) NULL,
    [CLeft4] nvarchar(300) NULL,
    [CLeft5] nvarchar(300) NULL,
    [CLeft6] nvarchar(300) NULL,
    [CRight1] nvarchar(300) NULL,
    [CRight2] nvarchar(300) NULL,
    [CRight3] nvarchar(300) NULL,
    [CRight4] nvarchar(300) NULL,
    [CRight5] nvarchar(300) NULL,
    [CRight6] nvarchar(300) NULL,
    [InVendita] bit NULL,
    [Impegnato] bit NULL,
    [Venduto] bit NULL,
    [NumLIbrettoCircolazione] nvarchar(50) NULL,
    [NumCertificatoProprietà] nvarchar(50) NULL,
    [PrezzoVendita] decimal(18,6) NULL,
    [MassaComplPienoCarico] decimal(18,2) NULL,
    [MassaTara] decimal(18,2) NULL,
    [MassaRimorchiabile] decimal(18,2) NULL,
    [OmologGancioTraino] nvarchar(100) NULL,
    [OmologGas] nvarchar(100) NULL,
    [Assi] nvarchar(100) NULL,
    [Cavalli] nvarchar(50) NULL,
    [Valvole] nvarchar(50) NULL,
    [Pneumatici] nvarchar(100) NULL,
    [CodTariffa] nvarchar(100) NULL,
    [CodModello] nvarchar(100) NULL,
    [CodTrasmissione] nvarchar(100) NULL,
    [Anno] nvarchar(100) NULL,
    [ColoreTetto] nvarchar(100) NULL,
    [Cognome] nvarchar(500) NULL,
    [NominativoProprietario] nvarchar(500) NULL,
    [PrezzoAcquisto] decimal(18,6) NULL,
    [Marca] nvarchar(300) NULL,
    [ModelloAutomezzo] nvarchar(300) NULL,
    [IDCliente] int NULL,
    [TipoVeicolo] nvarchar(50) NULL,
    [Alimentazione] nvarchar(50) NULL,
    [Targa] nvarchar(255) NULL,
    [Telaio] nvarchar(255) NULL,
    [KmPercorsi] nvarchar(50) NULL,
    [KmLitro] nvarchar(50) NULL,
    [Colore] nvarchar(100) NULL,
    [Cilindrata] nvarchar(50) NULL,
    [DataAcquisto] nvarchar(50) NULL,
    [Immatricolazione] nvarchar(50) NULL,
    [Foto] varbinary(max) NULL,
    [Note] nvarchar(max) NULL
)
GO

CREATE TABLE [TabVeicoli_StatoLavoro] (
    [IDStatoLavoro] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Descrizione] nvarchar(200) NULL
)
GO

CREATE TABLE [TabVeicoli_StatoSchedaLavoro] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Descrizione] nvarchar(200) NULL,
    [is_default] bit NULL
)
GO

CREATE TABLE [TabVeicoli_TipoScadenze] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [TipoScadenza] nvarchar(100) NULL
)
GO

CREATE TABLE [TabVeicolo_Tipo] (
    [IDTipoVeicolo] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [CodTipo] nvarchar(50) NULL,
    [Descrizione] nvarchar(200) NULL
)
GO

CREATE TABLE [TabVociLibere] (
    [id] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Tipo] int NULL,
    [Descrizione] nvarchar(500) NULL
)
GO

CREATE TABLE [TipoDocumento] (
    [IDTipoDocumento] int NOT NULL PRIMARY KEY,
    [Descrizione] nvarchar(200) NULL,
    [Abilitato] bit NULL,
    [Cod] nvarchar(255) NULL
)
GO

CREATE TABLE [UTENTI] (
    [IDUtente] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Nominativo] nvarchar(200) NULL,
    [NomeUtente] nvarchar(15) NULL,
    [Password] nvarchar(15) NULL,
    [DataUltimoAccesso] datetime NULL,
    [Administrator] bit NULL,
    [SospendiAccount] bit NULL,
    [Code] nvarchar(500) NULL,
    [Code2] nvarchar(500) NULL,
    [Note] nvarchar(max) NULL
)
GO
GO

-- Company (IDAzienda 1): the demo path never runs the company registration, and the jobs read the company row
INSERT INTO [AZIENDA] ([Denominazione], [Indirizzo], [Città], [Provincia], [Cap], [Nazione], [CodStato], [PartitaIVA], [CodiceFiscale], [Email], [NomeArchivio], [CodRegimeFiscale], [DescrRegimeFiscale], [SocioUnico], [InLiquidazione], [IvaPerCassa], [Telefono1], [Telefono2], [Fax], [SitoWeb], [IndirizzoSO], [CittàSO], [ProvinciaSO], [CapSO], [Telefono1SO], [FaxSO], [Indirizzo_Sede2], [Città_Sede2], [Provincia_Sede2], [Cap_Sede2], [Telefono_Sede2], [Fax_Sede2], [NumCCIAA], [Settore], [Amministratore], [IDBancaPredef], [NomeBanca], [CodIBAN], [CodCIN], [CodABI], [CodCAB], [NumeroCC], [CodBIC], [Homebanking], [PathFileLogo], [PathDB], [CapitaleSociale], [PECAziendale], [ProvUfficioREA], [SerHdPCServer], [PathFileBackupLocale], [PathFIleBackupPredef], [LastBackup]) VALUES (N'Azienda Demo S.r.l.', N'Via del Corso 1', N'Roma', N'RM', N'00186', N'Italia', N'IT', N'00000000000', N'00000000000', N'demo@localhost', N'AMDatabase', N'RF01', N'Ordinario', 0, 0, 0, N'', N'', N'', N'', N'', N'', N'', N'', N'', N'', N'', N'', N'', N'', N'', N'', N'', N'', N'', 0, N'', N'', N'', N'', N'', N'', N'', N'', N'', N'', N'', N'', N'', N'', N'', N'', N'')
GO

-- Parameters of company 1 (no code path inserts this row; every job reads it)
INSERT INTO [TAB_PARAMETRI] ([IDAzienda], [NumVersione], [DBAttivaLogin], [AttivaMultiAzienda], [PercRitAcconto], [AvvisaQtaInferiore], [ListinoPredefVB], [AliquotaPredef], [IDContoAcq], [IDContoVend], [IDContoServ], [NumDecPrezzo], [NumDecQta], [NumDecTotaliDoc], [NumListini], [IDMagazzinoPredef], [IDCategoriaPredef], [IDUmPredef], [UmPesoPredef], [ImpostazScontiDettArtNeiDoc], [NumFattPA], [LastCountBarcode], [CodContoEBanca], [CodContoUBanca], [CodContoECassa], [CodContoUCassa], [CodContoCorrisp], [IDContoCassa], [IDContoBanca], [verificaInsCodFiscale], [verificaInsPiva], [PathCartellaFileAllegati], [NotaStampaPieDiPagFatt], [NotaStampaNotaGenFatt], [NotaStampaPieDiPagFattProf], [NotaStampaNotaGenFattProf], [NotaStampaPieDiPagDDT], [NotaStampaNotaGenDDT], [NotaStampaPieDiPagPrev], [NotaStampaNotaGenPrev], [NotaStampaPieDiPagNC], [NotaStampaNotaGenNC], [NotaStampaPieDiPagOrdineVen], [NotaStampaNotaGenOrdineVen], [NotaStampaPieDiPagOrdineAcq], [NotaStampaNotaGenOrdineAcq], [NotaStampaPieDiPagVB], [NotaStampaNotaGenVB], [IDNumPredefOrdV], [IDNumPredefOrdAcq], [MovimentaArticoloQtaZero], [InFattcaricoInsPrzDaUltimaFatt], [IncrementaQtaInRigaDoc], [ProponiLottoScadImmediata], [CopiaFileInCartellaPredefinita], [PathCartellaAllegatiDoc], [GeneraBarcode], [CentriDiCosto], [NumerazUgualFatt_NotaCredito], [IDModEmailPredefPdfNominativo], [API_KEY_FATTPRO], [UserLoginOrdiniWeb], [PassLoginOrdiniWeb], [EcoContributo], [NotaStampaPieDiPagRF], [NotaStampaNotaGenRF], [IDNumPredefDDTV], [IDNumPredefFV], [IDNumPredefPREV], [IDNumPredefVB], [IDNumPredefRF], [IDNumPredefNC], [IDNumPredefFC]) VALUES (1, N'3018', 0, 0, 20, 1, 1, N'1', 1, 3, 4, 2, 2, 2, 10, 1, 1, 1, N'KG', N'', N'1', 0, N'274103', N'274103', N'278101', N'278101', N'502103', NULL, NULL, 0, 0, N'', N'', N'', N'', N'', N'', N'', N'', N'', N'', N'', N'', N'', N'', N'', N'', N'', 0, 0, 0, 0, 0, 0, 0, N'', 0, 0, 0, 0, N'', N'', N'', 0, N'', N'', 0, 0, 0, 0, 0, 0, 0)
GO

-- Administrator (intIDUtenteConnesso is 1; verificaPrivilegi reads its Code, one digit per privilege)
INSERT INTO [UTENTI] ([Nominativo], [NomeUtente], [Password], [Administrator], [SospendiAccount], [Code], [Code2], [Note]) VALUES (N'Amministratore', N'admin', N'admin', 1, 0, N'1111111111111111111111111111111111111111', N'1111111111111111111111111111111111111111', N'')
GO

-- Document types (numbers as the callers pass them; 14, 15, 17, 20, 21 as FormAggiornamenti inserts them)
INSERT INTO [TipoDocumento] ([IDTipoDocumento], [Descrizione], [Cod], [Abilitato]) VALUES (1, N'D.D.T. - Documento di Trasporto', N'E', 1)
INSERT INTO [TipoDocumento] ([IDTipoDocumento], [Descrizione], [Cod], [Abilitato]) VALUES (2, N'Fattura', N'E', 1)
INSERT INTO [TipoDocumento] ([IDTipoDocumento], [Descrizione], [Cod], [Abilitato]) VALUES (3, N'Fattura Fornitore', N'R', 1)
INSERT INTO [TipoDocumento] ([IDTipoDocumento], [Descrizione], [Cod], [Abilitato]) VALUES (4, N'Ordine a Fornitore', N'E', 1)
INSERT INTO [TipoDocumento] ([IDTipoDocumento], [Descrizione], [Cod], [Abilitato]) VALUES (5, N'Ordine Cliente', N'R', 1)
INSERT INTO [TipoDocumento] ([IDTipoDocumento], [Descrizione], [Cod], [Abilitato]) VALUES (6, N'Preventivo', N'E', 1)
INSERT INTO [TipoDocumento] ([IDTipoDocumento], [Descrizione], [Cod], [Abilitato]) VALUES (7, N'Fattura Proforma', N'E', 1)
INSERT INTO [TipoDocumento] ([IDTipoDocumento], [Descrizione], [Cod], [Abilitato]) VALUES (8, N'Vendita al Banco', N'E', 1)
INSERT INTO [TipoDocumento] ([IDTipoDocumento], [Descrizione], [Cod], [Abilitato]) VALUES (9, N'Ricevuta Fiscale', N'E', 1)
INSERT INTO [TipoDocumento] ([IDTipoDocumento], [Descrizione], [Cod], [Abilitato]) VALUES (10, N'Fattura di Carico Magazzino', N'R', 1)
INSERT INTO [TipoDocumento] ([IDTipoDocumento], [Descrizione], [Cod], [Abilitato]) VALUES (11, N'D.D.T. Fornitore', N'R', 1)
INSERT INTO [TipoDocumento] ([IDTipoDocumento], [Descrizione], [Cod], [Abilitato]) VALUES (12, N'Nota di Credito', N'E', 1)
INSERT INTO [TipoDocumento] ([IDTipoDocumento], [Descrizione], [Cod], [Abilitato]) VALUES (13, N'Nota di Credito Fornitore', N'R', 1)
INSERT INTO [TipoDocumento] ([IDTipoDocumento], [Descrizione], [Cod], [Abilitato]) VALUES (14, N'Doc. Reso al Fornitore / D.D.T. Emesso', N'R', 1)
INSERT INTO [TipoDocumento] ([IDTipoDocumento], [Descrizione], [Cod], [Abilitato]) VALUES (15, N'Doc. Carico Non Fiscale', N'R', 1)
INSERT INTO [TipoDocumento] ([IDTipoDocumento], [Descrizione], [Cod], [Abilitato]) VALUES (16, N'Scheda Intervento', N'E', 1)
INSERT INTO [TipoDocumento] ([IDTipoDocumento], [Descrizione], [Cod], [Abilitato]) VALUES (17, N'Doc. Reso da Cliente / D.D.T. Ricevuto', N'E', 1)
INSERT INTO [TipoDocumento] ([IDTipoDocumento], [Descrizione], [Cod], [Abilitato]) VALUES (20, N'Doc. Spostamento Merce', N'E', 1)
INSERT INTO [TipoDocumento] ([IDTipoDocumento], [Descrizione], [Cod], [Abilitato]) VALUES (21, N'Doc. Scarico Non Fiscale', N'E', 1)
GO

-- VAT codes (IDCodiceIva 1 = 22%, the default of TAB_PARAMETRI.AliquotaPredef)
INSERT INTO [TabellaCodiciIva] ([CodiceIva], [AliquotaIva], [Descrizione], [predefinita], [CodIvaImport], [Natura], [AswCodIVA]) VALUES (N'22', 22, N'Iva 22%', 1, N'22', N'', N'')
INSERT INTO [TabellaCodiciIva] ([CodiceIva], [AliquotaIva], [Descrizione], [predefinita], [CodIvaImport], [Natura], [AswCodIVA]) VALUES (N'10', 10, N'Iva 10%', 0, N'10', N'', N'')
INSERT INTO [TabellaCodiciIva] ([CodiceIva], [AliquotaIva], [Descrizione], [predefinita], [CodIvaImport], [Natura], [AswCodIVA]) VALUES (N'5', 5, N'Iva 5%', 0, N'5', N'', N'')
INSERT INTO [TabellaCodiciIva] ([CodiceIva], [AliquotaIva], [Descrizione], [predefinita], [CodIvaImport], [Natura], [AswCodIVA]) VALUES (N'4', 4, N'Iva 4%', 0, N'4', N'', N'')
INSERT INTO [TabellaCodiciIva] ([CodiceIva], [AliquotaIva], [Descrizione], [predefinita], [CodIvaImport], [Natura], [AswCodIVA]) VALUES (N'N1', 0, N'Escluso art. 15 DPR 633/72', 0, N'N1', N'N1', N'')
INSERT INTO [TabellaCodiciIva] ([CodiceIva], [AliquotaIva], [Descrizione], [predefinita], [CodIvaImport], [Natura], [AswCodIVA]) VALUES (N'N2', 0, N'Non soggetto art. 7 DPR 633/72', 0, N'N2', N'N2.1', N'')
INSERT INTO [TabellaCodiciIva] ([CodiceIva], [AliquotaIva], [Descrizione], [predefinita], [CodIvaImport], [Natura], [AswCodIVA]) VALUES (N'N3', 0, N'Non imponibile art. 8 DPR 633/72', 0, N'N3', N'N3.1', N'')
INSERT INTO [TabellaCodiciIva] ([CodiceIva], [AliquotaIva], [Descrizione], [predefinita], [CodIvaImport], [Natura], [AswCodIVA]) VALUES (N'N4', 0, N'Esente art. 10 DPR 633/72', 0, N'N4', N'N4', N'')
INSERT INTO [TabellaCodiciIva] ([CodiceIva], [AliquotaIva], [Descrizione], [predefinita], [CodIvaImport], [Natura], [AswCodIVA]) VALUES (N'E74', 0, N'Esenzione art. 74 DPR 633/72 regime reverse-change, esente da bollo art.6 tabella allegato B DPR 642/72', 0, N'', N'Non Associato', N'')
GO

-- Payment methods and their instalments (TipoPagamento as TabRifCodici.UgualeA, AccreditoIn as Form_Pagamento lists it)
INSERT INTO [TabModalitaPagamento] ([descrizione], [Predefinito], [AccreditoIn], [PagamentoImmediato], [TipoPagamento], [IDBanca], [nGiorniAdd], [opzGiorniAdd]) VALUES (N'Rimessa diretta - Contanti', 1, N'Cassa', 1, N'Contanti', 0, 0, 0)
INSERT INTO [TabRatePagamenti] ([nGiorniScad], [IDModPagamento], [PagFineMese]) VALUES (0, 1, 0)
INSERT INTO [TabModalitaPagamento] ([descrizione], [Predefinito], [AccreditoIn], [PagamentoImmediato], [TipoPagamento], [IDBanca], [nGiorniAdd], [opzGiorniAdd]) VALUES (N'Bonifico bancario 30 gg d.f.', 0, N'Banca', 0, N'Bonifico', 0, 0, 0)
INSERT INTO [TabRatePagamenti] ([nGiorniScad], [IDModPagamento], [PagFineMese]) VALUES (30, 2, 0)
INSERT INTO [TabModalitaPagamento] ([descrizione], [Predefinito], [AccreditoIn], [PagamentoImmediato], [TipoPagamento], [IDBanca], [nGiorniAdd], [opzGiorniAdd]) VALUES (N'Ri.Ba. 30/60 gg f.m.', 0, N'Banca', 0, N'RIBA', 0, 0, 0)
INSERT INTO [TabRatePagamenti] ([nGiorniScad], [IDModPagamento], [PagFineMese]) VALUES (30, 3, 1)
INSERT INTO [TabRatePagamenti] ([nGiorniScad], [IDModPagamento], [PagFineMese]) VALUES (60, 3, 1)
INSERT INTO [TabModalitaPagamento] ([descrizione], [Predefinito], [AccreditoIn], [PagamentoImmediato], [TipoPagamento], [IDBanca], [nGiorniAdd], [opzGiorniAdd]) VALUES (N'Assegno', 0, N'Cassa', 1, N'Assegno', 0, 0, 0)
INSERT INTO [TabRatePagamenti] ([nGiorniScad], [IDModPagamento], [PagFineMese]) VALUES (0, 4, 0)
INSERT INTO [TabModalitaPagamento] ([descrizione], [Predefinito], [AccreditoIn], [PagamentoImmediato], [TipoPagamento], [IDBanca], [nGiorniAdd], [opzGiorniAdd]) VALUES (N'Carta di credito / Bancomat', 0, N'Banca', 1, N'Carta di credito', 0, 0, 0)
INSERT INTO [TabRatePagamenti] ([nGiorniScad], [IDModPagamento], [PagFineMese]) VALUES (0, 5, 0)
GO

-- Secondary numbering (the /PA series FormAggiornamenti adds); the IDNumPredef* parameters stay 0 = main series
INSERT INTO [TabNumerazioneSec] ([Descrizione], [TipoNumerazione]) VALUES (N'/PA', N'')
GO

-- Warehouse, price lists, category, units (what the company registration in Form_Impostazioni creates)
INSERT INTO [TabMagazzini] ([Magazzino], [IDAzienda]) VALUES (N'Magazzino Principale', 1)
INSERT INTO [TabListiniDescrizione] ([Descrizione], [abilitato], [AggAutomDaPrzBase], [PrzBaseSelezionato], [IDPrzBaseSelezioto], [IDAzienda], [IDListino], [AssociaAliquota], [IDCodIvaAssociata], [Ricarico], [Sconto]) VALUES (N'Listino 1', 1, 1, 1, 0, 1, 1, 0, 0, 0, 0)
INSERT INTO [TabListiniDescrizione] ([Descrizione], [abilitato], [AggAutomDaPrzBase], [PrzBaseSelezionato], [IDPrzBaseSelezioto], [IDAzienda], [IDListino], [AssociaAliquota], [IDCodIvaAssociata], [Ricarico], [Sconto]) VALUES (N'Listino 2', 1, 1, 1, 0, 1, 2, 0, 0, 0, 0)
INSERT INTO [TabListiniDescrizione] ([Descrizione], [abilitato], [AggAutomDaPrzBase], [PrzBaseSelezionato], [IDPrzBaseSelezioto], [IDAzienda], [IDListino], [AssociaAliquota], [IDCodIvaAssociata], [Ricarico], [Sconto]) VALUES (N'Listino 3', 1, 1, 1, 0, 1, 3, 0, 0, 0, 0)
INSERT INTO [TabListiniDescrizione] ([Descrizione], [abilitato], [AggAutomDaPrzBase], [PrzBaseSelezionato], [IDPrzBaseSelezioto], [IDAzienda], [IDListino], [AssociaAliquota], [IDCodIvaAssociata], [Ricarico], [Sconto]) VALUES (N'Listino 4', 1, 1, 1, 0, 1, 4, 0, 0, 0, 0)
INSERT INTO [TabListiniDescrizione] ([Descrizione], [abilitato], [AggAutomDaPrzBase], [PrzBaseSelezionato], [IDPrzBaseSelezioto], [IDAzienda], [IDListino], [AssociaAliquota], [IDCodIvaAssociata], [Ricarico], [Sconto]) VALUES (N'Listino 5', 1, 1, 1, 0, 1, 5, 0, 0, 0, 0)
INSERT INTO [TabListiniDescrizione] ([Descrizione], [abilitato], [AggAutomDaPrzBase], [PrzBaseSelezionato], [IDPrzBaseSelezioto], [IDAzienda], [IDListino], [AssociaAliquota], [IDCodIvaAssociata], [Ricarico], [Sconto]) VALUES (N'Listino 6', 1, 1, 1, 0, 1, 6, 0, 0, 0, 0)
INSERT INTO [TabListiniDescrizione] ([Descrizione], [abilitato], [AggAutomDaPrzBase], [PrzBaseSelezionato], [IDPrzBaseSelezioto], [IDAzienda], [IDListino], [AssociaAliquota], [IDCodIvaAssociata], [Ricarico], [Sconto]) VALUES (N'Listino 7', 1, 1, 1, 0, 1, 7, 0, 0, 0, 0)
INSERT INTO [TabListiniDescrizione] ([Descrizione], [abilitato], [AggAutomDaPrzBase], [PrzBaseSelezionato], [IDPrzBaseSelezioto], [IDAzienda], [IDListino], [AssociaAliquota], [IDCodIvaAssociata], [Ricarico], [Sconto]) VALUES (N'Listino 8', 1, 1, 1, 0, 1, 8, 0, 0, 0, 0)
INSERT INTO [TabListiniDescrizione] ([Descrizione], [abilitato], [AggAutomDaPrzBase], [PrzBaseSelezionato], [IDPrzBaseSelezioto], [IDAzienda], [IDListino], [AssociaAliquota], [IDCodIvaAssociata], [Ricarico], [Sconto]) VALUES (N'Listino 9', 1, 1, 1, 0, 1, 9, 0, 0, 0, 0)
INSERT INTO [TabListiniDescrizione] ([Descrizione], [abilitato], [AggAutomDaPrzBase], [PrzBaseSelezionato], [IDPrzBaseSelezioto], [IDAzienda], [IDListino], [AssociaAliquota], [IDCodIvaAssociata], [Ricarico], [Sconto]) VALUES (N'Listino 10', 1, 1, 1, 0, 1, 10, 0, 0, 0, 0)
INSERT INTO [CATEGORIE] ([categoria], [IDAzienda]) VALUES (N'Generica', 1)
INSERT INTO [TabellaUnitaMisura] ([UM], [Descrizione]) VALUES (N'PZ', N'Pezzi')
INSERT INTO [TabellaUnitaMisura] ([UM], [Descrizione]) VALUES (N'NR', N'Numero')
INSERT INTO [TabellaUnitaMisura] ([UM], [Descrizione]) VALUES (N'KG', N'Chilogrammi')
INSERT INTO [TabellaUnitaMisura] ([UM], [Descrizione]) VALUES (N'LT', N'Litri')
INSERT INTO [TabellaUnitaMisura] ([UM], [Descrizione]) VALUES (N'MT', N'Metri')
INSERT INTO [TabellaUnitaMisura] ([UM], [Descrizione]) VALUES (N'ORE', N'Ore')
INSERT INTO [TabCausaleTrasporto] ([CausaleTrasporto]) VALUES (N'Vendita')
INSERT INTO [TabCausaleTrasporto] ([CausaleTrasporto]) VALUES (N'Reso')
INSERT INTO [TabCausaleTrasporto] ([CausaleTrasporto]) VALUES (N'Conto visione')
INSERT INTO [TabCausaleTrasporto] ([CausaleTrasporto]) VALUES (N'Conto riparazione')
INSERT INTO [TabCausaleTrasporto] ([CausaleTrasporto]) VALUES (N'Omaggio')
INSERT INTO [TAbePorto] ([Descrizione]) VALUES (N'Franco')
INSERT INTO [TAbePorto] ([Descrizione]) VALUES (N'Assegnato')
INSERT INTO [TAbePorto] ([Descrizione]) VALUES (N'Franco con addebito in fattura')
INSERT INTO [TabeAmezzo] ([Descrizione]) VALUES (N'Mittente')
INSERT INTO [TabeAmezzo] ([Descrizione]) VALUES (N'Destinatario')
INSERT INTO [TabeAmezzo] ([Descrizione]) VALUES (N'Vettore')
INSERT INTO [TabAspettoBeni] ([AspettoBeni]) VALUES (N'Scatole')
INSERT INTO [TabAspettoBeni] ([AspettoBeni]) VALUES (N'Pacchi')
INSERT INTO [TabAspettoBeni] ([AspettoBeni]) VALUES (N'Bancali')
INSERT INTO [TabAspettoBeni] ([AspettoBeni]) VALUES (N'Sfuso')
INSERT INTO [DestinazioneTipo] ([TipoDestinazione]) VALUES (N'Sede legale')
INSERT INTO [DestinazioneTipo] ([TipoDestinazione]) VALUES (N'Sede operativa')
INSERT INTO [DestinazioneTipo] ([TipoDestinazione]) VALUES (N'Destinazione merce')
GO

-- E-mail accounts pointing at the SMTP stand-in on 127.0.0.1:2525
INSERT INTO [TabServerEmail] ([DescrizioneAccount], [DestinatariPredefinitiCcn], [DestinatariPredefiniti], [Username], [Password], [ServerSMTP], [PortaSMTP], [EnableSSL], [Credenziali], [ConfermaDiLettura], [EmailMIttente], [NomeMittente], [Predefinito]) VALUES (N'Posta locale', N'', N'', N'', N'', N'127.0.0.1', N'2525', 0, 0, 0, N'demo@localhost', N'Azienda Demo S.r.l.', 1)
INSERT INTO [TabServerSMTP] ([Smtp], [Selezionato], [Descrizione]) VALUES (N'127.0.0.1', 1, N'SMTP locale')
GO

-- Account types: the default chart FormAggiornamenti (Inseriscivalori_Default_TabTipoCOnto) inserts
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Acquisto Merci', N'Costo', N'AMERCE')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'502100', N'', N'', N'Economico', N'', N'', N'', N'', 1, 0, N'Spese Trasporto', N'Costo', N'SPSTRS')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Vendita Merce', N'Ricavo', N'VMERCE')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Prestazione Servizi', N'Ricavo', N'PRSERV')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Spese Trasporto Rivalsa', N'Ricavo', N'SPTRSRIV')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Pagamento Servizi', N'Costo', N'PAGSERV')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Spese Postali', N'Costo', N'SPSPOST')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Spese Pubblicità', N'Costo', N'SPSPUB')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Stipendi e Salari', N'Costo', N'STIPSAL')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'GASOLIO', N'Costo', N'SPSGAS')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Costi di impianto', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Costi di ampliamento', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Costi di ricerca e sviluppo', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Costi di pubblicità patrimoniali', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Brevetti industriali', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Software', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Concessioni e licenze', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Avviamento', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Fondo ammortamento costi di impianto', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Fondo ammortamento costi di ampliamento', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Fondo ammortamento costi di ricerca e sviluppo', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Fondo ammortamento costi di pubblicità', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Fondo ammortamento brevetti industriali', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Fondo ammortamento software', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Fondo ammortamento concessioni e licenze', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Fondo ammortamento avviamento', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Immobilizzazioni immateriali in corso', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Fornitori immobilizzazioni immateriali c\acconti', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Terreni e fabbricati', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Impianti e macchinario', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Attrezzature industriali', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Attrezzature commerciali', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Macchine d''ufficio', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Arredamento', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Automezzi', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Imballaggi durevoli', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Fondo ammortamento fabbricati', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Fondo ammortamento impianti e macchiario', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Fondo ammortamento attrezzature industriali', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Fondo ammortamento attrezzature commerciali', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Fondo ammortamento macchine d''ufficio', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Fondo ammortamento arredamento', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Fondo ammortamento automezzi', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Fondo ammortamento imballaggi durevoli', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'C\c postali', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Assegni', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'278101', N'', N'', N'Patrimoniale', N'', N'', N'', N'', 1, 0, N'Denaro in cassa', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Valori bollati', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Cedole', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Ratei attivi', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Risconti attivi', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Disaggio su prestiti', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Capitale sociale', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Riserva da sopraprezzo', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Riserve di rivalutazione', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Riserva volontaria', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Utili a nuovo', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Perdite a nuovo', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Utile d''esercizio', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Perdita d''esercizio', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Sbilancio', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Fondo per imposte', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Fondo responsabilità civile', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Fondo garanzie prodotti', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Fondo manutenzioni programmate', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Fondo buoni sconto e concorsi', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Debiti per TFR', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Banche c\c passivi', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Banche c\ricevute all''incasso', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Banche c\anticipi su fatture', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Banche c\sovvenzioni cambiarie', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Banche c\sovvenzioni garantite', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Mutui passivi', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Prestiti da controllate', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Prestiti da collegate', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Prestiti da controllanti', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Debiti v\altri finanziatori', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Clienti c\acconti', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'456103', N'', N'', N'Patrimoniale', N'', N'', N'', N'', 1, 0, N'Debiti v\fornitori', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Fatture da ricevere', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Cambiali passive commerciali', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Debiti commerciali v\controllate', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Debiti commerciali v\collegate', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Debiti commerciali v\controllanti', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'482704', N'', N'', N'Patrimoniale', N'', N'', N'', N'', 1, 0, N'Iva ns\debito', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'480306', N'', N'', N'Patrimoniale', N'', N'', N'', N'', 1, 0, N'Erario c\ritenute da versare', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Erario c\imposte', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Debiti per Iva', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Debiti per Irap', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Debiti v\istituti previdenziali', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Personale c\retribuzioni', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Personale c\liquidazioni', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Debiti per cauzioni', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Amministratore c\competenze', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Debiti vari', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Ratei passivi', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Risconti passivi', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Aggio su prestiti', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Bilancio d''apertura', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Bilancio di chiusura', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Erario c\Iva', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Erario c\Iva da liquidare', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Istituti previdenziali', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'274103', N'', N'', N'Patrimoniale', N'', N'', N'', N'', 1, 0, N'Banca 1 c\c', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Banca 2 c\c', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Interessi passivi v\erario', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Libero', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'502122', N'', N'', N'Economico', N'', N'', N'', N'', 1, 0, N'Merci c\vendite', N'Ricavo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Prodotti c\vendite', N'Ricavo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Lavorazioni c\terzi', N'Ricavo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Rimborsi spese di vendita', N'Ricavo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Resi su vendite', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Ribassi e abbuoni passivi', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Premi su vendite', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Prodotti in lavorazione c\esistenze iniziali', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Semilavorati c\esistenze iniziali', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Prodotti c\esistenze iniziali', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Semilavorati c\apporti', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Prodotti c\apporti', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Prodotti in lavorazione c\rimanenze finali', N'Ricavo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Semilavorati c\rimanenze finali', N'Ricavo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Prodotti c\rimanenze finali', N'Ricavo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Lavori in corso c\esistenze iniziali', N'Ricavo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Lavori in corso c\rimanenze finali', N'Ricavo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Costruzioni interne', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Costi di ricerca e sviluppo rinviati', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Fitti Attivi', N'Ricavo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'502123', N'', N'', N'Economico', N'', N'', N'', N'', 1, 0, N'Ricavi Accessori', N'Ricavo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Arrotondamenti Attivi', N'Ricavo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Plusvalenze diverse', N'Ricavo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Sopravvenienze attive diverse', N'Ricavo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Contributi in c\esercizio', N'Ricavo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'602318', N'', N'', N'Economico', N'', N'', N'', N'', 1, 0, N'Merci c\acquisti', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Materie prime c\acquisti', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Materie sussidiarie c\acquisti', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Materie di consumo c\acquisti', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Merci c\apporti', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Materie prime c\apporti', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Materie sussidiarie c\apporti', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Materie di consumo c\apporti', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Resi su acquisti', N'Ricavo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Ribassi e abbuoni attivi', N'Ricavo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Premi su acquisti', N'Ricavo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Spese di trasporto', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Spese per energia', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Pubblicità', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Consulenze', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Spese postali', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Spese telefoniche', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Assicurazioni', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Spese di vigilanza', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Spese per i locali', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Spese esercizio automezzi', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Manutenzioni e riparazioni', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Provvigioni passive', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Spese d''Incasso', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Spese Accessorie', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Lavorazioni presso terzi', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Competenze amministratori', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Fitti passivi', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Canoni leasing', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Salari e stipendi', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Oneri sociali', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Trattamento fine rapporto', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Costi diversi del personale', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Ammortamento costi di impianto', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Ammortamento costi di ampliamento', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Ammortamento costi di ricerca e sviluppo', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Ammortamento costi di pubblicità', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Ammortamento brevetti', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Ammortamento software', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Ammortamento concessioni e licenze', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Ammortamento avviamento', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Ammortamento fabbricati', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Ammortamento impianti e macchinario', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Ammortamento attrezzature industriali', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Ammortamento attrezzature commerciali', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Ammortamento macchine d''ufficio', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Ammortamento arredamento', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Ammortamento automezzi', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Ammortamento imballaggi durevoli', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Svalutazioni immobilizzazioni immateriali', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Svalutazioni immobilizzazioni materiali', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Svalutazione crediti', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Merci c\esistenze iniziali', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Materie prime c\esistenze iniziali', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Materie sussidiarie c\esistenze iniziali', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Materie di consumo c\esistenze iniziali', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Merci c\rimanenze finali', N'Ricavo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Materie prime c\rimanenze finali', N'Ricavo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Materie sussidiarie c\rimanenze finali', N'Ricavo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Materie di consumo c\esistenze finali', N'Ricavo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Accantonamento per responsabilità civile', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Accantonamento per garanzie prodotti', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Accantonamento per manutenzioni programmate', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Accantonamento per buoni sconto e concorsi', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Imposte e tasse deducibili', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Oneri vari', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Perdite su crediti', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Arrotondamenti passivi', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Minusvalenze diverse', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Sopravvenienze passive diverse', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Proventi da partecipazioni', N'Ricavo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Interessi attivi v\controllate', N'Ricavo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Interessi attivi v\collegate', N'Ricavo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Interessi attivi v\controllante', N'Ricavo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Interessi su titoli', N'Ricavo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Utile su titoli', N'Ricavo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Interessi attivi v\clienti', N'Ricavo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Interessi attivi bancari', N'Ricavo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Interessi attivi postali', N'Ricavo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Proventi finanziari diversi', N'Ricavo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Interessi passivi v\fornitori', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Interessi passivi bancari', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Sconti passivi bancari', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Interessi passivi su mutui', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Interessi passivi su obbligazioni', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Interessi passivi su cambiali', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Interessi passivi v\controllate', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Interessi passivi v\collegate', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Interessi passivi v\controllante', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Perdite su titoli', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Oneri finanziari diversi', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Rivalutazioni di partecipazioni', N'Ricavo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Rivalutazioni di titoli', N'Ricavo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Svalutazioni di partecipazioni', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Svalutazioni di titoli', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Plusvalenze straordinarie', N'Ricavo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Sopravvenienze attive straordinarie', N'Ricavo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Minusvalenze straordinarie', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Sopravvenienze passive straordinarie', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Imposte esercizi precedenti', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Irap', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Irpeg', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Conto di risultato economico', N'Costo', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'502103', N'', N'', N'Economico', N'', N'', N'', N'', 1, 0, N'Corrispettivi', N'Attività', N'CORR')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Versamento sul conto corrente', N'Attività', N'EBANCA')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Prelievo dal conto corrente', N'Passività', N'UBANCA')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Versamento denaro in cassa ', N'Attività', N'ECASSA')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Prelievo denaro dalla cassa', N'Passività', N'UCASSA')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Immobilizzazioni in corso', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Fornitori immobilizzazioni materiali c\acconti', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Partecipazioni in controllate', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Partecipazioni in collegate', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Partecipazioni in controllanti', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Partecipazioni diverse', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Prestiti a controllate', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Prestiti a collegate', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Prestiti a controllanti', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Mutui attivi v\terzi', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Merci', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Materie prime', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Materie sussidiarie', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Materie di consumo', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Prodotti in lavorazione', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Semilavorati', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Lavori in corso su ordinazione', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Prodotti finiti', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Fornitori c\acconti', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'214100', N'', N'', N'Patrimoniale', N'', N'', N'', N'', 1, 0, N'Crediti v\clienti', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Crediti commerciali diversi', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Clienti c\spese anticipate', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Cambiali attive', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Cambiali allo sconto', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Cambiali all''incasso', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Fatture da emettere', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Crediti insoluti', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Cambiali insolute', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Crediti per interessi di mora', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Crediti v\controllate', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Crediti v\collegate', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Crediti v\controllanti', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Fondo svalutazione crediti', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Fondo rischi su crediti', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'240713', N'', N'', N'Patrimoniale', N'', N'', N'', N'', 1, 0, N'Iva ns\credito', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Iva c\acconto', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Erario c\ritenute subite', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Erario c\crediti d''imposta', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Crediti per Iva', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Irpeg c\acconto', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Crediti per Irpeg', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Irap c\acconti', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Crediti per Irap', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Irpef c\acconto', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Crediti per Irpef', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Crediti per cauzioni', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Personale c\acconti', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Crediti v\istituti previdenziali', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Debitori diversi', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Partecipazioni', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Azioni proprie da annullare', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Titoli', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Obbligazioni sociali', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'', N'', N'', N'', N'', N'', N'', N'', 1, 0, N'Banche c\c attivi', N'Attività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'350101', N'', N'', N'Patrimoniale', N'', N'', N'', N'', 1, 0, N'Utile dell''esercizio', N'Passività', N'')
INSERT INTO [Tab_TipoConto] ([CodConto], [CodConto1], [CodConto2], [SezioneBilancio], [A], [B], [C], [D], [Visibile], [IDTipoContoOld], [Descrizione], [Tipologia], [CodContropartita]) VALUES (N'350201', N'', N'', N'Patrimoniale', N'', N'', N'', N'', 1, 0, N'Perdita dell''esercizio', N'Passività', N'')
GO

-- Predefined accounts (ClScrittureContabili), IDConto pointing at the rows above
INSERT INTO [TabContiPredefiniti] ([IDConto], [CodConto], [DescrizioneConto], [Tipologia], [OperazioneAssociata], [SezioneBilancio], [TipoMastrino]) VALUES (108, N'502122', N'Merci c\vendite', N'Ricavo', N'Vendita merce', N'Economico', N'')
INSERT INTO [TabContiPredefiniti] ([IDConto], [CodConto], [DescrizioneConto], [Tipologia], [OperazioneAssociata], [SezioneBilancio], [TipoMastrino]) VALUES (133, N'602318', N'Merci c\acquisti', N'Costo', N'Acquisto merce', N'Economico', N'')
INSERT INTO [TabContiPredefiniti] ([IDConto], [CodConto], [DescrizioneConto], [Tipologia], [OperazioneAssociata], [SezioneBilancio], [TipoMastrino]) VALUES (260, N'214100', N'Crediti v\clienti', N'Attività', N'Credito verso cliente', N'Patrimoniale', N'')
INSERT INTO [TabContiPredefiniti] ([IDConto], [CodConto], [DescrizioneConto], [Tipologia], [OperazioneAssociata], [SezioneBilancio], [TipoMastrino]) VALUES (79, N'456103', N'Debiti v\fornitori', N'Passività', N'Debito verso fornitore', N'Patrimoniale', N'')
INSERT INTO [TabContiPredefiniti] ([IDConto], [CodConto], [DescrizioneConto], [Tipologia], [OperazioneAssociata], [SezioneBilancio], [TipoMastrino]) VALUES (275, N'240713', N'Iva ns\credito', N'Attività', N'Iva da ricevere', N'Patrimoniale', N'')
INSERT INTO [TabContiPredefiniti] ([IDConto], [CodConto], [DescrizioneConto], [Tipologia], [OperazioneAssociata], [SezioneBilancio], [TipoMastrino]) VALUES (85, N'482704', N'Iva ns\debito', N'Passività', N'Iva da versare', N'Patrimoniale', N'')
INSERT INTO [TabContiPredefiniti] ([IDConto], [CodConto], [DescrizioneConto], [Tipologia], [OperazioneAssociata], [SezioneBilancio], [TipoMastrino]) VALUES (104, N'274103', N'Banca 1 c\c', N'Attività', N'Conto Banca predefinito', N'Patrimoniale', N'')
INSERT INTO [TabContiPredefiniti] ([IDConto], [CodConto], [DescrizioneConto], [Tipologia], [OperazioneAssociata], [SezioneBilancio], [TipoMastrino]) VALUES (47, N'278101', N'Cassa', N'Attività', N'Conto Cassa predefinito', N'Patrimoniale', N'')
INSERT INTO [TabContiPredefiniti] ([IDConto], [CodConto], [DescrizioneConto], [Tipologia], [OperazioneAssociata], [SezioneBilancio], [TipoMastrino]) VALUES (2, N'502100', N'Spese Trasporto', N'Costo', N'Spese Trasporto su vendita', N'Economico', N'')
INSERT INTO [TabContiPredefiniti] ([IDConto], [CodConto], [DescrizioneConto], [Tipologia], [OperazioneAssociata], [SezioneBilancio], [TipoMastrino]) VALUES (86, N'480306', N'Erario c\ritenute da versare', N'Passività', N'Ritenuta acconto da versare', N'Patrimoniale', N'')
INSERT INTO [TabContiPredefiniti] ([IDConto], [CodConto], [DescrizioneConto], [Tipologia], [OperazioneAssociata], [SezioneBilancio], [TipoMastrino]) VALUES (128, N'502123', N'Ricavi Accessori', N'Ricavo', N'Spese Varie', N'Economico', N'')
INSERT INTO [TabContiPredefiniti] ([IDConto], [CodConto], [DescrizioneConto], [Tipologia], [OperazioneAssociata], [SezioneBilancio], [TipoMastrino]) VALUES (295, N'350101', N'Utile dell''esercizio', N'Passività', N'Utile d''esercizio', N'Patrimoniale', N'')
INSERT INTO [TabContiPredefiniti] ([IDConto], [CodConto], [DescrizioneConto], [Tipologia], [OperazioneAssociata], [SezioneBilancio], [TipoMastrino]) VALUES (296, N'350201', N'Perdita dell''esercizio', N'Passività', N'Perdita d''esercizio', N'Patrimoniale', N'')
INSERT INTO [TabContiPredefiniti] ([IDConto], [CodConto], [DescrizioneConto], [Tipologia], [OperazioneAssociata], [SezioneBilancio], [TipoMastrino]) VALUES (236, N'502103', N'Corrispettivi', N'Ricavo', N'Corrispettivi di vendita', N'Economico', N'')
UPDATE [TAB_PARAMETRI] SET [IDContoCassa] = 47, [IDContoBanca] = 104 WHERE [IDAzienda] = 1
GO

-- Chart of accounts, levels B/C/D (ClScrittureContabili.Update_Contabilità)
INSERT INTO [PianoConti_B] ([ID_B], [LivelloB], [ID_A]) VALUES (1, N'A) CREDITI VERSO SOCI PER VERSAMENTI ANCORA DOVUTI', N'PA')
INSERT INTO [PianoConti_B] ([ID_B], [LivelloB], [ID_A]) VALUES (2, N'B) IMMOBILIZZAZIONI', N'PA')
INSERT INTO [PianoConti_B] ([ID_B], [LivelloB], [ID_A]) VALUES (3, N'C) ATTIVO CIRCOLANTE', N'PA')
INSERT INTO [PianoConti_B] ([ID_B], [LivelloB], [ID_A]) VALUES (4, N'D) Ratei e Risconti attivi', N'PA')
INSERT INTO [PianoConti_B] ([ID_B], [LivelloB], [ID_A]) VALUES (5, N'A) PATRIMONIO NETTO', N'PP')
INSERT INTO [PianoConti_B] ([ID_B], [LivelloB], [ID_A]) VALUES (6, N'B) FONDI PER RISCHI E ONERI', N'PP')
INSERT INTO [PianoConti_B] ([ID_B], [LivelloB], [ID_A]) VALUES (7, N'C) TRATTAMENTO DI FINE RAPPORTO DI LAVORO SUBORDINATO', N'PP')
INSERT INTO [PianoConti_B] ([ID_B], [LivelloB], [ID_A]) VALUES (8, N'D) DEBITI', N'PP')
INSERT INTO [PianoConti_B] ([ID_B], [LivelloB], [ID_A]) VALUES (9, N'E) Ratei e Risconti passivi', N'PP')
INSERT INTO [PianoConti_B] ([ID_B], [LivelloB], [ID_A]) VALUES (10, N'A) VALORE DELLA PRODUZIONE', N'EC')
INSERT INTO [PianoConti_B] ([ID_B], [LivelloB], [ID_A]) VALUES (11, N'B) COSTI DELLA PRODUZIONE', N'EC')
INSERT INTO [PianoConti_B] ([ID_B], [LivelloB], [ID_A]) VALUES (12, N'C) PROVENTI E ONERI FINANZIARI', N'EC')
INSERT INTO [PianoConti_B] ([ID_B], [LivelloB], [ID_A]) VALUES (13, N'D) RETTIFICHE DI VALORE DI ATTIVITA'' E PASSIVITA'' FINANZIARIE', N'EC')
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (1, N'Crediti verso soci per versamenti ancora dovuti', 1)
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (2, N'I - Immobilizzazioni immateriali', 2)
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (3, N'II - Immobilizzazioni materiali', 2)
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (4, N'III - Immobilizzazioni finanziarie', 2)
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (5, N'I) Rimanenze', 3)
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (6, N'II) Crediti', 3)
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (7, N'III - Attività finanziarie che non costituiscono immobilizzazioni', 3)
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (8, N'IV - Disponibilità liquide', 3)
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (9, N'- Ratei attivi', 4)
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (10, N'- Risconti attivi', 4)
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (11, N'- Risconti pluriennali', 4)
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (12, N'I - Capitale', 5)
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (13, N'II - Riserva da soprapprezzo delle azioni', 5)
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (14, N'III - Riserve di rivalutazione', 5)
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (15, N'IV - Riserva legale', 5)
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (16, N'V - Riserve statutarie', 5)
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (17, N'VI - Altre riserve, distintamente indicate', 5)
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (18, N'VII - Riserva per operazioni di copertura dei flussi finanziari attesi', 5)
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (19, N'VIII - Utili (perdite) portati a nuovo', 5)
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (20, N'IX - Utile (perdita) dell''esercizio', 5)
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (21, N'X - Riserva negativa per azioni proprie in portafoglio', 5)
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (22, N'1) Per trattamento di quiescenza e obblighi simili', 6)
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (23, N'2) Per imposte, anche differite', 6)
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (24, N'3) Strumenti finanziari derivati passivi', 6)
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (25, N'4) Altri', 6)
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (26, N'- Fondo T.F.R.', 7)
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (27, N'- Altri fondi', 7)
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (28, N'1) Obbligazioni', 8)
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (29, N'2) Obbligazioni convertibili', 8)
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (30, N'3) Debiti verso soci per finanziamenti', 8)
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (31, N'4) Debiti verso banche', 8)
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (32, N'5) Debiti verso altri finanziatori', 8)
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (33, N'6) Acconti', 8)
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (34, N'7) Debiti verso fornitori', 8)
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (35, N'8) Debiti rappresentati da titoli di credito', 8)
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (36, N'9) Debiti verso imprese controllate', 8)
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (37, N'10) Debiti verso imprese collegate', 8)
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (38, N'11) Debiti verso controllanti', 8)
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (39, N'11-bis) Debiti verso imprese sottoposte al controllo delle controllanti', 8)
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (40, N'12) Debiti tributari', 8)
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (41, N'13) Debiti verso istituti di previdenza e di sicurezza sociale', 8)
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (42, N'14) Altri debiti', 8)
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (43, N'- Ratei passivI', 9)
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (44, N'- Risconti passivi', 9)
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (45, N'- Risconti pluriennali', 9)
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (46, N'1) Ricavi delle vendite e delle prestazioni', 10)
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (47, N'2) Variazione delle rimanenze di prodotti in corso di lavorazione, semilavorati e finiti', 10)
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (48, N'3) Variazioni dei lavori in corso su ordinazione', 10)
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (49, N'4) Incrementi di immobilizzazioni per lavori interni', 10)
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (50, N'5) Altri ricavi e proventi', 10)
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (51, N'6) Per materie prime, sussidiarie, di consumo e merci', 11)
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (52, N'7) Per servizi', 11)
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (53, N'8) Per godimento di beni di terzi', 11)
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (54, N'9) Per il personale', 11)
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (55, N'10) Ammortamenti e svalutazioni:', 11)
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (56, N'11) Variazione delle rimanenze di materie prime, sussidiarie, di consumo e merci', 11)
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (57, N'12) Accantonamenti per rischi', 11)
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (58, N'13) Altri accantonamenti', 11)
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (59, N'14) Oneri diversi di gestione', 11)
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (60, N'15) Proventi da partecipazioni', 12)
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (61, N'16) Altri proventi finanziari', 12)
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (62, N'17) Interessi e altri oneri finanziari', 12)
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (63, N'17-bis) Utili e perdite su cambi', 12)
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (64, N'18) Rivalutazioni', 13)
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (65, N'19) Svalutazioni', 13)
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (66, N'20) Imposte sul reddito dell''esercizio, correnti, differite e anticipate', 13)
INSERT INTO [PianoConti_C] ([ID_C], [LivelloC], [ID_B]) VALUES (67, N'21) UTILE (PERDITA) D''ESERCIZIO', 13)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (1, N'Parte richiamata', 1)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (2, N'Parte da richiamare', 1)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (3, N'1) Costi di impianto e di ampliamento', 2)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (4, N'2) Costi di sviluppo', 2)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (5, N'3) Diritti di brevetto industriale e diritti di utilizzazione delle opere dell''ingegno', 2)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (6, N'4) Concessioni, licenze, marchi e diritti simili', 2)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (7, N'5) Avviamento', 2)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (8, N'6) Immobilizzazioni in corso e acconti', 2)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (9, N'7) Altre', 2)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (10, N'1) Terreni e fabbricati', 3)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (11, N'2) Impianti e macchinario', 3)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (12, N'3) Attrezzature industriali e commerciali', 3)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (13, N'4) Altri beni', 3)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (14, N'5) Immobilizzazioni in corso e acconti', 3)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (15, N'1.a) Partecipazioni in imprese controllate', 4)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (16, N'1.b) Partecipazioni in imprese collegate', 4)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (17, N'1.c) Partecipazioni in imprese controllanti', 4)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (18, N'1.d) Partecipazioni in imprese sottoposte al controllo delle controllanti', 4)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (19, N'1.d-bis) Partecipazioni in altre imprese', 4)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (20, N'2.a.1) Crediti verso imprese controllate (entro es. successivo)', 4)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (21, N'2.a.2) Crediti verso imprese controllate (oltre es. successivo)', 4)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (22, N'2.b.1) Crediti verso imprese collegate (entro es. successivo)', 4)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (23, N'2.b.2) Crediti verso imprese collegate (oltre es. successivo)', 4)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (24, N'2.c.1) Crediti verso controllanti (entro es. successivo)', 4)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (25, N'2.c.2) Crediti verso controllanti (oltre es. successivo)', 4)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (26, N'2.d.1) Crediti verso Imprese sottoposte al controllo delle controllanti (entro es. successivo)', 4)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (27, N'2.d.2) Crediti verso Imprese sottoposte al controllo delle controllanti (oltre es. successivo)', 4)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (28, N'2.d-bis.1) Crediti verso altri (entro es. successivo)', 4)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (29, N'2.d-bis.2) Crediti verso altri (oltre es. successivo)', 4)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (30, N'3) Altri titoli', 4)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (31, N'4) Strumenti finanziari derivati attivi', 4)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (32, N'1) Materie prime, sussidiarie e di consumo', 5)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (33, N'2) Prodotti in corso di lavorazione e semilavorati', 5)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (34, N'3) Lavori in corso su ordinazione', 5)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (35, N'4) Prodotti finiti e merci', 5)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (36, N'5) Acconti', 5)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (37, N'Immobilizzazioni materiali destinate alla vendita', 5)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (38, N'1.a) Crediti verso clienti (entro es. successivo)', 6)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (39, N'1.b) Crediti verso clienti (oltre es. successivo)', 6)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (40, N'2.a) Crediti verso imprese controllate (entro es. successivo)', 6)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (41, N'2.b) Crediti verso imprese controllate (oltre es. successivo)', 6)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (42, N'3.a) Crediti verso imprese collegate (entro es. successivo)', 6)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (43, N'3.b) Crediti verso imprese collegate (oltre es. successivo)', 6)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (44, N'4.a) Crediti verso controllanti (entro es. successivo)', 6)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (45, N'4.b) Crediti verso controllanti (oltre es. successivo)', 6)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (46, N'5.a) Crediti verso Imprese sottoposte al controllo delle controllanti (entro es. successivo)', 6)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (47, N'5.b) Crediti verso Imprese sottoposte al controllo delle controllanti (oltre es. successivo)', 6)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (48, N'5-bis.a) Crediti tributari (entro es. successivo)', 6)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (49, N'5-bis.b) Crediti tributari (oltre es. successivo)', 6)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (50, N'5-ter) Crediti per imposte anticipate', 6)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (51, N'5-quater.a) Crediti verso altri (entro es. successivo)', 6)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (52, N'5-quater.b) Crediti verso altri (oltre es. successivo)', 6)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (53, N'1) Partecipazioni in imprese controllate', 7)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (54, N'2) Partecipazioni in imprese collegate', 7)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (55, N'3) Partecipazioni in imprese controllanti', 7)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (56, N'3-bis) Partecipazioni in imprese sottoposte al controllo delle controllanti', 7)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (57, N'4) Altre partecipazioni', 7)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (58, N'5) Strumenti finanziari derivati attivi', 7)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (59, N'6) Altri titoli', 7)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (60, N'Attività finanziarie per la gestione accentrata della tesoreria', 7)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (61, N'1) Depositi bancari e postali', 8)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (62, N'2) Assegni', 8)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (63, N'3) Danaro e valori in cassa', 8)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (64, N'Riserva straordinaria', 17)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (65, N'Riserva da deroghe ex art. 2423 Codice Civile', 17)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (66, N'Riserva azioni (quote) della società controllante', 17)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (67, N'Riserva da rivalutazione delle partecipazioni', 17)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (68, N'Versamenti in conto aumento di capitale', 17)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (69, N'Versamenti in conto futuro aumento di capitale', 17)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (70, N'Versamenti in conto capitale', 17)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (71, N'Versamenti a copertura perdite', 17)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (72, N'Riserva da riduzione capitale sociale', 17)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (73, N'Riserva avanzo di fusione', 17)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (74, N'Riserva per utili su cambi non realizzati', 17)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (75, N'Riserva da conguaglio utili in corso', 17)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (76, N'Varie altre riserve', 17)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (77, N'- Fondi rischi', 25)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (78, N'- Fondi per oneri', 25)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (79, N'- Altri fondi', 25)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (80, N'- Fondo operazioni a premio', 25)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (81, N'- Fondo concorsi a premio', 25)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (82, N'- Corrispettivi cessioni di beni', 46)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (83, N'- Corrispettivi prestazioni di servizi', 46)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (84, N'- Corrispettivi cessione materie prime, sussidiarie, semilavorati', 46)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (85, N'- (Rettifiche ricavi per resi su vendite)', 46)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (86, N'- (Rettifiche ricavi per sconti e abbuoni su vendite)', 46)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (87, N'- (Rettifiche ricavi per premi su vendite)', 46)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (88, N'- (Rimanenze iniziali di prodotti in corso di lavorazione)', 47)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (89, N'- Rimanenze finali dei prodotti in corso di lavorazione', 47)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (90, N'- (Rimanenze iniziali semilavorati)', 47)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (91, N'- Rimanenze finali semilavorati', 47)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (92, N'- (Rimanenze iniziali di prodotti finiti)', 47)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (93, N'- Rimanenze finali di prodotti finiti', 47)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (94, N'a) (Rimanenze iniziali)', 48)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (95, N'b) Rimanenze finali', 48)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (96, N'- Fabbricati', 49)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (97, N'- Impianti e macchinari', 49)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (98, N'- Attrezzature industriali e commerciali', 49)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (99, N'- Altri beni', 49)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (100, N'- Costi di impianto e ampliamento', 49)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (101, N'- Costi di ricerca sviluppo e pubblicità', 49)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (102, N'- Diritti di brevetto industriale e diritti di utilizzazione di opere dell''ingegno', 49)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (103, N'- Concessioni, licenze, marchi, diritti simili', 49)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (104, N'- Altri incrementi delle immobilizzazioni immateriali', 49)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (105, N'Contributi in conto esercizio', 50)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (106, N'Altri', 50)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (107, N'- Materie prime', 51)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (108, N'- Servizi per acquisti', 52)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (109, N'- Trasporti', 52)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (110, N'- Magazzinaggio', 52)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (111, N'- Lavorazioni esterne', 52)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (112, N'- Energia elettrica', 52)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (113, N'- Gas', 52)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (114, N'- Acqua', 52)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (115, N'- Spese di manutenzione e riparazione', 52)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (116, N'- Servizi e consulenze tecniche', 52)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (117, N'- Compensi agli amministratori', 52)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (118, N'- Compensi a sindaci e revisori', 52)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (119, N'- Prestazioni assimilate al lavoro dipendente', 52)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (120, N'- Provvigioni passive', 52)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (121, N'- Pubblicità', 52)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (122, N'- Spese e consulenze legali', 52)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (123, N'- Consulenze fiscali, amministrative e commerciali', 52)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (124, N'- Spese telefoniche', 52)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (125, N'- Servizi da imprese finanziarie e banche di natura non finanziaria', 52)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (126, N'- Assicurazioni', 52)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (127, N'- Spese di rappresentanza', 52)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (128, N'- Spese di viaggio e trasferta', 52)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (129, N'- Personale distaccato presso l''impresa', 52)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (130, N'- Spese di aggiornamento, formazione e addestramento', 52)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (131, N'- Acc.to fondo indennità cessazione rapporti agenzia e suppletiva clientela', 52)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (132, N'- Acc.to fondo indennità cessazione rapporti collaborazione coordinata e continuativa', 52)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (133, N'- Accantonamenti a fondi rischi e oneri da attività caratteristica e accessoria', 52)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (134, N'- Altri Servizi', 52)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (135, N'- Affitti e locazioni', 53)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (136, N'- Canoni di leasing beni mobili', 53)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (137, N'- Royalties, diritti d''autore e brevetti', 53)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (138, N'- Altri', 53)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (139, N'a) Salari e stipendi', 54)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (140, N'b) Oneri sociali', 54)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (141, N'c) Trattamento di fine rapporto', 54)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (142, N'd) Trattamento di quiescenza e simili', 54)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (143, N'e) Altri costi per il personale', 54)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (144, N'a) Ammortamento delle immobilizzazioni immateriali', 55)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (145, N'b) Ammortamento delle immobilizzazioni materiali', 55)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (146, N'c) Altre svalutazioni delle immobilizzazioni', 55)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (147, N'd) Svalutazione crediti attivo circolante e disponibilità liquide', 55)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (148, N'- Accantonamenti rilevanti IRAP', 58)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (149, N'- Accantonamenti non rilevanti IRAP', 58)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (150, N'- Imposte di bollo', 59)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (151, N'- ICI/IMU', 59)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (152, N'- Imposta di registro', 59)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (153, N'- IVA indetraibile', 59)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (154, N'- Diritti camerali', 59)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (155, N'- Perdite su crediti', 59)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (156, N'- Abbonamenti riviste, giornali ...', 59)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (157, N'- Mensa aziendale', 59)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (158, N'- Oneri di utilità sociale', 59)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (159, N'- Sopravvenienze e insussistenze passive', 59)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (160, N'- Minusvalenze di natura non finanziaria', 59)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (161, N'- Altri oneri di gestione', 59)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (162, N'Da imprese controllate', 60)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (163, N'Da imprese collegate', 60)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (164, N'Da imprese controllanti', 60)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (165, N'Da imprese sottoposte al controllo delle controllanti', 60)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (166, N'Altri', 60)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (167, N'a.1) Da crediti iscritti nelle immobilizzazioni da imprese controllate', 61)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (168, N'a.2) Da crediti iscritti nelle immobilizzazioni da imprese collegate', 61)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (169, N'a.3) Da crediti iscritti nelle immobilizzazioni da imprese controllanti', 61)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (170, N'a.4) Da crediti iscritti nelle immobilizzazioni da imprese sottoposte al controllo delle controllanti', 61)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (171, N'a.5) Da crediti iscritti nelle immobilizzazioni - Altri', 61)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (172, N'b) Da titoli iscritti nelle immobilizzazioni che non costituiscono partecipazioni', 61)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (173, N'c) Da titoli iscritti nell''attivo circolante che non costituiscono partecipazioni', 61)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (174, N'd.1) Proventi diversi dai precedenti da imprese controllate', 61)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (175, N'd.2) Proventi diversi dai precedenti da imprese collegate', 61)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (176, N'd.3) Proventi diversi dai precedenti da imprese controllanti', 61)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (177, N'd.4) Proventi diversi dai precedenti da imprese sottoposte al controllo delle controllanti', 61)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (178, N'd.5) Proventi diversi dai precedenti - Altri', 61)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (179, N'- verso imprese controllate', 62)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (180, N'- verso imprese collegate', 62)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (181, N'- verso imprese controllanti', 62)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (182, N'- verso  imprese sottoposte al controllo delle controllanti', 62)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (183, N'Altri', 62)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (184, N'a) Utili su cambi', 63)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (185, N'b) Perdite su cambi', 63)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (186, N'a) Di partecipazioni', 64)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (187, N'b) Di immobilizzazioni finanziarie che non costituiscono partecipazioni', 64)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (188, N'c) Di titoli iscritti nell''attivo circolante che non costituiscono partecipazioni', 64)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (189, N'd) Di strumenti finanziari derivati', 64)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (190, N'di attività finanziarie per la gestione accentrata della tesoreria', 64)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (191, N'a) Di partecipazioni', 65)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (192, N'b) Di immobilizzazioni finanziarie che non costituiscono partecipazioni', 65)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (193, N'c) Di titoli iscritti nell''attivo circolante che non costituiscono partecipazioni', 65)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (194, N'd) Di strumenti finanziari derivati', 65)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (195, N'di attività finanziarie per la gestione accentrata della tesoreria', 65)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (196, N'Imposte correnti', 66)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (197, N'Imposte relative ad esercizi precedenti', 66)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (198, N'Imposte differite e anticipate', 66)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (199, N'Proventi (oneri) da adesione al regime consolidato fiscale/trasparenza fiscale', 66)
INSERT INTO [PianoConti_D] ([ID_D], [LivelloD], [ID_C]) VALUES (200, N'- Utile (perdita) d''esercizio', 67)
GO

-- FatturaPA codes (FormAggiornamenti and ClScrittureContabili)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'', N'Pagamento a fornitore (banca)', N'CAUSALECONTABILE')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'', N'Incasso da cliente (banca)', N'CAUSALECONTABILE')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'', N'Pagamento a fornitore (contanti)', N'CAUSALECONTABILE')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'', N'Incasso da cliente (contanti)', N'CAUSALECONTABILE')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'', N'Incasso generico', N'CAUSALECONTABILE')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'', N'Fatture emesse', N'CAUSALECONTABILE')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'', N'Fatture ricevute', N'CAUSALECONTABILE')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'', N'Spese bancarie', N'CAUSALECONTABILE')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'', N'Spese Varie', N'CAUSALECONTABILE')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'', N'Apertura Esercizio', N'CAUSALECONTABILE')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'', N'Chiusura Esercizio', N'CAUSALECONTABILE')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'', N'Costi di produzione', N'CLASSI_CONTOECONOMICO')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'', N'Costi generali', N'CLASSI_CONTOECONOMICO')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'', N'Costi del personale', N'CLASSI_CONTOECONOMICO')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'', N'Ammortamenti', N'CLASSI_CONTOECONOMICO')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'', N'Oneri finanziari', N'CLASSI_CONTOECONOMICO')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'', N'Imposte e tasse', N'CLASSI_CONTOECONOMICO')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'RF01', N'Ordinario', N'RF')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'RF02', N'Contribuenti minimi (art.1, c.96-117, L. 244/07)', N'RF')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'RF03', N'Nuove iniziative produttive (art.13, L. 388/00)', N'RF')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'RF04', N'Agricoltura e attività connesse e pesca (artt.34 e 34-bis, DPR 633/72)', N'RF')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'RF05', N'Vendita sali e tabacchi (art.74, c.1, DPR. 633/72)', N'RF')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'RF06', N'Commercio fiammiferi (art.74, c.1, DPR 633/72)', N'RF')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'RF07', N'Editoria (art.74, c.1, DPR 633/72)', N'RF')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'RF08', N'Gestione servizi telefonia pubblica (art.74, c.1, DPR 633/72)', N'RF')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'RF09', N'Rivendita documenti di trasporto pubblico e di sosta (art.74, c.1, DPR 633/72)', N'RF')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'RF10', N'Intrattenimenti, giochi e altre attività di cui alla tariffa allegata al DPR 640/72 (art.74, c.6, DPR 633/72)', N'RF')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'RF11', N'Agenzie viaggi e turismo (art.74-ter, DPR 633/72)', N'RF')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'RF12', N'Agriturismo (art.5, c.2, L. 413/91)', N'RF')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'RF13', N'Vendite a domicilio (art.25-bis, c.6, DPR 600/73)', N'RF')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'RF14', N'Rivendita beni usati, oggetti d’arte, d’antiquariato o da collezione (art.36, DL 41/95)', N'RF')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'RF15', N'Agenzie di vendite all’asta di oggetti d’arte, antiquariato o da collezione (art.40-bis, DL 41/95)', N'RF')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'RF16', N'IVA per cassa P.A. (art.6, c.5, DPR 633/72)', N'RF')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'RF17', N'IVA per cassa soggetti con vol. d’affari inferiore ad euro 200.000 (art.7, DL 185/2008)', N'RF')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'RF18', N'Altro', N'RF')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'RF19', N'Regime forfettario (art.1, c.54-89, L. 190/2014)', N'RF')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'TC01', N'Cassa nazionale previdenza e assistenza avvocati e procuratori legali', N'TC')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'TC02', N'Cassa previdenza dottori commercialisti', N'TC')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'TC03', N'Cassa previdenza e assistenza geometri', N'TC')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'TC04', N'Cassa nazionale previdenza e assistenza ingegneri e architetti liberi professionisti', N'TC')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'TC05', N'Cassa nazionale del notariato', N'TC')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'TC06', N'Cassa nazionale previdenza e assistenza ragionieri e periti commerciali', N'TC')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'TC07', N'Ente nazionale assistenza agenti e rappresentanti di commercio (ENASARCO)', N'TC')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'TC08', N'Ente nazionale previdenza e assistenza consulenti del lavoro (ENPACL)', N'TC')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'TC09', N'Ente nazionale previdenza e assistenza medici (ENPAM)', N'TC')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'TC10', N'Ente nazionale previdenza e assistenza farmacisti (ENPAF)', N'TC')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'TC11', N'Ente nazionale previdenza e assistenza veterinari (ENPAV)', N'TC')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'TC12', N'Ente nazionale previdenza e assistenza impiegati dell''agricoltura (ENPAIA)', N'TC')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'TC13', N'Fondo previdenza impiegati imprese di spedizione e agenzie marittime', N'TC')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'TC14', N'Istituto nazionale previdenza giornalisti italiani (INPGI)', N'TC')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'TC15', N'Opera nazionale assistenza orfani sanitari italiani (ONAOSI)', N'TC')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'TC16', N'Cassa autonoma assistenza integrativa giornalisti italiani (CASAGIT)', N'TC')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'TC17', N'Ente previdenza periti industriali e periti industriali laureati (EPPI)', N'TC')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'TC18', N'Ente previdenza e assistenza pluricategoriale (EPAP)', N'TC')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'TC19', N'Ente nazionale previdenza e assistenza biologi (ENPAB)', N'TC')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'TC20', N'Ente nazionale previdenza e assistenza professione infermieristica (ENPAPI)', N'TC')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'TC21', N'Ente nazionale previdenza e assistenza psicologi (ENPAP)', N'TC')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'TC22', N'INPS', N'TC')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'MP01', N'contanti', N'MP')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'MP02', N'Assegno', N'MP')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'MP03', N'Assegno circolare', N'MP')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'MP04', N'contanti presso Tesoreria', N'MP')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'MP05', N'bonifico', N'MP')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'MP06', N'vaglia cambiario', N'MP')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'MP07', N'bollettino bancario', N'MP')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'MP08', N'carta di pagamento', N'MP')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'MP09', N'RID', N'MP')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'MP10', N'RID utenze', N'MP')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'MP11', N'RID veloce', N'MP')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'MP12', N'RIBA', N'MP')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'MP13', N'MAV', N'MP')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'MP14', N'quietanza erario', N'MP')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'MP15', N'giroconto su conti di contabilità speciale', N'MP')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'MP16', N'domiciliazione bancaria', N'MP')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'MP17', N'domiciliazione postale', N'MP')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'MP18', N'bollettino di c/c postale', N'MP')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'MP19', N'SEPA Direct Debit', N'MP')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'MP20', N'SEPA Direct Debit CORE', N'MP')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'MP21', N'SEPA Direct Debit B2B', N'MP')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'TD01', N'fattura', N'TD')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'TD02', N'acconto/anticipo su fattura', N'TD')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'TD03', N'acconto/anticipo su parcella', N'TD')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'TD04', N'nota di credito', N'TD')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'TD05', N'nota di debito', N'TD')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'TD06', N'parcella', N'TD')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'N1', N'escluse ex art. 15', N'N')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'N2', N'non soggette', N'N')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'N3', N'non imponibili', N'N')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'N4', N'esenti', N'N')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'N5', N'regime del margine', N'N')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'N6', N'inversione contabile (reverse charge)', N'N')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'MP22', N'Trattenuta su somme già riscosse', N'MP')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'', N'Non definito', N'MP')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'', N'Altro...', N'MP')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [predefinito]) VALUES (N'N7', N'IVA assolta in altro stato UE', N'N', N'False')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'MP23', N'PagoPA', N'MP')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N1', N'Escluso dalla base imponibile art.15', N'N', N'N010100', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N2.2', N'Fuori campo Iva', N'N', N'N020100', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N2.2', N'Fuori campo Iva art.2 ', N'N', N'N020101', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N2.2', N'Fuori campo Iva art.3', N'N', N'N020102', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N2.2', N'Fuori campo Iva art.4', N'N', N'N020103', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N2.2', N'Fuori campo Iva art.5', N'N', N'N020104', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N2.2', N'Fuori campo art.2 c.3 lett.a,b,d,f con dir.detr.', N'N', N'N020105', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N2.1', N'Cessione di beni art. 7 bis - extra UE', N'N', N'N020201', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N2.1', N'Servizi art.7ter - extraUE', N'N', N'N020202', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N2.1', N'Servizi art.7quater - extraUE', N'N', N'N020203', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N2.1', N'Servizi art.7quinquies - extraUE', N'N', N'N020204', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N2.1', N'Servizi art.7sexies,septies ', N'N', N'N020205', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N2.1', N'Servizi art.7sexies ', N'N', N'N020206', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N2.1', N'Servizi art.7septies - extraUE', N'N', N'N020207', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N2.2', N'Non territoriali art.38 c.5 DL331', N'N', N'N020208', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N2.2', N'Vendite rappr.fisc. no resid. art.17 c.3 ris.89/10', N'N', N'N020209', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N2.2', N'Escluso artt.7 e segg. dir.detr.art.19 c.3 lett.b', N'N', N'N020210', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N2.1', N'Escluso artt.7 e segg. no dir.detr.a.19 c.3 lett.b', N'N', N'N020211', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N3.6', N'Oper. non sogg. art.50bis c.4 lett.cehi DL331/93', N'N', N'N020212', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N2.2', N'Servizi art.7octies', N'N', N'N020213', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N2.2', N'Operazioni non soggette art.74 cc.1,2', N'N', N'N020300', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N2.2', N'Oper.no sogg.art.74 c.1 dir.detr.art.19 c.3 lett.e', N'N', N'N020301', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N2.2', N'Escluso base imponibile art.13', N'N', N'N020400', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N2.2', N'Escluso base imp.art.13 (acquisti Iva parz.indetr)', N'N', N'N020401', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N2.2', N'Vendite contribuenti minimi art.27 c.1,2 DL98/11', N'N', N'N020501', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N2.2', N'Vendite contribuenti forfait art.1 c.54-89 L190/14', N'N', N'N020502', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N2.2', N'Variazioni imponibile art.26 c.3', N'N', N'N020601', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N2.2', N'Passaggi interni non soggetti ad Iva ', N'N', N'N020602', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N2.2', N'Cessioni libri acquistati UE DM 9/4/93', N'N', N'N020603', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N2.2', N'Rimborso oneri lav.temporaneo art.26bis L196/97', N'N', N'N020604', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N2.2', N'Rimborso oneri distacco personale art.8c.35 L67/88', N'N', N'N020605', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N2.2', N'Operazioni effettuate con terremotati', N'N', N'N020606', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N3.1', N'Non imp. art.8 c.1 lett.a (esportazione diretta)', N'N', N'N030101', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N3.1', N'Non imp. art.8 c.1 lett.a (triangolazione naz.)', N'N', N'N030102', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N3.1', N'Non imp. art.8 c.1 lett.a (triang.: IT-esport.IT)', N'N', N'N030103', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N3.1', N'Non imp. art.8 c.1 lett.a (triang.: esport.IT-EE)', N'N', N'N030104', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N3.1', N'Agr.reg.norm: esport. agricole art.8 c.1 lett.a', N'N', N'N030105', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N3.1', N'Non imp. art.8 c.1 lett.b (trasp.cession.no resid)', N'N', N'N030106', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N3.1', N'Non imp. art.8 c.1 lett.a e b ', N'N', N'N030107', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N3.6', N'Cessioni  gratuite  all''esportazione art.8 c.1', N'N', N'N030108', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N3.4', N'Non imponibili art.8bis ', N'N', N'N030109', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N3.4', N'Non imp. art.9 c.1 (servizi internazionali)', N'N', N'N030110', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N3.4', N'Non imp. art.72 (accordi internazionali)', N'N', N'N030111', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N3.3', N'Non imponibili art.71 (San Marino)', N'N', N'N030112', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N3.4', N'Non imponibili art.71 (Vaticano)', N'N', N'N030113', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N' -- ', N'Non imponibili art.71 (San Marino/Vaticano)', N'N', N'N030114', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N' -- ', N'Agr.reg.norm: non imp. art.71(San Marino/Vaticano)', N'N', N'N030115', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N3.4', N'Altre operazioni non imponibili', N'N', N'N030116', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N3.6', N'Altre operazioni non imponibili no concorr.plafond', N'N', N'N030117', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N3.1', N'Non imp. art.8 c.1 lett.b-bis (fini  umanitari)', N'N', N'N030118', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N3.5', N'Non imp.art.8 c.1 lett.c (esp.indir.lett.intento)', N'N', N'N030201', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N3.5', N'Non imp. art.8bis c.2 (op.assim. lettera intento)', N'N', N'N030202', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N3.5', N'Non imp. art.9 c.2 (servizi internaz.lett.intento)', N'N', N'N030203', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N3.5', N'Non imp.art.72 c.1 (accordi internaz.lett.intento)', N'N', N'N030204', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N3.5', N'Agr.reg.norm:esport.agri.indir.lett.intento a.8c.2', N'N', N'N030205', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N' -- ', N'Non imp. art.50bis c.4 lett.fg DL331/93 (dep. iva)', N'N', N'N030300', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N3.1', N'Non imp. art.50bis c.4 lett.g DL331/93 (depos.iva)', N'N', N'N030301', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N3.2', N'Non imp. art.50bis c.4 lett.f DL331/93 (depos.iva)', N'N', N'N030302', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N3.2', N'Non imp. art.41 DL331/93 (cessioni intra)', N'N', N'N030401', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N3.2', N'Agr.reg.norm: cessioni intra agricole art.41/331', N'N', N'N030402', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N3.2', N'Non imp. art.58 c.1 DL331/93 (triangol.nazionali)', N'N', N'N030403', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N3.2', N'Agr.reg.norm: non imp. art.58 c.1 DL331/93', N'N', N'N030404', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N3.6', N'Non imp. art.38quater c.1 (cess. a viagg. extraUE)', N'N', N'N030501', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N3.4', N'Provvigioni art.74ter c.8 viaggi extraUE', N'N', N'N030502', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N' --', N'Non imp. art.14 legge n.49/87 (cessioni a ONG)', N'N', N'N030503', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N' -- ', N'Passaggi interni non imponibili', N'N', N'N030504', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N4', N'Esente art.10 (op.abituali, occasionali  pro rata)', N'N', N'N040101', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N4', N'Esente art.10 n.da 1 a 9 (no att. propria impresa)', N'N', N'N040102', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N4', N'Esente art.10 n.11 (oro da investimento)', N'N', N'N040103', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N4', N'Esente a.19c.3lett.abis (op.a.10 1-4 beni extraUE)', N'N', N'N040104', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N4', N'Esente art.10 n.27quinquies (beni iva tot.indetr.)', N'N', N'N040105', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N4', N'Esente art.10 n.18 (prestazioni sanitarie)', N'N', N'N040106', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N4', N'Esente art.10 n.19 (prestazioni ricovero e cura)', N'N', N'N040107', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N4', N'Passaggi interni esenti', N'N', N'N040108', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N4', N'Operazioni esenti effettuate verso condomini', N'N', N'N040109', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N4', N'Esente art.10 n.22 (biblioteche, visite musei, ecc.)', N'N', N'N040110', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N4', N'Esente art.124 c.2 DL34/20 (op.contenimento Covid)', N'N', N'N040111', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N4', N'Esente art1 c452-3 L178/20 (diagn.e vaccini Covid)', N'N', N'N040112', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N5', N'Cessioni in regime del margine art.36 DL n.41/95', N'N', N'N050100', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N5', N'Cessioni reg. margine analitico art.36 c.1 DL41/95', N'N', N'N050101', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N5', N'Cessioni reg. margine globale art.36 c.6 DL41/95', N'N', N'N050102', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N5', N'Cessioni reg. margine forfait art.36 c.5 DL41/95', N'N', N'N050103', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N5', N'Cessioni reg. margine non imponibili', N'N', N'N050104', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N5', N'Regime speciale agenzie di viaggio art.74ter', N'N', N'N050200', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N5', N'Reg. speciale agenzie viaggio art.74ter  prest.UE', N'N', N'N050201', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N5', N'Reg.spec. agenzie viaggio art.74ter prest.extraUE', N'N', N'N050202', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N5', N'Reg.speciale agenzie viaggio art.74ter prest.miste', N'N', N'N050203', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N6.4', N'Art.17c.6lett.abis (fabbr.imponib.art.10 8bis/ter)', N'N', N'N060101', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N6.1', N'Art.74 c.7,8 (cess.rottami, metalli ferrosi e non)', N'N', N'N060102', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N6.2', N'Art.17  c.5 (cessioni oro e argento)', N'N', N'N060103', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N6.3', N'Art.17 c.6 lett.a (prestaz.sett.edile subappalto)', N'N', N'N060104', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N6.5', N'Art.17  c.6 lett.b (cessioni telefoni cellulari)', N'N', N'N060105', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N6.6', N'Art.17 c.6 lett.c (micropr. unità centrali elab.)', N'N', N'N060106', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N6.7', N'Art.17 c.6 lett.ater (servizi su edifici)', N'N', N'N060107', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N6.8', N'Art.17 c.6 lett.dbis,dter,dquater (gas/en.elett.)', N'N', N'N060108', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N2.1', N'Cessione di beni art. 7bis - UE', N'N', N'N060109', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N2.1', N'Servizi art.7ter - UE', N'N', N'N060201', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N2.1', N'Servizi art.7quater - UE', N'N', N'N060202', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N2.1', N'Servizi art.7quinquies - UE', N'N', N'N060203', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N3.6', N'Provvigioni art. 74-ter, co.8 viaggi UE', N'N', N'N060301', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito]) VALUES (N'N3.2', N'Vend. a distanza no imp. art.41 c.1 lett.b DL331/93', N'N', N'N070101', NULL)
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'TD16', N'integrazione fattura reverse charge interno', N'TD')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'TD17', N'integrazione/autofattura per acquisto servizi dall estero', N'TD')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'TD18', N'integrazione per acquisto di beni intracomunitari', N'TD')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'TD19', N'integrazione/autofattura per acquisto di beni ex art.17 c.2 DPR 633/72', N'TD')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'TD20', N'autofattura per regolarizzazione e integrazione delle fatture (ex art.6 c.8 e 9-bis d.lgs. 471/97  o  art.46 c.5 D.L. 331/93)', N'TD')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'TD21', N'autofattura per splafonamento', N'TD')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'TD22', N'estrazione beni da Deposito IVA', N'TD')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'TD23', N'estrazione beni da Deposito IVA con versamento IVA', N'TD')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'TD24', N'fattura differita di cui art. 21, comma 4, lett. a)', N'TD')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'TD25', N'fattura differita di cui art. 21, comma 4, terzo periodo lett. b)', N'TD')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'TD26', N'cessione di beni ammortizzabili e per passaggi interni (ex art.36 DPR 633/72)', N'TD')
INSERT INTO [TabCodificaFattPA] ([Codifica], [Descrizione], [TipoCodifica]) VALUES (N'TD27', N'fattura per autoconsumo o per cessioni gratuite senza rivalsa', N'TD')
GO

-- Code references: FatturaPA payment modes, DATEV codes, cost centres (FormAggiornamenti)
INSERT INTO [TabRifCodici] ([Oggetto], [Riferimento], [Codice], [UgualeA], [Descrizione]) VALUES (N'ModalitaPagamento', N'FATTPA', N'MP01', N'Contanti', N'')
INSERT INTO [TabRifCodici] ([Oggetto], [Riferimento], [Codice], [UgualeA], [Descrizione]) VALUES (N'ModalitaPagamento', N'FATTPA', N'MP02', N'Assegno', N'')
INSERT INTO [TabRifCodici] ([Oggetto], [Riferimento], [Codice], [UgualeA], [Descrizione]) VALUES (N'ModalitaPagamento', N'FATTPA', N'MP03', N'Assegno circolare', N'')
INSERT INTO [TabRifCodici] ([Oggetto], [Riferimento], [Codice], [UgualeA], [Descrizione]) VALUES (N'ModalitaPagamento', N'FATTPA', N'MP05', N'Bonifico', N'')
INSERT INTO [TabRifCodici] ([Oggetto], [Riferimento], [Codice], [UgualeA], [Descrizione]) VALUES (N'ModalitaPagamento', N'FATTPA', N'MP12', N'RIBA', N'')
INSERT INTO [TabRifCodici] ([Oggetto], [Riferimento], [Codice], [UgualeA], [Descrizione]) VALUES (N'ModalitaPagamento', N'FATTPA', N'MP09', N'RID', N'')
INSERT INTO [TabRifCodici] ([Oggetto], [Riferimento], [Codice], [UgualeA], [Descrizione]) VALUES (N'ModalitaPagamento', N'FATTPA', N'MP10', N'RID utenze', N'')
INSERT INTO [TabRifCodici] ([Oggetto], [Riferimento], [Codice], [UgualeA], [Descrizione]) VALUES (N'ModalitaPagamento', N'FATTPA', N'MP11', N'RID veloce', N'')
INSERT INTO [TabRifCodici] ([Oggetto], [Riferimento], [Codice], [UgualeA], [Descrizione]) VALUES (N'ModalitaPagamento', N'FATTPA', N'MP08', N'Carta di credito', N'')
INSERT INTO [TabRifCodici] ([Oggetto], [Riferimento], [Codice], [UgualeA], [Descrizione]) VALUES (N'ModalitaPagamento', N'FATTPA', N'MP13', N'MAV', N'')
INSERT INTO [TabRifCodici] ([Oggetto], [Riferimento], [Codice], [UgualeA], [Descrizione]) VALUES (N'ModalitaPagamento', N'FATTPA', N'MP18', N'bollettino di c/c postale', N'')
INSERT INTO [TabRifCodici] ([Oggetto], [Riferimento], [Codice], [UgualeA], [Descrizione]) VALUES (N'ModalitaPagamento', N'FATTPA', N'MP19', N'SEPA Direct Debit', N'')
INSERT INTO [TabRifCodici] ([Oggetto], [Riferimento], [Codice], [UgualeA], [Descrizione]) VALUES (N'ModalitaPagamento', N'FATTPA', N'MP20', N'SEPA Direct Debit CORE', N'')
INSERT INTO [TabRifCodici] ([Oggetto], [Riferimento], [Codice], [UgualeA], [Descrizione]) VALUES (N'ModalitaPagamento', N'FATTPA', N'MP21', N'SEPA Direct Debit B2B', N'')
INSERT INTO [TabRifCodici] ([Oggetto], [Riferimento], [Codice], [UgualeA], [Descrizione]) VALUES (N'TipoPagamento', N'DATEV', N'ASS', N'Assegno', N'')
INSERT INTO [TabRifCodici] ([Oggetto], [Riferimento], [Codice], [UgualeA], [Descrizione]) VALUES (N'TipoPagamento', N'DATEV', N'BON', N'Bonifico', N'')
INSERT INTO [TabRifCodici] ([Oggetto], [Riferimento], [Codice], [UgualeA], [Descrizione]) VALUES (N'TipoPagamento', N'DATEV', N'CASS', N'Contrassegno', N'')
INSERT INTO [TabRifCodici] ([Oggetto], [Riferimento], [Codice], [UgualeA], [Descrizione]) VALUES (N'TipoPagamento', N'DATEV', N'CRED', N'Carta di credito', N'')
INSERT INTO [TabRifCodici] ([Oggetto], [Riferimento], [Codice], [UgualeA], [Descrizione]) VALUES (N'TipoPagamento', N'DATEV', N'RD', N'Contanti', N'')
INSERT INTO [TabRifCodici] ([Oggetto], [Riferimento], [Codice], [UgualeA], [Descrizione]) VALUES (N'TipoPagamento', N'DATEV', N'RID', N'RID', N'')
INSERT INTO [TabRifCodici] ([Oggetto], [Riferimento], [Codice], [UgualeA], [Descrizione]) VALUES (N'TipoPagamento', N'DATEV', N'CCP', N'c\c postale', N'')
INSERT INTO [TabRifCodici] ([Oggetto], [Riferimento], [Codice], [UgualeA], [Descrizione]) VALUES (N'TipoPagamento', N'DATEV', N'TR', N'RIBA', N'')
INSERT INTO [TabRifCodici] ([Oggetto], [Riferimento], [Codice], [UgualeA], [Descrizione]) VALUES (N'CodCausaleFA', N'DATEV', N'v05', N'2', N'')
INSERT INTO [TabRifCodici] ([Oggetto], [Riferimento], [Codice], [UgualeA], [Descrizione]) VALUES (N'CodCausaleNC', N'DATEV', N'v06', N'12', N'')
INSERT INTO [TabRifCodici] ([Oggetto], [Riferimento], [Codice], [UgualeA], [Descrizione]) VALUES (N'CodCausaleRegFattForn', N'DATEV', N'a05', N'3', N'')
INSERT INTO [TabRifCodici] ([Oggetto], [Riferimento], [Codice], [UgualeA], [Descrizione]) VALUES (N'CodCausaleRegNCForn', N'DATEV', N'a06', N'13', N'')
INSERT INTO [TabRifCodici] ([Oggetto], [Riferimento], [Codice], [UgualeA], [Descrizione]) VALUES (N'CodCausaleFA_IvaSosp', N'DATEV', N'v20', N'2', N'')
INSERT INTO [TabRifCodici] ([Oggetto], [Riferimento], [Codice], [UgualeA], [Descrizione]) VALUES (N'CodCausaleNC_IvaSosp', N'DATEV', N'v20', N'12', N'')
INSERT INTO [TabRifCodici] ([Oggetto], [Riferimento], [Codice], [UgualeA], [Descrizione]) VALUES (N'CodCausaleRegFattCaricoMag', N'DATEV', N'a05', N'10', N'')
INSERT INTO [TabRifCodici] ([Oggetto], [Riferimento], [Codice], [UgualeA], [Descrizione]) VALUES (N'CentriCosto', N'DATEV', N'c00001', N'', N'CentriCosto c00001')
INSERT INTO [TabRifCodici] ([Oggetto], [Riferimento], [Codice], [UgualeA], [Descrizione]) VALUES (N'CentriCosto', N'DATEV', N'c00002', N'', N'CentriCosto c00002')
INSERT INTO [TabRifCodici] ([Oggetto], [Riferimento], [Codice], [UgualeA], [Descrizione]) VALUES (N'CentriCosto', N'DATEV', N'c00003', N'', N'CentriCosto c00003')
INSERT INTO [TabRifCodici] ([Oggetto], [Riferimento], [Codice], [UgualeA], [Descrizione]) VALUES (N'CentriCosto', N'DATEV', N'c00004', N'', N'CentriCosto c00004')
GO

-- Barcode types, sizes, colours (FormAggiornamenti)
INSERT INTO [TabTipiBarcode] ([Tipo], [Lunghezza], [CheckDigit], [Alfanumerico], [CodNazione], [Abilitato], [predefinito], [CodiceFisso]) VALUES (N'EAN 13', 13, 1, 0, 80, 1, 0, N'')
INSERT INTO [TabTipiBarcode] ([Tipo], [Lunghezza], [CheckDigit], [Alfanumerico], [CodNazione], [Abilitato], [predefinito], [CodiceFisso]) VALUES (N'CODE128 B', 13, 0, 1, 80, 1, 1, N'00000')
INSERT INTO [TabTipiBarcode] ([Tipo], [Lunghezza], [CheckDigit], [Alfanumerico], [CodNazione], [Abilitato], [predefinito], [CodiceFisso]) VALUES (N'CODABAR', 13, 0, 1, 80, 0, 0, N'')
INSERT INTO [TabTipiBarcode] ([Tipo], [Lunghezza], [CheckDigit], [Alfanumerico], [CodNazione], [Abilitato], [predefinito], [CodiceFisso]) VALUES (N'EAN-8', 8, 1, 0, 80, 0, 0, N'')
INSERT INTO [TabTipiBarcode] ([Tipo], [Lunghezza], [CheckDigit], [Alfanumerico], [CodNazione], [Abilitato], [predefinito], [CodiceFisso]) VALUES (N'DATAMATRIX', 1000, 0, 1, 80, 0, 0, N'')
INSERT INTO [TabTipiBarcode] ([Tipo], [Lunghezza], [CheckDigit], [Alfanumerico], [CodNazione], [Abilitato], [predefinito], [CodiceFisso]) VALUES (N'QR CODE', 1000, 0, 1, 80, 0, 0, N'')
INSERT INTO [TabTaglie] ([DescrizioneTaglia]) VALUES (N'Abbigliamento Uomo')
INSERT INTO [TabTaglie] ([DescrizioneTaglia]) VALUES (N'Abbigliamento Donna')
INSERT INTO [TabTaglie] ([DescrizioneTaglia]) VALUES (N'Abbigliamento Bambino')
INSERT INTO [TabTaglie] ([DescrizioneTaglia]) VALUES (N'Camicie misure standard uomo')
INSERT INTO [TabTaglie] ([DescrizioneTaglia]) VALUES (N'Collo uomo')
INSERT INTO [TabTaglie] ([DescrizioneTaglia]) VALUES (N'Giroseno donna')
INSERT INTO [TabTaglie] ([DescrizioneTaglia]) VALUES (N'Intimo donna')
INSERT INTO [TabTaglie] ([DescrizioneTaglia]) VALUES (N'Intimo uomo')
INSERT INTO [TabTaglie] ([DescrizioneTaglia]) VALUES (N'Scarpa bambino')
INSERT INTO [TabTaglie] ([DescrizioneTaglia]) VALUES (N'Scarpe donna ITA')
INSERT INTO [TabTaglie] ([DescrizioneTaglia]) VALUES (N'Scarpe donna UK')
INSERT INTO [TabTaglie] ([DescrizioneTaglia]) VALUES (N'Scarpe donna USA')
INSERT INTO [TabTaglie] ([DescrizioneTaglia]) VALUES (N'Scarpe uomo ITA')
INSERT INTO [TabTaglie] ([DescrizioneTaglia]) VALUES (N'Scarpe uomo UK')
INSERT INTO [TabTaglie] ([DescrizioneTaglia]) VALUES (N'Scarpe uomo USA')
INSERT INTO [TabTaglie] ([DescrizioneTaglia]) VALUES (N'Taglia bambino EU')
INSERT INTO [TabTaglie] ([DescrizioneTaglia]) VALUES (N'Taglia bambino UK')
INSERT INTO [TabTaglie] ([DescrizioneTaglia]) VALUES (N'Taglia Coppa Reggiseno')
INSERT INTO [TabTaglie] ([DescrizioneTaglia]) VALUES (N'Taglia donna UK')
INSERT INTO [TabTaglie] ([DescrizioneTaglia]) VALUES (N'Taglia Reggiseno')
INSERT INTO [TabTaglie] ([DescrizioneTaglia]) VALUES (N'Taglia uomo UK')
INSERT INTO [TabTaglie] ([DescrizioneTaglia]) VALUES (N'Taglie donna EU')
INSERT INTO [TabTaglie] ([DescrizioneTaglia]) VALUES (N'Taglie donna USA')
INSERT INTO [TabTaglie] ([DescrizioneTaglia]) VALUES (N'Taglie uomo EU')
INSERT INTO [TabTaglie] ([DescrizioneTaglia]) VALUES (N'Taglie uomo USA')
INSERT INTO [TabTaglie] ([DescrizioneTaglia]) VALUES (N'Torace uomo')
INSERT INTO [TabTaglie] ([DescrizioneTaglia]) VALUES (N'Vita uomo')
INSERT INTO [TabColori] ([DescrizioneColore], [Abilitato]) VALUES (N'Arancione', 1)
INSERT INTO [TabColori] ([DescrizioneColore], [Abilitato]) VALUES (N'Azzurro', 1)
INSERT INTO [TabColori] ([DescrizioneColore], [Abilitato]) VALUES (N'Beige', 1)
INSERT INTO [TabColori] ([DescrizioneColore], [Abilitato]) VALUES (N'Bianco', 1)
INSERT INTO [TabColori] ([DescrizioneColore], [Abilitato]) VALUES (N'Blu', 1)
INSERT INTO [TabColori] ([DescrizioneColore], [Abilitato]) VALUES (N'Bordeaux', 1)
INSERT INTO [TabColori] ([DescrizioneColore], [Abilitato]) VALUES (N'Celeste', 1)
INSERT INTO [TabColori] ([DescrizioneColore], [Abilitato]) VALUES (N'Crema', 1)
INSERT INTO [TabColori] ([DescrizioneColore], [Abilitato]) VALUES (N'Fucsia', 1)
INSERT INTO [TabColori] ([DescrizioneColore], [Abilitato]) VALUES (N'Giallo', 1)
INSERT INTO [TabColori] ([DescrizioneColore], [Abilitato]) VALUES (N'Grigio', 1)
INSERT INTO [TabColori] ([DescrizioneColore], [Abilitato]) VALUES (N'Grigio topo', 1)
INSERT INTO [TabColori] ([DescrizioneColore], [Abilitato]) VALUES (N'Marrone', 1)
INSERT INTO [TabColori] ([DescrizioneColore], [Abilitato]) VALUES (N'Nero', 1)
INSERT INTO [TabColori] ([DescrizioneColore], [Abilitato]) VALUES (N'Rosa', 1)
INSERT INTO [TabColori] ([DescrizioneColore], [Abilitato]) VALUES (N'Rosso', 1)
INSERT INTO [TabColori] ([DescrizioneColore], [Abilitato]) VALUES (N'Salmone', 1)
INSERT INTO [TabColori] ([DescrizioneColore], [Abilitato]) VALUES (N'Turchese', 1)
INSERT INTO [TabColori] ([DescrizioneColore], [Abilitato]) VALUES (N'Verde', 1)
INSERT INTO [TabColori] ([DescrizioneColore], [Abilitato]) VALUES (N'Viola', 1)
GO

-- Subject types (FormAggiornamenti inserts them with these ids)
INSERT INTO [Tab_TipologiaSoggetto] ([IDTipologia], [Descrizione], [Note]) VALUES (1, N'Società', N'')
INSERT INTO [Tab_TipologiaSoggetto] ([IDTipologia], [Descrizione], [Note]) VALUES (2, N'Ditta Individuale', N'')
INSERT INTO [Tab_TipologiaSoggetto] ([IDTipologia], [Descrizione], [Note]) VALUES (13, N'Persona Fisica', N'')
INSERT INTO [Tab_TipologiaSoggetto] ([IDTipologia], [Descrizione], [Note]) VALUES (14, N'Condominio/Associazione', N'')
GO

-- Vehicles: deadline types, job-sheet states, vehicle types (FormAggiornamenti, PannelloPrincipale.AvviaPannello)
INSERT INTO [TabVeicoli_TipoScadenze] ([TipoScadenza]) VALUES (N'Data Assicurazione')
INSERT INTO [TabVeicoli_TipoScadenze] ([TipoScadenza]) VALUES (N'Data Bollo')
INSERT INTO [TabVeicoli_TipoScadenze] ([TipoScadenza]) VALUES (N'Data Revisione Bombola Gas')
INSERT INTO [TabVeicoli_TipoScadenze] ([TipoScadenza]) VALUES (N'Data Revisione')
INSERT INTO [TabVeicoli_TipoScadenze] ([TipoScadenza]) VALUES (N'Data Tagliando')
INSERT INTO [TabVeicoli_TipoScadenze] ([TipoScadenza]) VALUES (N'Data Cambio Olio')
INSERT INTO [TabVeicoli_TipoScadenze] ([TipoScadenza]) VALUES (N'Data Cambio Pneumatici')
INSERT INTO [TabVeicoli_TipoScadenze] ([TipoScadenza]) VALUES (N'Data Cambio Filtri')
INSERT INTO [TabVeicoli_TipoScadenze] ([TipoScadenza]) VALUES (N'Data Revisione Freni')
INSERT INTO [TabVeicoli_StatoSchedaLavoro] ([Descrizione], [is_default]) VALUES (N'Aperta', 1)
INSERT INTO [TabVeicoli_StatoSchedaLavoro] ([Descrizione], [is_default]) VALUES (N'Chiusa', 1)
INSERT INTO [TabVeicoli_StatoSchedaLavoro] ([Descrizione], [is_default]) VALUES (N'Da Fatturare', 1)
INSERT INTO [TabVeicoli_StatoSchedaLavoro] ([Descrizione], [is_default]) VALUES (N'Fatturata', 1)
INSERT INTO [TabVeicolo_Tipo] ([CodTipo], [Descrizione]) VALUES (N'', N'Autovettura')
INSERT INTO [TabVeicolo_Tipo] ([CodTipo], [Descrizione]) VALUES (N'', N'Motocicletta')
INSERT INTO [TabVeicolo_Tipo] ([CodTipo], [Descrizione]) VALUES (N'', N'Autocarro')
GO

-- E-mail templates (FormAggiornamenti.NuovoDBEModelliEmail.vb)
INSERT INTO [TabModelliEmail] ([ModelloEmail], [Oggetto], [TestoEmail], [PathPredefinitoAllegato]) VALUES (N'Invio Fattura', N'Invio Fattura n° ……… del ……………..', N'Spett.le #DestinatarioNome#
Le inviamo in allegato a questa mail la fattura numero …………………., emessa in data …………………... , precisando che tale modalità è valida ai fini fiscali ai sensi della Ris. Min. 28/5/97 n. 132/e.
Cordiali saluti.
#MiaAzienda#
#MioIndirizzo#
#MiaPartitaIva#
#MiaEmail#
', N'')
INSERT INTO [TabModelliEmail] ([ModelloEmail], [Oggetto], [TestoEmail], [PathPredefinitoAllegato]) VALUES (N'Informativa sulla privacy', N'Informativa sulla privacy', N'Spett.le #DestinatarioNome#,
Inviamo di seguito il testo relativo al trattamento dei dati personali.
INFORMATIVA SULLA PRIVACY
Ai sensi dell’art. 13 del D. Lgs. 196/2003 (di seguito 
Codice Privacy
) e dell’art. 13 del Regolamento UE n. 2016/679 (di seguito 
GDPR 2016/679
), recante disposizioni a tutela delle persone e di altri soggetti rispetto al trattamento dei dati personali, desideriamo informarLa che i dati personali da Lei forniti formeranno oggetto di trattamento nel rispetto della normativa sopra richiamata e degli obblighi di riservatezza cui è tenuta il COA 
Titolare e responsabile del trattamento:
Il Titolare del trattamento è #MiaAzienda# - #MioIndirizzo# - #MiaPartitaIva#
Tipologia di dati trattati:
Il Titolare tratta i dati personali, identificativi (ad esempio, nome, cognome, ragione sociale, indirizzo, telefono, e-mail, riferimenti bancari e di pagamento – in seguito,
dati personali
 o anche 
dati
) da Lei comunicati in occasione della conclusione di contratti per i servizi del Titolare.
Finalità del trattamento
I dati personali da Lei forniti saranno utilizzati per l’invio via email o sms o telefonicamente di offerte o iniziative commerciali relative ai nostri software gestionali.
Saranno inoltre utilizzati per adempiere agli obblighi precontrattuali, contrattuali e fiscali derivanti da rapporti con Lei in essere.
Modalità di trattamento e conservazione
Il trattamento sarà svolto in forma automatizzata e/o manuale, nel rispetto di quanto previsto dall’art. 32 del GDPR 2016/679 e dall’Allegato B del D.Lgs. 196/2003 (artt. 33-36 del Codice) in materia di misure di sicurezza, ad opera esclusivamente del titolare e dei suoi incaricati  in ottemperanza a quanto previsto dagli art. 29 GDPR 2016/ 679.
Le segnaliamo che, nel rispetto dei principi di liceità, limitazione delle finalità e minimizzazione dei dati, ai sensi dell’art. 5 GDPR 2016/679, previo il Suo consenso libero ed esplicito espresso in calce alla presente informativa, i Suoi dati personali saranno conservati per il periodo di tempo necessario per il conseguimento delle finalità per le quali sono raccolti e trattati.
Per quanto riguarda i dati trattati in forma elettronica, si sottolinea che sono state adottate tutte quelle misure di sicurezza appropriate per tutelare i diritti, le libertà e i legittimi interessi dell''interessato come da Reg. UE 2016/679.
Ambito di comunicazione e diffusione
Informiamo inoltre che i dati raccolti non saranno mai diffusi e non saranno oggetto di comunicazione senza Suo esplicito consenso, salvo le comunicazioni necessarie che possono comportare il trasferimento di dati ad enti pubblici, a consulenti o ad altri soggetti per l’adempimento degli obblighi di legge.
Trasferimento dei dati personali
I suoi dati non saranno trasferiti né in Stati membri dell’Unione Europea né in Paesi terzi non appartenenti all’Unione Europea.
Diritti dell’interessato
In ogni momento, Lei potrà esercitare, ai sensi dell’art. 7 del D.Lgs. 196/2003 e degli articoli dal 15 al 22 del Regolamento UE n. 2016/679, il diritto di:
a) chiedere la conferma dell’esistenza o meno di propri dati personali;
b) ottenere le indicazioni circa le finalità del trattamento, le categorie dei dati personali, i destinatari o le categorie di destinatari a cui i dati personali sono stati o saranno comunicati e, quando possibile, il periodo di conservazione;
c) ottenere la rettifica e la cancellazione dei dati;
d) ottenere la limitazione del trattamento;
e) ottenere la portabilità dei dati, ossia riceverli da un titolare del trattamento, in un formato strutturato, di uso comune e leggibile da dispositivo automatico, e trasmetterli ad un altro titolare del trattamento senza impedimenti;
f) opporsi al trattamento in qualsiasi momento ed anche nel caso di trattamento per finalità di marketing diretto;
g) opporsi ad un processo decisionale automatizzato relativo alle persone ?siche, compresa la profilazione.
h) chiedere al titolare del trattamento l’accesso ai dati personali e la rettifica o la cancellazione degli stessi o la limitazione del trattamento che lo riguardano o di opporsi al loro trattamento, oltre al diritto alla portabilità dei dati;
i) revocare il consenso in qualsiasi momento senza pregiudicare la liceità del trattamento basata sul consenso prestato prima della revoca;
j) proporre reclamo a un’autorità di controllo.
Può esercitare i Suoi diritti con richiesta scritta inviata a #MiaAzienda#l, all''indirizzo postale della sede legale o all’indirizzo mail#MiaEmail#
', N'')
INSERT INTO [TabModelliEmail] ([ModelloEmail], [Oggetto], [TestoEmail], [PathPredefinitoAllegato]) VALUES (N'Offerta speciale', N'Offerta speciale', N'Spett.le #DestinatarioNome# ,
desideriamo innanzitutto ringraziarvi per la disponibilità dimostrata presso il nostro punto vendita.  #MiaAzienda# .
Vogliamo informarti che da a per i fedelissimi ci saranno offerte vantaggiose da non perdere!!
offerta 1 ........................
offerta 2 ........................
offerta 3 ........................
Luogo e data
Cordiali saluti
#MiaAzienda#
#MioIndirizzo#
#MiaPartitaIva#
#MiaEmail#
', N'')
INSERT INTO [TabModelliEmail] ([ModelloEmail], [Oggetto], [TestoEmail], [PathPredefinitoAllegato]) VALUES (N'Apertura nuovo punto vendita', N'Comunicazione apertura nuovo punto vendita', N'Spett.le #DestinatarioNome#,
è per noi un grande piacere informarLa che, per meglio rispondere ai bisogni della nostra clientela, 
dal giorno………….  sarà a Sua disposizione a ……………………………….., in ……………………………., un nostro nuovo punto vendita.
Confidando in una Sua gradita visita, La salutiamo cordialmente.
Luogo e data
Cordiali saluti
#MiaAzienda#
#MioIndirizzo#
#MiaPartitaIva#
#MiaEmail#
', N'')
INSERT INTO [TabModelliEmail] ([ModelloEmail], [Oggetto], [TestoEmail], [PathPredefinitoAllegato]) VALUES (N'Sollecito pagamento', N'Sollecito pagamento', N'Gentile cliente,
da un controllo della nostra contabilità risulta, che alla data odierna, non sono state ancora da voi pagate alcune fatture già scadute.
Le fatture in questione sono le seguenti:
fattura n…. del….. di euro……..scaduta il…….;
Vi preghiamo pertanto di regolarizzare al più presto la vostra posizione contabile.
Vi- rammentiamo che il pagamento può essere effettuato tramite bonifico bancario utilizzando le seguenti coordinate…..................................
o a mezzo assegno bancario o circolare.
Nel caso abbiate già provveduto al pagamento di quanto dovuto, vi preghiamo di ritenere nulla la nostra richiesta.
Vi ringraziamo per l’attenzione e vi porgiamo cordiali saluti.
#MiaAzienda#
#MioIndirizzo#
#MiaPartitaIva#
#MiaEmail#
', N'')
INSERT INTO [TabModelliEmail] ([ModelloEmail], [Oggetto], [TestoEmail], [PathPredefinitoAllegato]) VALUES (N'Chiusura per ferie', N'Comunicazioone chiusura attività per ferie', N'Spett.le #DestinatarioNome#,
La presente per comunicarVi che la nostra attività chiuderà per ferie dal __/__/____ al __/__/____ . 
L’attività riprenderà regolarmente il giorno __/__/____. 
E’ possibile inviare documenti a mezzo fax al numero: #MioNumeroFax#  che resterà sempre attivo.
E’ inoltre possibile utilizzare il servizio di posta elettronica al seguente indirizzo: #MiaEmail#
Auguriamo a tutti buone vacanze!
Luogo e data
#MiaAzienda#
#MioIndirizzo#
#MiaPartitaIva#
#MiaEmail#
', N'')
GO

-- Countries (Descrizione as the forms show it; CodISO read by the documents; the Olanda row FormAggiornamenti adds)
INSERT INTO [Tab_CodiciISOStati] ([CodContinente], [DenomContinente], [CodiceArea], [DenominazioneArea], [CodiceISTAT], [Descrizione], [DescrizioneEN], [CodiceMin], [CodiceAT], [CodiceUNSDM49], [CodISO], [CodiceISO3166alpha3], [CodiceISTATStatoPadre], [CodiceISOalpha3StatoPadre]) VALUES (1, N'Europa', N'11', N'Unione europea', N'', N'Italia', N'Italy', N'', N'', N'380', N'IT', N'ITA', N'', N'')
INSERT INTO [Tab_CodiciISOStati] ([CodContinente], [DenomContinente], [CodiceArea], [DenominazioneArea], [CodiceISTAT], [Descrizione], [DescrizioneEN], [CodiceMin], [CodiceAT], [CodiceUNSDM49], [CodISO], [CodiceISO3166alpha3], [CodiceISTATStatoPadre], [CodiceISOalpha3StatoPadre]) VALUES (1, N'Europa', N'11', N'Unione europea', N'203', N'Austria', N'Austria', N'203', N'Z102', N'040', N'AT', N'AUT', N'', N'')
INSERT INTO [Tab_CodiciISOStati] ([CodContinente], [DenomContinente], [CodiceArea], [DenominazioneArea], [CodiceISTAT], [Descrizione], [DescrizioneEN], [CodiceMin], [CodiceAT], [CodiceUNSDM49], [CodISO], [CodiceISO3166alpha3], [CodiceISTATStatoPadre], [CodiceISOalpha3StatoPadre]) VALUES (1, N'Europa', N'11', N'Unione europea', N'206', N'Belgio', N'Belgium', N'206', N'Z103', N'056', N'BE', N'BEL', N'', N'')
INSERT INTO [Tab_CodiciISOStati] ([CodContinente], [DenomContinente], [CodiceArea], [DenominazioneArea], [CodiceISTAT], [Descrizione], [DescrizioneEN], [CodiceMin], [CodiceAT], [CodiceUNSDM49], [CodISO], [CodiceISO3166alpha3], [CodiceISTATStatoPadre], [CodiceISOalpha3StatoPadre]) VALUES (1, N'Europa', N'11', N'Unione europea', N'215', N'Francia', N'France', N'215', N'Z110', N'250', N'FR', N'FRA', N'', N'')
INSERT INTO [Tab_CodiciISOStati] ([CodContinente], [DenomContinente], [CodiceArea], [DenominazioneArea], [CodiceISTAT], [Descrizione], [DescrizioneEN], [CodiceMin], [CodiceAT], [CodiceUNSDM49], [CodISO], [CodiceISO3166alpha3], [CodiceISTATStatoPadre], [CodiceISOalpha3StatoPadre]) VALUES (1, N'Europa', N'11', N'Unione europea', N'216', N'Germania', N'Germany', N'216', N'Z112', N'276', N'DE', N'DEU', N'', N'')
INSERT INTO [Tab_CodiciISOStati] ([CodContinente], [DenomContinente], [CodiceArea], [DenominazioneArea], [CodiceISTAT], [Descrizione], [DescrizioneEN], [CodiceMin], [CodiceAT], [CodiceUNSDM49], [CodISO], [CodiceISO3166alpha3], [CodiceISTATStatoPadre], [CodiceISOalpha3StatoPadre]) VALUES (1, N'Europa', N'12', N'Altri paesi europei', N'219', N'Regno Unito', N'United Kingdom', N'219', N'Z114', N'826', N'GB', N'GBR', N'', N'')
INSERT INTO [Tab_CodiciISOStati] ([CodContinente], [DenomContinente], [CodiceArea], [DenominazioneArea], [CodiceISTAT], [Descrizione], [DescrizioneEN], [CodiceMin], [CodiceAT], [CodiceUNSDM49], [CodISO], [CodiceISO3166alpha3], [CodiceISTATStatoPadre], [CodiceISOalpha3StatoPadre]) VALUES (1, N'Europa', N'11', N'Unione europea', N'232', N'Paesi Bassi', N'Netherlands', N'232', N'Z126', N'528', N'NL', N'NLD', N'', N'')
INSERT INTO [Tab_CodiciISOStati] ([CodContinente], [DenomContinente], [CodiceArea], [DenominazioneArea], [CodiceISTAT], [Descrizione], [DescrizioneEN], [CodiceMin], [CodiceAT], [CodiceUNSDM49], [CodISO], [CodiceISO3166alpha3], [CodiceISTATStatoPadre], [CodiceISOalpha3StatoPadre]) VALUES (1, N'Europa', N'11', N'Unione europea', N'239', N'Spagna', N'Spain', N'239', N'Z131', N'724', N'ES', N'ESP', N'', N'')
INSERT INTO [Tab_CodiciISOStati] ([CodContinente], [DenomContinente], [CodiceArea], [DenominazioneArea], [CodiceISTAT], [Descrizione], [DescrizioneEN], [CodiceMin], [CodiceAT], [CodiceUNSDM49], [CodISO], [CodiceISO3166alpha3], [CodiceISTATStatoPadre], [CodiceISOalpha3StatoPadre]) VALUES (1, N'Europa', N'12', N'Altri paesi europei', N'241', N'Svizzera', N'Switzerland', N'241', N'Z133', N'756', N'CH', N'CHE', N'', N'')
INSERT INTO [Tab_CodiciISOStati] ([CodContinente], [DenomContinente], [CodiceArea], [DenominazioneArea], [CodiceISTAT], [Descrizione], [DescrizioneEN], [CodiceMin], [CodiceAT], [CodiceUNSDM49], [CodISO], [CodiceISO3166alpha3], [CodiceISTATStatoPadre], [CodiceISOalpha3StatoPadre]) VALUES (1, N'Paesi Bassi', N'11', N'Altri paesi europei', N'100', N'Olanda', N'Holland', N'100', N'n.d.', N'', N'NL', N'NL', N'', N'')
GO

-- Cadastral codes for the tax-code calculation (towns, and foreign states under EE)
INSERT INTO [TabCodFiscEU] ([CodiceCatasto], [Provincia], [Luogo]) VALUES (N'H501', N'RM', N'ROMA')
INSERT INTO [TabCodFiscEU] ([CodiceCatasto], [Provincia], [Luogo]) VALUES (N'F205', N'MI', N'MILANO')
INSERT INTO [TabCodFiscEU] ([CodiceCatasto], [Provincia], [Luogo]) VALUES (N'F839', N'NA', N'NAPOLI')
INSERT INTO [TabCodFiscEU] ([CodiceCatasto], [Provincia], [Luogo]) VALUES (N'L219', N'TO', N'TORINO')
INSERT INTO [TabCodFiscEU] ([CodiceCatasto], [Provincia], [Luogo]) VALUES (N'D612', N'FI', N'FIRENZE')
INSERT INTO [TabCodFiscEU] ([CodiceCatasto], [Provincia], [Luogo]) VALUES (N'A944', N'BO', N'BOLOGNA')
INSERT INTO [TabCodFiscEU] ([CodiceCatasto], [Provincia], [Luogo]) VALUES (N'D969', N'GE', N'GENOVA')
INSERT INTO [TabCodFiscEU] ([CodiceCatasto], [Provincia], [Luogo]) VALUES (N'G273', N'PA', N'PALERMO')
INSERT INTO [TabCodFiscEU] ([CodiceCatasto], [Provincia], [Luogo]) VALUES (N'L736', N'VE', N'VENEZIA')
INSERT INTO [TabCodFiscEU] ([CodiceCatasto], [Provincia], [Luogo]) VALUES (N'A662', N'BA', N'BARI')
INSERT INTO [TabCodFiscEU] ([CodiceCatasto], [Provincia], [Luogo]) VALUES (N'Z102', N'EE', N'AUSTRIA')
INSERT INTO [TabCodFiscEU] ([CodiceCatasto], [Provincia], [Luogo]) VALUES (N'Z103', N'EE', N'BELGIO')
INSERT INTO [TabCodFiscEU] ([CodiceCatasto], [Provincia], [Luogo]) VALUES (N'Z110', N'EE', N'FRANCIA')
INSERT INTO [TabCodFiscEU] ([CodiceCatasto], [Provincia], [Luogo]) VALUES (N'Z112', N'EE', N'GERMANIA')
INSERT INTO [TabCodFiscEU] ([CodiceCatasto], [Provincia], [Luogo]) VALUES (N'Z114', N'EE', N'REGNO UNITO')
INSERT INTO [TabCodFiscEU] ([CodiceCatasto], [Provincia], [Luogo]) VALUES (N'Z126', N'EE', N'PAESI BASSI')
INSERT INTO [TabCodFiscEU] ([CodiceCatasto], [Provincia], [Luogo]) VALUES (N'Z131', N'EE', N'SPAGNA')
INSERT INTO [TabCodFiscEU] ([CodiceCatasto], [Provincia], [Luogo]) VALUES (N'Z133', N'EE', N'SVIZZERA')
GO

-- Municipalities used when the dbComuni database is absent (Mod_FunzioniSQL.DSFiltraDatiComune)
INSERT INTO [gComuni] ([Nome], [IDProvincia], [CAP], [NomeProvincia], [Sigla], [NomeRegione]) VALUES (N'Roma', 58, N'00118', N'Roma', N'RM', N'Lazio')
INSERT INTO [gComuni] ([Nome], [IDProvincia], [CAP], [NomeProvincia], [Sigla], [NomeRegione]) VALUES (N'Milano', 15, N'20121', N'Milano', N'MI', N'Lombardia')
INSERT INTO [gComuni] ([Nome], [IDProvincia], [CAP], [NomeProvincia], [Sigla], [NomeRegione]) VALUES (N'Napoli', 63, N'80121', N'Napoli', N'NA', N'Campania')
INSERT INTO [gComuni] ([Nome], [IDProvincia], [CAP], [NomeProvincia], [Sigla], [NomeRegione]) VALUES (N'Torino', 1, N'10121', N'Torino', N'TO', N'Piemonte')
INSERT INTO [gComuni] ([Nome], [IDProvincia], [CAP], [NomeProvincia], [Sigla], [NomeRegione]) VALUES (N'Firenze', 48, N'50121', N'Firenze', N'FI', N'Toscana')
INSERT INTO [gComuni] ([Nome], [IDProvincia], [CAP], [NomeProvincia], [Sigla], [NomeRegione]) VALUES (N'Bologna', 37, N'40121', N'Bologna', N'BO', N'Emilia-Romagna')
INSERT INTO [gComuni] ([Nome], [IDProvincia], [CAP], [NomeProvincia], [Sigla], [NomeRegione]) VALUES (N'Genova', 10, N'16121', N'Genova', N'GE', N'Liguria')
INSERT INTO [gComuni] ([Nome], [IDProvincia], [CAP], [NomeProvincia], [Sigla], [NomeRegione]) VALUES (N'Palermo', 82, N'90121', N'Palermo', N'PA', N'Sicilia')
INSERT INTO [gComuni] ([Nome], [IDProvincia], [CAP], [NomeProvincia], [Sigla], [NomeRegione]) VALUES (N'Venezia', 27, N'30121', N'Venezia', N'VE', N'Veneto')
INSERT INTO [gComuni] ([Nome], [IDProvincia], [CAP], [NomeProvincia], [Sigla], [NomeRegione]) VALUES (N'Bari', 72, N'70121', N'Bari', N'BA', N'Puglia')
GO

-- dbComuni: the municipalities database that Class_DbComuni queries (one GEO_<country> table per
-- country, named as Class_DbComuni._ClNomeTabella maps them). Regione2 holds the province name
-- and Regione1 the region, as Elenco_ComuniRegistrati2 shows them; Nazione the country's ISO code
-- (Tab_CodiciISOStati.CodISO), as FormTestStati reads it. A handful of real rows.
-- Loaded by stubs/start-services.sh (SQL Server stand-in, --load dbComuni=...) into a new database.

CREATE TABLE [GEO_LINCHTEIN] (
    [IDComune] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Comune] nvarchar(200) NULL,
    [CAP] nvarchar(10) NULL,
    [SiglaProvincia] nvarchar(10) NULL,
    [Regione2] nvarchar(200) NULL,
    [Regione1] nvarchar(200) NULL,
    [Nazione] nvarchar(100) NULL
)
GO

CREATE TABLE [GEO_HUNGHERIA] (
    [IDComune] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Comune] nvarchar(200) NULL,
    [CAP] nvarchar(10) NULL,
    [SiglaProvincia] nvarchar(10) NULL,
    [Regione2] nvarchar(200) NULL,
    [Regione1] nvarchar(200) NULL,
    [Nazione] nvarchar(100) NULL
)
GO

CREATE TABLE [GEO_LUXEMBURGO] (
    [IDComune] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Comune] nvarchar(200) NULL,
    [CAP] nvarchar(10) NULL,
    [SiglaProvincia] nvarchar(10) NULL,
    [Regione2] nvarchar(200) NULL,
    [Regione1] nvarchar(200) NULL,
    [Nazione] nvarchar(100) NULL
)
GO

CREATE TABLE [GEO_SLOVACCHIA] (
    [IDComune] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Comune] nvarchar(200) NULL,
    [CAP] nvarchar(10) NULL,
    [SiglaProvincia] nvarchar(10) NULL,
    [Regione2] nvarchar(200) NULL,
    [Regione1] nvarchar(200) NULL,
    [Nazione] nvarchar(100) NULL
)
GO

CREATE TABLE [GEO_NORVEGIA] (
    [IDComune] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Comune] nvarchar(200) NULL,
    [CAP] nvarchar(10) NULL,
    [SiglaProvincia] nvarchar(10) NULL,
    [Regione2] nvarchar(200) NULL,
    [Regione1] nvarchar(200) NULL,
    [Nazione] nvarchar(100) NULL
)
GO

CREATE TABLE [GEO_OLANDA] (
    [IDComune] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Comune] nvarchar(200) NULL,
    [CAP] nvarchar(10) NULL,
    [SiglaProvincia] nvarchar(10) NULL,
    [Regione2] nvarchar(200) NULL,
    [Regione1] nvarchar(200) NULL,
    [Nazione] nvarchar(100) NULL
)
GO

CREATE TABLE [GEO_DANIMARCA] (
    [IDComune] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Comune] nvarchar(200) NULL,
    [CAP] nvarchar(10) NULL,
    [SiglaProvincia] nvarchar(10) NULL,
    [Regione2] nvarchar(200) NULL,
    [Regione1] nvarchar(200) NULL,
    [Nazione] nvarchar(100) NULL
)
GO

CREATE TABLE [GEO_GERMANIA] (
    [IDComune] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Comune] nvarchar(200) NULL,
    [CAP] nvarchar(10) NULL,
    [SiglaProvincia] nvarchar(10) NULL,
    [Regione2] nvarchar(200) NULL,
    [Regione1] nvarchar(200) NULL,
    [Nazione] nvarchar(100) NULL
)
GO

CREATE TABLE [GEO_ITALIA] (
    [IDComune] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Comune] nvarchar(200) NULL,
    [CAP] nvarchar(10) NULL,
    [SiglaProvincia] nvarchar(10) NULL,
    [Regione2] nvarchar(200) NULL,
    [Regione1] nvarchar(200) NULL,
    [Nazione] nvarchar(100) NULL
)
GO

CREATE TABLE [GEO_FINLANDIA] (
    [IDComune] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Comune] nvarchar(200) NULL,
    [CAP] nvarchar(10) NULL,
    [SiglaProvincia] nvarchar(10) NULL,
    [Regione2] nvarchar(200) NULL,
    [Regione1] nvarchar(200) NULL,
    [Nazione] nvarchar(100) NULL
)
GO

CREATE TABLE [GEO_POLONIA] (
    [IDComune] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Comune] nvarchar(200) NULL,
    [CAP] nvarchar(10) NULL,
    [SiglaProvincia] nvarchar(10) NULL,
    [Regione2] nvarchar(200) NULL,
    [Regione1] nvarchar(200) NULL,
    [Nazione] nvarchar(100) NULL
)
GO

CREATE TABLE [GEO_BELGIO] (
    [IDComune] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Comune] nvarchar(200) NULL,
    [CAP] nvarchar(10) NULL,
    [SiglaProvincia] nvarchar(10) NULL,
    [Regione2] nvarchar(200) NULL,
    [Regione1] nvarchar(200) NULL,
    [Nazione] nvarchar(100) NULL
)
GO

CREATE TABLE [GEO_CECOSLOV] (
    [IDComune] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Comune] nvarchar(200) NULL,
    [CAP] nvarchar(10) NULL,
    [SiglaProvincia] nvarchar(10) NULL,
    [Regione2] nvarchar(200) NULL,
    [Regione1] nvarchar(200) NULL,
    [Nazione] nvarchar(100) NULL
)
GO

CREATE TABLE [GEO_ROMANIA] (
    [IDComune] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Comune] nvarchar(200) NULL,
    [CAP] nvarchar(10) NULL,
    [SiglaProvincia] nvarchar(10) NULL,
    [Regione2] nvarchar(200) NULL,
    [Regione1] nvarchar(200) NULL,
    [Nazione] nvarchar(100) NULL
)
GO

CREATE TABLE [GEO_FRANCIA] (
    [IDComune] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Comune] nvarchar(200) NULL,
    [CAP] nvarchar(10) NULL,
    [SiglaProvincia] nvarchar(10) NULL,
    [Regione2] nvarchar(200) NULL,
    [Regione1] nvarchar(200) NULL,
    [Nazione] nvarchar(100) NULL
)
GO

CREATE TABLE [GEO_AUSTRIA] (
    [IDComune] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Comune] nvarchar(200) NULL,
    [CAP] nvarchar(10) NULL,
    [SiglaProvincia] nvarchar(10) NULL,
    [Regione2] nvarchar(200) NULL,
    [Regione1] nvarchar(200) NULL,
    [Nazione] nvarchar(100) NULL
)
GO

CREATE TABLE [GEO_PORTOGALLO] (
    [IDComune] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Comune] nvarchar(200) NULL,
    [CAP] nvarchar(10) NULL,
    [SiglaProvincia] nvarchar(10) NULL,
    [Regione2] nvarchar(200) NULL,
    [Regione1] nvarchar(200) NULL,
    [Nazione] nvarchar(100) NULL
)
GO

INSERT INTO [GEO_ITALIA] ([Comune], [CAP], [SiglaProvincia], [Regione2], [Regione1], [Nazione]) VALUES (N'Roma', N'00118', N'RM', N'Roma', N'Lazio', N'IT')
INSERT INTO [GEO_ITALIA] ([Comune], [CAP], [SiglaProvincia], [Regione2], [Regione1], [Nazione]) VALUES (N'Milano', N'20121', N'MI', N'Milano', N'Lombardia', N'IT')
INSERT INTO [GEO_ITALIA] ([Comune], [CAP], [SiglaProvincia], [Regione2], [Regione1], [Nazione]) VALUES (N'Napoli', N'80121', N'NA', N'Napoli', N'Campania', N'IT')
INSERT INTO [GEO_ITALIA] ([Comune], [CAP], [SiglaProvincia], [Regione2], [Regione1], [Nazione]) VALUES (N'Torino', N'10121', N'TO', N'Torino', N'Piemonte', N'IT')
INSERT INTO [GEO_ITALIA] ([Comune], [CAP], [SiglaProvincia], [Regione2], [Regione1], [Nazione]) VALUES (N'Firenze', N'50121', N'FI', N'Firenze', N'Toscana', N'IT')
INSERT INTO [GEO_ITALIA] ([Comune], [CAP], [SiglaProvincia], [Regione2], [Regione1], [Nazione]) VALUES (N'Bologna', N'40121', N'BO', N'Bologna', N'Emilia-Romagna', N'IT')
INSERT INTO [GEO_ITALIA] ([Comune], [CAP], [SiglaProvincia], [Regione2], [Regione1], [Nazione]) VALUES (N'Genova', N'16121', N'GE', N'Genova', N'Liguria', N'IT')
INSERT INTO [GEO_ITALIA] ([Comune], [CAP], [SiglaProvincia], [Regione2], [Regione1], [Nazione]) VALUES (N'Palermo', N'90121', N'PA', N'Palermo', N'Sicilia', N'IT')
INSERT INTO [GEO_ITALIA] ([Comune], [CAP], [SiglaProvincia], [Regione2], [Regione1], [Nazione]) VALUES (N'Venezia', N'30121', N'VE', N'Venezia', N'Veneto', N'IT')
INSERT INTO [GEO_ITALIA] ([Comune], [CAP], [SiglaProvincia], [Regione2], [Regione1], [Nazione]) VALUES (N'Bari', N'70121', N'BA', N'Bari', N'Puglia', N'IT')
GO

INSERT INTO [GEO_GERMANIA] ([Comune], [CAP], [SiglaProvincia], [Regione2], [Regione1], [Nazione]) VALUES (N'Berlin', N'10115', N'BE', N'Berlin', N'Berlin', N'DE')
INSERT INTO [GEO_GERMANIA] ([Comune], [CAP], [SiglaProvincia], [Regione2], [Regione1], [Nazione]) VALUES (N'München', N'80331', N'BY', N'Oberbayern', N'Bayern', N'DE')
GO

INSERT INTO [GEO_FRANCIA] ([Comune], [CAP], [SiglaProvincia], [Regione2], [Regione1], [Nazione]) VALUES (N'Paris', N'75001', N'75', N'Paris', N'Île-de-France', N'FR')
INSERT INTO [GEO_FRANCIA] ([Comune], [CAP], [SiglaProvincia], [Regione2], [Regione1], [Nazione]) VALUES (N'Lyon', N'69001', N'69', N'Rhône', N'Auvergne-Rhône-Alpes', N'FR')
GO

INSERT INTO [GEO_AUSTRIA] ([Comune], [CAP], [SiglaProvincia], [Regione2], [Regione1], [Nazione]) VALUES (N'Wien', N'1010', N'W', N'Wien', N'Wien', N'AT')
GO

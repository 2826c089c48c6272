Imports System.Data.SqlClient

Partial Public Class FormAggiornamenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Seeds the exemption ("natura") rows in one pass: it takes no input, returns nothing, and
    ''' sends a single multi-statement batch over a connection it opens and closes itself. Each row
    ''' gets TipoCodifica 'N' and predefinito NULL. That 'N' is what separates these rows from the
    ''' 'TD' rows that InsertNewCod_TD_FattPa writes into the same TabCodificaFattPA table. The
    ''' batch does not check for rows already present, so every call sends the whole set of inserts
    ''' again. The caller has to invoke it only on a database that lacks these rows.
    ''' </summary>
    Sub InsertNewCod_Natura_AswCodIVA_FattPa()
        ' The connection string comes from DB_connessione.strConnServer instead of going through
        ' the cl helpers used by insDescrIn. That lets the whole batch travel on one connection
        ' that this sub owns.
        Dim cn As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        ' The connection must be open before the command below runs, because executing a
        ' SqlCommand on a closed connection throws InvalidOperationException.
        cn.Open()

        ' A VB multi-line literal holds one INSERT per row, and SQL Server runs them one after
        ' another as a single batch. Codifica is not unique: N2.2, for example, appears on many
        ' rows, and each of them pairs with a different AswCodIVA. A lookup by Codifica alone can
        ' therefore return several rows, while AswCodIVA tells them apart. Some rows carry a dash
        ' placeholder instead of an N code, and its spacing varies between ' -- ' and ' --'. In
        ' all''esportazione the doubled quote is SQL's escape for one apostrophe inside an N'...'
        ' literal. No column list names an identity column, so the server generates any identity
        ' values itself.
        Dim strSQL As String = "SET ANSI_PADDING OFF
SET IDENTITY_INSERT [TabCodificaFattPA] OFF

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N1', N'Escluso dalla base imponibile art.15', N'N', N'N010100', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N2.2', N'Fuori campo Iva', N'N', N'N020100', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N2.2', N'Fuori campo Iva art.2 ', N'N', N'N020101', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N2.2', N'Fuori campo Iva art.3', N'N', N'N020102', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N2.2', N'Fuori campo Iva art.4', N'N', N'N020103', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N2.2', N'Fuori campo Iva art.5', N'N', N'N020104', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N2.2', N'Fuori campo art.2 c.3 lett.a,b,d,f con dir.detr.', N'N', N'N020105', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N2.1', N'Cessione di beni art. 7 bis - extra UE', N'N', N'N020201', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N2.1', N'Servizi art.7ter - extraUE', N'N', N'N020202', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N2.1', N'Servizi art.7quater - extraUE', N'N', N'N020203', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N2.1', N'Servizi art.7quinquies - extraUE', N'N', N'N020204', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N2.1', N'Servizi art.7sexies,septies ', N'N', N'N020205', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N2.1', N'Servizi art.7sexies ', N'N', N'N020206', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N2.1', N'Servizi art.7septies - extraUE', N'N', N'N020207', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N2.2', N'Non territoriali art.38 c.5 DL331', N'N', N'N020208', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N2.2', N'Vendite rappr.fisc. no resid. art.17 c.3 ris.89/10', N'N', N'N020209', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N2.2', N'Escluso artt.7 e segg. dir.detr.art.19 c.3 lett.b', N'N', N'N020210', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N2.1', N'Escluso artt.7 e segg. no dir.detr.a.19 c.3 lett.b', N'N', N'N020211', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N3.6', N'Oper. non sogg. art.50bis c.4 lett.cehi DL331/93', N'N', N'N020212', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N2.2', N'Servizi art.7octies', N'N', N'N020213', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N2.2', N'Operazioni non soggette art.74 cc.1,2', N'N', N'N020300', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N2.2', N'Oper.no sogg.art.74 c.1 dir.detr.art.19 c.3 lett.e', N'N', N'N020301', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N2.2', N'Escluso base imponibile art.13', N'N', N'N020400', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N2.2', N'Escluso base imp.art.13 (acquisti Iva parz.indetr)', N'N', N'N020401', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N2.2', N'Vendite contribuenti minimi art.27 c.1,2 DL98/11', N'N', N'N020501', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N2.2', N'Vendite contribuenti forfait art.1 c.54-89 L190/14', N'N', N'N020502', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N2.2', N'Variazioni imponibile art.26 c.3', N'N', N'N020601', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N2.2', N'Passaggi interni non soggetti ad Iva ', N'N', N'N020602', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N2.2', N'Cessioni libri acquistati UE DM 9/4/93', N'N', N'N020603', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N2.2', N'Rimborso oneri lav.temporaneo art.26bis L196/97', N'N', N'N020604', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N2.2', N'Rimborso oneri distacco personale art.8c.35 L67/88', N'N', N'N020605', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N2.2', N'Operazioni effettuate con terremotati', N'N', N'N020606', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N3.1', N'Non imp. art.8 c.1 lett.a (esportazione diretta)', N'N', N'N030101', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N3.1', N'Non imp. art.8 c.1 lett.a (triangolazione naz.)', N'N', N'N030102', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N3.1', N'Non imp. art.8 c.1 lett.a (triang.: IT-esport.IT)', N'N', N'N030103', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N3.1', N'Non imp. art.8 c.1 lett.a (triang.: esport.IT-EE)', N'N', N'N030104', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N3.1', N'Agr.reg.norm: esport. agricole art.8 c.1 lett.a', N'N', N'N030105', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N3.1', N'Non imp. art.8 c.1 lett.b (trasp.cession.no resid)', N'N', N'N030106', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N3.1', N'Non imp. art.8 c.1 lett.a e b ', N'N', N'N030107', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N3.6', N'Cessioni  gratuite  all''esportazione art.8 c.1', N'N', N'N030108', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N3.4', N'Non imponibili art.8bis ', N'N', N'N030109', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N3.4', N'Non imp. art.9 c.1 (servizi internazionali)', N'N', N'N030110', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N3.4', N'Non imp. art.72 (accordi internazionali)', N'N', N'N030111', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N3.3', N'Non imponibili art.71 (San Marino)', N'N', N'N030112', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N3.4', N'Non imponibili art.71 (Vaticano)', N'N', N'N030113', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N' -- ', N'Non imponibili art.71 (San Marino/Vaticano)', N'N', N'N030114', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N' -- ', N'Agr.reg.norm: non imp. art.71(San Marino/Vaticano)', N'N', N'N030115', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N3.4', N'Altre operazioni non imponibili', N'N', N'N030116', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N3.6', N'Altre operazioni non imponibili no concorr.plafond', N'N', N'N030117', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N3.1', N'Non imp. art.8 c.1 lett.b-bis (fini  umanitari)', N'N', N'N030118', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N3.5', N'Non imp.art.8 c.1 lett.c (esp.indir.lett.intento)', N'N', N'N030201', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N3.5', N'Non imp. art.8bis c.2 (op.assim. lettera intento)', N'N', N'N030202', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N3.5', N'Non imp. art.9 c.2 (servizi internaz.lett.intento)', N'N', N'N030203', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N3.5', N'Non imp.art.72 c.1 (accordi internaz.lett.intento)', N'N', N'N030204', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N3.5', N'Agr.reg.norm:esport.agri.indir.lett.intento a.8c.2', N'N', N'N030205', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N' -- ', N'Non imp. art.50bis c.4 lett.fg DL331/93 (dep. iva)', N'N', N'N030300', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N3.1', N'Non imp. art.50bis c.4 lett.g DL331/93 (depos.iva)', N'N', N'N030301', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N3.2', N'Non imp. art.50bis c.4 lett.f DL331/93 (depos.iva)', N'N', N'N030302', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N3.2', N'Non imp. art.41 DL331/93 (cessioni intra)', N'N', N'N030401', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N3.2', N'Agr.reg.norm: cessioni intra agricole art.41/331', N'N', N'N030402', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N3.2', N'Non imp. art.58 c.1 DL331/93 (triangol.nazionali)', N'N', N'N030403', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N3.2', N'Agr.reg.norm: non imp. art.58 c.1 DL331/93', N'N', N'N030404', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N3.6', N'Non imp. art.38quater c.1 (cess. a viagg. extraUE)', N'N', N'N030501', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N3.4', N'Provvigioni art.74ter c.8 viaggi extraUE', N'N', N'N030502', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N' --', N'Non imp. art.14 legge n.49/87 (cessioni a ONG)', N'N', N'N030503', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N' -- ', N'Passaggi interni non imponibili', N'N', N'N030504', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N4', N'Esente art.10 (op.abituali, occasionali  pro rata)', N'N', N'N040101', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N4', N'Esente art.10 n.da 1 a 9 (no att. propria impresa)', N'N', N'N040102', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N4', N'Esente art.10 n.11 (oro da investimento)', N'N', N'N040103', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N4', N'Esente a.19c.3lett.abis (op.a.10 1-4 beni extraUE)', N'N', N'N040104', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N4', N'Esente art.10 n.27quinquies (beni iva tot.indetr.)', N'N', N'N040105', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N4', N'Esente art.10 n.18 (prestazioni sanitarie)', N'N', N'N040106', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N4', N'Esente art.10 n.19 (prestazioni ricovero e cura)', N'N', N'N040107', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N4', N'Passaggi interni esenti', N'N', N'N040108', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N4', N'Operazioni esenti effettuate verso condomini', N'N', N'N040109', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N4', N'Esente art.10 n.22 (biblioteche, visite musei, ecc.)', N'N', N'N040110', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N4', N'Esente art.124 c.2 DL34/20 (op.contenimento Covid)', N'N', N'N040111', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N4', N'Esente art1 c452-3 L178/20 (diagn.e vaccini Covid)', N'N', N'N040112', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N5', N'Cessioni in regime del margine art.36 DL n.41/95', N'N', N'N050100', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N5', N'Cessioni reg. margine analitico art.36 c.1 DL41/95', N'N', N'N050101', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N5', N'Cessioni reg. margine globale art.36 c.6 DL41/95', N'N', N'N050102', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N5', N'Cessioni reg. margine forfait art.36 c.5 DL41/95', N'N', N'N050103', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N5', N'Cessioni reg. margine non imponibili', N'N', N'N050104', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N5', N'Regime speciale agenzie di viaggio art.74ter', N'N', N'N050200', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N5', N'Reg. speciale agenzie viaggio art.74ter  prest.UE', N'N', N'N050201', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N5', N'Reg.spec. agenzie viaggio art.74ter prest.extraUE', N'N', N'N050202', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N5', N'Reg.speciale agenzie viaggio art.74ter prest.miste', N'N', N'N050203', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N6.4', N'Art.17c.6lett.abis (fabbr.imponib.art.10 8bis/ter)', N'N', N'N060101', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N6.1', N'Art.74 c.7,8 (cess.rottami, metalli ferrosi e non)', N'N', N'N060102', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N6.2', N'Art.17  c.5 (cessioni oro e argento)', N'N', N'N060103', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N6.3', N'Art.17 c.6 lett.a (prestaz.sett.edile subappalto)', N'N', N'N060104', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N6.5', N'Art.17  c.6 lett.b (cessioni telefoni cellulari)', N'N', N'N060105', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N6.6', N'Art.17 c.6 lett.c (micropr. unità centrali elab.)', N'N', N'N060106', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N6.7', N'Art.17 c.6 lett.ater (servizi su edifici)', N'N', N'N060107', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N6.8', N'Art.17 c.6 lett.dbis,dter,dquater (gas/en.elett.)', N'N', N'N060108', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N2.1', N'Cessione di beni art. 7bis - UE', N'N', N'N060109', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N2.1', N'Servizi art.7ter - UE', N'N', N'N060201', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N2.1', N'Servizi art.7quater - UE', N'N', N'N060202', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N2.1', N'Servizi art.7quinquies - UE', N'N', N'N060203', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N3.6', N'Provvigioni art. 74-ter, co.8 viaggi UE', N'N', N'N060301', NULL)

INSERT INTO [TabCodificaFattPA] ( [Codifica], [Descrizione], [TipoCodifica], [AswCodIVA], [predefinito])
VALUES (N'N3.2', N'Vend. a distanza no imp. art.41 c.1 lett.b DL331/93', N'N', N'N070101', NULL)
SET IDENTITY_INSERT [TabCodificaFattPA] OFF
"

        Try
            ' The command keeps SqlCommand's defaults: CommandType.Text, and a 30-second
            ' CommandTimeout unless changed. The whole batch of about a hundred inserts runs under
            ' that single timeout.
            Dim cmd As New SqlCommand(strSQL, cn)
            ' ExecuteNonQuery sends the batch and processes every statement in it, so an error in
            ' any insert is raised here. No BEGIN TRANSACTION wraps the statements, so each insert commits
            ' on its own. If a later insert fails, rows inserted before it remain in the table.
            cmd.ExecuteNonQuery()
        Finally
            ' Closing the connection ends the session on which the SET options of the batch were in
            ' effect. With SqlClient's default pooling, which applies unless the connection string
            ' turns it off, the physical connection goes back to the pool.
            cn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Adds one service description to TabServiziOfferti_Descrizione and returns an IDDescrizione
    ''' read back after the insert. strDescr has no declared type, so it arrives as Object, and CStr
    ''' turns it into text before use. The id comes from a second, separate query rather than from
    ''' the insert itself. The returned value is the new row's id only when IDDescrizione values
    ''' grow with each insert and no other row is added between the two calls. Example: if the
    ''' largest existing id is 41 and the new row receives 42, then MAX returns 42 and the caller
    ''' gets 42.
    ''' </summary>
    Public Function insDescrIn(ByVal strDescr) As Integer
        ' The description is passed through Apici and then placed between N' and ' in the
        ' statement text, which makes it a Unicode string literal. The column list names only
        ' DescrizioneServizio, so every other column of the new row takes whatever the table
        ' supplies.
        Dim sql_insuser As String = "INSERT INTO [TabServiziOfferti_Descrizione]([DescrizioneServizio])VALUES (N'" & Apici(CStr(strDescr)) & "')"
        ' The finished INSERT text is handed to cl._sql_comando. The insert must have taken effect
        ' before the next line runs, because the MAX query relies on the new row already being in
        ' the table.
        cl._sql_comando(sql_insuser)
        ' Assigning to the function's own name sets its return value. MAX(IDDescrizione) scans the
        ' whole table, so it yields the largest id present, not an id tied to this particular
        ' insert. The second argument passed to cl._sqlScalar_int is Nothing.
        insDescrIn = cl._sqlScalar_int("SELECT MAX(IDDescrizione) AS UltimoID FROM TabServiziOfferti_Descrizione", Nothing)
    End Function

    ''' <summary>
    ''' Seeds the electronic-invoice document-type rows, with codes TD16 through TD27, into
    ''' TabCodificaFattPA using TipoCodifica 'TD'. It follows the same open, single-batch, close
    ''' pattern as InsertNewCod_Natura_AswCodIVA_FattPa and has the same lack of an existence check.
    ''' Calling it twice therefore sends the twelve inserts twice. Callers should run it once, on a
    ''' database that does not yet hold these codes.
    ''' </summary>
    Sub InsertNewCod_TD_FattPa()
        ' This sub gets its own connection from DB_connessione.strConnServer, the same as the
        ' natura seeding. It does not share a connection with that sub, so the two methods can run
        ' in either order.
        Dim cn As New SqlClient.SqlConnection(DB_connessione.strConnServer)
        ' The connection is opened here so that the command below can run on it.
        cn.Open()

        ' Each of the twelve inserts lists only Codifica, Descrizione and TipoCodifica. AswCodIVA
        ' and predefinito are left out, so in these rows they take the column defaults, or NULL
        ' where a column has no default. That differs from the natura rows, which set predefinito
        ' to NULL explicitly and always fill AswCodIVA. Each TD code appears exactly once, so a
        ' lookup by Codifica with TipoCodifica 'TD' matches a single row. TD17's description reads
        ' "dall estero" without an apostrophe. Inside an N'...' literal, an apostrophe would have
        ' to be doubled, as the natura batch does, or it would end the string early.
        Dim strSQL As String = "SET ANSI_PADDING OFF
SET IDENTITY_INSERT [TabCodificaFattPA] OFF

INSERT INTO [TabCodificaFattPA] ([Codifica],[Descrizione],[TipoCodifica])VALUES (N'TD16',N'integrazione fattura reverse charge interno',N'TD')

INSERT INTO [TabCodificaFattPA] ([Codifica],[Descrizione],[TipoCodifica])VALUES (N'TD17',N'integrazione/autofattura per acquisto servizi dall estero',N'TD')

INSERT INTO [TabCodificaFattPA] ([Codifica],[Descrizione],[TipoCodifica])VALUES (N'TD18',N'integrazione per acquisto di beni intracomunitari',N'TD')

INSERT INTO [TabCodificaFattPA] ([Codifica],[Descrizione],[TipoCodifica])VALUES (N'TD19',N'integrazione/autofattura per acquisto di beni ex art.17 c.2 DPR 633/72',N'TD')

INSERT INTO [TabCodificaFattPA] ([Codifica],[Descrizione],[TipoCodifica])VALUES (N'TD20',N'autofattura per regolarizzazione e integrazione delle fatture (ex art.6 c.8 e 9-bis d.lgs. 471/97  o  art.46 c.5 D.L. 331/93)',N'TD')

INSERT INTO [TabCodificaFattPA] ([Codifica],[Descrizione],[TipoCodifica])VALUES (N'TD21',N'autofattura per splafonamento',N'TD')

INSERT INTO [TabCodificaFattPA] ([Codifica],[Descrizione],[TipoCodifica])VALUES (N'TD22',N'estrazione beni da Deposito IVA',N'TD')

INSERT INTO [TabCodificaFattPA] ([Codifica],[Descrizione],[TipoCodifica])VALUES (N'TD23',N'estrazione beni da Deposito IVA con versamento IVA',N'TD')

INSERT INTO [TabCodificaFattPA] ([Codifica],[Descrizione],[TipoCodifica])VALUES (N'TD24',N'fattura differita di cui art. 21, comma 4, lett. a)',N'TD')

INSERT INTO [TabCodificaFattPA] ([Codifica],[Descrizione],[TipoCodifica])VALUES (N'TD25',N'fattura differita di cui art. 21, comma 4, terzo periodo lett. b)',N'TD')

INSERT INTO [TabCodificaFattPA] ([Codifica],[Descrizione],[TipoCodifica])VALUES (N'TD26',N'cessione di beni ammortizzabili e per passaggi interni (ex art.36 DPR 633/72)',N'TD')

INSERT INTO [TabCodificaFattPA] ([Codifica],[Descrizione],[TipoCodifica])VALUES (N'TD27',N'fattura per autoconsumo o per cessioni gratuite senza rivalsa',N'TD')
SET IDENTITY_INSERT [TabCodificaFattPA] OFF
"

        Try
            ' The command is built on the already-open connection with the default Text command type
            ' and timeout. All twelve inserts therefore go to the server in one round trip.
            Dim cmd As New SqlCommand(strSQL, cn)
            ' As in the natura seeding, ExecuteNonQuery processes every statement, so an error in
            ' any insert is raised. There is no explicit transaction, so every insert that completes stays committed
            ' even if a later one fails.
            cmd.ExecuteNonQuery()
        Finally
            ' Closing here ends the batch's session, so the SET options issued at the start of the
            ' string apply to nothing beyond this call.
            cn.Close()
        End Try
    End Sub
End Class

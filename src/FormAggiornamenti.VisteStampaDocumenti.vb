Imports Microsoft.Reporting.WinForms
Imports System
Imports System.Data.Odbc
Imports System.Data.OleDb
Imports System.Data.SqlTypes

Partial Public Class FormAggiornamenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the delivery-note print view in two separate commands, because SQL Server requires
    ''' CREATE VIEW to be the first statement in its batch, so the conditional DROP cannot share a
    ''' batch with it. Nothing here catches exceptions, so a failure in either step goes to the
    ''' caller, and a failure in the create leaves the database with no view at all.
    ''' </summary>
    Sub Agg_Vista_StampaDDT()

        Dim cn As SqlClient.SqlConnection
        cn = New SqlClient.SqlConnection(DB_connessione.strConnServer)
        cn.Open()

        Dim str As String
        ' INFORMATION_SCHEMA.COLUMNS lists the columns of views as well as of tables, so an
        ' existing view with at least one column matches this check. On a first run nothing
        ' matches and the DROP is skipped.
        str = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'Vista_StampaDDT') DROP VIEW Vista_StampaDDT;"

        Dim cmd As New SqlClient.SqlCommand(str, cn)
        ' ExecuteReader runs the DDL and returns a reader with no rows; the reader is never read.
        Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader()

        ' Closing the connection also closes dr. Without this, cmd2 would meet a connection that
        ' still has an open reader, and SqlClient without MARS rejects that with an
        ' InvalidOperationException.
        cn.Close()
        '---------------------------------------------------------------------------------------------------------------------------
        cn.Open()

        ' Each Bolle_Dettagli row joins its header through IDDocumento = IDBolla, so a note with
        ' no lines yields no rows. The CROSS JOIN copies every AZIENDA row onto each line: 3 lines
        ' and 1 company row give 3 rows, 2 company rows give 6, and an empty AZIENDA gives an
        ' empty view. The line rate is exposed as AliqIVA. The bracket closes the name, so AS
        ' parses without a space before it.
        str = "CREATE VIEW [Vista_StampaDDT]AS SELECT AZIENDA.Denominazione, AZIENDA.Fax, AZIENDA.Email, AZIENDA.SitoWeb, " &
            "AZIENDA.Indirizzo, AZIENDA.Città, AZIENDA.Provincia, AZIENDA.Cap, AZIENDA.IndirizzoSO, AZIENDA.CittàSO, AZIENDA.ProvinciaSO, AZIENDA.CapSO," &
            " AZIENDA.CodIBAN, AZIENDA.BLOBData, AZIENDA.PartitaIVA, AZIENDA.Telefono1, Bolle.AnnoDocumento, Bolle.Numerazione, Bolle.DataDocumento," &
            " Bolle.ModalitàPagamento, Bolle.SpedizioneMezzo, Bolle.CausaleTrasporto, Bolle.Porto, Bolle.Vettore, Bolle.ColliAspetto, Bolle.ColliNum," &
            " Bolle.Sconto, Bolle.TotaleImponibile, Bolle.TotaleIVA, Bolle.TotaleIvato, Bolle.Peso, Bolle.NoteGeneriche, Bolle.DataTrasporto," &
            " Bolle.DescrizioneSpesa, Bolle.AliqIVASpesa, Bolle.PrezzoSpesa, Bolle_Dettagli.CodiceArticolo, Bolle_Dettagli.Descrizione, " &
            "Bolle_Dettagli.UnitàMisura, Bolle_Dettagli.AliquotaIVA AS AliqIVA, " &
            "Bolle_Dettagli.Quantità, Bolle_Dettagli.PrezzoUnitario, Bolle_Dettagli.Sconto1, Bolle_Dettagli.Sconto2," &
            " Bolle_Dettagli.Sconto3, Bolle_Dettagli.TotaleRiga, Bolle.NotePieDiPagina, Bolle.OraTrasporto, Bolle_Dettagli.IDDocumento," &
            " Bolle.IDAnagrafica, Bolle.SocietàCL, Bolle.IndirizzoCL, Bolle.CittàCL, Bolle.ProvinciaCL, Bolle.CapCL, Bolle.Nazione, Bolle.PivaCL," &
            " Bolle.CodiceFiscaleCL, Bolle.IDDestinazione, Bolle.IDUtente, Bolle.IDAgente, Bolle.IDModPagamento, Bolle.TipoDocumento, Bolle.IDSpesaDoc," &
            " Bolle_Dettagli.IDCodiceIva, Bolle.Denominazione_D2, Bolle.Indirizzo_D2, Bolle.Città_D2, Bolle.Provincia_D2, Bolle.Cap_D2, Bolle.Nazione_D2" &
            " FROM Bolle_Dettagli INNER JOIN Bolle ON Bolle_Dettagli.IDDocumento = Bolle.IDBolla CROSS JOIN  AZIENDA"

        Dim cmd2 As New SqlClient.SqlCommand(str, cn)
        ' CREATE VIEW checks every column name at creation time, so a missing column on Bolle,
        ' Bolle_Dettagli or AZIENDA makes this throw.
        Dim dr2 As SqlClient.SqlDataReader = cmd2.ExecuteReader()

        cn.Close()

    End Sub

    ''' <summary>
    ''' Same drop-then-create pattern for orders, joining Ordini_Dettagli to Ordini on IDDocumento =
    ''' IDOrdine and cross joining AZIENDA.
    ''' </summary>
    Sub Agg_Vista_StampaOrdine()

        Dim cn As SqlClient.SqlConnection
        cn = New SqlClient.SqlConnection(DB_connessione.strConnServer)
        cn.Open()

        Dim str As String
        str = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'Vista_StampaOrdine') DROP VIEW Vista_StampaOrdine;"

        Dim cmd As New SqlClient.SqlCommand(str, cn)
        Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader()

        cn.Close()
        '---------------------------------------------------------------------------------------------------------------------------
        cn.Open()

        ' Unlike the delivery-note view, this one has no transport fields. It adds
        ' RiferimentoBolla and the withholding columns percRitAcconto, RitAcconto and
        ' NettoAPagare. It reads Ordini.SocietàCL, which exists only after ModificaTabOrdini has
        ' renamed SocietaCL, so on an older database that rename has to run first.
        str = "CREATE VIEW [Vista_StampaOrdine] AS SELECT AZIENDA.Denominazione, AZIENDA.Fax, AZIENDA.Email, AZIENDA.SitoWeb, AZIENDA.Indirizzo, AZIENDA.Città," &
            " AZIENDA.Provincia, AZIENDA.Cap, AZIENDA.IndirizzoSO, AZIENDA.CittàSO, AZIENDA.ProvinciaSO, AZIENDA.CapSO, AZIENDA.CodIBAN, AZIENDA.BLOBData, " &
            "AZIENDA.PartitaIVA, AZIENDA.Telefono1, Ordini.RiferimentoBolla, Ordini.AnnoDocumento, Ordini.Numerazione, Ordini.DataDocumento," &
            " Ordini.ModalitàPagamento, Ordini.Sconto, Ordini.TotaleImponibile, Ordini.TotaleIVA, Ordini.TotaleIvato, Ordini.NoteGeneriche," &
            " Ordini.TipoDocumento, Ordini_Dettagli.CodiceArticolo, Ordini_Dettagli.Descrizione, Ordini_Dettagli.UnitàMisura, " &
            "Ordini_Dettagli.AliquotaIVA AS AliqIVA, Ordini_Dettagli.Quantità, Ordini_Dettagli.PrezzoUnitario," &
            " Ordini_Dettagli.Sconto1, Ordini_Dettagli.Sconto2, Ordini_Dettagli.Sconto3, Ordini_Dettagli.TotaleRiga, Ordini.NotePieDiPagina, " &
            "Ordini.percRitAcconto, Ordini.RitAcconto, Ordini.NettoAPagare, Ordini_Dettagli.IDDocumento, Ordini.IDAnagrafica, Ordini.SocietàCL," &
            " Ordini.IndirizzoCL, Ordini.CittàCL, Ordini.ProvinciaCL, Ordini.CapCL, Ordini.Nazione, Ordini.PivaCL, Ordini.CodiceFiscaleCL," &
            " Ordini.IDUtente, Ordini.IDDestinazione, Ordini.IDAgente, Ordini.IDModPagamento, Ordini_Dettagli.IDCodiceIva," &
            " Ordini.DescrizioneSpesa, Ordini.AliqIVASpesa, Ordini.PrezzoSpesa, " &
            "Ordini.Denominazione_D2, Ordini.Indirizzo_D2, Ordini.Città_D2, Ordini.Provincia_D2, Ordini.Cap_D2, Ordini.Nazione_D2" &
            " FROM Ordini_Dettagli INNER JOIN Ordini ON Ordini_Dettagli.IDDocumento = Ordini.IDOrdine CROSS JOIN AZIENDA"

        Dim cmd2 As New SqlClient.SqlCommand(str, cn)
        ' Creation fails if any listed column is missing, for example the customer-name column
        ' before its rename.
        Dim dr2 As SqlClient.SqlDataReader = cmd2.ExecuteReader()

        cn.Close()
    End Sub

    ''' <summary>
    ''' Same drop-then-create pattern for quotes, joining Preventivi_Dettagli to Preventivi on
    ''' IDDocumento = IDPreventivo.
    ''' </summary>
    Sub Agg_Vista_StampaPreventivo()

        Dim cn As SqlClient.SqlConnection
        cn = New SqlClient.SqlConnection(DB_connessione.strConnServer)
        cn.Open()

        Dim str As String
        str = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'Vista_StampaPreventivo') DROP VIEW Vista_StampaPreventivo;"

        Dim cmd As New SqlClient.SqlCommand(str, cn)
        Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader()

        cn.Close()
        '---------------------------------------------------------------------------------------------------------------------------
        cn.Open()

        ' Apart from the order view's columns, this selection also includes the per-line tax
        ' Preventivi_Dettagli.ImpostaRiga and has no RiferimentoBolla. The AZIENDA columns come
        ' first, in a different order from the other views; consumers that read by name are
        ' unaffected.
        str = "CREATE VIEW [Vista_StampaPreventivo] AS SELECT AZIENDA.Denominazione, AZIENDA.PartitaIVA, AZIENDA.Telefono1, AZIENDA.Fax, AZIENDA.Email," &
            " AZIENDA.SitoWeb, AZIENDA.Indirizzo, AZIENDA.Città, AZIENDA.Provincia, AZIENDA.Cap, AZIENDA.IndirizzoSO, AZIENDA.CittàSO, AZIENDA.ProvinciaSO," &
            " AZIENDA.CapSO, AZIENDA.CodIBAN, AZIENDA.BLOBData, Preventivi.AnnoDocumento, Preventivi.Numerazione, Preventivi.DataDocumento," &
            " Preventivi.Sconto, Preventivi.TotaleImponibile, Preventivi.TotaleIVA, Preventivi.TotaleIvato, Preventivi.NoteGeneriche," &
            " Preventivi.TipoDocumento, Preventivi.ModalitàPagamento, Preventivi_Dettagli.CodiceArticolo, Preventivi_Dettagli.Descrizione, " &
            "Preventivi_Dettagli.UnitàMisura, Preventivi_Dettagli.AliquotaIVA AS AliqIVA, " &
            "Preventivi_Dettagli.Quantità, Preventivi_Dettagli.PrezzoUnitario, Preventivi_Dettagli.Sconto1, Preventivi_Dettagli.Sconto2," &
            " Preventivi_Dettagli.Sconto3, Preventivi_Dettagli.ImpostaRiga, Preventivi_Dettagli.TotaleRiga, Preventivi.NotePieDiPagina, Preventivi.percRitAcconto," &
            " Preventivi.RitAcconto, Preventivi.NettoAPagare, Preventivi_Dettagli.IDDocumento, Preventivi.IDAnagrafica," &
            " Preventivi.SocietàCL, Preventivi.IndirizzoCL, Preventivi.CittàCL, Preventivi.ProvinciaCL, Preventivi.CapCL, Preventivi.Nazione," &
            " Preventivi.PivaCL, Preventivi.CodiceFiscaleCL, Preventivi.IDDestinazione, Preventivi.IDUtente, Preventivi.IDAgente, Preventivi.IDModPagamento, " &
            "Preventivi_Dettagli.IDCodiceIva, Preventivi.DescrizioneSpesa, Preventivi.AliqIVASpesa, Preventivi.PrezzoSpesa," &
            " Preventivi.Denominazione_D2, Preventivi.Indirizzo_D2, Preventivi.Città_D2, Preventivi.Provincia_D2, Preventivi.Cap_D2, Preventivi.Nazione_D2" &
            " FROM Preventivi_Dettagli INNER JOIN Preventivi ON Preventivi_Dettagli.IDDocumento = Preventivi.IDPreventivo CROSS JOIN AZIENDA"

        Dim cmd2 As New SqlClient.SqlCommand(str, cn)
        Dim dr2 As SqlClient.SqlDataReader = cmd2.ExecuteReader()

        cn.Close()


    End Sub

    ''' <summary>
    ''' Rebuilds the per-rate totals for delivery notes. Each detail row is folded into one row per
    ''' document, VAT code and rate.
    ''' </summary>
    Sub Agg_Vista_SommaAliqIva_DDT()

        Dim cn As SqlClient.SqlConnection
        cn = New SqlClient.SqlConnection(DB_connessione.strConnServer)
        cn.Open()

        Dim str As String
        str = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'Vista_SommaAliqIva_DDT') DROP VIEW Vista_SommaAliqIva_DDT;"

        Dim cmd As New SqlClient.SqlCommand(str, cn)
        Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader()

        cn.Close()
        '---------------------------------------------------------------------------------------------------------------------------
        cn.Open()

        ' Example: document 5 has two 22% lines with TotaleRiga 100 and 50 and ImpostaRiga 22 and
        ' 11, plus one 10% line with 30 and 3. The view returns (5, 22, 33, 150) and (5, 10, 3,
        ' 30). SQL Server accepts ORDER BY in a view only together with TOP, hence TOP (100)
        ' PERCENT.
        str = "CREATE VIEW Vista_SommaAliqIva_DDT AS SELECT TOP (100) PERCENT IDDocumento, AliquotaIVA, SUM(ImpostaRiga) AS ImpostaRiga, SUM(TotaleRiga) AS TotaleRiga," &
        " IDCodiceIva FROM Bolle_Dettagli GROUP BY IDDocumento, IDCodiceIva, AliquotaIVA ORDER BY AliquotaIVA DESC"

        Dim cmd2 As New SqlClient.SqlCommand(str, cn)
        Dim dr2 As SqlClient.SqlDataReader = cmd2.ExecuteReader()

        cn.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the invoice per-rate view with the same drop-then-create steps as the others.
    ''' </summary>
    Sub Agg_Vista_SommaAliqIva_Fattura()

        Dim cn As SqlClient.SqlConnection
        cn = New SqlClient.SqlConnection(DB_connessione.strConnServer)
        cn.Open()

        Dim str As String
        str = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'Vista_SommaAliqIva_Fattura') DROP VIEW Vista_SommaAliqIva_Fattura;"

        Dim cmd As New SqlClient.SqlCommand(str, cn)
        Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader()

        cn.Close()
        '---------------------------------------------------------------------------------------------------------------------------
        cn.Open()

        ' The SELECT reads the invoice lines, FattImmAcc_Dettaglio, with the same grouping as
        ' Vista_SommaAliqIva_DDT.
        str = "CREATE VIEW Vista_SommaAliqIva_Fattura AS SELECT TOP (100) PERCENT IDDocumento, AliquotaIVA, SUM(ImpostaRiga) AS ImpostaRiga, SUM(TotaleRiga) AS TotaleRiga," &
            " IDCodiceIva FROM FattImmAcc_Dettaglio GROUP BY IDDocumento, IDCodiceIva, AliquotaIVA ORDER BY AliquotaIVA DESC"

        Dim cmd2 As New SqlClient.SqlCommand(str, cn)
        Dim dr2 As SqlClient.SqlDataReader = cmd2.ExecuteReader()

        cn.Close()
    End Sub

    Sub Agg_VIsta_SommaAliqIva_Ordine()

        Dim cn As SqlClient.SqlConnection
        cn = New SqlClient.SqlConnection(DB_connessione.strConnServer)
        cn.Open()

        Dim str As String
        str = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'VIsta_SommaAliqIva_Ordine') DROP VIEW VIsta_SommaAliqIva_Ordine;"

        Dim cmd As New SqlClient.SqlCommand(str, cn)
        Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader()

        cn.Close()
        '---------------------------------------------------------------------------------------------------------------------------
        cn.Open()

        ' Same grouping as the delivery-note version. Lines that share a rate but carry different
        ' IDCodiceIva values stay on separate rows, because IDCodiceIva is part of the GROUP BY.
        str = "CREATE VIEW VIsta_SommaAliqIva_Ordine AS SELECT  TOP (100) PERCENT IDDocumento, AliquotaIVA, SUM(ImpostaRiga) AS ImpostaRiga," &
            " SUM(TotaleRiga) AS TotaleRiga, IDCodiceIva FROM  Ordini_Dettagli GROUP BY IDDocumento, IDCodiceIva, AliquotaIVA ORDER BY AliquotaIVA DESC"


        Dim cmd2 As New SqlClient.SqlCommand(str, cn)
        Dim dr2 As SqlClient.SqlDataReader = cmd2.ExecuteReader()

        cn.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the per-rate totals for quotes from Preventivi_Dettagli with the same
    ''' drop-then-create steps.
    ''' </summary>
    Sub Agg_VIsta_SommaAliqIva_Preventivo()

        Dim cn As SqlClient.SqlConnection
        cn = New SqlClient.SqlConnection(DB_connessione.strConnServer)
        cn.Open()

        Dim str As String
        str = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'VIsta_SommaAliqIva_Preventivo') DROP VIEW VIsta_SommaAliqIva_Preventivo;"

        Dim cmd As New SqlClient.SqlCommand(str, cn)
        Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader()

        cn.Close()
        '---------------------------------------------------------------------------------------------------------------------------
        cn.Open()

        ' Grouping and ordering match the other per-rate views, so report code can treat all four
        ' result shapes alike.
        str = "CREATE VIEW VIsta_SommaAliqIva_Preventivo AS SELECT TOP (100) PERCENT IDDocumento, AliquotaIVA, SUM(ImpostaRiga) AS ImpostaRiga," &
            " SUM(TotaleRiga) AS TotaleRiga, IDCodiceIva FROM Preventivi_Dettagli GROUP BY IDDocumento, IDCodiceIva, AliquotaIVA ORDER BY AliquotaIVA DESC"

        Dim cmd2 As New SqlClient.SqlCommand(str, cn)
        Dim dr2 As SqlClient.SqlDataReader = cmd2.ExecuteReader()

        cn.Close()
    End Sub



    ''' <summary>
    ''' Shows the completion message. The Catch branch shows the missing-column text for
    ''' visSelmagazzinoInVB together with the exception message.
    ''' </summary>
    Sub verificaAgg_visSelmagazzinoInVB()
        Try
            MessageBox.Show("Aggiornamento eseguito!")
        Catch ex As Exception
            MessageBox.Show("la colonna visSelmagazzinoInVB non esiste!" & vbCrLf & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Adds the settings columns that TAB_PARAMETRI may lack. It can be run any number of times,
    ''' because each column is added only when INFORMATION_SCHEMA does not list it yet.
    ''' </summary>
    Sub AddColonneInTAB_PARAMETRI()

        Dim cn As SqlClient.SqlConnection
        cn = New SqlClient.SqlConnection(DB_connessione.strConnServer)
        cn.Open()

        Dim str As String
        ' The whole string runs as one batch. Each IF guards only the single ALTER that follows
        ' it, so the pairs are independent. The new columns are nullable with no default, so
        ' existing settings rows get NULL in them. All are bit except NumListini (int) and
        ' NumVersione (real).
        str = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'visSelmagazzinoInVB')" &
            " ALTER TABLE TAB_PARAMETRI ADD visSelmagazzinoInVB bit" &
            " IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'visMovimMagazzinoInVB')" &
            " ALTER TABLE TAB_PARAMETRI ADD visMovimMagazzinoInVB bit" &
            " IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'visImportoRigaInVB')" &
            " ALTER TABLE TAB_PARAMETRI ADD visImportoRigaInVB bit" &
            " IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'NumListini')" &
            " ALTER TABLE TAB_PARAMETRI ADD NumListini int" &
            " IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'visCostoMedioInElencoArt')" &
            " ALTER TABLE TAB_PARAMETRI ADD visCostoMedioInElencoArt bit" &
            " IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'visPrzAcqInElencoArt')" &
            " ALTER TABLE TAB_PARAMETRI ADD visPrzAcqInElencoArt bit" &
            " IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'visListinoInElencoArt')" &
           " ALTER TABLE TAB_PARAMETRI ADD visListinoInElencoArt bit" &
           " IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'IncrementaQtaInRigaDoc')" &
           " ALTER TABLE TAB_PARAMETRI ADD IncrementaQtaInRigaDoc bit" &
           " IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'visPrzIvatiInFatt')" &
            " ALTER TABLE TAB_PARAMETRI ADD visPrzIvatiInFatt bit" &
           " IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'visPrzIvatiInDDTVendita')" &
            " ALTER TABLE TAB_PARAMETRI ADD visPrzIvatiInDDTVendita bit" &
           " IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'visPrzIvatiInPrev')" &
           " ALTER TABLE TAB_PARAMETRI ADD visPrzIvatiInPrev bit" &
           " IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'visPrzIvatiInNC')" &
           " ALTER TABLE TAB_PARAMETRI ADD visPrzIvatiInNC bit" &
           " IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'visPrzIvatiInVB')" &
           " ALTER TABLE TAB_PARAMETRI ADD visPrzIvatiInVB bit" &
          " IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'visSc1InVB')" &
          " ALTER TABLE TAB_PARAMETRI ADD visSc1InVB bit" &
          " IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'visPrzAcqInNC')" &
          " ALTER TABLE TAB_PARAMETRI ADD visPrzAcqInNC bit" &
          " IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'ProponiLottoScadImmediata')" &
          " ALTER TABLE TAB_PARAMETRI ADD ProponiLottoScadImmediata bit" &
          " IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'NumVersione')" &
          " ALTER TABLE TAB_PARAMETRI ADD NumVersione real; "

        Dim cmd As New SqlClient.SqlCommand(str, cn)
        ' A failing ALTER raises an exception out of this method. No transaction wraps the batch,
        ' so columns added before the failure stay added.
        Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader()

        cn.Close()
    End Sub


    ''' <summary>
    ''' Removes the ten numbered AggAutomDaPrzBase columns from TAB_PARAMETRI, each one only if it
    ''' is still present, so a second run does nothing.
    ''' </summary>
    Sub CancellaColonneInTAB_PARAMETRI_()

        Dim cn As SqlClient.SqlConnection
        cn = New SqlClient.SqlConnection(DB_connessione.strConnServer)
        cn.Open()

        Dim str As String
        ' Dropping a column discards its values, and nothing here copies them into the
        ' AggAutomDaPrzBase column that AddColonneInTABListiniDescrizione adds to
        ' TabListiniDescrizione. A column that still has a default constraint or an index makes
        ' its DROP fail. No transaction wraps the batch, so drops that completed earlier stay
        ' done.
        str = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'AggAutomDaPrzBase1')" &
            " ALTER TABLE TAB_PARAMETRI DROP COLUMN AggAutomDaPrzBase1" &
            " IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'AggAutomDaPrzBase2')" &
            " ALTER TABLE TAB_PARAMETRI DROP COLUMN AggAutomDaPrzBase2" &
            " IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'AggAutomDaPrzBase3')" &
            " ALTER TABLE TAB_PARAMETRI DROP COLUMN AggAutomDaPrzBase3" &
            " IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'AggAutomDaPrzBase4')" &
            " ALTER TABLE TAB_PARAMETRI DROP COLUMN AggAutomDaPrzBase4" &
            " IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'AggAutomDaPrzBase5')" &
            " ALTER TABLE TAB_PARAMETRI DROP COLUMN AggAutomDaPrzBase5" &
            " IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'AggAutomDaPrzBase6')" &
            " ALTER TABLE TAB_PARAMETRI DROP COLUMN AggAutomDaPrzBase6" &
            " IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'AggAutomDaPrzBase7')" &
            " ALTER TABLE TAB_PARAMETRI DROP COLUMN AggAutomDaPrzBase7" &
            " IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'AggAutomDaPrzBase8')" &
            " ALTER TABLE TAB_PARAMETRI DROP COLUMN AggAutomDaPrzBase8" &
            " IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'AggAutomDaPrzBase9')" &
            " ALTER TABLE TAB_PARAMETRI DROP COLUMN AggAutomDaPrzBase9" &
            " IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TAB_PARAMETRI' AND COLUMN_NAME = 'AggAutomDaPrzBase10')" &
            " ALTER TABLE TAB_PARAMETRI DROP COLUMN AggAutomDaPrzBase10;"

        Dim cmd As New SqlClient.SqlCommand(str, cn)
        Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader()

        cn.Close()
    End Sub


    ''' <summary>
    ''' Drops five header columns from Bolle. Unlike the other methods, errors are caught and shown
    ''' to the user instead of reaching the caller.
    ''' </summary>
    Sub CancellaColonneInTabBolle()
        Try

            Dim cn As SqlClient.SqlConnection
            cn = New SqlClient.SqlConnection(DB_connessione.strConnServer)
            cn.Open()

            Dim str As String
            ' None of these columns is read by Vista_StampaDDT, which takes the rate from
            ' Bolle_Dettagli.AliquotaIVA. Dropping them therefore leaves that view usable.
            str = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'Bolle' AND COLUMN_NAME = 'NumeroDettagli')" &
                " ALTER TABLE Bolle DROP COLUMN NumeroDettagli" &
                " IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'Bolle' AND COLUMN_NAME = 'AliquotaIVA')" &
                " ALTER TABLE Bolle DROP COLUMN AliquotaIVA" &
                " IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'Bolle' AND COLUMN_NAME = 'DescrizioneIVA')" &
                " ALTER TABLE Bolle DROP COLUMN DescrizioneIVA" &
                " IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'Bolle' AND COLUMN_NAME = 'NoteEsenzioneIVA')" &
                " ALTER TABLE Bolle DROP COLUMN NoteEsenzioneIVA" &
                " IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'Bolle' AND COLUMN_NAME = 'IDFattura')" &
                " ALTER TABLE Bolle DROP COLUMN IDFattura "

            Dim cmd As New SqlClient.SqlCommand(str, cn)
            Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader()

            cn.Close()

        Catch ex As Exception
            ' Any failure, whether opening the connection or a single DROP, ends here with only
            ' the message shown. Drops already done in the batch stay done.
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Removes PrzBase from TabListiniPrezzi when present; a second run finds nothing and does
    ''' nothing.
    ''' </summary>
    Sub CancellaColonneInTabListiniPrezzi()
        Dim cn As SqlClient.SqlConnection
        cn = New SqlClient.SqlConnection(DB_connessione.strConnServer)
        cn.Open()

        Dim str As String
        str = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabListiniPrezzi' AND COLUMN_NAME = 'PrzBase')" &
            " ALTER TABLE TabListiniPrezzi DROP COLUMN PrzBase;"
        Dim cmd As New SqlClient.SqlCommand(str, cn)
        Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader()
        cn.Close()
    End Sub


    ''' <summary>
    ''' Adds the per-price-list settings columns to TabListiniDescrizione, each one only when it is
    ''' missing.
    ''' </summary>
    Sub AddColonneInTABListiniDescrizione()

        Dim cn As SqlClient.SqlConnection
        cn = New SqlClient.SqlConnection(DB_connessione.strConnServer)
        cn.Open()

        Dim str As String
        ' The column name IDPrzBaseSelezioto is spelled the same in the check and in the ALTER, so
        ' reruns find it and skip it. All four columns are nullable, so existing price lists start
        ' with NULL in them.
        str = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabListiniDescrizione' AND COLUMN_NAME = 'abilitato')" &
            " ALTER TABLE TabListiniDescrizione ADD abilitato bit" &
            " IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabListiniDescrizione' AND COLUMN_NAME = 'AggAutomDaPrzBase')" &
            " ALTER TABLE TabListiniDescrizione ADD AggAutomDaPrzBase bit" &
            " IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabListiniDescrizione' AND COLUMN_NAME = 'PrzBaseSelezionato')" &
            " ALTER TABLE TabListiniDescrizione ADD PrzBaseSelezionato bit" &
            " IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabListiniDescrizione' AND COLUMN_NAME = 'IDPrzBaseSelezioto')" &
            " ALTER TABLE TabListiniDescrizione ADD IDPrzBaseSelezioto int"

        Dim cmd As New SqlClient.SqlCommand(str, cn)
        Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader()

        cn.Close()

    End Sub

    ''' <summary>
    ''' Adds the price-row columns to TabListiniPrezzi, each guarded by its own existence check. It
    ''' can run before or after CancellaColonneInTabListiniPrezzi, because the two touch different
    ''' columns.
    ''' </summary>
    Sub AddColonneInTabListinoPrezzi()

        Dim cn As SqlClient.SqlConnection
        cn = New SqlClient.SqlConnection(DB_connessione.strConnServer)
        cn.Open()

        Dim str As String
        ' PrezzoIvato and ImportoFisso are money, IDCodiceIva and IDPrzBase are int, and Manuale
        ' and PrzBaseSelezionato are bit. Every column is nullable, so rows that already exist
        ' stay valid.
        str = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabListiniPrezzi' AND COLUMN_NAME = 'PrezzoIvato')" &
            " ALTER TABLE TabListiniPrezzi ADD PrezzoIvato money" &
            " IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabListiniPrezzi' AND COLUMN_NAME = 'IDCodiceIva')" &
             " ALTER TABLE TabListiniPrezzi ADD IDCodiceIva int" &
             " IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabListiniPrezzi' AND COLUMN_NAME = 'ImportoFisso')" &
              " ALTER TABLE TabListiniPrezzi ADD ImportoFisso money" &
             " IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabListiniPrezzi' AND COLUMN_NAME = 'IDPrzBase')" &
              " ALTER TABLE TabListiniPrezzi ADD IDPrzBase int" &
             " IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabListiniPrezzi' AND COLUMN_NAME = 'Manuale')" &
             " ALTER TABLE TabListiniPrezzi ADD Manuale bit" &
             " IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabListiniPrezzi' AND COLUMN_NAME = 'PrzBaseSelezionato')" &
              " ALTER TABLE TabListiniPrezzi ADD PrzBaseSelezionato bit"

        Dim cmd As New SqlClient.SqlCommand(str, cn)
        Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader()

        cn.Close()

    End Sub

    ''' <summary>
    ''' Renames the customer-name column of Ordini from SocietaCL to SocietàCL, the spelling that
    ''' Vista_StampaOrdine selects.
    ''' </summary>
    Sub ModificaTabOrdini()

        Dim cn As SqlClient.SqlConnection
        cn = New SqlClient.SqlConnection(DB_connessione.strConnServer)
        cn.Open()

        Dim str As String
        ' When SocietaCL is not listed the rename is skipped, so a database that already has the
        ' new name is left as it is. sp_rename takes the table-qualified old name and the bare new
        ' name, and 'COLUMN' tells it the first argument is a column.
        str = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'Ordini' AND COLUMN_NAME = 'SocietaCL')" &
            " EXEC sp_rename 'Ordini.SocietaCL', 'SocietàCL', 'COLUMN'"
        Dim cmd As New SqlClient.SqlCommand(str, cn)
        Dim dr As SqlClient.SqlDataReader = cmd.ExecuteReader()

        cn.Close()


    End Sub

End Class

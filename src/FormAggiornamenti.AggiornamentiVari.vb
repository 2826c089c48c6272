Imports System.Data.SqlClient
Imports System.Web
Imports System.Net.Mail
Imports ClosedXML.Excel
Imports System.Data.OleDb
Imports Newtonsoft.Json

Partial Public Class FormAggiornamenti
    Inherits Form

#Region "    Aggiornamenti Vari"

    ''' <summary>
    ''' Schema and data upgrade routines for the SQL Server database. Each one opens its own
    ''' connection on DB_connessione.strConnServer, sends one T-SQL batch and closes the connection;
    ''' the routines share nothing but that connection string. Most batches put an
    ''' INFORMATION_SCHEMA.COLUMNS check in front of every ALTER or CREATE, so running a routine
    ''' again on a database that is already upgraded changes nothing. An IF without BEGIN/END covers
    ''' only the single statement after it. The open-order reset below reads Evaso, QtaConsegnata
    ''' and QtaDaConsegnare, so AddColonne_Evaso_InTabDocumenti and
    ''' AddColonne_InTabDocumenti_Dettaglio must run first, or SQL Server rejects the UPDATE with an
    ''' invalid column name. SQL_ContaNumRecord_InTab is the only routine that returns data: a row
    ''' count for a table and filter given by the caller.
    ''' </summary>
    Public Sub Script_AggiornaCampi_TabDocumenti_Dettaglio_OrdiniNonEvasi()

        Using myConn As New SqlConnection(DB_connessione.strConnServer)
        myConn.Open()

        Dim strsql As String

        ' Only detail lines with IDTipoDocumento 5 or 4 whose parent TabDocumenti row has Evaso
        ' false are reset. AND binds tighter than OR, so the filter reads (type 5 and not evaso)
        ' or (type 4 and not evaso). SQL Server converts the string 'False' to bit 0. A NULL Evaso
        ' makes the comparison unknown, so those lines keep their quantities. Example: an open
        ' type 4 line with Quantità 12 and QtaConsegnata 7 ends with QtaConsegnata 0 and
        ' QtaDaConsegnare 12.
        strsql = " UPDATE TabDocumenti_Dettaglio " &
                   " SET [QtaConsegnata] = '0' " &
                   ",[QtaDaConsegnare] = [Quantità]" &
                   " WHERE [IDTipoDocumento] = '5' AND (SELECT Evaso FROM TabDocumenti WHERE IDDocumento = TabDocumenti_Dettaglio.IDDocumento) = 'False'" &
                   "OR [IDTipoDocumento] = '4' AND (SELECT Evaso FROM TabDocumenti WHERE IDDocumento = TabDocumenti_Dettaglio.IDDocumento) = 'False' "

        Dim Comm As New SqlCommand(strsql, myConn)
        ' The UPDATE runs when ExecuteReader is called, and nothing is read back before the
        ' connection is closed on the next line.
        Dim myReader As SqlDataReader = Comm.ExecuteReader
        myConn.Close()
        End Using

    End Sub

    Public Sub AddColonne_Evaso_InTabDocumenti()

        Dim myConn As New SqlConnection(DB_connessione.strConnServer)
        myConn.Open()

        Dim strsql As String

        ' Adds the Evaso bit column only when it is missing. Rows that already exist get NULL
        ' there, and the open-order reset above does not treat NULL as false.
        strsql = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabDocumenti' AND COLUMN_NAME = 'Evaso')" &
                    " ALTER TABLE TabDocumenti ADD Evaso bit "

        Dim Comm As New SqlCommand(strsql, myConn)
        Dim myReader As SqlDataReader = Comm.ExecuteReader
        myConn.Close()

    End Sub

    Public Sub AddColonne_InTabDocumenti_Dettaglio()

        Dim myConn As New SqlConnection(DB_connessione.strConnServer)
        myConn.Open()

        Dim strsql As String

        ' The two guards are independent: each IF covers just the ALTER after it, so a table that
        ' already has QtaConsegnata still gets QtaDaConsegnare. The new real columns stay NULL on
        ' existing rows until the reset routine fills them for open orders.
        strsql = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabDocumenti_Dettaglio' AND COLUMN_NAME = 'QtaConsegnata')" &
                    " ALTER TABLE TabDocumenti_Dettaglio ADD QtaConsegnata real" &
                    " IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabDocumenti_Dettaglio' AND COLUMN_NAME = 'QtaDaConsegnare')" &
                    " ALTER TABLE TabDocumenti_Dettaglio ADD QtaDaConsegnare real "

        Dim Comm As New SqlCommand(strsql, myConn)
        Dim myReader As SqlDataReader = Comm.ExecuteReader
        myConn.Close()

    End Sub

    Public Sub AddColonna_ModDataProdLottoInAnagrafica()

        Dim myConn As New SqlConnection(DB_connessione.strConnServer)
        myConn.Open()

        Dim strsql As String

        ' The guard tests only the column, so ANAGRAFICA must already exist. Without it the guard
        ' passes and the ALTER raises an error.
        strsql = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ANAGRAFICA' AND COLUMN_NAME = 'ModDataProdLotto')" &
                    " ALTER TABLE ANAGRAFICA ADD ModDataProdLotto int "

        Dim Comm As New SqlCommand(strsql, myConn)
        Dim myReader As SqlDataReader = Comm.ExecuteReader
        myConn.Close()

    End Sub

    Public Sub AddColonnaDataProduzioneLotto()

        Dim myConn As New SqlConnection(DB_connessione.strConnServer)
        myConn.Open()

        Dim strsql As String

        ' Adds the same nvarchar(10) DataProduzioneLotto column to both the movement table and the
        ' document detail table, each under its own guard, so either table can be brought up to
        ' date without the other.
        strsql = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'MovimentazioneArticoli' AND COLUMN_NAME = 'DataProduzioneLotto')" &
                   " ALTER TABLE MovimentazioneArticoli ADD DataProduzioneLotto nvarchar(10)" &
                   " IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabDocumenti_Dettaglio' AND COLUMN_NAME = 'DataProduzioneLotto')" &
                   " ALTER TABLE TabDocumenti_Dettaglio ADD DataProduzioneLotto nvarchar(10) "

        Dim Comm As New SqlCommand(strsql, myConn)
        Dim myReader As SqlDataReader = Comm.ExecuteReader
        myConn.Close()

    End Sub

    Public Sub AddColonneFornitoreDiRiferimeto()

        Dim myConn As New SqlConnection(DB_connessione.strConnServer)
        myConn.Open()

        Dim strsql As String

        ' Adds IdFornitoreRiferimento (int) and NomeFornitoreRiferimento (nvarchar(100)) as a pair
        ' to MovimentazioneArticoli and to TabDocumenti_Dettaglio. The four guards are
        ' independent, so a partly upgraded table receives only the columns it lacks.
        strsql = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'MovimentazioneArticoli' AND COLUMN_NAME = 'IdFornitoreRiferimento')" &
                   " ALTER TABLE MovimentazioneArticoli ADD IdFornitoreRiferimento int" &
                   " IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'MovimentazioneArticoli' AND COLUMN_NAME = 'NomeFornitoreRiferimento')" &
                   " ALTER TABLE MovimentazioneArticoli ADD NomeFornitoreRiferimento nvarchar(100)" &
                   " IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabDocumenti_Dettaglio' AND COLUMN_NAME = 'IdFornitoreRiferimento')" &
                   " ALTER TABLE TabDocumenti_Dettaglio ADD IdFornitoreRiferimento int" &
                   " IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabDocumenti_Dettaglio' AND COLUMN_NAME = 'NomeFornitoreRiferimento')" &
                   " ALTER TABLE TabDocumenti_Dettaglio ADD NomeFornitoreRiferimento nvarchar(100) "

        Dim Comm As New SqlCommand(strsql, myConn)
        Dim myReader As SqlDataReader = Comm.ExecuteReader
        myConn.Close()

    End Sub

    Public Sub EliminaCol_IDTaglie_InArticoli()

        Dim myConn As New SqlConnection(DB_connessione.strConnServer)
        myConn.Open()

        Dim strsql As String

        ' Uses IF EXISTS, the reverse of the add routines, so the drop happens once and later
        ' calls do nothing. Any values stored in IDTaglie are lost. This column is separate from
        ' the IDTaglia column that AddColonneTaglie_Colori adds to ARTICOLI.
        strsql = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ARTICOLI' AND COLUMN_NAME = 'IDTaglie')" &
                   " ALTER TABLE ARTICOLI DROP COLUMN IDTaglie "

        Dim Comm As New SqlCommand(strsql, myConn)
        Dim myReader As SqlDataReader = Comm.ExecuteReader
        myConn.Close()

    End Sub

    Public Sub AggiornaDescrizioneFattura()

        Dim myConn As New SqlConnection(DB_connessione.strConnServer)
        myConn.Open()

        Dim strsql As String

        ' The text contains no single quote, so placing it between quotes gives a valid SQL
        ' literal. A description containing an apostrophe would need that apostrophe doubled.
        Dim NuovaDesc As String = "Fattura Immediata / Acc. / Nota di Addebito"
        ' Only the TipoDocumento row with IDTipoDocumento 2 changes. Running again writes the same
        ' text, and a database without that row is left as it is.
        strsql = "UPDATE [TipoDocumento]  SET [Descrizione] =  '" & NuovaDesc & "' WHERE [IDTipoDocumento] = 2 "

        Dim Comm As New SqlCommand(strsql, myConn)
        Dim myReader As SqlDataReader = Comm.ExecuteReader
        myConn.Close()

    End Sub

    Public Sub AggiornaVettore_InTabDocumenti()

        Dim myConn As New SqlConnection(DB_connessione.strConnServer)
        myConn.Open()

        Dim strsql As String

        ' Runs on every call, setting the existing Vettore column to nvarchar(300); when the
        ' column is missing the statement is skipped. SQL Server refuses the change if stored
        ' values would not fit the new length.
        strsql = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabDocumenti' AND COLUMN_NAME = 'Vettore') " &
                "ALTER TABLE TabDocumenti ALTER COLUMN Vettore nvarchar(300) "

        Dim Comm As New SqlCommand(strsql, myConn)
        Dim myReader As SqlDataReader = Comm.ExecuteReader
        myConn.Close()

    End Sub

    Public Sub AggiornaTabUtenti()

        Dim myConn As New SqlConnection(DB_connessione.strConnServer)
        myConn.Open()

        Dim strsql As String

        ' Drops each listed UTENTI column that is still present, each under its own guard, then
        ' makes sure Note, Code and Code2 exist. Note is kept with its contents; it is added as
        ' an empty nvarchar(MAX) column only where it is missing.
        strsql = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UTENTI' AND COLUMN_NAME = 'CodiceFiscale') ALTER TABLE UTENTI DROP COLUMN CodiceFiscale" &
                " IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UTENTI' AND COLUMN_NAME = 'Cognome') ALTER TABLE UTENTI DROP COLUMN Cognome" &
                " IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UTENTI' AND COLUMN_NAME = 'Nome') ALTER TABLE UTENTI DROP COLUMN Nome" &
                " IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UTENTI' AND COLUMN_NAME = 'Indirizzo') ALTER TABLE UTENTI DROP COLUMN Indirizzo" &
                " IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UTENTI' AND COLUMN_NAME = 'Citta') ALTER TABLE UTENTI DROP COLUMN Citta" &
                " IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UTENTI' AND COLUMN_NAME = 'CAP') ALTER TABLE UTENTI DROP COLUMN CAP" &
                " IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UTENTI' AND COLUMN_NAME = 'Provincia') ALTER TABLE UTENTI DROP COLUMN Provincia" &
                " IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UTENTI' AND COLUMN_NAME = 'DataNascita') ALTER TABLE UTENTI DROP COLUMN DataNascita" &
                " IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UTENTI' AND COLUMN_NAME = 'Telefono') ALTER TABLE UTENTI DROP COLUMN Telefono" &
                " IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UTENTI' AND COLUMN_NAME = 'Cellulare') ALTER TABLE UTENTI DROP COLUMN Cellulare" &
                " IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UTENTI' AND COLUMN_NAME = 'email') ALTER TABLE UTENTI DROP COLUMN email" &
                " IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UTENTI' AND COLUMN_NAME = 'Mansione') ALTER TABLE UTENTI DROP COLUMN Mansione" &
                " IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UTENTI' AND COLUMN_NAME = 'gestClienti') ALTER TABLE UTENTI DROP COLUMN gestClienti" &
                " IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UTENTI' AND COLUMN_NAME = 'gestFornitori') ALTER TABLE UTENTI DROP COLUMN gestFornitori" &
                " IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UTENTI' AND COLUMN_NAME = 'gestArticoli') ALTER TABLE UTENTI DROP COLUMN gestArticoli" &
                " IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UTENTI' AND COLUMN_NAME = 'gestUtenti') ALTER TABLE UTENTI DROP COLUMN gestUtenti" &
                " IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UTENTI' AND COLUMN_NAME = 'gestTabAliqIva') ALTER TABLE UTENTI DROP COLUMN gestTabAliqIva" &
                " IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UTENTI' AND COLUMN_NAME = 'gestTabModPagamenti') ALTER TABLE UTENTI DROP COLUMN gestTabModPagamenti" &
                " IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UTENTI' AND COLUMN_NAME = 'gestTabElencoBanche') ALTER TABLE UTENTI DROP COLUMN gestTabElencoBanche" &
                " IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UTENTI' AND COLUMN_NAME = 'gestTabTipologiaConti') ALTER TABLE UTENTI DROP COLUMN gestTabTipologiaConti" &
                " IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UTENTI' AND COLUMN_NAME = 'gestTabMagazzini') ALTER TABLE UTENTI DROP COLUMN gestTabMagazzini" &
                " IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UTENTI' AND COLUMN_NAME = 'gestTabDescrListini') ALTER TABLE UTENTI DROP COLUMN gestTabDescrListini" &
                " IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UTENTI' AND COLUMN_NAME = 'gestFattVendita') ALTER TABLE UTENTI DROP COLUMN gestFattVendita" &
                " IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UTENTI' AND COLUMN_NAME = 'gestDDTVendita') ALTER TABLE UTENTI DROP COLUMN gestDDTVendita" &
                " IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UTENTI' AND COLUMN_NAME = 'gestDDtDaFornitore') ALTER TABLE UTENTI DROP COLUMN gestDDtDaFornitore" &
                " IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UTENTI' AND COLUMN_NAME = 'gestRegFattCarico') ALTER TABLE UTENTI DROP COLUMN gestRegFattCarico" &
                " IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UTENTI' AND COLUMN_NAME = 'gestRegFattFOrnitore') ALTER TABLE UTENTI DROP COLUMN gestRegFattFOrnitore" &
                " IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UTENTI' AND COLUMN_NAME = 'gestOrdiniVendita') ALTER TABLE UTENTI DROP COLUMN gestOrdiniVendita" &
                " IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UTENTI' AND COLUMN_NAME = 'gestOrdiniAcquisto') ALTER TABLE UTENTI DROP COLUMN gestOrdiniAcquisto" &
                " IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UTENTI' AND COLUMN_NAME = 'gestVenditaBanco') ALTER TABLE UTENTI DROP COLUMN gestVenditaBanco" &
                " IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UTENTI' AND COLUMN_NAME = 'gestNotaAccredito') ALTER TABLE UTENTI DROP COLUMN gestNotaAccredito" &
                " IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UTENTI' AND COLUMN_NAME = 'gestNotaAddebito') ALTER TABLE UTENTI DROP COLUMN gestNotaAddebito" &
                " IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UTENTI' AND COLUMN_NAME = 'gestMovimenti') ALTER TABLE UTENTI DROP COLUMN gestMovimenti" &
                " IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UTENTI' AND COLUMN_NAME = 'gestInventario') ALTER TABLE UTENTI DROP COLUMN gestInventario" &
                " IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UTENTI' AND COLUMN_NAME = 'gestSpostaMerci') ALTER TABLE UTENTI DROP COLUMN gestSpostaMerci" &
                " IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UTENTI' AND COLUMN_NAME = 'gestCarico') ALTER TABLE UTENTI DROP COLUMN gestCarico" &
                " IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UTENTI' AND COLUMN_NAME = 'gestScarico') ALTER TABLE UTENTI DROP COLUMN gestScarico" &
                " IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UTENTI' AND COLUMN_NAME = 'gestImpostazioni') ALTER TABLE UTENTI DROP COLUMN gestImpostazioni" &
                " IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UTENTI' AND COLUMN_NAME = 'gestModificaPrezzi') ALTER TABLE UTENTI DROP COLUMN gestModificaPrezzi" &
                " IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UTENTI' AND COLUMN_NAME = 'gestElencoProvvigioni') ALTER TABLE UTENTI DROP COLUMN gestElencoProvvigioni" &
                " IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UTENTI' AND COLUMN_NAME = 'gestInvioEmail') ALTER TABLE UTENTI DROP COLUMN gestInvioEmail" &
                " IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UTENTI' AND COLUMN_NAME = 'gestMemo') ALTER TABLE UTENTI DROP COLUMN gestMemo" &
                " IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UTENTI' AND COLUMN_NAME = 'gestPrimaNotaContabile') ALTER TABLE UTENTI DROP COLUMN gestPrimaNotaContabile" &
                " IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UTENTI' AND COLUMN_NAME = 'gestPrimaNotaIva') ALTER TABLE UTENTI DROP COLUMN gestPrimaNotaIva" &
                " IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UTENTI' AND COLUMN_NAME = 'gestScadenzarioIVA') ALTER TABLE UTENTI DROP COLUMN gestScadenzarioIVA" &
                " IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UTENTI' AND COLUMN_NAME = 'gestGestPagClienti') ALTER TABLE UTENTI DROP COLUMN gestGestPagClienti" &
                " IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UTENTI' AND COLUMN_NAME = 'gestGestPagamFornitori') ALTER TABLE UTENTI DROP COLUMN gestGestPagamFornitori" &
                " IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UTENTI' AND COLUMN_NAME = 'gestAgenti') ALTER TABLE UTENTI DROP COLUMN gestAgenti" &
                " IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UTENTI' AND COLUMN_NAME = 'gestPrevVendita') ALTER TABLE UTENTI DROP COLUMN gestPrevVendita" &
                " IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UTENTI' AND COLUMN_NAME = 'Note') ALTER TABLE UTENTI ADD Note nvarchar(MAX)" &
                " IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UTENTI' AND COLUMN_NAME = 'Code') ALTER TABLE UTENTI ADD Code nvarchar(500)" &
                " IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'UTENTI' AND COLUMN_NAME = 'Code2') ALTER TABLE UTENTI ADD Code2 nvarchar(500) "

        Dim Comm As New SqlCommand(strsql, myConn)
        Dim myReader As SqlDataReader = Comm.ExecuteReader
        myConn.Close()

        ' Runs only after the first batch has finished, because the UPDATE below needs the Code
        ' column that batch guarantees. The fixed value is written only when Len2 of the value
        ' returned by SqlCodeInUtenti(1) is 0.
        If VerificaLunghezzaNulla.Len2(Mod_SQL_UTENTI.SqlCodeInUtenti(1)) = 0 Then

            Dim myConn2 As New SqlConnection(DB_connessione.strConnServer)
            myConn2.Open()

            ' Writes the fixed literal into Code for the user with IDUtente 1 only; if no such row
            ' exists, no row changes.
            strsql = "UPDATE UTENTI SET [Code] = '1111111111111111111111111111111111111111' WHERE [IDUtente] = 1 "

            Dim Comm2 As New SqlCommand(strsql, myConn2)
            Comm2.ExecuteNonQuery()
            myConn2.Close()

        End If

    End Sub


    Public Sub AddColonneTaglie_Colori()

        Dim myConn As New SqlConnection(DB_connessione.strConnServer)
        myConn.Open()

        Dim strsql As String

        ' Adds size and colour fields (an ID column plus a text column for each) to
        ' TabDocumenti_Dettaglio and MovimentazioneArticoli, but only IDTaglia to ARTICOLI. The
        ' nine guards are independent, so a table that already has some of these columns receives
        ' just the rest.
        strsql = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabDocumenti_Dettaglio' AND COLUMN_NAME = 'IDTaglia')" &
                    " ALTER TABLE TabDocumenti_Dettaglio ADD IDTaglia int" &
                    " IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabDocumenti_Dettaglio' AND COLUMN_NAME = 'Taglia')" &
                    " ALTER TABLE TabDocumenti_Dettaglio ADD Taglia nvarchar(50)" &
                    " IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabDocumenti_Dettaglio' AND COLUMN_NAME = 'IDColore')" &
                    " ALTER TABLE TabDocumenti_Dettaglio ADD IDColore int" &
                    " IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabDocumenti_Dettaglio' AND COLUMN_NAME = 'Colore')" &
                    " ALTER TABLE TabDocumenti_Dettaglio ADD Colore nvarchar(100)" &
                    " IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'MovimentazioneArticoli' AND COLUMN_NAME = 'IDTaglia')" &
                    " ALTER TABLE MovimentazioneArticoli ADD IDTaglia int" &
                    " IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'MovimentazioneArticoli' AND COLUMN_NAME = 'Taglia')" &
                    " ALTER TABLE MovimentazioneArticoli ADD Taglia nvarchar(50)" &
                    " IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'MovimentazioneArticoli' AND COLUMN_NAME = 'IDColore')" &
                    " ALTER TABLE MovimentazioneArticoli ADD IDColore int" &
                    " IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'MovimentazioneArticoli' AND COLUMN_NAME = 'Colore')" &
                    " ALTER TABLE MovimentazioneArticoli ADD Colore nvarchar(100)" &
                    " IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'ARTICOLI' AND COLUMN_NAME = 'IDTaglia')" &
                    " ALTER TABLE ARTICOLI ADD IDTaglia int "

        Dim Comm As New SqlCommand(strsql, myConn)
        Dim myReader As SqlDataReader = Comm.ExecuteReader
        myConn.Close()

    End Sub

    ''' <summary>
    ''' Returns how many rows of NomeTab match strCondizWhere. Both strings are pasted into the SQL
    ''' text unchanged, so strCondizWhere must carry its own WHERE keyword.
    ''' </summary>
    Public Function SQL_ContaNumRecord_InTab(ByVal NomeTab As String, strCondizWhere As String) As Integer

        Dim NumeroRecord As Integer = 0
        Dim strSql As String

        ' Example: NomeTab "TabDocumenti" and strCondizWhere "WHERE Evaso = 0" build " SELECT
        ' COUNT(*) FROM TabDocumenti WHERE Evaso = 0".
        strSql = " SELECT COUNT(*) FROM " & NomeTab & " " & strCondizWhere

        ' Using disposes the connection when the block ends, including when the query throws.
        Using cn As New SqlConnection(DB_connessione.strConnServer)
            Dim cmd As New SqlCommand(strSql, cn)
            cn.Open()

            ' When the first result compares equal to Nothing, the count is set to 0. Otherwise
            ' the Else branch sends the query a second time and uses that second result, converted
            ' to Integer, as the count.
            If cmd.ExecuteScalar = Nothing Then
                NumeroRecord = 0
            Else
                NumeroRecord = cmd.ExecuteScalar
            End If

            cn.Close()
            ' Assigning to the function name sets the return value; the Using block still disposes
            ' cn when it exits.
            SQL_ContaNumRecord_InTab = NumeroRecord
        End Using

    End Function

    Public Sub Crea_TabTaglie()

        Dim myConn As New SqlConnection(DB_connessione.strConnServer)
        myConn.Open()

        Dim strsql As String

        ' The guard checks INFORMATION_SCHEMA.COLUMNS by table name only, so it is true as soon as
        ' TabTaglie exists with any column; the CREATE therefore runs only on a database that
        ' lacks the table. The table holds an identity key, a description and twenty nullable size
        ' slots, Taglia1 to Taglia20. IDENTITY(1,1) numbers the first row 1 and counts up by 1.
        strsql = "IF NOT EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'TabTaglie')" &
                 " CREATE TABLE [TabTaglie](" &
                 " [IDTaglia] [int] IDENTITY(1,1) NOT NULL," &
                 " [DescrizioneTaglia] [nvarchar](50) NULL," &
                 " [Taglia1] [nvarchar](50) NULL," &
                 " [Taglia2] [nvarchar](50) NULL," &
                 " [Taglia3] [nvarchar](50) NULL," &
                 " [Taglia4] [nvarchar](50) NULL," &
                 " [Taglia5] [nvarchar](50) NULL," &
                 " [Taglia6] [nvarchar](50) NULL," &
                 " [Taglia7] [nvarchar](50) NULL," &
                 " [Taglia8] [nvarchar](50) NULL," &
                 " [Taglia9] [nvarchar](50) NULL," &
                 "  [Taglia10] [nvarchar](50) NULL," &
                 " [Taglia11] [nvarchar](50) NULL," &
                 " [Taglia12] [nvarchar](50) NULL," &
                 " [Taglia13] [nvarchar](50) NULL," &
                 " [Taglia14] [nvarchar](50) NULL," &
                 " [Taglia15] [nvarchar](50) NULL," &
                 " [Taglia16] [nvarchar](50) NULL," &
                 " [Taglia17] [nvarchar](50) NULL," &
                 " [Taglia18] [nvarchar](50) NULL," &
                 " [Taglia19] [nvarchar](50) NULL," &
                 " [Taglia20] [nvarchar](50) NULL," &
                 " CONSTRAINT [PK_TabTaglie] PRIMARY KEY CLUSTERED" &
                 " (" &
                 " [IDTaglia] ASC" &
                 " )WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" &
                 " ) ON [PRIMARY] "


        Dim Comm As New SqlCommand(strsql, myConn)
        Dim myReader As SqlDataReader = Comm.ExecuteReader
        myConn.Close()

    End Sub

    Public Sub InserisciDati_DefaultUtenti()

    End Sub

#End Region


End Class

Imports System.Data.OleDb
Imports System.Net.Sockets

Imports Newtonsoft.Json
Imports ClosedXML
Imports System.Linq
Imports System.Data
Imports System.Data.SqlClient


Partial Public Class OrdiniWeb
    Inherits System.Windows.Forms.Form

    Private Class DatiClienteOrdineWeb
        Public Property IDCliente As Integer
        Public Property IDTipoContatto As Integer
        Public Property IDTipologiaNominativo As Integer
        Public Property RagioneSociale As String
        Public Property Indirizzo As String
        Public Property Citta As String
        Public Property Provincia As String
        Public Property Cap As String
        Public Property Nazione As String
        Public Property Piva As String
        Public Property CodiceFiscale As String
    End Class

    Private Class DatiArticoloWebSync
        Public Property IDArticolo As Integer
        Public Property IDCategoria As Integer
        Public Property CodiceArticolo As String
        Public Property Descrizione As String
        Public Property UM As String
        Public Property Sconto As Decimal
        Public Property QtaDisponibile As Decimal
        Public Property AliquotaIva As Decimal
        Public Property TempConsegnaOrdWeb As String
    End Class

    ''' <summary>
    ''' Reads the net and VAT-inclusive prices from the local price list selected in
    ''' _listinoSelezionato, then asks the online service how many articles share this code and
    ''' either inserts or updates the article there. An existing article is matched by its code, not
    ''' by its local ID.
    ''' </summary>
    Private Sub SincronizzaArticoloWeb(articolo As DatiArticoloWebSync)
        Dim PrezzoNetto As Decimal
        Dim PrezzoIvato As Decimal
        Dim FormuleScontoCliente As String
        Dim NumArticoli As Integer

        ' A missing article is skipped silently, whereas a bad ID or an empty code throws
        ' ApplicationException, so callers must be ready to catch it.
        If articolo Is Nothing Then
            Exit Sub
        End If

        If articolo.IDArticolo <= 0 Then
            Throw New ApplicationException("ID articolo locale non valido.")
        End If

        ' The code is required because it is the key the service is searched by.
        If VerificaLunghezzaNulla.Len2(articolo.CodiceArticolo) = 0 Then
            Throw New ApplicationException("Codice articolo mancante.")
        End If

        ' The two prices come from two separate queries on the same IDListino and IDArticolo row.
        PrezzoNetto = VariabiliGlobali.cl._sqlScalar_dec("SELECT Prezzo FROM TabListiniPrezzi WHERE IDListino = " & _listinoSelezionato & " AND IDArticolo = " & articolo.IDArticolo)
        PrezzoIvato = VariabiliGlobali.cl._sqlScalar_dec("SELECT PrezzoIvato FROM TabListiniPrezzi WHERE IDListino = " & _listinoSelezionato & " AND IDArticolo = " & articolo.IDArticolo)
        ' Never filled in here, so the service always receives an empty discount formula on both
        ' paths.
        FormuleScontoCliente = ""
        NumArticoli = cloud._scalar_int("SELECT COUNT(*) FROM ARTICOLI WHERE CodiceArticolo = '" & Apici(articolo.CodiceArticolo) & "'")

        ' A count of zero inserts, and any other count, including duplicates such as 2, updates.
        If NumArticoli = 0 Then
            ' Only the insert sends the local IDArticolo, so an article keeps the remote identity
            ' it got when first inserted.
            cloud.InsertArticoli(articolo.IDCategoria, articolo.IDArticolo, articolo.CodiceArticolo, articolo.Descrizione, articolo.UM, PrezzoNetto, PrezzoIvato, articolo.Sconto, "", articolo.QtaDisponibile, articolo.AliquotaIva, FormuleScontoCliente, _listinoSelezionato, articolo.TempConsegnaOrdWeb)
        Else
            cloud.UpdateArticoli(articolo.IDCategoria, articolo.CodiceArticolo, articolo.Descrizione, articolo.UM, PrezzoNetto, PrezzoIvato, articolo.Sconto, "", articolo.QtaDisponibile, articolo.AliquotaIva, FormuleScontoCliente, _listinoSelezionato, articolo.TempConsegnaOrdWeb)
        End If
    End Sub

    ''' <summary>
    ''' Marks local documents of TipoDocumento 5 with the given numbering as imported web orders.
    ''' OrdineWeb and OrdineWebImportato are always set to True, and the flags are stored exactly as
    ''' passed, with no check between them.
    ''' </summary>
    Private Sub AggiornaDatiOrdineWebLocale(
        idOrdineWeb As Integer,
        numAllegati As Integer,
        bitComandaOrdWeb As Boolean,
        bitUrgenteOrdWeb As Boolean,
        bitOriginaliOrdWeb As Boolean,
        bitNonUrgenteOrdWeb As Boolean,
        bitPreventivoOrdWeb As Boolean,
        bitDiConcorrenzaOrdWeb As Boolean,
        numerazione As String)

        ' Opens a connection for each call, and Using closes it even if ExecuteNonQuery throws.
        Using conn As New SqlClient.SqlConnection(strConnServer)
            ' Every type-5 row with this numbering is updated, and if none matches, nothing
            ' changes and no error is raised.
            Using cmd As New SqlClient.SqlCommand("UPDATE TabDocumenti SET IDOrdineWeb = @IDOrdineWeb, OrdineWeb = @OrdineWeb, OrdineWebImportato = @OrdineWebImportato, NumAllgatiWeb = @NumAllgatiWeb, ComandaOrdWeb = @ComandaOrdWeb, UrgenteOrdWeb = @UrgenteOrdWeb, OriginaliOrdWeb = @OriginaliOrdWeb, NonUrgenteOrdWeb = @NonUrgenteOrdWeb, PreventivoOrdWeb = @PreventivoOrdWeb, DiConcorrenzaOrdWeb = @DiConcorrenzaOrdWeb WHERE TipoDocumento = 5 AND Numerazione = @Numerazione", conn)
                cmd.Parameters.Add("@IDOrdineWeb", SqlDbType.Int).Value = idOrdineWeb
                cmd.Parameters.Add("@OrdineWeb", SqlDbType.Bit).Value = True
                cmd.Parameters.Add("@OrdineWebImportato", SqlDbType.Bit).Value = True
                cmd.Parameters.Add("@NumAllgatiWeb", SqlDbType.Int).Value = numAllegati
                cmd.Parameters.Add("@ComandaOrdWeb", SqlDbType.Bit).Value = bitComandaOrdWeb
                cmd.Parameters.Add("@UrgenteOrdWeb", SqlDbType.Bit).Value = bitUrgenteOrdWeb
                cmd.Parameters.Add("@OriginaliOrdWeb", SqlDbType.Bit).Value = bitOriginaliOrdWeb
                cmd.Parameters.Add("@NonUrgenteOrdWeb", SqlDbType.Bit).Value = bitNonUrgenteOrdWeb
                cmd.Parameters.Add("@PreventivoOrdWeb", SqlDbType.Bit).Value = bitPreventivoOrdWeb
                cmd.Parameters.Add("@DiConcorrenzaOrdWeb", SqlDbType.Bit).Value = bitDiConcorrenzaOrdWeb
                ' With no size given, SqlClient sizes the NVarChar parameter from the value.
                cmd.Parameters.Add("@Numerazione", SqlDbType.NVarChar).Value = SafeText(numerazione)

                conn.Open()
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub


End Class

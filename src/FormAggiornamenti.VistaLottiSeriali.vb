Imports Saraff.Twain
Imports System.Windows.Forms
Imports ClosedXML.Excel

Partial Class FormAggiornamenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Drops and recreates VistaLottiSeriali in two separate open/close rounds on the same
    ''' connection object; the drop has to run first, because CREATE VIEW fails if a view with that
    ''' name already exists.
    ''' </summary>
    Public Sub Crea_VISTALOTTIESERIALI()
        Using cn = New SqlClient.SqlConnection(strConnServer)
        cn.Open()
        ' The existence test searches INFORMATION_SCHEMA.COLUMNS, which lists the columns of views
        ' as well as tables, so it matches the view whenever it is present.
        Dim Str = "IF EXISTS (SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = 'VistaLottiSeriali') DROP VIEW VistaLottiSeriali ;"
        Dim cmd = New SqlClient.SqlCommand(Str, cn)
        Dim dr = cmd.ExecuteReader()
        cn.Close()

        cn.Open()
        ' Stock is summed per article and lot/serial, and the earliest expiry among those rows
        ' becomes [Data Scadenza]; e.g. two rows of lot A with Giacenza 3 and 2 give one row with
        ' 5.
        Str = "CREATE VIEW VistaLottiSeriali AS SELECT ARTICOLI_LOTTIESERIALI.IDArticolo, ARTICOLI.IDcategorie, ARTICOLI.CodiceArticolo, ARTICOLI.Descrizione, ARTICOLI.UM, ARTICOLI_LOTTIESERIALI.SerialeLotto, SUM(ARTICOLI_LOTTIESERIALI.Giacenza) AS Giacenza, MIN(ARTICOLI_LOTTIESERIALI.Scadenza) AS [Data Scadenza] FROM ARTICOLI_LOTTIESERIALI INNER JOIN ARTICOLI ON ARTICOLI_LOTTIESERIALI.IDArticolo = ARTICOLI.IDArticolo GROUP BY ARTICOLI_LOTTIESERIALI.SerialeLotto, ARTICOLI_LOTTIESERIALI.IDArticolo, ARTICOLI.CodiceArticolo, ARTICOLI.IDcategorie, ARTICOLI.Descrizione, ARTICOLI.UM;"
        cmd = New SqlClient.SqlCommand(Str, cn)
        dr = cmd.ExecuteReader()
        cn.Close()
        End Using

    End Sub
End Class

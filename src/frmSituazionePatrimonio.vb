''' <summary>
''' Situazione patrimoniale dell'azienda a una data: le attività (cassa e banche dalla prima nota,
''' crediti verso clienti dalle rate in entrata non saldate, rimanenze di magazzino alla giacenza
''' per il prezzo fornitore, IVA a credito dell'anno) e le passività (debiti verso fornitori dalle
''' rate in uscita non saldate, banche scoperte, IVA da versare dell'anno); il patrimonio netto è la
''' differenza.
''' </summary>
Public Class frmSituazionePatrimonio

    Private Sub frmSituazionePatrimonio_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        dteAlGiorno.Value = DataNow.Date
        Calcola()
    End Sub

    Private Shared Function NuovaTabella() As DataTable
        Dim dt As New DataTable("Voci")
        dt.Columns.Add("Voce", GetType(String))
        dt.Columns.Add("Importo", GetType(Decimal))
        Return dt
    End Function

    ''' <summary>Somma delle rate non saldate in entrata (crediti) o in uscita (debiti) fino alla data.</summary>
    Private Shared Function RateAperte(ByVal strVerso As String, ByVal dataFine As Date) As Decimal
        Return cl._sqlScalar_dec("SELECT SUM(ISNULL(ImportoRata, 0)) FROM TabPagamenti WHERE IDPagamento > 0 AND " & strVerso & " = 1 AND ISNULL(Saldato, 0) = 0" &
                                 " AND (DataFattura IS NULL OR DataFattura < " & SqlDateLiteral(dataFine.AddDays(1)) & ")")
    End Function

    ''' <summary>Valore delle giacenze positive al prezzo fornitore, con i movimenti fino alla data.</summary>
    Private Shared Function ValoreMagazzino(ByVal dataFine As Date) As Decimal
        Return cl._sqlScalar_dec("SELECT SUM(g.Giacenza * ISNULL(a.PrezzoFornitore, 0)) FROM (SELECT IDArticolo, SUM(ISNULL(Caricato, 0) - ISNULL(Scaricato, 0)) AS Giacenza" &
                                 " FROM MovimentazioneArticoli WHERE DataOperazione < " & SqlDateLiteral(dataFine.AddDays(1)) & " GROUP BY IDArticolo) g" &
                                 " INNER JOIN ARTICOLI a ON a.IDArticolo = g.IDArticolo WHERE g.Giacenza > 0")
    End Function

    Public Sub Calcola()
        Dim dataFine As Date = dteAlGiorno.Value.Date
        Dim dataEsclusa As Date = dataFine.AddDays(1)
        Dim dtA As DataTable = NuovaTabella()
        Dim dtP As DataTable = NuovaTabella()

        ' Cassa e banche: il saldo della prima nota; una banca in rosso è una passività.
        For Each rw As DataRow In TabellaCasseBanche(False).Rows
            Dim strCond As String
            If SafeText(rw("AccreditoIn")) = "Cassa" Then
                strCond = " AND TabPrimaNotaContabile.AccreditoIn = 'Cassa'"
            Else
                strCond = " AND TabPrimaNotaContabile.AccreditoIn = 'Banca' AND TabPrimaNotaContabile.IDBanca = '" & DbInteger(rw("IDBanca")) & "'"
            End If
            Dim decSaldo As Decimal = SaldoCassaBanca(strCond, dataEsclusa)
            If decSaldo >= 0D Then
                dtA.Rows.Add(SafeText(rw("Descrizione")), decSaldo)
            Else
                dtP.Rows.Add(SafeText(rw("Descrizione")) & " (scoperto)", -decSaldo)
            End If
        Next

        dtA.Rows.Add("Crediti verso clienti", RateAperte("Entrata", dataFine))
        dtA.Rows.Add("Rimanenze di magazzino", ValoreMagazzino(dataFine))
        dtP.Rows.Add("Debiti verso fornitori", RateAperte("Uscita", dataFine))

        ' IVA dell'anno fino alla data.
        Dim totali As New TotaliIva
        Try
            Dim dsIva As DataSet = SQL_DSTabPrimaNotaIva("PerDate", New Date(dataFine.Year, 1, 1), dataFine, dataFine.Year, Nothing, Nothing, "")
            For Each rw As DataRow In DlgTabellaSemplice.PrimaTabella(dsIva).Rows
                totali.Aggiungi(rw)
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
        If totali.Saldo > 0D Then
            dtP.Rows.Add("IVA da versare", totali.Saldo)
        ElseIf totali.Saldo < 0D Then
            dtA.Rows.Add("IVA a credito", -totali.Saldo)
        End If

        Dim decTotA As Decimal = dtA.AsEnumerable().Sum(Function(r) DbDecimal(r("Importo")))
        Dim decTotP As Decimal = dtP.AsEnumerable().Sum(Function(r) DbDecimal(r("Importo")))
        dgAttivita.DataSource = dtA
        dgPassivita.DataSource = dtP
        ColonneGriglia(dgAttivita, "Voce", "Voce", "Importo", "Importo")
        ColonneGriglia(dgPassivita, "Voce", "Voce", "Importo", "Importo")
        lblTotAttivita.Text = "Totale attività: " & TestoImporto(decTotA)
        lblTotPassivita.Text = "Totale passività: " & TestoImporto(decTotP)
        Dim decNetto As Decimal = decTotA - decTotP
        lblPatrimonioNetto.Text = "Patrimonio netto: " & TestoImporto(decNetto)
        lblPatrimonioNetto.ForeColor = If(decNetto < 0D, Color.DarkRed, Color.DarkGreen)
    End Sub

    Private Sub btnAggiorna_Click(sender As Object, e As EventArgs) Handles btnAggiorna.Click
        Cursor = Cursors.WaitCursor
        Calcola()
        Cursor = Cursors.Default
    End Sub

    Private Sub btnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click
        Me.Close()
    End Sub

End Class

''' <summary>
''' Liquidazione della provvigione di un agente su un documento (una riga di ElencoProvvigioni):
''' mostra agente, cliente, documento e importi; Liquida la segna liquidata alla data scelta
''' (ProvvLiquidata, DataLiquidazione), Annulla liquidazione la rimette da liquidare.
''' Form_ElencoProvvigioni chiama LiquidaProvv con l'IDElencoProvv e poi rilegge l'elenco.
''' </summary>
Public Class frmLiquida

    ''' <summary>
    ''' Holds the ID given to LiquidaProvv; both buttons exit without writing while it is still 0.
    ''' </summary>
    Private intIDElencoProvv As Integer

    Private Sub frmLiquida_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
    End Sub

    ''' <summary>Legge la provvigione intID e prepara la finestra.</summary>
    Public Sub LiquidaProvv(ByVal intID As Integer)
        ' The ID is stored before the lookup, so it stays set even when the row is missing; in
        ' that case it is the disabled buttons that prevent any write.
        intIDElencoProvv = intID
        Dim dt As DataTable = DlgTabellaSemplice.PrimaTabella(cl._DataSet("SELECT * FROM ElencoProvvigioni WHERE IDElencoProvv = '" & intID & "'", "ElencoProvvigioni"))
        ' With no matching row, both action buttons are disabled, so the form can only be closed.
        If dt.Rows.Count = 0 Then
            lblStato.Text = "Provvigione non trovata."
            btnLiquida.Enabled = False
            btnAnnullaLiquidazione.Enabled = False
            Exit Sub
        End If
        Dim rw As DataRow = dt.Rows(0)
        lblAgente.Text = SafeText(rw("Agente")).Trim
        lblCliente.Text = SafeText(rw("Cliente")).Trim
        lblDocumento.Text = SafeText(rw("Documento")).Trim
        lblDataDoc.Text = DataPerDescrizione(rw("DataDoc"))
        lblTotDoc.Text = TestoImporto(DbDecimal(rw("TotDocIvato")))
        lblImponibile.Text = TestoImporto(DbDecimal(rw("TotImpDoc")))
        lblPerc.Text = DbDecimal(rw("PercProvvigioneAgente")).ToString("0.00") & " %"
        lblProvvigione.Text = TestoImporto(DbDecimal(rw("TotProvvigione")))
        Dim bitLiquidata As Boolean = DbBoolean(rw("ProvvLiquidata"))
        ' The date can be null even on a liquidated row; the status text then leaves out the "il
        ' ..." part.
        Dim dataLiq As Date? = ToNullableDate(rw("DataLiquidazione"))
        If bitLiquidata Then
            lblStato.Text = "Provvigione liquidata" & If(dataLiq.HasValue, " il " & dataLiq.Value.ToString("dd/MM/yyyy"), "") & "."
        Else
            lblStato.Text = "Provvigione da liquidare."
        End If
        ' The picker shows the stored liquidation date when there is one, otherwise today; Liquida
        ' writes whatever date it shows.
        ImpostaDateTimePickerSicura(dteDataLiquidazione, If(bitLiquidata AndAlso dataLiq.HasValue, CObj(dataLiq.Value), CObj(DataNow.Date)))
        ' Exactly one of the two buttons is enabled, matching the stored state, so a liquidated
        ' row cannot be liquidated again.
        btnLiquida.Enabled = Not bitLiquidata
        btnAnnullaLiquidazione.Enabled = bitLiquidata
    End Sub

    Private Sub ScriviStato(ByVal bitLiquidata As Boolean)
        ' One UPDATE sets both columns: True writes the picker's date without its time, False
        ' writes NULL so an undone row keeps no old date.
        cl._ExecuteNonQueryParam("UPDATE ElencoProvvigioni SET [ProvvLiquidata] = @Liquidata, [DataLiquidazione] = @Data WHERE IDElencoProvv = @ID",
                                 New Dictionary(Of String, Object) From {{"@Liquidata", bitLiquidata},
                                                                         {"@Data", If(bitLiquidata, CObj(dteDataLiquidazione.Value.Date), DBNull.Value)},
                                                                         {"@ID", intIDElencoProvv}})
        ' DialogResult is set to OK only here, after a write, which lets the caller tell a change
        ' from a plain close.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnLiquida_Click(sender As Object, e As EventArgs) Handles btnLiquida.Click
        If intIDElencoProvv = 0 Then Exit Sub
        ScriviStato(True)
    End Sub

    Private Sub btnAnnullaLiquidazione_Click(sender As Object, e As EventArgs) Handles btnAnnullaLiquidazione.Click
        If intIDElencoProvv = 0 Then Exit Sub
        ' Only undoing asks for confirmation; Liquida writes at once.
        If MessageBox.Show("Rimettere la provvigione da liquidare?", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        ScriviStato(False)
    End Sub

    Private Sub btnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click
        Me.Close()
    End Sub

End Class

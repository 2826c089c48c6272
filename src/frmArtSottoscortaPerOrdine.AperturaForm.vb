Partial Public Class frmArtSottoscortaPerOrdine
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Sets up the window in a fixed order: title from the document type, panel state from the
    ''' order-type option, saved checkbox states, grid styling and column formats, then the rows and
    ''' the header label.
    ''' </summary>
    Private Sub frmArtSottoscortaPerOrdine_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Icon = IconaProgramma()

        Dim strTitoloDoc As String

        ' Every branch assigns strTitoloDoc, so it is never left unset when the label is built at
        ' the end of Load.
        Select Case intIDTipoDoc_Fattura_Vbanco
            Case 8
                strTitoloDoc = "Vendita a Banco"
            Case 16
                strTitoloDoc = "Scheda interventi"
            Case 4
                strTitoloDoc = ""
            Case Else
                strTitoloDoc = "Fattura"
        End Select

        ' The two order panels are mutually exclusive. Whichever option is checked when the form
        ' loads gets a white, enabled panel, and the other is greyed and disabled so its settings
        ' cannot be edited.
        If opzOrdineFornitore.Checked = True Then
            PanOpzOrdineAcquistoFornitore.BackColor = Color.White
            PanOpzOrdineAcquistoFornitore.Enabled = True
            PanOpzOrdineCliente.BackColor = SystemColors.ControlLight ' Colore del controllo disabilitato
            PanOpzOrdineCliente.Enabled = False
        Else
            PanOpzOrdineCliente.BackColor = Color.White
            PanOpzOrdineCliente.Enabled = True
            PanOpzOrdineAcquistoFornitore.BackColor = SystemColors.ControlLight ' Colore del controllo disabilitato
            PanOpzOrdineAcquistoFornitore.Enabled = False
        End If

        ' Both checkboxes take the state that _VisStatoCheckBox returns for their own control
        ' name. The window therefore reopens with the choices stored under those names rather than
        ' with the designer defaults.
        chkEliminaArtSottoscDalDocVendita.Checked = _VisStatoCheckBox("chkEliminaArtSottoscDalDocVendita", "")
        chkStampaOrdineDopoCrezione.Checked = _VisStatoCheckBox("chkStampaOrdineDopoCrezione", "")

        ' The print-mode panel is shown only when printing after creation is enabled. The
        ' no-preview option is restored only in that case; otherwise it keeps its designer state.
        If chkStampaOrdineDopoCrezione.Checked = True Then
            panOpzStampa.Visible = True

            ' The if/else just copies the stored boolean into the radio button, true to true and
            ' false to false.
            If _VisStatoCheckBox("opzStampaOrdineSenzaAnteprima", "") = True Then
                opzStampaOrdineSenzaAnteprima.Checked = True
            Else
                opzStampaOrdineSenzaAnteprima.Checked = False
            End If
        Else
            panOpzStampa.Visible = False
        End If

        With dgDettagli

            ' Single-row selection through the row header keeps at most one item selected at a
            ' time.
            .ColumnHeadersHeight = 30
            .MultiSelect = False
            .SelectionMode = DataGridViewSelectionMode.RowHeaderSelect
            ' Row and background colours are stored settings. CInt turns them into the ARGB
            ' integer that Color.FromArgb expects.
            .RowsDefaultCellStyle.BackColor = Color.FromArgb(CInt(_BackColorDgDettagli("ColRIgheDgDettagli")))
            .BackgroundColor = Color.FromArgb(CInt(_BackColorDgDettagli("ColSfondoDGDettagli")))

            ' Formats are built as "N" plus a decimal count. For example, if SQL_intNumDecQta is
            ' 3, quantities use "N3" and 12.5 shows as 12.500, with the group and decimal
            ' separators of the current culture.
            Quantità.DefaultCellStyle.Format = "N" & Convert.ToString(SQL_intNumDecQta)
            PrzIvaEscl.DefaultCellStyle.Format = "N" & Convert.ToString(SQL_intNumDecPrz)
            PrzIvaIncl.DefaultCellStyle.Format = "N" & Convert.ToString(SQL_intNumDecPrz)
            Importo.DefaultCellStyle.Format = "N" & Convert.ToString(SQL_intNumDecPrz)
            ImportoIvato.DefaultCellStyle.Format = "N" & Convert.ToString(SQL_intNumDecPrz)

            ' Discounted unit prices always show 6 decimals, whatever the configured price
            ' precision is. Rounding from stacked discounts therefore stays visible.
            Dim ScontaPrzTrackA6 As Integer = 6
            PrzUnitScontato.DefaultCellStyle.Format = "N" & Convert.ToString(ScontaPrzTrackA6)
            PrzUnitScontatoIvato.DefaultCellStyle.Format = "N" & Convert.ToString(ScontaPrzTrackA6)

            TotImponibileRicavo.DefaultCellStyle.Format = "N" & Convert.ToString(SQL_intNumDecPrz)
            prezzoAcquisto.DefaultCellStyle.Format = "N" & Convert.ToString(SQL_intNumDecPrz)
            przAcquistoIvato.DefaultCellStyle.Format = "N" & Convert.ToString(SQL_intNumDecPrz)


            ' The taxable total follows the document-total precision. The tax total is always
            ' shown with 8 decimals.
            TotaleImponibile.DefaultCellStyle.Format = "N" & Convert.ToString(SQL_intNumDecTotDoc)
            TotaleImposta.DefaultCellStyle.Format = "N" & Convert.ToString(8)
            col_ImportoCompenso.DefaultCellStyle.Format = "N" & Convert.ToString(SQL_intNumDecPrz)
            TotImponibileRicavo.DefaultCellStyle.Format = "N" & Convert.ToString(SQL_intNumDecPrz)

            ' These assignments come after the price-precision ones above, so Importo and
            ' ImportoIvato end up with the document-total decimal count. Changing the earlier
            ' lines has no effect on these two columns.
            Importo.DefaultCellStyle.Format = "N" & Convert.ToString(SQL_intNumDecTotDoc)
            ImportoIvato.DefaultCellStyle.Format = "N" & Convert.ToString(SQL_intNumDecTotDoc)

        End With

        ' A fixed colour replaces the configured background set from _BackColorDgDettagli a few
        ' lines earlier. The configured row colour still applies to the rows themselves.
        Me.dgDettagli.BackgroundColor = Color.FromArgb(255, 255, 192)

        ' The grid is filled only after its column formats and colours are set.
        PopolaDatagridArticoliDaOrdinare()

        ' For example, with intIDTipoDoc_Fattura_Vbanco = 16 the header reads "Genera Ordine da
        ' Scheda interventi per i seguenti articoli sottoscorta."
        lblFormPadre.Text = "Genera Ordine da " & strTitoloDoc &
                        " per i seguenti articoli sottoscorta."

        ' The grid gets focus last, so the user can start moving through the listed items straight
        ' from the keyboard.
        dgDettagli.Focus()

    End Sub

End Class

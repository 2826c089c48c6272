Partial Public Class Scarica
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Activated is raised each time the form becomes active again, for example after a lookup
    ''' dialog closes, so focus returns to the quantity field every time and not only on first
    ''' display.
    ''' </summary>
    Private Sub Carico_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        txtQtà.Focus()
    End Sub

    ''' <summary>
    ''' Sets the shared intIDTipoContatto from the starting state of the option buttons, so the
    ''' contact type is correct before any click: 1 when opzCliente is checked, otherwise 2.
    ''' </summary>
    Private Sub Carico_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        txtQtà.Focus()
        If opzCliente.Checked = True Then
            intIDTipoContatto = 1
        Else
            intIDTipoContatto = 2
        End If
    End Sub

    ''' <summary>
    ''' One handler serves both option buttons. A RadioButton is already checked when its Click is
    ''' raised, so opzCliente.Checked gives the new choice; for example, clicking opzFornitore sets
    ''' the type to 2.
    ''' </summary>
    Private Sub opzCliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opzFornitore.Click, opzCliente.Click
        If opzCliente.Checked = True Then
            intIDTipoContatto = 1
        Else
            intIDTipoContatto = 2
        End If
        ' When dlgAnagrafica is open, it is closed and ApriDLgRicerca is called with Nothing. When
        ' it is not open, only the contact type changes.
        If VerificaFormAperto("dlgAnagrafica") = True Then
            ChiusuraForm_PerNome("dlgAnagrafica")
            ApriDLgRicerca(Nothing)
        End If
    End Sub

    ''' <summary>
    ''' cmbMagazzino must be filled here before VIsualizzaArticolo assigns its SelectedValue;
    ''' otherwise there is no item for the id to match.
    ''' </summary>
    Public Sub PopolaComboBox()
        PopolaCmbIva()
        PopolaTipoConto()
        PopolaCmbMagazzino()
    End Sub

    ''' <summary>
    ''' Returns the entry area to its blank state. The article id goes to 0, the quantity defaults
    ''' to "1", and the prices are zero formatted to SQL_intNumDecPrz decimals, while txtPrz4Dec
    ''' always uses 4 decimals (0,0000 under an Italian culture).
    ''' </summary>
    Public Sub PulisciCampi()
        intIDArticolo = 0

        ' The lot, serial and date inputs start disabled after every clear.
        txtLottoSeriale.Enabled = False
        btnApriElencoSerialiLotti.Enabled = False

        txtDataScadenza.Enabled = False
        dteDataScad.Enabled = False
        txtDataProdLotto.Enabled = False
        dteDataProd.Enabled = False

        txtCodArticolo.Text = Nothing
        txtQtà.Text = "1"
        txtPrezzoU.Text = FormatNumber(0, SQL_intNumDecPrz)
        txtPrezzoUIvato.Text = FormatNumber(0, SQL_intNumDecPrz)
        txtPrz4Dec.Text = FormatNumber(0, 4)
        txtDataPrimoCarico.Text = Nothing
        txtDataUltimoCarico.Text = Nothing
        txtTotQtàCaricata.Text = Nothing
        txtCostoMedio.Text = Nothing
        txtCostoUltimo.Text = Nothing
        txtDataUltimoScarico.Text = Nothing
        txtTotQtàScaricata.Text = Nothing
        txtQtàDisponibile.Text = Nothing
        txtIDNominativo.Text = Nothing
        txtIDFornitore.Text = Nothing
        txtIDFornitoreRif.Text = Nothing
        txtFornitore.Text = Nothing
        txtFornitoreRif.Text = Nothing
        txtDescrArticolo.Text = Nothing

        txtIDArticolo.Text = Nothing
        txtLottoSeriale.Text = Nothing
        txtDataScadenza.Clear()
        txtDataProdLotto.Clear()
    End Sub

    ''' <summary>
    ''' The article, warehouse and supplier ids are written into the controls first, so they are in
    ''' place when SelezionaArticolo runs. The Integer-to-Text assignments rely on VB's implicit
    ''' conversion.
    ''' </summary>
    Public Sub VIsualizzaArticolo(intIDArt As Integer, intIDCl As Integer, intIDForn As Integer, intIDMag As Integer)
        txtIDArticolo.Text = intIDArt
        cmbMagazzino.SelectedValue = intIDMag
        txtIDFornitore.Text = intIDForn

        ' The criteria string is built the same way as in btnRicercaArt_Click; for example, id 42
        ' gives "AND IDArticolo = '42' " with a trailing space. It is passed to SQL_DSArticoli,
        ' and the result goes to SelezionaArticolo.
        Dim strCriteri As String = "AND IDArticolo = '" & intIDArt & "' "
        SelezionaArticolo(SQL_DSArticoli(strCriteri))

    End Sub
    Private Sub btnRicercaArt_Click(sender As Object, e As EventArgs)

        Try
            ' intElementoSel is reset before the list opens so that a value left from an earlier
            ' pick cannot be read as a new selection. Afterwards, 0 means nothing was chosen.
            intElementoSel = 0

            visElencoArticoli_Small(Me, 0, Nothing, Nothing, 0)

            Dim strDaRic As String = Trim(txtDescrArticolo.Text)

            ' vbEmpty equals 0, so this branch covers the case where no article was picked. The
            ' typed description is trimmed and written back, for example "  filtro " becomes
            ' "filtro", or the box is cleared when the trimmed text is empty.
            If intElementoSel = vbEmpty Then
                If Len2(strDaRic) = 0 Then
                    txtDescrArticolo.Text = Nothing
                Else
                    txtDescrArticolo.Text = strDaRic
                End If
            Else
                ' The picked id is stored in both the text box and intIDArticolo before the
                ' article is loaded, keeping the two copies equal.
                txtIDArticolo.Text = intElementoSel
                intIDArticolo = intElementoSel

                Dim strCriteri As String = "AND IDArticolo = '" & intIDArticolo & "' "
                SelezionaArticolo(SQL_DSArticoli(strCriteri))

            End If
        Catch ex As Exception
            PulisciCampi()
            MsgBox(ex.Message, MsgBoxStyle.Critical)

        End Try
    End Sub
    ''' <summary>
    ''' txtCodArticolo turns yellow while it has focus and white again on LostFocus.
    ''' </summary>
    Private Sub txtCodArticolo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodArticolo.GotFocus
        YellowColor(txtCodArticolo)
    End Sub

    Private Sub txtCodArticolo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodArticolo.LostFocus
        WhiteColor(txtCodArticolo)
    End Sub

    ''' <summary>
    ''' The description box gets the same yellow highlight on entry as the code field.
    ''' </summary>
    Private Sub txtDescrArticolo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDescrArticolo.GotFocus
        YellowColor(txtDescrArticolo)
    End Sub

End Class

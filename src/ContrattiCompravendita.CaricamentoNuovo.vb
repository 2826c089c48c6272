Imports System.Data.SqlClient

Partial Public Class ContrattiCompravendita
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When the owner is not ElencoVeicoliInVendita, the handler fills the brand list and blanks
    ''' the form through Nuovo; otherwise it leaves the fields as they are. It then sets the caption
    ''' and applies the licence check, and that check runs on every path.
    ''' </summary>
    Private Sub ContrattiCompravendita_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Icon = Iconaprogramma()

        ' Me.Owner must be set before the form loads, because its Name is read here with no check
        ' for Nothing.
        If Me.Owner.Name <> "ElencoVeicoliInVendita" Then  'ho cliccato da Prima Nota (quindi non devo compilare automaticamente molti altri campi).
            PopolaCmbMarcaAuto()
            ' The brand text is cleared after the list is filled so that no brand shows as
            ' preselected.
            cmbMarca.Text = Nothing
            Nuovo()
        End If

        ' The caption is set after Nuovo, which leaves the contract-type options untouched, so the
        ' caption follows whichever option is checked at load. Later option changes do not update
        ' it in this code.
        ImpostaTitoloForm()

        ' Trim removes surrounding spaces so that padding in the stored code cannot by itself fail
        ' the exact comparison below.
        Dim codSoloLetureAttiv As String = Trim(_LeggiCodAttivazLicenza())
        ' The edition codes stay Nothing until _GenCod fills them, and an empty code equals Nothing.
        _GenCod()

        ' Any value other than this exact constant, including an empty code, takes the restricted
        ' branch.
        If codSoloLetureAttiv <> VersioneEnterpriseConVB_SV_PL Then

            pan_RichiediInfo.Visible = True
            Timer1.Start()
            btnRegistra.Enabled = False
        Else
            'nascondo gli appositi campi in cui viene mostrato il msg "Richiedi Info" per gli utenti che
            'visualizzano il programma con codice stagionale o che hanno versione base o superiore.
            pan_RichiediInfo.Visible = False
            Timer1.Stop()

        End If


    End Sub

    ''' <summary>
    ''' The options are tested in this order and the first checked one wins; if none is checked,
    ''' Me.Text is left unchanged.
    ''' </summary>
    Public Sub ImpostaTitoloForm()
        If opzContr_Vendita.Checked Then
            Me.Text = "Contratto di vendita veicolo"
        ElseIf opzContr_Acquisto.Checked Then
            Me.Text = "Contratto di acquisto veicolo"
        ElseIf opzContr_Permuta.Checked Then
            Me.Text = "Contratto di permuta veicolo"
        ElseIf opzContr_ContoVendita.Checked Then
            Me.Text = "Contratto conto vendita auto"
        End If
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.Close()
    End Sub

    Private Sub btnNuovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuovo.Click
        Nuovo()
    End Sub

    ''' <summary>
    ''' Nuovo resets the form to a blank contract. It must set the date first, because the year
    ''' comes from that date and the contract number is queried for that year. For example, if the
    ''' highest number stored for the current year is 17, the number box shows 18 and the suffix box
    ''' shows "/" followed by the year.
    ''' </summary>
    Public Sub Nuovo()
        ' The number shown is only read from the database and nothing is reserved, so two forms
        ' opened at the same time can show the same next number.
        Registra = True
        btnRegistra.Text = "Registra"
        ' .Date drops the time of day, so CStr gives a date-only string for DataContratto.
        DataDocumento = DataNow().Date
        DataContratto.Text = CStr(DataDocumento)
        ' intAnnoDocumento feeds both the numbering query and the year suffix, so both always
        ' refer to the same year.
        intAnnoDocumento = Convert.ToInt32(DataDocumento.Year)
        ' An ID of 0 is shown in txtIDContratto alongside Registra set to True.
        intIDContratto = 0
        txtIDContratto.Text = CStr(intIDContratto)
        ' This call depends on intAnnoDocumento being set above. It opens a database connection
        ' each time Nuovo runs, and it shows 0 if the query fails.
        txtNumeroContratto.Text = CStr(SQL_NuovoNumeroDoc(intAnnoDocumento))
        txtNumerazAnno.Text = Trim("/" & Convert.ToString(intAnnoDocumento))
        txtLuogoStipulaContratto.Clear()
        ' Error labels left visible by an earlier contract are hidden so that the blank form shows
        ' no stale errors.
        lblErrNNominativoVenditore.Visible = False
        lblErrNNominativoAcquirente.Visible = False
        lblErrTarga.Visible = False
        txtIDAziendaVenditore.Clear()
        txtIDAziendaAcquirente.Clear()
        txtNominativoVenditore.Clear()
        txtDataNascitaVenditore.Clear()
        txtLuogoDiNascitaVenditore.Clear()
        txtCodFiscaleVenditore.Clear()
        txtPivaVenditore.Clear()
        txtDocIdentitàNumVenditore.Clear()
        txtIndirizzoVenditore.Clear()
        txtCittàVenditore.Clear()
        txtPrVenditore.Clear()
        txtCapVenditore.Clear()
        txtTelefonoVenditore.Clear()
        txtCellulareVenditore.Clear()
        txtEmailVenditore.Clear()
        txtNominativoAcquirente.Clear()
        txtDataNascitaAcquirente.Clear()
        txtLuogoDiNascitaAcquirente.Clear()
        txtCodFiscaleAcquirente.Clear()
        txtPivaAcquirente.Clear()
        txtDocIdentitàNumAcquirente.Clear()
        txtIndirizzoAcquirente.Clear()
        txtCittàAcquirente.Clear()
        txtPrAcquirente.Clear()
        txtCapAcquirente.Clear()
        txtTelefonoAcquirente.Clear()
        txtCellulareAcquirente.Clear()
        txtEmailAcquirente.Clear()
        txtIDVeicolo.Clear()
        cmbTipoVeicolo.Text = Nothing
        cmbMarca.Text = Nothing
        txtModelloAuto.Clear()
        txtTarga.Clear()
        cmbAlimentazione.Text = Nothing
        txtColore.Clear()
        txtKMPercorsi.Clear()
        txtCilindrata.Clear()
        txtTelaio.Clear()
        txtNumLibrettoCircolazione.Clear()
        txtDataImmatricolazione.Clear()
        txtDataUltimarevisione.Clear()
        txtDataProssimaRevisione.Clear()
        txtDataUltimoTagliando.Clear()
        txtNumCertificatoDiProprietà.Clear()
        cmbProvenienzaEstera.Text = Nothing
        txtNumProprietariPrecedenti.Clear()
        chkImpegnato.Checked = False
        chkVenduto.Checked = False
        ' The sold box's text colour is set back to black together with its check state.
        chkVenduto.ForeColor = Color.Black
        chkInGaranzia.Checked = False
        chkProlungaGaranzia.Checked = False
        ' Setting the masked box to Nothing empties its text; the mask itself stays in place.
        txtDataScadGaranzia.Text = ""
        txtStatoAutomezzo.Clear()
        txtModalitàPagamento.Clear()
        txtImporto.Clear()
        txtImportoCauzione.Clear()
        txtForoCompetente.Clear()
        txtNoteGeneriche.Clear()
        txtAccessori.Clear()
        txtLuogoConsegna.Clear()
        txtDataConsegna.Clear()
        txtOraConsegna.Clear()
        ' Focus ends on the seller name, which also fires that box's GotFocus highlight.
        txtNominativoVenditore.Focus()
    End Sub

    ''' <summary>
    ''' SQL_NuovoNumeroDoc returns one more than the highest NumContratto among contracts whose
    ''' DataStipulaContratto falls in the given calendar year, so numbering restarts at 1 each year.
    ''' Example: stored numbers 3, 7 and 12 give 13, and a year with no contracts gives 1. Any
    ''' exception is caught and shown in a message, and the function then returns the Integer default of
    ''' 0.
    ''' </summary>
    Public Function SQL_NuovoNumeroDoc(ByVal intAnnoDoc As Integer) As Integer
        Dim NuovoNumDoc As Integer
        ' DATEPART compares only the year of the stored date, and the year is passed as a
        ' parameter rather than joined into the SQL text.
        Dim strSQL As String = "SELECT MAX(NumContratto) AS LastNumDoc FROM TabContrattiCompravendita WHERE DATEPART(YEAR, DataStipulaContratto) = @AnnoDoc  "
        Using conn As New SqlConnection(DB_connessione.strConnServer())
            Dim cmd As New SqlCommand(strSQL, conn)
            cmd.Parameters.AddWithValue("@AnnoDoc", intAnnoDoc)
            Try
                conn.Open()
                ' MAX over no matching rows yields NULL, which ExecuteScalar returns as
                ' DBNull.Value and which is mapped to 1.
                If cmd.ExecuteScalar() Is DBNull.Value Then
                    NuovoNumDoc = 1
                Else
                    ' The query runs a second time here, so the result is whatever the table holds
                    ' at this second call.
                    NuovoNumDoc = Convert.ToInt32(cmd.ExecuteScalar())
                    NuovoNumDoc = NuovoNumDoc + 1
                End If
                conn.Close()
            Catch ex As Exception
                conn.Close()
                System.Windows.Forms.MessageBox.Show("Impossibile calcolare il nuovo numero del contratto: " & ex.Message, "Errore", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
            End Try
        End Using
        Return NuovoNumDoc
    End Function

    ''' <summary>
    ''' Each text box in this group has a GotFocus and LostFocus pair that calls YellowColor on
    ''' entry and WhiteColor on exit. A new field only gets this behaviour if its own pair is
    ''' written with matching Handles clauses.
    ''' </summary>
    Private Sub txtNominativoVenditore_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNominativoVenditore.GotFocus
        YellowColor(txtNominativoVenditore)
    End Sub

    Private Sub txtNominativoVenditore_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNominativoVenditore.LostFocus
        WhiteColor(txtNominativoVenditore)
    End Sub

    Private Sub txtDataNascitaVenditore_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDataNascitaVenditore.GotFocus
        YellowColor(txtDataNascitaVenditore)
    End Sub

    Private Sub txtDataNascitaVenditore_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDataNascitaVenditore.LostFocus
        WhiteColor(txtDataNascitaVenditore)
    End Sub

    Private Sub txtLuogoDiNascitaVenditore_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLuogoDiNascitaVenditore.GotFocus
        YellowColor(txtLuogoDiNascitaVenditore)
    End Sub

    Private Sub txtLuogoDiNascitaVenditore_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLuogoDiNascitaVenditore.LostFocus
        WhiteColor(txtLuogoDiNascitaVenditore)
    End Sub

    Private Sub txtCodFiscaleVenditore_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodFiscaleVenditore.GotFocus
        YellowColor(txtCodFiscaleVenditore)
    End Sub

    Private Sub txtCodFiscaleVenditore_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodFiscaleVenditore.LostFocus
        WhiteColor(txtCodFiscaleVenditore)
    End Sub

    ''' <summary>
    ''' The seller Piva box uses the same pair as the other seller fields, and its control is
    ''' declared WithEvents at the top of the class.
    ''' </summary>
    Private Sub txtPivaVenditore_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPivaVenditore.GotFocus
        YellowColor(txtPivaVenditore)
    End Sub

    Private Sub txtPivaVenditore_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPivaVenditore.LostFocus
        WhiteColor(txtPivaVenditore)
    End Sub

    Private Sub txtDocIdentitàNumVenditore_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDocIdentitàNumVenditore.GotFocus
        YellowColor(txtDocIdentitàNumVenditore)
    End Sub

    Private Sub txtDocIdentitàNumVenditore_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDocIdentitàNumVenditore.LostFocus
        WhiteColor(txtDocIdentitàNumVenditore)
    End Sub

    Private Sub txtIndirizzoVenditore_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIndirizzoVenditore.GotFocus
        YellowColor(txtIndirizzoVenditore)
    End Sub

    Private Sub txtIndirizzoVenditore_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIndirizzoVenditore.LostFocus
        WhiteColor(txtIndirizzoVenditore)
    End Sub

    Private Sub txtCittàVenditore_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCittàVenditore.GotFocus
        YellowColor(txtCittàVenditore)
    End Sub

    Private Sub txtCittàVenditore_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCittàVenditore.LostFocus
        WhiteColor(txtCittàVenditore)
    End Sub

    Private Sub txtPrVenditore_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrVenditore.GotFocus
        YellowColor(txtPrVenditore)
    End Sub

    Private Sub txtPrVenditore_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPrVenditore.LostFocus
        WhiteColor(txtPrVenditore)
    End Sub

    Private Sub txtCapVenditore_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCapVenditore.GotFocus
        YellowColor(txtCapVenditore)
    End Sub

    Private Sub txtCapVenditore_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCapVenditore.LostFocus
        WhiteColor(txtCapVenditore)
    End Sub

    Private Sub txtTelefonoVenditore_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTelefonoVenditore.GotFocus
        YellowColor(txtTelefonoVenditore)
    End Sub

    Private Sub txtTelefonoVenditore_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTelefonoVenditore.LostFocus
        WhiteColor(txtTelefonoVenditore)
    End Sub

    Private Sub txtCellulareVenditore_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCellulareVenditore.GotFocus
        YellowColor(txtCellulareVenditore)
    End Sub

    Private Sub txtCellulareVenditore_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCellulareVenditore.LostFocus
        WhiteColor(txtCellulareVenditore)
    End Sub

    Private Sub txtEmailVenditore_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEmailVenditore.GotFocus
        YellowColor(txtEmailVenditore)
    End Sub

    Private Sub txtEmailVenditore_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEmailVenditore.LostFocus
        WhiteColor(txtEmailVenditore)
    End Sub

    ''' <summary>
    ''' The buyer fields repeat the seller pattern, one pair per box, ending with the identity
    ''' document number.
    ''' </summary>
    Private Sub txtNominativoAcquirente_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNominativoAcquirente.GotFocus
        YellowColor(txtNominativoAcquirente)
    End Sub

    Private Sub txtNominativoAcquirente_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNominativoAcquirente.LostFocus
        WhiteColor(txtNominativoAcquirente)
    End Sub

    Private Sub txtDataNascitaAcquirente_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDataNascitaAcquirente.GotFocus
        YellowColor(txtDataNascitaAcquirente)
    End Sub

    Private Sub txtDataNascitaAcquirente_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDataNascitaAcquirente.LostFocus
        WhiteColor(txtDataNascitaAcquirente)
    End Sub

    Private Sub txtLuogoDiNascitaAcquirente_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLuogoDiNascitaAcquirente.GotFocus
        YellowColor(txtLuogoDiNascitaAcquirente)
    End Sub

    Private Sub txtLuogoDiNascitaAcquirente_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLuogoDiNascitaAcquirente.LostFocus
        WhiteColor(txtLuogoDiNascitaAcquirente)
    End Sub

    Private Sub txtCodFiscaleAcquirente_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodFiscaleAcquirente.GotFocus
        YellowColor(txtCodFiscaleAcquirente)
    End Sub

    Private Sub txtCodFiscaleAcquirente_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodFiscaleAcquirente.LostFocus
        WhiteColor(txtCodFiscaleAcquirente)
    End Sub

    ''' <summary>
    ''' This box is declared WithEvents at the top of the class, which is what lets these Handles
    ''' clauses compile.
    ''' </summary>
    Private Sub txtPivaAcquirente_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPivaAcquirente.GotFocus
        YellowColor(txtPivaAcquirente)
    End Sub

    Private Sub txtPivaAcquirente_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPivaAcquirente.LostFocus
        WhiteColor(txtPivaAcquirente)
    End Sub

    Private Sub txtDocIdentitàNumAcquirente_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDocIdentitàNumAcquirente.GotFocus
        YellowColor(txtDocIdentitàNumAcquirente)
    End Sub

    ''' <summary>
    ''' On leaving the last buyer field handled here, WhiteColor is called on that box just as for
    ''' every other field in the group.
    ''' </summary>
    Private Sub txtDocIdentitàNumAcquirente_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDocIdentitàNumAcquirente.LostFocus
        WhiteColor(txtDocIdentitàNumAcquirente)
    End Sub

End Class

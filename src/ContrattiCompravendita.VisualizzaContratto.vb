Imports System.Runtime.InteropServices
Imports System.Drawing.Printing
Imports System.Math
Imports System.Object
Imports System.Reflection.Missing
Imports System.Text
Imports System.Drawing.Drawing2D
Imports System.Data.OleDb
Imports Microsoft.VisualBasic.PowerPacks
Imports gaoSWEP
Imports ClosedXML.Excel
Imports System.Runtime.InteropServices.Marshal
Imports System.Data.SqlClient
Imports Saraff.Twain
Imports System.Data.Common
Imports Microsoft.VisualBasic
Imports Zen.Barcode
Imports Newtonsoft.Json
Imports System.Data.DataRowExtensions
Imports System.Data.DataRow
Imports ClosedXML.Excel.DateCalculator
Imports System.Data.DataSetExtensions
Imports System.Web.UI.WebControls
Imports System.Web.UI
Imports System.Management
Imports System.Security.Principal

Partial Public Class ContrattiCompravendita
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Blanks every buyer text box by setting it to Nothing, which a TextBox shows as an empty
    ''' string. Seller fields and the buyer birth-date picker are left alone, so the picker keeps
    ''' its last value until it is changed again.
    ''' </summary>
    Public Sub PulisciDatiAcquirente_VEICOLO()
        txtNominativoAcquirente.Text = Nothing
        txtDataNascitaAcquirente.Text = ""
        txtLuogoDiNascitaAcquirente.Text = Nothing
        txtCodFiscaleAcquirente.Text = Nothing
        txtPivaAcquirente.Text = Nothing
        txtDocIdentitàNumAcquirente.Text = Nothing
        txtIndirizzoAcquirente.Text = Nothing
        txtCittàAcquirente.Text = Nothing
        txtPrAcquirente.Text = Nothing
        txtCapAcquirente.Text = Nothing
        txtTelefonoAcquirente.Text = Nothing
        txtCellulareAcquirente.Text = Nothing
        txtEmailAcquirente.Text = Nothing
    End Sub

    ''' <summary>
    ''' Opens the full list of towns and copies the chosen town's name into the seller's place of
    ''' birth. The shared intElementoSel is set to 0 first, so a non-zero value after the list
    ''' closes can only come from a pick made in it.
    ''' </summary>
    Private Sub btnLuogoDiNascitaVenditore_Click(sender As Object, e As EventArgs) Handles btnLuogoDiNascitaVenditore.Click
        Try
            Dim dtsDatiComuni As DataSet
            Dim valore As String = Trim(txtLuogoDiNascitaVenditore.Text)
            ' Reset before the list opens, so an earlier lookup's selection cannot be taken as
            ' this one's.
            intElementoSel = 0
            AperturaForm.visElencoComuni(Me)
            ' No pick (still 0) puts back the trimmed text captured before the list opened, then
            ' leaves.
            If intElementoSel = vbEmpty Or intElementoSel = 0 Then
                txtLuogoDiNascitaVenditore.Text = valore
                Exit Sub
            End If

            ' An empty name with the selected ID as second argument looks the town up by ID rather
            ' than by name.
            dtsDatiComuni = DSFiltraDatiComune("", intElementoSel)
            Dim intRighe As Integer = dtsDatiComuni.Tables(0).Rows.Count - 1
            Dim intRiga As Integer
            ' Every returned row overwrites the same box, so if two rows came back the text would
            ' hold the second row's Comune. Any exception is shown to the user, leaving the box
            ' as the last completed step left it.
            For intRiga = 0 To intRighe Step 1
                txtLuogoDiNascitaVenditore.Text = dtsDatiComuni.Tables(0).Rows(intRiga)("Comune")
            Next

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)

        End Try
    End Sub

    ''' <summary>
    ''' Buyer counterpart of the seller birthplace lookup, with the same reset, cancel and
    ''' last-row-wins behaviour, applied to txtLuogoDiNascitaAcquirente.
    ''' </summary>
    Private Sub btnLuogoDiNascitaAcquirente_Click(sender As Object, e As EventArgs) Handles btnLuogoDiNascitaAcquirente.Click
        Try
            Dim dtsDatiComuni As DataSet
            Dim valore As String = Trim(txtLuogoDiNascitaAcquirente.Text)
            intElementoSel = 0
            AperturaForm.visElencoComuni(Me)
            ' Cancelled or empty selection restores the trimmed text the user had typed.
            If intElementoSel = vbEmpty Or intElementoSel = 0 Then
                txtLuogoDiNascitaAcquirente.Text = valore
                Exit Sub
            End If

            dtsDatiComuni = DSFiltraDatiComune("", intElementoSel)
            Dim intRighe As Integer = dtsDatiComuni.Tables(0).Rows.Count - 1
            Dim intRiga As Integer
            For intRiga = 0 To intRighe Step 1
                txtLuogoDiNascitaAcquirente.Text = dtsDatiComuni.Tables(0).Rows(intRiga)("Comune")
            Next

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)

        End Try
    End Sub

    ''' <summary>
    ''' Copies the picker's displayed text, in the picker's own format, into the text box, which
    ''' keeps the value shown and later stored for the delivery date.
    ''' </summary>
    Private Sub dteDataConsegna_ValueChanged(sender As Object, e As EventArgs) Handles dteDataConsegna.ValueChanged
        txtDataConsegna.Text = dteDataConsegna.Text
    End Sub
    ''' <summary>
    ''' Mirrors the seller birth-date picker into the text box that code-generation and loading
    ''' read.
    ''' </summary>
    Private Sub dteDataDiNascitaVenditore_ValueChanged(sender As Object, e As EventArgs) Handles dteDataDiNascitaVenditore.ValueChanged
        txtDataNascitaVenditore.Text = dteDataDiNascitaVenditore.Text
    End Sub

    ''' <summary>
    ''' Same mirroring for the buyer, so txtDataNascitaAcquirente reflects the last date picked.
    ''' </summary>
    Private Sub dteDataDiNascitaAcquirente_ValueChanged(sender As Object, e As EventArgs) Handles dteDataDiNascitaAcquirente.ValueChanged
        txtDataNascitaAcquirente.Text = dteDataDiNascitaAcquirente.Text
    End Sub

    ''' <summary>
    ''' Resolves the typed seller town into town, province code and postcode when Enter is pressed.
    ''' Empty text returns before the key is even checked, so Enter on a blank box does nothing.
    ''' </summary>
    Private Sub txtCittàVenditore_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCittàVenditore.KeyDown
        If Len2(txtCittàVenditore.Text) = 0 = True Then Exit Sub

        Dim dsDatiComuni As DataSet

        Dim valore As String = Trim(txtCittàVenditore.Text)
        Try
            ' Every other key falls through without any lookup, so typing is not interrupted.
            If e.KeyCode = Keys.Enter Then
                ' Read as (count = 0) = False, so this branch runs when at least one town matches
                ' the typed name, e.g. one match fills the three boxes straight away. Zero matches
                ' open a filtered list instead.
                If ContaNumRecord_Comuni(valore) = 0 = False Then
                    'ricava i dati del comune digitato e li imposta sulla videata
                    dsDatiComuni = DSFiltraDatiComune(valore, 0)
                    Dim intRighe As Integer = dsDatiComuni.Tables(0).Rows.Count - 1
                    Dim intRiga As Integer
                    For intRiga = 0 To intRighe Step 1
                        ' With several matching rows each pass overwrites the boxes, so the last
                        ' row's Sigla, Comune and CAP are the ones left showing.
                        txtPrVenditore.Text = dsDatiComuni.Tables(0).Rows(intRiga)("Sigla")
                        txtCittàVenditore.Text = dsDatiComuni.Tables(0).Rows(intRiga)("Comune")
                        txtCapVenditore.Text = dsDatiComuni.Tables(0).Rows(intRiga)("CAP")
                    Next
                Else
                    ' No direct match: the list is opened filtered by the typed text and the reset
                    ' field tells whether the user chose an entry.
                    intElementoSel = 0
                    AperturaForm.FiltraElencoComuni(Me, valore)
                    ' Unlike the button handlers, a cancel here leaves the typed text untouched
                    ' rather than restoring it.
                    If intElementoSel = vbEmpty Or intElementoSel = 0 Then
                        Exit Sub
                    End If
                    ' The chosen town is re-read by ID so province and postcode come from the same
                    ' row as the name.
                    dsDatiComuni = DSFiltraDatiComune("", intElementoSel)
                    Dim intRighe As Integer = dsDatiComuni.Tables(0).Rows.Count - 1
                    Dim intRiga As Integer
                    For intRiga = 0 To intRighe Step 1
                        txtPrVenditore.Text = dsDatiComuni.Tables(0).Rows(intRiga)("Sigla")
                        txtCittàVenditore.Text = dsDatiComuni.Tables(0).Rows(intRiga)("Comune")
                        txtCapVenditore.Text = dsDatiComuni.Tables(0).Rows(intRiga)("CAP")
                    Next
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)

        End Try
    End Sub

    ''' <summary>
    ''' Buyer copy of the seller town handler: Enter with a matching name fills town, province and
    ''' postcode directly, otherwise a filtered list is offered.
    ''' </summary>
    Private Sub txtCittàAcquirente_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCittàAcquirente.KeyDown
        If Len2(txtCittàAcquirente.Text) = 0 = True Then Exit Sub

        Dim dsDatiComuni As DataSet

        Dim valore As String = Trim(txtCittàAcquirente.Text)
        Try
            If e.KeyCode = Keys.Enter Then
                ' True when the count of towns matching valore is not zero.
                If ContaNumRecord_Comuni(valore) = 0 = False Then
                    'ricava i dati del comune digitato e li imposta sulla videata
                    dsDatiComuni = DSFiltraDatiComune(valore, 0)
                    Dim intRighe As Integer = dsDatiComuni.Tables(0).Rows.Count - 1
                    Dim intRiga As Integer
                    For intRiga = 0 To intRighe Step 1
                        txtPrAcquirente.Text = dsDatiComuni.Tables(0).Rows(intRiga)("Sigla")
                        txtCittàAcquirente.Text = dsDatiComuni.Tables(0).Rows(intRiga)("Comune")
                        txtCapAcquirente.Text = dsDatiComuni.Tables(0).Rows(intRiga)("CAP")
                    Next
                Else
                    ' Cleared before the filtered list opens so only a fresh selection is acted
                    ' on.
                    intElementoSel = 0
                    AperturaForm.FiltraElencoComuni(Me, valore)
                    If intElementoSel = vbEmpty Or intElementoSel = 0 Then
                        Exit Sub
                    End If
                    ' Fills the buyer fields from the row with the selected ID. Here the order is
                    ' town, postcode, province, which gives the same result as the seller version.
                    dsDatiComuni = DSFiltraDatiComune("", intElementoSel)
                    Dim intRighe As Integer = dsDatiComuni.Tables(0).Rows.Count - 1
                    Dim intRiga As Integer
                    For intRiga = 0 To intRighe Step 1
                        txtCittàAcquirente.Text = dsDatiComuni.Tables(0).Rows(intRiga)("Comune")
                        txtCapAcquirente.Text = dsDatiComuni.Tables(0).Rows(intRiga)("CAP")
                        txtPrAcquirente.Text = dsDatiComuni.Tables(0).Rows(intRiga)("Sigla")
                    Next
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)

        End Try
    End Sub

    ''' <summary>
    ''' Generates the seller's tax code from the birth date text and trimmed birthplace, with the
    ''' first two arguments passed as Nothing. The outcome is read back from the shared Risposta.
    ''' </summary>
    Private Sub LinkRicavaCFVenditore_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkRicavaCFVenditore.LinkClicked
        AperturaForm.GeneraCodFiscale(Me, Nothing, Nothing, txtDataNascitaVenditore.Text, Trim(txtLuogoDiNascitaVenditore.Text))
        ' Nothing in Risposta is taken as no code produced, and the existing text is kept.
        If Risposta = Nothing Then Exit Sub
        ' An empty box is filled without asking. A box that already holds a code is replaced only
        ' if the user answers Yes to the warning.
        If Len2(txtCodFiscaleVenditore.Text) = 0 Then
            txtCodFiscaleVenditore.Text = Risposta
        Else
            Dim strMessaggio As String = "Aggiornare il codice fiscale presente?"
            Dim intRisp As Integer = MessageBox.Show(strMessaggio, "", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
            If intRisp = DialogResult.Yes Then
                txtCodFiscaleVenditore.Text = Risposta
            End If
        End If
    End Sub

    ''' <summary>
    ''' Buyer counterpart of the tax-code link: it reads the buyer's birth date and birthplace and
    ''' writes to txtCodFiscaleAcquirente.
    ''' </summary>
    Private Sub LinkRicavaCFAcquirente_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkRicavaCFAcquirente.LinkClicked
        AperturaForm.GeneraCodFiscale(Me, Nothing, Nothing, txtDataNascitaAcquirente.Text, Trim(txtLuogoDiNascitaAcquirente.Text))
        ' No result in Risposta leaves the current buyer code unchanged.
        If Risposta = Nothing Then Exit Sub
        If Len2(txtCodFiscaleAcquirente.Text) = 0 Then
            txtCodFiscaleAcquirente.Text = Risposta
        Else
            Dim strMessaggio As String = "Aggiornare il codice fiscale presente?"
            Dim intRisp As Integer = MessageBox.Show(strMessaggio, "", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
            ' Only a Yes answer overwrites an existing buyer code, so an accidental click cannot
            ' silently replace a stored one.
            If intRisp = DialogResult.Yes Then
                txtCodFiscaleAcquirente.Text = Risposta
            End If
        End If
    End Sub


    ''' <summary>
    ''' Opens the town list filtered by the current seller town text and fills town, postcode and
    ''' province from the row chosen there.
    ''' </summary>
    Private Sub btnElencoComuniVenditore_Click(sender As Object, e As EventArgs) Handles btnElencoComuniVenditore.Click
        Try
            Dim dtsDatiComuni As DataSet
            Dim valore As String = Trim(txtCittàVenditore.Text)
            intElementoSel = 0
            AperturaForm.FiltraElencoComuni(Me, valore)
            ' Cancelled with nothing picked: the trimmed original text is written back and nothing
            ' else changes.
            If intElementoSel = vbEmpty Or intElementoSel = 0 Then
                txtCittàVenditore.Text = valore
                Exit Sub
            End If
            ' Looked up by ID, so the three boxes always come from the one selected town.
            dtsDatiComuni = DSFiltraDatiComune("", intElementoSel)
            Dim intRighe As Integer = dtsDatiComuni.Tables(0).Rows.Count - 1
            Dim intRiga As Integer
            For intRiga = 0 To intRighe Step 1
                txtCittàVenditore.Text = dtsDatiComuni.Tables(0).Rows(intRiga)("Comune")
                txtCapVenditore.Text = dtsDatiComuni.Tables(0).Rows(intRiga)("CAP")
                txtPrVenditore.Text = dtsDatiComuni.Tables(0).Rows(intRiga)("Sigla")
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)

        End Try
    End Sub

    ''' <summary>
    ''' Same filtered town picker for the buyer, writing town, postcode and province into the buyer
    ''' boxes.
    ''' </summary>
    Private Sub btnElencoComuniAcquirente_Click(sender As Object, e As EventArgs) Handles btnElencoComuniAcquirente.Click
        Try
            Dim dtsDatiComuni As DataSet
            Dim valore As String = Trim(txtCittàAcquirente.Text)
            intElementoSel = 0
            AperturaForm.FiltraElencoComuni(Me, valore)
            ' A cancel restores the trimmed text the user had entered.
            If intElementoSel = vbEmpty Or intElementoSel = 0 Then
                txtCittàAcquirente.Text = valore
                Exit Sub
            End If
            dtsDatiComuni = DSFiltraDatiComune("", intElementoSel)
            Dim intRighe As Integer = dtsDatiComuni.Tables(0).Rows.Count - 1
            Dim intRiga As Integer
            For intRiga = 0 To intRighe Step 1
                txtCittàAcquirente.Text = dtsDatiComuni.Tables(0).Rows(intRiga)("Comune")
                txtCapAcquirente.Text = dtsDatiComuni.Tables(0).Rows(intRiga)("CAP")
                txtPrAcquirente.Text = dtsDatiComuni.Tables(0).Rows(intRiga)("Sigla")
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)

        End Try
    End Sub

    ''' <summary>
    ''' Opens the vehicle-make dialog modally, then rebinds the make list so any make added there
    ''' appears before one is selected.
    ''' </summary>
    Private Sub btnMarca_Click(sender As Object, e As EventArgs) Handles btnMarca.Click
        intElementoSel = 0
        DlgMarcheVeicolo.ShowDialog()
        Dim objMarcaPrec As Object = cmbMarca.SelectedValue
        ' The reload must come before setting SelectedValue, or an ID created in the dialog would
        ' not yet be in the data source.
        PopolaCmbMarcaAuto()
        If intElementoSel = vbEmpty Or intElementoSel = 0 Then
            ' Nothing was chosen, so the make selected before the dialog opened is put back.
            If objMarcaPrec IsNot Nothing Then
                cmbMarca.SelectedValue = objMarcaPrec
            End If
        Else
            cmbMarca.SelectedValue = intElementoSel
        End If
    End Sub

    ''' <summary>
    ''' Rebinds the make combo to a fresh read of all makes. Marca is shown to the user while
    ''' IDMarca is the value, so SelectedValue is set and read as an ID.
    ''' </summary>
    Public Sub PopolaCmbMarcaAuto()
        Dim Ds As DataSet
        Ds = cl._DataSet("SELECT * FROM TabVeicoli_Marche", "TabVeicoli_Marche")
        cmbMarca.DataSource = Ds.Tables("TabVeicoli_Marche")
        cmbMarca.DisplayMember = "Marca"
        cmbMarca.ValueMember = "IDMarca"
    End Sub

    ''' <summary>
    ''' Sets the contract date picker to the current date and time and writes the current time into
    ''' the delivery-time box.
    ''' </summary>
    Private Sub btnOraAttuale_Click(sender As Object, e As EventArgs) Handles btnOraAttuale.Click
        DataContratto.Value = Now
        ' Hour, minute and second are joined without padding, e.g. 9:05:07 becomes "9:5:7", and
        ' the string is then converted to a DateTime.
        Dim dteNow As DateTime = DateAndTime.Hour(TimeOfDay.ToString()) & ":" & DateAndTime.Minute(TimeOfDay.ToString()) & ":" & DateAndTime.Second(TimeOfDay.ToString())
        ' Assigning the DateTime back to text formats it with the current culture, so the box
        ' shows a normally formatted time rather than the unpadded string.
        txtOraConsegna.Text = dteNow
    End Sub

    ''' <summary>
    ''' Opens the contract archive as a modeless window owned by this form, so it stays above it and
    ''' can reach this form through Owner.
    ''' </summary>
    Private Sub BtnArchivioContratti_Click(sender As Object, e As EventArgs) Handles BtnArchivioContratti.Click
        Dim _form9 As New ArchivioContratti()
        _form9.Owner = Me
        _form9.Show()
    End Sub
    ''' <summary>
    ''' Loads the contract with the given ID from TabContrattiCompravendita and fills every seller,
    ''' buyer, vehicle, payment, delivery and warranty field, then switches the form to update mode.
    ''' </summary>
    Public Sub VisualizzaContratto(ByVal intIDContratto As Integer)
        Dim ds As DataSet = New DataSet
        Dim strSQL As String

        Dim strTipoContratto As String

        Dim intAnno As Integer

        ' The ID is converted to text and wrapped in quotes inside the WHERE clause.
        strSQL = "SELECT * FROM TabContrattiCompravendita WHERE IDContratto = '" & CStr(intIDContratto) & "'"
        ds = cl._DataSet(strSQL, "TabContrattiCompravendita")


        ' No matching row means the loop body never runs, so the fields keep their previous
        ' contents while the update mode below is still set.
        Dim intRighe As Integer = ds.Tables(0).Rows.Count - 1
        Dim intRiga As Integer
        For intRiga = 0 To intRighe Step 1
            txtIDContratto.Text = ds.Tables(0).Rows(intRiga)("IDContratto")
            intIDContratto = ds.Tables(0).Rows(intRiga)("IDContratto")

            ' A null signing date clears the date control instead of assigning DBNull to it.
            If ds.Tables(0).Rows(intRiga)("DataStipulaContratto") Is System.DBNull.Value = True Then
                DataContratto.Text = Nothing
            Else
                DataContratto.Text = ds.Tables(0).Rows(intRiga)("DataStipulaContratto")
            End If

            ' The year is taken from the date now shown in the control, e.g. a contract signed on
            ' 15/03/2021 gives intAnno 2021.
            Dim dt As DateTime = System.Convert.ToDateTime(DataContratto.Text)
            intAnno = Convert.ToInt32(dt.Year)

            txtNumeroContratto.Text = ds.Tables(0).Rows(intRiga)("NumContratto")
            ' The number box holds only the stored number and this box the suffix, e.g. number 12
            ' and "/2021" read together as 12/2021.
            txtNumerazAnno.Text = "/" + Convert.ToString(intAnno)

            txtLuogoStipulaContratto.Text = ds.Tables(0).Rows(intRiga)("LuogoStipula")

            strTipoContratto = ds.Tables(0).Rows(intRiga)("TipoContratto").ToString

            ' Checks the option button matching the stored type. Any other text leaves the four
            ' options as they were.
            Select Case strTipoContratto
                Case "Vendita"
                    opzContr_Vendita.Checked = True
                Case "Acquisto"
                    opzContr_Acquisto.Checked = True
                Case "Permuta"
                    opzContr_Permuta.Checked = True
                Case "Conto vendita"
                    opzContr_ContoVendita.Checked = True
            End Select

            ' Called after the option is checked so it sees the loaded contract type.
            ImpostaTitoloForm()

            txtNominativoAcquirente.Text = ds.Tables(0).Rows(intRiga)("NominativoAcquirente")
            txtNominativoVenditore.Text = ds.Tables(0).Rows(intRiga)("NominativoVenditore")
            txtCodFiscaleAcquirente.Text = ds.Tables(0).Rows(intRiga)("CodFiscaleAcquirente")
            txtCodFiscaleVenditore.Text = ds.Tables(0).Rows(intRiga)("CodFiscaleVenditore")

            txtPivaAcquirente.Text = ds.Tables(0).Rows(intRiga)("PivaAcquirente")
            txtPivaVenditore.Text = ds.Tables(0).Rows(intRiga)("PivaVenditore")

            txtDataNascitaAcquirente.Text = ds.Tables(0).Rows(intRiga)("DataNascitaAcquirente")
            txtDataNascitaVenditore.Text = ds.Tables(0).Rows(intRiga)("DataNascitaVenditore")

            txtLuogoDiNascitaAcquirente.Text = ds.Tables(0).Rows(intRiga)("LuogoNascitaAcquirente")
            txtLuogoDiNascitaVenditore.Text = ds.Tables(0).Rows(intRiga)("LuogoNascitaVenditore")

            txtDocIdentitàNumVenditore.Text = ds.Tables(0).Rows(intRiga)("TipoENumDocIDentitàVenditore")

            txtDocIdentitàNumAcquirente.Text = ds.Tables(0).Rows(intRiga)("TipoENumDocIDentitàAcquirente")

            txtIndirizzoAcquirente.Text = ds.Tables(0).Rows(intRiga)("IndirizzoAcquirente")
            txtIndirizzoVenditore.Text = ds.Tables(0).Rows(intRiga)("IndirizzoVenditore")

            txtCittàAcquirente.Text = ds.Tables(0).Rows(intRiga)("CittàAcquirente")
            txtCittàVenditore.Text = ds.Tables(0).Rows(intRiga)("CittàVenditore")

            txtPrAcquirente.Text = ds.Tables(0).Rows(intRiga)("ProvinciaAcquirente")
            txtPrVenditore.Text = ds.Tables(0).Rows(intRiga)("ProvinciaVenditore")

            txtCapAcquirente.Text = ds.Tables(0).Rows(intRiga)("CapAcquirente")
            txtCapVenditore.Text = ds.Tables(0).Rows(intRiga)("CapVenditore")

            txtTelefonoAcquirente.Text = ds.Tables(0).Rows(intRiga)("TelefonoAcquirente")
            txtTelefonoVenditore.Text = ds.Tables(0).Rows(intRiga)("TelefonoVenditore")

            txtCellulareAcquirente.Text = ds.Tables(0).Rows(intRiga)("CellulareAcquirente")
            txtCellulareVenditore.Text = ds.Tables(0).Rows(intRiga)("CellulareVenditore")

            txtEmailVenditore.Text = ds.Tables(0).Rows(intRiga)("EmailVenditore")
            txtEmailAcquirente.Text = ds.Tables(0).Rows(intRiga)("EmailAcquirente")

            ' A vehicle ID can be null, so it is tested before being written. The columns read
            ' directly below are assigned without such a test.
            If ds.Tables(0).Rows(intRiga)("IDVeicolo") Is System.DBNull.Value = True Then
                txtIDVeicolo.Text = Nothing
            Else
                txtIDVeicolo.Text = ds.Tables(0).Rows(intRiga)("IDVeicolo")
            End If

            Dim blnImpegnato As Boolean = ds.Tables(0).Rows(intRiga)("Impegnato") 'Booleana che se attiva segnala che il veicolo in questione è impegnato (non inserito in un contratto valido o saldato)
            Dim blnVenduto As Boolean = ds.Tables(0).Rows(intRiga)("Venduto") 'Booleana che se attiva segnala che il veicolo è stato venduto


            chkImpegnato.Checked = blnImpegnato
            chkVenduto.Checked = blnVenduto

            ' A sold vehicle is flagged by turning its check box red. Black is set explicitly so a
            ' previously loaded sold contract does not leave it red.
            If chkVenduto.Checked = True Then
                chkVenduto.ForeColor = Color.Red
            Else
                chkVenduto.ForeColor = Color.Black
            End If


            cmbTipoVeicolo.Text = ds.Tables(0).Rows(intRiga)("TipoVeicolo")
            cmbMarca.Text = ds.Tables(0).Rows(intRiga)("Marca")
            txtModelloAuto.Text = ds.Tables(0).Rows(intRiga)("ModelloAutomezzo")
            txtTarga.Text = ds.Tables(0).Rows(intRiga)("NumTarga")
            txtTelaio.Text = ds.Tables(0).Rows(intRiga)("NumTelaio")
            txtNumLibrettoCircolazione.Text = ds.Tables(0).Rows(intRiga)("NumLIbrettoCircolazione")
            txtNumCertificatoDiProprietà.Text = ds.Tables(0).Rows(intRiga)("NumCertificatoProprietà")
            cmbAlimentazione.Text = ds.Tables(0).Rows(intRiga)("Alimentazione")
            txtColore.Text = ds.Tables(0).Rows(intRiga)("Colore")
            txtKMPercorsi.Text = ds.Tables(0).Rows(intRiga)("KmPercorsi")
            txtCilindrata.Text = ds.Tables(0).Rows(intRiga)("Cilindrata")
            txtDataImmatricolazione.Text = ds.Tables(0).Rows(intRiga)("DataImmatricolazione")
            txtDataUltimarevisione.Text = ds.Tables(0).Rows(intRiga)("DataUltimaRevisione")
            txtDataProssimaRevisione.Text = ds.Tables(0).Rows(intRiga)("DataProssimaRevisione")
            txtDataUltimoTagliando.Text = ds.Tables(0).Rows(intRiga)("DataUltimoTagliando")
            cmbProvenienzaEstera.Text = ds.Tables(0).Rows(intRiga)("ProvenienzaEstera")
            txtNumProprietariPrecedenti.Text = ds.Tables(0).Rows(intRiga)("NumProprietariPrecedenti")
            txtStatoAutomezzo.Text = ds.Tables(0).Rows(intRiga)("StatoConservazioneAutomezzo")

            txtModalitàPagamento.Text = ds.Tables(0).Rows(intRiga)("ModalitàPagamento")
            ' Amounts are shown with two decimals using the current culture's separators, e.g.
            ' 12500 may show as 12.500,00 or 12,500.00.
            txtImportoCauzione.Text = FormatNumber(ds.Tables(0).Rows(intRiga)("ImportoCauzione"), 2)
            txtImporto.Text = FormatNumber(ds.Tables(0).Rows(intRiga)("Prezzo"), 2)
            txtForoCompetente.Text = ds.Tables(0).Rows(intRiga)("ForoDiCompetenza")
            txtNoteGeneriche.Text = ds.Tables(0).Rows(intRiga)("Annotazioni")
            txtAccessori.Text = ds.Tables(0).Rows(intRiga)("Accessori")

            txtLuogoConsegna.Text = ds.Tables(0).Rows(intRiga)("LuogoConsegna")
            txtDataConsegna.Text = ds.Tables(0).Rows(intRiga)("DataConsegna")
            txtOraConsegna.Text = ds.Tables(0).Rows(intRiga)("OraConsegna")

            ' A null warranty expiry date clears the box. Otherwise the stored value is shown as
            ' text.
            If ds.Tables(0).Rows(intRiga)("DataScadenzaGaranzia") Is System.DBNull.Value = True Then
                txtDataScadGaranzia.Text = ""
            Else
                txtDataScadGaranzia.Text = ds.Tables(0).Rows(intRiga)("DataScadenzaGaranzia")
            End If



            Dim blnInGaranzia As Boolean = ds.Tables(0).Rows(intRiga)("InGaranzia")
            Dim blnProlungaGaranzia As Boolean = ds.Tables(0).Rows(intRiga)("ProlungaGaranzia")

            chkInGaranzia.Checked = blnInGaranzia
            chkProlungaGaranzia.Checked = blnProlungaGaranzia
        Next

        ' Marks the form as editing an existing record: Registra is cleared and the save button is
        ' relabelled Aggiorna (update).
        Registra = False
        btnRegistra.Text = "Aggiorna"
    End Sub

    ''' <summary>
    ''' Opens the print preview for the current contract as a modal window, passing it this form's
    ''' intIDContratto.
    ''' </summary>
    Private Sub btnAnteprimaStampa_Click(sender As Object, e As EventArgs) Handles btnAnteprimaStampa.Click

        ' 0 means no contract has been saved or loaded into this field, so there is nothing to
        ' print yet.
        If intIDContratto = 0 Then
            MessageBox.Show("Registrare prima il documento!", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Dim _form9 As New StampaContratto()
        _form9.Owner = Me
        ' The ID is handed over before ShowDialog, so the preview already has it when it opens.
        _form9.intIDContratto = intIDContratto
        _form9.ShowDialog()
    End Sub


End Class

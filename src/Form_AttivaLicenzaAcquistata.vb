Imports System.IO

''' <summary>
''' Attivazione della licenza acquistata: mostra il codice identificativo di questa macchina (da
''' comunicare per ricevere il codice di sblocco) e registra in RegLicenza.lic il codice di sblocco
''' inserito, solo se è uno dei codici che _GenCod calcola per questa macchina
''' (_bitSoftwareAttivato); un codice non valido lascia il file com'era. La licenza vale dal
''' riavvio successivo del programma.
''' </summary>
Public Class Form_AttivaLicenzaAcquistata

    ''' <summary>strCodAtt: testo dello stato della demo mostrato dal chiamante (vuoto se non in demo).</summary>
    Public Sub New(ByVal strCodAtt As String)
        InitializeComponent()
        lblStatoDemo.Text = strCodAtt
    End Sub

    Private Sub Form_AttivaLicenzaAcquistata_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        lblEsito.Text = ""
        Try
            txtCodMacchina.Text = CodiceIdentificativoMacchina()
        Catch ex As Exception
            LogErrore(ex)
            txtCodMacchina.Text = ""
            lblEsito.ForeColor = Color.Red
            lblEsito.Text = "Impossibile leggere il codice identificativo della macchina: " & ex.Message
            btnAttiva.Enabled = False
        End Try
    End Sub

    Private Sub btnCopia_Click(sender As Object, e As EventArgs) Handles btnCopia.Click
        If Len2(txtCodMacchina.Text) <> 0 Then Clipboard.SetText(txtCodMacchina.Text)
    End Sub

    Private Sub btnAttiva_Click(sender As Object, e As EventArgs) Handles btnAttiva.Click
        Dim codice As String = Trim(txtCodSblocco.Text).ToUpperInvariant()
        If codice.Length = 0 Then
            lblEsito.ForeColor = Color.Red
            lblEsito.Text = "Inserire il codice di sblocco."
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        Try
            If Not File.Exists(LicenzaXmlFile) Then creaFileLicenzaXML()
            Dim codicePrecedente As String = _LeggiCodAttivazLicenza()

            _AggiornaNodoCodiceSblocco(codice)
            If _bitSoftwareAttivato() Then
                _InsCodAttivDemo(txtCodMacchina.Text)
                Me.Cursor = Cursors.Default
                MessageBox.Show("Licenza attivata." & vbCrLf & "Riavviare il programma per usare la versione acquistata.",
                                My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.DialogResult = DialogResult.OK
                Me.Close()
            Else
                _AggiornaNodoCodiceSblocco(If(codicePrecedente, ""))
                Me.Cursor = Cursors.Default
                lblEsito.ForeColor = Color.Red
                lblEsito.Text = "Il codice di sblocco non è valido per questo computer."
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            LogErrore(ex)
            lblEsito.ForeColor = Color.Red
            lblEsito.Text = "Attivazione non riuscita: " & ex.Message
        End Try
    End Sub

    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

End Class

''' <summary>
''' Elenco modale ridotto degli articoli, filtrabile per codice, descrizione e categoria. Il
''' chiamante chiama DocAttivo e poi ShowDialog; alla chiusura intElementoSel contiene l'IDArticolo
''' scelto, o 0 se si è usciti senza scegliere.
''' </summary>
Public Class SelArticoliSmall

    Dim intIDTipoDocAttivo As Integer
    Dim intIDCategoriaIniziale As Integer
    Dim bitAvviaFiltro As Boolean

    ''' <summary>
    ''' Filtri di partenza: un codice passato dal chiamante (che non ha trovato il codice esatto)
    ''' elenca gli articoli il cui codice inizia così.
    ''' </summary>
    Public Sub DocAttivo(ByVal intTipoDocumento As Integer, ByVal strCodArt As String, ByVal strDescrizione As String, ByVal intIDcateg As Integer)
        intIDTipoDocAttivo = intTipoDocumento
        intIDCategoriaIniziale = intIDcateg
        txtCodArticolo.Text = Trim(strCodArt)
        txtDescrizione.Text = Trim(strDescrizione)
        If Len2(strCodArt) <> 0 Then opzCheInizianoPer.Checked = True
    End Sub

    Private Sub SelArticoliSmall_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CollegaTastiElenco(dgArticoli, AddressOf SelezionaVoce, txtCodArticolo, txtDescrizione)
        Icon = IconaProgramma()
        intElementoSel = 0
        PopolaCmbCategoria()
        FiltraRecord()
        bitAvviaFiltro = True
    End Sub

    Private Sub SelArticoliSmall_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If Len2(txtCodArticolo.Text) <> 0 Then
            txtCodArticolo.Focus()
            txtCodArticolo.SelectionStart = txtCodArticolo.Text.Length
        Else
            txtDescrizione.Focus()
        End If
    End Sub

    Private Sub SelArticoliSmall_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        AzzeraSeNonScelto(Me)
    End Sub

    ''' <summary>Categorie dell'archivio, precedute da una voce vuota (tutte le categorie).</summary>
    Sub PopolaCmbCategoria()
        LegaComboConVoceVuota(cmbCategoria, cl._DataSet("SELECT IDcategorie, categoria FROM CATEGORIE ORDER BY categoria", "CATEGORIE").Tables(0),
                              "categoria", "IDcategorie", intIDCategoriaIniziale)
    End Sub

    Public Sub FiltraRecord()
        Dim intIDCateg As Integer = DbInteger(cmbCategoria.SelectedValue)
        Dim ds As DataSet = SQL_DSRicercaArticoli(txtCodArticolo.Text, txtDescrizione.Text, Nothing, opzCheInizianoPer.Checked, intIDCateg, 1)
        dgArticoli.DataSource = ds.Tables(0)
        lblNumRec.Text = "Articoli: " & ds.Tables(0).Rows.Count
    End Sub

    Private Sub Filtri_Changed(sender As Object, e As EventArgs) Handles txtCodArticolo.TextChanged, txtDescrizione.TextChanged, cmbCategoria.SelectedIndexChanged, opzCheInizianoPer.CheckedChanged
        If bitAvviaFiltro Then FiltraRecord()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        SelezionaVoce()
    End Sub

    Public Sub SelezionaVoce()
        ScegliRigaEChiudi(Me, dgArticoli, "colIDArticolo")
    End Sub

End Class

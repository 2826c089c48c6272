''' <summary>
''' Ubicazioni di un magazzino (TabUbicazioneVoci) e posizioni (TabPosizioneArticolo). Assegna
''' registra l'ubicazione corrente, con la posizione scelta, per l'articolo intIDart nel
''' magazzino (TabUbicazioneArticolo), fa rileggere l'ubicazione al form Articoli che l'ha aperta
''' e restituisce IDUbicazione in intElementoSel.
''' </summary>
Public Class DlgUbicazione

    ''' <summary>Articolo a cui si assegna l'ubicazione.</summary>
    Public intIDart As Integer
    Private intIDMagazzino As Integer
    ''' <summary>False mentre PopolaCmbMagazzino riempie la combo, così il cambio non rifiltra.</summary>
    Private bitAvviaFiltro As Boolean

    Public Sub New()
        InitializeComponent()
        ImpostaTabella("TabUbicazioneVoci", "IDUbicazione", "Descrizione", "IDMagazzino = '0'")
        AggiungiControllo("Posizione", cmbPosizione)
    End Sub

    Public Sub PopolaCmbMagazzino()
        bitAvviaFiltro = False
        cmbMagazzino.DataSource = PrimaTabella(SQL_DSTabMagazzini(Nothing))
        cmbMagazzino.DisplayMember = "Magazzino"
        cmbMagazzino.ValueMember = "IDMagazzino"
        bitAvviaFiltro = True
    End Sub

    ''' <summary>Elenca ubicazioni e posizioni del magazzino intIDMag per l'articolo intIDArt.</summary>
    Public Sub FiltraUbicazione(ByVal intIDArt As Integer, ByVal intIDMag As Integer)
        intIDart = intIDArt
        intIDMagazzino = intIDMag
        Filtro = "IDMagazzino = '" & intIDMag & "'"
        ValoriFissi("IDMagazzino") = intIDMag
        cmbPosizione.DataSource = PrimaTabella(SQL_DSTabPosizioneArticolo(CStr(intIDMag)))
        cmbPosizione.DisplayMember = "DescrizionePosizione"
        cmbPosizione.ValueMember = "IDPosizione"
        cmbPosizione.SelectedIndex = -1
        If Me.Visible Then VisTutto()
    End Sub

    Private Sub cmbMagazzino_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbMagazzino.SelectedIndexChanged
        If bitAvviaFiltro AndAlso cmbMagazzino.SelectedIndex >= 0 Then FiltraUbicazione(intIDart, DbInteger(cmbMagazzino.SelectedValue))
    End Sub

    Protected Overrides Function CaricaDati() As DataTable
        Return PrimaTabella(SQL_DSTabUbicazioneVoci(CStr(intIDMagazzino)))
    End Function

    Protected Overrides Function Inserisci() As Integer
        SQL_InsertInTabUbicazioneVoci(Trim(txtDescrizione.Text), intIDMagazzino)
        Return UltimoID()
    End Function

    ''' <summary>Con l'ubicazione si tolgono le sue assegnazioni agli articoli.</summary>
    Protected Overrides Sub Elimina(ByVal intID As Integer)
        MyBase.Elimina(intID)
        SQL_Elimina_InTabUbicazioneArticolo("WHERE IDUbicazione = '" & intID & "'")
    End Sub

    Public Overrides Sub SelezionaVoce()
        Dim riga As DataRow = RigaCorrente()
        If riga IsNot Nothing AndAlso intIDart <> 0 Then
            Dim intIDUbicazione As Integer = DbInteger(riga("IDUbicazione"))
            Dim intIDPosizione As Integer = 0
            If cmbPosizione.SelectedIndex >= 0 Then intIDPosizione = DbInteger(cmbPosizione.SelectedValue)
            If SQL_ContaRecIn_TabUbicazioneArticolo("WHERE IDArticolo = '" & intIDart & "' AND IDMagazzino = '" & intIDMagazzino & "'") = 0 Then
                SQL_InsertInTabUbicazioneArticolo(intIDMagazzino, intIDart, intIDUbicazione, intIDPosizione)
            Else
                SQL_UpdateInTabUbicazioneArticolo(intIDMagazzino, intIDart, intIDUbicazione, intIDPosizione)
            End If
            If TypeOf Me.Owner Is Form_Articoli Then CType(Me.Owner, Form_Articoli).FiltraUbicazione(intIDart)
        End If
        MyBase.SelezionaVoce()
    End Sub

End Class

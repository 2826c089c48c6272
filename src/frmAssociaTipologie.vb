''' <summary>
''' Testi della colonna "Tipologia" del file Excel che l'importazione articoli (ImportaArticoli)
''' riconosce come i cinque tipi di articolo. Sono salvati in ConfigGenerale.xml
''' (Associa_ArtConMagazzino, Associa_ArtAssemblato, Associa_ArtLottiEScadenza,
''' Associa_ArtConSeriale, Associa_ArtTaglieEColori).
''' </summary>
Public Class frmAssociaTipologie

    Private Sub frmAssociaTipologie_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Icon = IconaProgramma()
        txtArtMagazzino.Text = _Associazione_Artmagazzino()
        txtArtAssemblato.Text = _Associazione_ArtAssemblato()
        txtLottiScadenza.Text = _Associazione_LottiEScadenza()
        txtArtSeriale.Text = _Associazione_ArtConSeriale()
        txtTaglieColori.Text = _Associazione_ArtTaglieEColori()
    End Sub

    Private Sub btnSalva_Click(sender As Object, e As EventArgs) Handles btnSalva.Click
        _Aggiorna_Associazione_Artmagazzino(txtArtMagazzino.Text)
        _Aggiorna_Associazione_ArtAssemblato(txtArtAssemblato.Text)
        _Aggiorna_Associazione_LottiEScadenza(txtLottiScadenza.Text)
        _Aggiorna_Associazione_ArtConSeriale(txtArtSeriale.Text)
        _Aggiorna_Associazione_ArtTaglieEColori(txtTaglieColori.Text)
        Close()
    End Sub

    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click
        Close()
    End Sub

End Class

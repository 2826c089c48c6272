''' <summary>
''' Spiega come compilare anagrafica e documento quando il cliente è un soggetto estero, così che
''' la fattura elettronica generata (GenFattSelezionate) sia accettata dal Sistema di Interscambio.
''' Aperta dal pulsante informativo dell'anagrafica e della scheda Fattura Elettronica.
''' </summary>
Public Class InfoFattPAEstero

    Private Sub InfoFattPAEstero_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        txtInfo.Text = String.Join(vbCrLf, {
            "FATTURA ELETTRONICA A UN SOGGETTO ESTERO",
            "",
            "Nell'anagrafica del cliente:",
            " - Nazione: lo stato del cliente (il codice ISO dello stato, es. FR, DE, US, va nel file come IdPaese).",
            " - Partita IVA: l'identificativo fiscale del cliente nel suo stato, senza il prefisso del paese.",
            "   Se il cliente non ne ha uno, lasciare vuoto: nel file si scrive 99999999999.",
            " - Codice destinatario (Cod. Ufficio PA): XXXXXXX (sette X).",
            " - Indirizzo, città e CAP del cliente: nel file il CAP diventa 00000 e la provincia non si scrive.",
            "",
            "Nel documento:",
            " - aliquote IVA con la natura corretta (ad esempio N3.2 cessioni intracomunitarie, N3.1 esportazioni);",
            " - tipo documento TD01 per la fattura, TD04 per la nota di credito.",
            "",
            "Il file generato va trasmesso al Sistema di Interscambio come le altre fatture: al cliente estero si",
            "consegna una copia di cortesia (PDF) del documento."})
        txtInfo.SelectionLength = 0
    End Sub

End Class

''' <summary>
''' Reparti del registratore di cassa (ARTICOLI_REPARTI): numero di reparto, descrizione e codice
''' IVA; l'aliquota del codice è scritta in Aliquota, che la cassa touch legge per i tasti dei
''' reparti e per le righe vendute a reparto.
''' </summary>
Public Class GestIvaRepartiCassa

    Public Sub New()
        InitializeComponent()
        ImpostaTabella("ARTICOLI_REPARTI", "ID", "Descrizione", Nothing, "NumReparto")
        cmbCodiceIva.DataSource = PrimaTabella(SQL_DSTabellaCodiciIva(Nothing))
        cmbCodiceIva.DisplayMember = "Descrizione"
        cmbCodiceIva.ValueMember = "IDCodiceIva"
        AggiungiCampo("NumReparto", "N° reparto", txtNumReparto)
        AggiungiCampo("IDCodiceIva", "Codice IVA", cmbCodiceIva, False)
        MostraColonna("Aliquota", "Aliquota %")
    End Sub

    ''' <summary>L'aliquota segue il codice IVA scelto.</summary>
    Protected Overrides Sub CompletaValori(ByVal valori As Dictionary(Of String, Object))
        valori("Aliquota") = SQL_RicavaAliqIva(DbInteger(valori("IDCodiceIva")))
    End Sub

End Class

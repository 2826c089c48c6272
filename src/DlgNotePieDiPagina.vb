''' <summary>
''' Testi delle note a piè di pagina dei documenti (TabNotePieDiPagina). Inserisci restituisce
''' IDNotePieDiagina in intElementoSel; il chiamante ne legge il testo con
''' SQL_FiltraInTabNotePieDiPagina. Aperta dal menu, btnInserisci è nascosto.
''' </summary>
Public Class DlgNotePieDiPagina

    Public Sub New()
        InitializeComponent()
        ImpostaTabella("TabNotePieDiPagina", "IDNotePieDiagina", "VociNotePieDiPagina", Nothing, "IDNotePieDiagina")
    End Sub

    ''' <summary>Il pulsante che porta la nota scelta nel documento.</summary>
    Public ReadOnly Property btnInserisci As Button
        Get
            Return btnOK
        End Get
    End Property

    Protected Overrides Function CaricaDati() As DataTable
        Return PrimaTabella(DS_TabNotePieDiPagina(Nothing))
    End Function

End Class

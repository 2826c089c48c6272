''' <summary>
''' Testi delle note aggiuntive dei documenti (TabNoteDocumento). Inserisci restituisce IDNoteDoc
''' in intElementoSel; il chiamante ne legge il testo con SQL_FiltraInTabNoteDocumento. Aperta dal
''' menu, btnInserisci è nascosto.
''' </summary>
Public Class DlgNoteDocumenti

    Public Sub New()
        InitializeComponent()
        ImpostaTabella("TabNoteDocumento", "IDNoteDoc", "NoteDoc", Nothing, "IDNoteDoc")
    End Sub

    ''' <summary>Il pulsante che porta la nota scelta nel documento.</summary>
    Public ReadOnly Property btnInserisci As Button
        Get
            Return btnOK
        End Get
    End Property

    Protected Overrides Function CaricaDati() As DataTable
        Return PrimaTabella(DS_TabNoteDocumento(Nothing))
    End Function

End Class

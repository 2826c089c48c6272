''' <summary>
''' Valori fissi dei parametri di visualizzazione salvati nei file di configurazione.
''' </summary>
Module Mod_Parametri

    ''' <summary>
    ''' Tipi di documento (TabDocumenti.TipoDocumento) per cui conta l'IVA sospesa dell'anagrafica:
    ''' la fattura (2) e la nota di credito (12), come in Form_Documenti e VBTouch_Screen.
    ''' </summary>
    Public Const TD_ParFatture2 As Integer = 2
    Public Const TD_FattureDiCortesia As Integer = 12

    ''' <summary>
    ''' Identificativo (attributo IDTipoDoc di Colonne.xml) delle griglie che non sono di un
    ''' documento: 106 per l'elenco articoli.
    ''' </summary>
    Public Enum enum_TipoDocumento
        Articoli = 106
    End Enum

End Module

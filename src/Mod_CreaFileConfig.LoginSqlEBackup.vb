Partial Module Mod_CreaFileConfig

    ''' <summary>
    ''' Credenziali del database remoto della sincronizzazione tra sedi, salvate in
    ''' ConfigGenerale.xml come campi di testo della finestra frmCredSQL. strParametro è "dbname",
    ''' "dbhost", "user", "pass" o "URLServiceWeb"; un valore mai salvato è una stringa vuota.
    ''' </summary>
    Public Function _LoginSQL(ByVal strParametro As String) As String
        Return Trim(_VisStatoCampoTesto(strParametro, "frmCredSQL"))
    End Function

    ''' <summary>
    ''' Salva una delle credenziali lette da _LoginSQL (la lettura crea prima la chiave).
    ''' </summary>
    Public Sub _Agg_LoginSQL(ByVal strParametro As String, ByVal strValore As String)
        _VisStatoCampoTesto(strParametro, "frmCredSQL")
        _Agg_StatoCampoTesto(strParametro, "frmCredSQL", strValore)
    End Sub

    ''' <summary>
    ''' Opzioni del backup automatico (es. "EseguiBackupAvvio"), salvate come campi di testo di
    ''' ConfigGenerale.xml; il backup all'avvio è attivo solo quando il valore è "True".
    ''' </summary>
    Public Function _BackupAutomatico(ByVal strTipo As String, ByVal strNomeForm As String) As String
        Return Trim(_VisStatoCampoTesto(strTipo, strNomeForm))
    End Function

    ''' <summary>
    ''' Registra se la licenza abilita il servizio di sincronizzazione tra sedi (letto dal server
    ''' delle licenze all'avvio).
    ''' </summary>
    Public Sub _AggAbilitaDbSuServizioWeb_(ByVal bitAbilita As Boolean)
        _VisStatoCheckBox("DbSuServizioWeb", "PannelloPrincipale")
        _Agg_StatoCheckBox("DbSuServizioWeb", "PannelloPrincipale", bitAbilita)
    End Sub

End Module

''' <summary>
''' Controlli comuni sulle finestre aperte del programma.
''' </summary>
Module Mod_FinestreAperte

    ''' <summary>
    ''' True quando tra le finestre aperte dell'applicazione ce n'è una con Name uguale a
    ''' strNomeForm (es. "dlgAnagrafica" o Form_DDTFornitori.Name); il confronto è quello
    ''' binario di ChiusuraForm_PerNome.
    ''' </summary>
    Public Function VerificaFormAperto(ByVal strNomeForm As String) As Boolean
        For Each frm As Form In Application.OpenForms
            If frm.Name = strNomeForm Then Return True
        Next
        Return False
    End Function

End Module

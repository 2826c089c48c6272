''' <summary>
''' Vettori (trasportatori): i nominativi di ANAGRAFICA con TipoContatto 4
''' (enumTipologiaAnagrafica.vettore), con indirizzo, telefono e partita IVA che i documenti
''' copiano nei dati del trasporto. Restituisce IDAnagrafica in intElementoSel. I nuovi
''' nominativi rispettano il limite della versione demo; un vettore con documenti o pagamenti non
''' si elimina.
''' </summary>
Public Class frmVettore

    ''' <summary>Vettore a cui FiltraNominativo limita l'elenco; 0 = tutti.</summary>
    Private intIDVettoreFiltro As Integer

    Public Sub New()
        InitializeComponent()
        ImpostaTabella("ANAGRAFICA", "IDAnagrafica", "DescrizioneNominativo", "TipoContatto = '" & CInt(enumTipologiaAnagrafica.vettore) & "'")
        ValoriFissi("TipoContatto") = CInt(enumTipologiaAnagrafica.vettore)
        ValoriFissi("IDAzienda") = intIDAziendaCorrente
        ValoriFissi("bitDisabilita") = False
        AggiungiCampo("Indirizzo", "Indirizzo", txtIndirizzo)
        AggiungiCampo("Cap", "CAP", txtCap, False)
        AggiungiCampo("Città", "Città", txtCitta)
        AggiungiCampo("Provincia", "Provincia", txtProvincia, False)
        AggiungiCampo("Telefono", "Telefono", txtTelefono, False)
        AggiungiCampo("Piva", "Partita IVA", txtPiva, False)
    End Sub

    ''' <summary>Mostra solo il vettore intIDAnagrafica.</summary>
    Public Sub FiltraNominativo(ByVal intIDAnagrafica As Integer)
        intIDVettoreFiltro = intIDAnagrafica
    End Sub

    Protected Overrides Function CaricaDati() As DataTable
        Dim strID As String = Nothing
        If intIDVettoreFiltro <> 0 Then strID = CStr(intIDVettoreFiltro)
        Return PrimaTabella(SQL_DSAnagraficaVettore(strID, enumTipologiaAnagrafica.vettore))
    End Function

    ''' <summary>La ragione sociale è il nome del vettore.</summary>
    Protected Overrides Sub CompletaValori(ByVal valori As Dictionary(Of String, Object))
        valori("RagSociale") = valori("DescrizioneNominativo")
    End Sub

    Protected Overrides Function InserimentoConsentito() As Boolean
        If Not LimiteMaxInserimentoSuperatoAnagrafica() Then Return True
        MessageBox.Show("Hai superato il limite massimo di inserimento per la versione DEMO", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Return False
    End Function

    Protected Overrides Function ConsentiEliminazione(ByVal intID As Integer) As Boolean
        Return SQL_ConsentiEliminAnagrafica(intID)
    End Function

    ''' <summary>Cancella il nominativo con le sue destinazioni, note, banche e pagamenti.</summary>
    Protected Overrides Sub Elimina(ByVal intID As Integer)
        SQL_ProcEliminazioneNominativo(intID)
    End Sub

End Class

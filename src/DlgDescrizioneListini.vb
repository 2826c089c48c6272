''' <summary>
''' Listini di vendita dell'azienda corrente (TabListiniDescrizione): nome, abilitazione,
''' aggiornamento automatico dal prezzo base, ricarico, sconto e aliquota IVA associata. Scrive
''' con SQL_INSERTInTabListiniDescrizione e SQL_UPDATEInTabListiniDescrizione; un listino nuovo
''' prende il numero (IDListino) successivo all'ultimo dell'azienda. Restituisce IDListino in
''' intElementoSel.
''' </summary>
Public Class DlgDescrizioneListini

    Public Sub New()
        InitializeComponent()
        ' The filter keeps the list to the current company's listini, and Inserisci reuses it to
        ' number new ones.
        ImpostaTabella("TabListiniDescrizione", "ID", "Descrizione", "IDAzienda = '" & intIDAziendaCorrente & "'", "IDListino")
        Dim dsIva As DataSet = SQL_DSTabellaCodiciIva(Nothing)
        cmbCodIvaAssociata.DataSource = PrimaTabella(dsIva)
        cmbCodIvaAssociata.DisplayMember = "Descrizione"
        cmbCodIvaAssociata.ValueMember = "IDCodiceIva"
        AggiungiCampo("abilitato", "Abilitato", chkAbilitato)
        AggiungiCampo("AggAutomDaPrzBase", "Agg. automatico da prezzo base", chkAggAutomDaPrzBase)
        AggiungiCampo("Ricarico", "Ricarico %", txtRicarico)
        AggiungiCampo("Sconto", "Sconto %", txtSconto)
        AggiungiCampo("AssociaAliquota", "Associa aliquota IVA", chkAssociaAliquota, False)
        AggiungiCampo("IDCodIvaAssociata", "Aliquota IVA", cmbCodIvaAssociata, False)
    End Sub

    Protected Overrides Function CaricaDati() As DataTable
        ' The company filter is passed with a leading " AND ".
        Return PrimaTabella(SQL_DSTabListiniDescrizione(" AND " & Filtro))
    End Function

    Protected Overrides Function IDScelto(ByVal riga As DataRow) As Integer
        ' The caller gets the listino number (IDListino) in intElementoSel, not the row key ID.
        Return DbInteger(riga("IDListino"))
    End Function

    Protected Overrides Function Inserisci() As Integer
        ' Listini are numbered per company: if this company's highest IDListino is 3, the new one
        ' gets 4.
        Dim intIDListino As Integer = cl._sqlScalar_int("SELECT MAX(IDListino) FROM TabListiniDescrizione WHERE " & Filtro, Nothing) + 1
        ' The fourth and fifth arguments sit where Modifica passes PrzBaseSelezionato and
        ' IDPrzBaseSelezioto, so a new listino starts with False and 0.
        SQL_INSERTInTabListiniDescrizione(Trim(txtDescrizione.Text), chkAbilitato.Checked, chkAggAutomDaPrzBase.Checked, False, 0,
                                          intIDAziendaCorrente, intIDListino, chkAssociaAliquota.Checked,
                                          DbInteger(ValoreCampo("IDCodIvaAssociata")), DbDecimal(ValoreCampo("Ricarico")), CSng(DbDecimal(ValoreCampo("Sconto"))))
        Return UltimoID()
    End Function

    ''' <summary>Il prezzo base scelto per il listino (PrzBaseSelezionato, IDPrzBaseSelezioto) resta com'è.</summary>
    Protected Overrides Sub Modifica(ByVal intID As Integer)
        ' The stored base-price values are read from the current row; without a row nothing is
        ' saved.
        Dim riga As DataRow = RigaCorrente()
        If riga Is Nothing Then Exit Sub
        ' The trailing " AND ID = ..." limits the update to the edited row.
        SQL_UPDATEInTabListiniDescrizione(Trim(txtDescrizione.Text), chkAbilitato.Checked, chkAggAutomDaPrzBase.Checked,
                                          DbBoolean(riga("PrzBaseSelezionato")), DbInteger(riga("IDPrzBaseSelezioto")),
                                          chkAssociaAliquota.Checked, DbInteger(ValoreCampo("IDCodIvaAssociata")),
                                          DbDecimal(ValoreCampo("Ricarico")), CSng(DbDecimal(ValoreCampo("Sconto"))), " AND ID = '" & intID & "'")
    End Sub

End Class

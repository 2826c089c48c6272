' Copies one vehicle record, looked up by its ID, into the contract's vehicle boxes and its
' Impegnato and Venduto checkboxes. The save handler later reads these boxes back, and uses the ID
' to write the two flags onto the same record.
Partial Public Class ContrattiCompravendita
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Riporta nel contratto i dati del veicolo scelto dall'elenco dei veicoli in vendita, letti
    ''' dalla sua scheda (TabVeicoli_SchedaCliente); il prezzo proposto è il prezzo di vendita.
    ''' </summary>
    Public Sub _PopolaSchedaVeicolo(ByVal intIDVeicoloCliente As Integer)
        ' IDs of zero or below run no query and leave the form unchanged.
        If intIDVeicoloCliente <= 0 Then Exit Sub

        Dim ds As DataSet = cl._DataSet("SELECT * FROM TabVeicoli_SchedaCliente WHERE IDVeicoloCliente = " & intIDVeicoloCliente, "TabVeicoli_SchedaCliente")
        ' When no record matches, every box keeps its previous value; only the first row returned
        ' is used.
        If ds Is Nothing OrElse ds.Tables.Count = 0 OrElse ds.Tables(0).Rows.Count = 0 Then Exit Sub
        Dim dr As DataRow = ds.Tables(0).Rows(0)

        ' This ID is the one the save links to the contract.
        txtIDVeicolo.Text = DbInteger(dr("IDVeicoloCliente")).ToString()
        cmbTipoVeicolo.Text = SafeText(dr("TipoVeicolo")).Trim()
        cmbMarca.Text = SafeText(dr("Marca")).Trim()
        txtModelloAuto.Text = SafeText(dr("ModelloAutomezzo")).Trim()
        txtTarga.Text = SafeText(dr("Targa")).Trim()
        txtTelaio.Text = SafeText(dr("Telaio")).Trim()
        txtNumLibrettoCircolazione.Text = SafeText(dr("NumLIbrettoCircolazione")).Trim()
        txtNumCertificatoDiProprietà.Text = SafeText(dr("NumCertificatoProprietà")).Trim()
        cmbAlimentazione.Text = SafeText(dr("Alimentazione")).Trim()
        txtColore.Text = SafeText(dr("Colore")).Trim()
        txtKMPercorsi.Text = SafeText(dr("KmPercorsi")).Trim()
        txtCilindrata.Text = SafeText(dr("Cilindrata")).Trim()
        txtDataImmatricolazione.Text = DataPerDescrizione(dr("Immatricolazione"))
        ' Two decimals in the current culture, e.g. 1500.5 shows as "1.500,50" in an Italian
        ' culture, which the save's CDec parses back.
        txtImporto.Text = FormatNumber(DbDecimal(dr("PrezzoVendita")), 2)

        chkImpegnato.Checked = DbBoolean(dr("Impegnato"))
        chkVenduto.Checked = DbBoolean(dr("Venduto"))
        ' Both branches set the colour, so a red label left from a sold vehicle turns black when
        ' an unsold one is loaded.
        If chkVenduto.Checked = True Then
            chkVenduto.ForeColor = Color.Red
        Else
            chkVenduto.ForeColor = Color.Black
        End If
    End Sub

End Class

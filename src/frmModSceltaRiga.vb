''' <summary>
''' Base comune delle finestre che cambiano un valore di una riga della griglia dettagli del
''' documento chiamante (aliquota IVA, centro di costo, magazzino, listino, fornitore di
''' riferimento). Ogni finestra derivata dice quale elenco mostrare e quale metodo del form
''' chiamante riceve la scelta (MOdificaAliquotaInDg, ModificaMagazzinoInDg, ...), chiamato in late
''' binding perché i form chiamanti sono di tipi diversi.
''' </summary>
Public Class frmModSceltaRiga

    ''' <summary>Form che ha aperto la finestra; riceve la scelta.</summary>
    Protected FormChiamante As Object
    ''' <summary>Indice della riga della griglia del form chiamante.</summary>
    Protected numRigaChiamante As Integer
    ''' <summary>Valore attuale della riga, selezionato all'apertura.</summary>
    Protected IDCorrente As Integer

    ''' <summary>Colonna dell'elenco che contiene l'ID e colonna con la descrizione da restituire.</summary>
    Protected Overridable ReadOnly Property ColonnaID As String
        Get
            Return "ID"
        End Get
    End Property

    Protected Overridable ReadOnly Property ColonnaDescrizione As String
        Get
            Return "Descrizione"
        End Get
    End Property

    ''' <summary>Elenco delle scelte; ogni finestra derivata legge la propria tabella.</summary>
    Protected Overridable Function CaricaElenco() As DataTable
        Return New DataTable
    End Function

    ''' <summary>Passa la scelta al form chiamante.</summary>
    Protected Overridable Sub Conferma(ByVal intID As Integer, ByVal strDescrizione As String, ByVal riga As DataRowView)
    End Sub

    ''' <summary>Memorizza chiamante, valore attuale e riga, carica l'elenco e seleziona il valore attuale.</summary>
    Protected Sub InizializzaScelta(ByVal frm As Object, ByVal intIDCorrente As Integer, ByVal numRiga As Integer)
        FormChiamante = frm
        IDCorrente = intIDCorrente
        numRigaChiamante = numRiga
        dgElenco.DataSource = CaricaElenco()
        If dgElenco.Columns.Contains(ColonnaID) Then dgElenco.Columns(ColonnaID).Visible = False
        For Each r As DataGridViewRow In dgElenco.Rows
            If Mod_SqlDataHelper.DbDecimal(r.Cells(ColonnaID).Value) = intIDCorrente Then
                r.Selected = True
                dgElenco.CurrentCell = r.Cells(ColonnaDescrizione)
                Exit For
            End If
        Next
    End Sub

    Private Sub frmModSceltaRiga_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
    End Sub

    Private Sub btnScegli_Click(sender As Object, e As EventArgs) Handles btnScegli.Click
        ScegliRigaCorrente()
    End Sub

    Private Sub dgElenco_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgElenco.CellDoubleClick
        If e.RowIndex >= 0 Then ScegliRigaCorrente()
    End Sub

    Private Sub ScegliRigaCorrente()
        If dgElenco.CurrentRow Is Nothing Then
            MessageBoxAutoClose.Show("Selezionare una riga dall'elenco.", "Attenzione")
            Exit Sub
        End If
        Dim riga As DataRowView = TryCast(dgElenco.CurrentRow.DataBoundItem, DataRowView)
        If riga Is Nothing Then Exit Sub
        Dim intID As Integer = CInt(Mod_SqlDataHelper.DbDecimal(riga(ColonnaID)))
        Dim strDescr As String = Mod_SqlDataHelper.SafeText(riga(ColonnaDescrizione)).Trim
        Conferma(intID, strDescr, riga)
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

End Class

''' <summary>
''' Sceglie la dichiarazione di intento (TabDichiarazioneIntento) del cliente da applicare a una
''' riga del documento con IVA di natura N3.5. Mostra le dichiarazioni valide alla data del
''' documento con il plafond ancora disponibile: plafond meno l'imponibile delle righe già salvate
''' con quella dichiarazione, meno le righe non ancora salvate del documento (dtUsate). La scelta
''' va a ModificaDichiarazioneInDg del form chiamante; "Nessuna" toglie la dichiarazione dalla riga.
''' </summary>
Public Class SelezionaDichiarazione

    ''' <summary>
    ''' The caller is held as Object, so ModificaDichiarazioneInDg is bound at run time: any form
    ''' passed to Inizializza must expose that method, taking the declaration ID, protocol number,
    ''' receipt date text and row number.
    ''' </summary>
    Dim FormChiamante As Object
    Dim numRigaChiamante As Integer
    Dim valImponibileRiga As Decimal

    Public Sub Inizializza(ByVal frm As Form, ByVal intIDCliente As Integer, ByVal numRiga As Integer, ByVal dtUsate As DataTable,
                           ByVal importoImponibileRiga As Decimal, ByVal idDicIntentoRiga As Integer, ByVal dataInUso As String)
        FormChiamante = frm
        numRigaChiamante = numRiga
        valImponibileRiga = importoImponibileRiga

        Dim dataDoc As Date
        ' An unreadable document date falls back to today, which then drives both the validity
        ' dates and the year check.
        If Not Date.TryParse(dataInUso, dataDoc) Then dataDoc = DataNow.Date
        lblInfo.Text = "Imponibile della riga: " & FormatNumber(importoImponibileRiga, 2) & "  -  Data documento: " & dataDoc.ToShortDateString

        ' Utilizzato sums TotaleImponibile of every saved detail row linked to the declaration, in
        ' any document, and is 0 when there are none.
        Dim strSQL As String = "SELECT IDDicIntento, NumProtocollo, DataRicevuta, AnnoCompetenza, Tipo, Plafond, DataRevoca, " &
            "(SELECT ISNULL(SUM(TotaleImponibile), 0) FROM TabDocumenti_Dettaglio WHERE TabDocumenti_Dettaglio.IDDicIntento = TabDichiarazioneIntento.IDDicIntento) AS Utilizzato " &
            "FROM TabDichiarazioneIntento WHERE IDAnagrafica = '" & intIDCliente & "' ORDER BY DataRicevuta DESC"
        Dim dt As DataTable = cl._DataSet(strSQL, "TabDichiarazioneIntento").Tables(0)
        dt.Columns.Add("Disponibile", GetType(Decimal))
        ' The rows are walked backwards so that RemoveAt(i) never shifts a row that has not been
        ' checked yet.
        For i As Integer = dt.Rows.Count - 1 To 0 Step -1
            Dim r As DataRow = dt.Rows(i)
            Dim ricevuta As Date? = Mod_SqlDataHelper.ToNullableDate(r("DataRicevuta"))
            Dim revoca As Date? = Mod_SqlDataHelper.ToNullableDate(r("DataRevoca"))
            ' A declaration counts from its receipt date until its revocation, and for its year.
            Dim valida As Boolean = (Not ricevuta.HasValue OrElse ricevuta.Value.Date <= dataDoc) AndAlso
                                    (Not revoca.HasValue OrElse revoca.Value.Date > dataDoc) AndAlso
                                    (Len2(r("AnnoCompetenza").ToString) = 0 OrElse r("AnnoCompetenza").ToString.Trim = dataDoc.Year.ToString)
            ' The declaration already on the row stays listed even when it is no longer valid, so
            ' the current choice is still shown and can be kept. For example, a declaration
            ' revoked on 10/03 with a document dated 15/03 is kept only if it is the row's own
            ' declaration.
            If Not valida AndAlso CInt(r("IDDicIntento")) <> idDicIntentoRiga Then
                dt.Rows.RemoveAt(i)
                Continue For
            End If
            ' For example, with Plafond 10,000, Utilizzato 6,000 and 1,500 of unsaved rows in
            ' dtUsate for this ID, Disponibile is 10,000 - 6,000 - 1,500 = 2,500.
            Dim decInUso As Decimal = 0
            If dtUsate IsNot Nothing Then
                For Each u As DataRow In dtUsate.Rows
                    If CInt(u("IDDicIntento")) = CInt(r("IDDicIntento")) Then decInUso += Mod_SqlDataHelper.DbDecimal(u("TotImponibile"))
                Next
            End If
            r("Disponibile") = Mod_SqlDataHelper.DbDecimal(r("Plafond")) - Mod_SqlDataHelper.DbDecimal(r("Utilizzato")) - decInUso
        Next
        ' The "Nessuna" row is added after the loop, so the filter never removes it. Its ID is 0,
        ' which btnScegli reads as removing the declaration, and its amounts stay empty.
        Dim nessuna As DataRow = dt.NewRow
        nessuna("IDDicIntento") = 0
        nessuna("NumProtocollo") = "Nessuna dichiarazione"
        dt.Rows.InsertAt(nessuna, 0)

        dgElenco.DataSource = dt
        dgElenco.Columns("IDDicIntento").Visible = False
        For Each c As String In {"Plafond", "Utilizzato", "Disponibile"}
            dgElenco.Columns(c).DefaultCellStyle.Format = "N2"
            dgElenco.Columns(c).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Next
        ' The current cell moves to the row whose ID matches the row's current declaration; with
        ' idDicIntentoRiga = 0 this is the "Nessuna" row.
        For Each r As DataGridViewRow In dgElenco.Rows
            If CInt(r.Cells("IDDicIntento").Value) = idDicIntentoRiga Then dgElenco.CurrentCell = r.Cells("NumProtocollo")
        Next
    End Sub

    Private Sub SelezionaDichiarazione_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
    End Sub

    Private Sub btnScegli_Click(sender As Object, e As EventArgs) Handles btnScegli.Click
        If dgElenco.CurrentRow Is Nothing Then Exit Sub
        Dim r As DataRowView = CType(dgElenco.CurrentRow.DataBoundItem, DataRowView)
        Dim intID As Integer = CInt(r("IDDicIntento"))
        If intID = 0 Then
            FormChiamante.ModificaDichiarazioneInDg(0, "", "", numRigaChiamante)
        Else
            Dim decDisponibile As Decimal = Mod_SqlDataHelper.DbDecimal(r("Disponibile"))
            ' An amount over the available plafond only asks for confirmation. Answering No leaves
            ' the dialog open and the row unchanged. Example: an imponibile of 3,000 against 2,500
            ' available gives the prompt.
            If valImponibileRiga > decDisponibile AndAlso MessageBox.Show("L'imponibile della riga supera il plafond disponibile (" & FormatNumber(decDisponibile, 2) & ")." & vbCrLf & "Applicare comunque la dichiarazione?",
                                                                          My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub
            Dim ricevuta As Date? = Mod_SqlDataHelper.ToNullableDate(r("DataRicevuta"))
            ' The receipt date goes to the caller as dd/MM/yyyy text, or as an empty string when
            ' it is null.
            FormChiamante.ModificaDichiarazioneInDg(intID, r("NumProtocollo").ToString, If(ricevuta.HasValue, ricevuta.Value.ToString("dd/MM/yyyy"), ""), numRigaChiamante)
        End If
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub dgElenco_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgElenco.CellDoubleClick
        ' Double-clicks on the header row (RowIndex -1) are ignored.
        If e.RowIndex >= 0 Then btnScegli.PerformClick()
    End Sub

End Class

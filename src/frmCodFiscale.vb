Imports System.Globalization
Imports System.Text

''' <summary>
''' Calcolo e verifica del codice fiscale delle persone fisiche. Il calcolo prende tre lettere dal
''' cognome e tre dal nome, anno, mese (lettera) e giorno di nascita (più 40 per le donne), il codice
''' catastale del comune o dello Stato estero di nascita e il carattere di controllo. Il codice
''' catastale si cerca per nome del luogo in TabCodFiscEU; il pulsante "..." sceglie il comune
''' nell'elenco dei comuni (gComuni), la cui provincia distingue i comuni omonimi. Il codice calcolato
''' va in Risposta, che i chiamanti di GeneraCodFiscale leggono alla chiusura; se la finestra è stata
''' aperta da FrmAnagrafiche o da Form_Agenti il codice va anche nella loro casella
''' del codice fiscale (txtCFCL, txtCodiceFiscale). La verifica controlla forma,
''' data, mese e carattere di controllo di un codice scritto (anche con le sostituzioni di omocodia).
''' </summary>
Public Class frmCodFiscale

    Private Const LETTERE_MESE As String = "ABCDEHLMPRST"
    ''' <summary>Cifre sostituite dalle lettere nei codici omocodici (0 = L ... 9 = V).</summary>
    Private Const LETTERE_OMOCODIA As String = "LMNPQRSTUV"
    ''' <summary>Valori dei caratteri in posizione dispari (1ª, 3ª...): cifre 0-9 e lettere A-Z.</summary>
    Private Shared ReadOnly ValoriDispari As Integer() = {1, 0, 5, 7, 9, 13, 15, 17, 19, 21, 2, 4, 18, 20, 11, 3, 6, 8, 12, 14, 16, 10, 22, 25, 24, 23}
    ''' <summary>Posizioni (da 0) che nel codice sono cifre.</summary>
    Private Shared ReadOnly PosizioniCifre As Integer() = {6, 7, 9, 10, 12, 13, 14}

    Private Sub frmCodFiscale_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = IconaProgramma()
        Risposta = Nothing
        lblEsitoVerifica.Text = ""
        If Len2(txtCercaXComune.Text) <> 0 Then CercaLuoghi(Trim(txtCercaXComune.Text), Nothing)
    End Sub

#Region "ALGORITMO"

    ''' <summary>Le sole lettere A-Z del testo, in maiuscolo e senza accenti.</summary>
    Private Shared Function SoloLettere(ByVal strTesto As String) As String
        Dim sb As New StringBuilder
        For Each c As Char In SafeText(strTesto).Normalize(NormalizationForm.FormD).ToUpperInvariant
            If c >= "A"c AndAlso c <= "Z"c Then sb.Append(c)
        Next
        Return sb.ToString
    End Function

    Private Shared Function Vocale(ByVal c As Char) As Boolean
        Return "AEIOU".IndexOf(c) >= 0
    End Function

    ''' <summary>Consonanti e vocali del nome, nell'ordine in cui compaiono.</summary>
    Private Shared Sub Separa(ByVal strTesto As String, ByRef strConsonanti As String, ByRef strVocali As String)
        Dim s As String = SoloLettere(strTesto)
        strConsonanti = New String(s.Where(Function(c) Not Vocale(c)).ToArray())
        strVocali = New String(s.Where(Function(c) Vocale(c)).ToArray())
    End Sub

    ''' <summary>Tre lettere del cognome: consonanti, poi vocali, poi X.</summary>
    Public Shared Function CodiceCognome(ByVal strCognome As String) As String
        Dim cons As String = "", voc As String = ""
        Separa(strCognome, cons, voc)
        Return (cons & voc & "XXX").Substring(0, 3)
    End Function

    ''' <summary>Tre lettere del nome: con quattro o più consonanti la prima, la terza e la quarta.</summary>
    Public Shared Function CodiceNome(ByVal strNome As String) As String
        Dim cons As String = "", voc As String = ""
        Separa(strNome, cons, voc)
        If cons.Length >= 4 Then Return cons.Substring(0, 1) & cons.Substring(2, 2)
        Return (cons & voc & "XXX").Substring(0, 3)
    End Function

    ''' <summary>Valore di un carattere nella somma di controllo (posizione da 0).</summary>
    Private Shared Function ValoreCarattere(ByVal c As Char, ByVal intPos As Integer) As Integer
        Dim intIndice As Integer = If(Char.IsDigit(c), AscW(c) - AscW("0"c), AscW(c) - AscW("A"c))
        If intPos Mod 2 = 0 Then Return ValoriDispari(intIndice)
        Return intIndice
    End Function

    ''' <summary>Carattere di controllo dei primi quindici caratteri.</summary>
    Public Shared Function CarattereControllo(ByVal strQuindici As String) As Char
        Dim intSomma As Integer = 0
        For i As Integer = 0 To 14
            intSomma += ValoreCarattere(strQuindici(i), i)
        Next
        Return ChrW(AscW("A"c) + intSomma Mod 26)
    End Function

    ''' <summary>Codice fiscale completo dai dati della persona e dal codice catastale del luogo di nascita.</summary>
    Public Shared Function CalcolaCodiceFiscale(ByVal strCognome As String, ByVal strNome As String, ByVal dataNascita As Date,
                                                ByVal bitFemmina As Boolean, ByVal strCodiceCatastale As String) As String
        Dim intGiorno As Integer = dataNascita.Day + If(bitFemmina, 40, 0)
        Dim strCodice As String = CodiceCognome(strCognome) & CodiceNome(strNome) &
                                  dataNascita.ToString("yy", CultureInfo.InvariantCulture) & LETTERE_MESE(dataNascita.Month - 1) &
                                  intGiorno.ToString("00", CultureInfo.InvariantCulture) & Trim(strCodiceCatastale).ToUpperInvariant
        Return strCodice & CarattereControllo(strCodice)
    End Function

    ''' <summary>
    ''' Verifica un codice: restituisce Nothing se è corretto, altrimenti il motivo. Per un codice
    ''' corretto decodifica anche data di nascita e sesso (le lettere di omocodia tornano cifre).
    ''' </summary>
    Public Shared Function VerificaCodiceFiscale(ByVal strCodice As String, ByRef strDettaglio As String) As String
        strDettaglio = ""
        Dim s As String = SafeText(strCodice).Replace(" ", "").ToUpperInvariant
        If s.Length <> 16 Then Return "Il codice deve avere 16 caratteri."
        Dim decodificato As Char() = s.ToCharArray()
        For i As Integer = 0 To 15
            Dim c As Char = s(i)
            If Array.IndexOf(PosizioniCifre, i) >= 0 Then
                If Char.IsDigit(c) Then Continue For
                Dim intOmo As Integer = LETTERE_OMOCODIA.IndexOf(c)
                If intOmo < 0 Then Return "Carattere non valido in posizione " & (i + 1) & "."
                decodificato(i) = ChrW(AscW("0"c) + intOmo)
            ElseIf c < "A"c OrElse c > "Z"c Then
                Return "Carattere non valido in posizione " & (i + 1) & "."
            End If
        Next
        Dim intMese As Integer = LETTERE_MESE.IndexOf(s(8)) + 1
        If intMese = 0 Then Return "La lettera del mese (" & s(8) & ") non è valida."
        Dim intGiorno As Integer = CInt(New String(decodificato, 9, 2))
        Dim bitFemmina As Boolean = intGiorno > 40
        If bitFemmina Then intGiorno -= 40
        Dim intAnno As Integer = CInt(New String(decodificato, 6, 2))
        If intGiorno < 1 OrElse intGiorno > 31 Then Return "Il giorno di nascita non è valido."
        If CarattereControllo(s.Substring(0, 15)) <> s(15) Then
            Return "Il carattere di controllo non corrisponde (atteso " & CarattereControllo(s.Substring(0, 15)) & ")."
        End If
        strDettaglio = "Nato/a il " & intGiorno.ToString("00") & "/" & intMese.ToString("00") & "/" & intAnno.ToString("00") & " - " & If(bitFemmina, "F", "M") &
                       " - luogo " & New String(decodificato, 11, 4)
        Return Nothing
    End Function

#End Region

#Region "LUOGO DI NASCITA"

    ''' <summary>
    ''' Luoghi di TabCodFiscEU che iniziano con il testo (e della provincia, se data). Un solo
    ''' risultato, o un nome uguale al testo, viene scelto subito.
    ''' </summary>
    Private Sub CercaLuoghi(ByVal strTesto As String, ByVal strProvincia As String)
        lstComuni.Items.Clear()
        lblCodCatastale.Text = ""
        Dim strNome As String = strTesto
        ' "Roma (RM)" si legge come comune e provincia.
        Dim intPar As Integer = strNome.IndexOf("("c)
        If intPar > 0 Then
            If Len2(strProvincia) = 0 Then strProvincia = strNome.Substring(intPar + 1).Trim(" "c, ")"c)
            strNome = strNome.Substring(0, intPar)
        End If
        strNome = Trim(strNome)
        If strNome.Length = 0 Then Exit Sub
        Dim strSQL As String = "SELECT TOP 50 CodiceCatasto, Provincia, Luogo FROM TabCodFiscEU WHERE Luogo LIKE '" & Apici(strNome) & "%'"
        If Len2(strProvincia) <> 0 Then strSQL &= " AND Provincia = '" & Apici(Trim(strProvincia)) & "'"
        strSQL &= " ORDER BY Luogo"
        Dim dt As DataTable = DlgTabellaSemplice.PrimaTabella(cl._DataSet(strSQL, "TabCodFiscEU"))
        For Each rw As DataRow In dt.Rows
            lstComuni.Items.Add(New LuogoNascita(SafeText(rw("Luogo")).Trim, SafeText(rw("Provincia")).Trim, SafeText(rw("CodiceCatasto")).Trim))
        Next
        For i As Integer = 0 To lstComuni.Items.Count - 1
            If String.Equals(DirectCast(lstComuni.Items(i), LuogoNascita).Luogo, strNome, StringComparison.OrdinalIgnoreCase) Then
                lstComuni.SelectedIndex = i
                Exit Sub
            End If
        Next
        If lstComuni.Items.Count = 1 Then lstComuni.SelectedIndex = 0
    End Sub

    Private Sub txtCercaXComune_TextChanged(sender As Object, e As EventArgs) Handles txtCercaXComune.TextChanged
        If Me.Visible AndAlso txtCercaXComune.Focused Then CercaLuoghi(Trim(txtCercaXComune.Text), Nothing)
    End Sub

    Private Sub lstComuni_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstComuni.SelectedIndexChanged
        Dim luogo As LuogoNascita = TryCast(lstComuni.SelectedItem, LuogoNascita)
        lblCodCatastale.Text = If(luogo Is Nothing, "", luogo.Codice)
    End Sub

    ''' <summary>Il comune scelto nell'elenco dei comuni (gComuni), con la sua provincia.</summary>
    Private Sub btnElencoComuni_Click(sender As Object, e As EventArgs) Handles btnElencoComuni.Click
        Dim frmComuni As New Elenco_ComuniRegistrati
        frmComuni.Owner = Me
        frmComuni.strCOmune = Trim(txtCercaXComune.Text)
        frmComuni.Text = My.Application.Info.Title & " - Elenco Comuni Registrati"
        frmComuni.ShowDialog()
        If intElementoSel = 0 Then Exit Sub
        Dim dt As DataTable = DlgTabellaSemplice.PrimaTabella(cl._DataSet("SELECT Nome, Sigla FROM gComuni WHERE IDComune = '" & intElementoSel & "'", "gComuni"))
        If dt.Rows.Count = 0 Then Exit Sub
        Dim strNome As String = SafeText(dt.Rows(0)("Nome")).Trim
        txtCercaXComune.Text = strNome
        CercaLuoghi(strNome, SafeText(dt.Rows(0)("Sigla")).Trim)
        If lstComuni.SelectedIndex < 0 Then CercaLuoghi(strNome, Nothing)
    End Sub

    ''' <summary>Un luogo di nascita dell'elenco, mostrato come "ROMA (RM) - H501".</summary>
    Private Class LuogoNascita
        Public ReadOnly Luogo As String
        Public ReadOnly Provincia As String
        Public ReadOnly Codice As String
        Public Sub New(ByVal strLuogo As String, ByVal strProvincia As String, ByVal strCodice As String)
            Luogo = strLuogo : Provincia = strProvincia : Codice = strCodice
        End Sub
        Public Overrides Function ToString() As String
            Return Luogo & If(Provincia.Length = 0, "", " (" & Provincia & ")") & " - " & Codice
        End Function
    End Class

#End Region

    Private Sub btnCalcola_Click(sender As Object, e As EventArgs) Handles btnCalcola.Click
        If Len2(SoloLettere(txtCognome.Text)) = 0 OrElse Len2(SoloLettere(txtNome.Text)) = 0 Then
            MessageBox.Show("Inserire cognome e nome.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Dim dataNascita As Date
        If Not Date.TryParseExact(Trim(txtDataDiNascita.Text), {"dd/MM/yyyy", "d/M/yyyy"}, CultureInfo.InvariantCulture, DateTimeStyles.None, dataNascita) Then
            MessageBox.Show("Inserire la data di nascita (gg/mm/aaaa).", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtDataDiNascita.Focus()
            Exit Sub
        End If
        If lstComuni.SelectedIndex < 0 Then CercaLuoghi(Trim(txtCercaXComune.Text), Nothing)
        Dim luogo As LuogoNascita = TryCast(lstComuni.SelectedItem, LuogoNascita)
        If luogo Is Nothing Then
            MessageBox.Show(If(lstComuni.Items.Count > 1, "Scegliere il luogo di nascita nell'elenco.", "Luogo di nascita non trovato tra i codici catastali."),
                            Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtCercaXComune.Focus()
            Exit Sub
        End If

        Dim strCodice As String = CalcolaCodiceFiscale(txtCognome.Text, txtNome.Text, dataNascita, opzFemmina.Checked, luogo.Codice)
        txtCodiceFiscale.Text = strCodice
        Risposta = strCodice
        ' Da FrmAnagrafiche e da Form_Agenti il codice va nella loro casella del codice fiscale.
        Dim txtCF As TextBox = Nothing
        If TypeOf Me.Owner Is FrmAnagrafiche Then txtCF = DirectCast(Me.Owner, FrmAnagrafiche).txtCFCL
        If TypeOf Me.Owner Is Form_Agenti Then txtCF = DirectCast(Me.Owner, Form_Agenti).txtCodiceFiscale
        If txtCF IsNot Nothing Then
            If Len2(txtCF.Text) = 0 OrElse String.Equals(Trim(txtCF.Text), strCodice, StringComparison.OrdinalIgnoreCase) Then
                txtCF.Text = strCodice
            ElseIf MessageBox.Show("Aggiornare il codice fiscale presente?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = DialogResult.Yes Then
                txtCF.Text = strCodice
            End If
        End If
    End Sub

    Private Sub btnVerificaCF_Click(sender As Object, e As EventArgs) Handles btnVerificaCF.Click
        Dim strDettaglio As String = ""
        Dim strErrore As String = VerificaCodiceFiscale(txtCodFIscDaControllare.Text, strDettaglio)
        If strErrore Is Nothing Then
            lblEsitoVerifica.ForeColor = Color.DarkGreen
            lblEsitoVerifica.Text = "Codice fiscale corretto." & vbCrLf & strDettaglio
        Else
            lblEsitoVerifica.ForeColor = Color.DarkRed
            lblEsitoVerifica.Text = strErrore
        End If
    End Sub

    Private Sub btnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click
        Me.Close()
    End Sub

    Private Sub Campo_GotFocus(sender As Object, e As EventArgs) Handles txtCognome.GotFocus, txtNome.GotFocus, txtDataDiNascita.GotFocus, txtCercaXComune.GotFocus, txtCodFIscDaControllare.GotFocus
        YellowColor(DirectCast(sender, Control))
    End Sub

    Private Sub Campo_LostFocus(sender As Object, e As EventArgs) Handles txtCognome.LostFocus, txtNome.LostFocus, txtDataDiNascita.LostFocus, txtCercaXComune.LostFocus, txtCodFIscDaControllare.LostFocus
        WhiteColor(DirectCast(sender, Control))
    End Sub

End Class

''' <summary>
''' Tasto prodotto della vendita al banco touch (VBTouch_Screen.CreaPulsanti): immagine,
''' descrizione e prezzo dell'articolo associato al tasto in ARTICOLI_POS_VB, più tre caselle
''' nascoste con l'articolo, la categoria e il numero del tasto che VBTouch_Screen riempie
''' (FiltraArticoliInPulsanti). Un clic su qualsiasi parte del tasto è un clic del tasto, che il
''' chiamante collega a EventoClick: in vendita aggiunge l'articolo al documento, in
''' configurazione tasti associa al tasto un articolo scelto dall'elenco, o libera il tasto.
''' </summary>
Public Class UserCtrButton

    Public Sub New()
        InitializeComponent()
        For Each c As Control In Controls
            AddHandler c.Click, Sub(s, ev) OnClick(ev)
        Next
    End Sub

    Public Sub EventoClick(ByVal sender As Object, ByVal e As EventArgs)
        Dim frm As VBTouch_Screen = TryCast(FindForm(), VBTouch_Screen)
        If frm Is Nothing Then Exit Sub

        If frm.chkConfigPulsanti.Checked Then
            AssociaArticolo(frm)
        ElseIf DbInteger(txtIDArticolo.Text) <> 0 Then
            frm.InserisciProdottiInDg(DbInteger(txtIDArticolo.Text))
        End If
    End Sub

    ''' <summary>
    ''' Configurazione: sceglie un articolo (SelArticoliSmall) e lo registra per questo tasto della
    ''' categoria corrente, con la descrizione e i prezzi IVA inclusa dei listini 1-10; con un
    ''' articolo già associato si può invece liberare il tasto. Poi i tasti sono ridisegnati.
    ''' </summary>
    Sub AssociaArticolo(ByVal frm As VBTouch_Screen)
        Dim intIDCateg As Integer = DbInteger(txtIDCateg.Text)
        Dim intIDPulsante As Integer = DbInteger(Tag)
        If intIDCateg = 0 Then
            MessageBoxAutoClose.Show("Selezionare prima una categoria.", "attenzione")
            Exit Sub
        End If
        Dim strCondTasto As String = " WHERE IDAzienda = '" & intIDAziendaCorrente & "' AND IDPulsante = '" & intIDPulsante &
                                     "' AND IDCategoria = '" & intIDCateg & "' AND bitCategPos = 'False'"

        If DbInteger(txtIDArticolo.Text) <> 0 Then
            Select Case MessageBox.Show("Sì = associa un altro articolo al tasto" & vbCrLf & "No = libera il tasto", My.Application.Info.Title,
                                        MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Case DialogResult.No
                    cl._sql_comando("DELETE FROM ARTICOLI_POS_VB" & strCondTasto)
                    frm.FiltraArticoliInPulsanti(intIDCateg, True)
                    Exit Sub
                Case DialogResult.Cancel
                    Exit Sub
            End Select
        End If

        intElementoSel = 0
        AperturaForm.visElencoArticoli_Small(frm, 0, Nothing, Nothing, 0)
        Dim intIDArt As Integer = intElementoSel
        If intIDArt = 0 Then Exit Sub

        Dim dsArt As DataSet = SQL_DSArticoli("AND IDArticolo = " & intIDArt & " ")
        If dsArt.Tables(0).Rows.Count = 0 Then Exit Sub
        Dim rw As DataRow = dsArt.Tables(0).Rows(0)
        Dim strDescr As String = Trim(SafeText(rw("Descrizione")))
        If strDescr.Length > 50 Then strDescr = strDescr.Substring(0, 50)
        Dim intIDCodIva As Integer = DbInteger(rw("IDCodiceIva"))
        Dim strCategoria As String = Trim(cl.sqlScalar_str("SELECT categoria FROM ARTICOLI_POS_VB WHERE bitCategPos = 'True' AND IDPulsante = '" & intIDCateg & "'"))

        Dim dsListini As DataSet = cl._DataSet("SELECT IDListino, Prezzo, PrezzoIvato FROM TabListiniPrezzi WHERE IDArticolo = '" & intIDArt & "' AND IDListino BETWEEN 1 AND 10", "TabListiniPrezzi")
        Dim valPrezzo As Decimal = 0, valPrezzoIvato As Decimal = 0
        For Each rL As DataRow In dsListini.Tables(0).Rows
            If DbInteger(rL("IDListino")) = 1 Then
                valPrezzo = DbDecimal(rL("Prezzo"))
                valPrezzoIvato = DbDecimal(rL("PrezzoIvato"))
            End If
        Next

        cl._sql_comando("DELETE FROM ARTICOLI_POS_VB" & strCondTasto)
        SQL_RegistraInARTICOLI_POS_VB(intIDCateg, CStr(intIDArt), CStr(intIDCodIva), CStr(SQL_RicavaAliqIva(intIDCodIva)), strCategoria,
                                      False, True, strDescr, intIDPulsante, True, valPrezzo, valPrezzoIvato)
        For Each rL As DataRow In dsListini.Tables(0).Rows
            cl._sql_comando("UPDATE ARTICOLI_POS_VB SET Listino" & DbInteger(rL("IDListino")) & " = " &
                            DbDecimal(rL("PrezzoIvato")).ToString(Globalization.CultureInfo.InvariantCulture) & strCondTasto)
        Next
        frm.FiltraArticoliInPulsanti(intIDCateg, True)
    End Sub

End Class

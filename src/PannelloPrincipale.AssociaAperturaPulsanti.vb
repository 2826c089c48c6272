Imports System.Drawing.Drawing2D
Imports System.IO
Imports System.Management
Imports System.Xml

Partial Public Class PannelloPrincipale
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Removes one entry from FileBtnPan.xml, which sits in the Configurazione folder under the
    ''' program directory; the file is saved only when a matching element was found, otherwise it is
    ''' left untouched.
    ''' </summary>
    Private Sub DeleteNodeXM_PulsantiPannelloL(ByVal nomeNodo As String, ByVal valore As String)

        Dim xmlDoc As New XmlDocument()
        Dim nomeFileSAveLoad = "\FileBtnPan.xml"
        Dim PathCartellaConfig As String = My.Application.Info.DirectoryPath & "\Configurazione"
        ' Load throws if the file or the folder does not exist; nothing here catches it, so the
        ' exception reaches the caller.
        xmlDoc.Load(PathCartellaConfig & nomeFileSAveLoad)

        Dim xpath As String
        ' An empty valore matches by element name alone, e.g. nomeNodo "btnDDT" gives
        ' //PulsantiPannello/ElencoPulsanti/btnDDT; a non-empty valore also requires the element
        ' text to equal it, e.g. btnDDT[. = 'DDT'].
        If Len2(valore) = 0 Then
            xpath = "//PulsantiPannello/ElencoPulsanti/" & nomeNodo
        Else
            ' The value is placed as a quoted literal inside the XPath predicate, so the text
            ' must equal valore exactly.
            xpath = "//PulsantiPannello/ElencoPulsanti/" & nomeNodo & "[. = " & LetteraleXPath(valore) & "]"
        End If

        ' SelectSingleNode returns only the first match, so one call removes at most one element
        ' even when several share the same name or text.
        Dim node As XmlNode = xmlDoc.SelectSingleNode(xpath)
        If node IsNot Nothing Then
            node.ParentNode.RemoveChild(node)
            xmlDoc.Save(PathCartellaConfig & nomeFileSAveLoad)
        End If

    End Sub

    Private Function LetteraleXPath(ByVal s As String) As String
        If Not s.Contains("'") Then Return "'" & s & "'"
        If Not s.Contains("""") Then Return """" & s & """"
        Return "concat('" & s.Replace("'", "',""'"",'") & "')"
    End Function
#Region "FunzioniCreazionePulsanti"

    ''' <summary>
    ''' Takes the button out of panPreferiti, matching it by its Name; the XML entry is not touched
    ''' here, and DeleteNodeXM_PulsantiPannelloL removes that separately.
    ''' </summary>
    Public Sub RimuoviPulsante_Pannello(ByVal strNomePulsante As String)

        ' Only Button controls in the panel are searched; an unknown name leaves the panel
        ' unchanged.
        For Each ctrl As Button In panPreferiti.Controls.OfType(Of Button)()
            If ctrl.Name = strNomePulsante Then
                panPreferiti.Controls.Remove(ctrl)
                ' Leaving the loop straight after Remove stops the enumeration of the Controls
                ' collection that was just changed.
                Exit For
            End If
        Next

    End Sub
    ''' <summary>
    ''' Changes only the caption shown on the button; Name stays the same, so
    ''' AssociaAperturaPulsanti still routes clicks by the original name.
    ''' </summary>
    Public Sub RinominaTesto(ByVal strNOmePulsante As String, ByVal strNOmeCartella As String)

        For Each ctrl As Button In panPreferiti.Controls.OfType(Of Button)()
            If ctrl.Name = strNOmePulsante Then
                ctrl.Text = strNOmeCartella
                Exit For
            End If
        Next

    End Sub
    ''' <summary>
    ''' Shared click handler for every favourite button: it picks the screen to open from the
    ''' button's Name, not its caption, so renamed buttons keep working.
    ''' </summary>
    Public Sub AssociaAperturaPulsanti(sender As Object)

        If isDragging Then
            Exit Sub
        Else

            ' DirectCast throws an InvalidCastException if the sender is not a Button.
            Dim btn As Button = DirectCast(sender, Button)
            Dim nomeCartellaPulsante = btn.Name

            ' The wait cursor is restored at the end of the method; forms opened with ShowDialog
            ' block until they close, so for those branches the wait cursor stays on this panel
            ' while the dialog is open.
            Me.Cursor = Cursors.WaitCursor

            Select Case nomeCartellaPulsante
                Case "btnSchedaVeicolo"
                    AperturaForm.ApriSkVeicoliCliente(Me, 0, 0)
                Case "btnSkIntervento"
                    AperturaForm._NuovaskIntervento(Me)
                Case "btnVeicoliInVendita"
                    Dim frm As New ElencoVeicoliInVendita
                    frm.Owner = Me
                    frm.Show()
                Case "btnGestioneContratti"
                    Dim frm As New ContrattiCompravendita()
                    frm.Owner = Me
                    frm.Show()
                Case "btnClienti"
                    ' The same call serves customers and suppliers, told apart only by the second
                    ' argument, 1 here and 2 for btnFornitori.
                    AperturaForm.NuovoInAnagrafica(Me, 1)
                Case "btnFornitori"
                    AperturaForm.NuovoInAnagrafica(Me, 2)
                Case "MnuAnagraficaAgenti"
                    AperturaForm.NuovoAgenteInAnagrafica(Me)
                Case "MnuELencoClienti"
                    AperturaForm.visElencoNominativi(Me, 0, 0)
                Case "btnArticoli"
                    AperturaForm.NuovoArticoloInAnagrafica(Me)
                Case "btnElencoMovimenti"

                    Dim frm As New Form_Movimenti()
                    ' The form is created before the privilege check; if the check fails the
                    ' branch ends at once and goes on to the cursor reset at the end.
                    If Mod_SQL_UTENTI.verificaPrivilegi(17, intIDUtenteConnesso) = False Then Exit Select

                    frm.Text = My.Application.Info.Title & " - Movimenti Magazzino"
                    ' When a Form_Movimenti is already open, Exit Select skips Show, so the new
                    ' instance is never displayed and the code goes on to the cursor reset.
                    If Mod_FinestreAperte.VerificaFormAperto("Form_Movimenti") = True Then Exit Select

                    frm.Show()

                Case "MnuArtInEsaurimento"
                    Dim frm As New Form_SituazioniScorte()
                    frm.Text = My.Application.Info.Title & " - Articoli in esaurimento"
                    frm.ShowDialog()
                Case "btnInventario"
                    ' Here the privilege check comes before the form is created, so nothing is
                    ' built when the user lacks privilege 18.
                    If Mod_SQL_UTENTI.verificaPrivilegi(18, intIDUtenteConnesso) = False Then Exit Select
                    Dim frm As New Frm_Inventario
                    frm.Text = My.Application.Info.Title & " - Inventario"
                    frm.Show()
                Case "Mnu_Statistiche"
                    Dim frm As New FrmStatisticheArticoli
                    frm.ShowDialog()
                Case "MnuElencoArticoli"
                    AperturaForm.visElencoArticoli(Me)
                Case "btnFattImmediata"
                    ' Immediate and deferred invoices use the same document type 2 and differ only
                    ' in the code string, "FIMM" or "FACC".
                    AperturaForm.NuovoDocumentoDiVendita(Me, 2, "FIMM")
                Case "btnFatturaElettronica"
                    _FatturaElettronica()
                Case "btnPrenventivoVendita"
                    AperturaForm.NuovoDocumentoDiVendita(Me, 6, Nothing)
                Case "btnFattAcc"
                    AperturaForm.NuovoDocumentoDiVendita(Me, 2, "FACC")

                Case "btnVBancoDoc"
                    ' Both counter-sale buttons open the same screen, chosen by the mode string
                    ' passed in.
                    AperturaForm.NuovaVenditaBanco(Me, "ModalitàDoc")
                Case "MnuVBancoModTouch"
                    AperturaForm.NuovaVenditaBanco(Me, "ModalitàTouch")

                Case "btnDDT"
                    AperturaForm.NuovoDocumentoDiVendita(Me, 1, Nothing)
                Case "btnOrdiniCliente"
                    AperturaForm.NuovoDocumentoDiVendita(Me, 5, Nothing)
                Case "MnuGeneraFattDaOrdine"
                    ' Builds an invoice from an existing document; the numbers are passed as they
                    ' are to AperturaForm.GeneraFatturaDaDoc.
                    AperturaForm.GeneraFatturaDaDoc(Me, 0, 2, 5)

                Case "btnRegFattCaricoMag"
                    AperturaForm.NuovoRegFattCarico(Me, 10)
                Case "btnDDTAcqDaFornitore"
                    AperturaForm.NuovoDDTDaFornitore(Me)
                Case "btnOrdiniAcqAlFornitore"
                    ' Purchase orders to suppliers go through the same sales-document routine,
                    ' with type 4.
                    AperturaForm.NuovoDocumentoDiVendita(Me, 4, Nothing)

                Case "MnuRegFattPagAlFornitore"
                    AperturaForm.NuovaFatturaFornitore(Me)
                Case "MnuDocResoAFornitore"
                    AperturaForm.NuovoDocumentoDiVendita(Me, 14, Nothing)
                Case "MnuNotaAccreditoDaFornitore"
                    AperturaForm.NuovaRegNotaAccFornitore(Me)

                Case "btnScadPagamenti"
                    AperturaForm.visScadPagamenti()
                Case "btnGestioneDocIncassiUscite"
                    AperturaForm.visRiepilogoDocEntrateUscite()
                Case "btnElencoPagamentoAssegni"
                    ' The cheque list and the RIBA export both check the same privilege ID, 30.
                    If Mod_SQL_UTENTI.verificaPrivilegi(30, intIDUtenteConnesso) = False Then Exit Select
                    Dim frm As New FrmSituazioneAssegni
                    frm.Owner = Me
                    frm.Text = My.Application.Info.Title & " - Gestione pagamenti con assegni"
                    frm.ShowDialog()
                Case "btnEmissioneRIBA"
                    If Mod_SQL_UTENTI.verificaPrivilegi(30, intIDUtenteConnesso) = False Then Exit Select
                    Dim frm As New FrmEsportaRIBA
                    frm.Owner = Me
                    frm.ShowDialog()
                Case "btnPrimaNotaContabile"
                    AperturaForm.visPrimaNotaContabile()
                Case "btnPrimaNotaIva"
                    AperturaForm.visPrimaNotaIva()
                Case "MnuRegPrimaNotaCorrispettivi"
                    AperturaForm.visCorrispettivi(Me)
                Case "MnuGiroconto"
                    AperturaForm.visGiroconto(Me, 0, True)
                Case "MnuGestPartite"
                    Dim frm As New FrmGestPartite
                    frm.Owner = Me
                    frm.Show()
                Case "btnScadenzarioIva"
                    AperturaForm.visScadenzarioIVA()
                Case "btnSituazionePatrimoniale"
                    Dim frm As New frmSituazionePatrimonio
                    frm.Owner = Me
                    frm.ShowDialog()
                Case "MnuPromemoria"
                    AperturaForm.visPromemoriaConti(Me, 0, 0)
                Case "btnPlanning"
                    Dim frm As New frmPlanning
                    frm.Owner = Me
                    ' The planning form is forced to open maximised and modal.
                    frm.WindowState = FormWindowState.Maximized
                    frm.ShowDialog()
                Case "btnGestioneUtenti"
                    AperturaForm.visUtenti()
                Case "MnuElencoProvvigioni"
                    AperturaForm.VisElencoProvvigioni()
                Case "btnMemo"
                    AperturaForm.visMemo()
                Case "MnuInvioEmail"
                    AperturaForm.visInviaEmail(Me)
                Case "MnuLogAttività"
                    ApriLogAttività(Me)
                Case "GuidaToolStripMenuItem"
                    ManualeWeb(Me, "GuidaFgAutofficina")
                Case "btnSincronizzaTraSedi"
                    ' Without an Internet connection the cursor is reset here by hand, because
                    ' Exit Sub skips the reset at the end.
                    If Not ConnessioneInternet() Then
                        MessageBox.Show("Connessione a Internet assente." & vbCrLf, "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If

                    ' The timeout is set before the licence query below, which is the first call
                    ' made through myServiceWeb in this branch.
                    myServiceWeb.Timeout = 7000

                    ' The licence activation code is read locally, and its apostrophes are doubled
                    ' so that it stays inside the SQL string literal sent to the web service.
                    Dim CodAttivaz As String = ModuloAttivaLicenza._LeggiCodAttivazLicenza()
                    Dim sqlQuery As String = "SELECT ServizioSincrTraSedi " & _
                                             "FROM TabLicenzeAttivate " & _
                                             "WHERE CodAttivazLicenza = '" & Replace(CodAttivaz, "'", "''") & "'"
                    Dim valueToReturn As String = myServiceWeb.SqlScalar_int(sqlQuery)

                    ' The scalar result is converted to a number: 0 means the inter-site sync
                    ' service is not enabled for this licence, and any other value goes on to the
                    ' credential checks.
                    If CDbl(valueToReturn) = 0 Then
                        MessageBox.Show("Per informazioni sull'acquisto del modulo per la gestione dei dati tra sedi distaccate, contattare il supporto tecnico." & vbCrLf & "Per ulteriori informazioni: " & vbCrLf & "info@assistenza.example", "", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    Else
                        ' Database name, host, user and password are read by key from _LoginSQL
                        ' and are only used if the first credential check passes.
                        Dim dbname As String = _LoginSQL("dbname")
                        Dim dbHostName As String = _LoginSQL("dbhost")
                        Dim UserName As String = _LoginSQL("user")
                        Dim Password As String = _LoginSQL("pass")


                        Dim credenz As Boolean = VerificaCredenzialiServizioSql()

                        If credenz = False Then

                            MessageBox.Show("Credenziali non corrette", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            ' On failed credentials the credentials form is opened and then
                            ' Application.Exit is called; Application.Exit asks all forms to
                            ' close, and the branch ends without the second check below.
                            ApriFormCredenziali(Me, False)
                            Application.Exit()
                            Exit Select

                        Else
                            ' When the credentials pass, the four values read above are handed on
                            ' to myServiceEvraLix._LoginSQL.
                            myServiceEvraLix._LoginSQL(dbname, dbHostName, UserName, Password)
                        End If

                        ' The credentials are checked again after that login, and
                        ' ApriSIncronizzazione runs only when this second check also passes.
                        If VerificaCredenzialiServizioSql() = False Then

                            Exit Sub
                        End If
                        ApriSIncronizzazione(Me)
                    End If
                Case "btnOrdiniWeb"
                    Dim frm As New OrdiniWeb
                    frm.Owner = Me
                    frm.Show()
                Case "btnInvioSuPrestashop"
                    Try
                        ' The upload tool is expected as UpdatePShop.exe in the program's own
                        ' directory.
                        Dim nomeprogramma As String = My.Application.Info.DirectoryPath & "\UpdatePShop.exe"

                        ' When the executable is missing, an information dialog is shown instead,
                        ' and the method returns before the final cursor reset.
                        If File.Exists(nomeprogramma) = False Then
                            Dim frm As New frmInfoPrestashop
                            frm.Owner = Me
                            frm.ShowDialog()
                            Exit Sub
                        End If

                        Me.Cursor = Cursors.WaitCursor


                        ' Attendere is used through its default form instance, so the same
                        ' instance is shown here and closed below or in the Catch.
                        Attendere.Show()
                        ' With Wait set to False, Shell returns as soon as the process has
                        ' started, so the wait form is closed right after launch and does not wait
                        ' for the tool to finish.
                        Call Shell(nomeprogramma, vbNormalFocus, False)
                        Me.Cursor = Cursors.Default
                        Attendere.Close()
                    Catch ex As Exception

                        ' If Shell throws, the wait form is closed and the cursor reset only when
                        ' Attendere is still open; the exception message is then shown.
                        If VerificaFormAperto("Attendere") = True Then
                            Me.Cursor = Cursors.Default
                            Attendere.Close()
                        End If
                        MessageBox.Show(ex.Message, "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End Try
            End Select

            ' This reset covers every branch that ends normally; branches that leave through Exit
            ' Sub skip it.
            Me.Cursor = Cursors.Default
        End If

    End Sub


#End Region

End Class

Imports Saraff.Twain
Imports Zen.Barcode
Imports System.Data.SqlClient
Imports ClosedXML.Excel
Imports System.Net.Mail
Imports System.Drawing.Imaging
Imports System.Drawing.Bitmap
Imports Microsoft.Reporting.WinForms
Imports System.Drawing.Printing
Imports ObveVik.ModVBTouchScreen
Imports ObveVik.ModNumerazioneDoc
Imports ObveVik.AziendaCorrente
Imports ObveVik.MessageBoxAutoClose

Partial Public Class VBTouch_Screen
    Inherits System.Windows.Forms.Form

    Public Sub Registra_ModificaDocumento(_IDModPagDaScontrino As Integer)

        ' Filled from the document ID box only when that box is not empty; a new, never-saved sale
        ' leaves it at 0.
        Dim intIDFattura As Integer
        If VerificaLunghezzaNulla.Len2(txtIDFattura.Text) <> 0 Then
            intIDFattura = CInt(txtIDFattura.Text)
        End If

        VerificaInserimentoCliente(txtIDCliente.Text)

        Dim intNumeroDoc As String

        ' Nothing below runs unless a payment type has been entered, so without one the method
        ' ends silently with no message and no save.
        If TipologiaPagamenti_Inserita() = True Then


            '>>>>>>> 2.CONTROLLO NEGAZIVO  SULLA DISPONIBILITà

            If VariabiliGlobali.cl.sqlScalar_bit("SELECT AvvisaQtaInferiore FROM TAB_PARAMETRI") = True Then

                ' Reached only when the parameters table asks for a warning on low stock. A
                ' refusal at the stock prompt cancels both a new save and an edit, and goes to the
                ' "Inserimento annullato" message further down.
                If ConsentiInserimento_ArticoliConGIacenzaInferiore() = True Then

                    ' Registra is True while the screen holds a document not yet saved.
                    ' RegistraNuovoDoc sets it to False at its end, so the next call on the same
                    ' document takes the edit branch.
                    If Registra = True Then
                        '**************************************************
                        '16/08/2023 REGISTRAZIONE DOCUMENTO

                        If ModSQL_AggDocumenti.LimiteMaxInserimentoSuperato(Me.intTipoDocumento) = True Then

                            ' When the demo limit for this document type is reached, nothing is
                            ' written: the warning is shown and the browser is asked to open the
                            ' site.
                            MessageBox.Show("Hai superato il limite massimo di inserimento per la versione DEMO" & vbNewLine &
                                            "Per acquistare la versione completa contattare EvralixSoftware " & vbNewLine &
                                            "email: info@gestionale.examplesito web: http://www.gestionale.example",
                                             "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            ' Any failure to start the browser is swallowed, so the user only sees
                            ' the warning.
                            Try
                                Process.Start("http://www.gestionale.example")
                            Catch ex As Exception

                            End Try

                        Else

                            '****************************************************** OK
                            'Passo qui quando è OK inserimento. 

                            '************ 04-04*******
                            Dim intDatiRowsDG As Integer
                            ' The article count is checked only after the demo limit passes. An
                            ' empty grid stops here, before any number is assigned or any row is
                            ' written.
                            intDatiRowsDG = dgDettagli.RowCount

                            ' Zero rows means an empty grid, e.g. all articles deleted; the sale
                            ' is not saved and the method returns at once.
                            If intDatiRowsDG = 0 Then
                                MessageBoxAutoClose.Show("Non sono presenti articoli! Impossibile salvare!", "attenzione")
                                Exit Sub
                            End If
                            '******************

                            'FUNZIONE SI REGISTRAZIONE DEL DOCUMENTO
                            RegistraNuovoDoc(Me.intTipoDocumento, _IDModPagDaScontrino)

                            '*****************************
                            intNumeroDoc = Trim(Me.txtNumDoc.Text) & Trim(Me.txtNumerazAnno.Text) & Trim(Me.cmbNr2.Text)

                            ' The number shown is rebuilt from the boxes after RegistraNuovoDoc,
                            ' which may have replaced a clashing number. For example, "15", the
                            ' year suffix "/<year>" and series "B" display as "15/<year>B". The
                            ' stored setting then decides what follows: empty means the user was
                            ' never asked.
                            Dim mostraNewDOcAutoDOPORegistrazione As String = _VisStatoCampoTesto("NewDocDopoRegVBTouch", "VBTouch_Screen")

                            If VerificaLunghezzaNulla.Len2(mostraNewDOcAutoDOPORegistrazione) = 0 Then

                                ' On first use the user is asked once, and the answer is stored so
                                ' the question is not repeated.
                                If MessageBox.Show("Il documento è stato registrato con il numero: " & intNumeroDoc & vbCrLf & vbCrLf &
                                                   "Vuoi impostare in automatico un nuovo documento dopo ogni registrazione? " & vbCrLf & vbCrLf &
                                                   "La scelta può essere gestita cliccando sul tasto Configurazione.",
                                                   "", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                                    ' "SI" is saved under this form's name and a fresh document is
                                    ' opened at once.
                                    Call _Agg_StatoCampoTesto("NewDocDopoRegVBTouch", Me.Name, "SI")

                                    NuovoDocumento()

                                Else
                                    ' "NO" is saved, so later saves only show the auto-closing
                                    ' confirmation.
                                    Call _Agg_StatoCampoTesto("NewDocDopoRegVBTouch", Me.Name, "NO")
                                End If

                            Else

                                ' The stored choice already exists here, so only the auto-closing
                                ' confirmation with the number is shown.
                                MessageBoxAutoClose.Show("Il documento è stato registrato con il numero: " & intNumeroDoc, "attenzione")

                                ' Only the exact value "SI" opens a new document; "NO" or any
                                ' other stored text leaves the saved one on screen.
                                If mostraNewDOcAutoDOPORegistrazione = "SI" Then
                                    'apri nuovo doc
                                    NuovoDocumento()
                                End If

                            End If
                        End If

                    Else

                        '**************************************************
                        '15/08/2023 MODIFICA DOCUMENTO
                        If Me.opzScontrinoOK.Checked = False Then
                            '*****************************************
                            'Confrma Modifica Documento
                            If MessageBox.Show("Confermi la modifica del Documento?", My.Application.Info.Title,
                                               MessageBoxButtons.YesNo,
                                               MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                                '*************************************************************
                                ModificaDoc()
                                '*****************************
                                intNumeroDoc = Trim(Me.txtNumDoc.Text) & Trim(Me.txtNumerazAnno.Text) & Trim(Me.cmbNr2.Text)
                                ' The number is rebuilt after ModificaDoc in the same way as after
                                ' a new save, from txtNumDoc, txtNumerazAnno and cmbNr2.
                                MessageBoxAutoClose.Show("Il documento N° " & intNumeroDoc & " è stato modificato", "attenzione")

                            End If

                        Else
                            ' A sale whose receipt option is checked cannot be edited; ModificaDoc
                            ' is never called.
                            MessageBoxAutoClose.Show("Scontrino già stampato per questa vendita!" & vbCrLf &
                                                     "Non è possibile modificare il documento", "attenzione")

                        End If

                    End If  'FINE MODIFICA DOCUMENTO <<<<

                Else
                    ' The user refused to keep articles whose quantity exceeds stock, so neither
                    ' the save nor the edit happened.
                    MessageBoxAutoClose.Show("Inserimento annullato" & vbCrLf &
                                             "Eliminare gli articoli sottoscorta dal documento", "attenzione")
                End If
            Else

                ' Same new/edit flow as above, used when the low-stock warning is switched off in
                ' the parameters, so ConsentiInserimento_ArticoliConGIacenzaInferiore is never
                ' asked.
                If Registra = True Then
                    '**************************************************
                    '16/08/2023 REGISTRAZIONE DOCUMENTO

                    If ModSQL_AggDocumenti.LimiteMaxInserimentoSuperato(Me.intTipoDocumento) = True Then

                        ' Same demo-limit stop as in the checked branch: no row is written.
                        MessageBox.Show("Hai superato il limite massimo di inserimento per la versione DEMO" & vbNewLine &
                                        "Per acquistare la versione completa contattare EvralixSoftware " & vbNewLine &
                                        "email: info@gestionale.examplesito web: http://www.gestionale.example",
                                         "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                        ' Browser start errors are ignored here too.
                        Try
                            Process.Start("http://www.gestionale.example")
                        Catch ex As Exception

                        End Try

                    Else

                        '****************************************************** OK
                        'Passo qui quando è OK inserimento. 

                        '************ 04-04*******
                        Dim intDatiRowsDG As Integer
                        ' An empty grid blocks the save before any number is assigned.
                        intDatiRowsDG = dgDettagli.RowCount

                        If intDatiRowsDG = 0 Then
                            ' The user is told there are no articles, and nothing is saved.
                            MessageBoxAutoClose.Show("Non sono presenti articoli! Impossibile salvare!", "attenzione")
                            Exit Sub
                        End If
                        '******************

                        'FUNZIONE SI REGISTRAZIONE DEL DOCUMENTO
                        RegistraNuovoDoc(Me.intTipoDocumento, _IDModPagDaScontrino)

                        '*****************************
                        intNumeroDoc = Trim(Me.txtNumDoc.Text) & Trim(Me.txtNumerazAnno.Text) & Trim(Me.cmbNr2.Text)

                        ' The setting is read under the literal form name "VBTouch_Screen". Empty
                        ' means ask, "SI" means open a new document automatically.
                        Dim mostraNewDOcAutoDOPORegistrazione As String = _VisStatoCampoTesto("NewDocDopoRegVBTouch", "VBTouch_Screen")

                        If VerificaLunghezzaNulla.Len2(mostraNewDOcAutoDOPORegistrazione) = 0 Then

                            If MessageBox.Show("Il documento è stato registrato con il numero: " & intNumeroDoc & vbCrLf & vbCrLf &
                                               "Vuoi impostare in automatico un nuovo documento dopo ogni registrazione? " & vbCrLf & vbCrLf &
                                               "La scelta può essere gestita cliccando sul tasto Configurazione.",
                                               "", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                                ' The answer is stored under the literal form name, so later reads
                                ' of "NewDocDopoRegVBTouch" find it.
                                Call _Agg_StatoCampoTesto("NewDocDopoRegVBTouch", "VBTouch_Screen", "SI")

                                NuovoDocumento()

                            Else
                                ' "NO" suppresses both the question and the automatic new document
                                ' on later saves.
                                Call _Agg_StatoCampoTesto("NewDocDopoRegVBTouch", "VBTouch_Screen", "NO")
                            End If
                        Else

                            ' The confirmation closes by itself; the question is not asked again.
                            MessageBoxAutoClose.Show("Il documento è stato registrato con il numero: " & intNumeroDoc, "attenzione")
                            ' Only "SI" triggers NuovoDocumento.
                            If mostraNewDOcAutoDOPORegistrazione = "SI" Then
                                'apri nuovo doc
                                NuovoDocumento()
                            End If
                        End If


                    End If

                Else

                    '**************************************************
                    '15/08/2023 MODIFICA DOCUMENTO
                    If Me.opzScontrinoOK.Checked = False Then
                        '*****************************************
                        'Confrma Modifica Documento
                        If MessageBox.Show("Confermi la modifica del Documento?", My.Application.Info.Title,
                                           MessageBoxButtons.YesNo,
                                           MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                            '*************************************************************
                            ModificaDoc()
                            '*****************************
                            intNumeroDoc = Trim(Me.txtNumDoc.Text) & Trim(Me.txtNumerazAnno.Text) & Trim(Me.cmbNr2.Text)
                            ' The displayed number is the concatenation of number, year suffix and
                            ' series as they stand after ModificaDoc.
                            MessageBoxAutoClose.Show("Il documento N° " & intNumeroDoc & " è stato modificato", "attenzione")

                        End If
                    Else
                        ' Edits are refused once the receipt option is checked for this sale.
                        MessageBoxAutoClose.Show("Scontrino già stampato per questa vendita!" & vbCrLf &
                                                 "Non è possibile modificare il documento", "attenzione")

                    End If

                End If  'FINE MODIFICA DOCUMENTO <<<<
            End If

        End If


    End Sub


    ''' <summary>
    ''' Returns True only when editing and the typed number already belongs to another document of
    ''' this type. For a new document a clash is not reported: the date is reset and a fresh number
    ''' is written into the boxes, and the function returns False. Likewise, a new document with no
    ''' clash falls through and returns the Boolean default, False.
    ''' </summary>
    Public Function VerificaEsistNumDoc(intIDTipoDOc As Integer) As Boolean

        Dim intIDDaModificare As Integer
        ' The ID of the document being edited is passed to the existence check; 0 is used for an
        ' unsaved document.
        If VerificaLunghezzaNulla.Len2(txtIDFattura.Text) = 0 Then
            intIDDaModificare = 0
        Else
            intIDDaModificare = CInt(txtIDFattura.Text)
        End If

        'FORMATTAZIONE NUMERO CHE VIENE INSERITO NEL DATABASE
        'NN/AA/X
        Dim strNum1 As String = Nothing
        Dim NumDoc As String
        ' An empty series box becomes Nothing; Trim(Nothing) gives "" when NumDoc is built.
        If VerificaLunghezzaNulla.Len2(cmbNr2.Text) = 0 Then
            strNum1 = Nothing
        Else
            strNum1 = Trim(cmbNr2.Text)
        End If

        Dim strNum2 As String = Trim(txtNumerazAnno.Text)
        Dim strNum0 As String = Trim(txtNumDoc.Text)

        ' The stored number is number + year suffix + series, e.g. "15" & "/<year>" & "B" gives
        ' "15/<year>B". With no series it is just "15/<year>".
        NumDoc = strNum0 & strNum2 & Trim(strNum1)

        ' New documents are checked with ID 0 and True; edits pass their own ID and False,
        ' together with intAnnoDocumento.
        If Me.Registra = True Then

            'Se E' una NUOVA DOC 
            If _VerificaNumerazioneEsistente(NumDoc, 0, Me.intTipoDocumento, True, intAnnoDocumento) > 0 Then

                ' On a clash the document date becomes DataNow.Date, and the year is taken from it
                ' before a new number is requested, so number and year suffix agree.
                DataDocumento = DataNow.Date
                Me.DataDoc.Text = DataDocumento
                intAnnoDocumento = DataDocumento.Year
                ' The new number is requested for the current year, the series and the type passed
                ' in, which may differ from Me.intTipoDocumento used in the check above.
                txtNumDoc.Text = SQL_NuovoNumeroDoc(intAnnoDocumento, strNum1, intIDTipoDOc)
                ' The suffix is rebuilt as "/" plus the year, the format NumDoc expects.
                txtNumerazAnno.Text = Trim("/" & intAnnoDocumento)

                VerificaEsistNumDoc = False
            Else
                'Quindi è una NUOVA VENDITA e devo controllare con gli altri documenti
            End If
        Else
            'Se E' una MODIFICA
            If _VerificaNumerazioneEsistente(NumDoc, intIDDaModificare, Me.intTipoDocumento, False, intAnnoDocumento) > 0 Then
                'E' la modifica di una VENDITA 
                MessageBoxAutoClose.Show("Il Numero Documento " & Trim(Me.txtNumDoc.Text) & Trim(Me.txtNumerazAnno.Text) & Trim(Me.cmbNr2.Text) & " è già esistente!" & vbCrLf &
                         vbCrLf & "E' necessario assegnare un altro numero" & vbCrLf, "attenzione")
                ' Focus goes to the number box so the user can type a different number.
                txtNumDoc.Focus()
                ' True tells the caller the number must be changed before the edit can continue.
                VerificaEsistNumDoc = True
            Else
                ' No other document of this type has the number, so the edit may go on.
                VerificaEsistNumDoc = False
            End If
        End If

    End Function

    ''' <summary>
    ''' Checks every stock-unloading grid row against current stock. If any row's quantity exceeds
    ''' it, the user decides whether to go on. The answer is also kept in the field InserisciOk. Any
    ''' exception shows an error box and returns False, which the caller treats as a refusal.
    ''' </summary>
    Public Function ConsentiInserimento_ArticoliConGIacenzaInferiore() As Boolean
        Try
            ' The Collection collects article descriptions with no key, so the same article on two
            ' rows is listed twice.
            Dim listaControlli As New Collection
            Dim strElencoArt As String = ""

            listaControlli.Clear()

            ' Every row is scanned, including hidden ones; only the placeholder new row is skipped
            ' below.
            For nRow = 0 To dgDettagli.RowCount - 1
                ' The empty row the grid offers for typing is not an article and is skipped.
                If dgDettagli.Rows(nRow).IsNewRow Then Continue For

                Dim idArticolo As Integer = DbInteger(dgDettagli(nCol_IDarticolo, nRow).Value)
                Dim qtaRigaDoc As Decimal = DbDecimal(dgDettagli(nCol_Quantità, nRow).Value)

                ' The warehouse is read per row from "colIDMagazzino", so each row is checked
                ' against its own warehouse, not the header combo.
                Dim magazzinoRiga As Integer = DbInteger(dgDettagli("colIDMagazzino", nRow).Value)

                Dim descrArticolo As String = SafeText(dgDettagli(nCol_Descrizione, nRow).Value).Trim()
                Dim idTipologia As Integer = DbInteger(dgDettagli(ncol_IDTipologiaArt, nRow).Value)
                Dim taglia As String = SafeText(dgDettagli(ncol_Taglia, nRow).Value).Trim()
                Dim colore As String = SafeText(dgDettagli(ncol_Colore, nRow).Value).Trim()
                Dim serialeLotto As String = SafeText(dgDettagli(ncol_SerialeLotto, nRow).Value).Trim()

                ' Lot dates may be empty, so they are passed as nullable dates to the stock query.
                Dim dataScadLotto As Date? = ToNullableDate(dgDettagli(ncol_DataScadLotto, nRow).Value)
                Dim dataProdLotto As Date? = ToNullableDate(dgDettagli(nCol_DataProdLotto, nRow).Value)
                Dim idFornitore As Integer = DbInteger(dgDettagli(ncol_IdFornRif, nRow).Value)

                ' Rows that do not unload stock never reduce availability and are not checked.
                Dim scaricaMagazzino As Boolean = DbBoolean(dgDettagli(nCol_ScaricaMagazzino, nRow).Value)

                If scaricaMagazzino = True Then


                    ' Stock is fetched per row, narrowed by warehouse, typology, size, colour,
                    ' lot, lot dates and supplier; the current document ID field intIDFattura is
                    ' passed too.
                    Dim giacenzaAttuale As Decimal = CDec(SQL_RicavaGiacenzaArticoloPerTipologiaArt(idArticolo, magazzinoRiga, idTipologia, taglia, colore, serialeLotto, dataScadLotto, dataProdLotto, idFornitore, intIDFattura))

                    ' A row is short only when its quantity is strictly greater than stock and it
                    ' has a real article ID. For example, quantity 3 with stock 2 is listed, while
                    ' 2 with stock 2 is not, and a free row with ID 0 never is.
                    If qtaRigaDoc > giacenzaAttuale AndAlso idArticolo <> 0 Then
                        listaControlli.Add(descrArticolo, Nothing, Nothing, Nothing)
                    End If

                End If
            Next

            ' An empty list means no shortage; the method answers True without asking.
            If listaControlli.Count <> 0 Then
                ' qui è KO PER inserimento Prodotto sottoscorta

                For Each articoloInScorta In listaControlli
                    ' Builds one description per line for the message box.
                    strElencoArt = strElencoArt & SafeText(articoloInScorta) & vbCrLf
                Next

                If MessageBox.Show(
            "Sono presenti articoli con giacenza inferiore alla quantità inserita:" & vbCrLf & vbCrLf &
            strElencoArt & vbCrLf & "Vuoi inserire comunque il documento?",
            "Attenzione: giacenza insufficiente",
                MessageBoxButtons.YesNo,
                MessageBoxIcon.Question) = DialogResult.Yes Then

                    ' The choice is stored in InserisciOk as well as returned.
                    InserisciOk = True
                Else
                    InserisciOk = False
                End If

            Else
                InserisciOk = True
            End If

            Return InserisciOk

        Catch ex As Exception
            ' The exception message is shown to the user, and the method answers False so nothing
            ' is saved.
            MessageBox.Show(
        "Errore durante il controllo delle giacenze." & vbCrLf &
        "Dettaglio errore: " & ex.Message,
        "Errore giacenze",
        MessageBoxButtons.OK,
        MessageBoxIcon.Error)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Writes 0, 1, 2… into Col_nPos for every grid row in display order, so the saved detail
    ''' positions are consecutive even after rows were deleted or moved.
    ''' </summary>
    Private Sub Update_nPos_inRow()


        ' The counter starts at the Integer default 0 and the loop stops when it reaches RowCount.
        Dim icontaRow As Integer
        Dim nPos As Integer = 0

        'AGGIORNO IN TUTTA LA GRID LE COLONNE nPos
        Do While icontaRow <> dgDettagli.RowCount
            ' Three rows get nPos 0, 1 and 2.
            dgDettagli.Item("Col_nPos", icontaRow).Value = nPos
            nPos = nPos + 1
            icontaRow = icontaRow + 1
        Loop

    End Sub


    ''' <summary>
    ''' Saves a new document. The steps run in a fixed order: renumber rows, read every field from
    ''' the form, replace a clashing number, write the header, read back its new ID, then write
    ''' details, payments, settlement date and included-document references. Finally it opens
    ''' printing for type 2, refreshes the archive and switches the screen to edit mode. Details and
    ''' payments need the ID read back after the header insert, so their order cannot change.
    ''' </summary>
    Public Sub RegistraNuovoDoc(intIDTipoDoc As Integer, _IDpagamDaScontrino As Integer)

        '17/03/2023 Aggiorno numerazione in DataGRid!
        Update_nPos_inRow()

        '***********************************************
        'RECUPERO TUTTE LE VARIABILI
        '****************************
        Dim NumDoc As String

        ' The picker's date without time is used both as the document date and the user date.
        Dim DataSelezionata As Date = DataDoc.Value.Date
        Dim DataUserSelezionata As Date = DataDoc.Value.Date

        ' DataSql is a text form of the date, used in the header insert and in the payment
        ' description.
        Dim DataSql As String = DataPerDescrizione(DataSelezionata)
        Dim DataUserSql As String = DataPerDescrizione(DataUserSelezionata)

        ' The document year comes from the picked date, not from today.
        intAnnoDocumento = DataSelezionata.Year

        'FORMATTAZIONE NUMERO CHE VIENE INSERITO NEL DATABASE
        'NN/AA/X
        Dim strNum1 As String
        ' An empty series box yields Nothing, so the series is empty in NumDoc.
        If VerificaLunghezzaNulla.Len2(cmbNr2.Text) = 0 Then
            strNum1 = Nothing
        Else
            strNum1 = Trim(cmbNr2.Text)
        End If

        Dim strNum2 As String = Trim(txtNumerazAnno.Text)
        Dim CLI_Tassabile As String
        ' Type 2 always takes a freshly generated number rather than the typed one, and is marked
        ' "FACC" in CLI_Tassabile. Other types use the number in txtNumDoc and an empty
        ' CLI_Tassabile.
        If intIDTipoDoc = 2 Then
            NumDoc = Trim(SQL_NuovoNumeroDoc(intAnnoDocumento, strNum1, intIDTipoDoc)) & strNum2 & Trim(strNum1)
            CLI_Tassabile = "FACC"
        Else
            CLI_Tassabile = ""
            NumDoc = Trim(Me.txtNumDoc.Text) & strNum2 & Trim(strNum1)
        End If


        ' The time is built zero-padded (Mono parses the picker text exactly), "09:05:03". It is shown in
        ' dteOra and saved from that box's text.
        Dim strOra As Date = Now
        Dim StrHour As String = strOra.Hour.ToString("00")
        Dim strMin As String = strOra.Minute.ToString("00")
        Dim strSecond As String = strOra.Second.ToString("00")
        dteOra.Text = StrHour & ":" & strMin & ":" & strSecond

        Dim strOraSql As String = dteOra.Text
        ' The customer ID box must hold an integer here; CInt fails on empty or non-numeric text.
        intIDCliente = CInt(txtIDCliente.Text)
        '**********************************************************

        Dim intIDPagamento As Integer
        ' A positive payment ID passed from the receipt path wins over the combo, and the combo is
        ' set to it so the screen matches what is saved.
        If _IDpagamDaScontrino > 0 Then
            'arrivo qui qupanod emetto ancnhe lo scontrino dopo la registrazione docuemtno
            intIDPagamento = _IDpagamDaScontrino
            cmbPagamento.SelectedValue = intIDPagamento
        Else
            ' With no payment chosen, ID 0 is saved.
            If VerificaLunghezzaNulla.Len2(cmbPagamento.Text) = 0 Then
                intIDPagamento = 0
            Else
                intIDPagamento = CInt(cmbPagamento.SelectedValue)
            End If
        End If
        Dim ScontoTot As Single
        ' An empty discount label counts as zero discount.
        If VerificaLunghezzaNulla.Len2(lblScontoTot.Text) = 0 Then
            ScontoTot = 0
        Else
            ScontoTot = CSng(lblScontoTot.Text)
        End If

        Dim NotePiede As String
        If VerificaLunghezzaNulla.Len2(cmbNotePieDiPagina.Text) = 0 Then
            NotePiede = ""
        Else
            NotePiede = Trim(cmbNotePieDiPagina.Text)
        End If

        ' Currency value, exchange and special percentage are always 0 for this screen, and
        ' NumScontoSpecial is always 100.
        Dim ValutaImporto As Decimal = 0
        Dim CambioImporto As Decimal = 0

        Dim PercSpecial As Single = 0
        Dim NumScontoSpecial As Single = 100

        Dim BitSaldato As Boolean
        Dim decDaSaldare As Decimal

        If VerificaLunghezzaNulla.Len2(txtDaSaldare.Text) = 0 Then
            decDaSaldare = 0
        Else
            decDaSaldare = CDec(txtDaSaldare.Text)
        End If

        ' The document counts as settled when the amount still due is zero or negative. For
        ' example, 0 or -2.00 give True, while 12.50 gives False.
        If decDaSaldare <= 0 Then
            BitSaldato = True
        Else
            BitSaldato = False
        End If

        ' Taxable, VAT and total boxes must hold numbers, because CDec has no empty-text guard
        ' here. The ceded total always equals the VAT-inclusive total.
        Dim ImponibileTot As Decimal = CDec(txtTotImponibile.Text)
        Dim IvaTot As Decimal = CDec(txtTotIVA.Text)
        Dim TotDOCIvato As Decimal = CDec(lblTotIvato.Text)
        Dim TotDOCCeduto As Decimal = TotDOCIvato

        Dim PremiTot As Decimal


        ' This value from the box is later overwritten by SQL_RicavaIDTipologia for the customer,
        ' so the customer's stored typology is what is saved.
        Dim intIDTipologiaSoggetto As Integer
        If VerificaLunghezzaNulla.Len2(txtIDTipologiaSoggetto.Text) = 0 Then
            intIDTipologiaSoggetto = 0
        Else
            intIDTipologiaSoggetto = CInt(txtIDTipologiaSoggetto.Text)
        End If

        '*************************
        'TIPO CONTATTO
        '*************************
        Dim intIDTipoContatto As Integer
        If VerificaLunghezzaNulla.Len2(txtTipoContatto.Text) = 0 Then
            ' Assigning Nothing to an Integer stores 0, so an empty contact-type box saves 0.
            intIDTipoContatto = Nothing
        Else
            intIDTipoContatto = CInt(txtTipoContatto.Text)
        End If


        'DETTAGLI XPagamenti
        Dim ContanteD As Decimal
        ' Empty cash, change and paid boxes are saved as 0.
        If VerificaLunghezzaNulla.Len2(txtContante.Text) = 0 Then
            ContanteD = CDec(0)
        Else
            ContanteD = CDec(txtContante.Text)
        End If
        Dim RestoD As Decimal
        If VerificaLunghezzaNulla.Len2(txtResto.Text) = 0 Then
            RestoD = CDec(0)
        Else
            RestoD = CDec(txtResto.Text)
        End If
        Dim TotSaldato As Decimal
        If VerificaLunghezzaNulla.Len2(txtSaldato.Text) = 0 Then
            TotSaldato = CDec(0)
        Else
            TotSaldato = CDec(txtSaldato.Text)
        End If


        '*************************
        'VALORIZZO CON I DATI DEL CLEINTE
        '*************************
        intIDTipologiaSoggetto = SQL_RicavaIDTipologia(intIDCliente)


        Dim CLI_Soggetto As String
        ' With the free-customer option checked, the hand-typed name is saved instead of the
        ' selected customer's name.
        If checkClienteLibero.Checked = True Then
            CLI_Soggetto = Trim(txtClienteManuale.Text)
        Else
            CLI_Soggetto = Trim(txtCliente.Text)
        End If
        Dim CLI_Indirizzo As String = Trim(txtIndirizzo_D.Text)
        Dim CLI_Citta As String = Trim(txtCittà_D.Text)
        Dim CLI_Provincia As String = Trim(txtProvincia_D.Text)
        Dim CLI_Cap As String = Trim(txtCap_D.Text)
        Dim CLI_Nazione As String = Trim(cmbNazione_D.Text)
        Dim CLI_PIVA As String = Trim(txtPIVA_D.Text)
        Dim CLI_CF As String = Trim(txtCF_D.Text)
        ' Email, web and phone fields are always saved empty from this screen.
        Dim CLI_Email As String = ""
        Dim CLI_IndirizzoWEB As String = ""
        Dim CLI_contattoTEL As String = ""
        Dim CLI_contattoFax As String = ""
        Dim CLI_contattoCell As String = ""
        Dim CLI_contattoEmail As String = ""
        Dim AnagAgg As Integer = 0 'AGGIUNTO  21/12/2020

        ' The document number box must hold an integer. This value may be replaced below when the
        ' number already exists.
        Dim intNumFattAcc As Integer = CInt(Trim(Me.txtNumDoc.Text))

        Dim modPagamento As String = Trim(Me.cmbPagamento.Text)

        ' When a payment ID is known and its description is found in TabModalitaPagamento, that
        ' description replaces the combo text; otherwise the combo text is kept.
        If intIDPagamento > 0 Then
            Dim descrPagamentoDb As String = SafeText(VariabiliGlobali.cl.sqlScalar_str("SELECT descrizione FROM TabModalitaPagamento WHERE IDModPagamento = " & intIDPagamento)).Trim()
            If VerificaLunghezzaNulla.Len2(descrPagamentoDb) > 0 Then
                modPagamento = descrPagamentoDb
            End If
        End If

        Dim intBancaID As Integer

        'SPEDIZIONE MERCE DEST DIVERSO
        Dim SPD_MEZZO As String = ""
        Dim SPD_Causale As String = ""
        Dim SPD_Porto As String = ""
        Dim SPD_Vettore As String = ""
        Dim SPD_Annotazioni As String = ""
        Dim SPD_dataSped As String = ""

        Dim intIDMagazzino As Integer = 0

        Dim CLI_Rivalsa_TP As String = ""
        Dim CLI_Rivalsa_TPPeso As String = ""
        Dim CLI_Rivalsa_TPCommento As String = ""
        Dim codiceRiordino As String = ""

        Dim valoreMarketing As Integer = 0

        Dim Totale_x_CostoArt As Decimal = 0

        Dim Totale_x_Costo_dgDettagli As Decimal
        ' Cost, margin and sold totals default to 0 when their boxes are empty.
        If VerificaLunghezzaNulla.Len2(txtTotCosto.Text) = 0 Then
            Totale_x_Costo_dgDettagli = 0
        Else
            Totale_x_Costo_dgDettagli = CDec(txtTotCosto.Text)
        End If

        Dim Totale_x_Ricavo_dgDettagli As Decimal
        If VerificaLunghezzaNulla.Len2(txtTotRicavo.Text) = 0 Then
            Totale_x_Ricavo_dgDettagli = 0
        Else
            Totale_x_Ricavo_dgDettagli = CDec(txtTotRicavo.Text)
        End If


        Dim Totale_x_Venduto_dgDettagli As Decimal
        If VerificaLunghezzaNulla.Len2(txtTotVenduto.Text) = 0 Then
            Totale_x_Venduto_dgDettagli = 0
        Else
            Totale_x_Venduto_dgDettagli = CDec(txtTotVenduto.Text)
        End If

        Dim Tot_x_PercRicavo_dgDettagli As Decimal
        ' The percent sign is removed before conversion, e.g. "25%" becomes 25.
        If VerificaLunghezzaNulla.Len2(txtTotPercRIcavo.Text) = 0 Then
            Tot_x_PercRicavo_dgDettagli = 0
        Else
            Tot_x_PercRicavo_dgDettagli = CDec(Replace(Me.txtTotPercRIcavo.Text, "%", ""))
        End If

        Dim noteGen As String = Trim(txtNoteGeneriche.Text)

        Dim titolo As String = ""
        Dim dataScadenzaOfferta As Date? = Nothing
        Dim dataNascitaCliente As Date? = Nothing

        ' The field bitScontrinoEmesso mirrors the receipt option and is saved in the header.
        If Me.opzScontrinoOK.Checked = True Then
            bitScontrinoEmesso = True
        Else
            bitScontrinoEmesso = False
        End If

        ' Only an exact result of 1 from the existence check triggers renumbering. The new number
        ' is written into txtNumDoc, and NumDoc is rebuilt from the boxes so the saved and
        ' displayed numbers agree.
        If _VerificaNumerazioneEsistente(NumDoc, 0, intIDTipoDoc, True, intAnnoDocumento) = 1 Then

            intNumFattAcc = SQL_NuovoNumeroDoc(intAnnoDocumento, strNum1, intIDTipoDoc)
            txtNumDoc.Text = intNumFattAcc
            NumDoc = Trim(txtNumDoc.Text) & Trim(txtNumerazAnno.Text) & Trim(strNum1)

        End If

        Dim strIdentifNumeroCassa As String


        ' The cash-register identifier is saved in the header and used again to find the ID of the
        ' row just inserted.
        strIdentifNumeroCassa = Trim(_IdentificativoCASSA())

        '-----------------
        'TABELLA ANAG CLIENTE
        '************************************
        'AGGIUNEI 01/10/2019***
        Dim intIDcategoriaCliente As Integer
        ' The customer's category is read from the database and saved with the document.
        intIDcategoriaCliente = SQL_RecuperaIDCategoriaCliente(intIDCliente)
        '****************************************


        'DECLARE_______________________________________________________
        Dim bitCodeRewardSaldoRicaricato As Boolean = False
        Dim bitCodeRewardPuntiFedelta As Boolean = False
        Dim idDestinDiversaFattura As Integer = 0

        ' Empty bank and warehouse boxes save 0; otherwise the bank ID box must be numeric and the
        ' warehouse combo must have a numeric selected value.
        If VerificaLunghezzaNulla.Len2(txtIDBancaNs.Text) = 0 Then
            intBancaID = 0
        Else
            intBancaID = CInt(txtIDBancaNs.Text)
        End If

        If VerificaLunghezzaNulla.Len2(cmbMagazzino.Text) = 0 Then
            intIDMagazzino = 0
        Else
            intIDMagazzino = CInt(cmbMagazzino.SelectedValue)
        End If

        Dim DataFattAcc As String = ""
        Dim ScadenzaFattAcc As String = ""
        Dim CLI_EmailDestinatario As String = ""
        Dim statoNotificaEmail As String = ""
        Dim statoRisposta As String = ""
        Dim tipoDiScontrinoEmesso As String = ""

        '*************************************
        'veicolo del cliente
        Dim ClienteMarcaAuto As String = ""
        Dim ClienteModelloAuto As String = ""
        Dim ClienteTarga As String = ""
        Dim ClienteKMPercorsi As String = ""
        Dim ClienteTelaio As String = ""
        Dim ClienteIDVeicolo As Integer

        '*************************************

        '*****************************************************************
        'Veicolo Cliente
        '*****************************************************************
        If VerificaLunghezzaNulla.Len2(txtIDVeicoloCliente.Text) = 0 Then
            ' A sale with no selected vehicle saves vehicle ID 0, but make, model, plate, km and
            ' chassis are still saved from whatever the boxes hold.
            ClienteIDVeicolo = 0

        Else
            ClienteIDVeicolo = CInt(txtIDVeicoloCliente.Text)

        End If
        ClienteMarcaAuto = Trim(cmbMarca.Text)
        ClienteModelloAuto = Trim(txtModelloAuto.Text)
        ClienteTarga = Trim(txtTarga.Text)
        ClienteKMPercorsi = Trim(txtKMPercorsi.Text)
        ClienteTelaio = Trim(txtTelaio.Text)
        '*******************************************************************

        Dim valoContrDONO As Boolean = 0
        ' Delivery and queue fields and the registration ID are always saved empty or 0.
        Dim txtConsegnatoSpediz As String = ""
        Dim AccodataGen As String = ""
        Dim AccodataSpedito As String = ""
        Dim IDcontrREG As Integer = 0

        ' Inserts the document header; argument order must match
        ' ModSQL_AggDocumenti.SQL_RegistraNuovoDoc exactly, as most values are positional.
        ModSQL_AggDocumenti.SQL_RegistraNuovoDoc(intIDTipoDoc, CLI_Tassabile, intIDCliente, intIDTipoContatto, intIDTipologiaSoggetto, CLI_Soggetto, CLI_Indirizzo, CLI_Citta, CLI_Provincia, CLI_Cap, CLI_Nazione, CLI_PIVA, CLI_CF, CLI_Email, CLI_IndirizzoWEB, CLI_contattoTEL, CLI_contattoFax, CLI_contattoCell, CLI_contattoEmail, AnagAgg, intNumFattAcc, strNum1, NumDoc, intAnnoDocumento, DataSql, modPagamento, SPD_MEZZO, SPD_Causale, SPD_Porto, SPD_Vettore, SPD_Annotazioni, SPD_dataSped, ScontoTot, ImponibileTot, IvaTot, TotDOCIvato, TotDOCCeduto, CLI_Rivalsa_TP, noteGen, DataUserSelezionata, CLI_Rivalsa_TPPeso, intIDPagamento, VariabiliGlobali.intIDUtenteConnesso, valoreMarketing, CLI_Rivalsa_TPCommento, ValutaImporto, CambioImporto, NotePiede, Totale_x_Costo_dgDettagli, Totale_x_Ricavo_dgDettagli, PercSpecial, NumScontoSpecial, Totale_x_CostoArt, ContanteD, RestoD, TotSaldato, decDaSaldare, PremiTot, BitSaldato, codiceRiordino, dataNascitaCliente, titolo, dataScadenzaOfferta, strIdentifNumeroCassa, strOraSql, bitScontrinoEmesso, intIDcategoriaCliente, bitCodeRewardSaldoRicaricato, bitCodeRewardPuntiFedelta, idDestinDiversaFattura,
                                                  DataFattAcc, ScadenzaFattAcc, CLI_EmailDestinatario, statoNotificaEmail, statoRisposta, tipoDiScontrinoEmesso, ClienteIDVeicolo, ClienteMarcaAuto, ClienteModelloAuto, ClienteTarga, ClienteKMPercorsi, ClienteTelaio, intBancaID, Nothing, Nothing, valoContrDONO, Totale_x_Venduto_dgDettagli, Tot_x_PercRicavo_dgDettagli, opzInsPrzIvato.Checked, "", "", "", "", "", txtConsegnatoSpediz, AccodataGen, AccodataSpedito, IDcontrREG, "")

        Dim strDescTipoDoc As String = ""
        strDescTipoDoc = ModSQL_AggDocumenti.DSFiltraDescrDocumento(intIDTipoDoc)

        ' The payment description names the document type, number, customer and date, e.g. "<type>
        ' N° 15/<year>B (<customer>)  - del <date>".
        Dim subDescr As String = strDescTipoDoc & " N° " & NumDoc & " (" & Trim(txtCliente.Text) & ")  - del " & DataSql
        '**************************
        intIDFattura = SQL_UltimoIDDocRegistrato(intIDTipoDoc, strIdentifNumeroCassa)

        ' The new ID is read back as the last document of this type for this cash register and
        ' shown in the box. From here on, details, payments and later edits refer to it.
        txtIDFattura.Text = intIDFattura

        'QUI MI SCRIVO LA MODALITà WEB IN EVRALIXONLINE DOVE HO IL NUMERO DOC E IL TOTALE
        If VariabiliGlobali.bitModalitàWeb = True Then
            ' In web mode the number, date, customer, type and year are also written to the remote
            ' numbering table through myServiceEvraLix.
            VariabiliGlobali.myServiceEvraLix.SQl_InsertInTabNumerazioneDoc(CInt(Trim(txtNumDoc.Text)), strNum1, NumDoc, DataSql, "", Nothing, intIDCliente, "", Nothing, intTipoDocumento, intAnnoDocumento)
        End If

        ' Details and payments are written only after the header ID is known, because both take it
        ' as their key.
        ScriviNeiDettagli(intIDFattura, intIDTipoDoc)
        ScriviNeiPagamenti(intIDFattura, intIDTipoDoc, subDescr)


        ' PRIMA DI scrivereRifDocIncluso si scrive nella tabella DATIDOCUMENTI il totale e il saldo

        '<<<<<<<<<<<<<<<<< AGGIORNA DATASALDAMENTO NELLA TABELLA DATI DOCUMENTI

        Dim formattedDate As Date? = Nothing

        ' Settlement date text is taken from the date box; empty text and the unfilled mask shapes
        ' "/  /" and "__/__/____" mean no date.
        Dim valoreInput As String = txtDataSaldoDoc.Text.Trim()

        ' Any other text must parse as a date. A valid one keeps only its date part; an invalid
        ' one shows an error and returns at once.
        If valoreInput <> "" AndAlso valoreInput <> "/  /" AndAlso valoreInput <> "__/__/____" Then
            Dim parsedDate As Date
            If Date.TryParse(valoreInput, parsedDate) Then
                formattedDate = parsedDate.Date ' Solo data, senza ora
            Else
                MessageBox.Show("Data saldo documento non valida.", "Errore data", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' Leaving here skips the total and date update, the included-document references,
                ' the type 2 print choice and the archive refresh. The header, details and payments
                ' are already written, so the screen switches to edit mode first.
                Registra = False
                btnRegistra.Text = "Modifica"
                Exit Sub
            End If
        End If

        ' Writes the ceded total and the settlement date, or no date, into the document row.
        SQL_AggiornaDataSaldoTotNeiDoc(intIDFattura, TotDOCCeduto, formattedDate)

        ' FINE AGGIORNA LA TABELLA DATIDOCUMENTI

        ScriviRifDocIncluso(intIDFattura, intTipoDocumento)

        ' Only type 2 documents open the print choice screen straight after saving.
        If intIDTipoDoc = 2 Then
            Call AperturaForm.ApriSceltaStampaFattDaVB(Me, NumDoc, intIDFattura)
        End If


        ' If the archive window is open, its list is refreshed through this form's Owner. Any
        ' error, such as an owner of another type, is ignored, so the save still completes.
        Try
            If VerificaFormAperto("ArchivioDocumenti") = True Then
                DirectCast(Me.Owner, ArchivioDocumenti).FiltraRecord()
            End If
        Catch ex As Exception

        End Try

        'inserisci modifica
        Registra = False
        ' The screen now holds a saved document, so the next press of the button edits it instead
        ' of inserting again.
        btnRegistra.Text = "Modifica"

    End Sub

End Class

Partial Public Class Form_Pagamento
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Appends one instalment row to the dgRatePagamenti grid of the form that owns this window,
    ''' and the document type code in txtIDTipoDoc decides which form type that owner is taken to
    ''' be. Every value is first gathered from this window's controls: dates, amount, entry and exit
    ''' flags, bank ids, the cheque-deposit date and the cashed flag. Then one branch per owner type
    ''' writes the same set of named columns into the owner's grid and refreshes it. A row marked as
    ''' settled gets its payment date and the full amount as paid; otherwise the paid amount is 0
    ''' and the whole instalment stays as residual. A settled deposit also raises the owner's
    ''' txtAcconto and txtSaldato totals, and any exception ends in an error message box instead of
    ''' reaching the caller.
    ''' </summary>
    Public Sub InserisciPagamento()
        Try
            ' RataSaldata follows opzRataSaldata and is written to dgSaldato. EntrataPositiva and
            ' UscitaNegativa copy the two direction options, so each row records which way the
            ' money moves.
            Dim RataSaldata, EntrataPositiva, UscitaNegativa As Boolean
            Dim ImportoRata, ImportoSaldato, ImportoResiduo As Decimal
            Dim Tipo As Integer
            ' Declared as Object rather than Date so they can hold whatever
            ' ValoreDataGridDaNullable returns, both for an empty picker and for a real date, and
            ' pass it straight into grid cells.
            Dim DataRata, DataPag As Object
            Dim IDBancaAziendaLng As Integer
            Dim IDContoCustomLng As Integer
            ' Cheque deposit date. It stays Nothing unless TryLeggiDataVersamentoAssegno fills it,
            ' so a row can carry no deposit date at all.
            Dim DatiVersamentoAssegni As Nullable(Of Date)

            ' A deposit (bitAcconto) is dated by its payment date, because it is already paid. An
            ' ordinary instalment is dated by its due date from dteDataScadenza.
            If bitAcconto = True Then
                DataRata = ValoreDataGridDaNullable(Mod_SqlDataHelper.DataDaDateTimePicker(dteDataPagamento))
            Else
                DataRata = ValoreDataGridDaNullable(Mod_SqlDataHelper.DataDaDateTimePicker(dteDataScadenza))
            End If


            ' Always read, but stored in dgDataPagamento only when the row is marked settled.
            ' Unsettled rows get Nothing in that cell instead.
            DataPag = ValoreDataGridDaNullable(Mod_SqlDataHelper.DataDaDateTimePicker(dteDataPagamento))
            ' The company bank id reaches the row only when cmbAccreditoIn reads Banca. Every
            ' other choice writes 0, so a leftover value in txtIDBancaNs has no effect then.
            IDBancaAziendaLng = DbInteger(txtIDBancaNs.Text)
            IDContoCustomLng = DbInteger(txtIDConto.Text)
            ' Tipo chooses which owner form type receives the row below. A code matching none of
            ' the branches writes nothing and shows no message.
            Tipo = DbInteger(txtIDTipoDoc.Text)
            ' Both options are copied as they are. If neither is checked, both dgEntrata and
            ' dgUscita get False.
            EntrataPositiva = opzEntrata.Checked
            UscitaNegativa = opzUscita.Checked

            ' Empty amount text gives 0 directly, so DbDecimal is only called on text that has
            ' something in it.
            If VerificaLunghezzaNulla.Len2(txtImportoRataPagato.Text) = 0 Then
                ImportoSaldato = 0
            Else
                ImportoSaldato = DbDecimal(txtImportoRataPagato.Text)
            End If

            ' The instalment amount is the amount typed in the paid box. It is copied before the
            ' branches because ImportoSaldato may later be reset to 0 while ImportoRata must keep
            ' the typed value.
            ImportoRata = ImportoSaldato

            ' ── Acquisizione dati versamento assegni ──
            DatiVersamentoAssegni = Nothing
            ' Starts as False, so any payment that is not by cheque always stores an uncashed flag
            ' whatever chkAssegnoIncassato shows. Only a cheque payment, as PagamentoConAssegno
            ' decides, takes the checkbox value.
            Dim AssegnoIncassato As Boolean = False
            ' Runs before any owner grid is touched. When the cheque-deposit date cannot be read,
            ' the method leaves at once and the owner's grid and totals stay unchanged.
            If Not TryLeggiDataVersamentoAssegno(DatiVersamentoAssegni) Then Exit Sub

            ' ── AssegnoIncassato: spunta manuale solo per pagamenti con assegno ──
            If PagamentoConAssegno() Then AssegnoIncassato = chkAssegnoIncassato.Checked

            ' Converted once here so every branch below stores the same cell value in
            ' ColDataVersAssegni, whether or not a deposit date was given.
            Dim ValoreVersAssegni As Object = ValoreDataGridDaNullable(DatiVersamentoAssegni)
            ' Index of the row to fill. A branch that appends a row sets it to the grid's RowCount
            ' just before Rows.Add, so with 3 existing rows the new row is index 3.
            Dim RigaDG As Integer = 0

            ' Codes 2, 12 and 7 share the Form_Documenti owner. Each CType below throws
            ' InvalidCastException when the owner is a different form, and the Catch turns that
            ' into the error message.
            If Tipo = 2 Or Tipo = 12 Or Tipo = 7 Then 'PREVENTIVO DI VENDITA   
                RigaDG = CType(Me.Owner, Form_Documenti).dgRatePagamenti.RowCount
                ' Added after RowCount is read so that RigaDG points at the row just appended.
                ' Reading RowCount after Rows.Add would give an index one past the new row.
                CType(Me.Owner, Form_Documenti).dgRatePagamenti.Rows.Add()
                CType(Me.Owner, Form_Documenti).dgRatePagamenti.Item("dgIDModPagamento", RigaDG).Value = intIDmodPagamento
                CType(Me.Owner, Form_Documenti).dgRatePagamenti.Item("dgDataRata", RigaDG).Value = DataRata
                CType(Me.Owner, Form_Documenti).dgRatePagamenti.Item("dgImportoRata", RigaDG).Value = ImportoRata
                CType(Me.Owner, Form_Documenti).dgRatePagamenti.Item("dgDescrizionePagamento", RigaDG).Value = Trim(txtModPagamento.Text)
                CType(Me.Owner, Form_Documenti).dgRatePagamenti.Item("dgEntrata", RigaDG).Value = EntrataPositiva
                CType(Me.Owner, Form_Documenti).dgRatePagamenti.Item("dgUscita", RigaDG).Value = UscitaNegativa
                ' Stores on the row the deposit flag and the document code that chose this branch,
                ' next to the document description from txtDescrizioneDOc.
                CType(Me.Owner, Form_Documenti).dgRatePagamenti.Item("dgAcconto", RigaDG).Value = bitAcconto
                CType(Me.Owner, Form_Documenti).dgRatePagamenti.Item("dgTipoDocumento", RigaDG).Value = Tipo
                CType(Me.Owner, Form_Documenti).dgRatePagamenti.Item("dgDescrizioneDoc", RigaDG).Value = Trim(txtDescrizioneDOc.Text)
                ' A settled row stores its payment date and counts the whole amount as paid.
                ' Example: 200 typed and settled gives saldato 200 and residual 0; the same 200
                ' left unsettled gives saldato 0 and residual 200.
                If opzRataSaldata.Checked = True Then
                    RataSaldata = True
                    CType(Me.Owner, Form_Documenti).dgRatePagamenti.Item("dgDataPagamento", RigaDG).Value = DataPag
                    If bitAcconto = True Then
                        ' The owner totals grow only for a settled deposit. Each is increased from
                        ' its own current text: with txtAcconto at 100 and 50 paid, it becomes
                        ' 150, formatted with SQL_intNumDecTotDoc decimals. An unsettled deposit
                        ' or a settled ordinary instalment leaves both totals alone.
                        CType(Me.Owner, Form_Documenti).txtAcconto.Text = FormatNumber(DbDecimal(CType(Me.Owner, Form_Documenti).txtAcconto.Text) + ImportoSaldato, SQL_intNumDecTotDoc)
                        CType(Me.Owner, Form_Documenti).txtSaldato.Text = FormatNumber(DbDecimal(CType(Me.Owner, Form_Documenti).txtSaldato.Text) + ImportoSaldato, SQL_intNumDecTotDoc)
                    End If
                Else
                    RataSaldata = False
                    CType(Me.Owner, Form_Documenti).dgRatePagamenti.Item("dgDataPagamento", RigaDG).Value = Nothing
                    ' Zeroed after ImportoRata was fixed, so an unpaid instalment shows its full
                    ' amount as residual.
                    ImportoSaldato = 0
                End If

                ' The residual is either 0 (settled) or the whole instalment (unsettled). A
                ' partial residual never arises here, because ImportoSaldato is either equal to
                ' ImportoRata or 0.
                ImportoResiduo = ImportoRata - ImportoSaldato

                CType(Me.Owner, Form_Documenti).dgRatePagamenti.Item("dgSaldato", RigaDG).Value = RataSaldata
                CType(Me.Owner, Form_Documenti).dgRatePagamenti.Item("dgAccreditoInConto", RigaDG).Value = Trim(cmbAccreditoIn.Text)
                ' dgTipoConto takes this window's _IDConto field. Every new row is written
                ' unlocked, with dgBloccato set to False.
                CType(Me.Owner, Form_Documenti).dgRatePagamenti.Item("dgTipoConto", RigaDG).Value = _IDConto
                CType(Me.Owner, Form_Documenti).dgRatePagamenti.Item("dgBloccato", RigaDG).Value = False
                CType(Me.Owner, Form_Documenti).dgRatePagamenti.Item("dgImportoSaldato", RigaDG).Value = ImportoSaldato
                CType(Me.Owner, Form_Documenti).dgRatePagamenti.Item("dgImportoResiduo", RigaDG).Value = ImportoResiduo

                ' Exact text match on the crediting choice. Only Banca stores the company bank id
                ' and a description made of the bank name and the IBAN label joined by one space;
                ' any other choice stores id 0 and an empty description.
                If cmbAccreditoIn.Text = "Banca" Then
                    CType(Me.Owner, Form_Documenti).dgRatePagamenti.Item("dgIDBancaAzienda", RigaDG).Value = IDBancaAziendaLng
                    CType(Me.Owner, Form_Documenti).dgRatePagamenti.Item("dgDescrBancaAzienda", RigaDG).Value = Trim(txtBancaAzienda.Text) & " " & Trim(lblValIban.Text)
                Else
                    CType(Me.Owner, Form_Documenti).dgRatePagamenti.Item("dgIDBancaAzienda", RigaDG).Value = 0
                    CType(Me.Owner, Form_Documenti).dgRatePagamenti.Item("dgDescrBancaAzienda", RigaDG).Value = ""
                End If


                ' The counterpart's bank (intIDBancaNominativo and txtBancaRif) is stored whatever
                ' the crediting choice, unlike the company bank above.
                CType(Me.Owner, Form_Documenti).dgRatePagamenti.Item("dgIDBancaNominativo", RigaDG).Value = intIDBancaNominativo
                CType(Me.Owner, Form_Documenti).dgRatePagamenti.Item("dgDescrbancaNominativo", RigaDG).Value = Trim(txtBancaRif.Text)
                CType(Me.Owner, Form_Documenti).dgRatePagamenti.Item("dgNote", RigaDG).Value = Trim(txtNotePagamento.Text)
                CType(Me.Owner, Form_Documenti).dgRatePagamenti.Item("dgTipoPagamento", RigaDG).Value = Trim(cmbTipoPagamento.Text)
                ' These are the cheque-deposit value and cashed flag prepared before the branches.
                ' The cashed flag is False unless the payment is by cheque.
                CType(Me.Owner, Form_Documenti).dgRatePagamenti.Item("ColDataVersAssegni", RigaDG).Value = ValoreVersAssegni
                CType(Me.Owner, Form_Documenti).dgRatePagamenti.Item("ColAssegnoIncassato", RigaDG).Value = AssegnoIncassato
                ' Repaints the owner's grid so the values just written are displayed.
                CType(Me.Owner, Form_Documenti).dgRatePagamenti.Refresh()

            ElseIf Tipo = 3 Then 'FATTURA CLIENTI
                ' Customer invoices belong to a Form_RegFatture owner. The row gets the same
                ' columns as in the Form_Documenti branch, but here the counterpart bank is
                ' written before the company bank.
                RigaDG = CType(Me.Owner, Form_RegFatture).dgRatePagamenti.RowCount
                CType(Me.Owner, Form_RegFatture).dgRatePagamenti.Rows.Add()
                CType(Me.Owner, Form_RegFatture).dgRatePagamenti.Item("dgIDModPagamento", RigaDG).Value = intIDmodPagamento
                CType(Me.Owner, Form_RegFatture).dgRatePagamenti.Item("dgDataRata", RigaDG).Value = DataRata
                CType(Me.Owner, Form_RegFatture).dgRatePagamenti.Item("dgImportoRata", RigaDG).Value = ImportoRata
                CType(Me.Owner, Form_RegFatture).dgRatePagamenti.Item("dgDescrizionePagamento", RigaDG).Value = Trim(txtModPagamento.Text)
                CType(Me.Owner, Form_RegFatture).dgRatePagamenti.Item("dgEntrata", RigaDG).Value = EntrataPositiva
                CType(Me.Owner, Form_RegFatture).dgRatePagamenti.Item("dgUscita", RigaDG).Value = UscitaNegativa
                CType(Me.Owner, Form_RegFatture).dgRatePagamenti.Item("dgAcconto", RigaDG).Value = bitAcconto
                CType(Me.Owner, Form_RegFatture).dgRatePagamenti.Item("dgTipoDocumento", RigaDG).Value = Tipo
                CType(Me.Owner, Form_RegFatture).dgRatePagamenti.Item("dgDescrizioneDoc", RigaDG).Value = Trim(txtDescrizioneDOc.Text)
                If opzRataSaldata.Checked = True Then
                    RataSaldata = True
                    CType(Me.Owner, Form_RegFatture).dgRatePagamenti.Item("dgDataPagamento", RigaDG).Value = DataPag
                    If bitAcconto = True Then
                        ' The invoice form's deposit and paid totals follow the same
                        ' settled-deposit rule, each growing from its own current value.
                        CType(Me.Owner, Form_RegFatture).txtAcconto.Text = FormatNumber(DbDecimal(CType(Me.Owner, Form_RegFatture).txtAcconto.Text) + ImportoSaldato, SQL_intNumDecTotDoc)
                        CType(Me.Owner, Form_RegFatture).txtSaldato.Text = FormatNumber(DbDecimal(CType(Me.Owner, Form_RegFatture).txtSaldato.Text) + ImportoSaldato, SQL_intNumDecTotDoc)
                    End If
                Else
                    RataSaldata = False
                    CType(Me.Owner, Form_RegFatture).dgRatePagamenti.Item("dgDataPagamento", RigaDG).Value = Nothing
                    ImportoSaldato = 0
                End If

                ' Computed after the settlement branch may have zeroed ImportoSaldato. Computing
                ' it earlier would always yield a residual of 0, since ImportoSaldato starts equal
                ' to ImportoRata.
                ImportoResiduo = ImportoRata - ImportoSaldato
                CType(Me.Owner, Form_RegFatture).dgRatePagamenti.Item("dgSaldato", RigaDG).Value = RataSaldata
                CType(Me.Owner, Form_RegFatture).dgRatePagamenti.Item("dgAccreditoInConto", RigaDG).Value = Trim(cmbAccreditoIn.Text)
                CType(Me.Owner, Form_RegFatture).dgRatePagamenti.Item("dgTipoConto", RigaDG).Value = _IDConto
                CType(Me.Owner, Form_RegFatture).dgRatePagamenti.Item("dgBloccato", RigaDG).Value = False
                CType(Me.Owner, Form_RegFatture).dgRatePagamenti.Item("dgImportoSaldato", RigaDG).Value = ImportoSaldato
                CType(Me.Owner, Form_RegFatture).dgRatePagamenti.Item("dgImportoResiduo", RigaDG).Value = ImportoResiduo

                CType(Me.Owner, Form_RegFatture).dgRatePagamenti.Item("dgIDBancaNominativo", RigaDG).Value = intIDBancaNominativo
                CType(Me.Owner, Form_RegFatture).dgRatePagamenti.Item("dgDescrbancaNominativo", RigaDG).Value = Trim(txtBancaRif.Text)
                ' Same Banca rule as above: the company bank id and the name-plus-IBAN description
                ' are stored only for bank crediting, and 0 with an empty text otherwise.
                If cmbAccreditoIn.Text = "Banca" Then
                    CType(Me.Owner, Form_RegFatture).dgRatePagamenti.Item("dgIDBancaAzienda", RigaDG).Value = IDBancaAziendaLng
                    CType(Me.Owner, Form_RegFatture).dgRatePagamenti.Item("dgDescrBancaAzienda", RigaDG).Value = Trim(txtBancaAzienda.Text) & " " & Trim(lblValIban.Text)
                Else
                    CType(Me.Owner, Form_RegFatture).dgRatePagamenti.Item("dgIDBancaAzienda", RigaDG).Value = 0
                    CType(Me.Owner, Form_RegFatture).dgRatePagamenti.Item("dgDescrBancaAzienda", RigaDG).Value = ""
                End If

                CType(Me.Owner, Form_RegFatture).dgRatePagamenti.Item("dgNote", RigaDG).Value = Trim(txtNotePagamento.Text)
                CType(Me.Owner, Form_RegFatture).dgRatePagamenti.Item("dgTipoPagamento", RigaDG).Value = Trim(cmbTipoPagamento.Text)
                CType(Me.Owner, Form_RegFatture).dgRatePagamenti.Item("ColDataVersAssegni", RigaDG).Value = ValoreVersAssegni
                CType(Me.Owner, Form_RegFatture).dgRatePagamenti.Item("ColAssegnoIncassato", RigaDG).Value = AssegnoIncassato
                CType(Me.Owner, Form_RegFatture).dgRatePagamenti.Refresh()

            ElseIf Tipo = 13 Then 'NOTA DI CREDITO
                ' Supplier credit notes use a Form_RegNCreditoForn owner. This branch fills the
                ' payment, settlement and bank columns, but sets no entry, exit, deposit,
                ' document-type or document-description columns.
                RigaDG = CType(Me.Owner, Form_RegNCreditoForn).dgRatePagamenti.RowCount
                CType(Me.Owner, Form_RegNCreditoForn).dgRatePagamenti.Rows.Add()
                CType(Me.Owner, Form_RegNCreditoForn).dgRatePagamenti.Item("dgIDModPagamento", RigaDG).Value = intIDmodPagamento
                CType(Me.Owner, Form_RegNCreditoForn).dgRatePagamenti.Item("dgDataRata", RigaDG).Value = DataRata
                CType(Me.Owner, Form_RegNCreditoForn).dgRatePagamenti.Item("dgImportoRata", RigaDG).Value = ImportoRata
                CType(Me.Owner, Form_RegNCreditoForn).dgRatePagamenti.Item("dgDescrizionePagamento", RigaDG).Value = Trim(txtModPagamento.Text)
                ' Settlement and deposit-total handling is the same as in the other branches, here
                ' applied to Form_RegNCreditoForn's own txtAcconto and txtSaldato.
                If opzRataSaldata.Checked = True Then
                    RataSaldata = True
                    CType(Me.Owner, Form_RegNCreditoForn).dgRatePagamenti.Item("dgDataPagamento", RigaDG).Value = DataPag
                    If bitAcconto = True Then
                        CType(Me.Owner, Form_RegNCreditoForn).txtAcconto.Text = FormatNumber(DbDecimal(CType(Me.Owner, Form_RegNCreditoForn).txtAcconto.Text) + ImportoSaldato, SQL_intNumDecTotDoc)
                        CType(Me.Owner, Form_RegNCreditoForn).txtSaldato.Text = FormatNumber(DbDecimal(CType(Me.Owner, Form_RegNCreditoForn).txtSaldato.Text) + ImportoSaldato, SQL_intNumDecTotDoc)
                    End If
                Else
                    RataSaldata = False
                    CType(Me.Owner, Form_RegNCreditoForn).dgRatePagamenti.Item("dgDataPagamento", RigaDG).Value = Nothing
                    ImportoSaldato = 0
                End If
                ImportoResiduo = ImportoRata - ImportoSaldato
                CType(Me.Owner, Form_RegNCreditoForn).dgRatePagamenti.Item("dgSaldato", RigaDG).Value = RataSaldata
                CType(Me.Owner, Form_RegNCreditoForn).dgRatePagamenti.Item("dgAccreditoInConto", RigaDG).Value = Trim(cmbAccreditoIn.Text)
                CType(Me.Owner, Form_RegNCreditoForn).dgRatePagamenti.Item("dgTipoConto", RigaDG).Value = _IDConto
                CType(Me.Owner, Form_RegNCreditoForn).dgRatePagamenti.Item("dgBloccato", RigaDG).Value = False
                CType(Me.Owner, Form_RegNCreditoForn).dgRatePagamenti.Item("dgImportoSaldato", RigaDG).Value = ImportoSaldato
                CType(Me.Owner, Form_RegNCreditoForn).dgRatePagamenti.Item("dgImportoResiduo", RigaDG).Value = ImportoResiduo

                If cmbAccreditoIn.Text = "Banca" Then
                    CType(Me.Owner, Form_RegNCreditoForn).dgRatePagamenti.Item("dgIDBancaAzienda", RigaDG).Value = IDBancaAziendaLng
                    CType(Me.Owner, Form_RegNCreditoForn).dgRatePagamenti.Item("dgDescrBancaAzienda", RigaDG).Value = Trim(txtBancaAzienda.Text) & " " & Trim(lblValIban.Text)
                Else
                    CType(Me.Owner, Form_RegNCreditoForn).dgRatePagamenti.Item("dgIDBancaAzienda", RigaDG).Value = 0
                    CType(Me.Owner, Form_RegNCreditoForn).dgRatePagamenti.Item("dgDescrBancaAzienda", RigaDG).Value = ""
                End If

                CType(Me.Owner, Form_RegNCreditoForn).dgRatePagamenti.Item("dgIDBancaNominativo", RigaDG).Value = intIDBancaNominativo
                CType(Me.Owner, Form_RegNCreditoForn).dgRatePagamenti.Item("dgDescrbancaNominativo", RigaDG).Value = Trim(txtBancaRif.Text)
                CType(Me.Owner, Form_RegNCreditoForn).dgRatePagamenti.Item("dgNote", RigaDG).Value = Trim(txtNotePagamento.Text)
                CType(Me.Owner, Form_RegNCreditoForn).dgRatePagamenti.Item("dgTipoPagamento", RigaDG).Value = Trim(cmbTipoPagamento.Text)
                CType(Me.Owner, Form_RegNCreditoForn).dgRatePagamenti.Item("ColDataVersAssegni", RigaDG).Value = ValoreVersAssegni
                CType(Me.Owner, Form_RegNCreditoForn).dgRatePagamenti.Item("ColAssegnoIncassato", RigaDG).Value = AssegnoIncassato
                CType(Me.Owner, Form_RegNCreditoForn).dgRatePagamenti.Refresh()

            ElseIf Tipo = 8 Then 'VENDITA
                ' A sale can come from either of two owners, and the choice is made on the owner's
                ' Name string rather than its type. Any owner whose Name is not exactly
                ' VBTouch_Screen is cast to Form_Documenti.
                If Me.Owner.Name = "VBTouch_Screen" Then
                    RigaDG = CType(Me.Owner, VBTouch_Screen).dgRatePagamenti.RowCount
                    CType(Me.Owner, VBTouch_Screen).dgRatePagamenti.Rows.Add()
                    CType(Me.Owner, VBTouch_Screen).dgRatePagamenti.Item("dgIDModPagamento", RigaDG).Value = intIDmodPagamento
                    CType(Me.Owner, VBTouch_Screen).dgRatePagamenti.Item("dgDataRata", RigaDG).Value = DataRata
                    CType(Me.Owner, VBTouch_Screen).dgRatePagamenti.Item("dgImportoRata", RigaDG).Value = ImportoRata
                    CType(Me.Owner, VBTouch_Screen).dgRatePagamenti.Item("dgDescrizionePagamento", RigaDG).Value = Trim(txtModPagamento.Text)
                    CType(Me.Owner, VBTouch_Screen).dgRatePagamenti.Item("dgEntrata", RigaDG).Value = EntrataPositiva
                    CType(Me.Owner, VBTouch_Screen).dgRatePagamenti.Item("dgUscita", RigaDG).Value = UscitaNegativa
                    CType(Me.Owner, VBTouch_Screen).dgRatePagamenti.Item("dgAcconto", RigaDG).Value = bitAcconto
                    CType(Me.Owner, VBTouch_Screen).dgRatePagamenti.Item("dgTipoDocumento", RigaDG).Value = Tipo
                    CType(Me.Owner, VBTouch_Screen).dgRatePagamenti.Item("dgDescrizioneDoc", RigaDG).Value = Trim(txtDescrizioneDOc.Text)
                    ' The touch screen's own deposit and paid totals are updated under the same
                    ' settled-deposit rule as on the document forms.
                    If opzRataSaldata.Checked = True Then
                        RataSaldata = True
                        CType(Me.Owner, VBTouch_Screen).dgRatePagamenti.Item("dgDataPagamento", RigaDG).Value = DataPag
                        If bitAcconto = True Then
                            CType(Me.Owner, VBTouch_Screen).txtAcconto.Text = FormatNumber(DbDecimal(CType(Me.Owner, VBTouch_Screen).txtAcconto.Text) + ImportoSaldato, SQL_intNumDecTotDoc)
                            CType(Me.Owner, VBTouch_Screen).txtSaldato.Text = FormatNumber(DbDecimal(CType(Me.Owner, VBTouch_Screen).txtSaldato.Text) + ImportoSaldato, SQL_intNumDecTotDoc)
                        End If
                    Else
                        RataSaldata = False
                        CType(Me.Owner, VBTouch_Screen).dgRatePagamenti.Item("dgDataPagamento", RigaDG).Value = Nothing
                        ImportoSaldato = 0
                    End If
                    ImportoResiduo = ImportoRata - ImportoSaldato
                    CType(Me.Owner, VBTouch_Screen).dgRatePagamenti.Item("dgSaldato", RigaDG).Value = RataSaldata
                    CType(Me.Owner, VBTouch_Screen).dgRatePagamenti.Item("dgAccreditoInConto", RigaDG).Value = Trim(cmbAccreditoIn.Text)
                    CType(Me.Owner, VBTouch_Screen).dgRatePagamenti.Item("dgTipoConto", RigaDG).Value = _IDConto
                    CType(Me.Owner, VBTouch_Screen).dgRatePagamenti.Item("dgBloccato", RigaDG).Value = False
                    CType(Me.Owner, VBTouch_Screen).dgRatePagamenti.Item("dgImportoSaldato", RigaDG).Value = ImportoSaldato
                    CType(Me.Owner, VBTouch_Screen).dgRatePagamenti.Item("dgImportoResiduo", RigaDG).Value = ImportoResiduo

                    If cmbAccreditoIn.Text = "Banca" Then
                        CType(Me.Owner, VBTouch_Screen).dgRatePagamenti.Item("dgIDBancaAzienda", RigaDG).Value = IDBancaAziendaLng
                        CType(Me.Owner, VBTouch_Screen).dgRatePagamenti.Item("dgDescrBancaAzienda", RigaDG).Value = Trim(txtBancaAzienda.Text) & " " & Trim(lblValIban.Text)
                    Else
                        CType(Me.Owner, VBTouch_Screen).dgRatePagamenti.Item("dgIDBancaAzienda", RigaDG).Value = 0
                        CType(Me.Owner, VBTouch_Screen).dgRatePagamenti.Item("dgDescrBancaAzienda", RigaDG).Value = ""
                    End If

                    CType(Me.Owner, VBTouch_Screen).dgRatePagamenti.Item("dgIDBancaNominativo", RigaDG).Value = intIDBancaNominativo
                    CType(Me.Owner, VBTouch_Screen).dgRatePagamenti.Item("dgDescrbancaNominativo", RigaDG).Value = Trim(txtBancaRif.Text)
                    CType(Me.Owner, VBTouch_Screen).dgRatePagamenti.Item("dgNote", RigaDG).Value = Trim(txtNotePagamento.Text)
                    CType(Me.Owner, VBTouch_Screen).dgRatePagamenti.Item("dgTipoPagamento", RigaDG).Value = Trim(cmbTipoPagamento.Text)
                    CType(Me.Owner, VBTouch_Screen).dgRatePagamenti.Item("ColDataVersAssegni", RigaDG).Value = ValoreVersAssegni
                    CType(Me.Owner, VBTouch_Screen).dgRatePagamenti.Item("ColAssegnoIncassato", RigaDG).Value = AssegnoIncassato
                    CType(Me.Owner, VBTouch_Screen).dgRatePagamenti.Refresh()
                Else
                    ' A sale opened from any owner not named VBTouch_Screen is written to the
                    ' Form_Documenti grid, with the same columns as codes 2, 12 and 7.
                    RigaDG = CType(Me.Owner, Form_Documenti).dgRatePagamenti.RowCount
                    CType(Me.Owner, Form_Documenti).dgRatePagamenti.Rows.Add()
                    CType(Me.Owner, Form_Documenti).dgRatePagamenti.Item("dgIDModPagamento", RigaDG).Value = intIDmodPagamento
                    CType(Me.Owner, Form_Documenti).dgRatePagamenti.Item("dgDataRata", RigaDG).Value = DataRata
                    CType(Me.Owner, Form_Documenti).dgRatePagamenti.Item("dgImportoRata", RigaDG).Value = ImportoRata
                    CType(Me.Owner, Form_Documenti).dgRatePagamenti.Item("dgDescrizionePagamento", RigaDG).Value = Trim(txtModPagamento.Text)
                    CType(Me.Owner, Form_Documenti).dgRatePagamenti.Item("dgEntrata", RigaDG).Value = EntrataPositiva
                    CType(Me.Owner, Form_Documenti).dgRatePagamenti.Item("dgUscita", RigaDG).Value = UscitaNegativa
                    CType(Me.Owner, Form_Documenti).dgRatePagamenti.Item("dgAcconto", RigaDG).Value = bitAcconto
                    CType(Me.Owner, Form_Documenti).dgRatePagamenti.Item("dgTipoDocumento", RigaDG).Value = Tipo
                    CType(Me.Owner, Form_Documenti).dgRatePagamenti.Item("dgDescrizioneDoc", RigaDG).Value = Trim(txtDescrizioneDOc.Text)
                    If opzRataSaldata.Checked = True Then
                        RataSaldata = True
                        CType(Me.Owner, Form_Documenti).dgRatePagamenti.Item("dgDataPagamento", RigaDG).Value = DataPag
                        If bitAcconto = True Then
                            CType(Me.Owner, Form_Documenti).txtAcconto.Text = FormatNumber(DbDecimal(CType(Me.Owner, Form_Documenti).txtAcconto.Text) + ImportoSaldato, SQL_intNumDecTotDoc)
                            CType(Me.Owner, Form_Documenti).txtSaldato.Text = FormatNumber(DbDecimal(CType(Me.Owner, Form_Documenti).txtSaldato.Text) + ImportoSaldato, SQL_intNumDecTotDoc)
                        End If
                    Else
                        RataSaldata = False
                        CType(Me.Owner, Form_Documenti).dgRatePagamenti.Item("dgDataPagamento", RigaDG).Value = Nothing
                        ImportoSaldato = 0
                    End If
                    ImportoResiduo = ImportoRata - ImportoSaldato
                    CType(Me.Owner, Form_Documenti).dgRatePagamenti.Item("dgSaldato", RigaDG).Value = RataSaldata
                    CType(Me.Owner, Form_Documenti).dgRatePagamenti.Item("dgAccreditoInConto", RigaDG).Value = Trim(cmbAccreditoIn.Text)
                    CType(Me.Owner, Form_Documenti).dgRatePagamenti.Item("dgTipoConto", RigaDG).Value = _IDConto
                    CType(Me.Owner, Form_Documenti).dgRatePagamenti.Item("dgBloccato", RigaDG).Value = False
                    CType(Me.Owner, Form_Documenti).dgRatePagamenti.Item("dgImportoSaldato", RigaDG).Value = ImportoSaldato
                    CType(Me.Owner, Form_Documenti).dgRatePagamenti.Item("dgImportoResiduo", RigaDG).Value = ImportoResiduo

                    If cmbAccreditoIn.Text = "Banca" Then
                        CType(Me.Owner, Form_Documenti).dgRatePagamenti.Item("dgIDBancaAzienda", RigaDG).Value = IDBancaAziendaLng
                        CType(Me.Owner, Form_Documenti).dgRatePagamenti.Item("dgDescrBancaAzienda", RigaDG).Value = Trim(txtBancaAzienda.Text) & " " & Trim(lblValIban.Text)
                    Else
                        CType(Me.Owner, Form_Documenti).dgRatePagamenti.Item("dgIDBancaAzienda", RigaDG).Value = 0
                        CType(Me.Owner, Form_Documenti).dgRatePagamenti.Item("dgDescrBancaAzienda", RigaDG).Value = ""
                    End If

                    CType(Me.Owner, Form_Documenti).dgRatePagamenti.Item("dgIDBancaNominativo", RigaDG).Value = intIDBancaNominativo
                    CType(Me.Owner, Form_Documenti).dgRatePagamenti.Item("dgDescrbancaNominativo", RigaDG).Value = Trim(txtBancaRif.Text)
                    CType(Me.Owner, Form_Documenti).dgRatePagamenti.Item("dgNote", RigaDG).Value = Trim(txtNotePagamento.Text)
                    CType(Me.Owner, Form_Documenti).dgRatePagamenti.Item("dgTipoPagamento", RigaDG).Value = Trim(cmbTipoPagamento.Text)
                    CType(Me.Owner, Form_Documenti).dgRatePagamenti.Item("ColDataVersAssegni", RigaDG).Value = ValoreVersAssegni
                    CType(Me.Owner, Form_Documenti).dgRatePagamenti.Item("ColAssegnoIncassato", RigaDG).Value = AssegnoIncassato
                    CType(Me.Owner, Form_Documenti).dgRatePagamenti.Refresh()
                End If

            ElseIf Tipo = 10 Or Tipo = 14 Then 'CARICO MAGAZZINO / FATTURA CON ORDINE A FORNITORE
                ' Codes 10 and 14 write to a Form_FattCaricoMagazzino owner. Its column set, and
                ' the order of its bank fields, match the customer-invoice branch.
                RigaDG = CType(Me.Owner, Form_FattCaricoMagazzino).dgRatePagamenti.RowCount
                CType(Me.Owner, Form_FattCaricoMagazzino).dgRatePagamenti.Rows.Add()
                CType(Me.Owner, Form_FattCaricoMagazzino).dgRatePagamenti.Item("dgIDModPagamento", RigaDG).Value = intIDmodPagamento
                CType(Me.Owner, Form_FattCaricoMagazzino).dgRatePagamenti.Item("dgDataRata", RigaDG).Value = DataRata
                CType(Me.Owner, Form_FattCaricoMagazzino).dgRatePagamenti.Item("dgImportoRata", RigaDG).Value = ImportoRata
                CType(Me.Owner, Form_FattCaricoMagazzino).dgRatePagamenti.Item("dgDescrizionePagamento", RigaDG).Value = Trim(txtModPagamento.Text)
                CType(Me.Owner, Form_FattCaricoMagazzino).dgRatePagamenti.Item("dgEntrata", RigaDG).Value = EntrataPositiva
                CType(Me.Owner, Form_FattCaricoMagazzino).dgRatePagamenti.Item("dgUscita", RigaDG).Value = UscitaNegativa
                CType(Me.Owner, Form_FattCaricoMagazzino).dgRatePagamenti.Item("dgAcconto", RigaDG).Value = bitAcconto
                CType(Me.Owner, Form_FattCaricoMagazzino).dgRatePagamenti.Item("dgTipoDocumento", RigaDG).Value = Tipo
                CType(Me.Owner, Form_FattCaricoMagazzino).dgRatePagamenti.Item("dgDescrizioneDoc", RigaDG).Value = Trim(txtDescrizioneDOc.Text)
                ' A settled deposit raises the warehouse form's totals. Unsettled rows keep
                ' dgDataPagamento empty and a residual equal to the instalment.
                If opzRataSaldata.Checked = True Then
                    RataSaldata = True
                    CType(Me.Owner, Form_FattCaricoMagazzino).dgRatePagamenti.Item("dgDataPagamento", RigaDG).Value = DataPag
                    If bitAcconto = True Then
                        CType(Me.Owner, Form_FattCaricoMagazzino).txtAcconto.Text = FormatNumber(DbDecimal(CType(Me.Owner, Form_FattCaricoMagazzino).txtAcconto.Text) + ImportoSaldato, SQL_intNumDecTotDoc)
                        CType(Me.Owner, Form_FattCaricoMagazzino).txtSaldato.Text = FormatNumber(DbDecimal(CType(Me.Owner, Form_FattCaricoMagazzino).txtSaldato.Text) + ImportoSaldato, SQL_intNumDecTotDoc)
                    End If
                Else
                    RataSaldata = False
                    CType(Me.Owner, Form_FattCaricoMagazzino).dgRatePagamenti.Item("dgDataPagamento", RigaDG).Value = Nothing
                    ImportoSaldato = 0
                End If
                ImportoResiduo = ImportoRata - ImportoSaldato
                CType(Me.Owner, Form_FattCaricoMagazzino).dgRatePagamenti.Item("dgSaldato", RigaDG).Value = RataSaldata
                CType(Me.Owner, Form_FattCaricoMagazzino).dgRatePagamenti.Item("dgAccreditoInConto", RigaDG).Value = Trim(cmbAccreditoIn.Text)
                CType(Me.Owner, Form_FattCaricoMagazzino).dgRatePagamenti.Item("dgTipoConto", RigaDG).Value = _IDConto
                CType(Me.Owner, Form_FattCaricoMagazzino).dgRatePagamenti.Item("dgBloccato", RigaDG).Value = False
                CType(Me.Owner, Form_FattCaricoMagazzino).dgRatePagamenti.Item("dgImportoSaldato", RigaDG).Value = ImportoSaldato
                CType(Me.Owner, Form_FattCaricoMagazzino).dgRatePagamenti.Item("dgImportoResiduo", RigaDG).Value = ImportoResiduo

                CType(Me.Owner, Form_FattCaricoMagazzino).dgRatePagamenti.Item("dgIDBancaNominativo", RigaDG).Value = intIDBancaNominativo
                CType(Me.Owner, Form_FattCaricoMagazzino).dgRatePagamenti.Item("dgDescrbancaNominativo", RigaDG).Value = Trim(txtBancaRif.Text)
                ' The company bank fields follow the Banca rule; the counterpart bank was already
                ' stored just above.
                If cmbAccreditoIn.Text = "Banca" Then
                    CType(Me.Owner, Form_FattCaricoMagazzino).dgRatePagamenti.Item("dgIDBancaAzienda", RigaDG).Value = IDBancaAziendaLng
                    CType(Me.Owner, Form_FattCaricoMagazzino).dgRatePagamenti.Item("dgDescrBancaAzienda", RigaDG).Value = Trim(txtBancaAzienda.Text) & " " & Trim(lblValIban.Text)
                Else
                    CType(Me.Owner, Form_FattCaricoMagazzino).dgRatePagamenti.Item("dgIDBancaAzienda", RigaDG).Value = 0
                    CType(Me.Owner, Form_FattCaricoMagazzino).dgRatePagamenti.Item("dgDescrBancaAzienda", RigaDG).Value = ""
                End If

                CType(Me.Owner, Form_FattCaricoMagazzino).dgRatePagamenti.Item("dgNote", RigaDG).Value = Trim(txtNotePagamento.Text)
                CType(Me.Owner, Form_FattCaricoMagazzino).dgRatePagamenti.Item("dgTipoPagamento", RigaDG).Value = Trim(cmbTipoPagamento.Text)
                CType(Me.Owner, Form_FattCaricoMagazzino).dgRatePagamenti.Item("ColDataVersAssegni", RigaDG).Value = ValoreVersAssegni
                CType(Me.Owner, Form_FattCaricoMagazzino).dgRatePagamenti.Item("ColAssegnoIncassato", RigaDG).Value = AssegnoIncassato
                ' The repaint of the owner grid ends this branch. Nothing on the warehouse form is
                ' changed besides this row and the totals handled above.
                CType(Me.Owner, Form_FattCaricoMagazzino).dgRatePagamenti.Refresh()
            End If
        Catch ex As Exception
            ' Any failure ends here: reading controls, converting text, or casting the owner. The
            ' user sees the exception message, and since nothing is rethrown, the caller gets no
            ' error to react to.
            MessageBox.Show("Errore durante l'inserimento del pagamento:" & vbCrLf & ex.Message,
                            "Errore pagamento", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class

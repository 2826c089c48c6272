' Drives the application's real windows to check its lookup tables: the Tabelle bar of the main
' panel, and the same tables opened from inside sales and supplier documents. Each test opens a
' window through Modale.Gestisci, where the first lambda opens it and the second works on it.
' Buttons are clicked while a RispostaAiMessaggi is active, and its Messaggi are later checked.
' Results are read back with Banco queries. Test rows carry a "PROVA" prefix and are removed in
' Finally blocks, so a failed assertion leaves no rows behind for the next test.
Imports System.Windows.Forms
Imports ObveVik

''' <summary>
''' The lookup tables of the main window's Tabelle bar; the same tables edited and chosen from
''' inside a document.
''' </summary>
Public Class TabelleTests

    ''' <summary>
    ''' xUnit builds a new instance for each Fact, so this setup runs again before every test.
    ''' </summary>
    Public Sub New()
        Modale.ComeNellaDemo()
    End Sub

    ''' <summary>
    ''' Each button of the Tabelle bar opens its table, where a row is added, changed and deleted.
    ''' </summary>
    <Fact>
    Public Sub Tabelle_OgniTabellaAggiungeModificaEliminaUnaRiga()
        Dim p = Modale.Pannello
        ' Each entry pairs a menu item with the table it edits and the column that holds the text
        ' typed into txtDescrizione; the column name feeds the count queries and the cleanup.
        Dim tabelle As New List(Of Tuple(Of Control, String, String)) From {
            Tuple.Create(Of Control, String, String)(p.ClientiToolStripMenuItem, "TabAspettoBeni", "AspettoBeni"),
            Tuple.Create(Of Control, String, String)(p.CategorieToolStripMenuItem, "CATEGORIE", "categoria"),
            Tuple.Create(Of Control, String, String)(p.CausaleTrasportoToolStripMenuItem, "TabCausaleTrasporto", "CausaleTrasporto"),
            Tuple.Create(Of Control, String, String)(p.PagamentoToolStripMenuItem, "TabModalitaPagamento", "descrizione"),
            Tuple.Create(Of Control, String, String)(p.UnitàDiMisuraToolStripMenuItem, "TabellaUnitaMisura", "Descrizione"),
            Tuple.Create(Of Control, String, String)(p.CodiciIVAToolStripMenuItem, "TabellaCodiciIva", "Descrizione"),
            Tuple.Create(Of Control, String, String)(p.TrasportoToolStripMenuItem, "ANAGRAFICA", "DescrizioneNominativo"),
            Tuple.Create(Of Control, String, String)(p.TipoDEstinazione, "DestinazioneTipo", "TipoDestinazione"),
            Tuple.Create(Of Control, String, String)(p.PortoToolStripMenuItem, "TAbePorto", "Descrizione"),
            Tuple.Create(Of Control, String, String)(p.SpedizioneToolStripMenuItem, "TabeAmezzo", "Descrizione"),
            Tuple.Create(Of Control, String, String)(p.StatiToolStripMenuItem, "Tab_CodiciISOStati", "Descrizione"),
            Tuple.Create(Of Control, String, String)(p.MagazziniToolStripMenuItem, "TabMagazzini", "Magazzino"),
            Tuple.Create(Of Control, String, String)(p.ListiniToolStripMenuItem, "TabListiniDescrizione", "Descrizione"),
            Tuple.Create(Of Control, String, String)(p.CategorieClienteFornitoriToolStripMenuItem, "TabCategoriaCliente", "CategoriaCliente")}
        ' Failures are collected rather than thrown, so one broken table does not hide the results
        ' of the tables after it.
        Dim errori As New List(Of String)
        Using r As New RispostaAiMessaggi(DialogResult.Yes)
            For Each t In tabelle
                Dim tabella = t.Item2, colonna = t.Item3
                Try
                    Modale.Gestisci(Of DlgTabellaSemplice)(
                        Sub() Modale.Clic(t.Item1),
                        Sub(dlg)
                            dlg.btnNuovo.PerformClick()
                            dlg.txtDescrizione.Text = "PROVA J"
                            dlg.btnInsert.PerformClick()
                            Assert.Equal(1, Banco.Conta(tabella, colonna & " = 'PROVA J'"))
                            ' No btnNuovo click comes before this second insert, so it must change
                            ' the current row rather than add one; if it added a row, the single
                            ' delete below would leave one and the zero count would fail.
                            dlg.txtDescrizione.Text = "PROVA J2"
                            dlg.btnInsert.PerformClick()
                            Assert.Equal(1, Banco.Conta(tabella, colonna & " = 'PROVA J2'"))
                            dlg.btnDel.PerformClick()
                            ' LIKE 'PROVA J%' matches both the old and the new text, so a zero
                            ' here shows that no copy of either survived.
                            Assert.Equal(0, Banco.Conta(tabella, colonna & " LIKE 'PROVA J%'"))
                        End Sub)
                Catch ex As Exception
                    ' The message names the menu item and the table, so the final assertion tells
                    ' which entries failed.
                    errori.Add(t.Item1.Name & " (" & tabella & "): " & ex.Message)
                Finally
                    ' This runs after every entry, even a failed one, so leftovers from one table
                    ' cannot affect a later run.
                    Banco.Esegui("DELETE FROM " & tabella & " WHERE " & colonna & " LIKE 'PROVA J%'")
                End Try
            Next
        End Using
        ' All collected failures are joined into a single assertion message, one per line.
        Assert.True(errori.Count = 0, String.Join(vbLf, errori))
    End Sub

    ''' <summary>Only one VAT code is the default one, the last marked as such.</summary>
    <Fact>
    Public Sub CodiceIva_UnSoloPredefinito()
        ' The current default is saved before the test marks its own codes, so it can be restored
        ' at the end; it is Nothing when no row is marked.
        Dim predefinito = Banco.Scalare("SELECT IDCodiceIva FROM TabellaCodiciIva WHERE predefinita = 1")
        Try
            Using r As New RispostaAiMessaggi(DialogResult.Yes)
                Modale.Gestisci(Of DlgCodiciIva)(
                    Sub() Modale.Clic(Modale.Pannello.CodiciIVAToolStripMenuItem),
                    Sub(dlg)
                        ' Both codes are saved with the default box ticked, so the second save
                        ' must take the mark away from the first.
                        For Each codice In {"PROVA IVA A", "PROVA IVA B"}
                            dlg.btnNuovo.PerformClick()
                            dlg.txtDescrizione.Text = codice
                            dlg.txtAliquotaIva.Text = "7"
                            dlg.chkPredefinita.Checked = True
                            dlg.btnInsert.PerformClick()
                        Next
                    End Sub)
            End Using
            Dim idB = CInt(Banco.Scalare("SELECT IDCodiceIva FROM TabellaCodiciIva WHERE Descrizione = 'PROVA IVA B'"))
            Assert.Equal(1, Banco.Conta("TabellaCodiciIva", "predefinita = 1"))
            ' The library lookup of the default code must agree with the table, returning B, the
            ' last one marked.
            Assert.Equal(idB, Mod_TabCodiciIva.SQL_RicavaIDCodIvaPredef())
        Finally
            Banco.Esegui("DELETE FROM TabellaCodiciIva WHERE Descrizione LIKE 'PROVA IVA%'")
            ' The test codes are deleted first and the saved default is marked again, but only if
            ' a default existed before the test.
            If predefinito IsNot Nothing Then Banco.Esegui("UPDATE TabellaCodiciIva SET predefinita = 1 WHERE IDCodiceIva = " & CInt(predefinito))
        End Try
    End Sub

    ''' <summary>
    ''' Rows in use are not deleted (customer category of a contact, VAT code of an article), and a
    ''' row without a description is not saved.
    ''' </summary>
    <Fact>
    Public Sub Tabelle_RigaUsataOSenzaDescrizioneRifiutata()
        Try
            Banco.Esegui("INSERT INTO TabCategoriaCliente (CategoriaCliente) VALUES ('PROVA CATEGORIA USATA')")
            Dim idCategoria = CInt(Banco.Scalare("SELECT IDcategoriaCliente FROM TabCategoriaCliente WHERE CategoriaCliente = 'PROVA CATEGORIA USATA'"))
            ' A contact is created pointing at the new category, through the extra column and
            ' value passed in, so the category counts as in use.
            AnagraficaTests.NuovoNominativo("PROVA CATEGORIA CLIENTE", 1, ", IDcategoriaCliente", ", " & idCategoria)
            Banco.Esegui("INSERT INTO TabellaCodiciIva (CodiceIva, AliquotaIva, Descrizione, predefinita) VALUES ('PR', 7, 'PROVA IVA USATA', 0)")
            Dim idIva = CInt(Banco.Scalare("SELECT IDCodiceIva FROM TabellaCodiciIva WHERE Descrizione = 'PROVA IVA USATA'"))
            ' An article is given the new VAT code, so that code counts as in use.
            Banco.Esegui("INSERT INTO ARTICOLI (CodiceArticolo, Descrizione, IDCodiceIva) VALUES ('PROVA-IVA', 'PROVA IVA USATA', " & idIva & ")")
            Using r As New RispostaAiMessaggi(DialogResult.Yes)
                For Each caso In {Tuple.Create(Of Control, String, Integer)(Modale.Pannello.CategorieClienteFornitoriToolStripMenuItem, "PROVA CATEGORIA USATA", idCategoria),
                                  Tuple.Create(Of Control, String, Integer)(Modale.Pannello.CodiciIVAToolStripMenuItem, "PROVA IVA USATA", idIva)}
                    Modale.Gestisci(Of DlgTabellaSemplice)(
                        Sub() Modale.Clic(caso.Item1),
                        Sub(dlg)
                            ' The row is found by its bound data rather than by its position;
                            ' values are trimmed because the stored text may be padded.
                            Dim riga = dlg.dgGrid.Rows.Cast(Of DataGridViewRow)().First(
                                Function(x) CType(x.DataBoundItem, DataRowView).Row.ItemArray.Any(Function(v) v.ToString().Trim() = caso.Item2))
                            ' The first visible column is used because a WinForms grid refuses a
                            ' hidden cell as CurrentCell.
                            dlg.dgGrid.CurrentCell = riga.Cells(dlg.dgGrid.Columns.Cast(Of DataGridViewColumn)().First(Function(c) c.Visible).Index)
                            ' Selecting the row must load its text into the edit field before the
                            ' delete is tried.
                            Assert.Equal(caso.Item2, dlg.txtDescrizione.Text)
                            ' The refusal is checked after the loop, by the unchanged counts and
                            ' the collected messages.
                            dlg.btnDel.PerformClick()

                            ' Saving with an empty description must not add a row, so the row
                            ' count stays the same.
                            dlg.btnNuovo.PerformClick()
                            Dim righe = dlg.dgGrid.RowCount
                            dlg.btnInsert.PerformClick()
                            Assert.Equal(righe, dlg.dgGrid.RowCount)
                        End Sub)
                Next
                Assert.Equal(1, Banco.Conta("TabCategoriaCliente", "IDcategoriaCliente = " & idCategoria))
                Assert.Equal(1, Banco.Conta("TabellaCodiciIva", "IDCodiceIva = " & idIva))
                ' Each message text proves a different refusal: a category used by contacts, a
                ' code used by articles, and a missing description.
                Assert.Contains(r.Messaggi, Function(m) m.Contains("Ci sono Clienti associati"))
                Assert.Contains(r.Messaggi, Function(m) m.Contains("Articoli registrati"))
                Assert.Contains(r.Messaggi, Function(m) m.Contains("Inserire la"))
            End Using
        Finally
            ' Rows that point to the test values are deleted before the values themselves.
            Banco.Esegui("DELETE FROM ARTICOLI WHERE CodiceArticolo = 'PROVA-IVA'")
            Banco.Esegui("DELETE FROM ANAGRAFICA WHERE RagSociale = 'PROVA CATEGORIA CLIENTE'")
            Banco.Esegui("DELETE FROM TabCategoriaCliente WHERE CategoriaCliente = 'PROVA CATEGORIA USATA'")
            Banco.Esegui("DELETE FROM TabellaCodiciIva WHERE Descrizione = 'PROVA IVA USATA'")
        End Try
    End Sub

    ''' <summary>
    ''' From an invoice the payment-method table is opened, a method with two end-of-month
    ''' instalments plus 10 days is written and chosen; the invoice splits its amount on the dates
    ''' the method gives.
    ''' </summary>
    <Fact>
    Public Sub ModalitaPagamento_RateDelDocumento()
        Try
            ' This test is run with No as the reply, unlike the table tests, which use Yes.
            Using r As New RispostaAiMessaggi(DialogResult.No)
                Modale.Gestisci(Of Form_Documenti)(
                    Sub() AperturaForm.NuovoDocumentoDiVendita(Nothing, 2, "FIMM"),
                    Sub(doc)
                        ' The payment dialog opens from the invoice, which is still open, so its
                        ' OK must hand the new method back to the document's combo.
                        Modale.Gestisci(Of Elenco_ModPagamento)(
                            Sub() Modale.Clic(doc.btnPagamento),
                            Sub(dlg)
                                dlg.btnNuovo.PerformClick()
                                dlg.txtDescrizione.Text = "PROVA RATE 30-60 FM+10"
                                dlg.chkOpzGiorniAdd.Checked = True
                                dlg.txtGiorniAdd.Text = "10"
                                ' The method is saved first, then its instalments are added; 10 is
                                ' the number of days added after each due date.
                                dlg.btnInsert.PerformClick()
                                For Each giorni In {"30", "60"}
                                    dlg.txtGiorniScad.Text = giorni
                                    dlg.chkFineMese.Checked = True
                                    dlg.btnAggiungiRata.PerformClick()
                                Next
                                ' One instalment row is expected for each of the two day counts.
                                Assert.Equal(2, dlg.dgRate.RowCount)
                                dlg.btnOK.PerformClick()
                            End Sub)
                        Assert.Equal("PROVA RATE 30-60 FM+10", doc.cmbPagamento.Text.Trim())

                        doc.dgDettagli.Rows.Add()
                        doc.DataDoc.Value = New Date(2025, 1, 15)
                        doc.txtTotImportoPagamento.Text = "1000"
                        ' This builds the instalments of the document from the chosen method, its
                        ' date and the total.
                        Modale.Clic(doc.btnInsModPagDaElenco)
                        ' The grid's blank new row is skipped, and each instalment becomes one
                        ' date-plus-amount string.
                        Dim rate = doc.dgRatePagamenti.Rows.Cast(Of DataGridViewRow)().Where(Function(x) Not x.IsNewRow).
                            Select(Function(x) CDate(x.Cells("dgDataRata").Value).ToString("dd/MM/yyyy") & " " & CDec(x.Cells("dgImportoRata").Value).ToString("0.00")).ToList()
                        ' From 15/01/2025, 30 days gives 14/02, end of month 28/02, plus 10 gives
                        ' 10/03; 60 days gives 16/03, end of month 31/03, plus 10 gives 10/04;
                        ' 1000 split in two gives 500 each. The "/" in the format and the
                        ' separator in "0.00" follow the current culture, so these strings match
                        ' only under a culture that uses "/" and a decimal comma.
                        Assert.Equal({"10/03/2025 500,00", "10/04/2025 500,00"}, rate)
                    End Sub)
            End Using
        Finally
            ' Instalments go first, because their subquery finds the test methods only while those
            ' methods still exist.
            Banco.Esegui("DELETE FROM TabRatePagamenti WHERE IDModPagamento IN (SELECT IDModPagamento FROM TabModalitaPagamento WHERE descrizione LIKE 'PROVA RATE%')")
            Banco.Esegui("DELETE FROM TabModalitaPagamento WHERE descrizione LIKE 'PROVA RATE%'")
        End Try
    End Sub

    ''' <summary>
    ''' From a DDT a new port condition and a new carrier, from a supplier invoice a new VAT
    ''' code are written in their tables and chosen; the documents receive them.
    ''' </summary>
    <Fact>
    Public Sub Documenti_RicevonoPortoVettoreEIvaScelti()
        Try
            Using r As New RispostaAiMessaggi(DialogResult.No)
                Modale.Gestisci(Of Form_Documenti)(
                    Sub() AperturaForm.NuovoDocumentoDiVendita(Nothing, 1, Nothing),
                    Sub(doc)
                        Modale.Gestisci(Of DlgPorto)(
                            Sub() Modale.Clic(doc.btnPorto),
                            Sub(dlg)
                                dlg.btnNuovo.PerformClick()
                                dlg.txtDescrizione.Text = "PROVA S17 PORTO"
                                dlg.btnInsert.PerformClick()
                                dlg.btnOK.PerformClick()
                            End Sub)
                        ' After OK in the port dialog, the document's combo must show the new
                        ' port.
                        Assert.Equal("PROVA S17 PORTO", doc.cmbPorto.Text.Trim())

                        Modale.Gestisci(Of frmVettore)(
                            Sub() Modale.Clic(doc.btnVettore),
                            Sub(dlg)
                                dlg.btnNuovo.PerformClick()
                                dlg.txtDescrizione.Text = "PROVA S17 VETTORE"
                                dlg.txtCitta.Text = "Biella"
                                dlg.btnInsert.PerformClick()
                                ' The carrier is chosen by a double-click on the grid rather than
                                ' an OK button; the document must receive both its name and its
                                ' city.
                                Modale.Clic(dlg.dgGrid, "OnDoubleClick")
                            End Sub)
                        Assert.Equal("PROVA S17 VETTORE", doc.txtVettore.Text.Trim())
                        Assert.Equal("Biella", doc.txtComuneVettore.Text.Trim())
                    End Sub)
                ' The supplier invoice is a different form, Form_RegFatture, and it takes VAT
                ' codes through its own button.
                Modale.Gestisci(Of Form_RegFatture)(
                    Sub() AperturaForm.NuovaFatturaFornitore(Nothing),
                    Sub(doc)
                        Modale.Gestisci(Of DlgCodiciIva)(
                            Sub() Modale.Clic(doc.btnDescIVA),
                            Sub(dlg)
                                dlg.btnNuovo.PerformClick()
                                dlg.txtDescrizione.Text = "PROVA S17 IVA"
                                dlg.txtAliquotaIva.Text = "7"
                                dlg.btnInsert.PerformClick()
                                dlg.btnOK.PerformClick()
                            End Sub)
                        Assert.Equal("PROVA S17 IVA", doc.cmbIVA.Text.Trim())
                    End Sub)
            End Using
        Finally
            Banco.Esegui("DELETE FROM TabellaCodiciIva WHERE Descrizione = 'PROVA S17 IVA'")
            Banco.Esegui("DELETE FROM TAbePorto WHERE Descrizione = 'PROVA S17 PORTO'")
            ' The carrier is removed from ANAGRAFICA, the same table the Tabelle bar's transport
            ' entry edits.
            Banco.Esegui("DELETE FROM ANAGRAFICA WHERE DescrizioneNominativo = 'PROVA S17 VETTORE'")
        End Try
    End Sub

End Class

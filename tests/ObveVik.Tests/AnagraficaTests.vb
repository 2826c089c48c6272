' Drives the program's registry windows (customers, suppliers, agents, name list, Excel import and
' export, picking a customer from a document) as a user would, then checks the ANAGRAFICA table
' and related tables through Banco. Each test opens a window through the program's own
' AperturaForm routine or a main-window menu item, and hands it to Modale.Gestisci. Gestisci waits
' for that window to be on screen, runs the test's actions on it and closes it, and calls can be
' nested for the windows those actions open. The constructor sets the demo user and company before
' each test. Every test removes its own rows in Finally, found by a name prefix, so a failed
' assertion still leaves the tables as they were.
Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports ClosedXML.Excel
Imports ObveVik

''' <summary>
''' Customer, supplier and agent registry (ANAGRAFICA), name list with export, import from
''' Excel; picking or quickly registering a customer from a document.
''' </summary>
Public Class AnagraficaTests

    ''' <summary>
    ''' xUnit builds a new instance for each test, so the archive and the current user and company
    ''' are set again before every test, not once per class.
    ''' </summary>
    Public Sub New()
        Modale.ComeNellaDemo()
    End Sub

    ''' <summary>A contact row as the registry writes it (numbers 0, not NULL); returns its IDAnagrafica.</summary>
    Friend Shared Function NuovoNominativo(nome As String, Optional tipo As Integer = 1, Optional campi As String = "", Optional valori As String = "") As Integer
        ' campi and valori are appended as they are, so each must begin with its own comma, e.g.
        ' ", Città" and ", 'Aosta'". tipo 1 gives bitCliente 1 and bitFornitore 0; tipo 2 gives
        ' the reverse; tipo 3 gives 0 for both.
        Banco.Esegui("INSERT INTO ANAGRAFICA (RagSociale, DescrizioneNominativo, TipoContatto, bitCliente, bitFornitore, Sconto, IDTipologia, IDAzienda" & campi &
                     ") VALUES ('" & nome & "', '" & nome & "', " & tipo & ", " & If(tipo = 1, 1, 0) & ", " & If(tipo = 2, 1, 0) & ", 0, 0, " & VariabiliGlobali.intIDAziendaCorrente & valori & ")")
        ' MAX picks the newest row when the same name is already registered.
        Return CInt(Banco.Scalare("SELECT MAX(IDAnagrafica) FROM ANAGRAFICA WHERE RagSociale = '" & nome & "'"))
    End Function

    <Fact>
    Public Sub LimiteDemo_BloccaNuoviNominativiAlMassimo()
        Banco.Prepara()
        Try
            ObveVik.VariabiliGlobali.verDemoLimitIns = True
            ' Fills the table to one row below the demo maximum, e.g. 49 rows for a maximum of 50.
            ' The check then reports the limit as not reached, and after one more row, as reached.
            ' If the table already holds that many rows, the loop adds none.
            While Banco.Conta("ANAGRAFICA") < ObveVik.VariabiliGlobali.numMaxInsVersDemo - 1
                Banco.Esegui("INSERT INTO ANAGRAFICA (RagSociale) VALUES ('TEST LIMITE DEMO')")
            End While
            Assert.False(ObveVik.ModSQL_ANAGRAFICA.LimiteMaxInserimentoSuperatoAnagrafica())
            Banco.Esegui("INSERT INTO ANAGRAFICA (RagSociale) VALUES ('TEST LIMITE DEMO')")
            Assert.True(ObveVik.ModSQL_ANAGRAFICA.LimiteMaxInserimentoSuperatoAnagrafica())
        Finally
            ' Removes only the filler rows, found by their fixed name.
            Banco.Esegui("DELETE FROM ANAGRAFICA WHERE RagSociale = 'TEST LIMITE DEMO'")
        End Try
    End Sub

    ''' <summary>
    ''' From the main window's Clienti button a customer is registered, found again through the
    ''' search list, changed and deleted.
    ''' </summary>
    <Fact>
    Public Sub Cliente_RegistraTrovaModificaElimina()
        Try
            Using r As New RispostaAiMessaggi(DialogResult.Yes)
                ' The first action opens the window through the program's routine; the second runs
                ' on the window once it is on screen.
                Modale.Gestisci(Of FrmAnagrafiche)(
                    Sub() AperturaForm.NuovoInAnagrafica(Nothing, 1),
                    Sub(f)
                        f.txtRagSocialeCL.Text = "PROVA D1 CLIENTE"
                        f.txtCittà.Text = "Torino"
                        ' The save is checked in the table, not only on the form.
                        f.btnRegistraCL.PerformClick()
                        Assert.Equal(1, Banco.Conta("ANAGRAFICA", "RagSociale = 'PROVA D1 CLIENTE' AND TipoContatto = 1 AND Città = 'Torino'"))

                        ' Emptying the form first means the name checked afterwards can only come
                        ' from the record picked in the list.
                        f.btnNuovoCL.PerformClick()
                        Assert.Equal("", f.txtRagSocialeCL.Text)
                        ' The inner call's snapshot of open windows already holds FrmAnagrafiche,
                        ' so only the search list opened now can match.
                        Modale.Gestisci(Of Form_RicercaNominativi)(
                            Sub() f.btnApriElencoAnagrafica.PerformClick(),
                            Sub(elenco)
                                elenco.txtCercaNominativo.Text = "PROVA D1"
                                Assert.Equal(1, elenco.dgGrid.RowCount)
                                elenco.btnOK.PerformClick()
                            End Sub)
                        Assert.Equal("PROVA D1 CLIENTE", f.txtRagSocialeCL.Text)

                        f.txtTelefonoCL.Text = "011 555"
                        ' Saving again with the found record loaded must update that row: the
                        ' count of 1 with the new phone number shows that no second row was added.
                        f.btnRegistraCL.PerformClick()
                        Assert.Equal(1, Banco.Conta("ANAGRAFICA", "RagSociale = 'PROVA D1 CLIENTE' AND Telefono = '011 555'"))

                        f.btnEliminaCL.PerformClick()
                        Assert.Equal(0, Banco.Conta("ANAGRAFICA", "RagSociale = 'PROVA D1 CLIENTE'"))
                    End Sub)
            End Using
        Finally
            ' LIKE also catches the row when an assertion failed before the delete ran.
            Banco.Esegui("DELETE FROM ANAGRAFICA WHERE RagSociale LIKE 'PROVA D1%'")
        End Try
    End Sub

    ''' <summary>
    ''' A city picked from the list of towns (button beside Città) fills CAP and province and
    ''' keeps the country, which is saved with the customer.
    ''' </summary>
    <Fact>
    Public Sub Cliente_ComuneDallElencoTieneLaNazione()
        Try
            Using r As New RispostaAiMessaggi(DialogResult.Yes)
                Modale.Gestisci(Of FrmAnagrafiche)(
                    Sub() AperturaForm.NuovoInAnagrafica(Nothing, 1),
                    Sub(f)
                        f.txtRagSocialeCL.Text = "PROVA D1 COMUNE"
                        ' The towns list opens from the button beside Città while the contact form
                        ' stays open.
                        Modale.Gestisci(Of Elenco_ComuniRegistrati2)(
                            Sub() f.btnElencoComuni.PerformClick(),
                            Sub(elenco)
                                elenco.txtCercaComune.Text = "Genova"
                                elenco.btnOK.PerformClick()
                            End Sub)
                        ' Comparing all four fields in one array shows every wrong value in a
                        ' single failure.
                        Assert.Equal({"Genova", "16121", "GE", "Italia"}, {f.txtCittà.Text, f.txtCAPCL.Text, f.txtPrCL.Text, f.txtNazione.Text})
                        f.btnRegistraCL.PerformClick()
                    End Sub)
            End Using
            ' Checked after the Using block, that is, once both windows have been closed.
            Assert.Equal(1, Banco.Conta("ANAGRAFICA", "RagSociale = 'PROVA D1 COMUNE' AND Città = 'Genova' AND Nazione = 'Italia'"))
        Finally
            Banco.Esegui("DELETE FROM ANAGRAFICA WHERE RagSociale = 'PROVA D1 COMUNE'")
        End Try
    End Sub

    ''' <summary>
    ''' The Fornitori button registers a supplier; the form's search list offers suppliers
    ''' only, so a customer with a similar name is not among them.
    ''' </summary>
    <Fact>
    Public Sub Fornitore_RegistratoSoloTraIFornitori()
        Try
            ' A customer with the same PROVA D2 prefix: the filter below would show it too if the
            ' list did not keep to suppliers, so a single row proves it was left out.
            NuovoNominativo("PROVA D2 CLIENTE")
            Using r As New RispostaAiMessaggi(DialogResult.Yes)
                Modale.Gestisci(Of FrmAnagrafiche)(
                    Sub() AperturaForm.NuovoInAnagrafica(Nothing, 2),
                    Sub(f)
                        f.txtRagSocialeCL.Text = "PROVA D2 FORNITORE"
                        f.btnRegistraCL.PerformClick()
                        Modale.Gestisci(Of Form_RicercaNominativi)(
                            Sub() f.btnApriElencoAnagrafica.PerformClick(),
                            Sub(elenco)
                                elenco.txtCercaNominativo.Text = "PROVA D2"
                                Assert.Equal(1, elenco.dgGrid.RowCount)
                                ' The trimmed cell text is compared, so padding in the grid cell
                                ' does not matter.
                                Assert.Equal("PROVA D2 FORNITORE", CStr(elenco.dgGrid.Rows(0).Cells("colDescrizione").Value).Trim())
                            End Sub)
                    End Sub)
            End Using
            Assert.Equal(1, Banco.Conta("ANAGRAFICA", "RagSociale = 'PROVA D2 FORNITORE' AND TipoContatto = 2 AND bitFornitore = 1"))
        Finally
            Banco.Esegui("DELETE FROM ANAGRAFICA WHERE RagSociale LIKE 'PROVA D2%'")
        End Try
    End Sub

    ''' <summary>
    ''' The registry refuses a contact without a name, a code another contact of the same type
    ''' already has, and a new contact past the demo limit.
    ''' </summary>
    <Fact>
    Public Sub Nominativo_SalvataggioRifiutato()
        Try
            Using r As New RispostaAiMessaggi(DialogResult.Yes)
                Modale.Gestisci(Of FrmAnagrafiche)(
                    Sub() AperturaForm.NuovoInAnagrafica(Nothing, 1),
                    Sub(f)
                        ' The count taken before saving with no name must stay the same after the
                        ' refused save.
                        Dim prima = Banco.Conta("ANAGRAFICA")
                        f.txtCittà.Text = "Torino"
                        f.btnRegistraCL.PerformClick()
                        Assert.Equal(prima, Banco.Conta("ANAGRAFICA"))

                        f.txtRagSocialeCL.Text = "PROVA REGOLE A"
                        f.txtCodCliente.Text = "PRV-1"
                        f.btnRegistraCL.PerformClick()
                        Assert.Equal(1, Banco.Conta("ANAGRAFICA", "RagSociale = 'PROVA REGOLE A'"))

                        f.btnNuovoCL.PerformClick()
                        f.txtRagSocialeCL.Text = "PROVA REGOLE B"
                        f.txtCodCliente.Text = "PRV-1"
                        ' Same code as PROVA REGOLE A and the same contact type, so this save must
                        ' be refused.
                        f.btnRegistraCL.PerformClick()
                        Assert.Equal(0, Banco.Conta("ANAGRAFICA", "RagSociale = 'PROVA REGOLE B'"))

                        VariabiliGlobali.verDemoLimitIns = True
                        ' Unlike the LimiteDemo test, this loop fills the table right up to the
                        ' demo maximum. The save with the fresh code PRV-2 is then refused only
                        ' because of the limit. The filler rows share the PROVA REGOLE prefix, so
                        ' the Finally block removes them.
                        While Banco.Conta("ANAGRAFICA") < VariabiliGlobali.numMaxInsVersDemo
                            Banco.Esegui("INSERT INTO ANAGRAFICA (RagSociale) VALUES ('PROVA REGOLE LIMITE')")
                        End While
                        f.txtCodCliente.Text = "PRV-2"
                        f.btnRegistraCL.PerformClick()
                        Assert.Equal(0, Banco.Conta("ANAGRAFICA", "RagSociale = 'PROVA REGOLE B'"))
                    End Sub)
                ' Checked once the form has closed; any message more or fewer than the sequence
                ' produced changes this count.
                Assert.Equal(4, r.Messaggi.Count)
            End Using
        Finally
            Banco.Esegui("DELETE FROM ANAGRAFICA WHERE RagSociale LIKE 'PROVA REGOLE%'")
        End Try
    End Sub

    ''' <summary>
    ''' A contact that documents or stock movements refer to is not deleted; without them it is.
    ''' </summary>
    <Fact>
    Public Sub Nominativo_EliminazioneRifiutataConDocumentiOMovimenti()
        Try
            Dim id = NuovoNominativo("PROVA ELIMINA")
            ' A document that refers to the contact; while it exists, deletion must be refused.
            Banco.Esegui("INSERT INTO TabDocumenti (IDAnagrafica, DescrizioneDoc, TipoDocumento) VALUES (" & id & ", 'PROVA ELIMINA', 1)")
            Using r As New RispostaAiMessaggi(DialogResult.Yes)
                Modale.Gestisci(Of FrmAnagrafiche)(
                    Sub() AperturaForm.ApriClienteInAnagarafica(Nothing, id, 0),
                    Sub(f)
                        f.btnEliminaCL.PerformClick()
                        Assert.Equal(1, Banco.Conta("ANAGRAFICA", "IDAnagrafica = " & id))

                        ' The document is swapped for a stock movement, so the second refusal can
                        ' come only from the movement.
                        Banco.Esegui("DELETE FROM TabDocumenti WHERE IDAnagrafica = " & id)
                        Banco.Esegui("INSERT INTO MovimentazioneArticoli (IDAnagrafica, IDAzienda) VALUES (" & id & ", " & VariabiliGlobali.intIDAziendaCorrente & ")")
                        f.btnEliminaCL.PerformClick()
                        Assert.Equal(1, Banco.Conta("ANAGRAFICA", "IDAnagrafica = " & id))

                        Banco.Esegui("DELETE FROM MovimentazioneArticoli WHERE IDAnagrafica = " & id)
                        f.btnEliminaCL.PerformClick()
                        Assert.Equal(0, Banco.Conta("ANAGRAFICA", "IDAnagrafica = " & id))
                    End Sub)
                ' The two message texts show which of the two references caused each refusal.
                Assert.Contains(r.Messaggi, Function(m) m.Contains("Tabella Documenti"))
                Assert.Contains(r.Messaggi, Function(m) m.Contains("movimenti di magazzino"))
            End Using
        Finally
            ' Documents and movements are deleted before the contact. The subquery on the second
            ' line needs the ANAGRAFICA row that the last line removes.
            Banco.Esegui("DELETE FROM TabDocumenti WHERE DescrizioneDoc = 'PROVA ELIMINA'")
            Banco.Esegui("DELETE FROM MovimentazioneArticoli WHERE IDAnagrafica IN (SELECT IDAnagrafica FROM ANAGRAFICA WHERE RagSociale = 'PROVA ELIMINA')")
            Banco.Esegui("DELETE FROM ANAGRAFICA WHERE RagSociale = 'PROVA ELIMINA'")
        End Try
    End Sub

    ''' <summary>The Agenti button registers, changes and deletes a sales agent (contact type 3).</summary>
    <Fact>
    Public Sub Agente_RegistraModificaElimina()
        Try
            Using r As New RispostaAiMessaggi(DialogResult.Yes)
                Modale.Gestisci(Of Form_Agenti)(
                    Sub() AperturaForm.NuovoAgenteInAnagrafica(Nothing),
                    Sub(f)
                        f.txtCognome.Text = "PROVA D3"
                        f.txtNome.Text = "AGENTE"
                        f.txtProvvigione.Text = "5"
                        f.btnSalva.PerformClick()
                        ' The description is surname and first name joined by a space: 'PROVA D3'
                        ' and 'AGENTE' give 'PROVA D3 AGENTE'.
                        Assert.Equal(1, Banco.Conta("ANAGRAFICA", "DescrizioneNominativo = 'PROVA D3 AGENTE' AND TipoContatto = 3 AND Provvigione = 5"))

                        ' The commission is typed with a decimal comma, and the table must then
                        ' hold 7.5.
                        f.txtProvvigione.Text = "7,5"
                        f.btnSalva.PerformClick()
                        Assert.Equal(1, Banco.Conta("ANAGRAFICA", "DescrizioneNominativo = 'PROVA D3 AGENTE' AND Provvigione = 7.5"))

                        f.btnElimina.PerformClick()
                        Assert.Equal(0, Banco.Conta("ANAGRAFICA", "Cognome = 'PROVA D3'"))
                    End Sub)
            End Using
        Finally
            Banco.Esegui("DELETE FROM ANAGRAFICA WHERE Cognome = 'PROVA D3'")
        End Try
    End Sub

    ''' <summary>
    ''' The name list filters the contacts and exports the filtered ones to an Excel file.
    ''' </summary>
    <Fact>
    Public Sub ElencoNominativi_FiltraEdEsportaInExcel()
        ' A Guid in the file name keeps repeated or parallel runs from writing to the same
        ' temporary file.
        Dim percorso = Path.Combine(Path.GetTempPath(), "prova_d4_" & Guid.NewGuid().ToString("N") & ".xlsx")
        Try
            For Each nome In {"PROVA D4 UNO", "PROVA D4 DUE"}
                NuovoNominativo(nome, 1, ", Città", ", 'Aosta'")
            Next
            Using r As New RispostaAiMessaggi(DialogResult.OK)
                Modale.Gestisci(Of Form_ElencoAnagrafica)(
                    Sub() AperturaForm.visElencoNominativi(Nothing, 0, 1),
                    Sub(elenco)
                        elenco.txtCercaNominativo.Text = "PROVA D4"
                        Assert.Equal(2, elenco.dgNominativi.RowCount)
                        Modale.Gestisci(Of FrmEsportaClienti)(
                            Sub() elenco.btnEsporta.PerformClick(),
                            Sub(esporta) Modale.ScegliFile(percorso, Sub() esporta.btnEsporta.PerformClick()))
                    End Sub)
            End Using
            Using wb As New XLWorkbook(percorso)
                Dim ws = wb.Worksheets.First()
                Assert.Equal("Nominativo", ws.Cell(1, 2).GetString())
                ' The export is in name order, so DUE comes before UNO. Column 2 holds the name,
                ' and column 5, read next, holds the city.
                Assert.Equal({"PROVA D4 DUE", "PROVA D4 UNO"}, {ws.Cell(2, 2).GetString(), ws.Cell(3, 2).GetString()})
                Assert.Equal("Aosta", ws.Cell(2, 5).GetString())
                ' An empty fourth row shows that only the two filtered contacts were exported.
                Assert.True(ws.Cell(4, 2).IsEmpty())
            End Using
        Finally
            Banco.Esegui("DELETE FROM ANAGRAFICA WHERE RagSociale LIKE 'PROVA D4%'")
            ' File.Delete does not throw when the file was never written.
            File.Delete(percorso)
        End Try
    End Sub

    ''' <summary>
    ''' Rows of an .xlsx sheet become customers; a row without a name and a row whose VAT number
    ''' is already registered are not imported.
    ''' </summary>
    <Fact>
    Public Sub ImportaDaExcel_RegistraIClientiNuovi()
        Dim percorso = Path.Combine(Path.GetTempPath(), "prova_d5_" & Guid.NewGuid().ToString("N") & ".xlsx")
        Try
            ' This VAT number is already registered, so sheet row 4, which repeats it, must not be
            ' imported.
            NuovoNominativo("PROVA D5 ESISTENTE", 1, ", Piva", ", '99999999990'")
            Using wb As New XLWorkbook()
                Dim ws = wb.Worksheets.Add("Clienti")
                ws.Cell(1, 1).Value = "Ragione sociale" : ws.Cell(1, 2).Value = "Partita IVA" : ws.Cell(1, 3).Value = "Città"
                ws.Cell(2, 1).Value = "PROVA D5 ALFA" : ws.Cell(2, 2).Value = "04172330995" : ws.Cell(2, 3).Value = "Bari"
                ws.Cell(3, 1).Value = "PROVA D5 BETA" : ws.Cell(3, 3).Value = "Lecce"
                ws.Cell(4, 1).Value = "PROVA D5 DOPPIO" : ws.Cell(4, 2).Value = "99999999990"
                ' Row 5 has a city but no name, so it must be skipped.
                ws.Cell(5, 3).Value = "Senza nome"
                wb.SaveAs(percorso)
            End Using
            Using r As New RispostaAiMessaggi(DialogResult.Yes)
                Modale.Gestisci(Of ImportaInAnagrafica)(
                    Sub() Modale.Clic(Modale.Pannello.ImportaDatiInExcelToolStripMenuItem),
                    Sub(f)
                        Modale.ScegliFile(percorso, Sub() f.btnSfoglia.PerformClick())
                        ' Choosing the file fills the sheet list, and the only sheet, Clienti, is
                        ' selected.
                        Assert.Equal("Clienti", f.cmbFoglio.Text)
                        f.btnImporta.PerformClick()
                    End Sub)
                ' Two of the four data rows are imported: ALFA and BETA, the second without a VAT
                ' number.
                Assert.Contains(r.Messaggi, Function(m) m.Contains("Nominativi importati: 2"))
            End Using
            Assert.Equal(1, Banco.Conta("ANAGRAFICA", "RagSociale = 'PROVA D5 ALFA' AND Piva = '04172330995' AND Città = 'Bari' AND TipoContatto = 1"))
            Assert.Equal(1, Banco.Conta("ANAGRAFICA", "RagSociale = 'PROVA D5 BETA' AND Città = 'Lecce'"))
            Assert.Equal(0, Banco.Conta("ANAGRAFICA", "RagSociale = 'PROVA D5 DOPPIO'"))
        Finally
            Banco.Esegui("DELETE FROM ANAGRAFICA WHERE RagSociale LIKE 'PROVA D5%'")
            File.Delete(percorso)
        End Try
    End Sub

    ''' <summary>
    ''' From a new DDT the customer is picked from the list, then from the typed search, and a
    ''' new one is registered quickly; each time the document receives the customer.
    ''' </summary>
    <Fact>
    Public Sub Documento_SceglieORegistraIlCliente()
        Try
            Dim id = NuovoNominativo("PROVA S13 ESISTENTE", 1, ", Città", ", 'Asti'")
            ' The messages raised while the document is open get the No answer here, unlike the
            ' other tests.
            Using r As New RispostaAiMessaggi(DialogResult.No)
                Modale.Gestisci(Of Form_Documenti)(
                    Sub() AperturaForm.NuovoDocumentoDiVendita(Nothing, 1, Nothing),
                    Sub(doc)
                        Modale.Gestisci(Of Form_RicercaNominativi)(
                            Sub() doc.btnClienti.PerformClick(),
                            Sub(elenco)
                                elenco.txtCercaNominativo.Text = "PROVA S13"
                                elenco.btnOK.PerformClick()
                            End Sub)
                        Assert.Equal(CStr(id), doc.txtIDAnagrafica.Text)
                        Assert.Equal("PROVA S13 ESISTENTE", doc.txtNomInModifica.Text.Trim())

                        ' Both fields are cleared so the next check proves that the typed search
                        ' filled them again.
                        doc.txtNomInModifica.Text = ""
                        doc.txtIDAnagrafica.Text = ""
                        Modale.Gestisci(Of dlgAnagrafica)(
                            Sub() doc.btnApriDlgAnagrafica.PerformClick(),
                            Sub(ricerca)
                                ricerca.txtCercaXRagSociale.Text = "PROVA S13 ESI"
                                ' SelezionaVoce is called directly, in place of the user's choice
                                ' in the search window.
                                ricerca.SelezionaVoce()
                            End Sub)
                        Assert.Equal(CStr(id), doc.txtIDAnagrafica.Text)

                        Modale.Gestisci(Of FrmAnagrafiche)(
                            Sub() Modale.Clic(doc.lblRegNuovo),
                            Sub(f)
                                f.txtRagSocialeCL.Text = "PROVA S13 NUOVO"
                                ' Saves the new contact and returns it to the document, whose
                                ' fields are checked below.
                                f.btnSalvaEInserisci.PerformClick()
                            End Sub)
                        Dim idNuovo = CInt(Banco.Scalare("SELECT IDAnagrafica FROM ANAGRAFICA WHERE RagSociale = 'PROVA S13 NUOVO'"))
                        Assert.Equal(CStr(idNuovo), doc.txtIDAnagrafica.Text)
                        Assert.Equal("PROVA S13 NUOVO", doc.txtNomInModifica.Text.Trim())
                    End Sub)
            End Using
        Finally
            ' Removes any document saved for these contacts before the contacts themselves.
            Banco.Esegui("DELETE FROM TabDocumenti WHERE IDAnagrafica IN (SELECT IDAnagrafica FROM ANAGRAFICA WHERE RagSociale LIKE 'PROVA S13%')")
            Banco.Esegui("DELETE FROM ANAGRAFICA WHERE RagSociale LIKE 'PROVA S13%'")
        End Try
    End Sub

    ''' <summary>A contact's attachment folder is one folder even when its name has a slash.</summary>
    <Fact>
    Public Sub Nominativo_CartellaAllegatiConLaBarraNelNome()
        Try
            Dim id = NuovoNominativo("PROVA D1 ROSSI/BIANCHI")
            ' The slash in the name becomes an underscore, so the path keeps a single last folder.
            ' With id 42 it ends in \Allegati\Cod42_PROVA D1 ROSSI_BIANCHI.
            Assert.EndsWith("\Allegati\Cod" & id & "_PROVA D1 ROSSI_BIANCHI", ModSQL_ANAGRAFICA._pathcartellaNominativo(id))
        Finally
            Banco.Esegui("DELETE FROM ANAGRAFICA WHERE RagSociale = 'PROVA D1 ROSSI/BIANCHI'")
        End Try
    End Sub

End Class

''' <summary>
''' Drives the program's windows from a test: the program's own routine opens the window
''' (ShowDialog or Show), the test's actions run on it once it is on screen, then it is closed.
''' </summary>
Public Module Modale

    ''' <summary>
    ''' Shared by every test in the run once Pannello has built it.
    ''' </summary>
    Private _pannello As PannelloPrincipale

    ''' <summary>The user and company the program's demo start sets (PannelloPrincipale.ImpostaModalitaDemo).</summary>
    Public Sub ComeNellaDemo()
        Banco.Prepara()
        VariabiliGlobali.intIDUtenteConnesso = 1
        ' The company with the lowest IDAzienda; NuovoNominativo writes this id into each row it
        ' adds.
        VariabiliGlobali.intIDAziendaCorrente = CInt(Banco.Scalare("SELECT MIN(IDAzienda) FROM AZIENDA"))
    End Sub

    ''' <summary>The main window, built (not shown) once: its buttons open the jobs.</summary>
    Public ReadOnly Property Pannello As PannelloPrincipale
        Get
            ' Built the first time it is needed and never shown; its menu items are clicked
            ' through Clic.
            If _pannello Is Nothing Then _pannello = New PannelloPrincipale()
            Return _pannello
        End Get
    End Property

    ''' <summary>
    ''' A click (or the event of metodo, e.g. OnDoubleClick) on a control, also of a window that is
    ''' not on screen: its handlers run as for the user's click.
    ''' </summary>
    Public Sub Clic(ctrl As Control, Optional metodo As String = "OnClick")
        ' A LinkLabel raises its click through OnLinkClicked. It gets the first link, or a new
        ' empty one when the label has none.
        If TypeOf ctrl Is LinkLabel Then
            Dim link = CType(ctrl, LinkLabel)
            Invoca(ctrl, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(If(link.Links.Count > 0, link.Links(0), New LinkLabel.Link())))
        Else
            Invoca(ctrl, metodo, EventArgs.Empty)
        End If
    End Sub

    Private Sub Invoca(oggetto As Object, metodo As String, argomento As Object)
        ' Finds a non-public instance method whose single parameter has exactly the argument's
        ' runtime type, e.g. OnClick(EventArgs) for EventArgs.Empty. If there is no such method, m
        ' is Nothing and Invoke throws a NullReferenceException.
        Dim m = oggetto.GetType().GetMethod(metodo, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {argomento.GetType()}, Nothing)
        m.Invoke(oggetto, {argomento})
    End Sub

    Public Sub Gestisci(Of T As Form)(apri As Action, agisci As Action(Of T))
        ' Matches T and any type derived from it. The type name is used only in failure messages.
        GestisciFinestra(GetType(T).Name, Function(f) TypeOf f Is T, apri, Sub(f) agisci(CType(f, T)))
    End Sub

    ''' <summary>
    ''' The file dialog that apri opens (Mono's FileDialog window) gets the path typed in its name
    ''' box and its Open/Save button pressed.
    ''' </summary>
    Public Sub ScegliFile(percorso As String, apri As Action)
        ' The dialog is recognised by the full name of its form type; its fields are then reached
        ' by reflection.
        GestisciFinestra("finestra di scelta file", Function(f) f.GetType().FullName = "System.Windows.Forms.CommonDialog+DialogForm", apri,
            Sub(f)
                ' The dialog form's owner field holds the file dialog whose name box and button
                ' are used below.
                Dim dialogo = Campo(f, "owner")
                CType(Campo(dialogo, "fileNameComboBox"), ComboBox).Text = percorso
                CType(Campo(dialogo, "openSaveButton"), Button).PerformClick()
            End Sub)
    End Sub

    ''' <summary>
    ''' Walks up the base types because GetField does not return private fields that a base class
    ''' declares. When no class in the chain has the field, it throws with the name of the object's
    ''' own type.
    ''' </summary>
    Private Function Campo(oggetto As Object, nome As String) As Object
        Dim t = oggetto.GetType()
        While t IsNot Nothing
            Dim c = t.GetField(nome, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance)
            If c IsNot Nothing Then Return c.GetValue(oggetto)
            t = t.BaseType
        End While
        Throw New MissingFieldException(oggetto.GetType().Name, nome)
    End Function

    Private Sub GestisciFinestra(nome As String, cerca As Func(Of Form, Boolean), apri As Action, agisci As Action(Of Form))
        Dim trovata As Boolean
        Dim errore As Exception = Nothing
        Dim gestita As Form = Nothing
        ' Windows open before the call, such as the outer windows of a nested call, can never
        ' match.
        Dim giaAperte = Application.OpenForms.Cast(Of Form)().ToList()
        Dim inizio = Date.Now
        Dim trova = Function() Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.Visible AndAlso cerca(x) AndAlso Not giaAperte.Contains(x))
        ' Catches the action's error so the window is still closed. A window still shown after
        ' Close becomes the error unless the action already failed.
        Dim esegui = Sub(f As Form)
                         trovata = True
                         Try
                             agisci(f)
                         Catch ex As Exception
                             errore = ex
                         End Try
                         If Not f.IsDisposed AndAlso f.Visible Then f.Close()
                         If errore Is Nothing AndAlso Not f.IsDisposed AndAlso f.Visible Then errore = New Exception("la finestra non si chiude")
                         gestita = f
                     End Sub
        ' A Windows Forms timer ticks through the message loop, and ShowDialog runs one of its
        ' own. The ticks therefore keep running while apri is blocked inside the dialog, and
        ' polling every 50 ms finds the window.
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick,
                Sub()
                    Dim f = trova()
                    If f IsNot Nothing Then
                        timer.Stop()
                        esegui(f)
                    ElseIf (Date.Now - inizio).TotalSeconds > 20 Then
                        ' another window waits for the user instead: closing it lets the test fail, not hang
                        timer.Stop()
                        Dim altre = Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Visible AndAlso Not giaAperte.Contains(x)).ToList()
                        errore = New Exception("aperte invece: " & String.Join(", ", altre.Select(Function(x) x.GetType().Name)))
                        altre.ForEach(Sub(x) x.Close())
                    End If
                End Sub
            timer.Start()
            ' Returns once the modal window has closed (ShowDialog), or at once when the routine
            ' uses Show.
            apri()
            timer.Stop()
        End Using
        ' No tick found the window, so it was opened with Show and is looked for once more here.
        If Not trovata Then
            ' opened without waiting (Show): the window is already there
            Dim f = trova()
            If f IsNot Nothing Then esegui(f)
        End If
        ' A window the program closed without disposing would be disposed by the finalizer, where
        ' Mono detaches it from its owner off the UI thread and aborts the run.
        If gestita IsNot Nothing AndAlso Not gestita.IsDisposed AndAlso Not gestita.Visible Then gestita.Dispose()
        ' Thrown only after the window was closed and disposed, and prefixed with the window's
        ' name.
        If errore IsNot Nothing Then Throw New Xunit.Sdk.XunitException(nome & ": " & errore.ToString())
        ' Fails when no matching window appeared, either after the 20 seconds or after a Show that
        ' opened nothing.
        Assert.True(trovata, nome & " non si è aperta")
    End Sub

End Module

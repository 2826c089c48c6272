Imports System.Data.SqlClient
Imports ObveVik.FirmaDigitale136

Partial Class FormSkIntervento
    Inherits Form

    ''' <summary>
    ''' Fills, clears and saves the transport sheet of a document, and opens the payment-date and
    ''' PDF dialogs. Each party section (client, loader, goods owner) can be filled in three ways.
    ''' It can come from a picker, which leaves the chosen registry id in the shared intElementoSel
    ''' that the handler then reads back. It can come from the current company record, or from the
    ''' recipient and destination fields already on the form. CaricaDatiInskTrasporto loads a saved
    ''' sheet into the controls, and Scrivi_AggiornaInSkTrasporto writes the controls back, choosing
    ''' insert or update from Registra and whether a row exists for the document id. Crea_Pdf first
    ''' requires the document to be saved with an unchanged taxable total, then hands off to the PDF
    ''' form, with the e-mail flag as the only difference between the two buttons.
    ''' </summary>
    Private Sub btnCommittente_Click(sender As Object, e As EventArgs) Handles btnCommittente.Click
        Try
            ' Reset before opening the picker, so that a picker closed without a choice leaves 0
            ' here and takes the restore branch below.
            intElementoSel = 0
            ' Snapshot the current client fields, trimmed, so they can be put back if the user
            ' picks nothing.
            Dim RagSoc As String = Trim(txtRagSocCommittente.Text)
            Dim Indirizzo As String = Trim(txtIndirizzoCommittente.Text)
            Dim Comune As String = Trim(txtCOmuneCommittente.Text)
            Dim Cap As String = Trim(txtCapCommittente.Text)
            Dim Prov As String = Trim(txtProvCommittente.Text)
            Dim Tel As String = Trim(txtTelCommittente.Text)
            Dim Piva As String = Trim(txtPivaCommittente.Text)
            ' Opens the name list modally for this document type; the chosen registry id is read
            ' back from intElementoSel once it returns.
            Call AperturaForm.visElencoNominativiPerDoc(Me, intTipoDocumento, 0)
            ' No selection: restore the snapshot and stop, so a cancelled search leaves the client
            ' fields as they were, apart from trimming.
            If intElementoSel = 0 Or intElementoSel = 0 Then
                txtRagSocCommittente.Text = RagSoc
                txtIndirizzoCommittente.Text = Indirizzo
                txtCOmuneCommittente.Text = Comune
                txtCapCommittente.Text = Cap
                txtProvCommittente.Text = Prov
                txtTelCommittente.Text = Tel
                txtPivaCommittente.Text = Piva
                Exit Sub
            End If
            ' The id is appended as a quoted filter fragment to the registry query, which should
            ' match at most one row.
            Dim dsAnag As DataSet = SQL_DSAnagrafica(" AND IDAnagrafica = '" & intElementoSel & "'")
            ' Each row overwrites all seven fields, so the last row wins; with zero rows the
            ' fields keep whatever they held before.
            For x As Integer = 0 To dsAnag.Tables(0).Rows.Count - 1
                ' Row values go into Text as text; a DBNull column is written as empty text.
                txtRagSocCommittente.Text = SafeText(dsAnag.Tables(0).Rows(x)("DescrizioneNominativo"))
                txtIndirizzoCommittente.Text = SafeText(dsAnag.Tables(0).Rows(x)("Indirizzo"))
                txtCOmuneCommittente.Text = SafeText(dsAnag.Tables(0).Rows(x)("Città"))
                txtCapCommittente.Text = SafeText(dsAnag.Tables(0).Rows(x)("Cap"))
                txtProvCommittente.Text = SafeText(dsAnag.Tables(0).Rows(x)("Provincia"))
                txtTelCommittente.Text = SafeText(dsAnag.Tables(0).Rows(x)("Telefono"))
                txtPivaCommittente.Text = SafeText(dsAnag.Tables(0).Rows(x)("Piva"))
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same pick-or-restore flow as the client button, writing into the loader fields and sharing
    ''' intElementoSel with the other pickers.
    ''' </summary>
    Private Sub btnCaricatore_Click(sender As Object, e As EventArgs) Handles btnCaricatore.Click
        Try
            ' Must be zeroed here too, or an id left by a previous picker would be taken as this
            ' picker's choice.
            intElementoSel = 0
            Dim RagSoc As String = Trim(txtRagSocCaricatore.Text)
            Dim Indirizzo As String = Trim(txtIndirizzoCaricatore.Text)
            Dim Comune As String = Trim(txtComuneCaricatore.Text)
            Dim Cap As String = Trim(txtCapCaricatore.Text)
            Dim Prov As String = Trim(txtProvCaricatore.Text)
            Dim Tel As String = Trim(txtTelCaricatore.Text)
            Dim Piva As String = Trim(txtPivaCaricatore.Text)
            Call AperturaForm.visElencoNominativiPerDoc(Me, intTipoDocumento, 0)
            If intElementoSel = 0 Or intElementoSel = 0 Then
                txtRagSocCaricatore.Text = RagSoc
                txtIndirizzoCaricatore.Text = Indirizzo
                txtComuneCaricatore.Text = Comune
                txtCapCaricatore.Text = Cap
                txtProvCaricatore.Text = Prov
                txtTelCaricatore.Text = Tel
                txtPivaCaricatore.Text = Piva
                Exit Sub
            End If
            ' Last matching registry row wins; no rows leaves the loader fields unchanged.
            Dim dsAnag As DataSet = SQL_DSAnagrafica(" AND IDAnagrafica = '" & intElementoSel & "'")
            For x As Integer = 0 To dsAnag.Tables(0).Rows.Count - 1
                txtRagSocCaricatore.Text = SafeText(dsAnag.Tables(0).Rows(x)("DescrizioneNominativo"))
                txtIndirizzoCaricatore.Text = SafeText(dsAnag.Tables(0).Rows(x)("Indirizzo"))
                txtComuneCaricatore.Text = SafeText(dsAnag.Tables(0).Rows(x)("Città"))
                txtCapCaricatore.Text = SafeText(dsAnag.Tables(0).Rows(x)("Cap"))
                txtProvCaricatore.Text = SafeText(dsAnag.Tables(0).Rows(x)("Provincia"))
                txtTelCaricatore.Text = SafeText(dsAnag.Tables(0).Rows(x)("Telefono"))
                txtPivaCaricatore.Text = SafeText(dsAnag.Tables(0).Rows(x)("Piva"))
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same pick-or-restore flow as the client button, writing into the goods-owner fields.
    ''' </summary>
    Private Sub btnProprietario_Click(sender As Object, e As EventArgs) Handles btnProprietario.Click
        Try
            ' Zeroed first so that a leftover id from another section's picker is not reused.
            intElementoSel = 0
            Dim RagSoc As String = Trim(txtRagSocProprietario.Text)
            Dim Indirizzo As String = Trim(txtIndirizzoProprietario.Text)
            Dim Comune As String = Trim(txtComuneProprietario.Text)
            Dim Cap As String = Trim(txtCapProprietario.Text)
            Dim Prov As String = Trim(txtProvProprietario.Text)
            Dim Tel As String = Trim(txtTelProprietario.Text)
            Dim Piva As String = Trim(txtPivaProprietario.Text)
            Call AperturaForm.visElencoNominativiPerDoc(Me, intTipoDocumento, 0)
            If intElementoSel = 0 Or intElementoSel = 0 Then
                txtRagSocProprietario.Text = RagSoc
                txtIndirizzoProprietario.Text = Indirizzo
                txtComuneProprietario.Text = Comune
                txtCapProprietario.Text = Cap
                txtProvProprietario.Text = Prov
                txtTelProprietario.Text = Tel
                txtPivaProprietario.Text = Piva
                Exit Sub
            End If
            ' Last matching row wins; an empty result leaves the owner fields untouched.
            Dim dsAnag As DataSet = SQL_DSAnagrafica(" AND IDAnagrafica = '" & intElementoSel & "'")
            For x As Integer = 0 To dsAnag.Tables(0).Rows.Count - 1
                txtRagSocProprietario.Text = SafeText(dsAnag.Tables(0).Rows(x)("DescrizioneNominativo"))
                txtIndirizzoProprietario.Text = SafeText(dsAnag.Tables(0).Rows(x)("Indirizzo"))
                txtComuneProprietario.Text = SafeText(dsAnag.Tables(0).Rows(x)("Città"))
                txtCapProprietario.Text = SafeText(dsAnag.Tables(0).Rows(x)("Cap"))
                txtProvProprietario.Text = SafeText(dsAnag.Tables(0).Rows(x)("Provincia"))
                txtTelProprietario.Text = SafeText(dsAnag.Tables(0).Rows(x)("Telefono"))
                txtPivaProprietario.Text = SafeText(dsAnag.Tables(0).Rows(x)("Piva"))
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

Private Sub lnkPulisciCampivettore_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkPulisciCampivettore.LinkClicked
PulisciCampiVettore()
End Sub
    ''' <summary>
    ''' Resets all six sections of the sheet; they touch disjoint controls, so the order of these
    ''' calls does not matter.
    ''' </summary>
    Sub PulisciSkTrasporto()
        PulisciCampiVettore()
        PulisciCampiCommittente()
        PulisciCampicaricatoreMerce()
        PuliscicampiproprietarioMerce()
        PuliscicampiLuogoCaricoMerce()
        PuliscicampiLuogoScaricoMerce()
    End Sub
Private Sub lnkPuliscicampicommittente_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkPuliscicampicommittente.LinkClicked
PulisciCampiCommittente()

End Sub

Private Sub lnkPuliscicampicaricatoreMerce_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkPuliscicampicaricatoreMerce.LinkClicked
PulisciCampicaricatoreMerce()
End Sub

Private Sub lnkPulisciCampiProprietarioMerce_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkPulisciCampiProprietarioMerce.LinkClicked
PuliscicampiproprietarioMerce()
End Sub

''' <summary>
''' This link clears both the loading and the unloading place, and through the loading-place routine
''' also the compiler's name.
''' </summary>
Private Sub lnkPuliscacampidatiCompilatore_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkPuliscacampidatiCompilatore.LinkClicked
PuliscicampiLuogoCaricoMerce()
PuliscicampiLuogoScaricoMerce()
End Sub
    ''' <summary>
    ''' The carrier section is the only one emptied completely, with no fixed text left in its name
    ''' field.
    ''' </summary>
    Sub PulisciCampiVettore()
        txtVettore.Clear()
        txtIndirizzoVettore.Clear()
        txtComuneVettore.Clear()
        txtCapVettore.Clear()
        txtProvinciaVettore.Clear()
        txtPivaVettore.Clear()
        txtTelVettore.Clear()
    End Sub
    ''' <summary>
    ''' The name field gets the fixed wording "Come intestatario documento" rather than being
    ''' emptied, so a cleared client section still shows that text while the other fields are blank.
    ''' </summary>
    Sub PulisciCampiCommittente()

        txtRagSocCommittente.Text = "Come intestatario documento"
        txtIndirizzoCommittente.Clear()
        txtCOmuneCommittente.Clear()
        txtCapCommittente.Clear()
        txtProvCommittente.Clear()
        txtPivaCommittente.Clear()
        txtTelCommittente.Clear()

    End Sub
    ''' <summary>
    ''' Like the client section, the loader's name field is reset to "Come intestatario documento"
    ''' and the rest is emptied.
    ''' </summary>
    Sub PulisciCampicaricatoreMerce()

        txtRagSocCaricatore.Text = "Come intestatario documento"
        txtIndirizzoCaricatore.Clear()
        txtComuneCaricatore.Clear()
        txtCapCaricatore.Clear()
        txtProvCaricatore.Clear()
        txtPivaCaricatore.Clear()
        txtTelCaricatore.Clear()
    End Sub
    ''' <summary>
    ''' The goods owner's default wording refers to the document's recipient rather than its holder.
    ''' </summary>
    Sub PuliscicampiproprietarioMerce()
        txtRagSocProprietario.Text = "Come destinatario documento"
        txtIndirizzoProprietario.Clear()
        txtComuneProprietario.Clear()
        txtCapProprietario.Clear()
        txtProvProprietario.Clear()
        txtPivaProprietario.Clear()
        txtTelProprietario.Clear()
    End Sub
    ''' <summary>
    ''' The compiler's name is cleared together with the loading place, so both clear paths (this
    ''' link and PulisciSkTrasporto) reset it.
    ''' </summary>
    Sub PuliscicampiLuogoCaricoMerce()
        txtNominativoCompilatore.Clear()
        txtIndirizzoLuogoCarico.Text = "Presso intestatario documento"
        txtComuneLuogoCarico.Clear()
        txtCapLuogoCarico.Clear()
        txtProvLuogoCarico.Clear()

    End Sub
    Sub PuliscicampiLuogoScaricoMerce()
        txtIndirizzoLuogoScarico.Text = "Presso destinazione documento"
        txtComuneLuogoScarico.Clear()
        txtCapLuogoScarico.Clear()
        txtProvLuogoScarico.Clear()

    End Sub
    Sub VerificaInBaseAIDTipoDocPerAggiornInSkTrasporto()

    End Sub
    ''' <summary>
    ''' Writes the sheet from the current controls; the SQL routines called here take no arguments,
    ''' so they presumably read the form fields themselves.
    ''' </summary>
    Sub Scrivi_AggiornaInSkTrasporto()
        Dim IDDoc As Integer


        ' An empty id box becomes 0, so the existence check below still gets a number; for
        ' example, "" gives 0, and "57" gives 57.
        If Len2(txtIDDoc.Text) = 0 Then
            IDDoc = 0
        Else
            IDDoc = Convert.ToInt32(txtIDDoc.Text)
        End If

        ' When Registra is True the sheet is always inserted, with no existence check.
        If Registra = True Then

            SQL_RegistraSkTrasporto()

        End If
        If Registra = False Then

            ' When Registra is False, an existing row for IDDoc is updated; otherwise a new one is
            ' inserted, so an edited document with no sheet yet still gets one.
            If SQL_verEsistIDDocInTAb_SkTrasporto(IDDoc) = True Then
                SQL_ModificaSkTrasporto()


            Else


                SQL_RegistraSkTrasporto()


            End If


        End If


    End Sub
    ''' <summary>
    ''' Copies the current company's name, address, VAT number and first phone into the client
    ''' section.
    ''' </summary>
    Private Sub lnkcaricaDatiIntestatarioInCommittente_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkcaricaDatiIntestatarioInCommittente.LinkClicked

        Dim Cap As String
        Dim Città As String
        Dim Descrizione As String
        Dim Indirizzo As String
        Dim Provincia As String
        Dim Telefono As String
        Dim Piva As String
        Dim DsAzienda As DataSet = DSAziendaCorrente()

        ' Last row of the company dataset wins; with no rows the locals stay Nothing, and
        ' assigning Nothing to a TextBox Text leaves it empty.
        For x As Integer = 0 To DsAzienda.Tables(0).Rows.Count - 1

            Descrizione = DsAzienda.Tables(0).Rows(x)("Denominazione")

            Indirizzo = DsAzienda.Tables(0).Rows(x)("Indirizzo")
            Città = DsAzienda.Tables(0).Rows(x)("Città")
            Cap = DsAzienda.Tables(0).Rows(x)("Cap")
            Provincia = DsAzienda.Tables(0).Rows(x)("Provincia")
            Piva = DsAzienda.Tables(0).Rows(x)("PartitaIVA")
            Telefono = DsAzienda.Tables(0).Rows(x)("Telefono1SO")

        Next
        txtRagSocCommittente.Text = Descrizione
        txtIndirizzoCommittente.Text = Indirizzo
        txtCOmuneCommittente.Text = Città
        txtCapCommittente.Text = Cap
        txtProvCommittente.Text = Provincia
        txtPivaCommittente.Text = Piva
        txtTelCommittente.Text = Telefono

    End Sub
    ''' <summary>
    ''' Same copy from the current company record as the client link, into the loader section.
    ''' </summary>
    Private Sub lnkcaricaDatiIntestatarioInCaricatore_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkcaricaDatiIntestatarioInCaricatore.LinkClicked
        Dim int As Integer = intIDAziendaCorrente
        Dim Cap As String
        Dim Città As String
        Dim Descrizione As String
        Dim Indirizzo As String
        Dim Provincia As String
        Dim Telefono As String
        Dim Piva As String
        Dim DsAzienda As DataSet = DSAziendaCorrente()

        ' Last company row wins; zero rows leaves the locals Nothing, which empties the loader
        ' fields.
        For x As Integer = 0 To DsAzienda.Tables(0).Rows.Count - 1

            Descrizione = DsAzienda.Tables(0).Rows(x)("Denominazione")

            Indirizzo = DsAzienda.Tables(0).Rows(x)("Indirizzo")
            Città = DsAzienda.Tables(0).Rows(x)("Città")
            Cap = DsAzienda.Tables(0).Rows(x)("Cap")
            Provincia = DsAzienda.Tables(0).Rows(x)("Provincia")
            Piva = DsAzienda.Tables(0).Rows(x)("PartitaIVA")
            Telefono = DsAzienda.Tables(0).Rows(x)("Telefono1SO")

        Next
        txtRagSocCaricatore.Text = Descrizione
        txtIndirizzoCaricatore.Text = Indirizzo
        txtComuneCaricatore.Text = Città
        txtCapCaricatore.Text = Cap
        txtProvCaricatore.Text = Provincia
        txtPivaCaricatore.Text = Piva
        txtTelCaricatore.Text = Telefono

    End Sub

    ''' <summary>
    ''' Copies the document recipient fields (the _D boxes) into the goods-owner section, trimming
    ''' each and turning an empty source into an empty string.
    ''' </summary>
    Private Sub lnkcaricaDatiDestinatarioInProprietario_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkcaricaDatiDestinatarioInProprietario.LinkClicked

        Dim RagSoc_D As String
        If Len2(txtRagSoc_D.Text) = 0 Then
            RagSoc_D = ""
        Else
            RagSoc_D = Trim(txtRagSoc_D.Text)

        End If
        Dim INdirizzo_D
        If Len2(txtIndirizzo_D.Text) = 0 Then


        Else
            INdirizzo_D = Trim(txtIndirizzo_D.Text)

        End If
        Dim Città_D As String
        If Len2(txtCittà_D.Text) = 0 Then
            Città_D = ""
        Else
            Città_D = Trim(txtCittà_D.Text)

        End If
        Dim Cap_D As String
        If Len2(txtCap_D.Text) = 0 Then
            Cap_D = ""
        Else
            Cap_D = Trim(txtCap_D.Text)

        End If
        Dim Provincia_D As String
        If Len2(txtProvincia_D.Text) = 0 Then
            Provincia_D = ""
        Else
            Provincia_D = Trim(txtProvincia_D.Text)

        End If
        Dim Piva_D As String
        If Len2(txtPIVA_D.Text) = 0 Then
            Piva_D = ""
        Else
            Piva_D = Trim(txtPIVA_D.Text)

        End If
        Dim Tel_D As String
        If Len2(txtTelefono_D.Text) = 0 Then
            Tel_D = ""
        Else
            Tel_D = Trim(txtTelefono_D.Text)

        End If
        ' All seven owner fields are overwritten, including with empty strings, so earlier owner
        ' data is always replaced.
        txtRagSocProprietario.Text = RagSoc_D
        txtIndirizzoProprietario.Text = INdirizzo_D
        txtComuneProprietario.Text = Città_D
        txtCapProprietario.Text = Cap_D
        txtProvProprietario.Text = Provincia_D
        txtPivaProprietario.Text = Piva_D
        txtTelProprietario.Text = Tel_D

    End Sub
    ''' <summary>
    ''' Fills only the loading place's address, city, postcode and province from the current
    ''' company; the compiler's name is left alone.
    ''' </summary>
    Private Sub lnkCaricaDatiLuogoCaRICO_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkCaricaDatiLuogoCaRICO.LinkClicked
        Dim int As Integer = intIDAziendaCorrente
        Dim Cap As String
        Dim Città As String
        Dim Indirizzo As String
        Dim Provincia As String
        Dim DsAzienda As DataSet = DSAziendaCorrente()

        ' Last company row wins, as in the other company-copy links.
        For x As Integer = 0 To DsAzienda.Tables(0).Rows.Count - 1

            Indirizzo = DsAzienda.Tables(0).Rows(x)("Indirizzo")
            Città = DsAzienda.Tables(0).Rows(x)("Città")
            Cap = DsAzienda.Tables(0).Rows(x)("Cap")
            Provincia = DsAzienda.Tables(0).Rows(x)("Provincia")

        Next

        txtIndirizzoLuogoCarico.Text = Indirizzo
        txtComuneLuogoCarico.Text = Città
        txtCapLuogoCarico.Text = Cap
        txtProvLuogoCarico.Text = Provincia


    End Sub
    ''' <summary>
    ''' Copies the destination fields (the _D2 boxes) into the unloading place, trimmed, with empty
    ''' sources giving empty strings.
    ''' </summary>
    Private Sub lnkCaricaDatiDestinazioneInLuogoScarico_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkCaricaDatiDestinazioneInLuogoScarico.LinkClicked


        Dim INdirizzo_D2
        If Len2(txtIndirizzo_D2.Text) = 0 Then
            INdirizzo_D2 = ""

        Else
            INdirizzo_D2 = Trim(txtIndirizzo_D2.Text)

        End If
        Dim Città_D2 As String
        If Len2(txtCittà_D2.Text) = 0 Then
            Città_D2 = ""
        Else
            Città_D2 = Trim(txtCittà_D2.Text)

        End If
        Dim Cap_D2 As String
        If Len2(txtCap_D2.Text) = 0 Then
            Cap_D2 = ""
        Else
            Cap_D2 = Trim(txtCap_D2.Text)

        End If
        Dim Provincia_D2 As String
        If Len2(txtProvincia_D2.Text) = 0 Then
            Provincia_D2 = ""
        Else
            Provincia_D2 = Trim(txtProvincia_D2.Text)

        End If
        txtIndirizzoLuogoScarico.Text = INdirizzo_D2
        txtComuneLuogoScarico.Text = Città_D2
        txtCapLuogoScarico.Text = Cap_D2
        txtProvLuogoScarico.Text = Provincia_D2


    End Sub
    ''' <summary>
    ''' Loads the saved sheet for intIDDoc into every control of the sheet, including the print
    ''' option checkbox.
    ''' </summary>
    Sub CaricaDatiInskTrasporto(intIDDoc As Integer)
        Dim dsSKT As DataSet = SQL_DSTab_SkTrasporto(intIDDoc)
        ' With no saved row nothing is changed, so the controls keep their current values; with
        ' several rows the last one wins.
        For x As Integer = 0 To dsSKT.Tables(0).Rows.Count - 1
            ' StampaSk must be a non-null boolean column; it drives opzStampaSchedaTrasporto
            ' below.
            Dim StampaSk As Boolean = dsSKT.Tables(0).Rows(x)("StampaSk")
            txtVettore.Text = dsSKT.Tables(0).Rows(x)("RagSocVettore")
            txtIndirizzoVettore.Text = dsSKT.Tables(0).Rows(x)("IndirizzoVettore")
            txtComuneVettore.Text = dsSKT.Tables(0).Rows(x)("ComuneVettore")
            txtCapVettore.Text = dsSKT.Tables(0).Rows(x)("CapVettore")
            txtProvinciaVettore.Text = dsSKT.Tables(0).Rows(x)("PrVettore")
            txtTelVettore.Text = dsSKT.Tables(0).Rows(x)("TelVettore")
            txtPivaVettore.Text = dsSKT.Tables(0).Rows(x)("PivaVettore")
            txtRagsocCommittente.Text = dsSKT.Tables(0).Rows(x)("RagSocCommittente")
            txtIndirizzoCommittente.Text = dsSKT.Tables(0).Rows(x)("IndirizzoCommittente")
            txtCOmuneCommittente.Text = dsSKT.Tables(0).Rows(x)("ComuneCommittente")
            txtCapCommittente.Text = dsSKT.Tables(0).Rows(x)("CapCommittente")
            txtProvCommittente.Text = dsSKT.Tables(0).Rows(x)("PrCommittente")
            txtPivaCommittente.Text = dsSKT.Tables(0).Rows(x)("PivaCommittente")
            txtTelCommittente.Text = dsSKT.Tables(0).Rows(x)("TelCommittente")
            txtRagsocCaricatore.Text = dsSKT.Tables(0).Rows(x)("RagSocCaricatore")
            txtIndirizzoCaricatore.Text = dsSKT.Tables(0).Rows(x)("IndirizzoCaricatore")
            txtComuneCaricatore.Text = dsSKT.Tables(0).Rows(x)("ComuneCaricatore")
            txtCapCaricatore.Text = dsSKT.Tables(0).Rows(x)("CapCaricatore")
            txtProvCaricatore.Text = dsSKT.Tables(0).Rows(x)("PrCaricatore")
            txtPivaCaricatore.Text = dsSKT.Tables(0).Rows(x)("PivaCaricatore")
            txtTelCaricatore.Text = dsSKT.Tables(0).Rows(x)("TelCaricatore")
            txtRagsocProprietario.Text = dsSKT.Tables(0).Rows(x)("RagSocProprietario")
            txtIndirizzoProprietario.Text = dsSKT.Tables(0).Rows(x)("IndirizzoProprietario")
            txtComuneProprietario.Text = dsSKT.Tables(0).Rows(x)("ComuneProprietario")
            txtCapproprietario.Text = dsSKT.Tables(0).Rows(x)("CapProprietario")
            txtProvProprietario.Text = dsSKT.Tables(0).Rows(x)("PrProprietario")
            txtPivaProprietario.Text = dsSKT.Tables(0).Rows(x)("PivaProprietario")
            txtTelProprietario.Text = dsSKT.Tables(0).Rows(x)("TelProprietario")
            txtNominativoCompilatore.Text = dsSKT.Tables(0).Rows(x)("NominativoCompilatore")
            txtIndirizzoLuogoCarico.Text = dsSKT.Tables(0).Rows(x)("IndirizzoLuogocarico")
            txtComuneLuogoCarico.Text = dsSKT.Tables(0).Rows(x)("ComuneLuogoCarico")
            txtCapLuogoCarico.Text = dsSKT.Tables(0).Rows(x)("CapLuogoCarico")
            txtProvLuogoCarico.Text = dsSKT.Tables(0).Rows(x)("PrLuogocarico")
            txtIndirizzoLuogoScarico.Text = dsSKT.Tables(0).Rows(x)("IndirizzoLuogoScarico")
            txtComuneLuogoScarico.Text = dsSKT.Tables(0).Rows(x)("ComuneLuogoScarico")
            txtCapLuogoScarico.Text = dsSKT.Tables(0).Rows(x)("CapLuogoScarico")
            txtProvLuogoScarico.Text = dsSKT.Tables(0).Rows(x)("PrLuogoScarico")
            If StampaSk = True Then
                opzStampaSchedaTrasporto.Checked = True

            Else
                opzStampaSchedaTrasporto.Checked = False

            End If
        Next
        ' Runs after the loop even when no row was found, so the enabled state always follows the
        ' current checkbox value.
        AbilitaDisabilitaSkrasporti()
    End Sub

    Private Sub panelPulsanti_Paint(sender As Object, e As PaintEventArgs) Handles panelPulsanti.Paint

    End Sub

    ''' <summary>
    ''' Opens the payment-date dialog for this document, passing the current date or Nothing.
    ''' </summary>
    Private Sub linkModDataSaldoDoc_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles linkModDataSaldoDoc.LinkClicked

        Dim FrmAggDataSaldo As New FrmAggDataSaldoDoc

        Dim data As String
        ' The id text is converted to Integer implicitly; an empty box means the document has not
        ' been saved yet.
        If Len2(txtIDDoc.Text) = 0 Then
            MessageBoxAutoClose.Show("Registrare prima il documento!", "attenzione")
            Exit Sub
        End If
        Dim intIDDoc As Integer = txtIDDoc.Text
        FrmAggDataSaldo.Owner = Me
        ' "  /  /" is what the masked date box shows when blank; that case is passed on as Nothing
        ' rather than as a date string.
        If txtDataSaldoDoc.Text = "  /  /" Then

            data = Nothing
        Else
            data = Trim(txtDataSaldoDoc.Text)

        End If
        ' Inizializza gets this form and the document id before the dialog is shown modally with
        ' ShowDialog.
        FrmAggDataSaldo.Inizializza(Me, intIDDoc, data)
        FrmAggDataSaldo.ShowDialog()
        FrmAggDataSaldo.Dispose()


    End Sub

    Private Sub lnkCancellaDataSaldo_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkCancellaDataSaldo.LinkClicked
        ' Only empties the date box on the form; nothing here writes to the database.
        txtDataSaldoDoc.Text = ""
    End Sub

    ''' <summary>
    ''' PDF only; the flag passed is False.
    ''' </summary>
    Private Sub btnReportPdf_Click(sender As Object, e As EventArgs) Handles btnReportPdf.Click
        Crea_Pdf(False)
    End Sub

    ''' <summary>
    ''' Same PDF path as the report button, with the flag that asks for sending by e-mail
    ''' afterwards.
    ''' </summary>
    Private Sub btnInviaMail_Click(sender As Object, e As EventArgs) Handles btnInviaMail.Click
        Crea_Pdf(True)
    End Sub
    ''' <summary>
    ''' Checks that the document is saved and unchanged, then opens the PDF form for this single
    ''' document, with e-mail sending controlled by bitInviaEmailDOpoPDF.
    ''' </summary>
    Private Sub Crea_Pdf(bitInviaEmailDOpoPDF As Boolean)

        Dim t_n As Integer
        Dim ColelzIdDoc As New Collection
        ColelzIdDoc.Clear()
        ' This conversion sits outside the Try, and an empty box counts as 0; an id of
        ' 0 means the document has not been saved yet.
        Dim intIDDOc As Integer = If(Len2(txtIDDoc.Text) = 0, 0, Convert.ToInt32(txtIDDoc.Text))
        If intIDDOc = 0 Then
            MessageBoxAutoClose.Show("Registrare prima il documento!", "attenzione")
            Exit Sub
        End If
        Try
            ' Compares the stored taxable total with the one on screen; for example, a stored
            ' 100.00 against 120.00 shown stops here and asks for the document to be saved again.
            ' If the query or the conversion fails, the empty Catch lets generation go on.
            Dim tot_impo_salvato As Decimal = cl._sqlScalar_dec("Select TotaleImponibile from TabDocumenti WHERE IDDocumento = '" & intIDDOc & "'")
            If tot_impo_salvato <> Convert.ToDecimal(txtTotImponibile.Text) Then
                MessageBoxAutoClose.Show("Modificare prima il documento!", "attenzione")
                Exit Sub
            End If
        Catch ex As Exception

        End Try

        Dim intInsPrzIvato As Boolean = opzInsPrzIvato.Checked
        ' The collection holds just this document id and is passed to the PDF form as its list of
        ' documents.
        ColelzIdDoc.Add(intIDDOc)

        Dim lstDocDTType = ColelzIdDoc
        ' t_n is 1 when opzDataProduzLotto is checked and 0 otherwise, and is passed through
        ' unchanged.
        If opzDataProduzLotto.Checked Then
            t_n = 1
        Else
            t_n = 0

        End If
        ' The empty strings and the final False are the same for both buttons; only the e-mail
        ' flag differs.
        Call AperturaForm.visRegDocPDF(Me, intTipoDocumento, intIDDOc, "", "", "", intInsPrzIvato, lstDocDTType, t_n, bitInviaEmailDOpoPDF, False)
    End Sub


End Class

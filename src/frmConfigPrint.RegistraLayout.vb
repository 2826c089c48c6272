Partial Public Class frmConfigPrint
    Inherits Form

    ''' <summary>
    ''' Saves the whole print layout in one pass. The font settings go out first. Then every block's
    ''' checkboxes and text boxes are read into locals, and each value is written under its own
    ''' string key through the _Agg_ helpers. Last, the owning preview form is told to reload. The
    ''' header and detail blocks are all read before any of them is written, while the totals and
    ''' VAT blocks read and write one block at a time. Before any write, every box must be blank or
    ''' convertible to Single; beyond that, what the user types is what gets stored.
    ''' </summary>
    Private Sub btnRegistra_Click(sender As Object, e As EventArgs) Handles btnRegistra.Click

        If Not CampiNumericiValidi(txtXLogo, txtYLogo, txtHeightLogo, txtWidthLogo,
                txtXEticTipoDoc, txtYEticTipoDoc, txtWidthEticTipoDoc, txtHeightEticTipoDoc,
                txtXEticNumDoc, txtYEticNumDoc, txtWidthEticNumDoc, txtHeightEticNumDoc,
                txtXEticDataDoc, txtYEticDataDoc, txtWidthEticDataDoc, txtHeightEticDataDoc,
                txtXTopDestinazione, txtYTopDestinazione, txtWidthTopDestinazione, txtHeightTopDestinazione,
                txtXEticCodCliente, txtYEticCodCliente, txtWidthEticCodCliente, txtHeightEticCodCliente,
                txtXEticPiva, txtYEticPiva, txtWidthEticPiva, txtHeightEticPiva,
                txtXEticCodFisc, txtYEticCodFisc, txtWidthEticCodFisc, txtHeightEticCodFisc,
                txtXEticNPagina, txtYEticNPagina, txtWidthEticNPagina, txtHeightEticNPagina,
                txtXEticDescrPag, txtYEticDescrPag, txtWidthEticDescrPag, txtHeightEticDescrPag,
                txtXEticBanca, txtYEticBanca, txtWidthEticBanca, txtHeightEticBanca,
                txtYDettagli, txtYDettagliFinale, txtColCodArt, txtDescrizione, txtUM, txtQTa,
                txtPrezzo, txtSconto, txtImporto, txtCodIva, txtNumRighePerPagina,
                txtXEticTotMerce, txtYEticTotMerce, txtWidthEticTotMerce, txtHeightEticTotMerce,
                txtXEticTotSconto, txtYEticTotSconto, txtWidthEticTotSconto, txtHeightEticTotSconto,
                txtXEticNettoMerce, txtYEticNettoMerce, txtWidthEticNettoMerce, txtHeightEticNettoMerce,
                txtXEticTotImponibile, txtYEticTotImponibile, txtWidthEticTotImponibile, txtHeightEticTotImponibile,
                txtXEticTotImposta, txtYEticTotImposta, txtWidthEticTotImposta, txtHeightEticTotImposta,
                txtXEticTotDoc, txtYEticTotDoc, txtWidthEticTotDoc, txtHeightEticTotDoc,
                txtXEticNote, txtYEticNote, txtWidthEticNote, txtHeightEticNote,
                txtXEticCodIvaRiep, txtYEticCodIvaRiep, txtWidthEticCodIvaRiep, txtHeightEticCodIvaRiep,
                txtXImponibileIvaRiep, txtYImponibileIvaRiep, txtWidthImponibileIvaRiep, txtHeightImponibileIvaRiep,
                txtXEticAliqIvaRiep, txtYEticAliqIvaRiep, txtWidthEticAliqIvaRiep, txtHeightEticAliqIvaRiep,
                txtXImpostaIvaRiep, txtYImpostaIvaRiep, txtWidthImpostaIvaRiep, txtHeightImpostaIvaRiep,
                txtposYPagineSucc) Then
            MessageBox.Show("Inserire un valore numerico valido", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If


        ' Size and family are applied with scope "All", so one choice here sets the font of every
        ' printed block; this screen has no per-block font. The size is passed as the combo's
        ' text, with no conversion in this handler.
        _AggDimFontPrint(cmbDimFont.Text, "All")
        _AggiornaNomeFontPrint(cmbElencoFont.Text, "All")

        ' The three option buttons are tested in this order and the first checked one wins. If
        ' none is checked, no style call is made and whatever style was stored before stays
        ' unchanged.
        If opzNormale.Checked Then
            _AggiornaStyleFontPrint("Regular", "All")
        ElseIf opzGrassetto.Checked Then
            _AggiornaStyleFontPrint("Bold", "All")
        ElseIf opzCorsivo.Checked Then
            _AggiornaStyleFontPrint("Italic", "All")
        End If

        'logo top-sinistro
        Dim visLogoTop As Boolean = chkLogoVisibile.Checked
        ' Each block is described by four Single values (left, top, height and width) plus
        ' visibility flags. The logo has a single visibility flag and no border flag, unlike the
        ' text blocks below.
        Dim xLogo As Single
        Dim yLogo As Single
        Dim HeightLogo As Single
        Dim WidthLogo As Single

        ' The empty check turns a blank box into 0 instead of converting it. Any other text is
        ' converted to Single implicitly, using the current culture: under an Italian locale
        ' "12,5" becomes 12.5. Text that is not a number is rejected by the check at the start
        ' of the handler, before anything is written.
        If Len2(txtXLogo.Text) = 0 Then
            xLogo = 0
        Else
            xLogo = txtXLogo.Text
        End If

        If Len2(txtYLogo.Text) = 0 Then
            yLogo = 0
        Else
            yLogo = txtYLogo.Text
        End If

        If Len2(txtHeightLogo.Text) = 0 Then
            ' A blank height or width is stored as 0 as well. The handler never substitutes a
            ' default size, so clearing both boxes saves a zero-sized logo.
            HeightLogo = 0
        Else
            HeightLogo = txtHeightLogo.Text
        End If

        If Len2(txtWidthLogo.Text) = 0 Then
            WidthLogo = 0
        Else
            WidthLogo = txtWidthLogo.Text
        End If

        'Descrizione dl documento "Ricevuta-Fattura" in sinistra nella pagina
        Dim VisBordoEticTipoDoc As Boolean = chkVisBordoEticTipoDoc.Checked
        Dim VisEticTipoDoc As Boolean = chkVisEticTipoDoc.Checked
        ' The same blank-means-0, otherwise-convert rule as for the logo is applied to each of the
        ' four boxes of every block that follows.
        Dim xRectTipoDoc, yRectTipoDoc As Single
        Dim WidthTipoDoc, HeightTipoDoc As Single
        If Len2(txtXEticTipoDoc.Text) = 0 Then
            xRectTipoDoc = 0
        Else
            xRectTipoDoc = txtXEticTipoDoc.Text
        End If

        If Len2(txtYEticTipoDoc.Text) = 0 Then
            yRectTipoDoc = 0
        Else
            yRectTipoDoc = txtYEticTipoDoc.Text
        End If

        If Len2(txtWidthEticTipoDoc.Text) = 0 Then
            WidthTipoDoc = 0
        Else
            WidthTipoDoc = txtWidthEticTipoDoc.Text
        End If

        If Len2(txtHeightEticTipoDoc.Text) = 0 Then
            HeightTipoDoc = 0
        Else
            HeightTipoDoc = txtHeightEticTipoDoc.Text
        End If


        'Numero documento in alto a sinistra
        Dim VisBordoEticNumDoc As Boolean = chkVisBordoEticNumDoc.Checked
        Dim VisEticNumDoc As Boolean = chkVisEticNumDoc.Checked
        Dim xRectNumDoc, yRectNumDoc As Single
        Dim WidthNumDoc, HeightNumDoc As Single

        ' For example, "45" in txtXEticNumDoc gives xRectNumDoc = 45, and an empty box gives 0.
        ' Both values reach the same helper later, so a stored 0 cannot be told apart from a
        ' cleared box.
        If Len2(txtXEticNumDoc.Text) = 0 Then
            xRectNumDoc = 0
        Else
            xRectNumDoc = txtXEticNumDoc.Text
        End If

        If Len2(txtYEticNumDoc.Text) = 0 Then
            yRectNumDoc = 0
        Else
            yRectNumDoc = txtYEticNumDoc.Text
        End If

        If Len2(txtWidthEticNumDoc.Text) = 0 Then
            WidthNumDoc = 0
        Else
            WidthNumDoc = txtWidthEticNumDoc.Text
        End If

        If Len2(txtHeightEticNumDoc.Text) = 0 Then
            HeightNumDoc = 0
        Else
            HeightNumDoc = txtHeightEticNumDoc.Text
        End If

        'Data documento in alto a sinistra 
        Dim VisBordoEticDataDoc As Boolean = chkVisBordoEticDataDoc.Checked
        ' The local is spelled VisEticdatadoc, but the value is saved under the key
        ' "VisEticDataDoc". The stored setting is known by the key string, not by the variable
        ' name.
        Dim VisEticdatadoc As Boolean = chkVisEticDataDoc.Checked
        Dim xRectDataDoc, yRectDataDoc As Single
        Dim WidthDataDoc, HeightDataDoc As Single

        If Len2(txtXEticDataDoc.Text) = 0 Then
            xRectDataDoc = 0
        Else
            xRectDataDoc = txtXEticDataDoc.Text
        End If

        If Len2(txtYEticDataDoc.Text) = 0 Then
            yRectDataDoc = 0
        Else
            yRectDataDoc = txtYEticDataDoc.Text
        End If

        If Len2(txtWidthEticDataDoc.Text) = 0 Then
            WidthDataDoc = 0
        Else
            WidthDataDoc = txtWidthEticDataDoc.Text
        End If

        If Len2(txtHeightEticDataDoc.Text) = 0 Then
            HeightDataDoc = 0
        Else
            HeightDataDoc = txtHeightEticDataDoc.Text
        End If

        'Testata intestazione destinatario (cliente)
        Dim VisBordoEticDestTop As Boolean = chkVisBordoEticDest.Checked
        ' This checkbox follows a different naming pattern from the other blocks. The text boxes
        ' below say "Destinazione" while the saved keys say "Destinatario", so renaming controls
        ' or variables must leave the key strings untouched.
        Dim VisEticDestTop As Boolean = chkEticDestTopVisibile.Checked


        Dim xRectTopDestinatario, yRectTopDestinatario As Single
        Dim WidthTopDestinatario, HeightTopDestinatario As Single

        If Len2(txtXTopDestinazione.Text) = 0 Then
            xRectTopDestinatario = 0
        Else
            xRectTopDestinatario = txtXTopDestinazione.Text
        End If

        If Len2(txtYTopDestinazione.Text) = 0 Then
            yRectTopDestinatario = 0
        Else
            yRectTopDestinatario = txtYTopDestinazione.Text
        End If

        If Len2(txtWidthTopDestinazione.Text) = 0 Then
            WidthTopDestinatario = 0
        Else
            WidthTopDestinatario = txtWidthTopDestinazione.Text
        End If

        If Len2(txtHeightTopDestinazione.Text) = 0 Then
            HeightTopDestinatario = 0
        Else
            HeightTopDestinatario = txtHeightTopDestinazione.Text
        End If

        'Codice cliente (assegnato da noi in anagrafica clienti)
        Dim VisBordoEticCodCliente As Boolean = chkVisBordoEticCodCliente.Checked
        Dim VisEticCodCliente As Boolean = chkVisEticCodCliente.Checked
        Dim xRectCodCliente, yRectCodCliente As Single
        Dim WidthCodCliente, HeightCodCliente As Single

        ' The customer code values are only held in locals here and are not written until the long
        ' write section further down. Every box was already checked for conversion at the start
        ' of the handler.
        If Len2(txtXEticCodCliente.Text) = 0 Then
            xRectCodCliente = 0
        Else
            xRectCodCliente = txtXEticCodCliente.Text
        End If

        If Len2(txtYEticCodCliente.Text) = 0 Then
            yRectCodCliente = 0
        Else
            yRectCodCliente = txtYEticCodCliente.Text
        End If

        If Len2(txtWidthEticCodCliente.Text) = 0 Then
            WidthCodCliente = 0
        Else
            WidthCodCliente = txtWidthEticCodCliente.Text
        End If

        If Len2(txtHeightEticCodCliente.Text) = 0 Then
            HeightCodCliente = 0
        Else
            HeightCodCliente = txtHeightEticCodCliente.Text
        End If

        'Partita Iva cliente
        Dim VisBordoEticPiva As Boolean = chkVisBordoEticPiva.Checked
        Dim VisEticPiva As Boolean = chkVisEticPiva.Checked
        Dim xRectPiva, yRectPiva As Single
        Dim WidthPiva, HeightPiva As Single

        ' Same four-box pattern for the VAT number block; each box is converted on its own, so one
        ' blank box gives 0 for that value only.
        If Len2(txtXEticPiva.Text) = 0 Then
            xRectPiva = 0
        Else
            xRectPiva = txtXEticPiva.Text
        End If

        If Len2(txtYEticPiva.Text) = 0 Then
            yRectPiva = 0
        Else
            yRectPiva = txtYEticPiva.Text
        End If

        If Len2(txtWidthEticPiva.Text) = 0 Then
            WidthPiva = 0
        Else
            WidthPiva = txtWidthEticPiva.Text
        End If

        If Len2(txtHeightEticPiva.Text) = 0 Then
            HeightPiva = 0
        Else
            HeightPiva = txtHeightEticPiva.Text
        End If


        'Codice Fiscale cliente
        Dim VisBordoEticCodFisc As Boolean = chkVisBordoEticCodFisc.Checked
        Dim VisEticCodFisc As Boolean = chkVisEticCodFisc.Checked
        Dim xRectCodFisc, yRectCodFisc As Single
        Dim WidthCodFisc, HeightCodFisc As Single

        If Len2(txtXEticCodFisc.Text) = 0 Then
            xRectCodFisc = 0
        Else
            xRectCodFisc = txtXEticCodFisc.Text
        End If

        If Len2(txtYEticCodFisc.Text) = 0 Then
            yRectCodFisc = 0
        Else
            yRectCodFisc = txtYEticCodFisc.Text
        End If

        If Len2(txtWidthEticCodFisc.Text) = 0 Then
            WidthCodFisc = 0
        Else
            WidthCodFisc = txtWidthEticCodFisc.Text
        End If

        If Len2(txtHeightEticCodFisc.Text) = 0 Then
            HeightCodFisc = 0
        Else
            HeightCodFisc = txtHeightEticCodFisc.Text
        End If

        'Numero Pagina
        Dim VisBordoEticNPagina As Boolean = chkVisBordoEticNPagina.Checked
        Dim VisEticNPagina As Boolean = chkVisEticNPagina.Checked
        Dim xRectNPagina, yRectNPagina As Single
        Dim WidthNPagina, HeightNPagina As Single

        ' The page-number label ("x of z" in the print) gets its own rectangle here, independent
        ' of the page description block that follows.
        If Len2(txtXEticNPagina.Text) = 0 Then
            xRectNPagina = 0
        Else
            xRectNPagina = txtXEticNPagina.Text
        End If

        If Len2(txtYEticNPagina.Text) = 0 Then
            yRectNPagina = 0
        Else
            yRectNPagina = txtYEticNPagina.Text
        End If

        If Len2(txtWidthEticNPagina.Text) = 0 Then
            WidthNPagina = 0
        Else
            WidthNPagina = txtWidthEticNPagina.Text
        End If

        If Len2(txtHeightEticNPagina.Text) = 0 Then
            HeightNPagina = 0
        Else
            HeightNPagina = txtHeightEticNPagina.Text
        End If

        'Descrizione Pagina
        Dim VisBordoEticDescrPag As Boolean = chkVisBordoEticDescrPag.Checked
        Dim VisEticDescrPag As Boolean = chkVisEticDescrPag.Checked
        Dim xRectDescrPag, yRectDescrPag As Single
        Dim WidthDescrPag, HeightDescrPag As Single

        If Len2(txtXEticDescrPag.Text) = 0 Then
            xRectDescrPag = 0
        Else
            xRectDescrPag = txtXEticDescrPag.Text
        End If

        If Len2(txtYEticDescrPag.Text) = 0 Then
            yRectDescrPag = 0
        Else
            yRectDescrPag = txtYEticDescrPag.Text
        End If

        If Len2(txtWidthEticDescrPag.Text) = 0 Then
            WidthDescrPag = 0
        Else
            WidthDescrPag = txtWidthEticDescrPag.Text
        End If

        If Len2(txtHeightEticDescrPag.Text) = 0 Then
            HeightDescrPag = 0
        Else
            HeightDescrPag = txtHeightEticDescrPag.Text
        End If

        'DATI BANCA
        Dim VisBordoEticBanca As Boolean = chkVisBordoEticBanca.Checked
        ' Bank data is the last header block read before the detail section; its values are
        ' written just before the detail parameters.
        Dim VisEticBanca As Boolean = chkVisEticBanca.Checked
        Dim xRectBanca, yRectBanca As Single
        Dim WidthBanca, HeightBanca As Single

        If Len2(txtXEticBanca.Text) = 0 Then
            xRectBanca = 0
        Else
            xRectBanca = txtXEticBanca.Text
        End If

        If Len2(txtYEticBanca.Text) = 0 Then
            yRectBanca = 0
        Else
            yRectBanca = txtYEticBanca.Text
        End If

        If Len2(txtWidthEticBanca.Text) = 0 Then
            WidthBanca = 0
        Else
            WidthBanca = txtWidthEticBanca.Text
        End If

        If Len2(txtHeightEticBanca.Text) = 0 Then
            HeightBanca = 0
        Else
            HeightBanca = txtHeightEticBanca.Text
        End If

        'Parametri blocco dettagli

        Dim VisIntestazioniColonne As Boolean = chkVisIntestazioniColonne.Checked
        ' The detail block has no rectangle of its own, only two flags: one for the column
        ' headings and one for the row and column borders.
        Dim VisBordoDettagliColonne As Boolean = chkVisBordoRigheColonne.Checked

        ' These are the two vertical bounds of the detail area, read from txtYDettagli and
        ' txtYDettagliFinale. The handler does not check that the first is smaller than the
        ' second.
        Dim posYDettagli, posYDettagliFinale As Single
        ' Each detail column gets one horizontal position. Nothing here checks that the columns
        ' are in order, do not overlap or fit the page; equal or decreasing values are stored as
        ' typed.
        Dim xCodArt, xDescr, xUm, xQta, xPrezzo, xSconto, xImporto, xCodIva As Single
        ' Declared Single so it can use the same blank-or-convert pattern as the coordinates; it
        ' becomes an Integer only when it is saved.
        Dim nRighePerStampa As Single

        If Len2(txtYDettagli.Text) = 0 Then
            posYDettagli = 0
        Else
            posYDettagli = txtYDettagli.Text
        End If

        If Len2(txtYDettagliFinale.Text) = 0 Then
            posYDettagliFinale = 0
        Else
            posYDettagliFinale = txtYDettagliFinale.Text
        End If

        If Len2(txtColCodArt.Text) = 0 Then
            xCodArt = 0
        Else
            xCodArt = txtColCodArt.Text
        End If

        If Len2(txtDescrizione.Text) = 0 Then
            xDescr = 0
        Else
            xDescr = txtDescrizione.Text
        End If

        If Len2(txtUM.Text) = 0 Then
            xUm = 0
        Else
            xUm = txtUM.Text
        End If

        If Len2(txtQTa.Text) = 0 Then
            xQta = 0
        Else
            xQta = txtQTa.Text
        End If

        If Len2(txtPrezzo.Text) = 0 Then
            xPrezzo = 0
        Else
            xPrezzo = txtPrezzo.Text
        End If

        If Len2(txtSconto.Text) = 0 Then
            xSconto = 0
        Else
            xSconto = txtSconto.Text
        End If

        If Len2(txtImporto.Text) = 0 Then
            xImporto = 0
        Else
            xImporto = txtImporto.Text
        End If

        If Len2(txtCodIva.Text) = 0 Then
            xCodIva = 0
        Else
            xCodIva = txtCodIva.Text
        End If

        ' A blank box saves 0 rows per page. This handler does not decide what the print code does
        ' with zero.
        If Len2(txtNumRighePerPagina.Text) = 0 Then
            nRighePerStampa = 0
        Else
            nRighePerStampa = txtNumRighePerPagina.Text
        End If

        'Parametri stampa logo
        _Agg_visOggettoInStampa("visLogoTop", visLogoTop)
        ' _Agg_XPosColStampa is used for every Single value: heights, widths and vertical
        ' positions, not only column X positions.
        _Agg_XPosColStampa("xLogo", xLogo)
        _Agg_XPosColStampa("YLogo", yLogo)
        _Agg_XPosColStampa("HeightLogo", HeightLogo)
        _Agg_XPosColStampa("WidthLogo", WidthLogo)

        'Parametri stampa documento informatico e numero documento informatico
        _Agg_visOggettoInStampa("VisBordoEticTipoDoc", VisBordoEticTipoDoc)
        ' The label flag is written apart from its border flag, so the print side gets both values
        ' even when one of them is off.
        _Agg_visOggettoInStampa("VisEticTipoDoc", VisEticTipoDoc)
        _Agg_XPosColStampa("xRectTipoDoc", xRectTipoDoc)
        _Agg_XPosColStampa("YRectTipoDoc", yRectTipoDoc)
        _Agg_XPosColStampa("WidthTipoDoc", WidthTipoDoc)
        _Agg_XPosColStampa("HeightTipoDoc", HeightTipoDoc)

        ' Every text block writes its six values in the same order: border flag, label flag, x, Y,
        ' width, height. Adding a block means a four-box read above and six writes here, with keys
        ' that match what the reader uses.
        _Agg_visOggettoInStampa("VisBordoEticNumDoc", VisBordoEticNumDoc)
        _Agg_visOggettoInStampa("VisEticNumDoc", VisEticNumDoc)
        _Agg_XPosColStampa("xRectNumDoc", xRectNumDoc)
        _Agg_XPosColStampa("YRectNumDoc", yRectNumDoc)
        _Agg_XPosColStampa("WidthNumDoc", WidthNumDoc)
        _Agg_XPosColStampa("HeightNumDoc", HeightNumDoc)

        'Parametri stampa data documento
        _Agg_visOggettoInStampa("VisBordoEticDataDoc", VisBordoEticDataDoc)
        ' The key keeps the capital "DataDoc" spelling even though the local is lower-case.
        _Agg_visOggettoInStampa("VisEticDataDoc", VisEticdatadoc)
        _Agg_XPosColStampa("xRectDataDoc", xRectDataDoc)
        _Agg_XPosColStampa("YRectDataDoc", yRectDataDoc)
        _Agg_XPosColStampa("WidthDataDoc", WidthDataDoc)
        _Agg_XPosColStampa("HeightDataDoc", HeightDataDoc)

        'Parametri stampas Destinatario documento
        _Agg_visOggettoInStampa("VisBordoEticDestTop", VisBordoEticDestTop)
        _Agg_visOggettoInStampa("VisEticDestTop", VisEticDestTop)
        ' These keys use "Destinatario", matching the locals but not the text box names.
        _Agg_XPosColStampa("xRectTopDestinatario", xRectTopDestinatario)
        _Agg_XPosColStampa("YRectTopDestinatario", yRectTopDestinatario)
        _Agg_XPosColStampa("WidthTopDestinatario", WidthTopDestinatario)
        _Agg_XPosColStampa("HeightTopDestinatario", HeightTopDestinatario)

        'Parametri stampa Codice Cliente
        _Agg_visOggettoInStampa("VisBordoEticCodCliente", VisBordoEticCodCliente)
        _Agg_visOggettoInStampa("VisEticCodCliente", VisEticCodCliente)
        _Agg_XPosColStampa("xRectCodCliente", xRectCodCliente)
        _Agg_XPosColStampa("YRectCodCliente", yRectCodCliente)
        _Agg_XPosColStampa("WidthCodCliente", WidthCodCliente)
        _Agg_XPosColStampa("HeightCodCliente", HeightCodCliente)

        'Parametri Codice Piva cliente
        _Agg_visOggettoInStampa("VisBordoEticPiva", VisBordoEticPiva)
        _Agg_visOggettoInStampa("VisEticPiva", VisEticPiva)
        _Agg_XPosColStampa("xRectPiva", xRectPiva)
        _Agg_XPosColStampa("YRectPiva", yRectPiva)
        _Agg_XPosColStampa("WidthPiva", WidthPiva)
        _Agg_XPosColStampa("HeightPiva", HeightPiva)

        'Parametri Codice Fiscale cliente
        _Agg_visOggettoInStampa("VisBordoEticCodFisc", VisBordoEticCodFisc)
        _Agg_visOggettoInStampa("VisEticCodFisc", VisEticCodFisc)
        _Agg_XPosColStampa("xRectCodFisc", xRectCodFisc)
        _Agg_XPosColStampa("YRectCodFisc", yRectCodFisc)
        _Agg_XPosColStampa("WidthCodFisc", WidthCodFisc)
        _Agg_XPosColStampa("HeightCodFisc", HeightCodFisc)


        'Parametri stampa pagina x di z
        _Agg_visOggettoInStampa("VisBordoEticNPagina", VisBordoEticNPagina)
        ' Same six-key order as the other header blocks, under the "NPagina" prefix.
        _Agg_visOggettoInStampa("VisEticNPagina", VisEticNPagina)
        _Agg_XPosColStampa("xRectNPagina", xRectNPagina)
        _Agg_XPosColStampa("YRectNPagina", yRectNPagina)
        _Agg_XPosColStampa("WidthNPagina", WidthNPagina)
        _Agg_XPosColStampa("HeightNPagina", HeightNPagina)

        'Parametri stampa descrizione pagina
        _Agg_visOggettoInStampa("VisBordoEticDescrPag", VisBordoEticDescrPag)
        _Agg_visOggettoInStampa("VisEticDescrPag", VisEticDescrPag)
        _Agg_XPosColStampa("xRectDescrPag", xRectDescrPag)
        _Agg_XPosColStampa("YRectDescrPag", yRectDescrPag)
        _Agg_XPosColStampa("WidthDescrPag", WidthDescrPag)
        _Agg_XPosColStampa("HeightDescrPag", HeightDescrPag)

        'Parametri stampa dati banca
        _Agg_visOggettoInStampa("VisBordoEticBanca", VisBordoEticBanca)
        _Agg_visOggettoInStampa("VisEticBanca", VisEticBanca)
        _Agg_XPosColStampa("xRectBanca", xRectBanca)
        _Agg_XPosColStampa("YRectBanca", yRectBanca)
        _Agg_XPosColStampa("WidthBanca", WidthBanca)
        _Agg_XPosColStampa("HeightBanca", HeightBanca)

        'Parametri Blocco dettagli documento    
        _Agg_visOggettoInStampa("VisIntestazioniColonne", VisIntestazioniColonne)
        _Agg_visOggettoInStampa("VisBordoDettagliColonne", VisBordoDettagliColonne)

        ' The detail bounds and column positions go through the same Single helper as the
        ' rectangles above, so they are stored with their fractional part.
        _Agg_XPosColStampa("posYDettagli", posYDettagli)
        _Agg_XPosColStampa("posYDettagliFinale", posYDettagliFinale)
        _Agg_XPosColStampa("xCodArt", xCodArt)
        _Agg_XPosColStampa("xDescr", xDescr)
        _Agg_XPosColStampa("xUm", xUm)
        _Agg_XPosColStampa("xQta", xQta)
        _Agg_XPosColStampa("xPrezzo", xPrezzo)
        _Agg_XPosColStampa("xSconto", xSconto)
        _Agg_XPosColStampa("xImporto", xImporto)
        _Agg_XPosColStampa("xCodIva", xCodIva)
        ' Only this value uses the integer helper. CInt rounds to the nearest integer with ties
        ' going to the even number, so 12.5 saves 12, 13.5 saves 14 and 12.6 saves 13. A value
        ' outside the Integer range throws OverflowException.
        _Agg_ValParamIntegerPerStampa("nRighePerStampa", CInt(nRighePerStampa))

        'Parametri totali fissi finali su stampante
        Dim VisBordoTotMerce As Boolean = chkVisBordoTotMerce.Checked
        Dim VisEticTotMerce As Boolean = chkEticTotMerceVisibile.Checked
        _Agg_visOggettoInStampa("VisBordoTotMerce", VisBordoTotMerce)
        _Agg_visOggettoInStampa("VisEticTotMerce", VisEticTotMerce)

        'Parametri Blocco totali
        'Parametri stampa etichetta Totale Merce
        Dim xRectTotMerce, yRectTotMerce As Single
        Dim WidthTotMerce, HeightTotMerce As Single

        If Len2(txtXEticTotMerce.Text) = 0 Then
            xRectTotMerce = 0
        Else
            xRectTotMerce = txtXEticTotMerce.Text
        End If

        If Len2(txtYEticTotMerce.Text) = 0 Then
            yRectTotMerce = 0
        Else
            yRectTotMerce = txtYEticTotMerce.Text
        End If

        If Len2(txtWidthEticTotMerce.Text) = 0 Then
            WidthTotMerce = 0
        Else
            WidthTotMerce = txtWidthEticTotMerce.Text
        End If

        If Len2(txtHeightEticTotMerce.Text) = 0 Then
            HeightTotMerce = 0
        Else
            HeightTotMerce = txtHeightEticTotMerce.Text
        End If

        ' The Totale Merce geometry is written separately from its flags, which were saved above.
        _Agg_XPosColStampa("xRectTotMerce", xRectTotMerce)
        _Agg_XPosColStampa("YRectTotMerce", yRectTotMerce)
        _Agg_XPosColStampa("WidthTotMerce", WidthTotMerce)
        _Agg_XPosColStampa("HeightTotMerce", HeightTotMerce)

        ' From Totale Sconto on, every remaining block reads all six values first and then writes
        ' them together.
        Dim VisBordoTotSconto As Boolean = chkVisBordoTotSconto.Checked
        Dim VisEticTotSconto As Boolean = chkEticTotScontoVisibile.Checked

        'Parametri stampa etichetta Totale Sconto
        Dim xRectTotSconto, yRectTotSconto As Single
        Dim WidthTotSconto, HeightTotSconto As Single


        If Len2(txtXEticTotSconto.Text) = 0 Then
            xRectTotSconto = 0
        Else
            xRectTotSconto = txtXEticTotSconto.Text
        End If

        If Len2(txtYEticTotSconto.Text) = 0 Then
            yRectTotSconto = 0
        Else
            yRectTotSconto = txtYEticTotSconto.Text
        End If

        If Len2(txtWidthEticTotSconto.Text) = 0 Then
            WidthTotSconto = 0
        Else
            WidthTotSconto = txtWidthEticTotSconto.Text
        End If

        If Len2(txtHeightEticTotSconto.Text) = 0 Then
            HeightTotSconto = 0
        Else
            HeightTotSconto = txtHeightEticTotSconto.Text
        End If


        ' Writing right after reading means the totals up to this point are passed to the helpers
        ' before the next block is read.
        _Agg_visOggettoInStampa("VisBordoTotSconto", VisBordoTotSconto)
        _Agg_visOggettoInStampa("VisEticTotSconto", VisEticTotSconto)
        _Agg_XPosColStampa("xRectTotSconto", xRectTotSconto)
        _Agg_XPosColStampa("YRectTotSconto", yRectTotSconto)
        _Agg_XPosColStampa("WidthTotSconto", WidthTotSconto)
        _Agg_XPosColStampa("HeightTotSconto", HeightTotSconto)

        Dim VisBordoNettoMerce As Boolean = chkVisBordoNettoMerce.Checked
        Dim VisEticNettoMerce As Boolean = chkEticNettoMerceVisibile.Checked

        'Parametri stampa etichetta Netto Merce       
        Dim xRectNettoMerce, yRectNettoMerce As Single
        Dim WidthNettoMerce, HeightNettoMerce As Single

        If Len2(txtXEticNettoMerce.Text) = 0 Then
            xRectNettoMerce = 0
        Else
            xRectNettoMerce = txtXEticNettoMerce.Text
        End If

        If Len2(txtYEticNettoMerce.Text) = 0 Then
            yRectNettoMerce = 0
        Else
            yRectNettoMerce = txtYEticNettoMerce.Text
        End If

        If Len2(txtWidthEticNettoMerce.Text) = 0 Then
            WidthNettoMerce = 0
        Else
            WidthNettoMerce = txtWidthEticNettoMerce.Text
        End If

        If Len2(txtHeightEticNettoMerce.Text) = 0 Then
            HeightNettoMerce = 0
        Else
            HeightNettoMerce = txtHeightEticNettoMerce.Text
        End If

        ' Netto Merce follows the same six-key order as the other totals.
        _Agg_visOggettoInStampa("VisBordoNettoMerce", VisBordoNettoMerce)
        _Agg_visOggettoInStampa("VisEticNettoMerce", VisEticNettoMerce)
        _Agg_XPosColStampa("xRectNettoMerce", xRectNettoMerce)
        _Agg_XPosColStampa("YRectNettoMerce", yRectNettoMerce)
        _Agg_XPosColStampa("WidthNettoMerce", WidthNettoMerce)
        _Agg_XPosColStampa("HeightNettoMerce", HeightNettoMerce)

        'Parametri stampa etichetta Totale Imponibile 
        Dim VisBordoTotImponibile As Boolean = chkVisBordoTotImponibile.Checked
        Dim VisEticTotImponibile As Boolean = chkEticTotImponibileVisibile.Checked

        Dim xRectTotImponibile, yRectTotImponibile As Single
        Dim WidthTotImponibile, HeightTotImponibile As Single

        If Len2(txtXEticTotImponibile.Text) = 0 Then
            xRectTotImponibile = 0
        Else
            xRectTotImponibile = txtXEticTotImponibile.Text
        End If

        If Len2(txtYEticTotImponibile.Text) = 0 Then
            yRectTotImponibile = 0
        Else
            yRectTotImponibile = txtYEticTotImponibile.Text
        End If

        If Len2(txtWidthEticTotImponibile.Text) = 0 Then
            WidthTotImponibile = 0
        Else
            WidthTotImponibile = txtWidthEticTotImponibile.Text
        End If

        If Len2(txtHeightEticTotImponibile.Text) = 0 Then
            HeightTotImponibile = 0
        Else
            HeightTotImponibile = txtHeightEticTotImponibile.Text
        End If

        'Parametri stampa etichetta Totale Imponibile 
        _Agg_visOggettoInStampa("VisBordoTotImponibile", VisBordoTotImponibile)
        ' Each totals label has its own visibility flag, so any single total can be hidden without
        ' touching the others.
        _Agg_visOggettoInStampa("VisEticTotImponibile", VisEticTotImponibile)
        _Agg_XPosColStampa("xRectTotImponibile", xRectTotImponibile)
        _Agg_XPosColStampa("YRectTotImponibile", yRectTotImponibile)
        _Agg_XPosColStampa("WidthTotImponibile", WidthTotImponibile)
        _Agg_XPosColStampa("HeightTotImponibile", HeightTotImponibile)

        'Parametri stampa etichetta Totale Imposta 
        Dim VisBordoTotImposta As Boolean = chkVisBordoTotImposta.Checked
        Dim VisEticTotImposta As Boolean = chkEticTotImpostaVisibile.Checked

        Dim xRectTotImposta, yRectTotImposta As Single
        Dim WidthTotImposta, HeightTotImposta As Single

        If Len2(txtXEticTotImposta.Text) = 0 Then
            xRectTotImposta = 0
        Else
            xRectTotImposta = txtXEticTotImposta.Text
        End If

        If Len2(txtYEticTotImposta.Text) = 0 Then
            yRectTotImposta = 0
        Else
            yRectTotImposta = txtYEticTotImposta.Text
        End If

        If Len2(txtWidthEticTotImposta.Text) = 0 Then
            WidthTotImposta = 0
        Else
            WidthTotImposta = txtWidthEticTotImposta.Text
        End If

        If Len2(txtHeightEticTotImposta.Text) = 0 Then
            HeightTotImposta = 0
        Else
            HeightTotImposta = txtHeightEticTotImposta.Text
        End If

        ' Totale Imposta keys follow the "xRect"/"YRect" prefix pattern like the other totals
        ' blocks.
        _Agg_visOggettoInStampa("VisBordoTotImposta", VisBordoTotImposta)
        _Agg_visOggettoInStampa("VisEticTotImposta", VisEticTotImposta)
        _Agg_XPosColStampa("xRectTotImposta", xRectTotImposta)
        _Agg_XPosColStampa("YRectTotImposta", yRectTotImposta)
        _Agg_XPosColStampa("WidthTotImposta", WidthTotImposta)
        _Agg_XPosColStampa("HeightTotImposta", HeightTotImposta)

        Dim VisBordoTotDoc As Boolean = chkVisBordoTotDoc.Checked
        Dim VisEticTotDoc As Boolean = chkEticTotDocVisibile.Checked
        Dim xRectTotDoc, yRectTotDoc As Single
        Dim WidthTotDoc, HeightTotDoc As Single

        If Len2(txtXEticTotDoc.Text) = 0 Then
            xRectTotDoc = 0
        Else
            xRectTotDoc = txtXEticTotDoc.Text
        End If

        If Len2(txtYEticTotDoc.Text) = 0 Then
            yRectTotDoc = 0
        Else
            yRectTotDoc = txtYEticTotDoc.Text
        End If

        If Len2(txtWidthEticTotDoc.Text) = 0 Then
            WidthTotDoc = 0
        Else
            WidthTotDoc = txtWidthEticTotDoc.Text
        End If

        If Len2(txtHeightEticTotDoc.Text) = 0 Then
            HeightTotDoc = 0
        Else
            HeightTotDoc = txtHeightEticTotDoc.Text
        End If

        'Parametri stampa etichetta Totale Documento 
        _Agg_visOggettoInStampa("VisBordoTotDoc", VisBordoTotDoc)
        ' Totale Documento is the last of the totals labels; the notes block and the VAT summary
        ' columns come after it.
        _Agg_visOggettoInStampa("VisEticTotDoc", VisEticTotDoc)
        _Agg_XPosColStampa("xRectTotDoc", xRectTotDoc)
        _Agg_XPosColStampa("YRectTotDoc", yRectTotDoc)
        _Agg_XPosColStampa("WidthTotDoc", WidthTotDoc)
        _Agg_XPosColStampa("HeightTotDoc", HeightTotDoc)

        'ETICHETTA NOTE DOCUMENTO
        Dim VisBordoNote As Boolean = chkVisBordoNote.Checked
        ' The visibility checkbox is chkEticNoteVisibile, but the saved key is "VisEticNote"; the
        ' border flag key is "VisBordoNote", with no "Etic" part.
        Dim VisEticNote As Boolean = chkEticNoteVisibile.Checked
        Dim xRectNote, yRectNote As Single
        Dim WidthNote, HeightNote As Single

        If Len2(txtXEticNote.Text) = 0 Then
            xRectNote = 0
        Else
            xRectNote = txtXEticNote.Text
        End If

        If Len2(txtYEticNote.Text) = 0 Then
            yRectNote = 0
        Else
            yRectNote = txtYEticNote.Text
        End If

        If Len2(txtWidthEticNote.Text) = 0 Then
            WidthNote = 0
        Else
            WidthNote = txtWidthEticNote.Text
        End If

        If Len2(txtHeightEticNote.Text) = 0 Then
            HeightNote = 0
        Else
            HeightNote = txtHeightEticNote.Text
        End If

        'Parametri stampa etichetta Note Documento
        _Agg_visOggettoInStampa("VisBordoNote", VisBordoNote)
        _Agg_visOggettoInStampa("VisEticNote", VisEticNote)
        _Agg_XPosColStampa("xRectNote", xRectNote)
        _Agg_XPosColStampa("YRectNote", yRectNote)
        _Agg_XPosColStampa("WidthNote", WidthNote)
        _Agg_XPosColStampa("HeightNote", HeightNote)

        'Parametri tabella riepilogo IVA
        Dim VisBordoCodIvaRiep As Boolean = chkVisBordoCodIvaRiep.Checked
        ' The VAT summary is four column blocks (code, taxable amount, rate, tax), each with its
        ' own rectangle and flags. Their label-flag keys leave out "Etic", as in "VisCodIvaRiep",
        ' even where the checkbox name has it.
        Dim VisCodIvaRiep As Boolean = chkEticCodIvaRiepVisibile.Checked
        Dim xRectCodIvaRiep, yRectCodIvaRiep As Single
        Dim WidthCodIvaRiep, HeightCodIvaRiep As Single

        If Len2(txtXEticCodIvaRiep.Text) = 0 Then
            xRectCodIvaRiep = 0
        Else
            xRectCodIvaRiep = txtXEticCodIvaRiep.Text
        End If

        If Len2(txtYEticCodIvaRiep.Text) = 0 Then
            yRectCodIvaRiep = 0
        Else
            yRectCodIvaRiep = txtYEticCodIvaRiep.Text
        End If

        If Len2(txtWidthEticCodIvaRiep.Text) = 0 Then
            WidthCodIvaRiep = 0
        Else
            WidthCodIvaRiep = txtWidthEticCodIvaRiep.Text
        End If

        If Len2(txtHeightEticCodIvaRiep.Text) = 0 Then
            HeightCodIvaRiep = 0
        Else
            HeightCodIvaRiep = txtHeightEticCodIvaRiep.Text
        End If

        'Parametri stampa etichetta RIEPILOGO CODICI IVA
        _Agg_visOggettoInStampa("VisBordoCodIvaRiep", VisBordoCodIvaRiep)
        _Agg_visOggettoInStampa("VisCodIvaRiep", VisCodIvaRiep)
        _Agg_XPosColStampa("xRectCodIvaRiep", xRectCodIvaRiep)
        _Agg_XPosColStampa("YRectCodIvaRiep", yRectCodIvaRiep)
        _Agg_XPosColStampa("WidthCodIvaRiep", WidthCodIvaRiep)
        _Agg_XPosColStampa("HeightCodIvaRiep", HeightCodIvaRiep)

        'Parametri stampa etichetta RIEPILOGO imponibili Iva
        Dim VisBordoImponibileIvaRiep As Boolean = chkVisBordoImponibileIvaRiep.Checked
        Dim VisImponibileIvaRiep As Boolean = chkImponibileIvaRiepVisibile.Checked
        Dim xRectImponibileIvaRiep, yRectImponibileIvaRiep As Single
        Dim WidthImponibileIvaRiep, HeightImponibileIvaRiep As Single

        ' The text boxes for the taxable-amount column, and for the tax column below, are named
        ' without "Etic", unlike the code and rate columns.
        If Len2(txtXImponibileIvaRiep.Text) = 0 Then
            xRectImponibileIvaRiep = 0
        Else
            xRectImponibileIvaRiep = txtXImponibileIvaRiep.Text
        End If

        If Len2(txtYImponibileIvaRiep.Text) = 0 Then
            yRectImponibileIvaRiep = 0
        Else
            yRectImponibileIvaRiep = txtYImponibileIvaRiep.Text
        End If

        If Len2(txtWidthImponibileIvaRiep.Text) = 0 Then
            WidthImponibileIvaRiep = 0
        Else
            WidthImponibileIvaRiep = txtWidthImponibileIvaRiep.Text
        End If

        If Len2(txtHeightImponibileIvaRiep.Text) = 0 Then
            HeightImponibileIvaRiep = 0
        Else
            HeightImponibileIvaRiep = txtHeightImponibileIvaRiep.Text
        End If

        'Parametri stampa etichetta imponibile IVA riepilogo
        _Agg_visOggettoInStampa("VisBordoImponibileIvaRiep", VisBordoImponibileIvaRiep)
        _Agg_visOggettoInStampa("VisImponibileIvaRiep", VisImponibileIvaRiep)
        _Agg_XPosColStampa("xRectImponibileIvaRiep", xRectImponibileIvaRiep)
        _Agg_XPosColStampa("YRectImponibileIvaRiep", yRectImponibileIvaRiep)
        _Agg_XPosColStampa("WidthImponibileIvaRiep", WidthImponibileIvaRiep)
        _Agg_XPosColStampa("HeightImponibileIvaRiep", HeightImponibileIvaRiep)

        'Parametri stampa colonna Aliq IVA riepilogo
        Dim VisBordoAliqIvaRiep As Boolean = chkVisBordoAliqIvaRiep.Checked
        Dim VisAliqIvaRiep As Boolean = chkEticAliqIvaRiepVisibile.Checked
        Dim xRectAliqIvaRiep, yRectAliqIvaRiep As Single
        Dim WidthAliqIvaRiep, HeightAliqIvaRiep As Single

        If Len2(txtXEticAliqIvaRiep.Text) = 0 Then
            xRectAliqIvaRiep = 0
        Else
            xRectAliqIvaRiep = txtXEticAliqIvaRiep.Text
        End If

        If Len2(txtYEticAliqIvaRiep.Text) = 0 Then
            yRectAliqIvaRiep = 0
        Else
            yRectAliqIvaRiep = txtYEticAliqIvaRiep.Text
        End If

        If Len2(txtWidthEticAliqIvaRiep.Text) = 0 Then
            WidthAliqIvaRiep = 0
        Else
            WidthAliqIvaRiep = txtWidthEticAliqIvaRiep.Text
        End If

        If Len2(txtHeightEticAliqIvaRiep.Text) = 0 Then
            HeightAliqIvaRiep = 0
        Else
            HeightAliqIvaRiep = txtHeightEticAliqIvaRiep.Text
        End If

        'Parametri stampa ALiquota Iva riepilogo
        _Agg_visOggettoInStampa("VisBordoAliqIvaRiep", VisBordoAliqIvaRiep)
        ' The rate column's label key is "VisAliqIvaRiep", while its checkbox is
        ' chkEticAliqIvaRiepVisibile.
        _Agg_visOggettoInStampa("VisAliqIvaRiep", VisAliqIvaRiep)
        _Agg_XPosColStampa("xRectAliqIvaRiep", xRectAliqIvaRiep)
        _Agg_XPosColStampa("YRectAliqIvaRiep", yRectAliqIvaRiep)
        _Agg_XPosColStampa("WidthAliqIvaRiep", WidthAliqIvaRiep)
        _Agg_XPosColStampa("HeightAliqIvaRiep", HeightAliqIvaRiep)

        'Parametri colonna Imposta IVA riep
        Dim VisBordoImpostaIvaRiep As Boolean = chkVisBordoImpostaIvaRiep.Checked
        Dim VisImpostaIvaRiep As Boolean = chkImpostaIvaRiepVisibile.Checked
        Dim xRectImpostaIvaRiep, yRectImpostaIvaRiep As Single
        Dim WidthImpostaIvaRiep, HeightImpostaIvaRiep As Single

        If Len2(txtXImpostaIvaRiep.Text) = 0 Then
            xRectImpostaIvaRiep = 0
        Else
            xRectImpostaIvaRiep = txtXImpostaIvaRiep.Text
        End If

        If Len2(txtYImpostaIvaRiep.Text) = 0 Then
            yRectImpostaIvaRiep = 0
        Else
            yRectImpostaIvaRiep = txtYImpostaIvaRiep.Text
        End If

        If Len2(txtWidthImpostaIvaRiep.Text) = 0 Then
            WidthImpostaIvaRiep = 0
        Else
            WidthImpostaIvaRiep = txtWidthImpostaIvaRiep.Text
        End If

        If Len2(txtHeightImpostaIvaRiep.Text) = 0 Then
            HeightImpostaIvaRiep = 0
        Else
            HeightImpostaIvaRiep = txtHeightImpostaIvaRiep.Text
        End If

        'Parametri stampa imposta Iva riepilogo
        _Agg_visOggettoInStampa("VisBordoImpostaIvaRiep", VisBordoImpostaIvaRiep)
        ' The tax column is the last block of the VAT summary; after it only the margin for later
        ' pages remains.
        _Agg_visOggettoInStampa("VisImpostaIvaRiep", VisImpostaIvaRiep)
        _Agg_XPosColStampa("xRectImpostaIvaRiep", xRectImpostaIvaRiep)
        _Agg_XPosColStampa("YRectImpostaIvaRiep", yRectImpostaIvaRiep)
        _Agg_XPosColStampa("WidthImpostaIvaRiep", WidthImpostaIvaRiep)
        _Agg_XPosColStampa("HeightImpostaIvaRiep", HeightImpostaIvaRiep)

        'Parametro margine iniziale su pagine successive

        Dim Y_IncrMargineSuper As Single
        ' This is the vertical offset for pages after the first, read from txtposYPagineSucc with
        ' the same blank-means-0 rule. It is the last value written.
        If Len2(txtposYPagineSucc.Text) = 0 Then
            Y_IncrMargineSuper = 0
        Else
            Y_IncrMargineSuper = txtposYPagineSucc.Text
        End If

        _Agg_XPosColStampa("Y_IncrMargineSuper", Y_IncrMargineSuper)
        ' The refresh comes after every write, so the preview reloads the values just saved. Owner
        ' must be a frmPrint: any other type makes the cast throw InvalidCastException, and with
        ' no owner set the call fails on Nothing. In either case the message below is not shown.
        CType(Owner, frmPrint).LeggiImpostazioniParam()
        ' This message appears only when every conversion and helper call above has finished
        ' without throwing; no other success check is made.
        MessageBox.Show("Dati salvati", "", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    Private Function CampiNumericiValidi(ParamArray caselle() As Control) As Boolean
        For Each c As Control In caselle
            If Len2(c.Text) <> 0 Then
                Try
                    Dim valore As Single = CSng(c.Text)
                Catch ex As Exception
                    c.Focus()
                    Return False
                End Try
            End If
        Next
        Return True
    End Function

End Class

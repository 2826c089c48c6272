Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D

Partial Public Class frmConfigPrint
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once when the form first loads, before it is shown, and only copies stored values into
    ''' controls. Nothing here reads the controls back, so what they show is just the starting state
    ''' of the screen. Most printed elements follow the same pattern: a visibility check box, a
    ''' border check box, and X, Y, height and width text boxes, each filled from the field with the
    ''' matching suffix.
    ''' </summary>
    Private Sub frmConfigPrint_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The font list is filled first, so cmbElencoFont already holds its items by the time
        ' ImpostaFontECarattere runs.
        FillFontComboBox(cmbElencoFont)

        ImpostaFontECarattere()


        ' Setting Checked raises CheckedChanged only when the value actually changes. Any handler
        ' wired to these check boxes therefore runs during load, while the text boxes further down
        ' are still unfilled.
        chkLogoVisibile.Checked = bitLogoVisibile
        ' Each stored value goes straight into Text, so the box shows exactly that value as a
        ' string, with no rounding, padding or unit applied here.
        txtXLogo.Text = xLogo
        txtYLogo.Text = YLogo
        txtHeightLogo.Text = HeightLogo
        txtWidthLogo.Text = WidthLogo
        'Riferimenti
        txtXEticTipoDoc.Text = XRectTipoDoc
        ' The document type, number and date boxes each take their position and size from their
        ' own rectangle fields, always in the order X, Y, height, width.
        txtYEticTipoDoc.Text = YRectTipoDoc
        txtHeightEticTipoDoc.Text = HeightTipoDoc
        txtWidthEticTipoDoc.Text = WidthTipoDoc
        ' Visibility and border are separate flags. A box can be hidden while its border flag
        ' stays set, or shown without a border.
        chkVisEticTipoDoc.Checked = bitVisEticTipoDoc
        chkVisBordoEticTipoDoc.Checked = bitVisBordoEticTipoDoc
        txtXEticNumDoc.Text = XRectNumDoc
        txtYEticNumDoc.Text = YRectNumDoc
        txtHeightEticNumDoc.Text = HeightNumDoc
        txtWidthEticNumDoc.Text = WidthNumDoc
        chkVisEticNumDoc.Checked = bitVisEticNumDoc
        chkVisBordoEticNumDoc.Checked = bitVisBordoEticNumDoc
        txtXEticDataDoc.Text = XRectDataDoc
        txtYEticDataDoc.Text = YRectDataDoc
        txtHeightEticDataDoc.Text = HeightDataDoc
        txtWidthEticDataDoc.Text = WidthDataDoc
        chkVisEticDataDoc.Checked = bitVisEticDataDoc
        chkVisBordoEticDataDoc.Checked = bitVisBordoEticDataDoc
        'Dati Destinatario
        chkVisBordoEticDest.Checked = bitVisBordoEticDestTop
        ' The recipient group fills width before height, unlike the reference group. Each control
        ' is set on its own, so the order has no effect.
        chkEticDestTopVisibile.Checked = bitVisEticDestTop
        txtXTopDestinazione.Text = XRectDestinatario
        txtYTopDestinazione.Text = YRectDestinatario
        txtWidthTopDestinazione.Text = WidthDestinatario
        txtHeightTopDestinazione.Text = HeightDestinatario
        'Dati Cliente
        chkVisBordoEticCodCliente.Checked = bitVisBordoEticCodCliente
        ' The customer code, VAT number and tax code boxes repeat the same six-value layout, one
        ' field per control.
        chkVisEticCodCliente.Checked = bitVisEticCodCliente
        txtXEticCodCliente.Text = XRectCodCliente
        txtYEticCodCliente.Text = YRectCodCliente
        txtWidthEticCodCliente.Text = WidthCodCliente
        txtHeightEticCodCliente.Text = HeightCodCliente
        chkVisBordoEticPiva.Checked = bitVisBordoEticPiva
        chkVisEticPiva.Checked = bitVisEticPiva
        txtXEticPiva.Text = XRectPiva
        txtYEticPiva.Text = YRectPiva
        txtWidthEticPiva.Text = WidthPiva
        txtHeightEticPiva.Text = HeightPiva
        chkVisBordoEticCodFisc.Checked = bitVisBordoEticCodFisc
        chkVisEticCodFisc.Checked = bitVisEticCodFisc
        txtXEticCodFisc.Text = XRectCodFisc
        txtYEticCodFisc.Text = YRectCodFisc
        txtWidthEticCodFisc.Text = WidthCodFisc
        txtHeightEticCodFisc.Text = HeightCodFisc

        ' The page number and the page description are two separate boxes, each with its own flags
        ' and rectangle, so each can be placed or hidden without the other.
        chkVisBordoEticNPagina.Checked = bitVisBordoEticNPagina
        chkVisEticNPagina.Checked = bitVisEticNPagina
        txtXEticNPagina.Text = XRectNPagina
        txtYEticNPagina.Text = YRectNPagina
        txtWidthEticNPagina.Text = WidthNPagina
        txtHeightEticNPagina.Text = HeightNPagina
        chkVisBordoEticDescrPag.Checked = bitVisBordoEticDescrPag
        chkVisEticDescrPag.Checked = bitVisEticDescrPag
        txtXEticDescrPag.Text = XRectDescrPag
        txtYEticDescrPag.Text = YRectDescrPag
        txtWidthEticDescrPag.Text = WidthDescrPag
        txtHeightEticDescrPag.Text = HeightDescrPag

        'Banca
        chkVisBordoEticBanca.Checked = bitVisBordoEticBanca
        ' The bank box is a single element with the same visibility, border, position and size
        ' values as the others.
        chkVisEticBanca.Checked = bitVisEticBanca
        txtXEticBanca.Text = XRectBanca
        txtYEticBanca.Text = YRectBanca
        txtWidthEticBanca.Text = WidthBanca
        txtHeightEticBanca.Text = HeightBanca

        'Intestazioni Colonne
        chkVisIntestazioniColonne.Checked = bitVisIntestazioniColonne
        ' The row border box reads bitVisBordoDettagliColonne, whose name differs from the check
        ' box's. Searching by the control's name alone will not find where its value comes from.
        chkVisBordoRigheColonne.Checked = bitVisBordoDettagliColonne

        txtYDettagli.Text = YDettagliDOc
        txtYDettagliFinale.Text = YDettagliDOcFinale
        ' Each item column gets only one X value here, with no per-column Y, width or height. The
        ' values run from code to VAT code, followed by the X of the right vertical line.
        txtColCodArt.Text = xCodArt
        txtDescrizione.Text = xDescr
        txtUM.Text = xUm
        txtQTa.Text = xQta
        txtPrezzo.Text = xPrezzo
        txtSconto.Text = xSconto
        txtImporto.Text = xImporto
        txtCOdIva.Text = xCodIva
        txtXLineaVerticaleDx.Text = xLineaVertDx
        ' The rows-per-page value is shown as given, with no check here for zero or negative
        ' numbers.
        txtNumRIghePerPAgina.Text = intnRighePerStampa
        'Totali
        'Totale Merce
        chkVisBordoTotMerce.Checked = bitVisBordoTotMerce
        ' The totals load visibility into chkEtic…Visibile controls from bitVisEtic… flags. The
        ' names are built differently, but they match one to one by element.
        chkEticTotMerceVisibile.Checked = bitVisEticTotMerce
        txtXEticTotMerce.Text = XRectTotMerce
        txtYEticTotMerce.Text = YRectTotMerce
        txtHeightEticTotMerce.Text = HeightTotMerce
        txtWidthEticTotMerce.Text = WidthTotMerce
        'Sconto
        chkVisBordoTotSconto.Checked = bitVisBordoTotSconto
        chkEticTotScontoVisibile.Checked = bitVisEticTotSconto
        txtXEticTotSconto.Text = XRectTotSconto
        txtYEticTotSconto.Text = YRectTotSconto
        txtHeightEticTotSconto.Text = HeightTotSconto
        txtWidthEticTotSconto.Text = WidthTotSconto
        'NettoMerce
        chkVisBordoNettoMerce.Checked = bitVisBordoNettoMerce
        chkEticNettoMerceVisibile.Checked = bitVisEticNettoMerce
        txtXEticNettoMerce.Text = XRectNettoMerce
        txtYEticNettoMerce.Text = YRectNettoMerce
        txtHeightEticNettoMerce.Text = HeightNettoMerce
        txtWidthEticNettoMerce.Text = WidthNettoMerce
        'Imponibile
        chkVisBordoTotImponibile.Checked = bitVisBordoTotImponibile
        chkEticTotImponibileVisibile.Checked = bitVisEticTotImponibile
        txtXEticTotImponibile.Text = XRectTotImponibile
        txtYEticTotImponibile.Text = YRectTotImponibile
        txtHeightEticTotImponibile.Text = HeightTotImponibile
        txtWidthEticTotImponibile.Text = WidthTotImponibile
        'Imposta
        chkVisBordoTotImposta.Checked = bitVisBordoTotImposta
        chkEticTotImpostaVisibile.Checked = bitVisEticTotImposta
        txtXEticTotImposta.Text = XRectTotImposta
        txtYEticTotImposta.Text = YRectTotImposta
        txtHeightEticTotImposta.Text = HeightTotImposta
        txtWidthEticTotImposta.Text = WidthTotImposta
        'TotaleDoc
        chkVisBordoTotDoc.Checked = bitVisBordoTotDoc
        chkEticTotDocVisibile.Checked = bitVisEticTotDoc
        txtXEticTotDoc.Text = XRectTotDoc
        txtYEticTotDoc.Text = YRectTotDoc
        txtHeightEticTotDoc.Text = HeightTotDoc
        txtWidthEticTotDoc.Text = WidthTotDoc
        'Note Pagamento
        chkVisBordoNote.Checked = bitVisBordoNote
        ' The payment notes box uses the same layout as the totals, with its own flags and
        ' rectangle.
        chkEticNoteVisibile.Checked = bitVisEticNote
        txtXEticNote.Text = XRectNote
        txtYEticNote.Text = YRectNote
        txtHeightEticNote.Text = HeightNote
        txtWidthEticNote.Text = WidthNote

        '******Riepilogo Iva ********
        'CodiceIva
        chkVisBordoCodIvaRiep.Checked = bitVisBordoCodIvaRiep
        ' In the VAT summary, the visibility flags drop the Etic part of their names, and so do
        ' the taxable and tax check boxes. The names of each check box and its flag therefore do
        ' not always line up.
        chkEticCodIvaRiepVisibile.Checked = bitVisCodIvaRiep
        txtXEticCodIvaRiep.Text = XRectCodIvaRiep
        txtYEticCodIvaRiep.Text = YRectCodIvaRiep
        txtHeightEticCodIvaRiep.Text = HeightCodIvaRiep
        txtWidthEticCodIvaRiep.Text = WidthCodIvaRiep
        'ImponibileIva
        chkVisBordoImponibileIvaRiep.Checked = bitVisBordoImponibileIvaRiep
        ' The taxable amount and tax amount text boxes also lack Etic in their names, unlike the
        ' code and rate boxes, although they are filled the same way.
        chkImponibileIvaRiepVisibile.Checked = bitVisImponibileIvaRiep
        txtXImponibileIvaRiep.Text = XRectImponibileIvaRiep
        txtYImponibileIvaRiep.Text = YRectImponibileIvaRiep
        txtHeightImponibileIvaRiep.Text = HeightImponibileIvaRiep
        txtWidthImponibileIvaRiep.Text = WidthImponibileIvaRiep
        'AliquotaIva
        chkVisBordoAliqIvaRiep.Checked = bitVisBordoAliqIvaRiep
        chkEticAliqIvaRiepVisibile.Checked = bitVisAliqIvaRiep
        txtXEticAliqIvaRiep.Text = XRectAliqIvaRiep
        txtYEticAliqIvaRiep.Text = YRectAliqIvaRiep
        txtHeightEticAliqIvaRiep.Text = HeightAliqIvaRiep
        txtWidthEticAliqIvaRiep.Text = WidthAliqIvaRiep

        'ImpostaIva
        chkVisBordoImpostaIvaRiep.Checked = bitVisBordoImpostaIvaRiep
        chkImpostaIvaRiepVisibile.Checked = bitVisImpostaIvaRiep
        txtXImpostaIvaRiep.Text = XRectImpostaIvaRiep
        txtYImpostaIvaRiep.Text = YRectImpostaIvaRiep
        txtHeightImpostaIvaRiep.Text = HeightImpostaIvaRiep
        txtWidthImpostaIvaRiep.Text = WidthImpostaIvaRiep
        ' Y_IncrMargineSuper fills the box for the Y position on following pages. It is the last
        ' value loaded, and it stands apart from the per-element groups.
        txtposYPagineSucc.Text = Y_IncrMargineSuper

    End Sub

End Class

Imports ObveVik.Mod_CreaFileConfigStampe
Imports System.Drawing.Printing
Imports Newtonsoft.Json

Partial Public Class frmConfigPrint
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Puts every layout control back to its default. Font and flags are literal values; each
    ''' position or size comes from PosPredefXCol_Stampa by a string key. Only the screen's controls
    ''' change here, so the defaults matter only where something later reads these boxes. The keys
    ''' are plain strings, so the compiler cannot catch a misspelt or renamed key. The spelling
    ''' written here is exactly what reaches the lookup, such as lowercase "xLogo" next to capital
    ''' "YLogo".
    ''' </summary>
    Private Sub lblValoriPredef_Click(sender As Object, e As EventArgs) Handles lblValoriPredef.Click

        ' The font defaults are literals rather than lookups, so changing the default font means
        ' editing these two strings.
        cmbDimFont.Text = "9"
        cmbElencoFont.Text = "Arial"
        ' With the default AutoCheck, checking this option button clears any other option button
        ' in the same container, so the default style needs no explicit unchecking.
        opzNormale.Checked = True
        chkLogoVisibile.Checked = True
        ' Each boxed element uses the same four lookups: X, Y, height and width, with the key
        ' built from the element name. The boxes use "Etic" where the keys use "Rect", so match a
        ' box to its key by the element suffix.
        txtXLogo.Text = PosPredefXCol_Stampa("xLogo")
        txtYLogo.Text = PosPredefXCol_Stampa("YLogo")
        txtHeightLogo.Text = PosPredefXCol_Stampa("HeightLogo")
        txtWidthLogo.Text = PosPredefXCol_Stampa("WidthLogo")

        'TIPO e NUMERO DOCUMENTO
        txtXEticTipoDoc.Text = PosPredefXCol_Stampa("xRectTipoDoc")
        txtYEticTipoDoc.Text = PosPredefXCol_Stampa("YRectTipoDoc")
        txtHeightEticTipoDoc.Text = PosPredefXCol_Stampa("HeightTipoDoc")
        txtWidthEticTipoDoc.Text = PosPredefXCol_Stampa("WidthTipoDoc")

        ' Every element is made visible with its border hidden, and that pair of flags repeats
        ' after each group of four boxes below.
        chkVisEticTipoDoc.Checked = True
        chkVisBordoEticTipoDoc.Checked = False

        txtXEticNumDoc.Text = PosPredefXCol_Stampa("xRectNumDoc")
        txtYEticNumDoc.Text = PosPredefXCol_Stampa("YRectNumDoc")
        txtHeightEticNumDoc.Text = PosPredefXCol_Stampa("HeightNumDoc")
        txtWidthEticNumDoc.Text = PosPredefXCol_Stampa("WidthNumDoc")

        chkVisEticNumDoc.Checked = True
        chkVisBordoEticNumDoc.Checked = False

        txtXEticDataDoc.Text = PosPredefXCol_Stampa("xRectDataDoc")
        txtYEticDataDoc.Text = PosPredefXCol_Stampa("YRectDataDoc")
        txtHeightEticDataDoc.Text = PosPredefXCol_Stampa("HeightDataDoc")
        txtWidthEticDataDoc.Text = PosPredefXCol_Stampa("WidthDataDoc")

        chkVisEticDataDoc.Checked = True
        chkVisBordoEticDataDoc.Checked = False

        '-------------------------------------------------------
        'rettangolo destinazione
        txtXTopDestinazione.Text = PosPredefXCol_Stampa("xRectTopDestinatario")
        ' The boxes in this block are named Destinazione while their keys say Destinatario; both
        ' belong to this one rectangle.
        txtYTopDestinazione.Text = PosPredefXCol_Stampa("YRectTopDestinatario")
        txtWidthTopDestinazione.Text = PosPredefXCol_Stampa("WidthTopDestinatario")
        txtHeightTopDestinazione.Text = PosPredefXCol_Stampa("HeightTopDestinatario")
        chkEticDestTopVisibile.Checked = True
        chkVisBordoEticDest.Checked = False

        'CODCLIENTE
        txtXEticCodCliente.Text = PosPredefXCol_Stampa("xRectCodCliente")
        txtYEticCodCliente.Text = PosPredefXCol_Stampa("YRectCodCliente")
        txtWidthEticCodCliente.Text = PosPredefXCol_Stampa("WidthCodCliente")
        txtHeightEticCodCliente.Text = PosPredefXCol_Stampa("HeightCodCliente")

        chkVisEticCodCliente.Checked = True
        chkVisBordoEticCodCliente.Checked = False

        'P.IVA
        txtXEticPiva.Text = PosPredefXCol_Stampa("xRectPiva")
        txtYEticPiva.Text = PosPredefXCol_Stampa("YRectPiva")
        txtWidthEticPiva.Text = PosPredefXCol_Stampa("WidthPiva")
        txtHeightEticPiva.Text = PosPredefXCol_Stampa("HeightPiva")

        chkVisEticPiva.Checked = True
        chkVisBordoEticPiva.Checked = False

        'CODFISC
        txtXEticCodFisc.Text = PosPredefXCol_Stampa("xRectCodFisc")
        txtYEticCodFisc.Text = PosPredefXCol_Stampa("YRectCodFisc")
        txtWidthEticCodFisc.Text = PosPredefXCol_Stampa("WidthCodFisc")
        txtHeightEticCodFisc.Text = PosPredefXCol_Stampa("HeightCodFisc")

        chkVisEticCodFisc.Checked = True
        chkVisBordoEticCodFisc.Checked = False

        'NPAGINA
        txtXEticNPagina.Text = PosPredefXCol_Stampa("xRectNPagina")
        txtYEticNPagina.Text = PosPredefXCol_Stampa("YRectNPagina")
        txtWidthEticNPagina.Text = PosPredefXCol_Stampa("WidthNPagina")
        txtHeightEticNPagina.Text = PosPredefXCol_Stampa("HeightNPagina")

        chkVisEticNPagina.Checked = True
        chkVisBordoEticNPagina.Checked = False


        'DESCRIZIONE PAGAMENTO
        txtXEticDescrPag.Text = PosPredefXCol_Stampa("xRectDescrPag")
        txtYEticDescrPag.Text = PosPredefXCol_Stampa("YRectDescrPag")
        txtWidthEticDescrPag.Text = PosPredefXCol_Stampa("WidthDescrPag")
        txtHeightEticDescrPag.Text = PosPredefXCol_Stampa("HeightDescrPag")

        chkVisEticDescrPag.Checked = True
        chkVisBordoEticDescrPag.Checked = False

        'BANCA
        txtXEticBanca.Text = PosPredefXCol_Stampa("xRectBanca")
        txtYEticBanca.Text = PosPredefXCol_Stampa("YRectBanca")
        txtWidthEticBanca.Text = PosPredefXCol_Stampa("WidthBanca")
        txtHeightEticBanca.Text = PosPredefXCol_Stampa("HeightBanca")

        chkVisEticBanca.Checked = True
        chkVisBordoEticBanca.Checked = False
        ' These two flags come after the bank block but are named for the column headings and the
        ' row and column borders: headings on, borders off.
        chkVisIntestazioniColonne.Checked = True
        chkVisBordoRigheColonne.Checked = False

        'dettagli
        txtYDettagli.Text = PosPredefXCol_Stampa("posYDettagli") 'padding estremità superiore.
        txtYDettagliFinale.Text = PosPredefXCol_Stampa("posYDettagliFinale")

        'colonne
        txtColCodArt.Text = PosPredefXCol_Stampa("xCodArt")
        txtDescrizione.Text = PosPredefXCol_Stampa("xDescr")
        txtUM.Text = PosPredefXCol_Stampa("xUm")
        txtQTa.Text = PosPredefXCol_Stampa("xQta")
        txtPrezzo.Text = PosPredefXCol_Stampa("xPrezzo")
        txtSconto.Text = PosPredefXCol_Stampa("xSconto")
        txtImporto.Text = PosPredefXCol_Stampa("xImporto")
        txtCOdIva.Text = PosPredefXCol_Stampa("xCodIva")

        'TXTNUMRIGHESTAMPATE
        txtNumRIghePerPAgina.Text = valDefaultParamIntPerStampa("nRighePerStampa")

        'TOTALI_______________________________________________________________

        'totale merce
        chkVisBordoTotMerce.Checked = False
        chkEticTotMerceVisibile.Checked = True

        txtXEticTotMerce.Text = PosPredefXCol_Stampa("xRectTotMerce")
        txtYEticTotMerce.Text = PosPredefXCol_Stampa("YRectTotMerce")
        txtWidthEticTotMerce.Text = PosPredefXCol_Stampa("WidthTotMerce")
        txtHeightEticTotMerce.Text = PosPredefXCol_Stampa("HeightTotMerce")

        'totale sconto merce
        chkVisBordoTotSconto.Checked = False
        chkEticTotScontoVisibile.Checked = True

        txtXEticTotSconto.Text = PosPredefXCol_Stampa("xRectTotSconto")
        txtYEticTotSconto.Text = PosPredefXCol_Stampa("YRectTotSconto")
        txtWidthEticTotSconto.Text = PosPredefXCol_Stampa("WidthTotSconto")
        txtHeightEticTotSconto.Text = PosPredefXCol_Stampa("HeightTotSconto")


        'totale Netto merce
        chkVisBordoNettoMerce.Checked = False
        chkEticNettoMerceVisibile.Checked = True

        txtXEticNettoMerce.Text = PosPredefXCol_Stampa("xRectNettoMerce")
        txtYEticNettoMerce.Text = PosPredefXCol_Stampa("YRectNettoMerce")
        txtWidthEticNettoMerce.Text = PosPredefXCol_Stampa("WidthNettoMerce")
        txtHeightEticNettoMerce.Text = PosPredefXCol_Stampa("HeightNettoMerce")


        'totale imponibile
        chkVisBordoTotImponibile.Checked = False
        chkEticTotImponibileVisibile.Checked = True

        txtXEticTotImponibile.Text = PosPredefXCol_Stampa("xRectTotImponibile")
        txtYEticTotImponibile.Text = PosPredefXCol_Stampa("YRectTotImponibile")
        txtWidthEticTotImponibile.Text = PosPredefXCol_Stampa("WidthTotImponibile")
        txtHeightEticTotImponibile.Text = PosPredefXCol_Stampa("HeightTotImponibile")

        'totale imposta
        chkVisBordoTotImposta.Checked = False
        chkEticTotImpostaVisibile.Checked = True
        txtXEticTotImposta.Text = PosPredefXCol_Stampa("xRectTotImposta")
        txtYEticTotImposta.Text = PosPredefXCol_Stampa("YRectTotImposta")
        txtWidthEticTotImposta.Text = PosPredefXCol_Stampa("WidthTotImposta")
        txtHeightEticTotImposta.Text = PosPredefXCol_Stampa("HeightTotImposta")


        'totale documento
        chkVisBordoTotDoc.Checked = False
        chkEticTotDocVisibile.Checked = True
        txtXEticTotDoc.Text = PosPredefXCol_Stampa("xRectTotDoc")
        txtYEticTotDoc.Text = PosPredefXCol_Stampa("YRectTotDoc")
        txtWidthEticTotDoc.Text = PosPredefXCol_Stampa("WidthTotDoc")
        txtHeightEticTotDoc.Text = PosPredefXCol_Stampa("HeightTotDoc")

        'note
        chkVisBordoNote.Checked = False
        chkEticNoteVisibile.Checked = True

        txtXEticNote.Text = PosPredefXCol_Stampa("xRectNote")
        txtYEticNote.Text = PosPredefXCol_Stampa("YRectNote")
        txtWidthEticNote.Text = PosPredefXCol_Stampa("WidthNote")
        txtHeightEticNote.Text = PosPredefXCol_Stampa("HeightNote")


        'COD IVA RIEPILOGO
        chkVisBordoCodIvaRiep.Checked = False
        chkEticCodIvaRiepVisibile.Checked = True

        txtXEticCodIvaRiep.Text = PosPredefXCol_Stampa("xRectCodIvaRiep")
        txtYEticCodIvaRiep.Text = PosPredefXCol_Stampa("YRectCodIvaRiep")
        txtWidthEticCodIvaRiep.Text = PosPredefXCol_Stampa("WidthCodIvaRiep")
        txtHeightEticCodIvaRiep.Text = PosPredefXCol_Stampa("HeightCodIvaRiep")

        'imponibile riepilogo
        chkVisBordoImponibileIvaRiep.Checked = False
        chkImponibileIvaRiepVisibile.Checked = True
        txtXImponibileIvaRiep.Text = PosPredefXCol_Stampa("xRectImponibileIvaRiep")
        txtYImponibileIvaRiep.Text = PosPredefXCol_Stampa("YRectImponibileIvaRiep")
        txtWidthImponibileIvaRiep.Text = PosPredefXCol_Stampa("WidthImponibileIvaRiep")
        txtHeightImponibileIvaRiep.Text = PosPredefXCol_Stampa("HeightImponibileIvaRiep")

        'aliquota iva
        chkVisBordoAliqIvaRiep.Checked = False
        chkEticAliqIvaRiepVisibile.Checked = True
        txtXEticAliqIvaRiep.Text = PosPredefXCol_Stampa("xRectAliqIvaRiep")
        txtYEticAliqIvaRiep.Text = PosPredefXCol_Stampa("YRectAliqIvaRiep")
        ' Height is assigned before width here, unlike most blocks; each box still gets its own
        ' key, so swapping the lines changes nothing the shown code relies on.
        txtHeightEticAliqIvaRiep.Text = PosPredefXCol_Stampa("HeightAliqIvaRiep")
        txtWidthEticAliqIvaRiep.Text = PosPredefXCol_Stampa("WidthAliqIvaRiep")

        'imposta iva
        chkVisBordoImpostaIvaRiep.Checked = False
        chkImpostaIvaRiepVisibile.Checked = True
        txtXImpostaIvaRiep.Text = PosPredefXCol_Stampa("xRectImpostaIvaRiep")
        txtYImpostaIvaRiep.Text = PosPredefXCol_Stampa("YRectImpostaIvaRiep")
        txtHeightImpostaIvaRiep.Text = PosPredefXCol_Stampa("HeightImpostaIvaRiep")
        txtWidthImpostaIvaRiep.Text = PosPredefXCol_Stampa("WidthImpostaIvaRiep")


        ' This is the last default set. A layout setting added to the screen keeps whatever value
        ' it had unless it also gets a line in this method.
        txtposYPagineSucc.Text = PosPredefXCol_Stampa("Y_IncrMargineSuper") 'valore incr. per altezza pagine successive.

    End Sub 'click


    ''' <summary>
    ''' Lets the code-column X box take only digits, backspace, Ctrl+X and a single decimal comma,
    ''' and turns a typed period into a comma. A rejected key is not cancelled but rewritten through
    ''' e.KeyChar. The same body is repeated below for each column box with only the box name
    ''' changed, so a rule change must be made in every copy.
    ''' </summary>
    Private Sub txtColCodArt_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtColCodArt.KeyPress
        Dim k As Short

        ' Asc gives the character code: digits are 48 through 57, backspace is 8, comma 44 and
        ' period 46, and 24 is the control code that Ctrl+X produces.
        k = Asc(e.KeyChar)
        ' Any code below the digits that is not one of the four allowed becomes 0, such as "/"
        ' (47) or a space (32). Anything above 57, such as "a" (97), is zeroed by the ElseIf.
        If k < 48 And k <> 24 And k <> 8 And k <> 44 And k <> 46 Then
            k = 0
        ElseIf k > 57 Then
            k = 0
        End If
        ' The period passes the first test only so that it can be swapped for a comma here. Either
        ' key therefore enters the decimal separator.
        If e.KeyChar = "." Then k = 44

        ' Only one comma may appear. With "12,5" in the box, a typed "." becomes 44 on the line
        ' above and is zeroed here. With "125", the same key yields "125,". The test looks at the
        ' whole text, not at the selection.
        If k = 44 And txtColCodArt.Text.IndexOf(",") >= 0 Then k = 0

        ' Writing the code back applies the filter: an allowed key passes unchanged or as a comma,
        ' and a rejected one reaches the box as character 0 instead of the typed key.
        e.KeyChar = Chr(k)
    End Sub

    ''' <summary>
    ''' Same filter as the code column, applied to the description column's X box; only the box name
    ''' checked for an existing comma differs.
    ''' </summary>
    Private Sub txtDescrizione_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDescrizione.KeyPress
        Dim k As Short

        k = Asc(e.KeyChar)
        If k < 48 And k <> 24 And k <> 8 And k <> 44 And k <> 46 Then
            k = 0
        ElseIf k > 57 Then
            k = 0
        End If
        If e.KeyChar = "." Then k = 44

        If k = 44 And txtDescrizione.Text.IndexOf(",") >= 0 Then k = 0

        e.KeyChar = Chr(k)
    End Sub

    ''' <summary>
    ''' Same filter, for the UM column's X box.
    ''' </summary>
    Private Sub txtUM_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtUM.KeyPress
        Dim k As Short

        k = Asc(e.KeyChar)
        If k < 48 And k <> 24 And k <> 8 And k <> 44 And k <> 46 Then
            k = 0
        ElseIf k > 57 Then
            k = 0
        End If
        If e.KeyChar = "." Then k = 44

        If k = 44 And txtUM.Text.IndexOf(",") >= 0 Then k = 0

        e.KeyChar = Chr(k)
    End Sub

    ''' <summary>
    ''' Same filter, for the quantity column's X box.
    ''' </summary>
    Private Sub txtQTa_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtQTa.KeyPress
        Dim k As Short

        k = Asc(e.KeyChar)
        If k < 48 And k <> 24 And k <> 8 And k <> 44 And k <> 46 Then
            k = 0
        ElseIf k > 57 Then
            k = 0
        End If
        If e.KeyChar = "." Then k = 44

        If k = 44 And txtQTa.Text.IndexOf(",") >= 0 Then k = 0

        e.KeyChar = Chr(k)
    End Sub

    ''' <summary>
    ''' Same filter, for the price column's X box.
    ''' </summary>
    Private Sub txtPrezzo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPrezzo.KeyPress
        Dim k As Short

        k = Asc(e.KeyChar)
        If k < 48 And k <> 24 And k <> 8 And k <> 44 And k <> 46 Then
            k = 0
        ElseIf k > 57 Then
            k = 0
        End If
        If e.KeyChar = "." Then k = 44

        If k = 44 And txtPrezzo.Text.IndexOf(",") >= 0 Then k = 0

        e.KeyChar = Chr(k)
    End Sub

    ''' <summary>
    ''' Same filter, for the discount column's X box.
    ''' </summary>
    Private Sub txtSconto_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSconto.KeyPress
        Dim k As Short

        k = Asc(e.KeyChar)
        If k < 48 And k <> 24 And k <> 8 And k <> 44 And k <> 46 Then
            k = 0
        ElseIf k > 57 Then
            k = 0
        End If
        If e.KeyChar = "." Then k = 44

        If k = 44 And txtSconto.Text.IndexOf(",") >= 0 Then k = 0

        e.KeyChar = Chr(k)
    End Sub

    ''' <summary>
    ''' Same filter, for the amount column's X box.
    ''' </summary>
    Private Sub txtImporto_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtImporto.KeyPress
        Dim k As Short

        k = Asc(e.KeyChar)
        If k < 48 And k <> 24 And k <> 8 And k <> 44 And k <> 46 Then
            k = 0
        ElseIf k > 57 Then
            k = 0
        End If
        If e.KeyChar = "." Then k = 44

        If k = 44 And txtImporto.Text.IndexOf(",") >= 0 Then k = 0

        e.KeyChar = Chr(k)
    End Sub

    ''' <summary>
    ''' Same filter, for the VAT-code column's X box.
    ''' </summary>
    Private Sub txtCOdIva_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCOdIva.KeyPress
        Dim k As Short

        k = Asc(e.KeyChar)
        If k < 48 And k <> 24 And k <> 8 And k <> 44 And k <> 46 Then
            k = 0
        ElseIf k > 57 Then
            k = 0
        End If
        If e.KeyChar = "." Then k = 44

        If k = 44 And txtCOdIva.Text.IndexOf(",") >= 0 Then k = 0

        e.KeyChar = Chr(k)
    End Sub


    ''' <summary>
    ''' Same filter, applied to txtXLineaVerticaleDx, which checks its own text for an existing
    ''' comma.
    ''' </summary>
    Private Sub txtXLineaVerticaleDx_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtXLineaVerticaleDx.KeyPress
        Dim k As Short

        k = Asc(e.KeyChar)
        If k < 48 And k <> 24 And k <> 8 And k <> 44 And k <> 46 Then
            k = 0
        ElseIf k > 57 Then
            k = 0
        End If
        If e.KeyChar = "." Then k = 44

        If k = 44 And txtXLineaVerticaleDx.Text.IndexOf(",") >= 0 Then k = 0

        e.KeyChar = Chr(k)
    End Sub

    ''' <summary>
    ''' Me.Close raises FormClosing and FormClosed before the form goes away, so any work tied to
    ''' closing runs through those events rather than in this handler.
    ''' </summary>
    Private Sub btnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click
        Me.Close()
    End Sub


End Class

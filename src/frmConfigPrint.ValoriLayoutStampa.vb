Partial Public Class frmConfigPrint
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes the base form release its own resources even if disposing the
        ' component container throws.
        Try
            ' Components are released only on an explicit Dispose (disposing True). When called
            ' with False, the managed objects in components are not touched. components stays
            ' Nothing until something assigns it, which the null check covers.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form

    ''' <summary>
    ''' These field initializers run in textual order each time the form is created, so every layout
    ''' value is read once at construction and the later fields see the earlier ones already set. An
    ''' exception from any lookup or conversion here aborts creating the form.
    ''' </summary>
    Dim bitLogoVisibile As Boolean = _visOggettoInStampa("visLogoTop")
    ''' <summary>
    ''' The logo values pass through Trim, which turns the looked-up value into text and removes
    ''' leading and trailing spaces before the implicit conversion to Single. For example, " 12 "
    ''' becomes "12" and then 12.0. Text that does not read as a number makes that conversion throw.
    ''' </summary>
    Dim xLogo As Single = Trim(_XPosColStampa("xLogo"))
    Dim YLogo As Single = Trim(_XPosColStampa("YLogo"))
    Dim HeightLogo As Single = Trim(_XPosColStampa("HeightLogo"))
    Dim WidthLogo As Single = Trim(_XPosColStampa("WidthLogo"))


    ''' <summary>
    ''' Each header element uses the same six fields: a border flag and a label flag from
    ''' _visOggettoInStampa, then X, Y, width and height from _XPosColStampa. Unlike the logo, these
    ''' values are converted straight to Single without Trim. Adding an element means repeating all
    ''' six lines with its own keys.
    ''' </summary>
    Dim bitVisBordoEticTipoDoc As Boolean = _visOggettoInStampa("VisBordoEticTipoDoc")
    Dim bitVisEticTipoDoc As Boolean = _visOggettoInStampa("VisEticTipoDoc")
    ''' <summary>
    ''' The key strings are the only link to the stored values. They are passed exactly as written,
    ''' with a lowercase x prefix but capitalised Y, Width and Height, so editing a key changes
    ''' which stored entry is read.
    ''' </summary>
    Dim XRectTipoDoc As Single = _XPosColStampa("xRectTipoDoc")
    Dim YRectTipoDoc As Single = _XPosColStampa("YRectTipoDoc")
    Dim WidthTipoDoc As Single = _XPosColStampa("WidthTipoDoc")
    Dim HeightTipoDoc As Single = _XPosColStampa("HeightTipoDoc")

    Dim bitVisBordoEticNumDoc As Boolean = _visOggettoInStampa("VisBordoEticNumDoc")
    Dim bitVisEticNumDoc As Boolean = _visOggettoInStampa("VisEticNumDoc")
    Dim XRectNumDoc As Single = _XPosColStampa("xRectNumDoc")
    Dim YRectNumDoc As Single = _XPosColStampa("YRectNumDoc")
    Dim WidthNumDoc As Single = _XPosColStampa("WidthNumDoc")
    Dim HeightNumDoc As Single = _XPosColStampa("HeightNumDoc")


    Dim bitVisBordoEticDataDoc As Boolean = _visOggettoInStampa("VisBordoEticDataDoc")
    Dim bitVisEticDataDoc As Boolean = _visOggettoInStampa("VisEticDataDoc")
    Dim XRectDataDoc As Single = _XPosColStampa("xRectDataDoc")
    Dim YRectDataDoc As Single = _XPosColStampa("YRectDataDoc")
    Dim WidthDataDoc As Single = _XPosColStampa("WidthDataDoc")
    Dim HeightDataDoc As Single = _XPosColStampa("HeightDataDoc")

    Dim bitVisBordoEticDestTop As Boolean = _visOggettoInStampa("VisBordoEticDestTop")
    Dim bitVisEticDestTop As Boolean = _visOggettoInStampa("VisEticDestTop")
    ''' <summary>
    ''' The keys for this element carry a Top prefix ("xRectTopDestinatario" and so on) that the
    ''' field names lack. Searching for the field name will therefore not find the stored key.
    ''' </summary>
    Dim XRectDestinatario As Single = _XPosColStampa("xRectTopDestinatario")
    Dim YRectDestinatario As Single = _XPosColStampa("YRectTopDestinatario")
    Dim WidthDestinatario As Single = _XPosColStampa("WidthTopDestinatario")
    Dim HeightDestinatario As Single = _XPosColStampa("HeightTopDestinatario")

    Dim bitVisBordoEticCodCliente As Boolean = _visOggettoInStampa("VisBordoEticCodCliente")
    Dim bitVisEticCodCliente As Boolean = _visOggettoInStampa("VisEticCodCliente")
    Dim XRectCodCliente As Single = _XPosColStampa("xRectCodCliente")
    Dim YRectCodCliente As Single = _XPosColStampa("YRectCodCliente")
    Dim WidthCodCliente As Single = _XPosColStampa("WidthCodCliente")
    Dim HeightCodCliente As Single = _XPosColStampa("HeightCodCliente")


    Dim bitVisBordoEticPiva As Boolean = _visOggettoInStampa("VisBordoEticPiva")
    Dim bitVisEticPiva As Boolean = _visOggettoInStampa("VisEticPiva")
    Dim XRectPiva As Single = _XPosColStampa("xRectPiva")
    Dim YRectPiva As Single = _XPosColStampa("YRectPiva")
    Dim WidthPiva As Single = _XPosColStampa("WidthPiva")
    Dim HeightPiva As Single = _XPosColStampa("HeightPiva")

    Dim bitVisBordoEticCodFisc As Boolean = _visOggettoInStampa("VisBordoEticCodFisc")
    Dim bitVisEticCodFisc As Boolean = _visOggettoInStampa("VisEticCodFisc")
    Dim XRectCodFisc As Single = _XPosColStampa("xRectCodFisc")
    Dim YRectCodFisc As Single = _XPosColStampa("YRectCodFisc")
    Dim WidthCodFisc As Single = _XPosColStampa("WidthCodFisc")
    Dim HeightCodFisc As Single = _XPosColStampa("HeightCodFisc")

    Dim bitVisBordoEticNPagina As Boolean = _visOggettoInStampa("VisBordoEticNPagina")
    Dim bitVisEticNPagina As Boolean = _visOggettoInStampa("VisEticNPagina")
    Dim XRectNPagina As Single = _XPosColStampa("xRectNPagina")
    Dim YRectNPagina As Single = _XPosColStampa("YRectNPagina")
    Dim WidthNPagina As Single = _XPosColStampa("WidthNPagina")
    Dim HeightNPagina As Single = _XPosColStampa("HeightNPagina")


    Dim bitVisBordoEticDescrPag As Boolean = _visOggettoInStampa("VisBordoEticDescrPag")
    Dim bitVisEticDescrPag As Boolean = _visOggettoInStampa("VisEticDescrPag")
    Dim XRectDescrPag As Single = _XPosColStampa("xRectDescrPag")
    Dim YRectDescrPag As Single = _XPosColStampa("YRectDescrPag")
    Dim WidthDescrPag As Single = _XPosColStampa("WidthDescrPag")
    Dim HeightDescrPag As Single = _XPosColStampa("HeightDescrPag")

    Dim bitVisBordoEticBanca As Boolean = _visOggettoInStampa("VisBordoEticBanca")
    Dim bitVisEticBanca As Boolean = _visOggettoInStampa("VisEticBanca")
    Dim XRectBanca As Single = _XPosColStampa("xRectBanca")
    Dim YRectBanca As Single = _XPosColStampa("YRectBanca")
    Dim WidthBanca As Single = _XPosColStampa("WidthBanca")
    Dim HeightBanca As Single = _XPosColStampa("HeightBanca")

    ''' <summary>
    ''' The detail table has a column-header flag and a border flag. It then has a vertical start
    ''' and end position and one X coordinate per column. All of these are trimmed like the logo
    ''' values before becoming Single.
    ''' </summary>
    Dim bitVisIntestazioniColonne As Boolean = _visOggettoInStampa("VisIntestazioniColonne")
    Dim bitVisBordoDettagliColonne As Boolean = _visOggettoInStampa("VisBordoDettagliColonne")
    ''' <summary>
    ''' The stored keys here are "posYDettagli" and "posYDettagliFinale", which do not match the
    ''' field names YDettagliDOc and YDettagliDOcFinale.
    ''' </summary>
    Dim YDettagliDOc As Single = Trim(_XPosColStampa("posYDettagli"))
    Dim YDettagliDOcFinale As Single = Trim(_XPosColStampa("posYDettagliFinale"))
    ''' <summary>
    ''' Each column's X position is a separate setting. Moving one column means changing only its
    ''' own key's value; nothing here checks that the columns stay in left-to-right order.
    ''' </summary>
    Dim xCodArt As Single = Trim(_XPosColStampa("xCodArt"))
    Dim xDescr As Single = Trim(_XPosColStampa("xDescr"))
    Dim xUm As Single = Trim(_XPosColStampa("xUm"))
    Dim xQta As Single = Trim(_XPosColStampa("xQta"))
    Dim xPrezzo As Single = Trim(_XPosColStampa("xPrezzo"))
    Dim xSconto As Single = Trim(_XPosColStampa("xSconto"))
    Dim xImporto As Single = Trim(_XPosColStampa("xImporto"))
    Dim xCodIva As Single = Trim(_XPosColStampa("xCodIva"))
    ''' <summary>
    ''' The right-hand vertical line is read the same way as the column positions, but as its own
    ''' setting. Its value is not derived from the last column.
    ''' </summary>
    Dim xLineaVertDx As Single = Trim(_XPosColStampa("xLineaVertDx"))


    ''' <summary>
    ''' This is the only integer setting. It is read through _ValParamIntegerPerStampa rather than
    ''' _XPosColStampa, so it never goes through the Single conversion used by the position fields.
    ''' </summary>
    Dim intnRighePerStampa As Integer = _ValParamIntegerPerStampa("nRighePerStampa")


    ''' <summary>
    ''' The totals use the header's six-field pattern, but their border keys drop the Etic part
    ''' ("VisBordoTotMerce", not "VisBordoEticTotMerce"). Only the label flag keeps it.
    ''' </summary>
    Dim bitVisBordoTotMerce As Boolean = _visOggettoInStampa("VisBordoTotMerce")
    Dim bitVisEticTotMerce As Boolean = _visOggettoInStampa("VisEticTotMerce")
    Dim XRectTotMerce As Single = _XPosColStampa("xRectTotMerce")
    Dim YRectTotMerce As Single = _XPosColStampa("YRectTotMerce")
    Dim WidthTotMerce As Single = _XPosColStampa("WidthTotMerce")
    Dim HeightTotMerce As Single = _XPosColStampa("HeightTotMerce")

    Dim bitVisBordoTotSconto As Boolean = _visOggettoInStampa("VisBordoTotSconto")
    Dim bitVisEticTotSconto As Boolean = _visOggettoInStampa("VisEticTotSconto")
    Dim XRectTotSconto As Single = _XPosColStampa("xRectTotSconto")
    Dim YRectTotSconto As Single = _XPosColStampa("YRectTotSconto")
    Dim WidthTotSconto As Single = _XPosColStampa("WidthTotSconto")
    Dim HeightTotSconto As Single = _XPosColStampa("HeightTotSconto")

    Dim bitVisBordoNettoMerce As Boolean = _visOggettoInStampa("VisBordoNettoMerce")
    Dim bitVisEticNettoMerce As Boolean = _visOggettoInStampa("VisEticNettoMerce")
    Dim XRectNettoMerce As Single = _XPosColStampa("xRectNettoMerce")
    Dim YRectNettoMerce As Single = _XPosColStampa("YRectNettoMerce")
    Dim WidthNettoMerce As Single = _XPosColStampa("WidthNettoMerce")
    Dim HeightNettoMerce As Single = _XPosColStampa("HeightNettoMerce")

    Dim bitVisBordoTotImponibile As Boolean = _visOggettoInStampa("VisBordoTotImponibile")
    Dim bitVisEticTotImponibile As Boolean = _visOggettoInStampa("VisEticTotImponibile")
    Dim XRectTotImponibile As Single = _XPosColStampa("xRectTotImponibile")
    Dim YRectTotImponibile As Single = _XPosColStampa("YRectTotImponibile")
    Dim WidthTotImponibile As Single = _XPosColStampa("WidthTotImponibile")
    Dim HeightTotImponibile As Single = _XPosColStampa("HeightTotImponibile")

    Dim bitVisBordoTotImposta As Boolean = _visOggettoInStampa("VisBordoTotImposta")
    Dim bitVisEticTotImposta As Boolean = _visOggettoInStampa("VisEticTotImposta")
    Dim XRectTotImposta As Single = _XPosColStampa("xRectTotImposta")
    Dim YRectTotImposta As Single = _XPosColStampa("YRectTotImposta")
    Dim WidthTotImposta As Single = _XPosColStampa("WidthTotImposta")
    Dim HeightTotImposta As Single = _XPosColStampa("HeightTotImposta")

    Dim bitVisBordoTotDoc As Boolean = _visOggettoInStampa("VisBordoTotDoc")
    Dim bitVisEticTotDoc As Boolean = _visOggettoInStampa("VisEticTotDoc")
    Dim XRectTotDoc As Single = _XPosColStampa("xRectTotDoc")
    Dim YRectTotDoc As Single = _XPosColStampa("YRectTotDoc")
    Dim WidthTotDoc As Single = _XPosColStampa("WidthTotDoc")
    Dim HeightTotDoc As Single = _XPosColStampa("HeightTotDoc")

    ''' <summary>
    ''' The notes area is read like a totals element. Its border key also omits Etic, while its
    ''' label key keeps it.
    ''' </summary>
    Dim bitVisBordoNote As Boolean = _visOggettoInStampa("VisBordoNote")
    Dim bitVisEticNote As Boolean = _visOggettoInStampa("VisEticNote")
    Dim XRectNote As Single = _XPosColStampa("xRectNote")
    Dim YRectNote As Single = _XPosColStampa("YRectNote")
    Dim WidthNote As Single = _XPosColStampa("WidthNote")
    Dim HeightNote As Single = _XPosColStampa("HeightNote")

    ''' <summary>
    ''' The VAT summary keeps the six-field pattern. Here neither the border key nor the element's
    ''' own visibility key contains Etic; for example "VisCodIvaRiep" is used rather than
    ''' "VisEticCodIvaRiep".
    ''' </summary>
    Dim bitVisBordoCodIvaRiep As Boolean = _visOggettoInStampa("VisBordoCodIvaRiep")
    Dim bitVisCodIvaRiep As Boolean = _visOggettoInStampa("VisCodIvaRiep")
    Dim XRectCodIvaRiep As Single = _XPosColStampa("xRectCodIvaRiep")
    Dim YRectCodIvaRiep As Single = _XPosColStampa("YRectCodIvaRiep")
    Dim WidthCodIvaRiep As Single = _XPosColStampa("WidthCodIvaRiep")
    Dim HeightCodIvaRiep As Single = _XPosColStampa("HeightCodIvaRiep")

    Dim bitVisBordoImponibileIvaRiep As Boolean = _visOggettoInStampa("VisBordoImponibileIvaRiep")
    Dim bitVisImponibileIvaRiep As Boolean = _visOggettoInStampa("VisImponibileIvaRiep")
    Dim XRectImponibileIvaRiep As Single = _XPosColStampa("xRectImponibileIvaRiep")
    Dim YRectImponibileIvaRiep As Single = _XPosColStampa("YRectImponibileIvaRiep")
    Dim WidthImponibileIvaRiep As Single = _XPosColStampa("WidthImponibileIvaRiep")
    Dim HeightImponibileIvaRiep As Single = _XPosColStampa("HeightImponibileIvaRiep")

    Dim bitVisBordoAliqIvaRiep As Boolean = _visOggettoInStampa("VisBordoAliqIvaRiep")
    Dim bitVisAliqIvaRiep As Boolean = _visOggettoInStampa("VisAliqIvaRiep")
    Dim XRectAliqIvaRiep As Single = _XPosColStampa("xRectAliqIvaRiep")
    Dim YRectAliqIvaRiep As Single = _XPosColStampa("YRectAliqIvaRiep")
    Dim WidthAliqIvaRiep As Single = _XPosColStampa("WidthAliqIvaRiep")
    Dim HeightAliqIvaRiep As Single = _XPosColStampa("HeightAliqIvaRiep")

    Dim bitVisBordoImpostaIvaRiep As Boolean = _visOggettoInStampa("VisBordoImpostaIvaRiep")
    Dim bitVisImpostaIvaRiep As Boolean = _visOggettoInStampa("VisImpostaIvaRiep")
    Dim XRectImpostaIvaRiep As Single = _XPosColStampa("xRectImpostaIvaRiep")
    Dim YRectImpostaIvaRiep As Single = _XPosColStampa("YRectImpostaIvaRiep")
    Dim WidthImpostaIvaRiep As Single = _XPosColStampa("WidthImpostaIvaRiep")
    Dim HeightImpostaIvaRiep As Single = _XPosColStampa("HeightImpostaIvaRiep")

    ''' <summary>
    ''' This is a single vertical offset read with the other positions, without Trim. No field in
    ''' this block depends on it.
    ''' </summary>
    Dim Y_IncrMargineSuper As Single = _XPosColStampa("Y_IncrMargineSuper")

    ''' <summary>
    ''' Visual Basic runs instance field initializers after the base form's constructor and before
    ''' the rest of New. By the time InitializeComponent runs, every layout field above therefore
    ''' already holds its loaded value.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class

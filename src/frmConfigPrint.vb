<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmConfigPrint
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The eight TextBoxes from txtColCodArt to txtPrezzo each hold one item column's horizontal
    ''' position as text, and each has its own Label. Their declaration order (code, description,
    ''' quantity, unit, VAT code, amount, discount, price) differs from the order of the matching
    ''' Single fields xCodArt to xCodIva further down. Any code that copies between the two sets
    ''' must pair them by name, not by position. WithEvents lets methods of this form handle their
    ''' events with Handles clauses. Friend makes them reachable from other code in the same
    ''' assembly.
    ''' </summary>
    Friend WithEvents txtColCodArt As TextBox
    ''' <summary>
    ''' The many numbered Label fields only pair a caption with the control next to them in the
    ''' declarations. Their names say nothing about which setting they describe, so find a label's
    ''' role from the TextBox or CheckBox declared beside it, not from its number.
    ''' </summary>
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents txtDescrizione As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txtQTa As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents txtUM As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents txtCOdIva As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents txtImporto As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents txtSconto As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents txtPrezzo As TextBox
    ''' <summary>
    ''' A LinkLabel shows clickable text and raises LinkClicked. WithEvents is what lets a form
    ''' method bind that event through a Handles clause.
    ''' </summary>
    Friend WithEvents lblValoriPredef As LinkLabel
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label11 As Label
    ''' <summary>
    ''' The value is kept as TextBox text, but the matching field intnRighePerStampa is an Integer.
    ''' Moving the value between them needs a conversion, and that conversion has to cope with
    ''' empty, non-numeric or fractional input.
    ''' </summary>
    Friend WithEvents txtNumRIghePerPAgina As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents Label13 As Label
    ''' <summary>
    ''' Panel1 groups two Buttons and a TextBox. The TextBox content reaches code only as a string,
    ''' so any arithmetic with it needs parsing first.
    ''' </summary>
    Friend WithEvents Panel1 As Panel
    Friend WithEvents btnMenoX As Button
    Friend WithEvents btnAddX As Button
    Friend WithEvents Label15 As Label
    Friend WithEvents txtAggSottraiXPos As TextBox
    ''' <summary>
    ''' The text of txtXLineaVerticaleDx corresponds to the Single field xLineaVertDx. The control
    ''' name and the field name differ, so search for both when changing this setting.
    ''' </summary>
    Friend WithEvents txtXLineaVerticaleDx As TextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents Label14 As Label
    ''' <summary>
    ''' Panel2 holds txtYDettagli, whose value corresponds to the Single field YDettagliDOc.
    ''' </summary>
    Friend WithEvents Panel2 As Panel
    Friend WithEvents txtYDettagli As TextBox
    Friend WithEvents Label18 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Label19 As Label
    ''' <summary>
    ''' This CheckBox mirrors the Boolean bitVisIntestazioniColonne. A CheckBox's Checked property
    ''' is already Boolean, so no parsing is needed, unlike the TextBox settings.
    ''' </summary>
    Friend WithEvents chkVisIntestazioniColonne As CheckBox
    ''' <summary>
    ''' Each element panel from here on repeats one pattern: a border CheckBox (chkVisBordo...), a
    ''' visibility CheckBox, and four TextBoxes declared in the order width, height, Y, X. The
    ''' matching private fields are declared in the other order: bitVisBordo flag, visibility flag,
    ''' then X, Y, Width, Height. Code that copies between controls and fields has to match them by
    ''' name, not by position. Panel8 is the block for the CodFisc element, mirrored by
    ''' bitVisBordoEticCodFisc, bitVisEticCodFisc and XRectCodFisc to HeightCodFisc.
    ''' </summary>
    Friend WithEvents Panel8 As Panel
    Friend WithEvents chkVisBordoEticCodFisc As CheckBox
    Friend WithEvents chkVisEticCodFisc As CheckBox
    Friend WithEvents txtWidthEticCodFisc As TextBox
    Friend WithEvents Label65 As Label
    Friend WithEvents Label66 As Label
    Friend WithEvents txtHeightEticCodFisc As TextBox
    Friend WithEvents Label67 As Label
    Friend WithEvents Label68 As Label
    Friend WithEvents txtYEticCodFisc As TextBox
    Friend WithEvents Label69 As Label
    Friend WithEvents Label70 As Label
    Friend WithEvents txtXEticCodFisc As TextBox
    Friend WithEvents Label71 As Label
    Friend WithEvents Label72 As Label
    Friend WithEvents Label73 As Label
    ''' <summary>
    ''' Same pattern for the NPagina element, mirrored by bitVisBordoEticNPagina, bitVisEticNPagina
    ''' and the XRectNPagina rectangle fields.
    ''' </summary>
    Friend WithEvents Panel11 As Panel
    Friend WithEvents chkVisBordoEticNPagina As CheckBox
    Friend WithEvents chkVisEticNPagina As CheckBox
    Friend WithEvents txtWidthEticNPagina As TextBox
    Friend WithEvents Label92 As Label
    Friend WithEvents Label93 As Label
    Friend WithEvents Label217 As Label
    Friend WithEvents txtYImpostaIvaRiep As TextBox
    Friend WithEvents Label218 As Label
    Friend WithEvents Label219 As Label
    Friend WithEvents txtXImpostaIvaRiep As TextBox
    Friend WithEvents Label220 As Label
    Friend WithEvents Label221 As Label
    Friend WithEvents Label222 As Label
    ''' <summary>
    ''' Same pattern for AliqIvaRiep, mirrored by bitVisBordoAliqIvaRiep, bitVisAliqIvaRiep and the
    ''' four Single fields in one Dim.
    ''' </summary>
    Friend WithEvents Panel24 As Panel
    Friend WithEvents chkVisBordoAliqIvaRiep As CheckBox
    Friend WithEvents chkEticAliqIvaRiepVisibile As CheckBox
    Friend WithEvents txtWidthEticAliqIvaRiep As TextBox
    Friend WithEvents Label205 As Label
    Friend WithEvents Label206 As Label
    Friend WithEvents txtHeightEticAliqIvaRiep As TextBox
    Friend WithEvents Label207 As Label
    Friend WithEvents Label208 As Label
    Friend WithEvents txtYEticAliqIvaRiep As TextBox
    Friend WithEvents Label209 As Label
    Friend WithEvents Label210 As Label
    Friend WithEvents txtXEticAliqIvaRiep As TextBox
    Friend WithEvents Label211 As Label
    Friend WithEvents Label212 As Label
    Friend WithEvents Label213 As Label
    ''' <summary>
    ''' Same pattern for ImponibileIvaRiep, mirrored by the fields ending in ImponibileIvaRiep.
    ''' </summary>
    Friend WithEvents Panel22 As Panel
    Friend WithEvents chkVisBordoImponibileIvaRiep As CheckBox
    Friend WithEvents chkImponibileIvaRiepVisibile As CheckBox
    Friend WithEvents txtWidthImponibileIvaRiep As TextBox
    Friend WithEvents Label187 As Label
    Friend WithEvents Label188 As Label
    Friend WithEvents txtHeightImponibileIvaRiep As TextBox
    Friend WithEvents Label189 As Label
    Friend WithEvents Label190 As Label
    Friend WithEvents txtYImponibileIvaRiep As TextBox
    Friend WithEvents Label191 As Label
    Friend WithEvents Label192 As Label
    Friend WithEvents txtXImponibileIvaRiep As TextBox
    Friend WithEvents Label193 As Label
    Friend WithEvents Label194 As Label
    Friend WithEvents Label195 As Label
    ''' <summary>
    ''' Panel26 holds txtposYPagineSucc, a Y value kept as text.
    ''' </summary>
    Friend WithEvents Panel26 As Panel
    Friend WithEvents Label225 As Label
    Friend WithEvents txtposYPagineSucc As TextBox
    Friend WithEvents Label223 As Label
    Friend WithEvents Label232 As Label
    Friend WithEvents Label224 As Label
    ''' <summary>
    ''' Panel27 holds the two Buttons btnChiudi and btnRegistra. WithEvents allows their Click
    ''' events to be handled by form methods through Handles clauses.
    ''' </summary>
    Friend WithEvents Panel27 As Panel
    Friend WithEvents btnChiudi As Button
    Friend WithEvents btnRegistra As Button

    'logo
    '-------------
    'tipo documento
    '------------------------
    'numero documento
    '-------------------
    'data documento
    '--------------
    'destinatario
    '--------------------
    'codice cliente
    '-------------------------------
    'pre partita iva e codice fiscale
    '-------------------------------
    '--------------------
    'num pagina
    '---------------------
    '-----------------
    '-----------------
    '--------------------------------
    'colonne della parte dei prodotti rigo1
    '--------------------------------
    'variabile che mi indicherà quante righcheper pagina inserire'
    'nelle stampe
    '----------------------------------------------------------------
    'totali parte bassa , grande colonna da 10 a 0 , prima il totale del documento
    '----------------------------------------------------------------
    'note
    '----------------------------------------------------------------
    'riepilogo codici iva
    '----------------------------------------------------------------
    'riepilogo imponibile iva
    '----------------------------------------------------------------
    'riepilogo aliquote
    '----------------------------------------------------------------
    'riepilogo imposta per aliquote
    '----------------------------------------------------------------

End Class

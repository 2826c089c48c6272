Imports System.Drawing.Printing
Imports System.Management
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports ClosedXML
Imports DocumentFormat.OpenXml.Bibliography
Imports DocumentFormat.OpenXml.Office2010.Excel
Imports Microsoft.Reporting.WinForms
Imports System.Data.SqlClient
Imports ClosedXML.Excel
Imports ObveVik.FastReport
Imports DocumentFormat.OpenXml.Math
Imports System.Windows.Forms.DataVisualization.Charting
Imports Newtonsoft.Json.Linq
Imports ClosedXML.Excel.Themes
Imports ObveVik.Veicolo_Clienti

Partial Public Class Form_StornaInFatture
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Entry point for the caller, expected before the user works with the window. valImporoDaStorn
    ''' is the amount to offset and valNettoAPagareNC is the credit note's net total. Both are shown
    ''' with the decimal count from SQL_intNumDecTotDoc, so with 2 decimals 120.5 appears as 120.50,
    ''' using the current culture's separators.
    ''' </summary>
    Public Sub FiltraDati(ByVal intID_Cliente As Integer, ByVal strCliente As String, ByVal strDescrizioneNC As String, ByVal intIDNotaC As Integer, ByVal valImporoDaStorn As Decimal, ByVal valNettoAPagareNC As Decimal, ByVal dtFattura As Date)
        ' Only the year of dtFattura is kept. The rest of the date is dropped.
        intAnnoDocumento = dtFattura.Year
        intIDCliente = intID_Cliente
        ' The customer ID is stored in intIDCliente and also mirrored as text in txtIDCliente, so
        ' both hold the same value after this call.
        txtIDCliente.Text = CStr(intIDCliente)
        txtCliente.Text = strCliente
        txtDescrizioneNotaAccredito.Text = strDescrizioneNC
        txtIDNotaAccredito.Text = CStr(intIDNotaC)
        txtImportoOperazione.Text = FormatNumber(valImporoDaStorn, ModSQL_TabParametri.SQL_intNumDecTotDoc())
        ' The unformatted decimal is kept here, so later code does not have to parse the rounded,
        ' culture-formatted text back into a number.
        valImportoNC = valImporoDaStorn
        txtTotImpNC.Text = FormatNumber(valNettoAPagareNC, ModSQL_TabParametri.SQL_intNumDecTotDoc())
        ' Clears any number left in the search box, so the invoice list is not narrowed by an
        ' earlier search.
        txtCerceXNumDoc.Text = Nothing
        PopolaModPagamenti()
        ' BancaPredefinitaAzienda is called right after this. Keep that order, so the bank choices
        ' are filled before a default is picked.
        PopolaBancaNsAzienda()
        BancaPredefinitaAzienda()
        ' The invoice list is loaded last, after every customer and credit-note field above has
        ' been assigned.
        FIltraFatture()
    End Sub

#Region "Ricerca Fatture in base Periodo, Anno e tipo Doc. selezionti"

    ''' <summary>
    ''' Start and end are both set to the current moment, time of day included, so the search range
    ''' is today alone.
    ''' </summary>
    Private Sub lnkOggi1_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkOggi1.LinkClicked
        dteDataInizio.Value = System.DateTime.Now
        dteDataFine.Value = System.DateTime.Now
    End Sub

#End Region

#Region "Txt Ricerca al volo per Numero Documento"

    ''' <summary>
    ''' This handler and the three below have no Handles clause. They run only once attached to the
    ''' box's events elsewhere.
    ''' </summary>
    Private Sub txtCerceXNumDoc_GotFocus(sender As Object, e As EventArgs)
        YellowColor(txtCerceXNumDoc)
    End Sub

    Private Sub txtCerceXNumDoc_LostFocus(sender As Object, e As EventArgs)
        WhiteColor(txtCerceXNumDoc)
    End Sub

    ''' <summary>
    ''' Re-filters on every change of the text, so the list narrows as each character of a document
    ''' number is typed.
    ''' </summary>
    Private Sub txtCerceXNumDoc_TextChanged(sender As Object, e As EventArgs)
        FIltraFatture()
    End Sub

    Private Sub txtCerceXNumDoc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Enter triggers the same filter again, which refreshes the list even when the text has
        ' not changed.
        If e.KeyCode = Keys.Enter Then
            FIltraFatture()
        End If
    End Sub

#End Region

End Class

Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports ObveVik.PubblicaFunzioniAbi
Imports System.Management
Imports System.Threading.Thread
Imports System.Linq
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports ObveVik.FunctionsMail

Partial Public Class FormSkIntervento
  Inherits System.Windows.Forms.Form
  Public Sub FiltraPagamentiCliente(ByVal intIDDoc As Integer, ByVal intTipoDoc As Integer)

      ' Locals hold one payment row at a time and are overwritten on every pass of the loop below.
      ' A nullable column that is missing leaves its variable at "", 0 or False, so no value
      ' carries over from the previous instalment.
      Dim strDataRata As String
      Dim strDataPagamento As String
      Dim strDescrizioneDoc As String
      Dim strNumeroDocumento As String
      Dim intIDPagamento As Integer
      Dim intIDModPagamento As Integer
      Dim intIDFornitore As Integer
      Dim strDescrizionePagamento As String
      Dim decImportoRata As Decimal
      Dim strBloccato As Boolean
      Dim decImportoDocumento As Decimal
      Dim strRagSociale As String
      Dim intIdAnagrafica As Integer
      Dim strAccreditoInConto As String
      Dim intBancaNominativo As Integer
      Dim intBancaAzienda As Integer
      Dim strDescrBancaAzienda As String
      Dim strDescrbancaNominativo As String
      Dim strDataFattura As String
      Dim intTipoConto As Integer
      Dim strNoteBancheEffetti As String
      Dim strTipoPagamento As String

      Dim decImportoSaldato As Decimal
      Dim decImportoResiduo As Decimal
      Dim blnSaldato As Boolean
      Dim blnEntrata As Boolean
      Dim blnUscita As Boolean
      Dim blnAcconto As Boolean
      Dim blnAssegnoIncassato As Boolean
      Dim strDataVersamentoAssegno As String

      ' The grid is emptied first, so each call shows only the instalments of the document passed
      ' in, never rows left from an earlier document.
      dgRatePagamenti.Rows.Clear()

      ' The filter keeps payment rows whose IDDocumento and TipoDocumento both equal the
      ' arguments. The extra condition is passed as text that starts with " AND ", so
      ' SQL_DSTabPagamenti must already supply a WHERE clause for it to follow. Only Tables(0) of
      ' the result is read.
      Dim DsTabPagamenti As DataSet = SQL_DSTabPagamenti((" AND IDDocumento = '" & intIDDoc & "'" & " AND TipoDocumento = '" & intTipoDoc & "'"), Nothing)

      ' Each pass turns one payment record into one grid row, in the order the query returns them.
      ' With no matching records the loop does not run and the grid stays empty.
      For riga = 0 To DsTabPagamenti.Tables(0).Rows.Count - 1
          ' IDPagamento through IDModPagamento, DataScadenzaRata, ImportoRata,
          ' DescrizionePagamento and the Saldato, Entrata and Uscita flags are read with no DBNull
          ' check. The query must return real values for these columns, or the assignment to the
          ' typed variable fails.
          intIDPagamento = DsTabPagamenti.Tables(0).Rows(riga)("IDPagamento")
          intIDModPagamento = DsTabPagamenti.Tables(0).Rows(riga)("IDModPagamento")
          strDataRata = DsTabPagamenti.Tables(0).Rows(riga)("DataScadenzaRata")
          decImportoRata = DsTabPagamenti.Tables(0).Rows(riga)("ImportoRata")
          strDescrizionePagamento = DsTabPagamenti.Tables(0).Rows(riga)("DescrizionePagamento")
          blnSaldato = DsTabPagamenti.Tables(0).Rows(riga)("Saldato")
          blnEntrata = DsTabPagamenti.Tables(0).Rows(riga)("Entrata")
          blnUscita = DsTabPagamenti.Tables(0).Rows(riga)("Uscita")

          ' Acconto can be null in the table, and null counts as "not a down payment", so the grid
          ' checkbox shows unchecked.
          If DsTabPagamenti.Tables(0).Rows(riga)("Acconto") Is DBNull.Value Then
              blnAcconto = False
          Else
              blnAcconto = DsTabPagamenti.Tables(0).Rows(riga)("Acconto")
          End If

          ' These document and registry columns, from DescrizioneDoc to ImportoResiduo, are also
          ' read without a DBNull check. Each record therefore carries its document number, total,
          ' customer name, invoice date, account type, blocked flag and the paid and remaining
          ' amounts.
          strDescrizioneDoc = DsTabPagamenti.Tables(0).Rows(riga)("DescrizioneDoc")
          strNumeroDocumento = DsTabPagamenti.Tables(0).Rows(riga)("NumeroDocumento")
          decImportoDocumento = DsTabPagamenti.Tables(0).Rows(riga)("ImportoDocumento")
          intIdAnagrafica = DsTabPagamenti.Tables(0).Rows(riga)("IDAnagrafica")
          strRagSociale = DsTabPagamenti.Tables(0).Rows(riga)("RagSociale_Nominativo")
          strDataFattura = DsTabPagamenti.Tables(0).Rows(riga)("DataFattura")
          intTipoConto = DsTabPagamenti.Tables(0).Rows(riga)("IDTipoConto")
          strBloccato = DsTabPagamenti.Tables(0).Rows(riga)("Bloccato")
          decImportoSaldato = DsTabPagamenti.Tables(0).Rows(riga)("ImportoSaldato")
          decImportoResiduo = DsTabPagamenti.Tables(0).Rows(riga)("ImportoResiduo")

          ' From here on every optional column (credit account, payment date, both bank ids and
          ' descriptions, notes, payment type, cheque state and cheque deposit date) follows one
          ' rule: DBNull becomes "" for text, 0 for ids and False for flags. The grid then never
          ' receives DBNull for these cells.
          If DsTabPagamenti.Tables(0).Rows(riga)("AccreditoIn") Is DBNull.Value Then
              strAccreditoInConto = ""
          Else
              strAccreditoInConto = DsTabPagamenti.Tables(0).Rows(riga)("AccreditoIn")
          End If

          If DsTabPagamenti.Tables(0).Rows(riga)("DataPagamento") Is DBNull.Value Then
              strDataPagamento = ""
          Else
              strDataPagamento = DsTabPagamenti.Tables(0).Rows(riga)("DataPagamento")
          End If

          ' Bank ids default to 0 when null, so 0 in dgIDBancaNominativo or dgIDBancaAzienda means
          ' no bank is linked to the instalment.
          If DsTabPagamenti.Tables(0).Rows(riga)("IDBancaNominativo") Is DBNull.Value Then
              intBancaNominativo = 0
          Else
              intBancaNominativo = DsTabPagamenti.Tables(0).Rows(riga)("IDBancaNominativo")
          End If

          If DsTabPagamenti.Tables(0).Rows(riga)("IDBancaAzienda") Is DBNull.Value Then
              intBancaAzienda = 0
          Else
              intBancaAzienda = DsTabPagamenti.Tables(0).Rows(riga)("IDBancaAzienda")
          End If

          If DsTabPagamenti.Tables(0).Rows(riga)("DescrBancaAzienda") Is DBNull.Value Then
              strDescrBancaAzienda = ""
          Else
              strDescrBancaAzienda = DsTabPagamenti.Tables(0).Rows(riga)("DescrBancaAzienda")
          End If

          If DsTabPagamenti.Tables(0).Rows(riga)("DescrbancaNominativo") Is DBNull.Value Then
              strDescrbancaNominativo = ""
          Else
              strDescrbancaNominativo = DsTabPagamenti.Tables(0).Rows(riga)("DescrbancaNominativo")
          End If

          If DsTabPagamenti.Tables(0).Rows(riga)("Note") Is DBNull.Value Then
              strNoteBancheEffetti = ""
          Else
              strNoteBancheEffetti = DsTabPagamenti.Tables(0).Rows(riga)("Note")
          End If

          If DsTabPagamenti.Tables(0).Rows(riga)("TipoPagamento") Is DBNull.Value Then
              strTipoPagamento = ""
          Else
              strTipoPagamento = DsTabPagamenti.Tables(0).Rows(riga)("TipoPagamento")
          End If

          If DsTabPagamenti.Tables(0).Rows(riga)("AssegnoIncassato") Is DBNull.Value Then
              blnAssegnoIncassato = False
          Else
              blnAssegnoIncassato = DsTabPagamenti.Tables(0).Rows(riga)("AssegnoIncassato")
          End If

          If DsTabPagamenti.Tables(0).Rows(riga)("DataVersamentoAssegno") Is DBNull.Value Then
              strDataVersamentoAssegno = ""
          Else
              strDataVersamentoAssegno = DsTabPagamenti.Tables(0).Rows(riga)("DataVersamentoAssegno")
          End If

          Dim numriga As Integer = 0

          ' RowCount is read before Rows.Add, so it is the index the new row gets when the grid
          ' has no user new-row. For example, with 3 rows already shown the new instalment lands
          ' at index 3, and every Item call below writes to that same row.
          numriga = dgRatePagamenti.RowCount
          dgRatePagamenti.Rows.Add()
          ' Cells are addressed by column name, so these names must match the columns defined on
          ' dgRatePagamenti. dgIDDocumento gets the intIDDoc argument rather than a value read
          ' from the record.
          dgRatePagamenti.Item("dgIDPagamento", numriga).Value = intIDPagamento
          dgRatePagamenti.Item("dgIDDocumento", numriga).Value = intIDDoc
          dgRatePagamenti.Item("dgIDModPagamento", numriga).Value = intIDModPagamento
          dgRatePagamenti.Item("dgDataRata", numriga).Value = strDataRata
          dgRatePagamenti.Item("dgImportoRata", numriga).Value = decImportoRata
          dgRatePagamenti.Item("dgDescrizionePagamento", numriga).Value = strDescrizionePagamento
          dgRatePagamenti.Item("dgSaldato", numriga).Value = blnSaldato
          dgRatePagamenti.Item("dgEntrata", numriga).Value = blnEntrata
          dgRatePagamenti.Item("dgUscita", numriga).Value = blnUscita
          dgRatePagamenti.Item("dgAcconto", numriga).Value = blnAcconto
          dgRatePagamenti.Item("dgTipoDocumento", numriga).Value = intTipoDocumento
          dgRatePagamenti.Item("dgDescrizioneDoc", numriga).Value = strDescrizioneDoc
          dgRatePagamenti.Item("dgNumeroDocumento", numriga).Value = strNumeroDocumento
          dgRatePagamenti.Item("dgImportoDocumento", numriga).Value = decImportoDocumento
          dgRatePagamenti.Item("dgIDAnagrafica", numriga).Value = intIdAnagrafica
          dgRatePagamenti.Item("dgIDFornitore", numriga).Value = intIDFornitore
          dgRatePagamenti.Item("dgRagSociale", numriga).Value = strRagSociale
          dgRatePagamenti.Item("dgDataFattura", numriga).Value = strDataFattura
          dgRatePagamenti.Item("dgAccreditoInConto", numriga).Value = strAccreditoInConto
          dgRatePagamenti.Item("dgDataPagamento", numriga).Value = strDataPagamento
          dgRatePagamenti.Item("dgTipoConto", numriga).Value = intTipoConto
          dgRatePagamenti.Item("dgBloccato", numriga).Value = strBloccato
          dgRatePagamenti.Item("dgImportoSaldato", numriga).Value = decImportoSaldato
          dgRatePagamenti.Item("dgImportoResiduo", numriga).Value = decImportoResiduo
          dgRatePagamenti.Item("dgIDBancaNominativo", numriga).Value = intBancaNominativo
          dgRatePagamenti.Item("dgIDBancaAzienda", numriga).Value = intBancaAzienda
          dgRatePagamenti.Item("dgDescrBancaAzienda", numriga).Value = strDescrBancaAzienda
          dgRatePagamenti.Item("dgDescrbancaNominativo", numriga).Value = strDescrbancaNominativo
          dgRatePagamenti.Item("dgNote", numriga).Value = strNoteBancheEffetti
          dgRatePagamenti.Item("dgTipoPagamento", numriga).Value = strTipoPagamento
          ' The two cheque columns use the Col prefix instead of dg, and are filled from
          ' AssegnoIncassato and DataVersamentoAssegno.
          dgRatePagamenti.Item("ColAssegnoIncassato", numriga).Value = blnAssegnoIncassato
          dgRatePagamenti.Item("ColDataVersAssegni", numriga).Value = strDataVersamentoAssegno
          numriga = numriga + 1
      Next

  End Sub

  ''' <summary>
  ''' Each control below has a pair of focus handlers: GotFocus calls YellowColor and LostFocus
  ''' calls WhiteColor on the same control. A new field that should follow this pattern needs both
  ''' handlers, wired with Handles to its own events.
  ''' </summary>
  Private Sub cmbListino_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbListino.GotFocus

    YellowColor(cmbListino)

  End Sub
  Private Sub cmbListino_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbListino.LostFocus

    WhiteColor(cmbListino)

  End Sub
  Private Sub txtNumDoc_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumDoc.GotFocus
    YellowColor(txtNumDoc)

  End Sub
  ''' <summary>
  ''' txtNumDoc is the only field in this group that sets GhostWhite directly on focus loss instead
  ''' of calling WhiteColor.
  ''' </summary>
  Private Sub txtNumDoc_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumDoc.LostFocus
    txtNumDoc.BackColor = Color.GhostWhite
  End Sub
  Private Sub txtCodArticolo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodArticolo.GotFocus
    YellowColor(txtCodArticolo)
  End Sub
  Private Sub txtCodArticolo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodArticolo.LostFocus
    WhiteColor(txtCodArticolo)
  End Sub
  Private Sub txtCodMultiplo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodMultiplo.GotFocus
    YellowColor(txtCodMultiplo)
  End Sub
  Private Sub txtCodMultiplo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodMultiplo.LostFocus
    WhiteColor(txtCodMultiplo)

  End Sub

  Private Sub txtBarcode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBarcode.GotFocus
    YellowColor(txtBarcode)
  End Sub

  ''' <summary>
  ''' Leaving the barcode box with no text also hides lblMsgBarcode. When text remains, the label
  ''' keeps whatever visibility it had.
  ''' </summary>
  Private Sub txtBarcode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBarcode.LostFocus
    WhiteColor(txtBarcode)
    If Len2(txtBarcode.Text) = 0 Then
      lblMsgBarcode.Visible = False
    End If
  End Sub

  Private Sub txtQta_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQta.GotFocus
    YellowColor(txtQta)
  End Sub

  ''' <summary>
  ''' On leaving the quantity box its text is normalized to a number. Anything that cannot be read
  ''' as a number ends up as 0.
  ''' </summary>
  Private Sub txtQta_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQta.LostFocus
    WhiteColor(txtQta)

    ' Dots are turned into commas before conversion, so "1.5" and "1,5" go through the same path.
    ' The result of the conversion then depends on the regional decimal separator.
    txtQta.Text = txtQta.Text.Replace(".", ",")
    Dim Variabile As Single

    ' Empty text, a lone comma and a lone minus sign (what is left after typing only a separator
    ' or a sign) all become 0 instead of being passed to CType.
    If Len2(txtQta.Text) <> 0 Then
      If txtQta.Text = "," Then
        Variabile = 0
      ElseIf txtQta.Text = "-" Then
        Variabile = 0
      Else
        ' Single.TryParse parses the remaining text. Text that is not numeric, such as "abc",
        ' becomes 0.
        If Not Single.TryParse(txtQta.Text, Variabile) Then Variabile = 0
      End If

    Else
      Variabile = 0
    End If
    ' The field is rewritten from the parsed value, so formatting is normalized. For example "007"
    ' becomes "7" and an empty box becomes "0".
    txtQta.Text = CType(Variabile, String)
  End Sub
  Private Sub txtPercRitAcconto_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPercRitAcconto.GotFocus
    YellowColor(txtPercRitAcconto)
  End Sub
  Private Sub txtPercRitAcconto_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPercRitAcconto.LostFocus

    WhiteColor(txtPercRitAcconto)

  End Sub
  Private Sub txtPercRitAccSuImp_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPercRitAccSuImp.GotFocus
    YellowColor(txtPercRitAccSuImp)
  End Sub
  Private Sub txtPercRitAccSuImp_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPercRitAccSuImp.LostFocus
    WhiteColor(txtPercRitAccSuImp)
  End Sub

  ''' <summary>
  ''' The _D fields hold the document holder's data. FiltraDatiCliente always fills them from the
  ''' customer registry.
  ''' </summary>
  Private Sub txtRagSoc_D_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRagSoc_D.GotFocus
    YellowColor(txtRagSoc_D)
  End Sub
  Private Sub txtRagSoc_D_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRagSoc_D.LostFocus
    WhiteColor(txtRagSoc_D)
  End Sub

  Private Sub txtIndirizzo_D_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIndirizzo_D.GotFocus
    YellowColor(txtIndirizzo_D)
  End Sub

  Private Sub txtIndirizzo_D_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIndirizzo_D.LostFocus
    WhiteColor(txtIndirizzo_D)
  End Sub

  Private Sub txtCittà_D_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCittà_D.GotFocus
    YellowColor(txtCittà_D)
  End Sub

  Private Sub txtCittà_D_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCittà_D.LostFocus
    WhiteColor(txtCittà_D)
  End Sub

  Private Sub txtProvincia_D_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProvincia_D.GotFocus
    YellowColor(txtProvincia_D)
  End Sub

  Private Sub txtProvincia_D_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProvincia_D.LostFocus
    WhiteColor(txtProvincia_D)
  End Sub

  Private Sub txtCap_D_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCap_D.GotFocus
    YellowColor(txtCap_D)
  End Sub

  Private Sub txtCap_D_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCap_D.LostFocus
    WhiteColor(txtCap_D)
  End Sub

  Private Sub txtPIVA_D_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPIVA_D.GotFocus
    YellowColor(txtPIVA_D)
  End Sub
  Private Sub txtPIVA_D_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPIVA_D.LostFocus
    WhiteColor(txtPIVA_D)
  End Sub

  Private Sub txtCF_D_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCF_D.GotFocus
    YellowColor(txtCF_D)
  End Sub
  Private Sub txtCF_D_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCF_D.LostFocus
    WhiteColor(txtCF_D)
  End Sub

    Private Sub txtTelefono_D_D_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTelefono_D.GotFocus
        YellowColor(txtTelefono_D)
    End Sub
    Private Sub txtTelefono_D_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTelefono_D.LostFocus
        WhiteColor(txtTelefono_D)
    End Sub
    Private Sub txtFax_D_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFax_D.GotFocus
        YellowColor(txtFax_D)
    End Sub
    Private Sub txtFax_D_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFax_D.LostFocus
        WhiteColor(txtFax_D)
    End Sub

    ''' <summary>
    ''' The _D2 fields hold the delivery address. FiltraDatiCliente fills them either from the
    ''' registry or from the customer's default delivery destination.
    ''' </summary>
    Private Sub txtRagSociale_D2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRagSociale_D2.GotFocus
        YellowColor(txtRagSociale_D2)
    End Sub
    Private Sub txtRagSociale_D2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRagSociale_D2.LostFocus
        WhiteColor(txtRagSociale_D2)
    End Sub

    Private Sub txtIndirizzo_D2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIndirizzo_D2.GotFocus
        YellowColor(txtIndirizzo_D2)
    End Sub
    Private Sub txtIndirizzo_D2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIndirizzo_D2.LostFocus
        WhiteColor(txtIndirizzo_D2)
    End Sub

    Private Sub txtCittà_D2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCittà_D2.GotFocus
        YellowColor(txtCittà_D2)
    End Sub
    Private Sub txtCittà_D2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCittà_D2.LostFocus
        WhiteColor(txtCittà_D2)
    End Sub

    Private Sub txtProvincia_D2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProvincia_D2.GotFocus
        YellowColor(txtProvincia_D2)
    End Sub
    Private Sub txtProvincia_D2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProvincia_D2.LostFocus
        WhiteColor(txtProvincia_D2)
    End Sub

    Private Sub txtCap_D2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCap_D2.GotFocus
        YellowColor(txtCap_D2)
    End Sub
    Private Sub txtCap_D2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCap_D2.LostFocus
        WhiteColor(txtCap_D2)
    End Sub
    ''' <summary>
    ''' The shipping section (carrier, reason, transport time, terms, packaging, number of packages,
    ''' weight) and the notes and payment boxes follow the same focus highlighting pair.
    ''' </summary>
    Private Sub cmbAMezzo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAMezzo.GotFocus
        YellowColor(cmbAMezzo)
    End Sub
    Private Sub cmbAMezzo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAMezzo.LostFocus
        WhiteColor(cmbAMezzo)
    End Sub

    Private Sub cmbCausale_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCausale.GotFocus
        YellowColor(cmbCausale)
    End Sub
    Private Sub cmbCausale_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCausale.LostFocus
        WhiteColor(cmbCausale)
    End Sub

    Private Sub txtOraTrasporto_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOraTrasporto.GotFocus
        YellowColor(txtOraTrasporto)
    End Sub
    Private Sub txtOraTrasporto_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOraTrasporto.LostFocus
        WhiteColor(txtOraTrasporto)
    End Sub

    Private Sub cmbPorto_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPorto.GotFocus
        YellowColor(cmbPorto)
    End Sub
    Private Sub cmbPorto_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPorto.LostFocus
        WhiteColor(cmbPorto)
    End Sub

    Private Sub cmbAspetto_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAspetto.GotFocus
        YellowColor(cmbAspetto)
    End Sub
    Private Sub cmbAspetto_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAspetto.LostFocus
        WhiteColor(cmbAspetto)
    End Sub

    Private Sub txtNumColli_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumColli.GotFocus
        YellowColor(txtNumColli)
    End Sub
    Private Sub txtNumColli_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumColli.LostFocus
        WhiteColor(txtNumColli)
    End Sub

    Private Sub txtPeso_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPeso.GotFocus
        YellowColor(txtPeso)
    End Sub
    Private Sub txtPeso_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPeso.LostFocus
        WhiteColor(txtPeso)
    End Sub

    Private Sub txtNoteGeneriche_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNoteGeneriche.GotFocus
        YellowColor(txtNoteGeneriche)
    End Sub
    Private Sub txtNoteGeneriche_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNoteGeneriche.LostFocus
        WhiteColor(txtNoteGeneriche)
    End Sub

    Private Sub cmbNotePieDiPagina_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNotePieDiPagina.GotFocus
        YellowColor(cmbNotePieDiPagina)
    End Sub
    Private Sub cmbNotePieDiPagina_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNotePieDiPagina.LostFocus
        WhiteColor(cmbNotePieDiPagina)
    End Sub

    Private Sub cmbPagamento_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPagamento.GotFocus
        YellowColor(cmbPagamento)
    End Sub
    Private Sub cmbPagamento_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPagamento.LostFocus
        WhiteColor(cmbPagamento)
    End Sub

    ''' <summary>
    ''' Opens the customer list, reads the chosen id, and then loads that customer's data and
    ''' payment instalments into the document. If nothing is chosen, the name typed in
    ''' txtNomInModifica is kept.
    ''' </summary>
    Private Sub btnClienti_Click(sender As Object, e As EventArgs) Handles btnClienti.Click

        Try

            ' intElementoSel is the shared value the list leaves behind; after the call it is read
            ' as the chosen id. It is reset to 0 first so an id from an earlier selection, on this
            ' or another list, is not taken as a new choice.
            intElementoSel = 0

            visElencoNominativiPerDoc(Me, intTipoDocumento, Nothing)

            Dim NomeInModifica As String

            ' The typed name is saved and trimmed before anything else reads the box, so it can be
            ' put back if the user closes the list without choosing.
            NomeInModifica = Trim(txtNomInModifica.Text)

            ' For an Integer, Nothing compares equal to 0, so both tests match the same "nothing
            ' chosen" case. A name that is only spaces trims to empty and the box is set to
            ' Nothing.
            If (intElementoSel = Nothing) Or (intElementoSel = 0) Then
                If (Len2(NomeInModifica) = 0) Then
          txtNomInModifica.Text = Nothing
        Else
          txtNomInModifica.Text = NomeInModifica
        End If
      Else
        ' The customer data is loaded first and the automatic default instalments are inserted
        ' only afterwards, so the second call runs once FiltraDatiCliente has finished filling the
        ' form.
        FiltraDatiCliente(intElementoSel)
        InserisciPagamentiPredefinitiAutom()
      End If

      ' The customer articles button and the other-addresses link are enabled only after a real
      ' selection. A cancelled choice leaves them in their current state.
      If intElementoSel <> 0 Then
        btnArticoliCLiente.Enabled = True
        LinkAltriIndirizzi.Visible = True
      End If

    Catch ex As Exception
      MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try

    End Sub

  ''' <summary>
  ''' Fills the document header from the registry record of intIDCliente: the lot date and suspended
  ''' VAT options, price list, payment mode and bank, shipping, carrier, discount, holder data and
  ''' delivery address. An id of 0 clears the customer fields instead. In both cases the open items
  ''' are refreshed afterwards.
  ''' </summary>
  Public Sub FiltraDatiCliente(ByVal intIDCliente As Integer)

    ' For an Integer, Nothing is 0, so both conditions are the same test and the branch runs for
    ' any non-zero id.
    If (intIDCliente <> 0) Or (intIDCliente <> Nothing) Then
      Dim strRagSoc As String
      Dim tblAnagrafica As DataSet
      Dim intListino As Integer
      Dim intListinoEffettivo As Integer
      Dim intModPagamento As Integer
      Dim intSpedizioneAMezzo As Integer
      Dim intPorto As Integer
      Dim intCausale As Integer
      Dim intIDDestinazione As Integer
      Dim strSpedAMezzo As String
      Dim strPorto As String
      Dim intVettore As Integer
      Dim strScontoCl As Decimal
      Dim strAspettoBeni As Integer


      ' The record is looked up by IDAnagrafica. The loop below expects one row; if more rows came
      ' back, each one would overwrite the form and the last would win.
      tblAnagrafica = SQL_DSAnagrafica("AND IDAnagrafica ='" & intIDCliente & "'")

      For riga = 0 To tblAnagrafica.Tables(0).Rows.Count - 1

        ' The lot production date option is shown, and checked, only when
        ' _DataProdLottoUgualeADataDoc returns True and the customer's ModDataProdLotto is neither
        ' null nor 0. In every other case it is hidden and unchecked.
        If _DataProdLottoUgualeADataDoc() Then

          If tblAnagrafica.Tables(0).Rows(riga)("ModDataProdLotto") Is DBNull.Value Then
            opzDataProduzLotto.Visible = False
            opzDataProduzLotto.Checked = False
          Else
            If tblAnagrafica.Tables(0).Rows(riga)("ModDataProdLotto") = 0 Then
              opzDataProduzLotto.Visible = False
              opzDataProduzLotto.Checked = False
            Else
              opzDataProduzLotto.Visible = True
              opzDataProduzLotto.Checked = True
            End If
          End If
        Else
          opzDataProduzLotto.Checked = False
          opzDataProduzLotto.Visible = False
        End If

        ' Suspended VAT applies only to document types 2 and 12. For those, a null IvaSospesa
        ' hides the option, and a stored value shows it with that value. lblSplitPayment then
        ' simply follows the checkbox.
        If intTipoDocumento = 2 Or intTipoDocumento = 12 Then
          If tblAnagrafica.Tables(0).Rows(riga)("IvaSospesa") Is DBNull.Value Then
            opzIvaSospesa.Visible = False
            opzIvaSospesa.Checked = False
            lblSplitPayment.Visible = False
          Else
            opzIvaSospesa.Visible = True
            opzIvaSospesa.Checked = tblAnagrafica.Tables(0).Rows(riga)("IvaSospesa")
          End If
          If opzIvaSospesa.Checked = True Then
            lblSplitPayment.Visible = True
          Else
            lblSplitPayment.Visible = False
          End If
        Else
          opzIvaSospesa.Visible = False
          opzIvaSospesa.Checked = False
          lblSplitPayment.Visible = False
        End If

        strRagSoc = tblAnagrafica.Tables(0).Rows(riga)("DescrizioneNominativo").ToString
        txtNomInModifica.Text = Trim(strRagSoc)
        txtIDAnagrafica.Text = intIDCliente

        'Listino
        If tblAnagrafica.Tables(0).Rows(riga)("IDCodiceIVA") Is DBNull.Value Then
          ' IDCodiceIVA is read into intListinoEffettivo, with 1 when it is null.
          intListinoEffettivo = 1
        Else
          intListinoEffettivo = tblAnagrafica.Tables(0).Rows(riga)("IDCodiceIVA")
        End If

        If tblAnagrafica.Tables(0).Rows(riga)("Listino") Is DBNull.Value Then
          ' A null price list falls back to list 1, so cmbListino always receives a SelectedValue.
          intListino = 1
          cmbListino.SelectedValue = intListino
        Else
          intListino = tblAnagrafica.Tables(0).Rows(riga)("Listino")
          cmbListino.SelectedValue = intListino
        End If

        ' A payment mode that is null or 0 is replaced by the one
        ' SQL_Predefinto_InTabModalitaPagamento returns. cmbPagamento therefore shows either the
        ' customer's mode or that default.
        If tblAnagrafica.Tables(0).Rows(riga)("IDModPagamento") Is DBNull.Value Then
          intModPagamento = SQL_Predefinto_InTabModalitaPagamento()
          cmbPagamento.SelectedValue = intModPagamento
        Else
          intModPagamento = tblAnagrafica.Tables(0).Rows(riga)("IDModPagamento")
          If intModPagamento = 0 Then
            intModPagamento = SQL_Predefinto_InTabModalitaPagamento()
          End If
          cmbPagamento.SelectedValue = intModPagamento
        End If

        ' The bank is selected from the final payment mode, including a default chosen just above.
        ' For this reason this step must stay after the payment mode branch.
        SelezionaBancaAssociataMOdalità(intModPagamento)

        ' A null shipping method clears the combo text. Otherwise the id is converted to Int32
        ' before it is assigned, so it compares correctly with the combo's value member.
        If tblAnagrafica.Tables(0).Rows(riga)("IDSpedizionaAMezzo") Is DBNull.Value Then
          cmbAMezzo.Text = vbNullString
        Else
          cmbAMezzo.SelectedValue = Convert.ToInt32(tblAnagrafica.Tables(0).Rows(riga)("IDSpedizionaAMezzo"))
        End If

        If tblAnagrafica.Tables(0).Rows(riga)("IDPorto") Is DBNull.Value Then
          cmbPorto.Text = vbNullString
        Else
          cmbPorto.SelectedValue = Convert.ToInt32(tblAnagrafica.Tables(0).Rows(riga)("IDPorto"))
        End If

        ' With no carrier, the carrier name and its address, city, postcode and province boxes are
        ' all emptied, so data from a previous customer does not stay. Otherwise CaricaDatiVettore
        ' fills them from the carrier id.
        If tblAnagrafica.Tables(0).Rows(riga)("IDVettore") Is DBNull.Value Then
          txtVettore.Text = vbNullString
          txtIndirizzoVettore.Clear()
          txtComuneVettore.Clear()
          txtCapVettore.Clear()
          txtProvinciaVettore.Clear()
        Else
          CaricaDatiVettore(tblAnagrafica.Tables(0).Rows(riga)("IDVettore"))
        End If

        ' The customer's discount is shown with the decimal count from SQL_intNumDecTotDoc. For
        ' example 5 with 2 decimals becomes 5,00 or 5.00 depending on the regional settings.
        txtScontoTot.Text = FormatNumber(tblAnagrafica.Tables(0).Rows(riga)("Sconto"), SQL_intNumDecTotDoc())

        '  Se i dati di destinazione merce sono vuoti allora si carica l'indirizzo Anagrafica in quelli di Destinazione Merce
        Dim strIndirizzo As String = tblAnagrafica.Tables(0).Rows(riga)("Indirizzo").ToString
        ' The registry address is kept in locals because it is needed again below as the fallback
        ' delivery address.
        Dim strCittà As String = tblAnagrafica.Tables(0).Rows(riga)("Città").ToString
        Dim strProv As String = tblAnagrafica.Tables(0).Rows(riga)("Provincia").ToString
        Dim strCAP As String = tblAnagrafica.Tables(0).Rows(riga)("Cap").ToString

        txtIDTipologiaSoggetto.Text = tblAnagrafica.Tables(0).Rows(riga)("IDTipologia").ToString
        txtTipoContatto.Text = tblAnagrafica.Tables(0).Rows(riga)("TipoContatto").ToString

        ' The holder fields are always overwritten with the registry data, whatever the delivery
        ' address ends up being.
        txtRagSoc_D.Text = strRagSoc
        txtIndirizzo_D.Text = tblAnagrafica.Tables(0).Rows(riga)("Indirizzo").ToString
        txtCittà_D.Text = tblAnagrafica.Tables(0).Rows(riga)("Città").ToString
        txtProvincia_D.Text = tblAnagrafica.Tables(0).Rows(riga)("Provincia").ToString
        txtCap_D.Text = tblAnagrafica.Tables(0).Rows(riga)("Cap").ToString
        cmbNazione_D.Text = tblAnagrafica.Tables(0).Rows(riga)("Nazione").ToString
        txtPIVA_D.Text = tblAnagrafica.Tables(0).Rows(riga)("Piva").ToString
        txtCF_D.Text = tblAnagrafica.Tables(0).Rows(riga)("CodiceFiscale").ToString
        txtTelefono_D.Text = tblAnagrafica.Tables(0).Rows(riga)("Telefono").ToString
        txtFax_D.Text = tblAnagrafica.Tables(0).Rows(riga)("Fax").ToString

        ' A null IDDestinazionePred counts as 0, meaning the customer has no default delivery
        ' destination.
        If tblAnagrafica.Tables(0).Rows(riga)("IDDestinazionePred") Is DBNull.Value Then
          intIDDestinazione = 0
        Else
          intIDDestinazione = tblAnagrafica.Tables(0).Rows(riga)("IDDestinazionePred")
        End If

        ' With no default destination, the delivery address is a copy of the registry name,
        ' address and country.
        If intIDDestinazione = 0 Then
          txtRagSociale_D2.Text = strRagSoc
          txtIndirizzo_D2.Text = strIndirizzo
          txtCittà_D2.Text = strCittà
          txtProvincia_D2.Text = strProv
          txtCap_D2.Text = strCAP
          cmbNazione_D2.Text = tblAnagrafica.Tables(0).Rows(riga)("Nazione").ToString
        Else
          ' The count checks whether the customer has any destination records at all, not whether
          ' the default id exists. If there are records, the destination with that id is loaded;
          ' if none has it, the _D2 fields get the registry address.
          If SQL_ContRecInDestinazioneMerce("WHERE IDAnagrafica = '" & intIDCliente & "'") <> 0 Then
            Dim tblDestinazioneMerce As DataSet

            tblDestinazioneMerce = SQL_DSDestinazioneMerce("WHERE IDDestinazione = '" & intIDDestinazione & "'", "Order by SocietàCL2")

            txtRagSociale_D2.Text = strRagSoc
            txtIndirizzo_D2.Text = strIndirizzo
            txtCittà_D2.Text = strCittà
            txtProvincia_D2.Text = strProv
            txtCap_D2.Text = strCAP
            cmbNazione_D2.Text = tblAnagrafica.Tables(0).Rows(riga)("Nazione").ToString

            ' When the query returns several rows, each one overwrites the fields and the last row
            ' in SocietàCL2 order wins.
            For riga2 = 0 To tblDestinazioneMerce.Tables(0).Rows.Count - 1

              txtRagSociale_D2.Text = tblDestinazioneMerce.Tables(0).Rows(riga2)("SocietàCL2").ToString
              txtIndirizzo_D2.Text = tblDestinazioneMerce.Tables(0).Rows(riga2)("Indirizzo2").ToString
              txtCittà_D2.Text = tblDestinazioneMerce.Tables(0).Rows(riga2)("Città2").ToString
              txtProvincia_D2.Text = tblDestinazioneMerce.Tables(0).Rows(riga2)("Provincia2").ToString
              txtCap_D2.Text = tblDestinazioneMerce.Tables(0).Rows(riga2)("CAP2").ToString
              cmbNazione_D2.Text = tblDestinazioneMerce.Tables(0).Rows(riga2)("Nazione2").ToString
            Next
          Else
            ' A default destination id on a customer with no destination records falls back to the
            ' registry address, the same as the no-destination case.
            txtRagSociale_D2.Text = strRagSoc
            txtIndirizzo_D2.Text = strIndirizzo
            txtCittà_D2.Text = strCittà
            txtProvincia_D2.Text = strProv
            txtCap_D2.Text = strCAP
            cmbNazione_D2.Text = tblAnagrafica.Tables(0).Rows(riga)("Nazione").ToString
          End If

        End If

      Next

      ' The link to update the holder's data appears only after a customer has been loaded.
      lnkAggiornaDatiIntestatario.Visible = True

    Else
      ' PulisciCampiCliente runs when the id is 0, so leaving the customer unset clears the
      ' customer section.
      PulisciCampiCliente()
    End If
    ' The open items are refreshed for both branches, also with id 0 after the fields are cleared.
    ' The False argument is passed unchanged to FiltraPartiteAperte.
    FiltraPartiteAperte(intIDCliente, False)

  End Sub


  ''' <summary>
  ''' Opens the shipping methods screen, reloads the combo, and selects the chosen entry, or
  ''' restores the previous text when nothing is chosen.
  ''' </summary>
  Private Sub btnAMezzo_Click(sender As Object, e As EventArgs) Handles btnAMezzo.Click

    Try

      ' intElementoSel is reset so only a choice made in this dialog is applied to the combo.
      intElementoSel = 0

      Dim AMezzo As String

      ' The current text is saved before the dialog and the reload, because PopolaCmbAMezzo runs
      ' between them and the old text has to be put back when nothing is chosen.
      AMezzo = cmbAMezzo.Text

      visSpedizioneAMezzo()

      ' The combo is reloaded before the selection is set, so an entry added in the dialog is
      ' already in the list when its id is assigned to SelectedValue.
      PopolaCmbAMezzo()

      If (intElementoSel = Nothing) Or (intElementoSel = 0) Then
        If (Len2(AMezzo) = 0) Then
          cmbAMezzo.Text = Nothing
        Else
          cmbAMezzo.Text = AMezzo
        End If
      Else
        ' The chosen id is assigned to SelectedValue, so it must match an item of the reloaded
        ' list for the combo to show it. Any exception in these steps is caught and shown, and
        ' the combo keeps what was set before the failure.
        cmbAMezzo.SelectedValue = intElementoSel
      End If

    Catch ex As Exception
      MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try

  End Sub

  End Class

Imports ClosedXML.Excel
Imports System.Web
Imports System.Drawing.Printing
Imports Microsoft.Reporting.WinForms
Imports System.Security.Cryptography.Xml


Partial Public Class FormSkIntervento
    Inherits Form

#Disable Warning IDE1006 ' Stili di denominazione

    ''' <summary>
    ''' Instance of Class_DbComuni used only on the Procedura_su_dbComuni path, both to map a nation
    ''' to its municipalities table with _ClNomeTabella and to read the picked municipality with
    ''' DSFiltraDatiComune.
    ''' </summary>
    Dim cl_dbComuni As Class_DbComuni



#Enable Warning IDE1006 ' Stili di denominazione

    Dim intIDDocumento As Integer

#Region "GESTIONE COMUNI"
    ''' <summary>
    ''' Picks a town for the first destination. When verEsistenzaDB returns 0 for dbComuni, the
    ''' Elenco_ComuniRegistrati dialog and the module-level DSFiltraDatiComune are used; any other
    ''' result goes through Procedura_su_dbComuni, which looks the town up in a per-nation table.
    ''' </summary>
    Private Sub btnComuneD1_Click(sender As Object, e As EventArgs) Handles btnComuneD1.Click

        If verEsistenzaDB("dbComuni") = 0 Then

            ' Any exception is discarded, so a failure after the loop leaves town, postcode and
            ' province filled but the country unchanged.
            Try
                ' intElementoSel is shared with the picker dialog; clearing it first means a value
                ' left from an earlier pick can't be read as this one.
                intElementoSel = 0
                Dim strCOmune As String = Trim(txtCittà_D.Text)

                Elenco_ComuniRegistrati.ShowDialog()
                ' Zero after the dialog closes means nothing was picked, so the town text as it
                ' was before, trimmed, is put back and nothing else changes.
                If intElementoSel = 0 Or intElementoSel = 0 Then

                    txtCittà_D.Text = strCOmune
                    Exit Sub

                End If
                Dim DataSetDestinatario As DataSet = DSFiltraDatiComune("", intElementoSel)

                ' Each row overwrites the three boxes, so with several rows the last one wins, and
                ' with none the boxes keep their earlier values.
                For i As Integer = 0 To DataSetDestinatario.Tables(0).Rows.Count - 1
                    txtCittà_D.Text = DataSetDestinatario.Tables(0).Rows(i)("Comune")
                    txtCap_D.Text = DataSetDestinatario.Tables(0).Rows(i)("CAP")
                    txtProvincia_D.Text = DataSetDestinatario.Tables(0).Rows(i)("Sigla")
                Next

                ' The country box is always set to the description stored for ISO code IT,
                ' whatever nation it showed before.
                Dim NazioneSE As String = Trim(ModSQL_Tab_CodiciISOStati.SQL_DescrizioneInTab_CodiciISOStati("WHERE CodISO = 'IT'"))
                cmbNazione_D.Text = NazioneSE


            Catch ex As Exception

            End Try
        Else

            Call Procedura_su_dbComuni()
        End If
    End Sub


    Public Sub Procedura_su_dbComuni()

        Try
            intElementoSel = 0
            Dim strCOmune As String = Trim(txtCittà_D.Text)


            FiltraElencoComuni2(Me, strCOmune, True)

            If intElementoSel = 0 Or intElementoSel = 0 Then

                txtCittà_D.Text = strCOmune
                Exit Sub

            End If
            Dim strNomeTabella As String
            Dim strNazione As String = Trim(cmbNazione_D.Text)
            ' Blank nation text falls back to GEO_ITALIA; otherwise _ClNomeTabella maps it, and an
            ' empty result means there is no table for that nation, reported with an auto-closing
            ' message before any field changes.
            If Len2(strNazione) Then
                strNomeTabella = cl_dbComuni._ClNomeTabella(strNazione)
            Else
                strNomeTabella = "GEO_ITALIA"
            End If
            If strNomeTabella = "" Then
                MessageBoxAutoClose.Show("Non sono presenti comuni per la Nazione indicata!", "attenzione")
                Exit Sub
            End If

            Dim DataSetDestinatario As DataSet = cl_dbComuni.DSFiltraDatiComune("", intElementoSel, strNomeTabella)

            For i As Integer = 0 To DataSetDestinatario.Tables(0).Rows.Count - 1
                txtCittà_D.Text = DataSetDestinatario.Tables(0).Rows(i).Item("Comune").ToString
                txtCap_D.Text = DataSetDestinatario.Tables(0).Rows(i).Item("CAP").ToString
                txtProvincia_D.Text = DataSetDestinatario.Tables(0).Rows(i).Item("SiglaProvincia").ToString
            Next

            If strNazione = "" Then
                Dim NazioneSE As String = Trim(SQL_DescrizioneInTab_CodiciISOStati("WHERE CodISO = 'IT'"))
                cmbNazione_D.Text = NazioneSE
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)

        End Try

    End Sub


    ''' <summary>
    ''' Opens a fresh Elenco_ComuniRegistrati2 modally, owned by frm. _bitSkDestinatario tells it
    ''' which address asked: True from the first, False from the second. The search text is passed
    ''' only when Len2 is true for it. The table name comes from _ClNomeTabella on
    ''' cmbNazione_D for the first address and on cmbNazione_D2 for the second.
    ''' </summary>
    Public Sub FiltraElencoComuni2(frm As Form, strCOmune As String, _bitSkDestinatario As Boolean)
        Dim strNazione As String = Trim(If(_bitSkDestinatario, cmbNazione_D.Text, cmbNazione_D2.Text))
        Dim _NomeTab As String = cl_dbComuni._ClNomeTabella(strNazione)


        Dim _Elenco_ComuniRegistrati As New Elenco_ComuniRegistrati2

        _Elenco_ComuniRegistrati.Owner = frm
        _Elenco_ComuniRegistrati._bitSkDestinatario = _bitSkDestinatario
        _Elenco_ComuniRegistrati.Text = My.Application.Info.Title & " - Elenco Comuni Registrati"

        If Len2(strCOmune) Then _Elenco_ComuniRegistrati.strCOmune = strCOmune
        _Elenco_ComuniRegistrati._NomeTab = _NomeTab
        ' ShowDialog blocks until the list closes, so callers read intElementoSel only after the
        ' user has chosen or cancelled.
        _Elenco_ComuniRegistrati.ShowDialog()

        _Elenco_ComuniRegistrati.txtCercaComune.Focus()
        _Elenco_ComuniRegistrati.Dispose()
    End Sub


    ''' <summary>
    ''' Same flow as btnComuneD1_Click but for the second destination, writing to the _D2 boxes and
    ''' falling back to Procedura_su_dbComuni2.
    ''' </summary>
    Private Sub btnComuneD2_Click(sender As Object, e As EventArgs) Handles btnComuneD2.Click


        If verEsistenzaDB("dbComuni") = 0 Then

            Try
                intElementoSel = 0
                Dim strCOmune As String = Trim(txtCittà_D2.Text)

                Elenco_ComuniRegistrati.ShowDialog()
                If intElementoSel = 0 Or intElementoSel = 0 Then

                    txtCittà_D2.Text = strCOmune
                    Exit Sub

                End If
                Dim DataSetDestinatario As DataSet = DSFiltraDatiComune("", intElementoSel)

                For i As Integer = 0 To DataSetDestinatario.Tables(0).Rows.Count - 1
                    txtCittà_D2.Text = DataSetDestinatario.Tables(0).Rows(i)("Comune")
                    txtCap_D2.Text = DataSetDestinatario.Tables(0).Rows(i)("CAP")
                    txtProvincia_D2.Text = DataSetDestinatario.Tables(0).Rows(i)("Sigla")
                Next

                Dim NazioneSE As String = Trim(ModSQL_Tab_CodiciISOStati.SQL_DescrizioneInTab_CodiciISOStati("WHERE CodISO = 'IT'"))
                cmbNazione_D2.Text = NazioneSE


            Catch ex As Exception

            End Try
        Else

            Call Procedura_su_dbComuni2()
        End If
    End Sub

    ''' <summary>
    ''' Mirror of Procedura_su_dbComuni for the second address. Its lookup table and the list it
    ''' opens through FiltraElencoComuni2 both use the nation in cmbNazione_D2.
    ''' </summary>
    Public Sub Procedura_su_dbComuni2()

        Try
            intElementoSel = 0
            Dim strCOmune As String = Trim(txtCittà_D2.Text)


            FiltraElencoComuni2(Me, strCOmune, False)

            If intElementoSel = 0 Or intElementoSel = 0 Then

                txtCittà_D2.Text = strCOmune
                Exit Sub

            End If
            Dim strNomeTabella As String
            Dim strNazione As String = Trim(cmbNazione_D2.Text)
            If Len2(strNazione) Then
                strNomeTabella = cl_dbComuni._ClNomeTabella(strNazione)
            Else
                strNomeTabella = "GEO_ITALIA"
            End If
            If strNomeTabella = "" Then
                MessageBoxAutoClose.Show("Non sono presenti comuni per la Nazione indicata!", "attenzione")
                Exit Sub
            End If

            Dim DataSetDestinatario As DataSet = cl_dbComuni.DSFiltraDatiComune("", intElementoSel, strNomeTabella)

            For i As Integer = 0 To DataSetDestinatario.Tables(0).Rows.Count - 1
                txtCittà_D2.Text = DataSetDestinatario.Tables(0).Rows(i).Item("Comune").ToString
                txtCap_D2.Text = DataSetDestinatario.Tables(0).Rows(i).Item("CAP").ToString
                txtProvincia_D2.Text = DataSetDestinatario.Tables(0).Rows(i).Item("SiglaProvincia").ToString
            Next

            If strNazione = "" Then
                Dim NazioneSE As String = Trim(SQL_DescrizioneInTab_CodiciISOStati("WHERE CodISO = 'IT'"))
                cmbNazione_D2.Text = NazioneSE
            End If


        Catch ex As Exception

        End Try

    End Sub

#End Region




    ''' <summary>
    ''' Apre il documento in scheda select, tanto per la gestione doc utente che per i documenti privati
    ''' </summary>
    Public Sub VIsualizzaDocumento(intIDDocumento As Integer)
        ' The parameter hides the field intIDDocumento, so the value passed in goes straight to
        ' SQLVIsualizzaDocumento and the field is not assigned.
        SQLVIsualizzaDocumento(intIDDocumento)

    End Sub
End Class

Partial Public Class Form_Impostazioni
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Matches the combo text exactly, so any other text leaves the image and description as they
    ''' were, but the starting code is still read from TabTipiBarcode.
    ''' </summary>
    Sub SelezionaBarcodePredefinito()
        If cmbTipoBarcode.Text = "EAN 13" Then
            imgBarcode.BackgroundImage = My.Resources.EAN13
            lblSoloNumeri.Visible = True
            lblInfoBarcode.Text = "Specifiche CODE EAN 13 " + vbNewLine + _
                vbNewLine + "Il codice Code Ean 13 ha una lunghezza fissa di 13 caratteri (solo numeri) ." + vbNewLine + _
                "I primi due numeri  rappresentano il Codice internazionale della nazione: 80=Italia " + vbNewLine + _
                "il tredicesimo è un carattere di controllo risultante da una formula applicata ai 12 caratteri precedenti. " + vbNewLine + vbNewLine + _
                "Il programma consente di creare codici con una lunghezza fissa di 13 caratteri per le etichette con formato minimo 40 x 25"

        ElseIf cmbTipoBarcode.Text = "CODE128 B" Then
            imgBarcode.BackgroundImage = My.Resources.code128
            lblSoloNumeri.Visible = False
            lblInfoBarcode.Text = "Specifiche CODE128 B " + vbNewLine + _
                vbNewLine + "Il codice Code 128 permette di codificare i numeri da 0 a 9, le lettere da A a Z sia maiuscole che minuscole e tutti i caratteri ASCII." + vbNewLine + _
                "Il subset B include tutti i codici standard ASCII, i numeri, le lettere maiuscole e minuscole. " + vbNewLine + vbNewLine + _
                "Il programma consente di creare codici con una lunghezza massima di 13 caratteri per le etichette di formato 60 x 45 "

        End If
        ' Apostrophes are doubled so a type name containing one stays a valid SQL literal. The
        ' result overwrites whatever starting code was in the box.
        txtBarcodePartenza.Text = cl.sqlScalar_str("SELECT CodiceFisso FROM TabTipiBarcode where Tipo = '" + Replace(Trim(cmbTipoBarcode.Text), "'", "''") + "'")
    End Sub
    Private Sub txtBarcodePartenza_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBarcodePartenza.KeyPress
        If cmbTipoBarcode.Text = "EAN 13" Then
            ' Numeric keys and backspace (code 8) pass. Every other key is swallowed by setting
            ' Handled, which limits EAN 13 starting codes to digits.
            If (Not IsNumeric(e.KeyChar) And Not Asc(e.KeyChar) = 8) = True Then
                e.Handled = True
            End If
        ElseIf cmbTipoBarcode.Text = "CODE128 B" Then
            ' Every key is accepted here. For any other combo text Handled also stays at its
            ' default of False.
            e.Handled = False
        End If

    End Sub
    Private Sub dgElencoDoc_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgElencoDoc.RowEnter
        ' Skips the selection work when the grid has no rows.
        If dgElencoDoc.Rows.Count = 0 Then Exit Sub
        ' The flag is cleared before the document is loaded and set again only afterwards, so it
        ' is False for the whole load.
        bitAttivaModificaInSkDoc = False
        SelezionaDOcumentiInDg(e.RowIndex)
        ' The index is zero-based, so entering the third row shows "2".
        txtRowsEnter.Text = e.RowIndex
        bitAttivaModificaInSkDoc = True
    End Sub


End Class

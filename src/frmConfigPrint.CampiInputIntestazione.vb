Imports System.Data.SqlClient
Partial Public Class frmConfigPrint
    Inherits System.Windows.Forms.Form

    Private Sub txtNumRIghePerPAgina_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumRIghePerPAgina.KeyPress
        ' And evaluates both sides; a key is blocked only when it is neither numeric nor code 8
        ' (Backspace). So "a" (code 97) is swallowed, while "7" and Backspace reach the box, which
        ' therefore never takes a comma, dot or sign.
        If Not IsNumeric(e.KeyChar) And Not Asc(e.KeyChar) = 8 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' This uses the same digit-only filter as the page row box, so a typed shift amount is always
    ''' a whole, unsigned number. The direction comes from which button is pressed, not from a minus
    ''' sign.
    ''' </summary>
    Private Sub txtAggSottraiXPos_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtAggSottraiXPos.KeyPress
        If Not IsNumeric(e.KeyChar) And Not Asc(e.KeyChar) = 8 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Reads the shift amount and passes it unchanged to AggSottraiPosX, so every column moves
    ''' right by that much.
    ''' </summary>
    Private Sub btnAddX_Click(sender As Object, e As EventArgs) Handles btnAddX.Click
        Dim numero As Single
        ' When Len2 reports zero for the amount text, the shift is 0. All column boxes are still
        ' rewritten, but their values stay the same.
        If VerificaLunghezzaNulla.Len2(txtAggSottraiXPos.Text) = 0 Then
            numero = 0
        Else
            ' CType parses by the current culture; since the box only takes digits, "15" becomes
            ' 15.0.
            numero = CType(txtAggSottraiXPos.Text, Single)
        End If
        AggSottraiPosX(numero)

    End Sub

    ''' <summary>
    ''' This mirrors btnAddX_Click: the same amount is read and then negated, so the columns move
    ''' left.
    ''' </summary>
    Private Sub btnMenoX_Click(sender As Object, e As EventArgs) Handles btnMenoX.Click
        Dim numero As Single
        If VerificaLunghezzaNulla.Len2(txtAggSottraiXPos.Text) = 0 Then
            numero = 0
        Else
            numero = CType(txtAggSottraiXPos.Text, Single)
        End If
        ' Negating after parsing keeps the amount box free of signs; with "5" in the box,
        ' AggSottraiPosX receives -5.
        numero = numero * (-1)
        AggSottraiPosX(numero)

    End Sub
    ''' <summary>
    ''' Adds valore to the nine horizontal positions of the detail columns and the right vertical
    ''' line, reading each from its text box and writing it back, so the spacing between them is
    ''' kept. As on saving, an empty box counts as 0 and an unreadable one is refused with a
    ''' message. There is no lower bound: a column at 3 shifted by -5 becomes -2.
    ''' </summary>
    Public Sub AggSottraiPosX(valore As Single)
        ' All nine values are checked and parsed before any is changed, so a refused box leaves
        ' the form unchanged.
        If Not CampiNumericiValidi(txtColCodArt, txtDescrizione, txtQTa, txtPrezzo, txtImporto, txtUM, txtSconto, txtCOdIva, txtXLineaVerticaleDx) Then
            MessageBox.Show("Inserire un valore numerico valido", "", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        Dim colcodart As Single = DbDecimal(txtColCodArt.Text)
        Dim coldescrizione As Single = DbDecimal(txtDescrizione.Text)
        Dim colqta As Single = DbDecimal(txtQTa.Text)
        Dim colprezzo As Single = DbDecimal(txtPrezzo.Text)
        Dim colimporto As Single = DbDecimal(txtImporto.Text)
        Dim colum As Single = DbDecimal(txtUM.Text)
        Dim colsconto As Single = DbDecimal(txtSconto.Text)
        Dim colCodIva As Single = DbDecimal(txtCOdIva.Text)
        Dim xlineaverticaleDx As Single = DbDecimal(txtXLineaVerticaleDx.Text)
        ' Worked example: with txtColCodArt at 10, txtPrezzo at 120 and an amount of 5 from
        ' btnAddX, they become 15 and 125; the gap of 110 between them stays the same.
        colcodart += valore
        coldescrizione += valore
        colqta += valore
        colprezzo += valore
        colimporto += valore
        colum += valore
        colsconto += valore
        colCodIva += valore
        xlineaverticaleDx += valore
        ' Assigning a Single to Text converts it with the current culture, so 12.5 comes back with
        ' that culture's decimal separator. The write order differs from the read order, which has
        ' no effect because each box is written from its own variable.
        txtColCodArt.Text = colcodart
        txtDescrizione.Text = coldescrizione
        txtUM.Text = colum
        txtQTa.Text = colqta
        txtPrezzo.Text = colprezzo
        txtSconto.Text = colsconto
        txtImporto.Text = colimporto
        txtCOdIva.Text = colCodIva
        txtXLineaVerticaleDx.Text = xlineaverticaleDx

    End Sub

    ''' <summary>
    ''' Filters keys for the details Y position. Digits (codes 48 to 57), codes 8 and 24, comma (44)
    ''' and dot (46) survive; the dot is turned into a comma and a second comma is refused. Rejected
    ''' keys are replaced by character code 0 rather than marked Handled.
    ''' </summary>
    Private Sub txtYDettagli_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtYDettagli.KeyPress
        Dim carasciipermessi As Short
        carasciipermessi = Asc(e.KeyChar)
        ' Any code below 48 that is not one of the listed exceptions drops to 0; a space (code 32)
        ' is replaced this way.
        If carasciipermessi < 48 And carasciipermessi <> 24 And carasciipermessi <> 8 And carasciipermessi <> 44 And carasciipermessi <> 46 Then
            carasciipermessi = 0 : End If
        ' Codes above 57 cover letters and most symbols; for example "a" (97) becomes 0. Dot and
        ' comma sit below 48, so this check leaves them alone.
        If carasciipermessi > 57 Then carasciipermessi = 0
        ' This compares the original KeyChar, not the variable, so a dot that survived the checks
        ' above becomes 44, the comma.
        If e.KeyChar = "." Then carasciipermessi = 44
        ' This runs after the dot conversion, so both "," and "." are refused once the box already
        ' holds a comma. Typing "1", ".", "5", "." yields "1,5".
        If carasciipermessi = 44 And txtYDettagli.Text.IndexOf(",") >= 0 Then carasciipermessi = 0
        ' Writing KeyChar back is what applies the filter: the box receives the converted comma,
        ' or code 0, in place of the typed key.
        e.KeyChar = Chr(carasciipermessi)

    End Sub

    ''' <summary>
    ''' This is the same filter as txtYDettagli_KeyPress, applied to txtXLogo. Its IndexOf check
    ''' reads txtXLogo's own text, so each box allows its own single comma.
    ''' </summary>
    Private Sub txtXLogo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtXLogo.KeyPress
        Dim carasciipermessi As Short
        carasciipermessi = Asc(e.KeyChar)
        If carasciipermessi < 48 And carasciipermessi <> 24 And carasciipermessi <> 8 And carasciipermessi <> 44 And carasciipermessi <> 46 Then
            carasciipermessi = 0 : End If
        If carasciipermessi > 57 Then carasciipermessi = 0
        If e.KeyChar = "." Then carasciipermessi = 44
        If carasciipermessi = 44 And txtXLogo.Text.IndexOf(",") >= 0 Then carasciipermessi = 0
        e.KeyChar = Chr(carasciipermessi)

    End Sub

    ''' <summary>
    ''' For txtYLogo, typing "2", "0", "," gives "20,"; a later "." is turned into a comma and
    ''' refused by the IndexOf test.
    ''' </summary>
    Private Sub txtYLogo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtYLogo.KeyPress
        Dim carasciipermessi As Short
        carasciipermessi = Asc(e.KeyChar)
        If carasciipermessi < 48 And carasciipermessi <> 24 And carasciipermessi <> 8 And carasciipermessi <> 44 And carasciipermessi <> 46 Then
            carasciipermessi = 0 : End If
        If carasciipermessi > 57 Then carasciipermessi = 0
        If e.KeyChar = "." Then carasciipermessi = 44
        If carasciipermessi = 44 And txtYLogo.Text.IndexOf(",") >= 0 Then carasciipermessi = 0
        e.KeyChar = Chr(carasciipermessi)

    End Sub

    ''' <summary>
    ''' txtHeightLogo accepts a leading comma, since nothing requires a digit first, so ",5" can be
    ''' typed.
    ''' </summary>
    Private Sub txtHeightLogo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtHeightLogo.KeyPress
        Dim carasciipermessi As Short
        carasciipermessi = Asc(e.KeyChar)
        If carasciipermessi < 48 And carasciipermessi <> 24 And carasciipermessi <> 8 And carasciipermessi <> 44 And carasciipermessi <> 46 Then
            carasciipermessi = 0 : End If
        If carasciipermessi > 57 Then carasciipermessi = 0
        If e.KeyChar = "." Then carasciipermessi = 44
        If carasciipermessi = 44 And txtHeightLogo.Text.IndexOf(",") >= 0 Then carasciipermessi = 0
        e.KeyChar = Chr(carasciipermessi)

    End Sub

    ''' <summary>
    ''' For txtWidthLogo, a minus sign (code 45) is below 48 and not an exception, so it becomes 0
    ''' and negative values cannot be typed.
    ''' </summary>
    Private Sub txtWidthLogo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtWidthLogo.KeyPress
        Dim carasciipermessi As Short
        carasciipermessi = Asc(e.KeyChar)
        If carasciipermessi < 48 And carasciipermessi <> 24 And carasciipermessi <> 8 And carasciipermessi <> 44 And carasciipermessi <> 46 Then
            carasciipermessi = 0 : End If
        If carasciipermessi > 57 Then carasciipermessi = 0
        If e.KeyChar = "." Then carasciipermessi = 44
        If carasciipermessi = 44 And txtWidthLogo.Text.IndexOf(",") >= 0 Then carasciipermessi = 0
        e.KeyChar = Chr(carasciipermessi)

    End Sub

    ''' <summary>
    ''' For txtXTopDestinazione, the range bounds are inclusive: "0" (48) and "9" (57) are both
    ''' kept.
    ''' </summary>
    Private Sub txtXTopDestinazione_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtXTopDestinazione.KeyPress
        Dim carasciipermessi As Short
        carasciipermessi = Asc(e.KeyChar)
        If carasciipermessi < 48 And carasciipermessi <> 24 And carasciipermessi <> 8 And carasciipermessi <> 44 And carasciipermessi <> 46 Then
            carasciipermessi = 0 : End If
        If carasciipermessi > 57 Then carasciipermessi = 0
        If e.KeyChar = "." Then carasciipermessi = 44
        If carasciipermessi = 44 And txtXTopDestinazione.Text.IndexOf(",") >= 0 Then carasciipermessi = 0
        e.KeyChar = Chr(carasciipermessi)

    End Sub

    ''' <summary>
    ''' In txtYTopDestinazione, code 24 passes just as code 8 does, being one of the listed
    ''' exceptions below 48.
    ''' </summary>
    Private Sub txtYTopDestinazione_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtYTopDestinazione.KeyPress
        Dim carasciipermessi As Short
        carasciipermessi = Asc(e.KeyChar)
        If carasciipermessi < 48 And carasciipermessi <> 24 And carasciipermessi <> 8 And carasciipermessi <> 44 And carasciipermessi <> 46 Then
            carasciipermessi = 0 : End If
        If carasciipermessi > 57 Then carasciipermessi = 0
        If e.KeyChar = "." Then carasciipermessi = 44
        If carasciipermessi = 44 And txtYTopDestinazione.Text.IndexOf(",") >= 0 Then carasciipermessi = 0
        e.KeyChar = Chr(carasciipermessi)


    End Sub

    ''' <summary>
    ''' For txtHeightTopDestinazione, the comma test reads Text before the key is applied, so the
    ''' first comma or dot always goes in and only later ones are refused.
    ''' </summary>
    Private Sub txtHeightTopDestinazione_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtHeightTopDestinazione.KeyPress
        Dim carasciipermessi As Short
        carasciipermessi = Asc(e.KeyChar)
        If carasciipermessi < 48 And carasciipermessi <> 24 And carasciipermessi <> 8 And carasciipermessi <> 44 And carasciipermessi <> 46 Then
            carasciipermessi = 0 : End If
        If carasciipermessi > 57 Then carasciipermessi = 0
        If e.KeyChar = "." Then carasciipermessi = 44
        If carasciipermessi = 44 And txtHeightTopDestinazione.Text.IndexOf(",") >= 0 Then carasciipermessi = 0
        e.KeyChar = Chr(carasciipermessi)

    End Sub

    ''' <summary>
    ''' In txtWidthTopDestinazione, "+" (43) and "/" (47) lie below 48 without being exceptions, so
    ''' both are replaced with code 0.
    ''' </summary>
    Private Sub txtWidthTopDestinazione_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtWidthTopDestinazione.KeyPress
        Dim carasciipermessi As Short
        carasciipermessi = Asc(e.KeyChar)
        If carasciipermessi < 48 And carasciipermessi <> 24 And carasciipermessi <> 8 And carasciipermessi <> 44 And carasciipermessi <> 46 Then
            carasciipermessi = 0 : End If
        If carasciipermessi > 57 Then carasciipermessi = 0
        If e.KeyChar = "." Then carasciipermessi = 44
        If carasciipermessi = 44 And txtWidthTopDestinazione.Text.IndexOf(",") >= 0 Then carasciipermessi = 0
        e.KeyChar = Chr(carasciipermessi)

    End Sub

    ''' <summary>
    ''' This handler for txtXEticTipoDoc is a separate copy of the filter; a change to the allowed
    ''' keys has to be repeated in every one of these handlers, as none share code.
    ''' </summary>
    Private Sub txtXEticTipoDoc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtXEticTipoDoc.KeyPress
        Dim carasciipermessi As Short
        carasciipermessi = Asc(e.KeyChar)
        If carasciipermessi < 48 And carasciipermessi <> 24 And carasciipermessi <> 8 And carasciipermessi <> 44 And carasciipermessi <> 46 Then
            carasciipermessi = 0 : End If
        If carasciipermessi > 57 Then carasciipermessi = 0
        If e.KeyChar = "." Then carasciipermessi = 44
        If carasciipermessi = 44 And txtXEticTipoDoc.Text.IndexOf(",") >= 0 Then carasciipermessi = 0
        e.KeyChar = Chr(carasciipermessi)

    End Sub

    ''' <summary>
    ''' In txtYEticTipoDoc, typing "1.2.3" results in "1,23", because the second dot meets the
    ''' existing comma and is dropped.
    ''' </summary>
    Private Sub txtYEticTipoDoc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtYEticTipoDoc.KeyPress
        Dim carasciipermessi As Short
        carasciipermessi = Asc(e.KeyChar)
        If carasciipermessi < 48 And carasciipermessi <> 24 And carasciipermessi <> 8 And carasciipermessi <> 44 And carasciipermessi <> 46 Then
            carasciipermessi = 0 : End If
        If carasciipermessi > 57 Then carasciipermessi = 0
        If e.KeyChar = "." Then carasciipermessi = 44
        If carasciipermessi = 44 And txtYEticTipoDoc.Text.IndexOf(",") >= 0 Then carasciipermessi = 0
        e.KeyChar = Chr(carasciipermessi)

    End Sub

    ''' <summary>
    ''' For txtHeightEticTipoDoc, ":" (58) and ";" (59) lie just above the digit range and become 0.
    ''' </summary>
    Private Sub txtHeightEticTipoDoc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtHeightEticTipoDoc.KeyPress
        Dim carasciipermessi As Short
        carasciipermessi = Asc(e.KeyChar)
        If carasciipermessi < 48 And carasciipermessi <> 24 And carasciipermessi <> 8 And carasciipermessi <> 44 And carasciipermessi <> 46 Then
            carasciipermessi = 0 : End If
        If carasciipermessi > 57 Then carasciipermessi = 0
        If e.KeyChar = "." Then carasciipermessi = 44
        If carasciipermessi = 44 And txtHeightEticTipoDoc.Text.IndexOf(",") >= 0 Then carasciipermessi = 0
        e.KeyChar = Chr(carasciipermessi)

    End Sub

    ''' <summary>
    ''' In txtWidthEticTipoDoc, only characters are limited, not length or value, so any count of
    ''' digits can be entered.
    ''' </summary>
    Private Sub txtWidthEticTipoDoc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtWidthEticTipoDoc.KeyPress
        Dim carasciipermessi As Short
        carasciipermessi = Asc(e.KeyChar)
        If carasciipermessi < 48 And carasciipermessi <> 24 And carasciipermessi <> 8 And carasciipermessi <> 44 And carasciipermessi <> 46 Then
            carasciipermessi = 0 : End If
        If carasciipermessi > 57 Then carasciipermessi = 0
        If e.KeyChar = "." Then carasciipermessi = 44
        If carasciipermessi = 44 And txtWidthEticTipoDoc.Text.IndexOf(",") >= 0 Then carasciipermessi = 0
        e.KeyChar = Chr(carasciipermessi)

    End Sub

    ''' <summary>
    ''' In txtXEticNumDoc, a typed comma (44) passes the first check as an exception, and the
    ''' IndexOf test alone then decides whether it stays.
    ''' </summary>
    Private Sub txtXEticNumDoc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtXEticNumDoc.KeyPress
        Dim carasciipermessi As Short
        carasciipermessi = Asc(e.KeyChar)
        If carasciipermessi < 48 And carasciipermessi <> 24 And carasciipermessi <> 8 And carasciipermessi <> 44 And carasciipermessi <> 46 Then
            carasciipermessi = 0 : End If
        If carasciipermessi > 57 Then carasciipermessi = 0
        If e.KeyChar = "." Then carasciipermessi = 44
        If carasciipermessi = 44 And txtXEticNumDoc.Text.IndexOf(",") >= 0 Then carasciipermessi = 0
        e.KeyChar = Chr(carasciipermessi)

    End Sub

    ''' <summary>
    ''' For txtYEticNumDoc, IndexOf returns -1 on an empty box, so the first comma is accepted.
    ''' </summary>
    Private Sub txtYEticNumDoc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtYEticNumDoc.KeyPress
        Dim carasciipermessi As Short
        carasciipermessi = Asc(e.KeyChar)
        If carasciipermessi < 48 And carasciipermessi <> 24 And carasciipermessi <> 8 And carasciipermessi <> 44 And carasciipermessi <> 46 Then
            carasciipermessi = 0 : End If
        If carasciipermessi > 57 Then carasciipermessi = 0
        If e.KeyChar = "." Then carasciipermessi = 44
        If carasciipermessi = 44 And txtYEticNumDoc.Text.IndexOf(",") >= 0 Then carasciipermessi = 0
        e.KeyChar = Chr(carasciipermessi)

    End Sub

    ''' <summary>
    ''' In txtHeightEticNumDoc, code 8 is kept, so the comma can be deleted; after that, a new one
    ''' may be typed.
    ''' </summary>
    Private Sub txtHeightEticNumDoc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtHeightEticNumDoc.KeyPress
        Dim carasciipermessi As Short
        carasciipermessi = Asc(e.KeyChar)
        If carasciipermessi < 48 And carasciipermessi <> 24 And carasciipermessi <> 8 And carasciipermessi <> 44 And carasciipermessi <> 46 Then
            carasciipermessi = 0 : End If
        If carasciipermessi > 57 Then carasciipermessi = 0
        If e.KeyChar = "." Then carasciipermessi = 44
        If carasciipermessi = 44 And txtHeightEticNumDoc.Text.IndexOf(",") >= 0 Then carasciipermessi = 0
        e.KeyChar = Chr(carasciipermessi)

    End Sub

    ''' <summary>
    ''' For txtWidthEticNumDoc, the final assignment is what takes effect; changing only the local
    ''' variable would leave the typed key as it was.
    ''' </summary>
    Private Sub txtWidthEticNumDoc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtWidthEticNumDoc.KeyPress
        Dim carasciipermessi As Short
        carasciipermessi = Asc(e.KeyChar)
        If carasciipermessi < 48 And carasciipermessi <> 24 And carasciipermessi <> 8 And carasciipermessi <> 44 And carasciipermessi <> 46 Then
            carasciipermessi = 0 : End If
        If carasciipermessi > 57 Then carasciipermessi = 0
        If e.KeyChar = "." Then carasciipermessi = 44
        If carasciipermessi = 44 And txtWidthEticNumDoc.Text.IndexOf(",") >= 0 Then carasciipermessi = 0
        e.KeyChar = Chr(carasciipermessi)

    End Sub

    ''' <summary>
    ''' In txtXEticDataDoc, "E" (69) becomes 0, so forms such as "1E3" cannot be typed.
    ''' </summary>
    Private Sub txtXEticDataDoc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtXEticDataDoc.KeyPress
        Dim carasciipermessi As Short
        carasciipermessi = Asc(e.KeyChar)
        If carasciipermessi < 48 And carasciipermessi <> 24 And carasciipermessi <> 8 And carasciipermessi <> 44 And carasciipermessi <> 46 Then
            carasciipermessi = 0 : End If
        If carasciipermessi > 57 Then carasciipermessi = 0
        If e.KeyChar = "." Then carasciipermessi = 44
        If carasciipermessi = 44 And txtXEticDataDoc.Text.IndexOf(",") >= 0 Then carasciipermessi = 0
        e.KeyChar = Chr(carasciipermessi)

    End Sub

    ''' <summary>
    ''' txtYEticDataDoc keeps at most one comma: with "3,5" in the box, a further "," leaves "3,5".
    ''' </summary>
    Private Sub txtYEticDataDoc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtYEticDataDoc.KeyPress
        Dim carasciipermessi As Short
        carasciipermessi = Asc(e.KeyChar)
        If carasciipermessi < 48 And carasciipermessi <> 24 And carasciipermessi <> 8 And carasciipermessi <> 44 And carasciipermessi <> 46 Then
            carasciipermessi = 0 : End If
        If carasciipermessi > 57 Then carasciipermessi = 0
        If e.KeyChar = "." Then carasciipermessi = 44
        If carasciipermessi = 44 And txtYEticDataDoc.Text.IndexOf(",") >= 0 Then carasciipermessi = 0
        e.KeyChar = Chr(carasciipermessi)

    End Sub

    ''' <summary>
    ''' In txtHeightEticDataDoc, Enter (code 13) is below 48 and not an exception, so it is turned
    ''' into code 0 as well.
    ''' </summary>
    Private Sub txtHeightEticDataDoc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtHeightEticDataDoc.KeyPress
        Dim carasciipermessi As Short
        carasciipermessi = Asc(e.KeyChar)
        If carasciipermessi < 48 And carasciipermessi <> 24 And carasciipermessi <> 8 And carasciipermessi <> 44 And carasciipermessi <> 46 Then
            carasciipermessi = 0 : End If
        If carasciipermessi > 57 Then carasciipermessi = 0
        If e.KeyChar = "." Then carasciipermessi = 44
        If carasciipermessi = 44 And txtHeightEticDataDoc.Text.IndexOf(",") >= 0 Then carasciipermessi = 0
        e.KeyChar = Chr(carasciipermessi)

    End Sub

    ''' <summary>
    ''' txtWidthEticDataDoc follows the same rules; Delete and the arrow keys raise no KeyPress, so
    ''' this filter never sees them.
    ''' </summary>
    Private Sub txtWidthEticDataDoc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtWidthEticDataDoc.KeyPress
        Dim carasciipermessi As Short
        carasciipermessi = Asc(e.KeyChar)
        If carasciipermessi < 48 And carasciipermessi <> 24 And carasciipermessi <> 8 And carasciipermessi <> 44 And carasciipermessi <> 46 Then
            carasciipermessi = 0 : End If
        If carasciipermessi > 57 Then carasciipermessi = 0
        If e.KeyChar = "." Then carasciipermessi = 44
        If carasciipermessi = 44 And txtWidthEticDataDoc.Text.IndexOf(",") >= 0 Then carasciipermessi = 0
        e.KeyChar = Chr(carasciipermessi)

    End Sub

    ''' <summary>
    ''' In txtXEticCodCliente, "7" (code 55) is neither below 48 nor above 57 and is not a dot or
    ''' comma, so it is written back unchanged.
    ''' </summary>
    Private Sub txtXEticCodCliente_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtXEticCodCliente.KeyPress
        Dim carasciipermessi As Short
        carasciipermessi = Asc(e.KeyChar)
        If carasciipermessi < 48 And carasciipermessi <> 24 And carasciipermessi <> 8 And carasciipermessi <> 44 And carasciipermessi <> 46 Then
            carasciipermessi = 0 : End If
        If carasciipermessi > 57 Then carasciipermessi = 0
        If e.KeyChar = "." Then carasciipermessi = 44
        If carasciipermessi = 44 And txtXEticCodCliente.Text.IndexOf(",") >= 0 Then carasciipermessi = 0
        e.KeyChar = Chr(carasciipermessi)

    End Sub

    ''' <summary>
    ''' In txtYEticCodCliente, typing "12 5" gives "125", because the space (code 32) is replaced by
    ''' code 0.
    ''' </summary>
    Private Sub txtYEticCodCliente_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtYEticCodCliente.KeyPress
        Dim carasciipermessi As Short
        carasciipermessi = Asc(e.KeyChar)
        If carasciipermessi < 48 And carasciipermessi <> 24 And carasciipermessi <> 8 And carasciipermessi <> 44 And carasciipermessi <> 46 Then
            carasciipermessi = 0 : End If
        If carasciipermessi > 57 Then carasciipermessi = 0
        If e.KeyChar = "." Then carasciipermessi = 44
        If carasciipermessi = 44 And txtYEticCodCliente.Text.IndexOf(",") >= 0 Then carasciipermessi = 0
        e.KeyChar = Chr(carasciipermessi)

    End Sub

    ''' <summary>
    ''' Trace for "." in txtHeightEticCodCliente: code 46 passes the first two checks, becomes 44
    ''' because KeyChar is ".", and then becomes 0 if a comma is already in the text.
    ''' </summary>
    Private Sub txtHeightEticCodCliente_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtHeightEticCodCliente.KeyPress
        Dim carasciipermessi As Short
        carasciipermessi = Asc(e.KeyChar)
        If carasciipermessi < 48 And carasciipermessi <> 24 And carasciipermessi <> 8 And carasciipermessi <> 44 And carasciipermessi <> 46 Then
            carasciipermessi = 0 : End If
        If carasciipermessi > 57 Then carasciipermessi = 0
        If e.KeyChar = "." Then carasciipermessi = 44
        If carasciipermessi = 44 And txtHeightEticCodCliente.Text.IndexOf(",") >= 0 Then carasciipermessi = 0
        e.KeyChar = Chr(carasciipermessi)

    End Sub

    ''' <summary>
    ''' In txtWidthEticCodCliente, letters are refused in either case: "x" (120) and "X" (88) are
    ''' both above 57.
    ''' </summary>
    Private Sub txtWidthEticCodCliente_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtWidthEticCodCliente.KeyPress
        Dim carasciipermessi As Short
        carasciipermessi = Asc(e.KeyChar)
        If carasciipermessi < 48 And carasciipermessi <> 24 And carasciipermessi <> 8 And carasciipermessi <> 44 And carasciipermessi <> 46 Then
            carasciipermessi = 0 : End If
        If carasciipermessi > 57 Then carasciipermessi = 0
        If e.KeyChar = "." Then carasciipermessi = 44
        If carasciipermessi = 44 And txtWidthEticCodCliente.Text.IndexOf(",") >= 0 Then carasciipermessi = 0
        e.KeyChar = Chr(carasciipermessi)

    End Sub

    ''' <summary>
    ''' In txtXEticPiva, digits after the comma are not limited, so "10,125" can be entered.
    ''' </summary>
    Private Sub txtXEticPiva_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtXEticPiva.KeyPress
        Dim carasciipermessi As Short
        carasciipermessi = Asc(e.KeyChar)
        If carasciipermessi < 48 And carasciipermessi <> 24 And carasciipermessi <> 8 And carasciipermessi <> 44 And carasciipermessi <> 46 Then
            carasciipermessi = 0 : End If
        If carasciipermessi > 57 Then carasciipermessi = 0
        If e.KeyChar = "." Then carasciipermessi = 44
        If carasciipermessi = 44 And txtXEticPiva.Text.IndexOf(",") >= 0 Then carasciipermessi = 0
        e.KeyChar = Chr(carasciipermessi)

    End Sub

    ''' <summary>
    ''' In txtYEticPiva, the comma may be placed anywhere, including at the end, so "10," can remain
    ''' as the box's value.
    ''' </summary>
    Private Sub txtYEticPiva_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtYEticPiva.KeyPress
        Dim carasciipermessi As Short
        carasciipermessi = Asc(e.KeyChar)
        If carasciipermessi < 48 And carasciipermessi <> 24 And carasciipermessi <> 8 And carasciipermessi <> 44 And carasciipermessi <> 46 Then
            carasciipermessi = 0 : End If
        If carasciipermessi > 57 Then carasciipermessi = 0
        If e.KeyChar = "." Then carasciipermessi = 44
        If carasciipermessi = 44 And txtYEticPiva.Text.IndexOf(",") >= 0 Then carasciipermessi = 0
        e.KeyChar = Chr(carasciipermessi)

    End Sub

    ''' <summary>
    ''' For txtHeightEticPiva, the local is a Short, which holds every code the checks compare
    ''' against.
    ''' </summary>
    Private Sub txtHeightEticPiva_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtHeightEticPiva.KeyPress
        Dim carasciipermessi As Short
        carasciipermessi = Asc(e.KeyChar)
        If carasciipermessi < 48 And carasciipermessi <> 24 And carasciipermessi <> 8 And carasciipermessi <> 44 And carasciipermessi <> 46 Then
            carasciipermessi = 0 : End If
        If carasciipermessi > 57 Then carasciipermessi = 0
        If e.KeyChar = "." Then carasciipermessi = 44
        If carasciipermessi = 44 And txtHeightEticPiva.Text.IndexOf(",") >= 0 Then carasciipermessi = 0
        e.KeyChar = Chr(carasciipermessi)

    End Sub

    ''' <summary>
    ''' In txtWidthEticPiva, a digit typed while a comma is present is still accepted, since only
    ''' comma and dot keys reach the IndexOf test as 44.
    ''' </summary>
    Private Sub txtWidthEticPiva_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtWidthEticPiva.KeyPress
        Dim carasciipermessi As Short
        carasciipermessi = Asc(e.KeyChar)
        If carasciipermessi < 48 And carasciipermessi <> 24 And carasciipermessi <> 8 And carasciipermessi <> 44 And carasciipermessi <> 46 Then
            carasciipermessi = 0 : End If
        If carasciipermessi > 57 Then carasciipermessi = 0
        If e.KeyChar = "." Then carasciipermessi = 44
        If carasciipermessi = 44 And txtWidthEticPiva.Text.IndexOf(",") >= 0 Then carasciipermessi = 0
        e.KeyChar = Chr(carasciipermessi)


    End Sub

    ''' <summary>
    ''' In txtXEticCodFisc, "(" (40) and ")" (41) are both below 48 and are replaced.
    ''' </summary>
    Private Sub txtXEticCodFisc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtXEticCodFisc.KeyPress
        Dim carasciipermessi As Short
        carasciipermessi = Asc(e.KeyChar)
        If carasciipermessi < 48 And carasciipermessi <> 24 And carasciipermessi <> 8 And carasciipermessi <> 44 And carasciipermessi <> 46 Then
            carasciipermessi = 0 : End If
        If carasciipermessi > 57 Then carasciipermessi = 0
        If e.KeyChar = "." Then carasciipermessi = 44
        If carasciipermessi = 44 And txtXEticCodFisc.Text.IndexOf(",") >= 0 Then carasciipermessi = 0
        e.KeyChar = Chr(carasciipermessi)

    End Sub

    ''' <summary>
    ''' In txtYEticCodFisc, leading zeros such as "007" are accepted; nothing here trims them.
    ''' </summary>
    Private Sub txtYEticCodFisc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtYEticCodFisc.KeyPress
        Dim carasciipermessi As Short
        carasciipermessi = Asc(e.KeyChar)
        If carasciipermessi < 48 And carasciipermessi <> 24 And carasciipermessi <> 8 And carasciipermessi <> 44 And carasciipermessi <> 46 Then
            carasciipermessi = 0 : End If
        If carasciipermessi > 57 Then carasciipermessi = 0
        If e.KeyChar = "." Then carasciipermessi = 44
        If carasciipermessi = 44 And txtYEticCodFisc.Text.IndexOf(",") >= 0 Then carasciipermessi = 0
        e.KeyChar = Chr(carasciipermessi)

    End Sub

    ''' <summary>
    ''' In txtHeightEticCodFisc, a comma key and a dot key behave alike from the dot conversion on,
    ''' since both reach the IndexOf check as code 44.
    ''' </summary>
    Private Sub txtHeightEticCodFisc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtHeightEticCodFisc.KeyPress
        Dim carasciipermessi As Short
        carasciipermessi = Asc(e.KeyChar)
        If carasciipermessi < 48 And carasciipermessi <> 24 And carasciipermessi <> 8 And carasciipermessi <> 44 And carasciipermessi <> 46 Then
            carasciipermessi = 0 : End If
        If carasciipermessi > 57 Then carasciipermessi = 0
        If e.KeyChar = "." Then carasciipermessi = 44
        If carasciipermessi = 44 And txtHeightEticCodFisc.Text.IndexOf(",") >= 0 Then carasciipermessi = 0
        e.KeyChar = Chr(carasciipermessi)

    End Sub

    ''' <summary>
    ''' Trace for "a" in txtWidthEticCodFisc with a comma present: 97 becomes 0 at the range check,
    ''' and the comma check leaves 0 as it is.
    ''' </summary>
    Private Sub txtWidthEticCodFisc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtWidthEticCodFisc.KeyPress
        Dim carasciipermessi As Short
        carasciipermessi = Asc(e.KeyChar)
        If carasciipermessi < 48 And carasciipermessi <> 24 And carasciipermessi <> 8 And carasciipermessi <> 44 And carasciipermessi <> 46 Then
            carasciipermessi = 0 : End If
        If carasciipermessi > 57 Then carasciipermessi = 0
        If e.KeyChar = "." Then carasciipermessi = 44
        If carasciipermessi = 44 And txtWidthEticCodFisc.Text.IndexOf(",") >= 0 Then carasciipermessi = 0
        e.KeyChar = Chr(carasciipermessi)

    End Sub

    ''' <summary>
    ''' txtXEticNPagina is the last box with this filter; like the others, it turns "." into ",", so
    ''' "2.5" is entered as "2,5".
    ''' </summary>
    Private Sub txtXEticNPagina_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtXEticNPagina.KeyPress
        Dim carasciipermessi As Short
        carasciipermessi = Asc(e.KeyChar)
        If carasciipermessi < 48 And carasciipermessi <> 24 And carasciipermessi <> 8 And carasciipermessi <> 44 And carasciipermessi <> 46 Then
            carasciipermessi = 0 : End If
        If carasciipermessi > 57 Then carasciipermessi = 0
        If e.KeyChar = "." Then carasciipermessi = 44
        If carasciipermessi = 44 And txtXEticNPagina.Text.IndexOf(",") >= 0 Then carasciipermessi = 0
        e.KeyChar = Chr(carasciipermessi)

    End Sub

End Class

Imports System.Drawing.Printing
Imports ClosedXML.Excel
Imports System.Management
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports Newtonsoft.Json

Partial Public Class frmConfigPrint
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Filters each keystroke typed into txtYEticNPagina before the box inserts it. The character
    ''' code is tested, possibly rewritten, and written back to e.KeyChar, so whatever ends up in ch
    ''' is what the box receives. Every KeyPress handler below repeats these exact steps for its own
    ''' box, so a change to the accepted characters has to be made in all of them.
    ''' </summary>
    Private Sub txtYEticNPagina_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtYEticNPagina.KeyPress
        Dim ch As Int16 = CShort(Asc(e.KeyChar))

        ' Accepts digits 48 to 57 plus four codes below 48: 8 (backspace), 24 (Ctrl+X), 44 (comma)
        ' and 46 (dot). Any other code below 48 becomes 0, for example space 32, minus 45 or Enter
        ' 13, so a negative value cannot be typed.
        If ch < 48 And ch <> 24 And ch <> 8 And ch <> 44 And ch <> 46 Then
            ch = 0
        Else
            ' Reached by codes of 48 and up and by the four kept codes. Those four are all below
            ' 57, so only characters above '9' are cleared here, e.g. 'a' = 97.
            If ch > 57 Then
                ch = 0
            End If
        End If
        ' Tests the original key rather than ch. A dot survived the filter above as 46 and is
        ' turned into the comma 44 here, so typing "3.5" gives "3,5".
        If e.KeyChar = "." Then
            ch = 44
        End If
        ' Runs after the dot conversion, so a dot and a comma count alike. With "12,5" already in
        ' the box, a further comma or dot becomes 0, while "125" still accepts one.
        If ch = 44 And txtYEticNPagina.Text.IndexOf(",") >= 0 Then ch = 0
        ' Writes the outcome back; a rejected key is passed on as Chr(0) rather than by setting
        ' e.Handled.
        e.KeyChar = Chr(ch)
    End Sub

    ''' <summary>
    ''' Applies the same steps to txtHeightEticNPagina. Typing "7" gives 55, which passes both range
    ''' tests and is written back unchanged as "7".
    ''' </summary>
    Private Sub txtHeightEticNPagina_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtHeightEticNPagina.KeyPress
        Dim ch As Int16 = CShort(Asc(e.KeyChar))

        ' Ctrl+C (3) and Ctrl+V (22) are below 48 and not in the kept list, so their key
        ' characters are zeroed; of the editing shortcuts only Ctrl+X (24) passes.
        If ch < 48 And ch <> 24 And ch <> 8 And ch <> 44 And ch <> 46 Then
            ch = 0
        Else
            If ch > 57 Then
                ch = 0
            End If
        End If
        If e.KeyChar = "." Then
            ch = 44
        End If
        ' The search covers the whole current Text, not just the part before the caret, so a comma
        ' anywhere in the box blocks a second one anywhere.
        If ch = 44 And txtHeightEticNPagina.Text.IndexOf(",") >= 0 Then ch = 0
        e.KeyChar = Chr(ch)
    End Sub

    ''' <summary>
    ''' Applies the same steps to txtWidthEticNPagina. The boundaries work like this: '0' (48) fails
    ''' "&lt; 48" and '9' (57) fails "&gt; 57", so both are kept.
    ''' </summary>
    Private Sub txtWidthEticNPagina_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtWidthEticNPagina.KeyPress
        Dim ch As Int16 = CShort(Asc(e.KeyChar))

        ' '/' is 47, one below '0', so it is cleared here; ':' is 58, one above '9', so it is
        ' cleared by the next test.
        If ch < 48 And ch <> 24 And ch <> 8 And ch <> 44 And ch <> 46 Then
            ch = 0
        Else
            If ch > 57 Then
                ch = 0
            End If
        End If
        If e.KeyChar = "." Then
            ch = 44
        End If
        If ch = 44 And txtWidthEticNPagina.Text.IndexOf(",") >= 0 Then ch = 0
        e.KeyChar = Chr(ch)
    End Sub

    ''' <summary>
    ''' Applies the same steps to txtXEticDescrPag. Tab (9) is below 48 and not in the kept list, so
    ''' it reaches the box as Chr(0).
    ''' </summary>
    Private Sub txtXEticDescrPag_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtXEticDescrPag.KeyPress
        Dim ch As Int16 = CShort(Asc(e.KeyChar))

        ' Backspace (8) is kept so that digits can still be deleted; without it in this list the
        ' box could only grow.
        If ch < 48 And ch <> 24 And ch <> 8 And ch <> 44 And ch <> 46 Then
            ch = 0
        Else
            If ch > 57 Then
                ch = 0
            End If
        End If
        If e.KeyChar = "." Then
            ch = 44
        End If
        If ch = 44 And txtXEticDescrPag.Text.IndexOf(",") >= 0 Then ch = 0
        e.KeyChar = Chr(ch)
    End Sub

    ''' <summary>
    ''' Applies the same steps to txtYEticDescrPag. On an empty box IndexOf returns -1, so the first
    ''' comma is always accepted, even as the first character, giving e.g. ",5".
    ''' </summary>
    Private Sub txtYEticDescrPag_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtYEticDescrPag.KeyPress
        Dim ch As Int16 = CShort(Asc(e.KeyChar))

        If ch < 48 And ch <> 24 And ch <> 8 And ch <> 44 And ch <> 46 Then
            ch = 0
        Else
            If ch > 57 Then
                ch = 0
            End If
        End If
        If e.KeyChar = "." Then
            ch = 44
        End If
        ' After Backspace removes the comma from "4,2", the box holds "42", so a new comma or dot
        ' is accepted again.
        If ch = 44 And txtYEticDescrPag.Text.IndexOf(",") >= 0 Then ch = 0
        e.KeyChar = Chr(ch)
    End Sub

    ''' <summary>
    ''' Applies the same steps to txtHeightEticDescrPag. An uppercase 'E' (69) is above 57 and is
    ''' zeroed, so exponent notation such as "1E3" cannot be typed.
    ''' </summary>
    Private Sub txtHeightEticDescrPag_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtHeightEticDescrPag.KeyPress
        Dim ch As Int16 = CShort(Asc(e.KeyChar))

        ' The operators are all evaluated because And does not short-circuit; the tests are plain
        ' comparisons, so the result is the same as with AndAlso.
        If ch < 48 And ch <> 24 And ch <> 8 And ch <> 44 And ch <> 46 Then
            ch = 0
        Else
            If ch > 57 Then
                ch = 0
            End If
        End If
        If e.KeyChar = "." Then
            ch = 44
        End If
        If ch = 44 And txtHeightEticDescrPag.Text.IndexOf(",") >= 0 Then ch = 0
        e.KeyChar = Chr(ch)
    End Sub

    ''' <summary>
    ''' Applies the same steps to txtWidthEticDescrPag. Leading zeros are not checked, so "007" and
    ''' "0,50" are both accepted as typed.
    ''' </summary>
    Private Sub txtWidthEticDescrPag_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtWidthEticDescrPag.KeyPress
        Dim ch As Int16 = CShort(Asc(e.KeyChar))

        If ch < 48 And ch <> 24 And ch <> 8 And ch <> 44 And ch <> 46 Then
            ch = 0
        Else
            If ch > 57 Then
                ch = 0
            End If
        End If
        ' Only the ASCII dot 46 is matched here; any other code that reaches this point is left as
        ' it is.
        If e.KeyChar = "." Then
            ch = 44
        End If
        If ch = 44 And txtWidthEticDescrPag.Text.IndexOf(",") >= 0 Then ch = 0
        e.KeyChar = Chr(ch)
    End Sub

    ''' <summary>
    ''' Applies the same steps to txtXEticBanca. Typing "1", ".", "2" step by step gives "1", then
    ''' "1,", then "1,2".
    ''' </summary>
    Private Sub txtXEticBanca_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtXEticBanca.KeyPress
        Dim ch As Int16 = CShort(Asc(e.KeyChar))

        If ch < 48 And ch <> 24 And ch <> 8 And ch <> 44 And ch <> 46 Then
            ch = 0
        Else
            If ch > 57 Then
                ch = 0
            End If
        End If
        If e.KeyChar = "." Then
            ch = 44
        End If
        ' The comma check reads txtXEticBanca.Text, the box this handler is bound to; a copy of
        ' this handler made for a new box must name that box here.
        If ch = 44 And txtXEticBanca.Text.IndexOf(",") >= 0 Then ch = 0
        e.KeyChar = Chr(ch)
    End Sub

    ''' <summary>
    ''' Applies the same steps to txtYEticBanca. The digits and the single comma are the only
    ''' printable characters that can reach the box from the keyboard.
    ''' </summary>
    Private Sub txtYEticBanca_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtYEticBanca.KeyPress
        Dim ch As Int16 = CShort(Asc(e.KeyChar))

        ' The parentheses-free mix of < and <> with And is evaluated as separate comparisons
        ' joined by And, so the line reads as "below 48 and none of 24, 8, 44, 46".
        If ch < 48 And ch <> 24 And ch <> 8 And ch <> 44 And ch <> 46 Then
            ch = 0
        Else
            If ch > 57 Then
                ch = 0
            End If
        End If
        If e.KeyChar = "." Then
            ch = 44
        End If
        If ch = 44 And txtYEticBanca.Text.IndexOf(",") >= 0 Then ch = 0
        e.KeyChar = Chr(ch)
    End Sub

    ''' <summary>
    ''' Applies the same steps to txtHeightEticBanca. '+' is 43, below 48 and not kept, so it
    ''' becomes 0.
    ''' </summary>
    Private Sub txtHeightEticBanca_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtHeightEticBanca.KeyPress
        Dim ch As Int16 = CShort(Asc(e.KeyChar))

        If ch < 48 And ch <> 24 And ch <> 8 And ch <> 44 And ch <> 46 Then
            ch = 0
        Else
            If ch > 57 Then
                ch = 0
            End If
        End If
        If e.KeyChar = "." Then
            ch = 44
        End If
        If ch = 44 And txtHeightEticBanca.Text.IndexOf(",") >= 0 Then ch = 0
        e.KeyChar = Chr(ch)
    End Sub

    ''' <summary>
    ''' Applies the same steps to txtWidthEticBanca. A comma typed as 44 directly is kept by the
    ''' range tests and then limited to one by the check below.
    ''' </summary>
    Private Sub txtWidthEticBanca_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtWidthEticBanca.KeyPress
        Dim ch As Int16 = CShort(Asc(e.KeyChar))

        If ch < 48 And ch <> 24 And ch <> 8 And ch <> 44 And ch <> 46 Then
            ch = 0
        Else
            If ch > 57 Then
                ch = 0
            End If
        End If
        If e.KeyChar = "." Then
            ch = 44
        End If
        ' If the text already holds a comma, both "," and "." are cleared here, because the dot
        ' was turned into 44 on the lines above.
        If ch = 44 And txtWidthEticBanca.Text.IndexOf(",") >= 0 Then ch = 0
        e.KeyChar = Chr(ch)
    End Sub

    ''' <summary>
    ''' Applies the same steps to txtXEticTotDoc. Asc yields the key's code, which CShort narrows to
    ''' Int16; every code the tests compare against is below 60.
    ''' </summary>
    Private Sub txtXEticTotDoc_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtXEticTotDoc.KeyPress
        Dim ch As Int16 = CShort(Asc(e.KeyChar))

        ' Ctrl+X (24) is kept, while Ctrl+A (1) and Ctrl+Z (26) fall under this test and are
        ' cleared.
        If ch < 48 And ch <> 24 And ch <> 8 And ch <> 44 And ch <> 46 Then
            ch = 0
        Else
            If ch > 57 Then
                ch = 0
            End If
        End If
        If e.KeyChar = "." Then
            ch = 44
        End If
        If ch = 44 And txtXEticTotDoc.Text.IndexOf(",") >= 0 Then ch = 0
        e.KeyChar = Chr(ch)
    End Sub

    ''' <summary>
    ''' Applies the same steps to txtYEticTotDoc. Typing "2", "5", ",", "4" gives "25,4"; a further
    ''' "." is then cleared.
    ''' </summary>
    Private Sub txtYEticTotDoc_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtYEticTotDoc.KeyPress
        Dim ch As Int16 = CShort(Asc(e.KeyChar))

        If ch < 48 And ch <> 24 And ch <> 8 And ch <> 44 And ch <> 46 Then
            ch = 0
        Else
            If ch > 57 Then
                ch = 0
            End If
        End If
        If e.KeyChar = "." Then
            ch = 44
        End If
        If ch = 44 And txtYEticTotDoc.Text.IndexOf(",") >= 0 Then ch = 0
        e.KeyChar = Chr(ch)
    End Sub

    ''' <summary>
    ''' Applies the same steps to txtHeightEticTotDoc. Escape (27) lies below 48 and outside the
    ''' kept list, so its character is zeroed.
    ''' </summary>
    Private Sub txtHeightEticTotDoc_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtHeightEticTotDoc.KeyPress
        Dim ch As Int16 = CShort(Asc(e.KeyChar))

        ' 24 sits between the rejected 22 (Ctrl+V) and 26 (Ctrl+Z); changing this list changes
        ' which control characters reach the box.
        If ch < 48 And ch <> 24 And ch <> 8 And ch <> 44 And ch <> 46 Then
            ch = 0
        Else
            If ch > 57 Then
                ch = 0
            End If
        End If
        If e.KeyChar = "." Then
            ch = 44
        End If
        If ch = 44 And txtHeightEticTotDoc.Text.IndexOf(",") >= 0 Then ch = 0
        e.KeyChar = Chr(ch)
    End Sub

    ''' <summary>
    ''' Applies the same steps to txtWidthEticTotDoc. Percent '%' is 37 and is zeroed, so a value
    ''' like "50%" cannot be typed.
    ''' </summary>
    Private Sub txtWidthEticTotDoc_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtWidthEticTotDoc.KeyPress
        Dim ch As Int16 = CShort(Asc(e.KeyChar))

        If ch < 48 And ch <> 24 And ch <> 8 And ch <> 44 And ch <> 46 Then
            ch = 0
        Else
            If ch > 57 Then
                ch = 0
            End If
        End If
        If e.KeyChar = "." Then
            ch = 44
        End If
        If ch = 44 And txtWidthEticTotDoc.Text.IndexOf(",") >= 0 Then ch = 0
        e.KeyChar = Chr(ch)
    End Sub

    ''' <summary>
    ''' Applies the same steps to txtXEticTotImposta. Lowercase and uppercase letters (65 and above)
    ''' all fail the "&gt; 57" test.
    ''' </summary>
    Private Sub txtXEticTotImposta_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtXEticTotImposta.KeyPress
        Dim ch As Int16 = CShort(Asc(e.KeyChar))

        If ch < 48 And ch <> 24 And ch <> 8 And ch <> 44 And ch <> 46 Then
            ch = 0
        Else
            If ch > 57 Then
                ch = 0
            End If
        End If
        If e.KeyChar = "." Then
            ch = 44
        End If
        ' A comma or dot is refused only when a comma is already in this box; other boxes on the
        ' form are not consulted.
        If ch = 44 And txtXEticTotImposta.Text.IndexOf(",") >= 0 Then ch = 0
        e.KeyChar = Chr(ch)
    End Sub

    ''' <summary>
    ''' Applies the same steps to txtYEticTotImposta. A space between digits (32) is zeroed, so "1
    ''' 000" can only be typed as "1000".
    ''' </summary>
    Private Sub txtYEticTotImposta_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtYEticTotImposta.KeyPress
        Dim ch As Int16 = CShort(Asc(e.KeyChar))

        If ch < 48 And ch <> 24 And ch <> 8 And ch <> 44 And ch <> 46 Then
            ch = 0
        Else
            If ch > 57 Then
                ch = 0
            End If
        End If
        If e.KeyChar = "." Then
            ch = 44
        End If
        If ch = 44 And txtYEticTotImposta.Text.IndexOf(",") >= 0 Then ch = 0
        e.KeyChar = Chr(ch)
    End Sub

    ''' <summary>
    ''' Applies the same steps to txtHeightEticTotImposta. An apostrophe (39) used as a thousands
    ''' mark is below 48 and is zeroed.
    ''' </summary>
    Private Sub txtHeightEticTotImposta_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtHeightEticTotImposta.KeyPress
        Dim ch As Int16 = CShort(Asc(e.KeyChar))

        If ch < 48 And ch <> 24 And ch <> 8 And ch <> 44 And ch <> 46 Then
            ch = 0
        Else
            If ch > 57 Then
                ch = 0
            End If
        End If
        If e.KeyChar = "." Then
            ch = 44
        End If
        If ch = 44 And txtHeightEticTotImposta.Text.IndexOf(",") >= 0 Then ch = 0
        e.KeyChar = Chr(ch)
    End Sub

    ''' <summary>
    ''' Applies the same steps to txtWidthEticTotImposta. Typing "." into "8" gives "8,", and a
    ''' second "." then becomes 0.
    ''' </summary>
    Private Sub txtWidthEticTotImposta_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtWidthEticTotImposta.KeyPress
        Dim ch As Int16 = CShort(Asc(e.KeyChar))

        If ch < 48 And ch <> 24 And ch <> 8 And ch <> 44 And ch <> 46 Then
            ch = 0
        Else
            If ch > 57 Then
                ch = 0
            End If
        End If
        If e.KeyChar = "." Then
            ch = 44
        End If
        If ch = 44 And txtWidthEticTotImposta.Text.IndexOf(",") >= 0 Then ch = 0
        e.KeyChar = Chr(ch)
    End Sub

    ''' <summary>
    ''' Applies the same steps to txtWidthEticTotImponibile. Parentheses 40 and 41 are below 48 and
    ''' are zeroed.
    ''' </summary>
    Private Sub txtWidthEticTotImponibile_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtWidthEticTotImponibile.KeyPress
        Dim ch As Int16 = CShort(Asc(e.KeyChar))

        If ch < 48 And ch <> 24 And ch <> 8 And ch <> 44 And ch <> 46 Then
            ch = 0
        Else
            If ch > 57 Then
                ch = 0
            End If
        End If
        If e.KeyChar = "." Then
            ch = 44
        End If
        If ch = 44 And txtWidthEticTotImponibile.Text.IndexOf(",") >= 0 Then ch = 0
        e.KeyChar = Chr(ch)
    End Sub

    ''' <summary>
    ''' Applies the same steps to txtXEticTotImponibile. '*' (42) and '#' (35) are both cleared by
    ''' the first range test.
    ''' </summary>
    Private Sub txtXEticTotImponibile_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtXEticTotImponibile.KeyPress
        Dim ch As Int16 = CShort(Asc(e.KeyChar))

        If ch < 48 And ch <> 24 And ch <> 8 And ch <> 44 And ch <> 46 Then
            ch = 0
        Else
            If ch > 57 Then
                ch = 0
            End If
        End If
        If e.KeyChar = "." Then
            ch = 44
        End If
        If ch = 44 And txtXEticTotImponibile.Text.IndexOf(",") >= 0 Then ch = 0
        e.KeyChar = Chr(ch)
    End Sub

    ''' <summary>
    ''' Applies the same steps to txtYEticTotImponibile. The digits 48 to 57 are the only codes that
    ''' pass both tests without being in the exception list.
    ''' </summary>
    Private Sub txtYEticTotImponibile_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtYEticTotImponibile.KeyPress
        Dim ch As Int16 = CShort(Asc(e.KeyChar))

        If ch < 48 And ch <> 24 And ch <> 8 And ch <> 44 And ch <> 46 Then
            ch = 0
        Else
            If ch > 57 Then
                ch = 0
            End If
        End If
        If e.KeyChar = "." Then
            ch = 44
        End If
        If ch = 44 And txtYEticTotImponibile.Text.IndexOf(",") >= 0 Then ch = 0
        e.KeyChar = Chr(ch)
    End Sub

    ''' <summary>
    ''' Applies the same steps to txtHeightEticTotImponibile. A semicolon (59) is just above '9' and
    ''' is cleared by the upper bound.
    ''' </summary>
    Private Sub txtHeightEticTotImponibile_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtHeightEticTotImponibile.KeyPress
        Dim ch As Int16 = CShort(Asc(e.KeyChar))

        ' Dot 46 must stay in this list: if it were removed it would be zeroed here, and the
        ' dot-to-comma step below would never see it.
        If ch < 48 And ch <> 24 And ch <> 8 And ch <> 44 And ch <> 46 Then
            ch = 0
        Else
            If ch > 57 Then
                ch = 0
            End If
        End If
        If e.KeyChar = "." Then
            ch = 44
        End If
        If ch = 44 And txtHeightEticTotImponibile.Text.IndexOf(",") >= 0 Then ch = 0
        e.KeyChar = Chr(ch)
    End Sub

    ''' <summary>
    ''' Applies the same steps to txtXEticTotMerce. Typing "1,25" gives 49, 44, 50, 53, all kept
    ''' because the box held no comma before the 44.
    ''' </summary>
    Private Sub txtXEticTotMerce_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtXEticTotMerce.KeyPress
        Dim ch As Int16 = CShort(Asc(e.KeyChar))

        If ch < 48 And ch <> 24 And ch <> 8 And ch <> 44 And ch <> 46 Then
            ch = 0
        Else
            If ch > 57 Then
                ch = 0
            End If
        End If
        If e.KeyChar = "." Then
            ch = 44
        End If
        If ch = 44 And txtXEticTotMerce.Text.IndexOf(",") >= 0 Then ch = 0
        e.KeyChar = Chr(ch)
    End Sub

    ''' <summary>
    ''' Applies the same steps to txtYEticTotMerce. A double quote (34) and '&amp;' (38) are zeroed
    ''' as codes below 48.
    ''' </summary>
    Private Sub txtYEticTotMerce_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtYEticTotMerce.KeyPress
        Dim ch As Int16 = CShort(Asc(e.KeyChar))

        If ch < 48 And ch <> 24 And ch <> 8 And ch <> 44 And ch <> 46 Then
            ch = 0
        Else
            If ch > 57 Then
                ch = 0
            End If
        End If
        If e.KeyChar = "." Then
            ch = 44
        End If
        If ch = 44 And txtYEticTotMerce.Text.IndexOf(",") >= 0 Then ch = 0
        e.KeyChar = Chr(ch)
    End Sub

    ''' <summary>
    ''' Applies the same steps to txtHeightEticTotMerce. "0,0" is accepted, since a zero value is
    ''' not checked for.
    ''' </summary>
    Private Sub txtHeightEticTotMerce_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtHeightEticTotMerce.KeyPress
        Dim ch As Int16 = CShort(Asc(e.KeyChar))

        If ch < 48 And ch <> 24 And ch <> 8 And ch <> 44 And ch <> 46 Then
            ch = 0
        Else
            If ch > 57 Then
                ch = 0
            End If
        End If
        If e.KeyChar = "." Then
            ch = 44
        End If
        If ch = 44 And txtHeightEticTotMerce.Text.IndexOf(",") >= 0 Then ch = 0
        e.KeyChar = Chr(ch)
    End Sub

    ''' <summary>
    ''' Applies the same steps to txtWidthEticTotMerce. Backspace on "5," removes the comma, and a
    ''' new "." then becomes 44 again.
    ''' </summary>
    Private Sub txtWidthEticTotMerce_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtWidthEticTotMerce.KeyPress
        Dim ch As Int16 = CShort(Asc(e.KeyChar))

        If ch < 48 And ch <> 24 And ch <> 8 And ch <> 44 And ch <> 46 Then
            ch = 0
        Else
            If ch > 57 Then
                ch = 0
            End If
        End If
        If e.KeyChar = "." Then
            ch = 44
        End If
        If ch = 44 And txtWidthEticTotMerce.Text.IndexOf(",") >= 0 Then ch = 0
        e.KeyChar = Chr(ch)
    End Sub

    ''' <summary>
    ''' Applies the same steps to txtXEticTotSconto. A leading minus (45) is zeroed, so a negative X
    ''' offset cannot be typed.
    ''' </summary>
    Private Sub txtXEticTotSconto_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtXEticTotSconto.KeyPress
        Dim ch As Int16 = CShort(Asc(e.KeyChar))

        If ch < 48 And ch <> 24 And ch <> 8 And ch <> 44 And ch <> 46 Then
            ch = 0
        Else
            If ch > 57 Then
                ch = 0
            End If
        End If
        If e.KeyChar = "." Then
            ch = 44
        End If
        If ch = 44 And txtXEticTotSconto.Text.IndexOf(",") >= 0 Then ch = 0
        e.KeyChar = Chr(ch)
    End Sub

    ''' <summary>
    ''' Applies the same steps to txtYEticTotSconto. '@' is 64, above 57, and is zeroed.
    ''' </summary>
    Private Sub txtYEticTotSconto_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtYEticTotSconto.KeyPress
        Dim ch As Int16 = CShort(Asc(e.KeyChar))

        If ch < 48 And ch <> 24 And ch <> 8 And ch <> 44 And ch <> 46 Then
            ch = 0
        Else
            If ch > 57 Then
                ch = 0
            End If
        End If
        If e.KeyChar = "." Then
            ch = 44
        End If
        If ch = 44 And txtYEticTotSconto.Text.IndexOf(",") >= 0 Then ch = 0
        e.KeyChar = Chr(ch)
    End Sub

    ''' <summary>
    ''' Applies the same steps to txtHeightEticTotSconto. Line feed (10) is zeroed like Enter (13).
    ''' </summary>
    Private Sub txtHeightEticTotSconto_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtHeightEticTotSconto.KeyPress
        Dim ch As Int16 = CShort(Asc(e.KeyChar))

        If ch < 48 And ch <> 24 And ch <> 8 And ch <> 44 And ch <> 46 Then
            ch = 0
        Else
            If ch > 57 Then
                ch = 0
            End If
        End If
        If e.KeyChar = "." Then
            ch = 44
        End If
        If ch = 44 And txtHeightEticTotSconto.Text.IndexOf(",") >= 0 Then ch = 0
        e.KeyChar = Chr(ch)
    End Sub

    ''' <summary>
    ''' Applies the same steps to txtWidthEticTotSconto. Typing ",", "," on an empty box keeps the
    ''' first comma and zeroes the second.
    ''' </summary>
    Private Sub txtWidthEticTotSconto_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtWidthEticTotSconto.KeyPress
        Dim ch As Int16 = CShort(Asc(e.KeyChar))

        If ch < 48 And ch <> 24 And ch <> 8 And ch <> 44 And ch <> 46 Then
            ch = 0
        Else
            If ch > 57 Then
                ch = 0
            End If
        End If
        If e.KeyChar = "." Then
            ch = 44
        End If
        If ch = 44 And txtWidthEticTotSconto.Text.IndexOf(",") >= 0 Then ch = 0
        e.KeyChar = Chr(ch)
    End Sub

    ''' <summary>
    ''' Applies the same steps to txtXEticNettoMerce. '!' (33) is below 48 and is cleared.
    ''' </summary>
    Private Sub txtXEticNettoMerce_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtXEticNettoMerce.KeyPress
        Dim ch As Int16 = CShort(Asc(e.KeyChar))

        If ch < 48 And ch <> 24 And ch <> 8 And ch <> 44 And ch <> 46 Then
            ch = 0
        Else
            If ch > 57 Then
                ch = 0
            End If
        End If
        If e.KeyChar = "." Then
            ch = 44
        End If
        If ch = 44 And txtXEticNettoMerce.Text.IndexOf(",") >= 0 Then ch = 0
        e.KeyChar = Chr(ch)
    End Sub

    ''' <summary>
    ''' Applies the same steps to txtYEticNettoMerce. Typing "9" into "9,9" gives "9,99"; digits are
    ''' never limited by count.
    ''' </summary>
    Private Sub txtYEticNettoMerce_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtYEticNettoMerce.KeyPress
        Dim ch As Int16 = CShort(Asc(e.KeyChar))

        If ch < 48 And ch <> 24 And ch <> 8 And ch <> 44 And ch <> 46 Then
            ch = 0
        Else
            If ch > 57 Then
                ch = 0
            End If
        End If
        If e.KeyChar = "." Then
            ch = 44
        End If
        If ch = 44 And txtYEticNettoMerce.Text.IndexOf(",") >= 0 Then ch = 0
        e.KeyChar = Chr(ch)
    End Sub

    ''' <summary>
    ''' Applies the same steps to txtHeightEticNettoMerce. '=' is 61 and '&lt;' is 60; both are
    ''' above 57 and cleared.
    ''' </summary>
    Private Sub txtHeightEticNettoMerce_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtHeightEticNettoMerce.KeyPress
        Dim ch As Int16 = CShort(Asc(e.KeyChar))

        If ch < 48 And ch <> 24 And ch <> 8 And ch <> 44 And ch <> 46 Then
            ch = 0
        Else
            If ch > 57 Then
                ch = 0
            End If
        End If
        If e.KeyChar = "." Then
            ch = 44
        End If
        If ch = 44 And txtHeightEticNettoMerce.Text.IndexOf(",") >= 0 Then ch = 0
        e.KeyChar = Chr(ch)
    End Sub

    ''' <summary>
    ''' Applies the same steps to txtWidthEticNettoMerce. "10." becomes "10,", and a later "," is
    ''' cleared because a comma is already present.
    ''' </summary>
    Private Sub txtWidthEticNettoMerce_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtWidthEticNettoMerce.KeyPress
        Dim ch As Int16 = CShort(Asc(e.KeyChar))

        If ch < 48 And ch <> 24 And ch <> 8 And ch <> 44 And ch <> 46 Then
            ch = 0
        Else
            If ch > 57 Then
                ch = 0
            End If
        End If
        If e.KeyChar = "." Then
            ch = 44
        End If
        If ch = 44 And txtWidthEticNettoMerce.Text.IndexOf(",") >= 0 Then ch = 0
        e.KeyChar = Chr(ch)
    End Sub

    ''' <summary>
    ''' Applies the same steps to txtXEticNote. '$' (36) is zeroed, so a currency sign cannot enter
    ''' the value.
    ''' </summary>
    Private Sub txtXEticNote_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtXEticNote.KeyPress
        Dim ch As Int16 = CShort(Asc(e.KeyChar))

        If ch < 48 And ch <> 24 And ch <> 8 And ch <> 44 And ch <> 46 Then
            ch = 0
        Else
            If ch > 57 Then
                ch = 0
            End If
        End If
        If e.KeyChar = "." Then
            ch = 44
        End If
        If ch = 44 And txtXEticNote.Text.IndexOf(",") >= 0 Then ch = 0
        e.KeyChar = Chr(ch)
    End Sub

    ''' <summary>
    ''' Applies the same steps to txtYEticNote. Typing "3", "," and "5" gives "3,5"; the dot and the
    ''' comma are interchangeable as input keys.
    ''' </summary>
    Private Sub txtYEticNote_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtYEticNote.KeyPress
        Dim ch As Int16 = CShort(Asc(e.KeyChar))

        If ch < 48 And ch <> 24 And ch <> 8 And ch <> 44 And ch <> 46 Then
            ch = 0
        Else
            If ch > 57 Then
                ch = 0
            End If
        End If
        If e.KeyChar = "." Then
            ch = 44
        End If
        ' This box still holds at most one comma after the check, because the test runs on every
        ' comma and every dot typed.
        If ch = 44 And txtYEticNote.Text.IndexOf(",") >= 0 Then ch = 0
        e.KeyChar = Chr(ch)
    End Sub

    ''' <summary>
    ''' Applies the same steps to txtHeightEticNote. Backspace passes, so an empty box remains
    ''' reachable by deleting every character.
    ''' </summary>
    Private Sub txtHeightEticNote_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtHeightEticNote.KeyPress
        Dim ch As Int16 = CShort(Asc(e.KeyChar))

        If ch < 48 And ch <> 24 And ch <> 8 And ch <> 44 And ch <> 46 Then
            ch = 0
        Else
            If ch > 57 Then
                ch = 0
            End If
        End If
        If e.KeyChar = "." Then
            ch = 44
        End If
        If ch = 44 And txtHeightEticNote.Text.IndexOf(",") >= 0 Then ch = 0
        e.KeyChar = Chr(ch)
    End Sub

    ''' <summary>
    ''' Applies the same steps to txtWidthEticNote, the last box on the form. ']' (93) and '_' (95)
    ''' are above 57 and are cleared.
    ''' </summary>
    Private Sub txtWidthEticNote_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtWidthEticNote.KeyPress
        Dim ch As Int16 = CShort(Asc(e.KeyChar))

        If ch < 48 And ch <> 24 And ch <> 8 And ch <> 44 And ch <> 46 Then
            ch = 0
        Else
            If ch > 57 Then
                ch = 0
            End If
        End If
        If e.KeyChar = "." Then
            ch = 44
        End If
        ' As in every handler, the comma test uses this handler's own box, txtWidthEticNote.Text.
        If ch = 44 And txtWidthEticNote.Text.IndexOf(",") >= 0 Then ch = 0
        e.KeyChar = Chr(ch)
    End Sub

End Class

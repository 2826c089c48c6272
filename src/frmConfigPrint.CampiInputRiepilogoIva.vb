Partial Public Class frmConfigPrint
    Inherits System.Windows.Forms.Form

#Region "Controlli Campi Input"
    ''' <summary>
    ''' The method name says CodiceIva while the box is txtXEticCodIvaRiep; the Handles clause, not
    ''' the name, decides which box this serves.
    ''' </summary>
    Private Sub txtXEticCodiceIva_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtXEticCodIvaRiep.KeyPress
        ' Asc gives the character code, kept as a Short so it can be compared with the limits
        ' below and turned back into a character with Chr at the end.
        Dim keyAscii As Short = CShort(Asc(e.KeyChar))
        ' Codes 48 to 57 are the digits 0 to 9. Below 48, only 24 (Ctrl+X in ASCII), 8
        ' (Backspace), the comma and the dot survive. Every other low code is zeroed, including
        ' the minus sign and the space, so no negative value can be typed.
        If keyAscii < 48 And Not keyAscii = 24 And Not keyAscii = 8 And Not keyAscii = CShort(Asc(",")) And Not keyAscii = CShort(Asc(".")) Then
            keyAscii = 0
        Else
            ' This branch is reached by digits and by the four allowed low codes, all of which are
            ' at most 57. The test therefore only removes letters and other characters above 9;
            ' for example, a (97) becomes 0 here.
            If keyAscii > 57 Then
                keyAscii = 0
            End If
        End If
        ' This tests e.KeyChar, not keyAscii. A dot has already passed the filter as 46 and
        ' becomes a comma here, so the single-comma test below also catches a typed dot.
        If e.KeyChar = "." Then
            keyAscii = CShort(Asc(","))
        End If
        ' One comma per box: typing a dot into 12 gives 12,, while typing a comma or a dot into
        ' 12,5 is dropped. The whole Text is searched, so a comma inside the selected part still
        ' blocks a new one. An empty box accepts a leading comma.
        If keyAscii = CShort(Asc(",")) And Me.txtXEticCodIvaRiep.Text.IndexOf(",") >= 0 Then
            keyAscii = 0
        End If
        ' Handing back Chr(0) makes the key insert nothing. Any other code is inserted in place of
        ' the original key, which is how the dot-to-comma swap reaches the box.
        e.KeyChar = Chr(keyAscii)
    End Sub
    ''' <summary>
    ''' Same filter as the X box handler above, serving the Y box of the same item.
    ''' </summary>
    Private Sub txtYEticCodiceIva_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtYEticCodIvaRiep.KeyPress
        Dim keyAscii As Short = CShort(Asc(e.KeyChar))
        If keyAscii < 48 And Not keyAscii = 24 And Not keyAscii = 8 And Not keyAscii = CShort(Asc(",")) And Not keyAscii = CShort(Asc(".")) Then
            keyAscii = 0
        Else
            If keyAscii > 57 Then
                keyAscii = 0
            End If
        End If
        If e.KeyChar = "." Then
            keyAscii = CShort(Asc(","))
        End If
        ' The comma search must name the box this handler is attached to; pointing it at another
        ' box would let this one take two commas.
        If keyAscii = CShort(Asc(",")) And Me.txtYEticCodIvaRiep.Text.IndexOf(",") >= 0 Then
            keyAscii = 0
        End If
        e.KeyChar = Chr(keyAscii)
    End Sub
    ''' <summary>
    ''' Same digit-and-one-comma filter, for the height box.
    ''' </summary>
    Private Sub txtHeightEticCodIvaRiep_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHeightEticCodIvaRiep.KeyPress
        Dim keyAscii As Short = CShort(Asc(e.KeyChar))
        If keyAscii < 48 And Not keyAscii = 24 And Not keyAscii = 8 And Not keyAscii = CShort(Asc(",")) And Not keyAscii = CShort(Asc(".")) Then
            keyAscii = 0
        Else
            If keyAscii > 57 Then
                keyAscii = 0
            End If
        End If
        If e.KeyChar = "." Then
            keyAscii = CShort(Asc(","))
        End If
        If keyAscii = CShort(Asc(",")) And Me.txtHeightEticCodIvaRiep.Text.IndexOf(",") >= 0 Then
            keyAscii = 0
        End If
        e.KeyChar = Chr(keyAscii)
    End Sub
    ''' <summary>
    ''' Same filter, for the width box; Backspace (8) stays allowed so the user can still delete
    ''' characters.
    ''' </summary>
    Private Sub txtWidthEticCodIvaRiep_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtWidthEticCodIvaRiep.KeyPress
        Dim keyAscii As Short = CShort(Asc(e.KeyChar))
        If keyAscii < 48 And Not keyAscii = 24 And Not keyAscii = 8 And Not keyAscii = CShort(Asc(",")) And Not keyAscii = CShort(Asc(".")) Then
            keyAscii = 0
        Else
            If keyAscii > 57 Then
                keyAscii = 0
            End If
        End If
        If e.KeyChar = "." Then
            keyAscii = CShort(Asc(","))
        End If
        If keyAscii = CShort(Asc(",")) And Me.txtWidthEticCodIvaRiep.Text.IndexOf(",") >= 0 Then
            keyAscii = 0
        End If
        e.KeyChar = Chr(keyAscii)
    End Sub
    ''' <summary>
    ''' Same filter, for the X box of the ImponibileIvaRiep group; the four boxes of this group
    ''' follow.
    ''' </summary>
    Private Sub txtXImponibileIvaRiep_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtXImponibileIvaRiep.KeyPress
        Dim keyAscii As Short = CShort(Asc(e.KeyChar))
        If keyAscii < 48 And Not keyAscii = 24 And Not keyAscii = 8 And Not keyAscii = CShort(Asc(",")) And Not keyAscii = CShort(Asc(".")) Then
            keyAscii = 0
        Else
            If keyAscii > 57 Then
                keyAscii = 0
            End If
        End If
        If e.KeyChar = "." Then
            keyAscii = CShort(Asc(","))
        End If
        ' A zero from the filter above also fails this comma test, so the key stays discarded.
        If keyAscii = CShort(Asc(",")) And Me.txtXImponibileIvaRiep.Text.IndexOf(",") >= 0 Then
            keyAscii = 0
        End If
        e.KeyChar = Chr(keyAscii)
    End Sub
    ''' <summary>
    ''' Same filter, for the Y box of the ImponibileIvaRiep group.
    ''' </summary>
    Private Sub txtYImponibileIvaRiep_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtYImponibileIvaRiep.KeyPress
        Dim keyAscii As Short = CShort(Asc(e.KeyChar))
        If keyAscii < 48 And Not keyAscii = 24 And Not keyAscii = 8 And Not keyAscii = CShort(Asc(",")) And Not keyAscii = CShort(Asc(".")) Then
            keyAscii = 0
        Else
            If keyAscii > 57 Then
                keyAscii = 0
            End If
        End If
        If e.KeyChar = "." Then
            keyAscii = CShort(Asc(","))
        End If
        If keyAscii = CShort(Asc(",")) And Me.txtYImponibileIvaRiep.Text.IndexOf(",") >= 0 Then
            keyAscii = 0
        End If
        e.KeyChar = Chr(keyAscii)
    End Sub
    ''' <summary>
    ''' Same filter, for the height box of the ImponibileIvaRiep group.
    ''' </summary>
    Private Sub txtHeightImponibileIvaRiep_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHeightImponibileIvaRiep.KeyPress
        Dim keyAscii As Short = CShort(Asc(e.KeyChar))
        If keyAscii < 48 And Not keyAscii = 24 And Not keyAscii = 8 And Not keyAscii = CShort(Asc(",")) And Not keyAscii = CShort(Asc(".")) Then
            keyAscii = 0
        Else
            If keyAscii > 57 Then
                keyAscii = 0
            End If
        End If
        If e.KeyChar = "." Then
            keyAscii = CShort(Asc(","))
        End If
        If keyAscii = CShort(Asc(",")) And Me.txtHeightImponibileIvaRiep.Text.IndexOf(",") >= 0 Then
            keyAscii = 0
        End If
        e.KeyChar = Chr(keyAscii)
    End Sub
    ''' <summary>
    ''' Same filter, for the width box of the ImponibileIvaRiep group.
    ''' </summary>
    Private Sub txtWidthImponibileIvaRiep_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtWidthImponibileIvaRiep.KeyPress
        Dim keyAscii As Short = CShort(Asc(e.KeyChar))
        If keyAscii < 48 And Not keyAscii = 24 And Not keyAscii = 8 And Not keyAscii = CShort(Asc(",")) And Not keyAscii = CShort(Asc(".")) Then
            keyAscii = 0
        Else
            If keyAscii > 57 Then
                keyAscii = 0
            End If
        End If
        If e.KeyChar = "." Then
            keyAscii = CShort(Asc(","))
        End If
        If keyAscii = CShort(Asc(",")) And Me.txtWidthImponibileIvaRiep.Text.IndexOf(",") >= 0 Then
            keyAscii = 0
        End If
        e.KeyChar = Chr(keyAscii)
    End Sub
    ''' <summary>
    ''' Same filter, for the X box of the EticAliqIvaRiep group; its four handlers follow.
    ''' </summary>
    Private Sub txtXEticAliqIvaRiep_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtXEticAliqIvaRiep.KeyPress
        Dim keyAscii As Short = CShort(Asc(e.KeyChar))
        If keyAscii < 48 And Not keyAscii = 24 And Not keyAscii = 8 And Not keyAscii = CShort(Asc(",")) And Not keyAscii = CShort(Asc(".")) Then
            keyAscii = 0
        Else
            If keyAscii > 57 Then
                keyAscii = 0
            End If
        End If
        If e.KeyChar = "." Then
            keyAscii = CShort(Asc(","))
        End If
        ' The search uses IndexOf(",") >= 0, so a comma at position 0 counts as already present.
        If keyAscii = CShort(Asc(",")) And Me.txtXEticAliqIvaRiep.Text.IndexOf(",") >= 0 Then
            keyAscii = 0
        End If
        e.KeyChar = Chr(keyAscii)
    End Sub
    ''' <summary>
    ''' Same filter, for the Y box of the EticAliqIvaRiep group.
    ''' </summary>
    Private Sub txtYEticAliqIvaRiep_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtYEticAliqIvaRiep.KeyPress
        Dim keyAscii As Short = CShort(Asc(e.KeyChar))
        If keyAscii < 48 And Not keyAscii = 24 And Not keyAscii = 8 And Not keyAscii = CShort(Asc(",")) And Not keyAscii = CShort(Asc(".")) Then
            keyAscii = 0
        Else
            If keyAscii > 57 Then
                keyAscii = 0
            End If
        End If
        If e.KeyChar = "." Then
            keyAscii = CShort(Asc(","))
        End If
        If keyAscii = CShort(Asc(",")) And Me.txtYEticAliqIvaRiep.Text.IndexOf(",") >= 0 Then
            keyAscii = 0
        End If
        e.KeyChar = Chr(keyAscii)
    End Sub
    ''' <summary>
    ''' Same filter, for the height box of the EticAliqIvaRiep group.
    ''' </summary>
    Private Sub txtHeightEticAliqIvaRiep_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHeightEticAliqIvaRiep.KeyPress
        Dim keyAscii As Short = CShort(Asc(e.KeyChar))
        If keyAscii < 48 And Not keyAscii = 24 And Not keyAscii = 8 And Not keyAscii = CShort(Asc(",")) And Not keyAscii = CShort(Asc(".")) Then
            keyAscii = 0
        Else
            If keyAscii > 57 Then
                keyAscii = 0
            End If
        End If
        If e.KeyChar = "." Then
            keyAscii = CShort(Asc(","))
        End If
        If keyAscii = CShort(Asc(",")) And Me.txtHeightEticAliqIvaRiep.Text.IndexOf(",") >= 0 Then
            keyAscii = 0
        End If
        e.KeyChar = Chr(keyAscii)
    End Sub
    ''' <summary>
    ''' Same filter, for the width box of the EticAliqIvaRiep group.
    ''' </summary>
    Private Sub txtWidthEticAliqIvaRiep_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtWidthEticAliqIvaRiep.KeyPress
        Dim keyAscii As Short = CShort(Asc(e.KeyChar))
        If keyAscii < 48 And Not keyAscii = 24 And Not keyAscii = 8 And Not keyAscii = CShort(Asc(",")) And Not keyAscii = CShort(Asc(".")) Then
            keyAscii = 0
        Else
            If keyAscii > 57 Then
                keyAscii = 0
            End If
        End If
        If e.KeyChar = "." Then
            keyAscii = CShort(Asc(","))
        End If
        If keyAscii = CShort(Asc(",")) And Me.txtWidthEticAliqIvaRiep.Text.IndexOf(",") >= 0 Then
            keyAscii = 0
        End If
        e.KeyChar = Chr(keyAscii)
    End Sub
    ''' <summary>
    ''' Same filter, for the X box of the ImpostaIvaRiep group; its four handlers end the repeated
    ''' block.
    ''' </summary>
    Private Sub txtXImpostaIvaRiep_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtXImpostaIvaRiep.KeyPress
        Dim keyAscii As Short = CShort(Asc(e.KeyChar))
        If keyAscii < 48 And Not keyAscii = 24 And Not keyAscii = 8 And Not keyAscii = CShort(Asc(",")) And Not keyAscii = CShort(Asc(".")) Then
            keyAscii = 0
        Else
            If keyAscii > 57 Then
                keyAscii = 0
            End If
        End If
        If e.KeyChar = "." Then
            keyAscii = CShort(Asc(","))
        End If
        If keyAscii = CShort(Asc(",")) And Me.txtXImpostaIvaRiep.Text.IndexOf(",") >= 0 Then
            keyAscii = 0
        End If
        e.KeyChar = Chr(keyAscii)
    End Sub
    ''' <summary>
    ''' Same filter, for the Y box of the ImpostaIvaRiep group.
    ''' </summary>
    Private Sub txtYImpostaIvaRiep_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtYImpostaIvaRiep.KeyPress
        Dim keyAscii As Short = CShort(Asc(e.KeyChar))
        If keyAscii < 48 And Not keyAscii = 24 And Not keyAscii = 8 And Not keyAscii = CShort(Asc(",")) And Not keyAscii = CShort(Asc(".")) Then
            keyAscii = 0
        Else
            If keyAscii > 57 Then
                keyAscii = 0
            End If
        End If
        If e.KeyChar = "." Then
            keyAscii = CShort(Asc(","))
        End If
        If keyAscii = CShort(Asc(",")) And Me.txtYImpostaIvaRiep.Text.IndexOf(",") >= 0 Then
            keyAscii = 0
        End If
        e.KeyChar = Chr(keyAscii)
    End Sub
    ''' <summary>
    ''' Same filter, for the height box of the ImpostaIvaRiep group.
    ''' </summary>
    Private Sub txtHeightImpostaIvaRiep_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHeightImpostaIvaRiep.KeyPress
        Dim keyAscii As Short = CShort(Asc(e.KeyChar))
        If keyAscii < 48 And Not keyAscii = 24 And Not keyAscii = 8 And Not keyAscii = CShort(Asc(",")) And Not keyAscii = CShort(Asc(".")) Then
            keyAscii = 0
        Else
            If keyAscii > 57 Then
                keyAscii = 0
            End If
        End If
        If e.KeyChar = "." Then
            keyAscii = CShort(Asc(","))
        End If
        If keyAscii = CShort(Asc(",")) And Me.txtHeightImpostaIvaRiep.Text.IndexOf(",") >= 0 Then
            keyAscii = 0
        End If
        e.KeyChar = Chr(keyAscii)
    End Sub
    ''' <summary>
    ''' Same filter, for the width box of the ImpostaIvaRiep group.
    ''' </summary>
    Private Sub txtWidthImpostaIvaRiep_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtWidthImpostaIvaRiep.KeyPress
        Dim keyAscii As Short = CShort(Asc(e.KeyChar))
        If keyAscii < 48 And Not keyAscii = 24 And Not keyAscii = 8 And Not keyAscii = CShort(Asc(",")) And Not keyAscii = CShort(Asc(".")) Then
            keyAscii = 0
        Else
            If keyAscii > 57 Then
                keyAscii = 0
            End If
        End If
        ' The dot test must stay after the range filter: 46 has to survive that filter first, and
        ' only then does it become 44.
        If e.KeyChar = "." Then
            keyAscii = CShort(Asc(","))
        End If
        If keyAscii = CShort(Asc(",")) And Me.txtWidthImpostaIvaRiep.Text.IndexOf(",") >= 0 Then
            keyAscii = 0
        End If
        e.KeyChar = Chr(keyAscii)
    End Sub
    ''' <summary>
    ''' Paired with the LostFocus handler below: whatever YellowColor sets on entry, WhiteColor is
    ''' called on exit, so both must stay attached to the same box.
    ''' </summary>
    Private Sub txtposYPagineSucc_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtposYPagineSucc.GotFocus
        YellowColor(Me.txtposYPagineSucc)
    End Sub
    ''' <summary>
    ''' Runs however focus leaves the box, by Tab or by mouse, so the box never keeps the focus
    ''' colour after leaving.
    ''' </summary>
    Private Sub txtposYPagineSucc_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtposYPagineSucc.LostFocus
        WhiteColor(Me.txtposYPagineSucc)
    End Sub
    ''' <summary>
    ''' The only box with focus colouring is filtered by the same rule, so typing 3.5 into an empty
    ''' box shows 3,5.
    ''' </summary>
    Private Sub txtposYPagineSucc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtposYPagineSucc.KeyPress
        Dim keyAscii As Short = CShort(Asc(e.KeyChar))
        If keyAscii < 48 And Not keyAscii = 24 And Not keyAscii = 8 And Not keyAscii = CShort(Asc(",")) And Not keyAscii = CShort(Asc(".")) Then
            keyAscii = 0
        Else
            If keyAscii > 57 Then
                keyAscii = 0
            End If
        End If
        If e.KeyChar = "." Then
            keyAscii = CShort(Asc(","))
        End If
        ' The comma test reads this box's own Text, like every other handler.
        If keyAscii = CShort(Asc(",")) And Me.txtposYPagineSucc.Text.IndexOf(",") >= 0 Then
            keyAscii = 0
        End If
        ' Writing back the filtered code ends this handler; nothing else in these handlers reads
        ' the key afterwards.
        e.KeyChar = Chr(keyAscii)
    End Sub
#End Region

End Class

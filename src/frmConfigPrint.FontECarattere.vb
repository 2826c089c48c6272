Imports System.Drawing.Imaging
Imports System.Drawing.Printing

Imports System.Drawing

Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports System.Net.Mail
Imports Saraff.Twain

Partial Public Class frmConfigPrint
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the print settings read with the key "All" into the font controls, so the window
    ''' opens showing the saved choice.
    ''' </summary>
    Public Sub ImpostaFontECarattere()

        ' CStr turns the stored size into text, because the size box is filled through its Text
        ' property rather than by selecting an item.
        Me.cmbDimFont.Text = CStr(_DimFontPrint("All"))
        Me.cmbElencoFont.Text = _NomeFontCaratterePrint("All")

        ' Only the exact texts Regular, Bold and Italic select a button. Any other value, such as
        ' a combined style, matches no case and leaves the radio buttons as they were.
        Select Case _StyleFontPrint("All")
            Case "Regular" : Me.opzNormale.Checked = True
            Case "Bold" : Me.opzGrassetto.Checked = True
            Case "Italic" : Me.opzCorsivo.Checked = True
        End Select

    End Sub

    ''' <summary>
    ''' Rebuilds the font list from the fonts installed on this machine, with one entry per family
    ''' name.
    ''' </summary>
    Sub FillFontComboBox(ByVal comboBoxFonts As ComboBox)


        ' Clearing first keeps repeated calls from adding every family a second time.
        cmbElencoFont.Items.Clear()

        ' Only family names are added, so the size and style of the chosen family are set with the
        ' other controls.
        For Each family As FontFamily In New System.Drawing.Text.InstalledFontCollection().Families
            cmbElencoFont.Items.Add(family.Name)
        Next

    End Sub

End Class

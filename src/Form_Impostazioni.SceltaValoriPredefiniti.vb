Imports System.Net.Mail
Imports System.Drawing.Imaging
Imports System.Configuration.ConfigurationManager
Imports Zen.Barcode
Imports System.Security.Cryptography
Imports ObveVik.VariabiliGlobali
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.Common
Imports System.Management
Imports System.Globalization.CultureInfo
Imports System.IO

Partial Public Class Form_Impostazioni
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Event handlers of the settings window that fill its fields from lookup forms and folder
    ''' dialogs and keep the amount-format preview up to date. Most lookup buttons follow one
    ''' pattern: they clear the shared intElementoSel, open a picker through AperturaForm, read the
    ''' chosen ID back from intElementoSel, then query that row to fill an ID box and a description
    ''' box, with zero meaning nothing was chosen. The attachment option buttons switch between no
    ''' copy, a fixed folder under the application directory and a folder the user picks, and they
    ''' show or hide the path box and browse button to match. Changes to the decimal and currency
    ''' combos all go through ImpostaFormattazioneImporti, which rebuilds both format previews. The
    ''' focus handlers tint a text box yellow while it is being edited and white again when it loses
    ''' focus.
    ''' </summary>
    Private Sub txtTelefono_Sede2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTelefono_Sede2.GotFocus
        YellowColor(Me.txtTelefono_Sede2)
    End Sub
    Private Sub txtTelefono_Sede2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTelefono_Sede2.LostFocus
        WhiteColor(Me.txtTelefono_Sede2)
    End Sub


    Private Sub txtFax_Sede2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFax_Sede2.GotFocus
        YellowColor(Me.txtFax_Sede2)
    End Sub
    Private Sub txtFax_Sede2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFax_Sede2.LostFocus
        WhiteColor(Me.txtFax_Sede2)
    End Sub

    ''' <summary>
    ''' Lets the user pick the default VAT code and stores both its ID, in txtIDCodIva, and its
    ''' description, in txtAliqIvaPredef, so the two always come from the same row.
    ''' </summary>
    Private Sub btnDescIVA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDescIVA.Click

        ' Any exception in the picker or the query is caught and discarded, so the form keeps
        ' whatever had been written up to the failing step.
        Try


            Dim strRisp As String
            Dim strInfo1 As String
            ' Reset before the picker opens, so a value left over from an earlier lookup cannot be
            ' read as a new choice.
            intElementoSel = 0

            ' The current description, trimmed, is kept so it can be put back if the picker closes
            ' without a choice.
            strInfo1 = Trim(Me.txtAliqIvaPredef.Text)

            ' intElementoSel is read right after this call returns, so the handler depends on the
            ' picker leaving the chosen ID there.
            AperturaForm.visCodiciIva(Me)


            ' For an Integer, comparing with Nothing is the same as comparing with 0, so both
            ' tests catch the no-choice case; the ID box is left alone and only the description is
            ' rewritten, trimmed.
            If intElementoSel = Nothing Or intElementoSel = 0 Then
                Me.txtAliqIvaPredef.Text = strInfo1
                Exit Sub
            End If

            Dim dsTab_EsitoQuest As DataSet
            dsTab_EsitoQuest = SQL_DSTabellaCodiciIva(intElementoSel)
            ' One row is expected per ID. If several come back the last one wins, and if none come
            ' back both boxes keep their previous text.
            For k = 0 To dsTab_EsitoQuest.Tables(0).Rows.Count - 1
                Me.txtAliqIvaPredef.Text = dsTab_EsitoQuest.Tables(0).Rows(k).Item("Descrizione")
                Me.txtIDCodIva.Text = dsTab_EsitoQuest.Tables(0).Rows(k).Item("IDCodiceIva")

            Next k


            dsTab_EsitoQuest = Nothing

        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Same pick-and-fill pattern as the VAT lookup, here for the default unit of measure: the ID
    ''' goes to txtIDUMPredef and the UM text to txtUmPredef.
    ''' </summary>
    Private Sub btnElencoUm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnElencoUm.Click

        Try


            Dim strRisp As String
            Dim strInfo1 As String
            intElementoSel = 0

            strInfo1 = Trim(Me.txtUmPredef.Text)

            ' visUM is called without an owner form, unlike the VAT, account and payment pickers
            ' in this class.
            AperturaForm.visUM()


            If intElementoSel = Nothing Or intElementoSel = 0 Then
                Me.txtUmPredef.Text = strInfo1
                Exit Sub
            End If

            Dim dsTab_EsitoQuest As DataSet
            dsTab_EsitoQuest = SQL_DSTabellaUnitaMisura(intElementoSel)
            ' The last row returned decides both boxes. With no rows, the ID and UM text stay as
            ' they were.
            For k = 0 To dsTab_EsitoQuest.Tables(0).Rows.Count - 1
                Me.txtIDUMPredef.Text = dsTab_EsitoQuest.Tables(0).Rows(k).Item("IDUnitaMisura")
                Me.txtUmPredef.Text = dsTab_EsitoQuest.Tables(0).Rows(k).Item("UM")

            Next k


            dsTab_EsitoQuest = Nothing

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Both the ID and the text are emptied, so no leftover ID remains behind a blank description.
    ''' </summary>
    Private Sub lnkPulisciUMPredef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkPulisciUMPredef.Click
        Me.txtIDUMPredef.Text = Nothing
        Me.txtUmPredef.Text = Nothing
    End Sub

    Private Sub lnkPulisciCategPredef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkPulisciCategPredef.Click
        Me.txtIDCategPredef.Text = Nothing
        Me.txtCategPredef.Text = Nothing
    End Sub

    ''' <summary>
    ''' The weight unit is kept as text only, so there is no ID box to clear.
    ''' </summary>
    Private Sub lnkPulisciUMPredefPeso_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkPulisciUMPredefPeso.Click
        Me.txtUmPredefPeso.Text = Nothing
    End Sub

    ''' <summary>
    ''' Picks the default weight unit. Unlike the other lookups, it stores only the UM text, which
    ''' it reads with a single scalar query instead of a DataSet.
    ''' </summary>
    Private Sub btnElencoUm2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnElencoUm2.Click


        Try

            Dim strRisp As String
            Dim strInfo1 As String
            intElementoSel = 0

            strInfo1 = Trim(Me.txtUmPredefPeso.Text)


            AperturaForm.visUM()
            If intElementoSel = Nothing Or intElementoSel = 0 Then
                Me.txtUmPredefPeso.Text = strInfo1
                Exit Sub
            End If

            ' The chosen ID is concatenated, in quotes, into the WHERE clause, and the returned UM
            ' is trimmed before it is shown.
            Me.txtUmPredefPeso.Text = Trim(cl.sqlScalar_str_stringaConnCorrente("SELECT UM FROM TabellaUnitaMisura WHERE IDUnitaMisura = '" & intElementoSel & "'", _connectStringAMDatabase).ToString)


        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Same pick-and-fill pattern for the default category: the ID goes to txtIDCategPredef and the
    ''' name to txtCategPredef.
    ''' </summary>
    Private Sub btnElencoCateg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnElencoCateg.Click

        Try


            Dim strRisp As String
            Dim strInfo1 As String
            intElementoSel = 0

            strInfo1 = Trim(Me.txtCategPredef.Text)

            AperturaForm.visCategoria()

            If intElementoSel = Nothing Or intElementoSel = 0 Then
                Me.txtCategPredef.Text = strInfo1
                Exit Sub
            End If

            Dim dsTab_EsitoQuest As DataSet
            dsTab_EsitoQuest = SQL_DSTabCATEGORIE(intElementoSel)

            ' If several rows match, the last one sets both boxes. If none match, the previous
            ' category stays.
            For k = 0 To dsTab_EsitoQuest.Tables(0).Rows.Count - 1
                Me.txtIDCategPredef.Text = dsTab_EsitoQuest.Tables(0).Rows(k).Item("IDcategorie")

                Me.txtCategPredef.Text = dsTab_EsitoQuest.Tables(0).Rows(k).Item("categoria")

            Next k

            dsTab_EsitoQuest = Nothing

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Clears the default warehouse ID and name together, so they cannot point at different
    ''' warehouses.
    ''' </summary>
    Private Sub lnkPulisciMagazzinoPredef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkPulisciMagazzinoPredef.Click
        Me.txtIDMagazzinoPredef.Text = Nothing
        Me.txtMagPredef.Text = Nothing
    End Sub

    ''' <summary>
    ''' Same pick-and-fill pattern for the default warehouse: the ID goes to txtIDMagazzinoPredef
    ''' and the name to txtMagPredef.
    ''' </summary>
    Private Sub btnElencoMag_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnElencoMag.Click

        Try

            Dim strRisp As String
            Dim strInfo1 As String
            intElementoSel = 0

            strInfo1 = Trim(Me.txtMagPredef.Text)

            AperturaForm.visTabMagazzini()

            If intElementoSel = Nothing Or intElementoSel = 0 Then
                Me.txtMagPredef.Text = strInfo1
                Exit Sub
            End If

            Dim dsTab_EsitoQuest As DataSet
            dsTab_EsitoQuest = SQL_DSTabMagazzini(intElementoSel)

            For k = 0 To dsTab_EsitoQuest.Tables(0).Rows.Count - 1
                Me.txtIDMagazzinoPredef.Text = dsTab_EsitoQuest.Tables(0).Rows(k).Item("IDMagazzino")

                Me.txtMagPredef.Text = dsTab_EsitoQuest.Tables(0).Rows(k).Item("Magazzino")

            Next k

            dsTab_EsitoQuest = Nothing

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' The path is read back only after ImpostaPercorsoCartella returns, so the box shows whatever
    ''' value that call leaves behind.
    ''' </summary>
    Private Sub btnPathArticoliDaOrdinare_Click(sender As Object, e As EventArgs) Handles btnPathArticoliDaOrdinare.Click
        Call ImpostaPercorsoCartella()
        Me.txtPathArticoliDaOrdinare.Text = _PathFileRegNoteArtDaOrdinare()
    End Sub
    'Metodi controllo codice a barre e serie
    Private Sub lnkImpostaBarcodeSeriale_Click(sender As Object, e As EventArgs) Handles lnkImpostaBarcodeSeriale.Click
        ' Setting Owner ties the barcode and serial dialog to this window, and ShowDialog blocks
        ' until that dialog closes.
        Dim c As New ImpBarcodeArtSeriali
        c.Owner = Me
        c.ShowDialog()
        c.Dispose()
    End Sub

    ''' <summary>
    ''' With no copy of item attachments, neither the path box nor the browse button is shown.
    ''' </summary>
    Private Sub opzParNoCopiaArt_Click(sender As Object, e As EventArgs) Handles opzParNoCopiaArt.Click
        btnPathAllegatiArticoli.Visible = False
        txtPathAllegatiImgArticoli.Visible = False
    End Sub

    ''' <summary>
    ''' Local option: item attachments go to AllegatiArticoli inside the strCartellaArchivio folder
    ''' next to the executable. The path is fixed, so the browse button stays hidden.
    ''' </summary>
    Private Sub opzParLocaleArt_Click(sender As Object, e As EventArgs) Handles opzParLocaleArt.Click
        btnPathAllegatiArticoli.Visible = False
        txtPathAllegatiImgArticoli.Visible = True

        ' Directory.CreateDirectory also builds any missing parent folder, so the archive folder
        ' does not have to exist yet.
        If Not System.IO.Directory.Exists(My.Application.Info.DirectoryPath & "\" & strCartellaArchivio & "\" & "AllegatiArticoli") Then
            System.IO.Directory.CreateDirectory(My.Application.Info.DirectoryPath & "\" & strCartellaArchivio & "\" & "AllegatiArticoli")
        End If
        Dim pathArt As String = My.Application.Info.DirectoryPath & "\" & strCartellaArchivio & "\" & "AllegatiArticoli"
        txtPathAllegatiImgArticoli.Text = pathArt

    End Sub

    ''' <summary>
    ''' Custom option: both controls are shown, and the box is preloaded from _pathAllegatiArticoli
    ''' so the user starts from the stored folder.
    ''' </summary>
    Private Sub opzParPersonalizzArt_Click(sender As Object, e As EventArgs) Handles opzParPersonalizzArt.Click
        btnPathAllegatiArticoli.Visible = True
        txtPathAllegatiImgArticoli.Visible = True

        txtPathAllegatiImgArticoli.Text = Trim(_pathAllegatiArticoli())
    End Sub

    ''' <summary>
    ''' Picks a custom folder for item attachments. Every branch below stores the selected path
    ''' unchanged and adds no subfolder, while the document version appends AllegatiDoc.
    ''' </summary>
    Private Sub btnPathAllegatiArticoli_Click(sender As Object, e As EventArgs) Handles btnPathAllegatiArticoli.Click
        Dim folderDialog As New System.Windows.Forms.FolderBrowserDialog

        Dim strPath As String
        folderDialog.Description = "Selezionare una Cartella dove Copiare i file "

        If folderDialog.ShowDialog() = DialogResult.OK Then

            strPath = folderDialog.SelectedPath


            ' A leading \\ marks a network share path.
            If strPath.Substring(0, 2) = "\\" Then
                txtPathAllegatiImgArticoli.Text = strPath
                Exit Sub
            Else
                Dim intLunPath As Long
                intLunPath = Len(strPath)

                ' A trailing backslash is present on a drive root such as C:\.
                If strPath.Substring(intLunPath - 1, 1) = "\" Then
                    txtPathAllegatiImgArticoli.Text = strPath
                    Exit Sub
                Else
                    txtPathAllegatiImgArticoli.Text = strPath
                    Exit Sub
                End If
            End If


        End If

    End Sub


    ''' <summary>
    ''' Picks the contra account for bank payments out and copies its code, description and type
    ''' into the three UBanca boxes.
    ''' </summary>
    Private Sub btnUscitaBanca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUscitaBanca.Click

        Try
            Dim strRisp As String
            Dim strInfo1 As String
            intElementoSel = 0

            AperturaForm.visTipoConto("", Me)


            ' Zero, which is also the value of Nothing for an Integer, means no account was
            ' picked, and the three boxes are left untouched.
            If intElementoSel = Nothing Or intElementoSel = 0 Then Exit Sub
            Dim dsTab_TipoConto As DataSet
            dsTab_TipoConto = DS_Tab_TipoConto(intElementoSel, Nothing)


            ' The last returned row sets all three boxes. With no rows they keep their current
            ' text.
            For j = 0 To dsTab_TipoConto.Tables(0).Rows.Count - 1
                Me.txtCodContropUBanca.Text = dsTab_TipoConto.Tables(0).Rows(j).Item("CodContropartita")
                Me.txtDescrContropUBanca.Text = dsTab_TipoConto.Tables(0).Rows(j).Item("Descrizione")
                Me.txtTipologiaUBanca.Text = dsTab_TipoConto.Tables(0).Rows(j).Item("Tipologia")

            Next j
            dsTab_TipoConto = Nothing

        Catch ex As Exception
        End Try


    End Sub

    ''' <summary>
    ''' Same as the bank-out button, but it fills the three EBanca boxes for bank receipts.
    ''' </summary>
    Private Sub btnEntrataBanca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEntrataBanca.Click

        Try
            Dim strRisp As String
            Dim strInfo1 As String
            intElementoSel = 0

            AperturaForm.visTipoConto("", Me)


            If intElementoSel = Nothing Or intElementoSel = 0 Then Exit Sub
            Dim dsTab_TipoConto As DataSet
            dsTab_TipoConto = DS_Tab_TipoConto(intElementoSel, Nothing)


            For j = 0 To dsTab_TipoConto.Tables(0).Rows.Count - 1
                Me.txtCodContropEBanca.Text = dsTab_TipoConto.Tables(0).Rows(j).Item("CodContropartita")
                Me.txtDescrContropEBanca.Text = dsTab_TipoConto.Tables(0).Rows(j).Item("Descrizione")
                Me.txtTipologiaEBanca.Text = dsTab_TipoConto.Tables(0).Rows(j).Item("Tipologia")

            Next j
            dsTab_TipoConto = Nothing

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Same account lookup, filling the three UCassa boxes for cash payments out.
    ''' </summary>
    Private Sub btnUscitaCassa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUscitaCassa.Click
        Try
            Dim strRisp As String
            Dim strInfo1 As String
            intElementoSel = 0

            AperturaForm.visTipoConto("", Me)


            If intElementoSel = Nothing Or intElementoSel = 0 Then Exit Sub
            Dim dsTab_TipoConto As DataSet
            dsTab_TipoConto = DS_Tab_TipoConto(intElementoSel, Nothing)


            For j = 0 To dsTab_TipoConto.Tables(0).Rows.Count - 1
                Me.txtCodContropUCassa.Text = dsTab_TipoConto.Tables(0).Rows(j).Item("CodContropartita")
                Me.txtDescrContropUCassa.Text = dsTab_TipoConto.Tables(0).Rows(j).Item("Descrizione")
                Me.txtTipologiaUCassa.Text = dsTab_TipoConto.Tables(0).Rows(j).Item("Tipologia")

            Next j
            dsTab_TipoConto = Nothing

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Same account lookup, filling the three ECassa boxes for cash receipts.
    ''' </summary>
    Private Sub btnEntrataCassa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEntrataCassa.Click
        Try
            Dim strRisp As String
            Dim strInfo1 As String
            intElementoSel = 0

            AperturaForm.visTipoConto("", Me)


            If intElementoSel = Nothing Or intElementoSel = 0 Then Exit Sub
            Dim dsTab_TipoConto As DataSet
            dsTab_TipoConto = DS_Tab_TipoConto(intElementoSel, Nothing)


            For j = 0 To dsTab_TipoConto.Tables(0).Rows.Count - 1
                Me.txtCodContropECassa.Text = dsTab_TipoConto.Tables(0).Rows(j).Item("CodContropartita")
                Me.txtDescrContropECassa.Text = dsTab_TipoConto.Tables(0).Rows(j).Item("Descrizione")
                Me.txtTipologiaECassa.Text = dsTab_TipoConto.Tables(0).Rows(j).Item("Tipologia")

            Next j
            dsTab_TipoConto = Nothing

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Each of the three combos calls ImpostaFormattazioneImporti, so changing either decimal count
    ''' or the currency refreshes both previews at once.
    ''' </summary>
    Private Sub cmbNumDecPrezzi_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbNumDecPrezzi.SelectedIndexChanged
        ImpostaFormattazioneImporti()
    End Sub

    Private Sub cmbNumDecTotDoc_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbNumDecTotDoc.SelectedIndexChanged
        ImpostaFormattazioneImporti()
    End Sub

    Private Sub cmbValuta_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbValuta.SelectedIndexChanged
        ImpostaFormattazioneImporti()
    End Sub
    ''' <summary>
    ''' Builds the price format and the document-total format from the chosen decimal counts and the
    ''' currency symbol, then shows them in txtFormattazPrezzo and txtFormattazTotDoc. The format
    ''' strings themselves come from RicavaFormattazioneNumeri.
    ''' </summary>
    Public Sub ImpostaFormattazioneImporti()
        Dim Prz As Integer
        Dim PrDoc As Integer
        Dim strValuta As String
        Dim strValutaPrefisso As String
        Dim FormatPrezzo As String, FormatPrezzoDoc As String

        ' An empty combo falls back to the value from SQL_intNumDecPrz. Otherwise the text must be
        ' an integer, because Convert.ToInt32 throws on anything else and this method has no Try;
        ' for example, text 3 gives Prz = 3.
        If Len2(Me.cmbNumDecPrezzi.Text) = 0 Then
            Prz = SQL_intNumDecPrz()
        Else
            Prz = Convert.ToInt32(Me.cmbNumDecPrezzi.Text)
        End If

        ' Same fallback for document totals, using SQL_intNumDecTotDoc when the combo is empty.
        If Len2(Me.cmbNumDecTotDoc.Text) = 0 Then
            PrDoc = SQL_intNumDecTotDoc()
        Else
            PrDoc = Convert.ToInt32(Me.cmbNumDecTotDoc.Text)
        End If


        strValuta = Trim(Me.cmbValuta.Text)

        ' Matching is on the whole trimmed combo text, so a label not listed here, or one with
        ' different spacing inside, gives an empty prefix. For example, CHF (Franco Svizzero)
        ' gives CHF, while Fr (Franco Svizzero) gives Fr.
        Select Case strValuta
            Case "€ (Euro)"

                strValutaPrefisso = "€"

            Case "$ (Dollaro)"

                strValutaPrefisso = "$"

            Case "£ (Sterlina)"
                strValutaPrefisso = "£"

            Case "¥ (Yen)"
                strValutaPrefisso = "¥"

            Case "CHF (Franco Svizzero)"
                strValutaPrefisso = "CHF"

            Case "Fr (Franco Svizzero)"
                strValutaPrefisso = "Fr"

            Case Else
                strValutaPrefisso = ""
        End Select


        ' Both formats use the same prefix and differ only in decimal count. For example, with €
        ' and Prz = 4, PrDoc = 2, the two results differ only in their number of decimal places.
        FormatPrezzo = RicavaFormattazioneNumeri(Prz, strValutaPrefisso)
        FormatPrezzoDoc = RicavaFormattazioneNumeri(PrDoc, strValutaPrefisso)
        Me.txtFormattazPrezzo.Text = FormatPrezzo
        Me.txtFormattazTotDoc.Text = FormatPrezzoDoc
    End Sub
    ''' <summary>
    ''' Picks where the PDF files are saved and always appends a Backup_Documenti subfolder, adding
    ''' a separator only when the chosen path does not end in one. The folder is only named here and
    ''' is not created.
    ''' </summary>
    Private Sub btnSalvaPathPDF_Click(sender As Object, e As EventArgs) Handles btnSalvaPathPDF.Click
        Dim folderDialog As New System.Windows.Forms.FolderBrowserDialog

        Dim strPath As String
        folderDialog.Description = "Imposta il percorso dei file PDF in: "

        If folderDialog.ShowDialog() = DialogResult.OK Then

            strPath = folderDialog.SelectedPath

            ' For a network share, \\server\share becomes \\server\share\Backup_Documenti.
            If strPath.Substring(0, 2) = "\\" Then

                Me.txtPercorsoFilePDF.Text = strPath & "\" & "Backup_Documenti"

                Exit Sub

            Else

                Dim intLunPath As Long
                intLunPath = Len(strPath)

                ' A drive root such as E:\ already ends with a backslash, so it gives
                ' E:\Backup_Documenti, while D:\Archivio gives D:\Archivio\Backup_Documenti.
                If strPath.Substring(intLunPath - 1, 1) = "\" Then

                    Me.txtPercorsoFilePDF.Text = strPath & "Backup_Documenti"
                    Exit Sub
                Else

                    Me.txtPercorsoFilePDF.Text = strPath & "\" & "Backup_Documenti"
                    Exit Sub

                End If
            End If

            Exit Sub

        End If

    End Sub

    ''' <summary>
    ''' With no copy of document attachments, both the path box and the browse button are hidden.
    ''' </summary>
    Private Sub opzParNoCopiaDoc_Click(sender As Object, e As EventArgs) Handles opzParNoCopiaDoc.Click
        btnPathAllegatiDoc.Visible = False
        txtPathAllegatiDoc.Visible = False
    End Sub

    ''' <summary>
    ''' Local option for document attachments: the fixed folder AllegatiDoc inside
    ''' strCartellaArchivio next to the executable, created with any missing parents if needed.
    ''' </summary>
    Private Sub opzParLocaleDoc_Click(sender As Object, e As EventArgs) Handles opzParLocaleDoc.Click
        btnPathAllegatiDoc.Visible = False
        txtPathAllegatiDoc.Visible = True

        If Not System.IO.Directory.Exists(My.Application.Info.DirectoryPath & "\" & strCartellaArchivio & "\" & "AllegatiDoc") Then
            System.IO.Directory.CreateDirectory(My.Application.Info.DirectoryPath & "\" & strCartellaArchivio & "\" & "AllegatiDoc")
        End If
        Dim PathAllDoc As String = My.Application.Info.DirectoryPath & "\" & strCartellaArchivio & "\" & "AllegatiDoc"
        txtPathAllegatiDoc.Text = PathAllDoc
    End Sub

    ''' <summary>
    ''' Custom option: both controls are shown, and the box starts from the stored path returned by
    ''' _pathAllegatoDocumenti.
    ''' </summary>
    Private Sub opzParPersonalizzDoc_Click(sender As Object, e As EventArgs) Handles opzParPersonalizzDoc.Click
        btnPathAllegatiDoc.Visible = True
        txtPathAllegatiDoc.Visible = True

        txtPathAllegatiDoc.Text = Trim(_pathAllegatoDocumenti())
    End Sub

    ''' <summary>
    ''' Picks a custom folder for document attachments and appends AllegatiDoc to it, using the same
    ''' separator rule as the PDF folder. The subfolder is named but not created here.
    ''' </summary>
    Private Sub btnPathAllegatiDoc_Click(sender As Object, e As EventArgs) Handles btnPathAllegatiDoc.Click
        Dim folderDialog As New System.Windows.Forms.FolderBrowserDialog

        Dim strPath As String
        folderDialog.Description = "Selezionare una Cartella dove Copiare i file "

        If folderDialog.ShowDialog() = DialogResult.OK Then

            strPath = folderDialog.SelectedPath


            If strPath.Substring(0, 2) = "\\" Then
                txtPathAllegatiDoc.Text = strPath & "\" & "AllegatiDoc"
                Exit Sub
            Else
                Dim intLunPath As Long
                intLunPath = Len(strPath)

                If strPath.Substring(intLunPath - 1, 1) = "\" Then
                    txtPathAllegatiDoc.Text = strPath & "AllegatiDoc"
                    Exit Sub
                Else
                    txtPathAllegatiDoc.Text = strPath & "\" & "AllegatiDoc"
                    Exit Sub
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Picks the payment method for the first quick button. The ID goes to txtIDModPag1 and the
    ''' description, cut to 17 characters, goes to txtDescrBtn1ModPagVB.
    ''' </summary>
    Private Sub btnModPagPredef1_Click(sender As Object, e As EventArgs) Handles btnModPagPredef1.Click

        Try
            intElementoSel = 0

            Dim strDescr As String
            Dim strDescr2 As String
            strDescr = Trim(Me.txtDescrBtn1ModPagVB.Text)


            AperturaForm.visModPagamento(Me)


            ' On no choice, only the label is restored, trimmed, and the stored ID stays as it
            ' was.
            If intElementoSel = Nothing Or intElementoSel = 0 Then

                Me.txtDescrBtn1ModPagVB.Text = strDescr
                Exit Sub
            End If

            Dim FiltroModPag As String

            ' The filter is passed as a ready-made WHERE clause, with the ID in quotes.
            FiltroModPag = "WHERE IDModPagamento = '" & intElementoSel & "'"

            Dim dsTab_EsitoQuest As DataSet
            dsTab_EsitoQuest = SQL_DSTabModalitaPagamento(FiltroModPag)

            For k = 0 To dsTab_EsitoQuest.Tables(0).Rows.Count - 1
                Me.txtIDModPag1.Text = dsTab_EsitoQuest.Tables(0).Rows(k).Item("IDModPagamento")
                strDescr2 = Trim(dsTab_EsitoQuest.Tables(0).Rows(k).Item("descrizione"))

                ' When Len2 reports more than 17, only the first 17 characters are kept; for
                ' example, Bonifico bancario 30 giorni becomes Bonifico bancario.
                If Len2(strDescr2) > 17 Then
                    Me.txtDescrBtn1ModPagVB.Text = strDescr2.Substring(0, 17)
                Else
                    Me.txtDescrBtn1ModPagVB.Text = strDescr2
                End If
            Next k

            dsTab_EsitoQuest = Nothing

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Same as the first payment button, but it fills txtIDModPag2 and txtDescrBtn2ModPagVB, with
    ''' the same 17-character cut.
    ''' </summary>
    Private Sub btnModPagPredef2_Click(sender As Object, e As EventArgs) Handles btnModPagPredef2.Click
        Try
            intElementoSel = 0

            Dim strDescr As String
            Dim strDescr2 As String
            strDescr = Trim(Me.txtDescrBtn2ModPagVB.Text)


            AperturaForm.visModPagamento(Me)


            If intElementoSel = Nothing Or intElementoSel = 0 Then

                Me.txtDescrBtn2ModPagVB.Text = strDescr
                Exit Sub
            End If

            Dim FiltroModPag As String

            FiltroModPag = "WHERE IDModPagamento = '" & intElementoSel & "'"

            Dim dsTab_EsitoQuest As DataSet
            dsTab_EsitoQuest = SQL_DSTabModalitaPagamento(FiltroModPag)

            For k = 0 To dsTab_EsitoQuest.Tables(0).Rows.Count - 1
                Me.txtIDModPag2.Text = dsTab_EsitoQuest.Tables(0).Rows(k).Item("IDModPagamento")
                strDescr2 = Trim(dsTab_EsitoQuest.Tables(0).Rows(k).Item("descrizione"))

                If Len2(strDescr2) > 17 Then
                    Me.txtDescrBtn2ModPagVB.Text = strDescr2.Substring(0, 17)
                Else
                    Me.txtDescrBtn2ModPagVB.Text = strDescr2
                End If
            Next k

            dsTab_EsitoQuest = Nothing

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same payment lookup for the third button, filling txtIDModPag3 and txtDescrBtn3ModPagVB.
    ''' </summary>
    Private Sub btnModPagPredef3_Click(sender As Object, e As EventArgs) Handles btnModPagPredef3.Click
        Try
            intElementoSel = 0

            Dim strDescr As String
            Dim strDescr2 As String
            strDescr = Trim(Me.txtDescrBtn3ModPagVB.Text)


            AperturaForm.visModPagamento(Me)


            If intElementoSel = Nothing Or intElementoSel = 0 Then

                Me.txtDescrBtn3ModPagVB.Text = strDescr
                Exit Sub
            End If

            Dim FiltroModPag As String

            FiltroModPag = "WHERE IDModPagamento = '" & intElementoSel & "'"

            Dim dsTab_EsitoQuest As DataSet
            dsTab_EsitoQuest = SQL_DSTabModalitaPagamento(FiltroModPag)

            For k = 0 To dsTab_EsitoQuest.Tables(0).Rows.Count - 1
                Me.txtIDModPag3.Text = dsTab_EsitoQuest.Tables(0).Rows(k).Item("IDModPagamento")
                strDescr2 = Trim(dsTab_EsitoQuest.Tables(0).Rows(k).Item("descrizione"))

                If Len2(strDescr2) > 17 Then
                    Me.txtDescrBtn3ModPagVB.Text = strDescr2.Substring(0, 17)
                Else
                    Me.txtDescrBtn3ModPagVB.Text = strDescr2
                End If
            Next k

            dsTab_EsitoQuest = Nothing

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same payment lookup for the fourth button, filling txtIDModPag4 and txtDescrBtn4ModPagVB.
    ''' </summary>
    Private Sub btnModPagPredef4_Click(sender As Object, e As EventArgs) Handles btnModPagPredef4.Click
        Try
            intElementoSel = 0

            Dim strDescr As String
            Dim strDescr2 As String
            strDescr = Trim(Me.txtDescrBtn4ModPagVB.Text)


            AperturaForm.visModPagamento(Me)


            If intElementoSel = Nothing Or intElementoSel = 0 Then

                Me.txtDescrBtn4ModPagVB.Text = strDescr
                Exit Sub
            End If

            Dim FiltroModPag As String

            FiltroModPag = "WHERE IDModPagamento = '" & intElementoSel & "'"

            Dim dsTab_EsitoQuest As DataSet
            dsTab_EsitoQuest = SQL_DSTabModalitaPagamento(FiltroModPag)

            For k = 0 To dsTab_EsitoQuest.Tables(0).Rows.Count - 1
                Me.txtIDModPag4.Text = dsTab_EsitoQuest.Tables(0).Rows(k).Item("IDModPagamento")
                strDescr2 = Trim(dsTab_EsitoQuest.Tables(0).Rows(k).Item("descrizione"))

                If Len2(strDescr2) > 17 Then
                    Me.txtDescrBtn4ModPagVB.Text = strDescr2.Substring(0, 17)
                Else
                    Me.txtDescrBtn4ModPagVB.Text = strDescr2
                End If
            Next k

            dsTab_EsitoQuest = Nothing

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Clearing sets the ID box to 0, the same value the lookups treat as no choice, and empties
    ''' the button label.
    ''' </summary>
    Private Sub lnkCancModPagPredef1_Click(sender As Object, e As EventArgs) Handles lnkCancModPagPredef1.Click
        Me.txtIDModPag1.Text = 0
        Me.txtDescrBtn1ModPagVB.Text = Nothing
    End Sub

    Private Sub lnkCancModPagPredef2_Click(sender As Object, e As EventArgs) Handles lnkCancModPagPredef2.Click
        Me.txtIDModPag2.Text = 0
        Me.txtDescrBtn2ModPagVB.Text = Nothing
    End Sub

    Private Sub lnkCancModPagPredef3_Click(sender As Object, e As EventArgs) Handles lnkCancModPagPredef3.Click
        Me.txtIDModPag3.Text = 0
        Me.txtDescrBtn3ModPagVB.Text = Nothing
    End Sub

    Private Sub lnkCancModPagPredef4_Click(sender As Object, e As EventArgs) Handles lnkCancModPagPredef4.Click
        Me.txtIDModPag4.Text = 0
        Me.txtDescrBtn4ModPagVB.Text = Nothing
    End Sub

    ''' <summary>
    ''' Tints the starting barcode box yellow while it has focus, matching the other edit boxes.
    ''' </summary>
    Private Sub txtBarcodePartenza_GotFocus(sender As Object, e As EventArgs) Handles txtBarcodePartenza.GotFocus
        YellowColor(txtBarcodePartenza)
    End Sub

    Private Sub txtBarcodePartenza_LostFocus(sender As Object, e As EventArgs) Handles txtBarcodePartenza.LostFocus
        WhiteColor(txtBarcodePartenza)
    End Sub

    ''' <summary>
    ''' Every change of barcode type runs SelezionaBarcodePredefinito, so the default follows the
    ''' combo at once.
    ''' </summary>
    Private Sub cmbTipoBarcode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTipoBarcode.SelectedIndexChanged
        SelezionaBarcodePredefinito()
    End Sub

End Class

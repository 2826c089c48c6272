Imports System.IO
Imports Saraff.Twain

Public Class frmScansiona
    ''' <summary>
    ''' Set by the caller before the form is shown. This is the target folder when the document-path
    ''' mode is "Locale" or "NoCopia".
    ''' </summary>
    Public _strCartellaCLiente As String
    ''' <summary>
    ''' The target folder when the document-path mode is "Personalizzato".
    ''' </summary>
    Public _strPathPersonalizzato As String
    ''' <summary>
    ''' Names the type of the owning form. The save and refresh branches cast Owner to that type, so
    ''' Owner must really be an instance of the named form or the cast throws.
    ''' </summary>
    Public _NomeFormPadre As String
    Public _intIDTabella As Integer
    Public _NomeTabella As String
    ''' <summary>
    ''' Kept as a string and converted with CInt only when the owner is FrmModelliEmail, so in that
    ''' case it must hold an integer.
    ''' </summary>
    Public _InIdModelloEmailTabella As String
    Private Sub frmScansiona_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Releases the TWAIN component and then the form itself once the window has closed.
    ''' </summary>
    Private Sub frmScansiona_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        _twain32.Dispose()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Raised by the TWAIN component after Acquire finishes. The previous preview bitmap is
    ''' disposed before being replaced so its GDI resources are not held. GetImage(0) takes only the
    ''' first acquired image, so with a multi-page scan only page one is previewed and later saved.
    ''' </summary>
    Private Sub _twain32_AcquireCompleted(ByVal sender As Object, ByVal e As EventArgs) Handles _twain32.AcquireCompleted
        Try
            If PictureBox1.Image IsNot Nothing Then
                PictureBox1.Image.Dispose()
            End If
            PictureBox1.Image = _twain32.GetImage(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message, ex.[GetType]().Name, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' SelectSource opens the device chooser and returns True only when a source is picked.
    ''' Cancelling skips acquisition, but the wait cursor and the Attendere window are reset on
    ''' every path, including errors.
    ''' </summary>
    Private Sub btnScannerizza_Click(sender As Object, e As EventArgs) Handles btnScannerizza.Click

        Try
            Cursor = Cursors.WaitCursor
            Attendere.Show()
            If _twain32.SelectSource() Then
                Call Acquisisci()
            End If
            Cursor = Cursors.Default
            Attendere.Close()
        Catch ex As Exception
            Cursor = Cursors.Default
            Attendere.Close()
            MessageBox.Show(ex.Message, ex.[GetType]().Name, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' Acquire only starts the scan. The image arrives later through AcquireCompleted, or a failure
    ''' arrives through AcquireError.
    ''' </summary>
    Public Sub Acquisisci()
        Try
            _twain32.Acquire()
        Catch ex As Exception
            MessageBox.Show(ex.Message, ex.[GetType]().Name, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnSalva_Click(sender As Object, e As EventArgs) Handles btnSalva.Click

        If PictureBox1.Image Is Nothing Then
            MessageBox.Show("Scannerizzare prima il documento!", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' InputBox returns "" on Cancel, and its default here is a single space.
        Dim mioNome As String = InputBox("Inserisci un nome per l'immagine", "Nome del file", " ")
        ' Len2 counts only non-space characters. This rejects Cancel, the untouched default " ",
        ' and any name made only of spaces.
        If Len2(mioNome) = 0 Or mioNome = "" Then
            MessageBox.Show("E'necessario essegnare un nome al file!", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' The mode string decides the folder. "Locale" and "NoCopia" use the client folder, and
        ' "Personalizzato" uses the custom path. Any other value saves and registers nothing,
        ' though the owner refresh at the end still runs.
        Dim TipoOperazione As String = Mod_CreaFileConfig._tipologiaPathDocumenti()
        If TipoOperazione = "Locale" OrElse TipoOperazione = "NoCopia" Then
            ' The folder is created on demand so that Image.Save does not fail on a missing
            ' directory.
            If Not Directory.Exists(_strCartellaCLiente) Then Directory.CreateDirectory(_strCartellaCLiente)

            Try
                ' The file name is folder + "\" + name + ".jpg". For example, "C:\Docs" and
                ' "preventivo" give "C:\Docs\preventivo.jpg". The name is used as typed, with no
                ' check for characters that are invalid in paths.
                PictureBox1.Image.Save(_strCartellaCLiente & "\" & mioNome & ".jpg", Imaging.ImageFormat.Jpeg)
                MessageBox.Show("Immagine salvata in :" & vbNewLine & _strCartellaCLiente & "\" & mioNome & ".jpg", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Catch ex As Exception
                MessageBox.Show("Immagine non acquisita", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End Try

            ' Registers the saved file as an attachment through the owner's own
            ' Sql_RegistraFileAllegato, passing folder and file name separately, plus the table
            ' name and record ID given by the caller. "FrmInviaiEmail" has an empty branch, so
            ' nothing is registered for it.
            If _NomeFormPadre = "FrmFileAllegati" Then
                CType(Me.Owner, FrmFileAllegati).Sql_RegistraFileAllegato(_strCartellaCLiente, mioNome & ".jpg", _NomeTabella, _intIDTabella, True)
            ElseIf _NomeFormPadre = "FrmAnagrafiche" Then
                CType(Me.Owner, FrmAnagrafiche).Sql_RegistraFileAllegato(_strCartellaCLiente, mioNome & ".jpg", _NomeTabella, _intIDTabella, True)
            ElseIf _NomeFormPadre = "Form_Documenti" Then
                CType(Me.Owner, Form_Documenti).Sql_RegistraFileAllegato(_strCartellaCLiente, mioNome & ".jpg", _NomeTabella, _intIDTabella, True)
            ElseIf _NomeFormPadre = "FormSkIntervento" Then
                CType(Me.Owner, FormSkIntervento).Sql_RegistraFileAllegato(_strCartellaCLiente, mioNome & ".jpg", _NomeTabella, _intIDTabella, True)
            ElseIf _NomeFormPadre = "Form_FattCaricoMagazzino" Then
                CType(Me.Owner, Form_FattCaricoMagazzino).Sql_RegistraFileAllegato(_strCartellaCLiente, mioNome & ".jpg", _NomeTabella, _intIDTabella, True)
            ElseIf _NomeFormPadre = "Form_DDTFornitori" Then
                CType(Me.Owner, Form_DDTFornitori).Sql_RegistraFileAllegato(_strCartellaCLiente, mioNome & ".jpg", _NomeTabella, _intIDTabella, True)
            ElseIf _NomeFormPadre = "FrmInviaiEmail" Then
            End If
        ElseIf TipoOperazione = "Personalizzato" Then
            If Not Directory.Exists(_strPathPersonalizzato) Then Directory.CreateDirectory(_strPathPersonalizzato)

            Try
                PictureBox1.Image.Save(_strPathPersonalizzato & "\" & mioNome & ".jpg", Imaging.ImageFormat.Jpeg)
                MessageBox.Show("Immagine salvata in :" & vbNewLine & _strPathPersonalizzato & "\" & mioNome & ".jpg", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Catch ex As Exception
                MessageBox.Show("Immagine non acquisita", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End Try

            If _NomeFormPadre = "FrmFileAllegati" Then
                CType(Me.Owner, FrmFileAllegati).Sql_RegistraFileAllegato(_strPathPersonalizzato, mioNome & ".jpg", _NomeTabella, _intIDTabella, True)

            ElseIf _NomeFormPadre = "FrmAnagrafiche" Then
                CType(Me.Owner, FrmAnagrafiche).Sql_RegistraFileAllegato(_strPathPersonalizzato, mioNome & ".jpg", _NomeTabella, _intIDTabella, True)
            ElseIf _NomeFormPadre = "Form_Documenti" Then
                CType(Me.Owner, Form_Documenti).Sql_RegistraFileAllegato(_strPathPersonalizzato, mioNome & ".jpg", _NomeTabella, _intIDTabella, True)
            ElseIf _NomeFormPadre = "Form_FattCaricoMagazzino" Then
                CType(Me.Owner, Form_FattCaricoMagazzino).Sql_RegistraFileAllegato(_strPathPersonalizzato, mioNome & ".jpg", _NomeTabella, _intIDTabella, True)
            ElseIf _NomeFormPadre = "Form_DDTFornitori" Then
                CType(Me.Owner, Form_DDTFornitori).Sql_RegistraFileAllegato(_strPathPersonalizzato, mioNome & ".jpg", _NomeTabella, _intIDTabella, True)
            ElseIf _NomeFormPadre = "FormSkIntervento" Then
                CType(Me.Owner, FormSkIntervento).Sql_RegistraFileAllegato(_strPathPersonalizzato, mioNome & ".jpg", _NomeTabella, _intIDTabella, True)
            ElseIf _NomeFormPadre = "FrmInviaiEmail" Then
            End If
        End If

        ' Reloads the owner's attachment view so the new file appears. The method called depends
        ' on the owner type, and owners not listed here are not refreshed.
        If _NomeFormPadre = "FrmFileAllegati" Then
            CType(Me.Owner, FrmFileAllegati).PopolaDatagrid()

        ElseIf _NomeFormPadre = "FrmAnagrafiche" Then
            CType(Me.Owner, FrmAnagrafiche).Tab_FileAllegati()
        ElseIf _NomeFormPadre = "Form_Documenti" Then
            CType(Me.Owner, Form_Documenti).Tab_FileAllegati()
        ElseIf _NomeFormPadre = "Form_FattCaricoMagazzino" Then
            CType(Me.Owner, Form_FattCaricoMagazzino).Tab_FileAllegati()
        ElseIf _NomeFormPadre = "Form_DDTFornitori" Then
            CType(Me.Owner, Form_DDTFornitori).Tab_FileAllegati()
        ElseIf _NomeFormPadre = "FrmModelliEmail" Then
            CType(Me.Owner, FrmModelliEmail).PopolaDatagridAllegatiEmail(CInt(_InIdModelloEmailTabella))
        End If

    End Sub

    Private Sub btnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Counts the characters that are not spaces, scanning with 1-based Mid. For example, "  ab c "
    ''' gives 3. An empty string makes LenMax -1, so the loop never runs and the result is 0.
    ''' </summary>
    Function Len2(ByVal str As String) As Long
        Dim count As Long
        Dim LenMax As Long, i As Long
        count = 0
        LenMax = Len(str) - 1
        For i = 0 To LenMax
            If Mid(str, i + 1, 1) <> " " Then count = count + 1
        Next i
        Len2 = count
    End Function

    ''' <summary>
    ''' Shows the driver's error. It then resets every capability of the source.
    ''' </summary>
    Private Sub _twain32_AcquireError(sender As Object, e As Twain32.AcquireErrorEventArgs) Handles _twain32.AcquireError
        MessageBox.Show("Errore Acquisizione: " & vbNewLine & e.Exception.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)

        _twain32.ResetAllCap()

    End Sub
End Class

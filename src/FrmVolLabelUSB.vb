Imports System.IO

Public Class FrmVolLabelUSB


    ''' <summary>
    ''' The label in the combo box is the only input; its root path is looked up again at click
    ''' time, so a drive removed since the form loaded is reported as not found.
    ''' </summary>
    Private Sub btnConferma_Click(sender As Object, e As EventArgs) Handles btnConferma.Click

        If VerificaLunghezzaNulla.Len2(CmbElencoPeriferiche.Text) = 0 Then
            MessageBox.Show("Campo obbligatorio", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            CmbElencoPeriferiche.Focus()
            Exit Sub
        End If

        Dim percorsoDati As String

        ' Matches any ready drive type, not only removable ones; if several drives share the
        ' label, the last one enumerated sets the path.
        For Each drive As IO.DriveInfo In IO.DriveInfo.GetDrives
            ' IsReady is tested first because reading VolumeLabel on a drive that is not ready
            ' throws.
            If drive.IsReady = True AndAlso drive.VolumeLabel = CmbElencoPeriferiche.Text Then
                percorsoDati = drive.RootDirectory.ToString
            End If
        Next

        ' The path stays Nothing when no drive matched.
        If percorsoDati = Nothing Then
            MessageBox.Show("Periferica USB non trovata.")
            Exit Sub
        Else
            'RICERCO INOTRE IL FILE CONFIG PER AGGIORNARE IL VOLUMELABELUSB
            Call _AggVolumelLabelUSBPen(Trim(CmbElencoPeriferiche.Text))
        End If

        ' The form closes only after a drive was found and the configuration call was made.
        Me.Close()

    End Sub


    Private Sub FrmVolLabelUSB_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            Dim drive As System.IO.DriveInfo

            ' An exception stops the scan, but labels already added stay listed.
            For Each drive In System.IO.DriveInfo.GetDrives()

                If drive.DriveType = System.IO.DriveType.Removable AndAlso drive.IsReady = True Then

                    CmbElencoPeriferiche.Items.Add(drive.VolumeLabel.ToString)

                End If
            Next

        Catch ex As Exception

            MessageBox.Show(ex.Message)

        End Try

    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        If MessageBox.Show("Terminare l'applicazione?", My.Application.Info.Title,
                           MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            ' The form is disposed before the application exits.
            Me.Dispose()
            Application.Exit()
        End If
    End Sub
End Class

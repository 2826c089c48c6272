Imports System.Data.SqlClient
Imports System.Data.OleDb

Public Class FrmAggDataSaldoDoc

    ''' <summary>
    ''' Its Name decides which form's date box gets the new date, but the cast uses Me.Owner, so the
    ''' dialog must be shown with that same form as its owner.
    ''' </summary>
    Dim FormAttivo As New Form
    Dim intIDDocAttivo As Integer
    ''' <summary>
    ''' Starts as the date passed in and is replaced by the picker's text on confirm; that text is
    ''' what gets saved and copied back.
    ''' </summary>
    Dim strAggData As String


    ''' <summary>
    ''' Row ID and grid row number, used only when the owner is the vehicle form to update the due
    ''' date shown in its grid.
    ''' </summary>
    Public intID As Integer
    Public numRigaDg As Integer


    Private Sub btnAnnulla_Click(sender As System.Object, e As System.EventArgs) Handles btnAnnulla.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Must be called before the dialog is shown: without it the document ID stays 0 and no owner
    ''' form name matches.
    ''' </summary>
    Public Sub Inizializza(ByVal frm As Form, ByVal intIDDoc As Integer, ByVal strData As String)

        FormAttivo = frm
        intIDDocAttivo = intIDDoc
        strAggData = strData

        dteDataSaldoDoc.Text = strData

    End Sub

    Private Sub btnConferma_Click(sender As System.Object, e As System.EventArgs) Handles btnConferma.Click

        strAggData = dteDataSaldoDoc.Text

        Call SQL_ModificaDataSaldoTotNelDoc()

        If FormAttivo.Name = "Form_Documenti" Then
            CType(Me.Owner, Form_Documenti).txtDataSaldoDoc.Text = strAggData
        ElseIf FormAttivo.Name = "Form_FattCaricoMagazzino" Then
            CType(Me.Owner, Form_FattCaricoMagazzino).txtDataSaldoDoc.Text = strAggData
        ElseIf FormAttivo.Name = "Form_RegNCreditoForn" Then
            CType(Me.Owner, Form_RegNCreditoForn).txtDataSaldoDoc.Text = strAggData
        ElseIf FormAttivo.Name = "Form_RegFatture" Then
            CType(Me.Owner, Form_RegFatture).txtDataSaldoDoc.Text = strAggData
        ElseIf FormAttivo.Name = "frmDettRate" Then
            CType(Me.Owner, frmDettRate).txtDataSaldoDoc.Text = strAggData
        End If

        ' This check is separate from the chain above and uses the owner's name, so it runs
        ' whatever form was passed to Inizializza.
        If Me.Owner.Name = "Form_SchedaVeicoloCliente" Then
            CType(Me.Owner, Form_SchedaVeicoloCliente).AggiornaDataScadenza(intID, strAggData, numRigaDg)
            CType(Me.Owner, Form_SchedaVeicoloCliente).ColoraDateScadenzeAuto()
        End If

        Me.Close()

    End Sub

    Public Sub SQL_ModificaDataSaldoTotNelDoc()

        Dim strSQL As String

        ' The date is passed as a parameter in ISO form from FormattaDataISO; Nothing is saved as
        ' a database null.
        strSQL = "UPDATE TabDocumenti SET " & _
        "[DataSaldoDoc] = @DataSaldoDoc " & _
        " WHERE IDDocumento = '" & intIDDocAttivo & "'"

        Using strConn As New SqlConnection(strConnServer())
            Dim cmdUpd As New SqlCommand(strSQL, strConn)

            If strAggData Is Nothing Then
                cmdUpd.Parameters.AddWithValue("@DataSaldoDoc", DBNull.Value)
            Else
                cmdUpd.Parameters.AddWithValue("@DataSaldoDoc", FormattaDataISO(CDate(strAggData)))
            End If

            Try
                strConn.Open()
                cmdUpd.ExecuteNonQuery()
                strConn.Close()
            Catch ex As Exception
                ' A failed update is only shown in a message box, so btnConferma still copies the
                ' date into the owner form and closes.
                MessageBox.Show(ex.Message)
            End Try

        End Using

    End Sub

    Private Sub FrmAggDataSaldoDoc_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class

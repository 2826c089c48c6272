Imports ObveVik.VariabiliGlobali
Imports System.ComponentModel
Imports System.Data.OleDb
Partial Public Class Form_SchedaVeicoloCliente
    Inherits System.Windows.Forms.Form

#Region "Dichiarazione Variabili"

    Dim registra As Boolean = True
    'Inizializzo le variabili cobn la data corrente 
    Dim giornoCorr As Integer = Convert.ToInt32(DataNow.Day)
    ''' <summary>
    ''' Field initializers run once per instance, before the constructor body, so month and year
    ''' hold DataNow's values at form creation.
    ''' </summary>
    Dim intMeseCorr As Integer = DataNow.Month
    Dim intAnnoCorr As Integer = DataNow.Year

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed components are released only on an explicit dispose, and components stays
            ' Nothing when no container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally lets the base form clean up even if components.Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form

End Class

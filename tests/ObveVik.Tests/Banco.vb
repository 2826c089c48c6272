Imports System.Data.SqlClient
Imports System.IO
Imports System.Windows.Forms
Imports System.Xml

' The tests share one database (the SQL Server stand-in started by tests/run-tests.sh) and the
' program's global state, so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The test bench: gives the program its settings (the runner does not load the program's
''' config file under Mono), and reads and writes the test database with the program's own
''' connection string, to prepare rows before a job runs and to look at what it wrote.
''' </summary>
Public Module Banco

    Private _pronto As Boolean

    ''' <summary>
    ''' Loads the applicationSettings of ObveVik.exe.config into My.Settings, once. Each call also
    ''' gives the test's thread the message-loop context the program's UI thread has, so the
    ''' windows' Await continuations come back to it as in the program.
    ''' </summary>
    Public Sub Prepara()
        If Not TypeOf Threading.SynchronizationContext.Current Is WindowsFormsSynchronizationContext Then
            Threading.SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        End If
        If _pronto Then Return
        Dim doc As New XmlDocument()
        doc.Load(Path.Combine(Path.GetDirectoryName(GetType(Banco).Assembly.Location), "ObveVik.exe.config"))
        For Each nodo As XmlNode In doc.SelectNodes("//applicationSettings/*/setting")
            ObveVik.My.MySettings.Default(nodo.Attributes("name").Value) = nodo.SelectSingleNode("value").InnerText
        Next
        _pronto = True
    End Sub

    Public Function Scalare(sql As String) As Object
        Prepara()
        Using cn As New SqlConnection(ObveVik.DB_connessione.strConnServer())
            cn.Open()
            Return New SqlCommand(sql, cn).ExecuteScalar()
        End Using
    End Function

    Public Sub Esegui(sql As String)
        Prepara()
        Using cn As New SqlConnection(ObveVik.DB_connessione.strConnServer())
            cn.Open()
            Dim cmd As New SqlCommand(sql, cn)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Public Function Conta(tabella As String, Optional condizione As String = "1 = 1") As Integer
        Return CInt(Scalare("SELECT COUNT(*) FROM " & tabella & " WHERE " & condizione))
    End Function

End Module

''' <summary>
''' While alive, answers every message box the program opens on this thread with the given
''' result and keeps its text, so a job that asks or informs runs to its end and the test can
''' read what the user would have been told.
''' </summary>
Public Class RispostaAiMessaggi
    Implements IDisposable

    Public ReadOnly Messaggi As New List(Of String)
    Private ReadOnly _risposta As DialogResult
    Private WithEvents _timer As New Timer With {.Interval = 150}

    Public Sub New(Optional risposta As DialogResult = DialogResult.OK)
        Banco.Prepara()
        _risposta = risposta
        _timer.Start()
    End Sub

    Private Sub _timer_Tick(sender As Object, e As EventArgs) Handles _timer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not f.GetType().FullName.Contains("MessageBox") Then Continue For
            Dim campo = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Messaggi.Add(If(campo IsNot Nothing, CStr(campo.GetValue(f)), f.Text))
            f.DialogResult = _risposta
            f.Close()
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _timer.Stop()
        _timer.Dispose()
    End Sub
End Class

' Client-side SOAP proxy: each web method is called either synchronously, blocking on Invoke until
' the response arrives, or asynchronously through InvokeAsync, with the outcome delivered later as
' a Completed event. Arguments go out as an object array in the same order as the method's
' parameters, and the first element of the returned array is cast back to the declared return
' type. Each asynchronous operation shares one cached callback field per operation, created on its
' first use and reused afterwards. A caller must attach a handler to the matching Completed event
' before starting the Async call, because a completion with no subscribers is dropped silently.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSSincrEmpty
    
    Partial Public Class Service1
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion events a caller subscribes to; the argument each one carries is set by its
        ''' named handler delegate type.
        ''' </summary>
        Public Event SQL_UPDATE_InUTENTICompleted As SQL_UPDATE_InUTENTICompletedEventHandler
        
        Public Event sql_InsertInTabRisorsePlanningCompleted As sql_InsertInTabRisorsePlanningCompletedEventHandler
        
        Public Event sql_UpdateInTabRisorsePlanningCompleted As sql_UpdateInTabRisorsePlanningCompletedEventHandler
        
        Public Event sql_UpdateInTabPlanningCompleted As sql_UpdateInTabPlanningCompletedEventHandler
        
        Public Event sql_InsertInTabTabPlanningCompleted As sql_InsertInTabTabPlanningCompletedEventHandler
        
        Public Event SQL_Registra_ARTICOLOCompleted As SQL_Registra_ARTICOLOCompletedEventHandler
        
        Public Event Ins_TabRatePagamentiCompleted As Ins_TabRatePagamentiCompletedEventHandler
        
        Public Event Ins_TabModalitàPagamentoCompleted As Ins_TabModalitàPagamentoCompletedEventHandler
        
        Public Event Upd_TabModalitaPagamentoCompleted As Upd_TabModalitaPagamentoCompletedEventHandler
        
        ''' <summary>
        ''' The SOAP action URI and both namespaces must match the service's definition, and
        ''' Wrapped/Literal wraps the parameters in an element named after the method, so renaming
        ''' the method string breaks the call.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IDLicenza", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IDLicenza() As String
            ' New Object(-1) {} has upper bound -1, which is a zero-length array: the request
            ' carries no parameters. On a server fault the synchronous call throws instead of
            ' returning.
            Dim results() As Object = Me.Invoke("IDLicenza", New Object(-1) {})
            ' The response is deserialized into an object array whose element 0 is the return
            ' value; a missing value converts to Nothing here rather than failing.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub IDLicenzaAsync()
            ' With no state supplied, Nothing is passed, so handlers cannot tell apart concurrent
            ' calls started through this overload.
            Me.IDLicenzaAsync(Nothing)
        End Sub
        
        Public Overloads Sub IDLicenzaAsync(ByVal userState As Object)
            ' The callback delegate is created on the first asynchronous call only and cached in
            ' the field, so later calls reuse the same instance instead of allocating a new one
            ' each time.
            If (Me.IDLicenzaOperationCompleted Is Nothing) Then
                Me.IDLicenzaOperationCompleted = AddressOf Me.OnIDLicenzaOperationCompleted
            End If
            ' InvokeAsync returns at once; the result, an error or a cancellation arrives later
            ' through the cached callback, together with the userState given here.
            Me.InvokeAsync("IDLicenza", New Object(-1) {}, Me.IDLicenzaOperationCompleted, userState)
        End Sub
        
        Private Sub OnIDLicenzaOperationCompleted(ByVal arg As Object)
            ' The check on the event's backing field skips building the argument object when no
            ' handler is attached, so with no subscribers the result is discarded.
            If (Not (Me.IDLicenzaCompletedEvent) Is Nothing) Then
                ' The library always passes an InvokeCompletedEventArgs to this callback, so the
                ' cast from Object holds.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded unchanged, so a handler
                ' must inspect Error and Cancelled before relying on the result.
                RaiseEvent IDLicenzaCompleted(Me, New IDLicenzaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/_DBHOST_", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function _DBHOST_() As String
            ' Same no-argument string call as above, bound to its own action name and result
            ' element.
            Dim results() As Object = Me.Invoke("_DBHOST_", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub _DBHOST_Async()
            Me._DBHOST_Async(Nothing)
        End Sub
        
        Public Overloads Sub _DBHOST_Async(ByVal userState As Object)
            ' Each operation keeps its own callback field, so the completions of different
            ' operations never share a handler.
            If (Me._DBHOST_OperationCompleted Is Nothing) Then
                Me._DBHOST_OperationCompleted = AddressOf Me.On_DBHOST_OperationCompleted
            End If
            Me.InvokeAsync("_DBHOST_", New Object(-1) {}, Me._DBHOST_OperationCompleted, userState)
        End Sub
        
        Private Sub On_DBHOST_OperationCompleted(ByVal arg As Object)
            If (Not (Me._DBHOST_CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised on the context the library uses to deliver the completion, with this
                ' proxy as the sender.
                RaiseEvent _DBHOST_Completed(Me, New _DBHOST_CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/_DBNAME_", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function _DBNAME_() As String
            ' An empty array again means the request body has only the wrapper element.
            Dim results() As Object = Me.Invoke("_DBNAME_", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub _DBNAME_Async()
            Me._DBNAME_Async(Nothing)
        End Sub
        
        Public Overloads Sub _DBNAME_Async(ByVal userState As Object)
            ' The lazy initialization repeats per operation; a new operation added here needs its
            ' own field and On…OperationCompleted routine to follow it.
            If (Me._DBNAME_OperationCompleted Is Nothing) Then
                Me._DBNAME_OperationCompleted = AddressOf Me.On_DBNAME_OperationCompleted
            End If
            Me.InvokeAsync("_DBNAME_", New Object(-1) {}, Me._DBNAME_OperationCompleted, userState)
        End Sub
        
        Private Sub On_DBNAME_OperationCompleted(ByVal arg As Object)
            If (Not (Me._DBNAME_CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent _DBNAME_Completed(Me, New _DBNAME_CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/_USER_", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function _USER_() As String
            ' The string returned is whatever element 0 of the response holds; no check or
            ' conversion beyond the cast is done.
            Dim results() As Object = Me.Invoke("_USER_", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub _USER_Async()
            Me._USER_Async(Nothing)
        End Sub
        
        Public Overloads Sub _USER_Async(ByVal userState As Object)
            ' Calling the Async method twice before the first finishes reuses the same callback;
            ' the userState argument is the only way to match each completion to its call.
            If (Me._USER_OperationCompleted Is Nothing) Then
                Me._USER_OperationCompleted = AddressOf Me.On_USER_OperationCompleted
            End If
            Me.InvokeAsync("_USER_", New Object(-1) {}, Me._USER_OperationCompleted, userState)
        End Sub
        
        Private Sub On_USER_OperationCompleted(ByVal arg As Object)
            If (Not (Me._USER_CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent _USER_Completed(Me, New _USER_CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/_PASS_", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function _PASS_() As String
            ' Like the other string getters, this blocks the calling thread for the whole round
            ' trip.
            Dim results() As Object = Me.Invoke("_PASS_", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub _PASS_Async()
            Me._PASS_Async(Nothing)
        End Sub
        
        Public Overloads Sub _PASS_Async(ByVal userState As Object)
            If (Me._PASS_OperationCompleted Is Nothing) Then
                Me._PASS_OperationCompleted = AddressOf Me.On_PASS_OperationCompleted
            End If
            ' Passing a userState object lets the handler of the matching Completed event
            ' recognise which request finished.
            Me.InvokeAsync("_PASS_", New Object(-1) {}, Me._PASS_OperationCompleted, userState)
        End Sub
        
        Private Sub On_PASS_OperationCompleted(ByVal arg As Object)
            If (Not (Me._PASS_CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent _PASS_Completed(Me, New _PASS_CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/_LoginSQL", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub _LoginSQL(ByVal dbname As String, ByVal dbhost As String, ByVal user As String, ByVal pass As String)
            ' The four values are sent in exactly this order; because the request follows the
            ' parameter list, reordering this array would send each value under the wrong
            ' parameter. The method returns nothing, so the result of Invoke is ignored.
            Me.Invoke("_LoginSQL", New Object() {dbname, dbhost, user, pass})
        End Sub
        
        Public Overloads Sub _LoginSQLAsync(ByVal dbname As String, ByVal dbhost As String, ByVal user As String, ByVal pass As String)
            ' Forwards all four arguments unchanged, adding only a Nothing user state.
            Me._LoginSQLAsync(dbname, dbhost, user, pass, Nothing)
        End Sub
        
        Public Overloads Sub _LoginSQLAsync(ByVal dbname As String, ByVal dbhost As String, ByVal user As String, ByVal pass As String, ByVal userState As Object)
            If (Me._LoginSQLOperationCompleted Is Nothing) Then
                Me._LoginSQLOperationCompleted = AddressOf Me.On_LoginSQLOperationCompleted
            End If
            ' The asynchronous request must build the array in the same order as the synchronous
            ' one above.
            Me.InvokeAsync("_LoginSQL", New Object() {dbname, dbhost, user, pass}, Me._LoginSQLOperationCompleted, userState)
        End Sub
        
        Private Sub On_LoginSQLOperationCompleted(ByVal arg As Object)
            If (Not (Me._LoginSQLCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' With no return value there are no Results to forward, so plain
                ' AsyncCompletedEventArgs carries only the error, cancellation flag and user
                ' state.
                RaiseEvent _LoginSQLCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/_DataSet", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function _DataSet(ByVal strCondizWhere As String, ByVal strTabName As String) As System.Data.DataSet
            ' The filter string comes first and the table name second; for example, the values "X"
            ' and "T" go out as strCondizWhere = "X" and strTabName = "T", and swapping them in
            ' the array would swap their meaning.
            Dim results() As Object = Me.Invoke("_DataSet", New Object() {strCondizWhere, strTabName})
            ' The response element is deserialized into a DataSet before the cast, so the caller
            ' receives a new object built from the XML, not a live database connection.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub _DataSetAsync(ByVal strCondizWhere As String, ByVal strTabName As String)
            Me._DataSetAsync(strCondizWhere, strTabName, Nothing)
        End Sub
        
        Public Overloads Sub _DataSetAsync(ByVal strCondizWhere As String, ByVal strTabName As String, ByVal userState As Object)
            If (Me._DataSetOperationCompleted Is Nothing) Then
                Me._DataSetOperationCompleted = AddressOf Me.On_DataSetOperationCompleted
            End If
            ' Same argument order as the synchronous call; the results reach the handler through
            ' _DataSetCompletedEventArgs.
            Me.InvokeAsync("_DataSet", New Object() {strCondizWhere, strTabName}, Me._DataSetOperationCompleted, userState)
        End Sub
        
        Private Sub On_DataSetOperationCompleted(ByVal arg As Object)
            If (Not (Me._DataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event arguments carry the raw Results array, from which the handler reads
                ' the DataSet.
                RaiseEvent _DataSetCompleted(Me, New _DataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/_DataSetListini", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function _DataSetListini(ByVal strCondizWhere As String, ByVal strTabName As String) As System.Data.DataSet
            ' Same shape as _DataSet, sent under a different action name, so the two are separate
            ' calls on the server.
            Dim results() As Object = Me.Invoke("_DataSetListini", New Object() {strCondizWhere, strTabName})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub _DataSetListiniAsync(ByVal strCondizWhere As String, ByVal strTabName As String)
            Me._DataSetListiniAsync(strCondizWhere, strTabName, Nothing)
        End Sub
        
        Public Overloads Sub _DataSetListiniAsync(ByVal strCondizWhere As String, ByVal strTabName As String, ByVal userState As Object)
            If (Me._DataSetListiniOperationCompleted Is Nothing) Then
                Me._DataSetListiniOperationCompleted = AddressOf Me.On_DataSetListiniOperationCompleted
            End If
            ' This operation has its own cached callback and its own completion event.
            Me.InvokeAsync("_DataSetListini", New Object() {strCondizWhere, strTabName}, Me._DataSetListiniOperationCompleted, userState)
        End Sub
        
        Private Sub On_DataSetListiniOperationCompleted(ByVal arg As Object)
            If (Not (Me._DataSetListiniCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent _DataSetListiniCompleted(Me, New _DataSetListiniCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/_DataSetAllDB", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function _DataSetAllDB(ByVal Comando As String, ByVal srcTableName As String) As System.Data.DataSet
            ' Comando and srcTableName are passed by position, in this order, under the wrapped
            ' element.
            Dim results() As Object = Me.Invoke("_DataSetAllDB", New Object() {Comando, srcTableName})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub _DataSetAllDBAsync(ByVal Comando As String, ByVal srcTableName As String)
            Me._DataSetAllDBAsync(Comando, srcTableName, Nothing)
        End Sub
        
        Public Overloads Sub _DataSetAllDBAsync(ByVal Comando As String, ByVal srcTableName As String, ByVal userState As Object)
            If (Me._DataSetAllDBOperationCompleted Is Nothing) Then
                Me._DataSetAllDBOperationCompleted = AddressOf Me.On_DataSetAllDBOperationCompleted
            End If
            ' Asynchronous counterpart with the same two arguments in the same order.
            Me.InvokeAsync("_DataSetAllDB", New Object() {Comando, srcTableName}, Me._DataSetAllDBOperationCompleted, userState)
        End Sub
        
        Private Sub On_DataSetAllDBOperationCompleted(ByVal arg As Object)
            If (Not (Me._DataSetAllDBCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent _DataSetAllDBCompleted(Me, New _DataSetAllDBCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/_sqlScalar_int", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function _sqlScalar_int(ByVal strComando As String) As Integer
            ' A single string argument goes out, and the return element is read back as an
            ' Integer.
            Dim results() As Object = Me.Invoke("_sqlScalar_int", New Object() {strComando})
            ' CType converts Nothing to 0 for an Integer, so an absent result is indistinguishable
            ' from a real zero.
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub _sqlScalar_intAsync(ByVal strComando As String)
            Me._sqlScalar_intAsync(strComando, Nothing)
        End Sub
        
        Public Overloads Sub _sqlScalar_intAsync(ByVal strComando As String, ByVal userState As Object)
            If (Me._sqlScalar_intOperationCompleted Is Nothing) Then
                Me._sqlScalar_intOperationCompleted = AddressOf Me.On_sqlScalar_intOperationCompleted
            End If
            ' Only the command string is sent; the integer result reaches the handler through
            ' _sqlScalar_intCompletedEventArgs.
            Me.InvokeAsync("_sqlScalar_int", New Object() {strComando}, Me._sqlScalar_intOperationCompleted, userState)
        End Sub
        
        Private Sub On_sqlScalar_intOperationCompleted(ByVal arg As Object)
            If (Not (Me._sqlScalar_intCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' As with the other operations, Error must be checked before the result is read,
                ' since a failed call still raises this event.
                RaiseEvent _sqlScalar_intCompleted(Me, New _sqlScalar_intCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace

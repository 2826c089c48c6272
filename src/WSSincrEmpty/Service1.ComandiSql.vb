' Exposes remote SOAP operations as typed client methods on Service1. Most take one command
' string; the category operations take a description and integer keys. Operations share one
' pattern. A synchronous method calls Invoke and unboxes the first result element. Two Async
' overloads exist, and the shorter one forwards Nothing as the user state. A private completion
' routine is handed to InvokeAsync, and it raises the matching Completed event once the request
' ends. The callback delegates live in per-operation fields and are created the first time an
' Async overload runs.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSSincrEmpty
    
    Partial Public Class Service1
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The attribute supplies the SOAP action and the request and response namespaces. Literal
        ''' use with Wrapped style sends the parameters as child elements of a wrapper element named
        ''' after the operation. Invoke reads this attribute from the method whose name it is given.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/sqlScalar_bit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function sqlScalar_bit(ByVal Comando As String) As Boolean
            ' Invoke blocks until the reply arrives. The string must match this method's own name,
            ' because the framework looks up the attribute and parameter list by that name, so
            ' renaming the method alone breaks the call. A SOAP fault or a transport failure
            ' surfaces here as an exception, never as a False result.
            Dim results() As Object = Me.Invoke("sqlScalar_bit", New Object() {Comando})
            ' Invoke returns the return value at index 0, followed by any out parameters. This
            ' operation has none, so only the first element is read. A Nothing element would
            ' convert to False, because Visual Basic maps Nothing to a value type's default.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as the user state. Calls started this way cannot be told apart by
        ''' UserState in the Completed event, nor singled out for cancellation.
        ''' </summary>
        Public Overloads Sub sqlScalar_bitAsync(ByVal Comando As String)
            Me.sqlScalar_bitAsync(Comando, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the request without blocking. userState is handed back untouched in the Completed
        ''' event, so callers can use it to match a reply to the call that produced it.
        ''' </summary>
        Public Overloads Sub sqlScalar_bitAsync(ByVal Comando As String, ByVal userState As Object)
            ' The delegate is built once and kept in the field, so later calls reuse it instead of
            ' allocating a new one. Removing the check changes allocation only, not behaviour.
            If (Me.sqlScalar_bitOperationCompleted Is Nothing) Then
                Me.sqlScalar_bitOperationCompleted = AddressOf Me.OnsqlScalar_bitOperationCompleted
            End If
            ' InvokeAsync returns at once and later calls the stored delegate with an
            ' InvokeCompletedEventArgs, normally on the synchronization context captured when the
            ' call started, such as a UI thread. A non-Nothing userState already used by a pending
            ' call is rejected, so concurrent calls need distinct state objects.
            Me.InvokeAsync("sqlScalar_bit", New Object() {Comando}, Me.sqlScalar_bitOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' arg is typed Object only to fit the callback delegate. It is the
        ''' InvokeCompletedEventArgs that InvokeAsync builds, which is why the CType below is a
        ''' plain cast.
        ''' </summary>
        Private Sub OnsqlScalar_bitOperationCompleted(ByVal arg As Object)
            ' sqlScalar_bitCompletedEvent is the backing field Visual Basic creates for the
            ' sqlScalar_bitCompleted event. When no handler is attached, the outcome, including
            ' any Error, is dropped without notice.
            If (Not (Me.sqlScalar_bitCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed through unchanged. When Error
                ' is set or Cancelled is true, Results carries no usable value, so handlers read
                ' the Boolean only after checking those two.
                RaiseEvent sqlScalar_bitCompleted(Me, New sqlScalar_bitCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same request pattern as sqlScalar_bit, with the operation name starting with an
        ''' underscore in the action, the Invoke string and the method name alike.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/_sqlScalar_dbl", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function _sqlScalar_dbl(ByVal Comando As String) As Double
            ' The operation name passed to Invoke must equal this method's name exactly, leading
            ' underscore included.
            Dim results() As Object = Me.Invoke("_sqlScalar_dbl", New Object() {Comando})
            ' The first element is unboxed as Double. A Nothing element would give 0 rather than
            ' an exception.
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' Forwards to the two-argument overload with Nothing as the user state, exactly like the
        ''' other operations.
        ''' </summary>
        Public Overloads Sub _sqlScalar_dblAsync(ByVal Comando As String)
            Me._sqlScalar_dblAsync(Comando, Nothing)
        End Sub
        
        Public Overloads Sub _sqlScalar_dblAsync(ByVal Comando As String, ByVal userState As Object)
            ' Lazily creates and caches the completion delegate for _sqlScalar_dbl, shared by
            ' every later asynchronous call on this instance.
            If (Me._sqlScalar_dblOperationCompleted Is Nothing) Then
                Me._sqlScalar_dblOperationCompleted = AddressOf Me.On_sqlScalar_dblOperationCompleted
            End If
            ' The name here must stay identical to the one in _sqlScalar_dbl's Invoke call, since
            ' both resolve the same SOAP metadata.
            Me.InvokeAsync("_sqlScalar_dbl", New Object() {Comando}, Me._sqlScalar_dblOperationCompleted, userState)
        End Sub
        
        Private Sub On_sqlScalar_dblOperationCompleted(ByVal arg As Object)
            ' Skips raising when the _sqlScalar_dblCompleted event has no subscribers, so an error
            ' from this call is not rethrown anywhere.
            If (Not (Me._sqlScalar_dblCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Double result reaches subscribers through _sqlScalar_dblCompletedEventArgs,
                ' built from the raw Results array together with the error, cancellation flag and
                ' user state.
                RaiseEvent _sqlScalar_dblCompleted(Me, New _sqlScalar_dblCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same request pattern, returning Decimal.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/_sqlScalar_dec", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function _sqlScalar_dec(ByVal Comando As String) As Decimal
            Dim results() As Object = Me.Invoke("_sqlScalar_dec", New Object() {Comando})
            ' The value is read from the XML as decimal text, with no binary floating-point step
            ' on the client. For example, a reply of 0.1 unboxes to exactly 0.1D, and a Nothing
            ' element gives 0.
            Return CType(results(0),Decimal)
        End Function
        
        Public Overloads Sub _sqlScalar_decAsync(ByVal Comando As String)
            ' Nothing is forwarded as the user state.
            Me._sqlScalar_decAsync(Comando, Nothing)
        End Sub
        
        Public Overloads Sub _sqlScalar_decAsync(ByVal Comando As String, ByVal userState As Object)
            ' Caches the completion delegate on first use, as for the other operations.
            If (Me._sqlScalar_decOperationCompleted Is Nothing) Then
                Me._sqlScalar_decOperationCompleted = AddressOf Me.On_sqlScalar_decOperationCompleted
            End If
            ' The asynchronous and synchronous calls share the name _sqlScalar_dec, so both must
            ' be changed together.
            Me.InvokeAsync("_sqlScalar_dec", New Object() {Comando}, Me._sqlScalar_decOperationCompleted, userState)
        End Sub
        
        Private Sub On_sqlScalar_decOperationCompleted(ByVal arg As Object)
            ' Without subscribers, the outcome is discarded.
            If (Not (Me._sqlScalar_decCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Decimal result travels inside _sqlScalar_decCompletedEventArgs, built from
                ' invokeArgs.Results.
                RaiseEvent _sqlScalar_decCompleted(Me, New _sqlScalar_decCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This operation returns nothing. Success is shown only by Invoke returning without an
        ''' exception.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UpdateQuery", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub UpdateQuery(ByVal Comando As String)
            ' The result array from Invoke is ignored, because the Sub has no return value or out
            ' parameters to unpack.
            Me.Invoke("UpdateQuery", New Object() {Comando})
        End Sub
        
        ''' <summary>
        ''' Nothing is used as the user state.
        ''' </summary>
        Public Overloads Sub UpdateQueryAsync(ByVal Comando As String)
            Me.UpdateQueryAsync(Comando, Nothing)
        End Sub
        
        Public Overloads Sub UpdateQueryAsync(ByVal Comando As String, ByVal userState As Object)
            ' Caches the completion delegate on the first asynchronous call.
            If (Me.UpdateQueryOperationCompleted Is Nothing) Then
                Me.UpdateQueryOperationCompleted = AddressOf Me.OnUpdateQueryOperationCompleted
            End If
            ' The request goes out on a background path. Completion is reported only through
            ' UpdateQueryCompleted.
            Me.InvokeAsync("UpdateQuery", New Object() {Comando}, Me.UpdateQueryOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateQueryOperationCompleted(ByVal arg As Object)
            ' With no subscribers, a failure of the asynchronous update goes unnoticed by the
            ' caller.
            If (Not (Me.UpdateQueryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' There is no result to carry, so the plain AsyncCompletedEventArgs holding only
                ' Error, Cancelled and UserState is used, and invokeArgs.Results is dropped.
                RaiseEvent UpdateQueryCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as UpdateQuery but with its own SOAP action. Nothing is returned, and only an
        ''' exception signals failure.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UpdateSql", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub UpdateSql(ByVal Comando As String)
            Me.Invoke("UpdateSql", New Object() {Comando})
        End Sub
        
        ''' <summary>
        ''' Forwards with Nothing as the user state.
        ''' </summary>
        Public Overloads Sub UpdateSqlAsync(ByVal Comando As String)
            Me.UpdateSqlAsync(Comando, Nothing)
        End Sub
        
        Public Overloads Sub UpdateSqlAsync(ByVal Comando As String, ByVal userState As Object)
            ' The delegate is created once per instance and then reused.
            If (Me.UpdateSqlOperationCompleted Is Nothing) Then
                Me.UpdateSqlOperationCompleted = AddressOf Me.OnUpdateSqlOperationCompleted
            End If
            ' The name must match the UpdateSql method and its Invoke call.
            Me.InvokeAsync("UpdateSql", New Object() {Comando}, Me.UpdateSqlOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateSqlOperationCompleted(ByVal arg As Object)
            ' The Completed event is raised only if it has handlers. Otherwise errors are lost.
            If (Not (Me.UpdateSqlCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' As with UpdateQuery, only error, cancellation and user state are reported.
                RaiseEvent UpdateSqlCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Another result-less operation taking one command string, sent under its own SOAP action
        ''' with a leading underscore.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/_sql_comando", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub _sql_comando(ByVal Comando As String)
            ' The returned array is not read. Failure arrives only as an exception from Invoke.
            Me.Invoke("_sql_comando", New Object() {Comando})
        End Sub
        
        ''' <summary>
        ''' Shorthand with Nothing as the user state.
        ''' </summary>
        Public Overloads Sub _sql_comandoAsync(ByVal Comando As String)
            Me._sql_comandoAsync(Comando, Nothing)
        End Sub
        
        Public Overloads Sub _sql_comandoAsync(ByVal Comando As String, ByVal userState As Object)
            ' Caches the callback delegate the first time an asynchronous call is made.
            If (Me._sql_comandoOperationCompleted Is Nothing) Then
                Me._sql_comandoOperationCompleted = AddressOf Me.On_sql_comandoOperationCompleted
            End If
            ' Invoke and InvokeAsync must use the same name _sql_comando to resolve the same
            ' operation metadata.
            Me.InvokeAsync("_sql_comando", New Object() {Comando}, Me._sql_comandoOperationCompleted, userState)
        End Sub
        
        Private Sub On_sql_comandoOperationCompleted(ByVal arg As Object)
            ' Skips notification when nobody listens to _sql_comandoCompleted.
            If (Not (Me._sql_comandoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A Sub operation, so AsyncCompletedEventArgs without a result is enough.
                RaiseEvent _sql_comandoCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same request pattern, returning Single.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/_sqlScalar_snl", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function _sqlScalar_snl(ByVal Comando As String) As Single
            Dim results() As Object = Me.Invoke("_sqlScalar_snl", New Object() {Comando})
            ' The first element is unboxed as Single. A Nothing element would give 0.
            Return CType(results(0),Single)
        End Function
        
        Public Overloads Sub _sqlScalar_snlAsync(ByVal Comando As String)
            ' Nothing is forwarded as the user state.
            Me._sqlScalar_snlAsync(Comando, Nothing)
        End Sub
        
        Public Overloads Sub _sqlScalar_snlAsync(ByVal Comando As String, ByVal userState As Object)
            ' Caches the completion delegate on first use.
            If (Me._sqlScalar_snlOperationCompleted Is Nothing) Then
                Me._sqlScalar_snlOperationCompleted = AddressOf Me.On_sqlScalar_snlOperationCompleted
            End If
            ' The operation name must stay in step with the synchronous _sqlScalar_snl call.
            Me.InvokeAsync("_sqlScalar_snl", New Object() {Comando}, Me._sqlScalar_snlOperationCompleted, userState)
        End Sub
        
        Private Sub On_sqlScalar_snlOperationCompleted(ByVal arg As Object)
            ' No handlers means the result and any error are discarded.
            If (Not (Me._sqlScalar_snlCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Single result is carried by _sqlScalar_snlCompletedEventArgs, built from
                ' invokeArgs.Results.
                RaiseEvent _sqlScalar_snlCompleted(Me, New _sqlScalar_snlCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same pattern, but the result is a 64-bit Long. Values beyond Integer's range, such as
        ''' 3000000000, fit here but not in the Integer variants further down.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/_sqlScalar", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function _sqlScalar(ByVal Comando As String) As Long
            Dim results() As Object = Me.Invoke("_sqlScalar", New Object() {Comando})
            ' CType unboxes the first element as Long. A Nothing element would give 0.
            Return CType(results(0),Long)
        End Function
        
        Public Overloads Sub _sqlScalarAsync(ByVal Comando As String)
            ' Forwards with Nothing as the user state.
            Me._sqlScalarAsync(Comando, Nothing)
        End Sub
        
        Public Overloads Sub _sqlScalarAsync(ByVal Comando As String, ByVal userState As Object)
            ' The delegate field is filled once and reused.
            If (Me._sqlScalarOperationCompleted Is Nothing) Then
                Me._sqlScalarOperationCompleted = AddressOf Me.On_sqlScalarOperationCompleted
            End If
            ' The name must match _sqlScalar exactly, underscore included.
            Me.InvokeAsync("_sqlScalar", New Object() {Comando}, Me._sqlScalarOperationCompleted, userState)
        End Sub
        
        Private Sub On_sqlScalarOperationCompleted(ByVal arg As Object)
            ' Raises only when _sqlScalarCompleted has subscribers.
            If (Not (Me._sqlScalarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Long result is wrapped in _sqlScalarCompletedEventArgs together with error,
                ' cancellation and user state.
                RaiseEvent _sqlScalarCompleted(Me, New _sqlScalarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same pattern, returning String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/sqlScalar_str", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function sqlScalar_str(ByVal Comando As String) As String
            Dim results() As Object = Me.Invoke("sqlScalar_str", New Object() {Comando})
            ' String is a reference type, so a missing or nil element stays Nothing instead of
            ' becoming an empty string. Callers must allow for Nothing as well as "".
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub sqlScalar_strAsync(ByVal Comando As String)
            ' Nothing is used as the user state.
            Me.sqlScalar_strAsync(Comando, Nothing)
        End Sub
        
        Public Overloads Sub sqlScalar_strAsync(ByVal Comando As String, ByVal userState As Object)
            ' Caches the completion delegate on first use.
            If (Me.sqlScalar_strOperationCompleted Is Nothing) Then
                Me.sqlScalar_strOperationCompleted = AddressOf Me.OnsqlScalar_strOperationCompleted
            End If
            ' The same operation name as the synchronous sqlScalar_str call.
            Me.InvokeAsync("sqlScalar_str", New Object() {Comando}, Me.sqlScalar_strOperationCompleted, userState)
        End Sub
        
        Private Sub OnsqlScalar_strOperationCompleted(ByVal arg As Object)
            ' Without subscribers, the reply is dropped.
            If (Not (Me.sqlScalar_strCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The String result, possibly Nothing, is carried by
                ' sqlScalar_strCompletedEventArgs.
                RaiseEvent sqlScalar_strCompleted(Me, New sqlScalar_strCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same pattern, returning a 32-bit Integer under the _sqlScalar_intAllDB action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/_sqlScalar_intAllDB", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function _sqlScalar_intAllDB(ByVal Comando As String) As Integer
            Dim results() As Object = Me.Invoke("_sqlScalar_intAllDB", New Object() {Comando})
            ' Unboxed as Integer. A Nothing element would give 0.
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub _sqlScalar_intAllDBAsync(ByVal Comando As String)
            ' Forwards with Nothing as the user state.
            Me._sqlScalar_intAllDBAsync(Comando, Nothing)
        End Sub
        
        Public Overloads Sub _sqlScalar_intAllDBAsync(ByVal Comando As String, ByVal userState As Object)
            ' The delegate is created once per instance.
            If (Me._sqlScalar_intAllDBOperationCompleted Is Nothing) Then
                Me._sqlScalar_intAllDBOperationCompleted = AddressOf Me.On_sqlScalar_intAllDBOperationCompleted
            End If
            ' The name must match _sqlScalar_intAllDB in both the method and its Invoke call.
            Me.InvokeAsync("_sqlScalar_intAllDB", New Object() {Comando}, Me._sqlScalar_intAllDBOperationCompleted, userState)
        End Sub
        
        Private Sub On_sqlScalar_intAllDBOperationCompleted(ByVal arg As Object)
            ' Raises only when handlers are attached. Otherwise errors are lost.
            If (Not (Me._sqlScalar_intAllDBCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Integer result travels in _sqlScalar_intAllDBCompletedEventArgs.
                RaiseEvent _sqlScalar_intAllDBCompleted(Me, New _sqlScalar_intAllDBCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same pattern, returning String under the sqlScalar_strAllDB action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/sqlScalar_strAllDB", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function sqlScalar_strAllDB(ByVal Comando As String) As String
            Dim results() As Object = Me.Invoke("sqlScalar_strAllDB", New Object() {Comando})
            ' The result may be Nothing, as with sqlScalar_str.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub sqlScalar_strAllDBAsync(ByVal Comando As String)
            ' Nothing is forwarded as the user state.
            Me.sqlScalar_strAllDBAsync(Comando, Nothing)
        End Sub
        
        Public Overloads Sub sqlScalar_strAllDBAsync(ByVal Comando As String, ByVal userState As Object)
            ' Caches the callback delegate on first use.
            If (Me.sqlScalar_strAllDBOperationCompleted Is Nothing) Then
                Me.sqlScalar_strAllDBOperationCompleted = AddressOf Me.OnsqlScalar_strAllDBOperationCompleted
            End If
            ' Name kept identical to the synchronous call.
            Me.InvokeAsync("sqlScalar_strAllDB", New Object() {Comando}, Me.sqlScalar_strAllDBOperationCompleted, userState)
        End Sub
        
        Private Sub OnsqlScalar_strAllDBOperationCompleted(ByVal arg As Object)
            ' Skips raising when no one subscribed.
            If (Not (Me.sqlScalar_strAllDBCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The String result is passed on through sqlScalar_strAllDBCompletedEventArgs.
                RaiseEvent sqlScalar_strAllDBCompleted(Me, New sqlScalar_strAllDBCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same pattern, returning Integer under the _sqlScalar_intBelbeRel action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/_sqlScalar_intBelbeRel", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function _sqlScalar_intBelbeRel(ByVal Comando As String) As Integer
            Dim results() As Object = Me.Invoke("_sqlScalar_intBelbeRel", New Object() {Comando})
            ' Unboxed as Integer, with Nothing giving 0.
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub _sqlScalar_intBelbeRelAsync(ByVal Comando As String)
            ' Forwards with Nothing as the user state.
            Me._sqlScalar_intBelbeRelAsync(Comando, Nothing)
        End Sub
        
        Public Overloads Sub _sqlScalar_intBelbeRelAsync(ByVal Comando As String, ByVal userState As Object)
            ' The delegate is built once and reused.
            If (Me._sqlScalar_intBelbeRelOperationCompleted Is Nothing) Then
                Me._sqlScalar_intBelbeRelOperationCompleted = AddressOf Me.On_sqlScalar_intBelbeRelOperationCompleted
            End If
            ' The name must equal _sqlScalar_intBelbeRel, underscore included.
            Me.InvokeAsync("_sqlScalar_intBelbeRel", New Object() {Comando}, Me._sqlScalar_intBelbeRelOperationCompleted, userState)
        End Sub
        
        Private Sub On_sqlScalar_intBelbeRelOperationCompleted(ByVal arg As Object)
            ' Raises only when the event has handlers.
            If (Not (Me._sqlScalar_intBelbeRelCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Integer result is carried by _sqlScalar_intBelbeRelCompletedEventArgs.
                RaiseEvent _sqlScalar_intBelbeRelCompleted(Me, New _sqlScalar_intBelbeRelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same pattern, returning String under the sqlScalar_str_stringaConnCorrente action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/sqlScalar_str_stringaConnCorrente", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function sqlScalar_str_stringaConnCorrente(ByVal Comando As String) As String
            Dim results() As Object = Me.Invoke("sqlScalar_str_stringaConnCorrente", New Object() {Comando})
            ' A nil reply stays Nothing rather than "".
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub sqlScalar_str_stringaConnCorrenteAsync(ByVal Comando As String)
            ' Nothing is used as the user state.
            Me.sqlScalar_str_stringaConnCorrenteAsync(Comando, Nothing)
        End Sub
        
        Public Overloads Sub sqlScalar_str_stringaConnCorrenteAsync(ByVal Comando As String, ByVal userState As Object)
            ' Caches the completion delegate on first use.
            If (Me.sqlScalar_str_stringaConnCorrenteOperationCompleted Is Nothing) Then
                Me.sqlScalar_str_stringaConnCorrenteOperationCompleted = AddressOf Me.OnsqlScalar_str_stringaConnCorrenteOperationCompleted
            End If
            ' This long operation name must match the method name character for character.
            Me.InvokeAsync("sqlScalar_str_stringaConnCorrente", New Object() {Comando}, Me.sqlScalar_str_stringaConnCorrenteOperationCompleted, userState)
        End Sub
        
        Private Sub OnsqlScalar_str_stringaConnCorrenteOperationCompleted(ByVal arg As Object)
            ' Without subscribers, the outcome is discarded.
            If (Not (Me.sqlScalar_str_stringaConnCorrenteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The String result is wrapped in
                ' sqlScalar_str_stringaConnCorrenteCompletedEventArgs.
                RaiseEvent sqlScalar_str_stringaConnCorrenteCompleted(Me, New sqlScalar_str_stringaConnCorrenteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same pattern, returning Integer under the _sqlScalar_int_ConnCorrente action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/_sqlScalar_int_ConnCorrente", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function _sqlScalar_int_ConnCorrente(ByVal Comando As String) As Integer
            Dim results() As Object = Me.Invoke("_sqlScalar_int_ConnCorrente", New Object() {Comando})
            ' Unboxed as Integer, with Nothing giving 0.
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub _sqlScalar_int_ConnCorrenteAsync(ByVal Comando As String)
            ' Forwards with Nothing as the user state.
            Me._sqlScalar_int_ConnCorrenteAsync(Comando, Nothing)
        End Sub
        
        Public Overloads Sub _sqlScalar_int_ConnCorrenteAsync(ByVal Comando As String, ByVal userState As Object)
            ' The delegate is created once per instance.
            If (Me._sqlScalar_int_ConnCorrenteOperationCompleted Is Nothing) Then
                Me._sqlScalar_int_ConnCorrenteOperationCompleted = AddressOf Me.On_sqlScalar_int_ConnCorrenteOperationCompleted
            End If
            ' Name kept identical to the synchronous call.
            Me.InvokeAsync("_sqlScalar_int_ConnCorrente", New Object() {Comando}, Me._sqlScalar_int_ConnCorrenteOperationCompleted, userState)
        End Sub
        
        Private Sub On_sqlScalar_int_ConnCorrenteOperationCompleted(ByVal arg As Object)
            ' Raises only when handlers are attached.
            If (Not (Me._sqlScalar_int_ConnCorrenteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Integer result travels in _sqlScalar_int_ConnCorrenteCompletedEventArgs.
                RaiseEvent _sqlScalar_int_ConnCorrenteCompleted(Me, New _sqlScalar_int_ConnCorrenteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes three parameters and returns nothing. The XML serializer writes _command as an
        ''' untyped element, so its runtime type must be one the serializer can write, or the call
        ''' fails before sending.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CreateCommand", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub CreateCommand(ByVal queryString As String, ByVal _command As Object, ByVal NomeTabella As String)
            ' The array order must match the parameter order queryString, _command, NomeTabella,
            ' because the framework pairs the array elements with the parameters by position.
            Me.Invoke("CreateCommand", New Object() {queryString, _command, NomeTabella})
        End Sub
        
        Public Overloads Sub CreateCommandAsync(ByVal queryString As String, ByVal _command As Object, ByVal NomeTabella As String)
            ' Forwards all three arguments plus Nothing as the user state.
            Me.CreateCommandAsync(queryString, _command, NomeTabella, Nothing)
        End Sub
        
        Public Overloads Sub CreateCommandAsync(ByVal queryString As String, ByVal _command As Object, ByVal NomeTabella As String, ByVal userState As Object)
            ' Caches the completion delegate on first use.
            If (Me.CreateCommandOperationCompleted Is Nothing) Then
                Me.CreateCommandOperationCompleted = AddressOf Me.OnCreateCommandOperationCompleted
            End If
            ' The same three-element array, in the same order, as the synchronous call.
            Me.InvokeAsync("CreateCommand", New Object() {queryString, _command, NomeTabella}, Me.CreateCommandOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateCommandOperationCompleted(ByVal arg As Object)
            ' Skips raising when CreateCommandCompleted has no subscribers, so errors are then
            ' lost.
            If (Not (Me.CreateCommandCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A result-less operation, so only error, cancellation and user state are
                ' reported.
                RaiseEvent CreateCommandCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends a description and an integer key and returns nothing. Only an exception signals
        ''' failure.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Ins_DlgCategoriaArticoli", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub Ins_DlgCategoriaArticoli(ByVal strDescrizione As String, ByVal intIDAziendaCorrente As Integer)
            ' The Integer is boxed into the argument array. Element order must match the declared
            ' parameter order.
            Me.Invoke("Ins_DlgCategoriaArticoli", New Object() {strDescrizione, intIDAziendaCorrente})
        End Sub
        
        Public Overloads Sub Ins_DlgCategoriaArticoliAsync(ByVal strDescrizione As String, ByVal intIDAziendaCorrente As Integer)
            ' Forwards both arguments with Nothing as the user state.
            Me.Ins_DlgCategoriaArticoliAsync(strDescrizione, intIDAziendaCorrente, Nothing)
        End Sub
        
        Public Overloads Sub Ins_DlgCategoriaArticoliAsync(ByVal strDescrizione As String, ByVal intIDAziendaCorrente As Integer, ByVal userState As Object)
            ' The delegate is created once per instance.
            If (Me.Ins_DlgCategoriaArticoliOperationCompleted Is Nothing) Then
                Me.Ins_DlgCategoriaArticoliOperationCompleted = AddressOf Me.OnIns_DlgCategoriaArticoliOperationCompleted
            End If
            ' The argument array mirrors the synchronous call's order: description, then the
            ' integer key.
            Me.InvokeAsync("Ins_DlgCategoriaArticoli", New Object() {strDescrizione, intIDAziendaCorrente}, Me.Ins_DlgCategoriaArticoliOperationCompleted, userState)
        End Sub
        
        Private Sub OnIns_DlgCategoriaArticoliOperationCompleted(ByVal arg As Object)
            ' Raises only if handlers exist.
            If (Not (Me.Ins_DlgCategoriaArticoliCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' No result is returned, so AsyncCompletedEventArgs is enough.
                RaiseEvent Ins_DlgCategoriaArticoliCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends a description and two integer keys and returns nothing. The order of the two
        ''' Integers matters, since swapping them at a call site still compiles.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Upd_DlgCategoriaArticoli", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub Upd_DlgCategoriaArticoli(ByVal strDescrizione As String, ByVal intIDCategorie As Integer, ByVal intIDAziendaCorrente As Integer)
            ' The array order strDescrizione, intIDCategorie, intIDAziendaCorrente must match the
            ' parameter order.
            Me.Invoke("Upd_DlgCategoriaArticoli", New Object() {strDescrizione, intIDCategorie, intIDAziendaCorrente})
        End Sub
        
        Public Overloads Sub Upd_DlgCategoriaArticoliAsync(ByVal strDescrizione As String, ByVal intIDCategorie As Integer, ByVal intIDAziendaCorrente As Integer)
            ' Forwards all three arguments with Nothing as the user state.
            Me.Upd_DlgCategoriaArticoliAsync(strDescrizione, intIDCategorie, intIDAziendaCorrente, Nothing)
        End Sub
        
        Public Overloads Sub Upd_DlgCategoriaArticoliAsync(ByVal strDescrizione As String, ByVal intIDCategorie As Integer, ByVal intIDAziendaCorrente As Integer, ByVal userState As Object)
            ' Caches the completion delegate the first time this overload runs.
            If (Me.Upd_DlgCategoriaArticoliOperationCompleted Is Nothing) Then
                Me.Upd_DlgCategoriaArticoliOperationCompleted = AddressOf Me.OnUpd_DlgCategoriaArticoliOperationCompleted
            End If
            ' Same argument order as the synchronous call. The stored delegate is invoked when the
            ' request completes.
            Me.InvokeAsync("Upd_DlgCategoriaArticoli", New Object() {strDescrizione, intIDCategorie, intIDAziendaCorrente}, Me.Upd_DlgCategoriaArticoliOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace

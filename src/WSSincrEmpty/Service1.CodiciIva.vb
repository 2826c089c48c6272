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
        ''' Wraps each operation of the remote SOAP service in three parts. A blocking method packs
        ''' its arguments into an object array for Invoke and casts the first returned element. An
        ''' asynchronous overload pair queues the same request through InvokeAsync, and a private
        ''' handler turns the framework's InvokeCompletedEventArgs into a public Completed event.
        ''' Each operation keeps its completion callback in its own field, created on the first
        ''' asynchronous call and reused afterwards. The userState argument is the only link between
        ''' a request and its completion, because the class keeps no other per-call state.
        ''' </summary>
        Private Sub OnUpd_DlgCategoriaArticoliOperationCompleted(ByVal arg As Object)
            ' Is binds tighter than Not, so this reads as Not (event Is Nothing). The hidden
            ' Completed-event backing field is Nothing when no handler is attached, and then the
            ' completion, including any error it carries, is dropped without notice.
            If (Not (Me.Upd_DlgCategoriaArticoliCompletedEvent) Is Nothing) Then
                ' InvokeAsync always hands its callback an InvokeCompletedEventArgs, so this cast
                ' holds for every request queued through InvokeAsync in this class.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Only Error, Cancelled and UserState are forwarded. This operation returns
                ' nothing, so invokeArgs.Results is not passed on to subscribers.
                RaiseEvent Upd_DlgCategoriaArticoliCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' With Wrapped and Literal, the request body is one element named after the operation in
        ''' the tempuri namespace, and each VB parameter becomes a child element with the same name.
        ''' Renaming strDescrizione therefore changes the XML that is sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Ins_DlgCategoriaCliente", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub Ins_DlgCategoriaCliente(ByVal strDescrizione As String)
            ' Invoke blocks until the reply arrives. A server fault comes back as a SoapException
            ' and a transport failure as a WebException, thrown from here to the caller.
            Me.Invoke("Ins_DlgCategoriaCliente", New Object() {strDescrizione})
        End Sub
        
        ''' <summary>
        ''' Convenience overload: it passes Nothing as userState, so the completion cannot be told
        ''' apart from other pending calls of this operation, and CancelAsync cannot target it.
        ''' </summary>
        Public Overloads Sub Ins_DlgCategoriaClienteAsync(ByVal strDescrizione As String)
            Me.Ins_DlgCategoriaClienteAsync(strDescrizione, Nothing)
        End Sub
        
        ''' <summary>
        ''' The userState passed here returns unchanged in the Completed event and is the key
        ''' CancelAsync uses. Distinct pending calls need distinct non-null userState values.
        ''' </summary>
        Public Overloads Sub Ins_DlgCategoriaClienteAsync(ByVal strDescrizione As String, ByVal userState As Object)
            ' The callback field starts as Nothing and is filled on the first asynchronous call
            ' only, so every later call reuses the same delegate.
            If (Me.Ins_DlgCategoriaClienteOperationCompleted Is Nothing) Then
                Me.Ins_DlgCategoriaClienteOperationCompleted = AddressOf Me.OnIns_DlgCategoriaClienteOperationCompleted
            End If
            ' InvokeAsync returns at once. The callback is posted back to the synchronization
            ' context that is current here, which is the UI thread when the call starts from a
            ' form.
            Me.InvokeAsync("Ins_DlgCategoriaCliente", New Object() {strDescrizione}, Me.Ins_DlgCategoriaClienteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for the category insert. It follows the same shape as the other void
        ''' operations and raises plain AsyncCompletedEventArgs.
        ''' </summary>
        Private Sub OnIns_DlgCategoriaClienteOperationCompleted(ByVal arg As Object)
            If (Not (Me.Ins_DlgCategoriaClienteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Ins_DlgCategoriaClienteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The SoapAction string must match what the service publishes for this operation, or the
        ''' server rejects the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Upd_DlgCategoriaCliente", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub Upd_DlgCategoriaCliente(ByVal strDescrizione As String, ByVal intIDCategorie As Integer)
            ' Array order must follow the parameter order of the declaration: description first,
            ' identifier second. For example, ("Privati", 3) is sent as strDescrizione="Privati",
            ' intIDCategorie=3.
            Me.Invoke("Upd_DlgCategoriaCliente", New Object() {strDescrizione, intIDCategorie})
        End Sub
        
        ''' <summary>
        ''' Delegates with a Nothing userState, like every single-argument-shorter overload in this
        ''' class.
        ''' </summary>
        Public Overloads Sub Upd_DlgCategoriaClienteAsync(ByVal strDescrizione As String, ByVal intIDCategorie As Integer)
            Me.Upd_DlgCategoriaClienteAsync(strDescrizione, intIDCategorie, Nothing)
        End Sub
        
        ''' <summary>
        ''' The argument array built here must keep the same order as in the blocking
        ''' Upd_DlgCategoriaCliente, since both send the same operation name.
        ''' </summary>
        Public Overloads Sub Upd_DlgCategoriaClienteAsync(ByVal strDescrizione As String, ByVal intIDCategorie As Integer, ByVal userState As Object)
            If (Me.Upd_DlgCategoriaClienteOperationCompleted Is Nothing) Then
                Me.Upd_DlgCategoriaClienteOperationCompleted = AddressOf Me.OnUpd_DlgCategoriaClienteOperationCompleted
            End If
            ' Two parameters are packed. A swapped order would still serialize, because each value
            ' goes under its own element name, but the types would no longer match the declared
            ' order expected by Invoke.
            Me.InvokeAsync("Upd_DlgCategoriaCliente", New Object() {strDescrizione, intIDCategorie}, Me.Upd_DlgCategoriaClienteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' No result is carried forward, so a subscriber learns only whether the update failed or
        ''' was cancelled.
        ''' </summary>
        Private Sub OnUpd_DlgCategoriaClienteOperationCompleted(ByVal arg As Object)
            If (Not (Me.Upd_DlgCategoriaClienteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Upd_DlgCategoriaClienteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a whole DataSet, which the XML serializer rebuilds from the schema and rows sent
        ''' in the reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SQL_DSTabellaCodiciIva", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SQL_DSTabellaCodiciIva(ByVal strIDCodiceIva As String) As System.Data.DataSet
            ' results holds the deserialized return value at index 0. A void operation would
            ' produce an empty array and is never indexed.
            Dim results() As Object = Me.Invoke("SQL_DSTabellaCodiciIva", New Object() {strIDCodiceIva})
            ' If the service returns no DataSet, results(0) is Nothing and the cast gives Nothing,
            ' so callers must check before reading Tables.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Single-argument form of the DataSet request, with no way to cancel it or match it to one
        ''' specific caller.
        ''' </summary>
        Public Overloads Sub SQL_DSTabellaCodiciIvaAsync(ByVal strIDCodiceIva As String)
            Me.SQL_DSTabellaCodiciIvaAsync(strIDCodiceIva, Nothing)
        End Sub
        
        ''' <summary>
        ''' The field SQL_DSTabellaCodiciIvaOperationCompleted is shared by every asynchronous call
        ''' of this operation on this client instance.
        ''' </summary>
        Public Overloads Sub SQL_DSTabellaCodiciIvaAsync(ByVal strIDCodiceIva As String, ByVal userState As Object)
            If (Me.SQL_DSTabellaCodiciIvaOperationCompleted Is Nothing) Then
                Me.SQL_DSTabellaCodiciIvaOperationCompleted = AddressOf Me.OnSQL_DSTabellaCodiciIvaOperationCompleted
            End If
            ' The reply DataSet is not returned here. It reaches subscribers only through the
            ' typed event arguments built in the completion handler.
            Me.InvokeAsync("SQL_DSTabellaCodiciIva", New Object() {strIDCodiceIva}, Me.SQL_DSTabellaCodiciIvaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Unlike the void operations, this handler forwards the raw Results array so the typed
        ''' event arguments can expose the DataSet.
        ''' </summary>
        Private Sub OnSQL_DSTabellaCodiciIvaOperationCompleted(ByVal arg As Object)
            If (Not (Me.SQL_DSTabellaCodiciIvaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' invokeArgs.Results is passed whole, and the typed arguments class is responsible
                ' for taking element 0 from it.
                RaiseEvent SQL_DSTabellaCodiciIvaCompleted(Me, New SQL_DSTabellaCodiciIvaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes two strings and returns a Boolean, sent in the order strCodIVA, then
        ''' strIDCodiceIva.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SQL_VerEsistenzaCodiceIva", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SQL_VerEsistenzaCodiceIva(ByVal strCodIVA As String, ByVal strIDCodiceIva As String) As Boolean
            ' Both strings go out in declaration order. A Nothing string is serialized as an
            ' absent element rather than as an empty one.
            Dim results() As Object = Me.Invoke("SQL_VerEsistenzaCodiceIva", New Object() {strCodIVA, strIDCodiceIva})
            ' CType on an Object Nothing yields False for Boolean, so a missing return element
            ' reads as False, not as an error.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Shortcut overload that uses Nothing for userState.
        ''' </summary>
        Public Overloads Sub SQL_VerEsistenzaCodiceIvaAsync(ByVal strCodIVA As String, ByVal strIDCodiceIva As String)
            Me.SQL_VerEsistenzaCodiceIvaAsync(strCodIVA, strIDCodiceIva, Nothing)
        End Sub
        
        ''' <summary>
        ''' As with every asynchronous overload here, the method returns before the service answers,
        ''' so the Boolean is only available in the Completed event.
        ''' </summary>
        Public Overloads Sub SQL_VerEsistenzaCodiceIvaAsync(ByVal strCodIVA As String, ByVal strIDCodiceIva As String, ByVal userState As Object)
            If (Me.SQL_VerEsistenzaCodiceIvaOperationCompleted Is Nothing) Then
                Me.SQL_VerEsistenzaCodiceIvaOperationCompleted = AddressOf Me.OnSQL_VerEsistenzaCodiceIvaOperationCompleted
            End If
            ' The callback registered here runs once per request, after success, failure or
            ' cancellation alike.
            Me.InvokeAsync("SQL_VerEsistenzaCodiceIva", New Object() {strCodIVA, strIDCodiceIva}, Me.SQL_VerEsistenzaCodiceIvaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Check Error before reading the Boolean result, because on failure Results carries no
        ''' valid value.
        ''' </summary>
        Private Sub OnSQL_VerEsistenzaCodiceIvaOperationCompleted(ByVal arg As Object)
            If (Not (Me.SQL_VerEsistenzaCodiceIvaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Results array is forwarded so the typed arguments class can expose the
                ' Boolean to subscribers.
                RaiseEvent SQL_VerEsistenzaCodiceIvaCompleted(Me, New SQL_VerEsistenzaCodiceIvaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' A Decimal is sent as an xsd:decimal literal, so a value such as 22.00 goes out exactly,
        ''' with no floating-point rounding.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SQL_RicavaIDDaAliqIva_InImportArticoli", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SQL_RicavaIDDaAliqIva_InImportArticoli(ByVal valAliqIva As Decimal) As Integer
            ' The single Decimal argument is the only element of the request array.
            Dim results() As Object = Me.Invoke("SQL_RicavaIDDaAliqIva_InImportArticoli", New Object() {valAliqIva})
            ' An Object Nothing converts to 0 under CType, so callers cannot tell a missing value
            ' from an identifier of 0.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Delegates to the userState overload with Nothing.
        ''' </summary>
        Public Overloads Sub SQL_RicavaIDDaAliqIva_InImportArticoliAsync(ByVal valAliqIva As Decimal)
            Me.SQL_RicavaIDDaAliqIva_InImportArticoliAsync(valAliqIva, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily binds the completion delegate for this operation once, then queues the request.
        ''' </summary>
        Public Overloads Sub SQL_RicavaIDDaAliqIva_InImportArticoliAsync(ByVal valAliqIva As Decimal, ByVal userState As Object)
            If (Me.SQL_RicavaIDDaAliqIva_InImportArticoliOperationCompleted Is Nothing) Then
                Me.SQL_RicavaIDDaAliqIva_InImportArticoliOperationCompleted = AddressOf Me.OnSQL_RicavaIDDaAliqIva_InImportArticoliOperationCompleted
            End If
            ' Sends the same operation name as the blocking method, so both paths reach one server
            ' operation.
            Me.InvokeAsync("SQL_RicavaIDDaAliqIva_InImportArticoli", New Object() {valAliqIva}, Me.SQL_RicavaIDDaAliqIva_InImportArticoliOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Builds typed completion arguments from the framework result, but only when a subscriber
        ''' exists.
        ''' </summary>
        Private Sub OnSQL_RicavaIDDaAliqIva_InImportArticoliOperationCompleted(ByVal arg As Object)
            If (Not (Me.SQL_RicavaIDDaAliqIva_InImportArticoliCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is passed through untouched, so index 0 holds the Integer the blocking
                ' method would have returned.
                RaiseEvent SQL_RicavaIDDaAliqIva_InImportArticoliCompleted(Me, New SQL_RicavaIDDaAliqIva_InImportArticoliCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same Decimal-to-Integer signature as the operation above but a different SOAP operation
        ''' name, so the two cannot be swapped by changing only the method body.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SQL_RicavaIDCodIvaDaAliqIva", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SQL_RicavaIDCodIvaDaAliqIva(ByVal valAliqIva As Decimal) As Integer
            ' The Decimal is wrapped in a one-element array for Invoke.
            Dim results() As Object = Me.Invoke("SQL_RicavaIDCodIvaDaAliqIva", New Object() {valAliqIva})
            ' A Nothing result converts to 0 here as well.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Single-argument asynchronous form without userState.
        ''' </summary>
        Public Overloads Sub SQL_RicavaIDCodIvaDaAliqIvaAsync(ByVal valAliqIva As Decimal)
            Me.SQL_RicavaIDCodIvaDaAliqIvaAsync(valAliqIva, Nothing)
        End Sub
        
        ''' <summary>
        ''' Pending calls of this operation share one callback delegate and are told apart only by
        ''' userState.
        ''' </summary>
        Public Overloads Sub SQL_RicavaIDCodIvaDaAliqIvaAsync(ByVal valAliqIva As Decimal, ByVal userState As Object)
            If (Me.SQL_RicavaIDCodIvaDaAliqIvaOperationCompleted Is Nothing) Then
                Me.SQL_RicavaIDCodIvaDaAliqIvaOperationCompleted = AddressOf Me.OnSQL_RicavaIDCodIvaDaAliqIvaOperationCompleted
            End If
            Me.InvokeAsync("SQL_RicavaIDCodIvaDaAliqIva", New Object() {valAliqIva}, Me.SQL_RicavaIDCodIvaDaAliqIvaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Mirrors the other typed handlers: no subscriber means the result is dropped.
        ''' </summary>
        Private Sub OnSQL_RicavaIDCodIvaDaAliqIvaOperationCompleted(ByVal arg As Object)
            If (Not (Me.SQL_RicavaIDCodIvaDaAliqIvaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SQL_RicavaIDCodIvaDaAliqIvaCompleted(Me, New SQL_RicavaIDCodIvaDaAliqIvaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no arguments, so the wrapped request element is sent with no children.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SQL_RicavaIDCodIvaPredef", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SQL_RicavaIDCodIvaPredef() As Integer
            ' New Object(-1) {} has an upper bound of -1, which gives a zero-length array, so the
            ' service receives no parameters.
            Dim results() As Object = Me.Invoke("SQL_RicavaIDCodIvaPredef", New Object(-1) {})
            ' Index 0 is the return value even with no inputs, because Invoke returns outputs and
            ' not inputs.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' The parameterless asynchronous form forwards Nothing as the only argument, which is the
        ''' userState.
        ''' </summary>
        Public Overloads Sub SQL_RicavaIDCodIvaPredefAsync()
            Me.SQL_RicavaIDCodIvaPredefAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is the sole parameter because the operation itself takes none.
        ''' </summary>
        Public Overloads Sub SQL_RicavaIDCodIvaPredefAsync(ByVal userState As Object)
            If (Me.SQL_RicavaIDCodIvaPredefOperationCompleted Is Nothing) Then
                Me.SQL_RicavaIDCodIvaPredefOperationCompleted = AddressOf Me.OnSQL_RicavaIDCodIvaPredefOperationCompleted
            End If
            ' The same zero-length array is sent asynchronously.
            Me.InvokeAsync("SQL_RicavaIDCodIvaPredef", New Object(-1) {}, Me.SQL_RicavaIDCodIvaPredefOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards Results so subscribers can read the Integer.
        ''' </summary>
        Private Sub OnSQL_RicavaIDCodIvaPredefOperationCompleted(ByVal arg As Object)
            If (Not (Me.SQL_RicavaIDCodIvaPredefCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SQL_RicavaIDCodIvaPredefCompleted(Me, New SQL_RicavaIDCodIvaPredefCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends one Integer and expects a Decimal back.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SQL_RicavaAliqIva", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SQL_RicavaAliqIva(ByVal intIDCodIva As Integer) As Decimal
            ' The Integer identifier is boxed into the request array.
            Dim results() As Object = Me.Invoke("SQL_RicavaAliqIva", New Object() {intIDCodIva})
            ' CType gives 0D for a Nothing result, so a missing value reads as a zero rate.
            Return CType(results(0),Decimal)
        End Function
        
        ''' <summary>
        ''' Delegates to the userState overload with Nothing.
        ''' </summary>
        Public Overloads Sub SQL_RicavaAliqIvaAsync(ByVal intIDCodIva As Integer)
            Me.SQL_RicavaAliqIvaAsync(intIDCodIva, Nothing)
        End Sub
        
        ''' <summary>
        ''' The completion delegate is created on the first call and cached for reuse.
        ''' </summary>
        Public Overloads Sub SQL_RicavaAliqIvaAsync(ByVal intIDCodIva As Integer, ByVal userState As Object)
            If (Me.SQL_RicavaAliqIvaOperationCompleted Is Nothing) Then
                Me.SQL_RicavaAliqIvaOperationCompleted = AddressOf Me.OnSQL_RicavaAliqIvaOperationCompleted
            End If
            Me.InvokeAsync("SQL_RicavaAliqIva", New Object() {intIDCodIva}, Me.SQL_RicavaAliqIvaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' A typed handler that forwards Results, matching the blocking method's Decimal return.
        ''' </summary>
        Private Sub OnSQL_RicavaAliqIvaOperationCompleted(ByVal arg As Object)
            If (Not (Me.SQL_RicavaAliqIvaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SQL_RicavaAliqIvaCompleted(Me, New SQL_RicavaAliqIvaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a String, so a missing result stays Nothing instead of becoming a default value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SQL_RicavaDescrIva", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SQL_RicavaDescrIva(ByVal intIDCodIva As Integer) As String
            ' The request array holds only the Integer identifier.
            Dim results() As Object = Me.Invoke("SQL_RicavaDescrIva", New Object() {intIDCodIva})
            ' The String cast passes Nothing through unchanged.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SQL_RicavaDescrIvaAsync(ByVal intIDCodIva As Integer)
            Me.SQL_RicavaDescrIvaAsync(intIDCodIva, Nothing)
        End Sub
        
        ''' <summary>
        ''' The pending call is identified for CancelAsync by userState alone.
        ''' </summary>
        Public Overloads Sub SQL_RicavaDescrIvaAsync(ByVal intIDCodIva As Integer, ByVal userState As Object)
            If (Me.SQL_RicavaDescrIvaOperationCompleted Is Nothing) Then
                Me.SQL_RicavaDescrIvaOperationCompleted = AddressOf Me.OnSQL_RicavaDescrIvaOperationCompleted
            End If
            Me.InvokeAsync("SQL_RicavaDescrIva", New Object() {intIDCodIva}, Me.SQL_RicavaDescrIvaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Subscribers receive the String via Results only when Error is Nothing.
        ''' </summary>
        Private Sub OnSQL_RicavaDescrIvaOperationCompleted(ByVal arg As Object)
            If (Not (Me.SQL_RicavaDescrIvaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SQL_RicavaDescrIvaCompleted(Me, New SQL_RicavaDescrIvaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The wire element for the argument is named intICIVA, taken from the parameter name
        ''' exactly as written.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DSDescrizioneIva", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DSDescrizioneIva(ByVal intICIVA As Integer) As String
            ' The parameter is sent under its own name, so renaming it changes the request XML.
            Dim results() As Object = Me.Invoke("DSDescrizioneIva", New Object() {intICIVA})
            ' A Nothing result returns Nothing to the caller.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub DSDescrizioneIvaAsync(ByVal intICIVA As Integer)
            Me.DSDescrizioneIvaAsync(intICIVA, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches the delegate on first use, then queues the request with the given userState.
        ''' </summary>
        Public Overloads Sub DSDescrizioneIvaAsync(ByVal intICIVA As Integer, ByVal userState As Object)
            If (Me.DSDescrizioneIvaOperationCompleted Is Nothing) Then
                Me.DSDescrizioneIvaOperationCompleted = AddressOf Me.OnDSDescrizioneIvaOperationCompleted
            End If
            Me.InvokeAsync("DSDescrizioneIva", New Object() {intICIVA}, Me.DSDescrizioneIvaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Typed completion for the String-returning operation.
        ''' </summary>
        Private Sub OnDSDescrizioneIvaOperationCompleted(ByVal arg As Object)
            If (Not (Me.DSDescrizioneIvaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DSDescrizioneIvaCompleted(Me, New DSDescrizioneIvaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a String and returns a Decimal. A Nothing argument is sent as an absent element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SQL_RecuperaAliqIvaDaCodIva", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SQL_RecuperaAliqIvaDaCodIva(ByVal strCodiceIva As String) As Decimal
            ' The single string is the only item in the argument array.
            Dim results() As Object = Me.Invoke("SQL_RecuperaAliqIvaDaCodIva", New Object() {strCodiceIva})
            ' A missing value converts to 0D, the same as in SQL_RicavaAliqIva.
            Return CType(results(0),Decimal)
        End Function
        
        Public Overloads Sub SQL_RecuperaAliqIvaDaCodIvaAsync(ByVal strCodiceIva As String)
            Me.SQL_RecuperaAliqIvaDaCodIvaAsync(strCodiceIva, Nothing)
        End Sub
        
        ''' <summary>
        ''' The asynchronous form of this operation has the same argument layout as the blocking
        ''' form.
        ''' </summary>
        Public Overloads Sub SQL_RecuperaAliqIvaDaCodIvaAsync(ByVal strCodiceIva As String, ByVal userState As Object)
            If (Me.SQL_RecuperaAliqIvaDaCodIvaOperationCompleted Is Nothing) Then
                Me.SQL_RecuperaAliqIvaDaCodIvaOperationCompleted = AddressOf Me.OnSQL_RecuperaAliqIvaDaCodIvaOperationCompleted
            End If
            Me.InvokeAsync("SQL_RecuperaAliqIvaDaCodIva", New Object() {strCodiceIva}, Me.SQL_RecuperaAliqIvaDaCodIvaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards Results for the Decimal value.
        ''' </summary>
        Private Sub OnSQL_RecuperaAliqIvaDaCodIvaOperationCompleted(ByVal arg As Object)
            If (Not (Me.SQL_RecuperaAliqIvaDaCodIvaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SQL_RecuperaAliqIvaDaCodIvaCompleted(Me, New SQL_RecuperaAliqIvaDaCodIvaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a string code and returns an Integer identifier.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SQL_RecuperaIdDaCodIva", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SQL_RecuperaIdDaCodIva(ByVal strCodiceIva As String) As Integer
            ' The request carries the string alone.
            Dim results() As Object = Me.Invoke("SQL_RecuperaIdDaCodIva", New Object() {strCodiceIva})
            ' A Nothing result converts to 0, which callers cannot tell apart from a real
            ' identifier of 0.
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub SQL_RecuperaIdDaCodIvaAsync(ByVal strCodiceIva As String)
            Me.SQL_RecuperaIdDaCodIvaAsync(strCodiceIva, Nothing)
        End Sub
        
        ''' <summary>
        ''' One shared callback per operation; userState distinguishes concurrent requests.
        ''' </summary>
        Public Overloads Sub SQL_RecuperaIdDaCodIvaAsync(ByVal strCodiceIva As String, ByVal userState As Object)
            If (Me.SQL_RecuperaIdDaCodIvaOperationCompleted Is Nothing) Then
                Me.SQL_RecuperaIdDaCodIvaOperationCompleted = AddressOf Me.OnSQL_RecuperaIdDaCodIvaOperationCompleted
            End If
            Me.InvokeAsync("SQL_RecuperaIdDaCodIva", New Object() {strCodiceIva}, Me.SQL_RecuperaIdDaCodIvaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises the typed event only if a handler is attached.
        ''' </summary>
        Private Sub OnSQL_RecuperaIdDaCodIvaOperationCompleted(ByVal arg As Object)
            If (Not (Me.SQL_RecuperaIdDaCodIvaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SQL_RecuperaIdDaCodIvaCompleted(Me, New SQL_RecuperaIdDaCodIvaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes an Integer and returns a String, the reverse direction of SQL_RecuperaIdDaCodIva.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SQL_RicavaCodiceIva", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SQL_RicavaCodiceIva(ByVal intIDCodIva As Integer) As String
            ' Boxes the Integer into a one-element request array.
            Dim results() As Object = Me.Invoke("SQL_RicavaCodiceIva", New Object() {intIDCodIva})
            ' A String cast keeps Nothing as Nothing.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SQL_RicavaCodiceIvaAsync(ByVal intIDCodIva As Integer)
            Me.SQL_RicavaCodiceIvaAsync(intIDCodIva, Nothing)
        End Sub
        
        ''' <summary>
        ''' Stores the callback on first use and reuses it afterwards.
        ''' </summary>
        Public Overloads Sub SQL_RicavaCodiceIvaAsync(ByVal intIDCodIva As Integer, ByVal userState As Object)
            If (Me.SQL_RicavaCodiceIvaOperationCompleted Is Nothing) Then
                Me.SQL_RicavaCodiceIvaOperationCompleted = AddressOf Me.OnSQL_RicavaCodiceIvaOperationCompleted
            End If
            Me.InvokeAsync("SQL_RicavaCodiceIva", New Object() {intIDCodIva}, Me.SQL_RicavaCodiceIvaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards Results so subscribers can read the String.
        ''' </summary>
        Private Sub OnSQL_RicavaCodiceIvaOperationCompleted(ByVal arg As Object)
            If (Not (Me.SQL_RicavaCodiceIvaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SQL_RicavaCodiceIvaCompleted(Me, New SQL_RicavaCodiceIvaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends three values in the fixed order code, rate, description, and receives no return
        ''' value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SQL_InserisciInTabellaCodiciIva", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SQL_InserisciInTabellaCodiciIva(ByVal strCodIva As String, ByVal valAliqIva As Decimal, ByVal strDescrizione As String)
            ' The array order must match the declaration. For example, ("22", 22.00D, "Ordinaria")
            ' sends strCodIva="22", valAliqIva=22.00, strDescrizione="Ordinaria".
            Me.Invoke("SQL_InserisciInTabellaCodiciIva", New Object() {strCodIva, valAliqIva, strDescrizione})
        End Sub
        
        ''' <summary>
        ''' Three-argument shortcut that passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub SQL_InserisciInTabellaCodiciIvaAsync(ByVal strCodIva As String, ByVal valAliqIva As Decimal, ByVal strDescrizione As String)
            Me.SQL_InserisciInTabellaCodiciIvaAsync(strCodIva, valAliqIva, strDescrizione, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is the fourth argument here and is never sent to the service.
        ''' </summary>
        Public Overloads Sub SQL_InserisciInTabellaCodiciIvaAsync(ByVal strCodIva As String, ByVal valAliqIva As Decimal, ByVal strDescrizione As String, ByVal userState As Object)
            If (Me.SQL_InserisciInTabellaCodiciIvaOperationCompleted Is Nothing) Then
                Me.SQL_InserisciInTabellaCodiciIvaOperationCompleted = AddressOf Me.OnSQL_InserisciInTabellaCodiciIvaOperationCompleted
            End If
            ' The same three values in the same order as the blocking insert.
            Me.InvokeAsync("SQL_InserisciInTabellaCodiciIva", New Object() {strCodIva, valAliqIva, strDescrizione}, Me.SQL_InserisciInTabellaCodiciIvaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Void operation, so no Results are forwarded to subscribers.
        ''' </summary>
        Private Sub OnSQL_InserisciInTabellaCodiciIvaOperationCompleted(ByVal arg As Object)
            If (Not (Me.SQL_InserisciInTabellaCodiciIvaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers see only Error, Cancelled and UserState, so success is signalled by
                ' Error being Nothing.
                RaiseEvent SQL_InserisciInTabellaCodiciIvaCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
    End Class
    
End Namespace

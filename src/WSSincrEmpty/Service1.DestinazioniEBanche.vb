Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSSincrEmpty
    
    Partial Public Class Service1
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SQL_ModificaInTabellaCodiciIva", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SQL_ModificaInTabellaCodiciIva(ByVal strCodIva As String, ByVal valAliqIva As Decimal, ByVal strDescrizione As String, ByVal intIDCodiceIva As Integer)
            ' Invoke looks the operation up by this name string, so it must stay identical to the
            ' method that carries the SoapDocumentMethod attribute. The array is matched by index
            ' to that method's parameters, and each value is written inside a
            ' SQL_ModificaInTabellaCodiciIva wrapper element. The call blocks the calling thread
            ' until the service replies or the client Timeout runs out. A server fault surfaces as
            ' a thrown SoapException, and because the Sub returns nothing, success shows only as
            ' the absence of an exception.
            Me.Invoke("SQL_ModificaInTabellaCodiciIva", New Object() {strCodIva, valAliqIva, strDescrizione, intIDCodiceIva})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SQL_ModificaInTabellaCodiciIvaAsync(ByVal strCodIva As String, ByVal valAliqIva As Decimal, ByVal strDescrizione As String, ByVal intIDCodiceIva As Integer)
            ' Forwards with userState Nothing, so the completion event for a call started here
            ' reports a Nothing UserState. Use the overload with userState when the handler must
            ' tell several pending VAT-code updates apart.
            Me.SQL_ModificaInTabellaCodiciIvaAsync(strCodIva, valAliqIva, strDescrizione, intIDCodiceIva, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SQL_ModificaInTabellaCodiciIvaAsync(ByVal strCodIva As String, ByVal valAliqIva As Decimal, ByVal strDescrizione As String, ByVal intIDCodiceIva As Integer, ByVal userState As Object)
            ' The callback delegate is created only on the first asynchronous call and reused
            ' afterwards, so every completion of this operation goes through one private handler
            ' however many calls are started.
            If (Me.SQL_ModificaInTabellaCodiciIvaOperationCompleted Is Nothing) Then
                ' AddressOf binds the private handler below. The protocol calls it with an
                ' InvokeCompletedEventArgs once the reply, a fault or a cancellation arrives.
                Me.SQL_ModificaInTabellaCodiciIvaOperationCompleted = AddressOf Me.OnSQL_ModificaInTabellaCodiciIvaOperationCompleted
            End If
            ' InvokeAsync returns at once, and the values must keep the same order as in the
            ' blocking call. Completion is posted through the synchronization context that is
            ' current when this line runs. If the call starts on the Windows Forms UI thread, the
            ' Completed handler runs on that thread and may update controls directly.
            Me.InvokeAsync("SQL_ModificaInTabellaCodiciIva", New Object() {strCodIva, valAliqIva, strDescrizione, intIDCodiceIva}, Me.SQL_ModificaInTabellaCodiciIvaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once per finished asynchronous call and turns the protocol's generic callback
        ''' argument into the public SQL_ModificaInTabellaCodiciIvaCompleted event.
        ''' </summary>
        Private Sub OnSQL_ModificaInTabellaCodiciIvaOperationCompleted(ByVal arg As Object)
            ' Tests the hidden backing field that Visual Basic creates for the event. With no
            ' subscriber nothing is raised, and nothing is thrown on the asynchronous path, so the
            ' outcome, including any Error, is not observed.
            If (Not (Me.SQL_ModificaInTabellaCodiciIvaCompletedEvent) Is Nothing) Then
                ' The protocol passes an InvokeCompletedEventArgs to this callback, so the cast
                ' holds. Its Results array is not read, because the operation returns no value.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Only Error, Cancelled and UserState are passed on. A handler should test Error
                ' first: a non-Nothing Error means the request failed on the wire or on the
                ' service. Cancelled is True after CancelAsync was called with this call's
                ' userState.
                RaiseEvent SQL_ModificaInTabellaCodiciIvaCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SQL_Elimina_InTabellaCodiciIva", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SQL_Elimina_InTabellaCodiciIva(ByVal intID As Integer)
            ' The only value sent is intID, as the single child of the wrapper element. Being an
            ' Integer, it is always written, so a zero goes out as 0 and is never left out of the
            ' request.
            Me.Invoke("SQL_Elimina_InTabellaCodiciIva", New Object() {intID})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SQL_Elimina_InTabellaCodiciIvaAsync(ByVal intID As Integer)
            ' Starts the delete with a Nothing userState through the overload below. Callers
            ' needing to correlate results must pass their own state object there.
            Me.SQL_Elimina_InTabellaCodiciIvaAsync(intID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SQL_Elimina_InTabellaCodiciIvaAsync(ByVal intID As Integer, ByVal userState As Object)
            ' Each operation keeps its own delegate field. A delete and a VAT-code update running
            ' at the same time therefore complete through different handlers and raise different
            ' events.
            If (Me.SQL_Elimina_InTabellaCodiciIvaOperationCompleted Is Nothing) Then
                Me.SQL_Elimina_InTabellaCodiciIvaOperationCompleted = AddressOf Me.OnSQL_Elimina_InTabellaCodiciIvaOperationCompleted
            End If
            ' The one-element array matches the synchronous delete. Completion arrives later
            ' through OnSQL_Elimina_InTabellaCodiciIvaOperationCompleted, on the context that
            ' started the call.
            Me.InvokeAsync("SQL_Elimina_InTabellaCodiciIva", New Object() {intID}, Me.SQL_Elimina_InTabellaCodiciIvaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the protocol's completion callback into SQL_Elimina_InTabellaCodiciIvaCompleted
        ''' for subscribers.
        ''' </summary>
        Private Sub OnSQL_Elimina_InTabellaCodiciIvaOperationCompleted(ByVal arg As Object)
            ' Skips raising when no handler is attached, so a failed background delete goes
            ' unnoticed unless some code subscribed before the call finished.
            If (Not (Me.SQL_Elimina_InTabellaCodiciIvaCompletedEvent) Is Nothing) Then
                ' The cast relies on the protocol always supplying InvokeCompletedEventArgs to
                ' callbacks registered through InvokeAsync.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The AsyncCompletedEventArgs carries no result. The service's answer reduces to
                ' Error being Nothing or not.
                RaiseEvent SQL_Elimina_InTabellaCodiciIvaCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Ins_Form_DestinazioneMerce", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub Ins_Form_DestinazioneMerce(ByVal intIDCliente As Integer, ByVal txtDenominazione As String, ByVal txtIndirizzo As String, ByVal txtCittà As String, ByVal txtProvincia As String, ByVal txtCap As String, ByVal txtNazione As String, ByVal strTipoDestinazione As String, ByVal txtTelefono1 As String, ByVal txtTelefono2 As String, ByVal txtFax As String)
            ' Eleven values go out in parameter order, from intIDCliente first to txtFax last. The
            ' XML serializer leaves a Nothing string out of the request instead of writing an
            ' empty element. To send an empty field explicitly, pass an empty string rather than
            ' Nothing.
            Me.Invoke("Ins_Form_DestinazioneMerce", New Object() {intIDCliente, txtDenominazione, txtIndirizzo, txtCittà, txtProvincia, txtCap, txtNazione, strTipoDestinazione, txtTelefono1, txtTelefono2, txtFax})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Ins_Form_DestinazioneMerceAsync(ByVal intIDCliente As Integer, ByVal txtDenominazione As String, ByVal txtIndirizzo As String, ByVal txtCittà As String, ByVal txtProvincia As String, ByVal txtCap As String, ByVal txtNazione As String, ByVal strTipoDestinazione As String, ByVal txtTelefono1 As String, ByVal txtTelefono2 As String, ByVal txtFax As String)
            ' Convenience overload: the call's completion event will report a Nothing UserState.
            Me.Ins_Form_DestinazioneMerceAsync(intIDCliente, txtDenominazione, txtIndirizzo, txtCittà, txtProvincia, txtCap, txtNazione, strTipoDestinazione, txtTelefono1, txtTelefono2, txtFax, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Ins_Form_DestinazioneMerceAsync(ByVal intIDCliente As Integer, ByVal txtDenominazione As String, ByVal txtIndirizzo As String, ByVal txtCittà As String, ByVal txtProvincia As String, ByVal txtCap As String, ByVal txtNazione As String, ByVal strTipoDestinazione As String, ByVal txtTelefono1 As String, ByVal txtTelefono2 As String, ByVal txtFax As String, ByVal userState As Object)
            ' Lazy creation of the shared callback, done on the first asynchronous insert of a
            ' destination and kept for the life of this client object.
            If (Me.Ins_Form_DestinazioneMerceOperationCompleted Is Nothing) Then
                Me.Ins_Form_DestinazioneMerceOperationCompleted = AddressOf Me.OnIns_Form_DestinazioneMerceOperationCompleted
            End If
            ' Same eleven values in the same order as the blocking insert. The array is built
            ' here, so later changes the caller makes to its own variables do not affect what is
            ' sent.
            Me.InvokeAsync("Ins_Form_DestinazioneMerce", New Object() {intIDCliente, txtDenominazione, txtIndirizzo, txtCittà, txtProvincia, txtCap, txtNazione, strTipoDestinazione, txtTelefono1, txtTelefono2, txtFax}, Me.Ins_Form_DestinazioneMerceOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Delivers the end of a background destination insert as
        ''' Ins_Form_DestinazioneMerceCompleted.
        ''' </summary>
        Private Sub OnIns_Form_DestinazioneMerceOperationCompleted(ByVal arg As Object)
            ' No subscriber means no notification. Attach the handler before calling the Async
            ' method so that a quick reply is not missed.
            If (Not (Me.Ins_Form_DestinazioneMerceCompletedEvent) Is Nothing) Then
                ' The cast uses the InvokeCompletedEventArgs type that the protocol produces for
                ' every InvokeAsync callback.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and the caller's userState are copied into a plain
                ' AsyncCompletedEventArgs.
                RaiseEvent Ins_Form_DestinazioneMerceCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Upd_Form_DestinazioneMerce", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub Upd_Form_DestinazioneMerce(ByVal intIDCliente As Integer, ByVal txtDenominazione As String, ByVal txtIndirizzo As String, ByVal txtCittà As String, ByVal txtProvincia As String, ByVal txtCap As String, ByVal txtNazione As String, ByVal strTipoDestinazione As String, ByVal txtTelefono1 As String, ByVal txtTelefono2 As String, ByVal txtFax As String, ByVal intIDDestinazioneMerce As Integer)
            ' The first eleven values sit in the same positions as in the insert, and
            ' intIDDestinazioneMerce is added as the twelfth. Values are bound to parameter names
            ' by index. For example, swapping txtCittà and txtProvincia in this array would send
            ' the city under the province element without any error.
            Me.Invoke("Upd_Form_DestinazioneMerce", New Object() {intIDCliente, txtDenominazione, txtIndirizzo, txtCittà, txtProvincia, txtCap, txtNazione, strTipoDestinazione, txtTelefono1, txtTelefono2, txtFax, intIDDestinazioneMerce})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Upd_Form_DestinazioneMerceAsync(ByVal intIDCliente As Integer, ByVal txtDenominazione As String, ByVal txtIndirizzo As String, ByVal txtCittà As String, ByVal txtProvincia As String, ByVal txtCap As String, ByVal txtNazione As String, ByVal strTipoDestinazione As String, ByVal txtTelefono1 As String, ByVal txtTelefono2 As String, ByVal txtFax As String, ByVal intIDDestinazioneMerce As Integer)
            ' Forwards all twelve values plus a Nothing userState to the overload that actually
            ' starts the request.
            Me.Upd_Form_DestinazioneMerceAsync(intIDCliente, txtDenominazione, txtIndirizzo, txtCittà, txtProvincia, txtCap, txtNazione, strTipoDestinazione, txtTelefono1, txtTelefono2, txtFax, intIDDestinazioneMerce, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Upd_Form_DestinazioneMerceAsync(ByVal intIDCliente As Integer, ByVal txtDenominazione As String, ByVal txtIndirizzo As String, ByVal txtCittà As String, ByVal txtProvincia As String, ByVal txtCap As String, ByVal txtNazione As String, ByVal strTipoDestinazione As String, ByVal txtTelefono1 As String, ByVal txtTelefono2 As String, ByVal txtFax As String, ByVal intIDDestinazioneMerce As Integer, ByVal userState As Object)
            ' Creates the update's callback only once. Repeated background updates reuse the same
            ' delegate.
            If (Me.Upd_Form_DestinazioneMerceOperationCompleted Is Nothing) Then
                Me.Upd_Form_DestinazioneMerceOperationCompleted = AddressOf Me.OnUpd_Form_DestinazioneMerceOperationCompleted
            End If
            ' The twelve-element array must mirror the one in Upd_Form_DestinazioneMerce exactly.
            ' Keep both in step when a parameter is added or moved.
            Me.InvokeAsync("Upd_Form_DestinazioneMerce", New Object() {intIDCliente, txtDenominazione, txtIndirizzo, txtCittà, txtProvincia, txtCap, txtNazione, strTipoDestinazione, txtTelefono1, txtTelefono2, txtFax, intIDDestinazioneMerce}, Me.Upd_Form_DestinazioneMerceOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises Upd_Form_DestinazioneMerceCompleted when a background destination update ends.
        ''' </summary>
        Private Sub OnUpd_Form_DestinazioneMerceOperationCompleted(ByVal arg As Object)
            ' Checks for subscribers through the event's hidden backing field, and does nothing
            ' when there are none.
            If (Not (Me.Upd_Form_DestinazioneMerceCompletedEvent) Is Nothing) Then
                ' Casts the untyped callback argument so that its Error, Cancelled and UserState
                ' can be read.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler receives this client as sender, so one handler shared by several
                ' clients can tell which one finished.
                RaiseEvent Upd_Form_DestinazioneMerceCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Ins_Form_TipoDestinazione", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub Ins_Form_TipoDestinazione(ByVal strDescrizione As String)
            ' Sends a single description string. If strDescrizione is Nothing, the serializer
            ' omits the element and the wrapper goes out empty.
            Me.Invoke("Ins_Form_TipoDestinazione", New Object() {strDescrizione})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Ins_Form_TipoDestinazioneAsync(ByVal strDescrizione As String)
            ' Starts the insert of a destination type in the background with no user state
            ' attached.
            Me.Ins_Form_TipoDestinazioneAsync(strDescrizione, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Ins_Form_TipoDestinazioneAsync(ByVal strDescrizione As String, ByVal userState As Object)
            ' The delegate field for this operation is filled on first use and then reused.
            If (Me.Ins_Form_TipoDestinazioneOperationCompleted Is Nothing) Then
                Me.Ins_Form_TipoDestinazioneOperationCompleted = AddressOf Me.OnIns_Form_TipoDestinazioneOperationCompleted
            End If
            ' The array has a single element, in the same order as the blocking call. The reply is
            ' routed to OnIns_Form_TipoDestinazioneOperationCompleted.
            Me.InvokeAsync("Ins_Form_TipoDestinazione", New Object() {strDescrizione}, Me.Ins_Form_TipoDestinazioneOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the completion of a background destination-type insert into
        ''' Ins_Form_TipoDestinazioneCompleted.
        ''' </summary>
        Private Sub OnIns_Form_TipoDestinazioneOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the completion and any fault are dropped here.
            If (Not (Me.Ins_Form_TipoDestinazioneCompletedEvent) Is Nothing) Then
                ' The cast is to the protocol's completion type, which carries the captured
                ' exception, if any.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A handler should test e.Error before assuming the new destination type was
                ' stored.
                RaiseEvent Ins_Form_TipoDestinazioneCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Upd_Form_TipoDestinazione", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub Upd_Form_TipoDestinazione(ByVal strDescrizione As String, ByVal intIDTipoDest As Integer)
            ' strDescrizione comes first and intIDTipoDest second, so the identifier follows the
            ' data. This is the same pattern as the other update calls in this class.
            Me.Invoke("Upd_Form_TipoDestinazione", New Object() {strDescrizione, intIDTipoDest})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Upd_Form_TipoDestinazioneAsync(ByVal strDescrizione As String, ByVal intIDTipoDest As Integer)
            ' Forwards the two values and a Nothing userState.
            Me.Upd_Form_TipoDestinazioneAsync(strDescrizione, intIDTipoDest, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Upd_Form_TipoDestinazioneAsync(ByVal strDescrizione As String, ByVal intIDTipoDest As Integer, ByVal userState As Object)
            ' Reuses the destination-type update callback after its first creation.
            If (Me.Upd_Form_TipoDestinazioneOperationCompleted Is Nothing) Then
                Me.Upd_Form_TipoDestinazioneOperationCompleted = AddressOf Me.OnUpd_Form_TipoDestinazioneOperationCompleted
            End If
            ' Both values must stay in the same two positions as in Upd_Form_TipoDestinazione.
            ' Reversing them would fail, because a String would sit where the service parameter is
            ' an Integer.
            Me.InvokeAsync("Upd_Form_TipoDestinazione", New Object() {strDescrizione, intIDTipoDest}, Me.Upd_Form_TipoDestinazioneOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Ends a background destination-type update by raising Upd_Form_TipoDestinazioneCompleted.
        ''' </summary>
        Private Sub OnUpd_Form_TipoDestinazioneOperationCompleted(ByVal arg As Object)
            ' Raising happens only when at least one handler is attached.
            If (Not (Me.Upd_Form_TipoDestinazioneCompletedEvent) Is Nothing) Then
                ' Reads the protocol's completion arguments from the untyped callback parameter.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the outcome, and the Cancelled flag can be True only after CancelAsync.
                RaiseEvent Upd_Form_TipoDestinazioneCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Ins_DlgBanche", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub Ins_DlgBanche(ByVal txtBanca As String, ByVal txtIBAN As String, ByVal txtCIN As String, ByVal txtABI As String, ByVal txtCAB As String, ByVal txtCCNum As String, ByVal txtBIC As String, ByVal intIDAziendaCorrente As Integer, ByVal txtIDAnagrafica As Integer, ByVal intTipoContatto As Integer, ByVal txtTipoNominativo As String, ByVal opzPredefinito As Boolean, ByVal txtHomeBanking As String, ByVal txtCodiceSIA As String, ByVal txtCodConto As String)
            ' Fifteen values, with txtCodConto last at index 14. txtIDAnagrafica is declared
            ' Integer despite its prefix, so it is serialized as a number. opzPredefinito is
            ' written as an XML boolean, true or false. The Integer values intIDAziendaCorrente,
            ' txtIDAnagrafica and intTipoContatto are always sent, even when zero.
            Me.Invoke("Ins_DlgBanche", New Object() {txtBanca, txtIBAN, txtCIN, txtABI, txtCAB, txtCCNum, txtBIC, intIDAziendaCorrente, txtIDAnagrafica, intTipoContatto, txtTipoNominativo, opzPredefinito, txtHomeBanking, txtCodiceSIA, txtCodConto})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Ins_DlgBancheAsync(ByVal txtBanca As String, ByVal txtIBAN As String, ByVal txtCIN As String, ByVal txtABI As String, ByVal txtCAB As String, ByVal txtCCNum As String, ByVal txtBIC As String, ByVal intIDAziendaCorrente As Integer, ByVal txtIDAnagrafica As Integer, ByVal intTipoContatto As Integer, ByVal txtTipoNominativo As String, ByVal opzPredefinito As Boolean, ByVal txtHomeBanking As String, ByVal txtCodiceSIA As String, ByVal txtCodConto As String)
            ' Background variant with a Nothing userState. The fifteen values keep the synchronous
            ' order.
            Me.Ins_DlgBancheAsync(txtBanca, txtIBAN, txtCIN, txtABI, txtCAB, txtCCNum, txtBIC, intIDAziendaCorrente, txtIDAnagrafica, intTipoContatto, txtTipoNominativo, opzPredefinito, txtHomeBanking, txtCodiceSIA, txtCodConto, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Ins_DlgBancheAsync(ByVal txtBanca As String, ByVal txtIBAN As String, ByVal txtCIN As String, ByVal txtABI As String, ByVal txtCAB As String, ByVal txtCCNum As String, ByVal txtBIC As String, ByVal intIDAziendaCorrente As Integer, ByVal txtIDAnagrafica As Integer, ByVal intTipoContatto As Integer, ByVal txtTipoNominativo As String, ByVal opzPredefinito As Boolean, ByVal txtHomeBanking As String, ByVal txtCodiceSIA As String, ByVal txtCodConto As String, ByVal userState As Object)
            ' The bank-insert callback is created on first use and shared by later calls.
            If (Me.Ins_DlgBancheOperationCompleted Is Nothing) Then
                Me.Ins_DlgBancheOperationCompleted = AddressOf Me.OnIns_DlgBancheOperationCompleted
            End If
            ' Same fifteen-element order as Ins_DlgBanche, with txtCodConto still at index 14.
            Me.InvokeAsync("Ins_DlgBanche", New Object() {txtBanca, txtIBAN, txtCIN, txtABI, txtCAB, txtCCNum, txtBIC, intIDAziendaCorrente, txtIDAnagrafica, intTipoContatto, txtTipoNominativo, opzPredefinito, txtHomeBanking, txtCodiceSIA, txtCodConto}, Me.Ins_DlgBancheOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the end of a background bank insert into the Ins_DlgBancheCompleted event.
        ''' </summary>
        Private Sub OnIns_DlgBancheOperationCompleted(ByVal arg As Object)
            ' Skipped entirely when nothing has subscribed to Ins_DlgBancheCompleted.
            If (Not (Me.Ins_DlgBancheCompletedEvent) Is Nothing) Then
                ' The cast relies on the protocol's fixed completion argument type.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Only the status is reported. No identifier for the new bank row comes back
                ' through this event.
                RaiseEvent Ins_DlgBancheCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Upd_DlgBanche", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub Upd_DlgBanche(ByVal txtBanca As String, ByVal txtIBAN As String, ByVal txtCIN As String, ByVal txtABI As String, ByVal txtCAB As String, ByVal txtCCNum As String, ByVal txtBIC As String, ByVal intIDAziendaCorrente As Integer, ByVal txtIDAnagrafica As Integer, ByVal intTipoContatto As Integer, ByVal txtTipoNominativo As String, ByVal opzPredefinito As Boolean, ByVal txtHomeBanking As String, ByVal txtCodiceSIA As String, ByVal intIDBanca As Integer, ByVal txtCodConto As String)
            ' Sixteen values, and the order differs from the insert: intIDBanca is at index 14 and
            ' txtCodConto moves to index 15. Copying the insert's array and appending the ID would
            ' leave txtCodConto and intIDBanca under each other's parameters.
            Me.Invoke("Upd_DlgBanche", New Object() {txtBanca, txtIBAN, txtCIN, txtABI, txtCAB, txtCCNum, txtBIC, intIDAziendaCorrente, txtIDAnagrafica, intTipoContatto, txtTipoNominativo, opzPredefinito, txtHomeBanking, txtCodiceSIA, intIDBanca, txtCodConto})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Upd_DlgBancheAsync(ByVal txtBanca As String, ByVal txtIBAN As String, ByVal txtCIN As String, ByVal txtABI As String, ByVal txtCAB As String, ByVal txtCCNum As String, ByVal txtBIC As String, ByVal intIDAziendaCorrente As Integer, ByVal txtIDAnagrafica As Integer, ByVal intTipoContatto As Integer, ByVal txtTipoNominativo As String, ByVal opzPredefinito As Boolean, ByVal txtHomeBanking As String, ByVal txtCodiceSIA As String, ByVal intIDBanca As Integer, ByVal txtCodConto As String)
            ' Forwards all sixteen values, keeping intIDBanca before txtCodConto, plus a Nothing
            ' userState.
            Me.Upd_DlgBancheAsync(txtBanca, txtIBAN, txtCIN, txtABI, txtCAB, txtCCNum, txtBIC, intIDAziendaCorrente, txtIDAnagrafica, intTipoContatto, txtTipoNominativo, opzPredefinito, txtHomeBanking, txtCodiceSIA, intIDBanca, txtCodConto, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Upd_DlgBancheAsync(ByVal txtBanca As String, ByVal txtIBAN As String, ByVal txtCIN As String, ByVal txtABI As String, ByVal txtCAB As String, ByVal txtCCNum As String, ByVal txtBIC As String, ByVal intIDAziendaCorrente As Integer, ByVal txtIDAnagrafica As Integer, ByVal intTipoContatto As Integer, ByVal txtTipoNominativo As String, ByVal opzPredefinito As Boolean, ByVal txtHomeBanking As String, ByVal txtCodiceSIA As String, ByVal intIDBanca As Integer, ByVal txtCodConto As String, ByVal userState As Object)
            ' Lazy, one-time creation of the bank-update callback.
            If (Me.Upd_DlgBancheOperationCompleted Is Nothing) Then
                Me.Upd_DlgBancheOperationCompleted = AddressOf Me.OnUpd_DlgBancheOperationCompleted
            End If
            ' This array must match the order of Upd_DlgBanche, not that of Ins_DlgBanche. Check
            ' index 14 and index 15 whenever either list changes.
            Me.InvokeAsync("Upd_DlgBanche", New Object() {txtBanca, txtIBAN, txtCIN, txtABI, txtCAB, txtCCNum, txtBIC, intIDAziendaCorrente, txtIDAnagrafica, intTipoContatto, txtTipoNominativo, opzPredefinito, txtHomeBanking, txtCodiceSIA, intIDBanca, txtCodConto}, Me.Upd_DlgBancheOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises Upd_DlgBancheCompleted when a background bank update finishes, fails or is
        ''' cancelled.
        ''' </summary>
        Private Sub OnUpd_DlgBancheOperationCompleted(ByVal arg As Object)
            ' Does nothing unless a handler is attached to Upd_DlgBancheCompleted.
            If (Not (Me.Upd_DlgBancheCompletedEvent) Is Nothing) Then
                ' Gets Error, Cancelled and UserState from the protocol's completion arguments.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The sender is this client, and e.UserState is whatever was passed to the longer
                ' overload.
                RaiseEvent Upd_DlgBancheCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SQL_RegistraNominativo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SQL_RegistraNominativo(ByVal strCodice As String, ByVal intTIpoCOntatto As Integer, ByVal intIDTipologia As Integer, ByVal intIDNaturaGiuridica As Integer, ByVal strDescrizioneNominativo As String, ByVal strRiferimentoPersona As String, ByVal strRagSociale As String, ByVal strCognome As String, ByVal strNome As String, ByVal strDataDiNascita As String, ByVal strComuneDiNascita As String, ByVal strIDStatoCivile As String, ByVal strPiva As String, ByVal strCodiceFiscale As String, ByVal strIndirizzo As String, ByVal strCap As String, ByVal strCittà As String, ByVal strProvincia As String, ByVal strTelefono As String, ByVal strTelefono2 As String, ByVal strCellulare As String, ByVal strFax As String, ByVal strEmail As String, ByVal strSitoWeb As String, ByVal intListino As Integer, ByVal intIDCodiceIVA As Integer, ByVal bitSelezionataIVA As Boolean, ByVal strDescrizioneIVA As String, ByVal intIDBanca As Integer, ByVal strBanca As String, ByVal strABI As String, ByVal strCAB As String, ByVal strCCNum As String, ByVal strCIN As String, ByVal strIBAN As String, ByVal intIDModPagamento As Integer, ByVal strNote As String, ByVal intIDAgenteAssociato As Integer, ByVal valProvvigione As Single, ByVal Affidabilita As String, ByVal valCreditoIniziale As Decimal, ByVal strNazione As String, ByVal valSconto As Single, ByVal strPasswordWeb As String, ByVal valSconto1 As Single, ByVal valSconto2 As Single, ByVal valSconto3 As Single, ByVal intIDDestinazionePredef As Integer, ByVal intIDSpedizione As Integer, ByVal intIDPorto As Integer, ByVal intIDVettore As Integer, ByVal bitCliente As Boolean, ByVal bitFornitore As Boolean, ByVal valFido As Decimal, ByVal intModDataProdLotto As Integer, ByVal intCategoriaCliente As Integer, ByVal bitIvaSospesa As Boolean, ByVal bitDisabilita As Boolean, ByVal strCodUfficioPA As String, ByVal strCodCentroDiCosto As String, ByVal strPEC As String, ByVal strTipoDocIdentità As String, ByVal strNumDocIdentità As String, ByVal bitClientePA As Boolean)
            ' Sixty-four values in declaration order. For example, bitCliente is at index 51,
            ' bitFornitore at 52 and bitClientePA at 63, and both role flags are sent
            ' independently, so one call can set both. strDataDiNascita travels as plain text with
            ' no date conversion here. valProvvigione and the four valSconto values are Single,
            ' while valCreditoIniziale and valFido are Decimal.
            Me.Invoke("SQL_RegistraNominativo", New Object() {strCodice, intTIpoCOntatto, intIDTipologia, intIDNaturaGiuridica, strDescrizioneNominativo, strRiferimentoPersona, strRagSociale, strCognome, strNome, strDataDiNascita, strComuneDiNascita, strIDStatoCivile, strPiva, strCodiceFiscale, strIndirizzo, strCap, strCittà, strProvincia, strTelefono, strTelefono2, strCellulare, strFax, strEmail, strSitoWeb, intListino, intIDCodiceIVA, bitSelezionataIVA, strDescrizioneIVA, intIDBanca, strBanca, strABI, strCAB, strCCNum, strCIN, strIBAN, intIDModPagamento, strNote, intIDAgenteAssociato, valProvvigione, Affidabilita, valCreditoIniziale, strNazione, valSconto, strPasswordWeb, valSconto1, valSconto2, valSconto3, intIDDestinazionePredef, intIDSpedizione, intIDPorto, intIDVettore, bitCliente, bitFornitore, valFido, intModDataProdLotto, intCategoriaCliente, bitIvaSospesa, bitDisabilita, strCodUfficioPA, strCodCentroDiCosto, strPEC, strTipoDocIdentità, strNumDocIdentità, bitClientePA})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SQL_RegistraNominativoAsync(ByVal strCodice As String, ByVal intTIpoCOntatto As Integer, ByVal intIDTipologia As Integer, ByVal intIDNaturaGiuridica As Integer, ByVal strDescrizioneNominativo As String, ByVal strRiferimentoPersona As String, ByVal strRagSociale As String, ByVal strCognome As String, ByVal strNome As String, ByVal strDataDiNascita As String, ByVal strComuneDiNascita As String, ByVal strIDStatoCivile As String, ByVal strPiva As String, ByVal strCodiceFiscale As String, ByVal strIndirizzo As String, ByVal strCap As String, ByVal strCittà As String, ByVal strProvincia As String, ByVal strTelefono As String, ByVal strTelefono2 As String, ByVal strCellulare As String, ByVal strFax As String, ByVal strEmail As String, ByVal strSitoWeb As String, ByVal intListino As Integer, ByVal intIDCodiceIVA As Integer, ByVal bitSelezionataIVA As Boolean, ByVal strDescrizioneIVA As String, ByVal intIDBanca As Integer, ByVal strBanca As String, ByVal strABI As String, ByVal strCAB As String, ByVal strCCNum As String, ByVal strCIN As String, ByVal strIBAN As String, ByVal intIDModPagamento As Integer, ByVal strNote As String, ByVal intIDAgenteAssociato As Integer, ByVal valProvvigione As Single, ByVal Affidabilita As String, ByVal valCreditoIniziale As Decimal, ByVal strNazione As String, ByVal valSconto As Single, ByVal strPasswordWeb As String, ByVal valSconto1 As Single, ByVal valSconto2 As Single, ByVal valSconto3 As Single, ByVal intIDDestinazionePredef As Integer, ByVal intIDSpedizione As Integer, ByVal intIDPorto As Integer, ByVal intIDVettore As Integer, ByVal bitCliente As Boolean, ByVal bitFornitore As Boolean, ByVal valFido As Decimal, ByVal intModDataProdLotto As Integer, ByVal intCategoriaCliente As Integer, ByVal bitIvaSospesa As Boolean, ByVal bitDisabilita As Boolean, ByVal strCodUfficioPA As String, ByVal strCodCentroDiCosto As String, ByVal strPEC As String, ByVal strTipoDocIdentità As String, ByVal strNumDocIdentità As String, ByVal bitClientePA As Boolean)
            ' Forwards the sixty-four values unchanged and adds a Nothing userState. Any parameter
            ' added to the blocking signature must be added here too.
            Me.SQL_RegistraNominativoAsync(strCodice, intTIpoCOntatto, intIDTipologia, intIDNaturaGiuridica, strDescrizioneNominativo, strRiferimentoPersona, strRagSociale, strCognome, strNome, strDataDiNascita, strComuneDiNascita, strIDStatoCivile, strPiva, strCodiceFiscale, strIndirizzo, strCap, strCittà, strProvincia, strTelefono, strTelefono2, strCellulare, strFax, strEmail, strSitoWeb, intListino, intIDCodiceIVA, bitSelezionataIVA, strDescrizioneIVA, intIDBanca, strBanca, strABI, strCAB, strCCNum, strCIN, strIBAN, intIDModPagamento, strNote, intIDAgenteAssociato, valProvvigione, Affidabilita, valCreditoIniziale, strNazione, valSconto, strPasswordWeb, valSconto1, valSconto2, valSconto3, intIDDestinazionePredef, intIDSpedizione, intIDPorto, intIDVettore, bitCliente, bitFornitore, valFido, intModDataProdLotto, intCategoriaCliente, bitIvaSospesa, bitDisabilita, strCodUfficioPA, strCodCentroDiCosto, strPEC, strTipoDocIdentità, strNumDocIdentità, bitClientePA, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SQL_RegistraNominativoAsync(ByVal strCodice As String, ByVal intTIpoCOntatto As Integer, ByVal intIDTipologia As Integer, ByVal intIDNaturaGiuridica As Integer, ByVal strDescrizioneNominativo As String, ByVal strRiferimentoPersona As String, ByVal strRagSociale As String, ByVal strCognome As String, ByVal strNome As String, ByVal strDataDiNascita As String, ByVal strComuneDiNascita As String, ByVal strIDStatoCivile As String, ByVal strPiva As String, ByVal strCodiceFiscale As String, ByVal strIndirizzo As String, ByVal strCap As String, ByVal strCittà As String, ByVal strProvincia As String, ByVal strTelefono As String, ByVal strTelefono2 As String, ByVal strCellulare As String, ByVal strFax As String, ByVal strEmail As String, ByVal strSitoWeb As String, ByVal intListino As Integer, ByVal intIDCodiceIVA As Integer, ByVal bitSelezionataIVA As Boolean, ByVal strDescrizioneIVA As String, ByVal intIDBanca As Integer, ByVal strBanca As String, ByVal strABI As String, ByVal strCAB As String, ByVal strCCNum As String, ByVal strCIN As String, ByVal strIBAN As String, ByVal intIDModPagamento As Integer, ByVal strNote As String, ByVal intIDAgenteAssociato As Integer, ByVal valProvvigione As Single, ByVal Affidabilita As String, ByVal valCreditoIniziale As Decimal, ByVal strNazione As String, ByVal valSconto As Single, ByVal strPasswordWeb As String, ByVal valSconto1 As Single, ByVal valSconto2 As Single, ByVal valSconto3 As Single, ByVal intIDDestinazionePredef As Integer, ByVal intIDSpedizione As Integer, ByVal intIDPorto As Integer, ByVal intIDVettore As Integer, ByVal bitCliente As Boolean, ByVal bitFornitore As Boolean, ByVal valFido As Decimal, ByVal intModDataProdLotto As Integer, ByVal intCategoriaCliente As Integer, ByVal bitIvaSospesa As Boolean, ByVal bitDisabilita As Boolean, ByVal strCodUfficioPA As String, ByVal strCodCentroDiCosto As String, ByVal strPEC As String, ByVal strTipoDocIdentità As String, ByVal strNumDocIdentità As String, ByVal bitClientePA As Boolean, ByVal userState As Object)
            ' The registration callback is created once and reused for every background
            ' registration.
            If (Me.SQL_RegistraNominativoOperationCompleted Is Nothing) Then
                Me.SQL_RegistraNominativoOperationCompleted = AddressOf Me.OnSQL_RegistraNominativoOperationCompleted
            End If
            ' The array must list the sixty-four values in exactly the same order as the blocking
            ' call, because the values are bound to parameters by position. Strings passed as
            ' Nothing, such as strPEC or strCodUfficioPA, are omitted from the request rather than
            ' sent empty.
            Me.InvokeAsync("SQL_RegistraNominativo", New Object() {strCodice, intTIpoCOntatto, intIDTipologia, intIDNaturaGiuridica, strDescrizioneNominativo, strRiferimentoPersona, strRagSociale, strCognome, strNome, strDataDiNascita, strComuneDiNascita, strIDStatoCivile, strPiva, strCodiceFiscale, strIndirizzo, strCap, strCittà, strProvincia, strTelefono, strTelefono2, strCellulare, strFax, strEmail, strSitoWeb, intListino, intIDCodiceIVA, bitSelezionataIVA, strDescrizioneIVA, intIDBanca, strBanca, strABI, strCAB, strCCNum, strCIN, strIBAN, intIDModPagamento, strNote, intIDAgenteAssociato, valProvvigione, Affidabilita, valCreditoIniziale, strNazione, valSconto, strPasswordWeb, valSconto1, valSconto2, valSconto3, intIDDestinazionePredef, intIDSpedizione, intIDPorto, intIDVettore, bitCliente, bitFornitore, valFido, intModDataProdLotto, intCategoriaCliente, bitIvaSospesa, bitDisabilita, strCodUfficioPA, strCodCentroDiCosto, strPEC, strTipoDocIdentità, strNumDocIdentità, bitClientePA}, Me.SQL_RegistraNominativoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the end of a background registration into SQL_RegistraNominativoCompleted.
        ''' </summary>
        Private Sub OnSQL_RegistraNominativoOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the result of the registration, including any failure, is
            ' never surfaced.
            If (Not (Me.SQL_RegistraNominativoCompletedEvent) Is Nothing) Then
                ' The cast to InvokeCompletedEventArgs works because the protocol always supplies
                ' that type to these callbacks.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event carries only status and userState. Code that needs the stored record
                ' must read it back through some other call.
                RaiseEvent SQL_RegistraNominativoCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace

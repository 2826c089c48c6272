Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSSincrEmpty
    
    Partial Public Class Service1
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Overloads Sub SQL_Registra_ARTICOLOAsync(ByVal intIDTipologiaArt As Integer, ByVal strCodiceArticolo As String, ByVal strCodArticoloSost As String, ByVal strCodFornitore As String, ByVal intCategoria As Integer, ByVal strDescrizione As String, ByVal strUM As String, ByVal intIDCodiceIva As Integer, ByVal intIDFornitore As Integer, ByVal valPrezzoFornitore As Decimal, ByVal valPrezzoFornitoreIvato As Decimal, ByVal strBarcode As String, ByVal strNoteArticolo As String, ByVal valQtàMinima As Single, ByVal prodAssemblato As Boolean, ByVal strFinitura As String, ByVal strCodFinitura As String, ByVal strMisure As String, ByVal valProvvigione As Single, ByVal intIDContoAcquisti As Integer, ByVal intIDContoVendita As Integer, ByVal strCampoLibero1 As String, ByVal strCampoLibero2 As String, ByVal valEcoContributo As Decimal, ByVal valqtaDisponibile As Single, ByVal valsc1 As Single, ByVal valsc2 As Single, ByVal valsc3 As Single, ByVal strCodIva As String, ByVal valAliqIva As Decimal, ByVal valPeso As Single, ByVal strPathFileImmagine As String, ByVal strUMPeso As String, ByVal intIDTaglie As Integer, ByVal valSc1Forn As Single, ByVal valSc2Forn As Single, ByVal valSc3Forn As Single, ByVal valPrzAcqScontato As Decimal, ByVal valPrzAcqScontatoIvato As Decimal, ByVal strUltimoFornitore As String, ByVal strNomeFIleIMg As String, ByVal strOpDaEseguire As String, ByVal strEffettuatoDa As String, ByVal strMOdello As String, ByVal strMarca As String, ByVal strTipo As String, ByVal strSerie As String, ByVal intIDMagAssoc As Integer, ByVal userState As Object)
            ' The delegate is built only once, so every pending save shares one callback.
            ' Concurrent saves are told apart only by the userState each caller passed.
            If (Me.SQL_Registra_ARTICOLOOperationCompleted Is Nothing) Then
                ' AddressOf binds the callback to this instance, so completion is always reported
                ' through the events of the same proxy that started the call.
                Me.SQL_Registra_ARTICOLOOperationCompleted = AddressOf Me.OnSQL_Registra_ARTICOLOOperationCompleted
            End If
            ' The 48 values must stay in exactly this order, because they are serialized by
            ' position against the service's parameter list; one swapped entry shifts every
            ' following field. InvokeAsync returns at once and posts the callback through the
            ' operation it creates for the call, so a save started on a Windows Forms UI thread
            ' completes on that thread. A second pending call with the same non-Nothing userState
            ' is rejected.
            Me.InvokeAsync("SQL_Registra_ARTICOLO", New Object() {intIDTipologiaArt, strCodiceArticolo, strCodArticoloSost, strCodFornitore, intCategoria, strDescrizione, strUM, intIDCodiceIva, intIDFornitore, valPrezzoFornitore, valPrezzoFornitoreIvato, strBarcode, strNoteArticolo, valQtàMinima, prodAssemblato, strFinitura, strCodFinitura, strMisure, valProvvigione, intIDContoAcquisti, intIDContoVendita, strCampoLibero1, strCampoLibero2, valEcoContributo, valqtaDisponibile, valsc1, valsc2, valsc3, strCodIva, valAliqIva, valPeso, strPathFileImmagine, strUMPeso, intIDTaglie, valSc1Forn, valSc2Forn, valSc3Forn, valPrzAcqScontato, valPrzAcqScontatoIvato, strUltimoFornitore, strNomeFIleIMg, strOpDaEseguire, strEffettuatoDa, strMOdello, strMarca, strTipo, strSerie, intIDMagAssoc}, Me.SQL_Registra_ARTICOLOOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The argument is typed Object because it must fit the SendOrPostCallback signature;
        ''' InvokeAsync passes an InvokeCompletedEventArgs here.
        ''' </summary>
        Private Sub OnSQL_Registra_ARTICOLOOperationCompleted(ByVal arg As Object)
            ' The event's hidden backing field is Nothing when no handler is attached. In that
            ' case the outcome, including any error, is discarded without being thrown anywhere.
            If (Not (Me.SQL_Registra_ARTICOLOCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole Results array is handed on, so the typed event arguments can read the
                ' service's return value from index 0 and keep the error, cancel flag and caller
                ' state.
                RaiseEvent SQL_Registra_ARTICOLOCompleted(Me, New SQL_Registra_ARTICOLOCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Ins_TabRatePagamenti", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub Ins_TabRatePagamenti(ByVal nGiorniScad As Integer, ByVal IDModPagamento As Integer, ByVal PagFineMese As Boolean)
            ' Blocks the calling thread until the response arrives; on the UI thread the form
            ' stays unresponsive meanwhile. A SOAP fault surfaces as SoapException and a transport
            ' failure as WebException. The three values are serialized in this order: days to due
            ' date, payment-method id, end-of-month flag.
            Me.Invoke("Ins_TabRatePagamenti", New Object() {nGiorniScad, IDModPagamento, PagFineMese})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Ins_TabRatePagamentiAsync(ByVal nGiorniScad As Integer, ByVal IDModPagamento As Integer, ByVal PagFineMese As Boolean)
            ' Passes userState as Nothing, so the completion handler cannot tell this call apart
            ' from other calls started the same way.
            Me.Ins_TabRatePagamentiAsync(nGiorniScad, IDModPagamento, PagFineMese, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Ins_TabRatePagamentiAsync(ByVal nGiorniScad As Integer, ByVal IDModPagamento As Integer, ByVal PagFineMese As Boolean, ByVal userState As Object)
            ' The delegate is set on first use only, which makes the later InvokeAsync call always
            ' receive a non-Nothing callback.
            If (Me.Ins_TabRatePagamentiOperationCompleted Is Nothing) Then
                Me.Ins_TabRatePagamentiOperationCompleted = AddressOf Me.OnIns_TabRatePagamentiOperationCompleted
            End If
            ' The argument array mirrors the blocking overload, so both forms send the same three
            ' values in the same order.
            Me.InvokeAsync("Ins_TabRatePagamenti", New Object() {nGiorniScad, IDModPagamento, PagFineMese}, Me.Ins_TabRatePagamentiOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The service returns nothing for this operation, so the handler below has no results to
        ''' unpack.
        ''' </summary>
        Private Sub OnIns_TabRatePagamentiOperationCompleted(ByVal arg As Object)
            If (Not (Me.Ins_TabRatePagamentiCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Plain AsyncCompletedEventArgs are used because there is no return value.
                ' Handlers can only inspect Error, Cancelled and UserState, and must check Error
                ' themselves, since nothing is rethrown for them.
                RaiseEvent Ins_TabRatePagamentiCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Ins_TabModalitàPagamento", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub Ins_TabModalitàPagamento(ByVal strDescrizione As String, ByVal bitPredefinito As Boolean, ByVal strAccreditoIn As String, ByVal bitPagamentoImmediato As Boolean, ByVal strtipoPagamento As String, ByVal IDBanca As Integer, ByVal nGiorniAdd As Integer, ByVal bitAddGiorni As Boolean)
            ' Sends the eight payment-method fields in declaration order. Two Boolean and two
            ' String parameters sit side by side, so a swap compiles fine but stores the wrong
            ' values.
            Me.Invoke("Ins_TabModalitàPagamento", New Object() {strDescrizione, bitPredefinito, strAccreditoIn, bitPagamentoImmediato, strtipoPagamento, IDBanca, nGiorniAdd, bitAddGiorni})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Ins_TabModalitàPagamentoAsync(ByVal strDescrizione As String, ByVal bitPredefinito As Boolean, ByVal strAccreditoIn As String, ByVal bitPagamentoImmediato As Boolean, ByVal strtipoPagamento As String, ByVal IDBanca As Integer, ByVal nGiorniAdd As Integer, ByVal bitAddGiorni As Boolean)
            ' Forwards to the full overload with a Nothing userState.
            Me.Ins_TabModalitàPagamentoAsync(strDescrizione, bitPredefinito, strAccreditoIn, bitPagamentoImmediato, strtipoPagamento, IDBanca, nGiorniAdd, bitAddGiorni, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Ins_TabModalitàPagamentoAsync(ByVal strDescrizione As String, ByVal bitPredefinito As Boolean, ByVal strAccreditoIn As String, ByVal bitPagamentoImmediato As Boolean, ByVal strtipoPagamento As String, ByVal IDBanca As Integer, ByVal nGiorniAdd As Integer, ByVal bitAddGiorni As Boolean, ByVal userState As Object)
            ' The completion delegate is shared by every insert started on this proxy instance.
            If (Me.Ins_TabModalitàPagamentoOperationCompleted Is Nothing) Then
                Me.Ins_TabModalitàPagamentoOperationCompleted = AddressOf Me.OnIns_TabModalitàPagamentoOperationCompleted
            End If
            ' The argument array must match the blocking overload element for element so that both
            ' paths send identical requests.
            Me.InvokeAsync("Ins_TabModalitàPagamento", New Object() {strDescrizione, bitPredefinito, strAccreditoIn, bitPagamentoImmediato, strtipoPagamento, IDBanca, nGiorniAdd, bitAddGiorni}, Me.Ins_TabModalitàPagamentoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Unpacks the outcome of the insert and raises the public event only when someone listens.
        ''' </summary>
        Private Sub OnIns_TabModalitàPagamentoOperationCompleted(ByVal arg As Object)
            If (Not (Me.Ins_TabModalitàPagamentoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' No return value is carried, so a failed insert is visible only through the Error
                ' property of these arguments.
                RaiseEvent Ins_TabModalitàPagamentoCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Upd_TabModalitaPagamento", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub Upd_TabModalitaPagamento(ByVal strDescrizione As String, ByVal bitPredefinito As Boolean, ByVal strAccreditoIn As String, ByVal bitPagamentoImmediato As Boolean, ByVal strtipoPagamento As String, ByVal IDBanca As Integer, ByVal nGiorniAdd As Integer, ByVal bitAddGiorni As Boolean, ByVal intIDModPagamento As Integer)
            ' Sends the same eight fields as the insert, with the id of the payment method to
            ' change as the ninth value; moving the id elsewhere in the array would misplace every
            ' value after it.
            Me.Invoke("Upd_TabModalitaPagamento", New Object() {strDescrizione, bitPredefinito, strAccreditoIn, bitPagamentoImmediato, strtipoPagamento, IDBanca, nGiorniAdd, bitAddGiorni, intIDModPagamento})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Upd_TabModalitaPagamentoAsync(ByVal strDescrizione As String, ByVal bitPredefinito As Boolean, ByVal strAccreditoIn As String, ByVal bitPagamentoImmediato As Boolean, ByVal strtipoPagamento As String, ByVal IDBanca As Integer, ByVal nGiorniAdd As Integer, ByVal bitAddGiorni As Boolean, ByVal intIDModPagamento As Integer)
            ' Forwards with userState Nothing, leaving the handler without a way to match this
            ' call.
            Me.Upd_TabModalitaPagamentoAsync(strDescrizione, bitPredefinito, strAccreditoIn, bitPagamentoImmediato, strtipoPagamento, IDBanca, nGiorniAdd, bitAddGiorni, intIDModPagamento, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Upd_TabModalitaPagamentoAsync(ByVal strDescrizione As String, ByVal bitPredefinito As Boolean, ByVal strAccreditoIn As String, ByVal bitPagamentoImmediato As Boolean, ByVal strtipoPagamento As String, ByVal IDBanca As Integer, ByVal nGiorniAdd As Integer, ByVal bitAddGiorni As Boolean, ByVal intIDModPagamento As Integer, ByVal userState As Object)
            ' The delegate is created lazily, like the other operations, and is then reused for
            ' every update.
            If (Me.Upd_TabModalitaPagamentoOperationCompleted Is Nothing) Then
                Me.Upd_TabModalitaPagamentoOperationCompleted = AddressOf Me.OnUpd_TabModalitaPagamentoOperationCompleted
            End If
            ' The id travels last here as well, matching the blocking Upd_TabModalitaPagamento.
            Me.InvokeAsync("Upd_TabModalitaPagamento", New Object() {strDescrizione, bitPredefinito, strAccreditoIn, bitPagamentoImmediato, strtipoPagamento, IDBanca, nGiorniAdd, bitAddGiorni, intIDModPagamento}, Me.Upd_TabModalitaPagamentoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the completion data for an update into the public event.
        ''' </summary>
        Private Sub OnUpd_TabModalitaPagamentoOperationCompleted(ByVal arg As Object)
            If (Not (Me.Upd_TabModalitaPagamentoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The update has no return value; handlers learn of failure only from Error and of
                ' cancellation only from Cancelled.
                RaiseEvent Upd_TabModalitaPagamentoCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Shadows hides the base method only when it is called through a Service1 reference.
            ' The pending call registered with this userState is stopped; its Completed event then
            ' reports Cancelled as True, and a typed Result getter would throw.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether a URL points to a service on this machine: the host must be localhost,
        ''' in any letter case, and the port must be at least 1024.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing and the empty string are answered False before any parsing takes place.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The Uri constructor throws on a relative or malformed string, so such input raises
            ' an exception instead of returning False.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IDLicenzaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the call's results; element 0 is the service's return value, and the constructor
        ''' sets this field once.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend restricts creation to this assembly; callers only receive instances through
        ''' Completed events.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws when the call failed or was cancelled, before results is touched. Reading
                ' Result without first checking Error or Cancelled therefore needs a Try block.
                Me.RaiseExceptionIfNecessary
                ' With Option Strict Off, CType applies Visual Basic conversion: a missing value
                ' gives Nothing, and a non-string value is converted to its text.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class _DBHOST_CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Error, cancel flag and caller state go to the base class; only the results array is kept
        ''' here.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' The check comes first so that a service error surfaces as the original
                ' exception, wrapped, instead of a failure on the array.
                Me.RaiseExceptionIfNecessary
                ' Element 0 is read regardless of the array's length; an empty results array would
                ' raise IndexOutOfRangeException here.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class _DBNAME_CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Rethrows the stored error, wrapped by the base class, or reports cancellation
                ' with an InvalidOperationException.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class _USER_CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' The getter repeats the check on every read, so each access to a failed result
                ' throws again.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class _PASS_CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Any read on a cancelled call throws here rather than returning Nothing.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class _DataSetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 holds the DataSet the service returned for this query.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Checked before the cast so that a failed query never yields a partial DataSet.
                Me.RaiseExceptionIfNecessary
                ' CType to DataSet passes Nothing through unchanged and throws
                ' InvalidCastException for any other type, so handlers must allow for a Nothing
                ' result.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class _DataSetListiniCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' The same DataSet reference is returned on every read, so changes made by one
                ' handler are seen by later readers.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class _DataSetAllDBCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' A cancelled or failed call never reaches this cast, because the line above
                ' throws first.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class _sqlScalar_intCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                ' Guarding here keeps an error from being misread as a zero count.
                Me.RaiseExceptionIfNecessary
                ' CType on a Nothing element gives 0, so an empty reply and a real 0 cannot be
                ' told apart; a boxed Long too big for Integer raises OverflowException.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class sqlScalar_bitCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' A Nothing element converts to False, which looks the same as a genuine False
                ' from the service.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class _sqlScalar_dblCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Double
            Get
                Me.RaiseExceptionIfNecessary
                ' A Nothing element gives 0.0; a boxed Integer or Decimal is widened to Double by
                ' Visual Basic conversion.
                Return CType(Me.results(0),Double)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class _sqlScalar_decCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Decimal
            Get
                Me.RaiseExceptionIfNecessary
                ' Decimal keeps exact cents, unlike the Double and Single variants; a Nothing
                ' element gives 0.
                Return CType(Me.results(0),Decimal)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class _sqlScalar_snlCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Single
            Get
                Me.RaiseExceptionIfNecessary
                ' Single holds about seven significant digits, so large or finely divided values
                ' come back rounded.
                Return CType(Me.results(0),Single)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class _sqlScalarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Long
            Get
                Me.RaiseExceptionIfNecessary
                ' Long covers the full 64-bit range, so a boxed Integer widens to it without loss.
                Return CType(Me.results(0),Long)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class sqlScalar_strCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' A boxed number in element 0 would come back as its text, for example 5 becoming
                ' "5".
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class _sqlScalar_intAllDBCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' Like the other Integer variants, this returns 0 when the service sent no value.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class sqlScalar_strAllDBCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns Nothing when element 0 is Nothing, so callers should test before using
                ' string members.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class _sqlScalar_intBelbeRelCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' Overflow or a non-numeric element makes this CType throw, and no error property
                ' is set in that case.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class sqlScalar_str_stringaConnCorrenteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' The rethrow above covers only service-side failure; a type mismatch here throws
                ' InvalidCastException from the getter itself.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class _sqlScalar_int_ConnCorrenteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' Integer result read from index 0; a Boolean element would convert to -1 or 0
                ' under Visual Basic rules.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SQL_DSTabellaCodiciIvaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the service's DataSet or Nothing; every read goes through the error
                ' check first.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SQL_VerEsistenzaCodiceIvaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' Guarded read of a Boolean answer; Nothing gives False, so a check for existence
                ' cannot tell a missing reply from a negative one.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SQL_RicavaIDDaAliqIva_InImportArticoliCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' An unmatched lookup that the service sends back as an empty value converts to 0
                ' here.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SQL_RicavaIDCodIvaDaAliqIvaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' The last wrapper follows the same rule: the error and cancel check comes first,
                ' then element 0 is converted to Integer, with 0 when nothing was returned.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
End Namespace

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
        Public Overloads Sub SQl_InsertInTabNumerazioneDocAsync(ByVal intNumeroDocumento As Integer, ByVal strNumSec As String, ByVal strNumerazione As String, ByVal strDataDocumento As String, ByVal strNumFattFornitore As String, ByVal strDataFattFornitore As String, ByVal intIDAnagrafica As Integer, ByVal strNumDDT As String, ByVal strDataDDT As String, ByVal intTipoDocumento As Integer, ByVal intAnnoDocumento As Integer, ByVal userState As Object)
            ' The delegate is created once and reused. The base class calls it after the request
            ' ends, through the synchronization context captured when InvokeAsync was called, so a
            ' call started on the Windows Forms UI thread also reports back on that thread.
            If (Me.SQl_InsertInTabNumerazioneDocOperationCompleted Is Nothing) Then
                Me.SQl_InsertInTabNumerazioneDocOperationCompleted = AddressOf Me.OnSQl_InsertInTabNumerazioneDocOperationCompleted
            End If
            ' The eleven values are serialized by position against the operation named in the
            ' first argument, so the array must follow that operation's parameter order. Swapping
            ' two neighbours of the same type, such as strNumDDT and strDataDDT, still compiles
            ' and is sent without any error. Dates travel here as strings, so no format is checked
            ' or converted on this side.
            Me.InvokeAsync("SQl_InsertInTabNumerazioneDoc", New Object() {intNumeroDocumento, strNumSec, strNumerazione, strDataDocumento, strNumFattFornitore, strDataFattFornitore, intIDAnagrafica, strNumDDT, strDataDDT, intTipoDocumento, intAnnoDocumento}, Me.SQl_InsertInTabNumerazioneDocOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called by the base class when the request finishes, whether it succeeded, failed or was
        ''' cancelled. arg carries the base class's InvokeCompletedEventArgs, which is why the
        ''' direct CType cast below is used.
        ''' </summary>
        Private Sub OnSQl_InsertInTabNumerazioneDocOperationCompleted(ByVal arg As Object)
            ' SQl_InsertInTabNumerazioneDocCompletedEvent is the hidden backing field Visual Basic
            ' creates for the event, and it is Nothing while no handler is attached. In that case
            ' nothing is raised, and the outcome, including any Error, reaches no one.
            If (Not (Me.SQl_InsertInTabNumerazioneDocCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Only Error, Cancelled and UserState are passed on. The operation returns no
                ' value, so there is nothing else to forward, and a handler must test Error before
                ' treating the insert as done.
                RaiseEvent SQl_InsertInTabNumerazioneDocCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Ins_ElencoMagazzini", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub Ins_ElencoMagazzini(ByVal strDescrizione As String, ByVal intIDAziendaCorrente As Integer)
            ' Blocks the calling thread until the service replies, which on the UI thread also
            ' freezes the form until then. A SOAP fault from the service arrives here as a
            ' SoapException and a network failure as a WebException, and both are thrown to the
            ' caller.
            Me.Invoke("Ins_ElencoMagazzini", New Object() {strDescrizione, intIDAziendaCorrente})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Ins_ElencoMagazziniAsync(ByVal strDescrizione As String, ByVal intIDAziendaCorrente As Integer)
            ' Passing Nothing as userState means that, in the Ins_ElencoMagazziniCompleted
            ' handler, two concurrent inserts cannot be told apart by state.
            Me.Ins_ElencoMagazziniAsync(strDescrizione, intIDAziendaCorrente, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Ins_ElencoMagazziniAsync(ByVal strDescrizione As String, ByVal intIDAziendaCorrente As Integer, ByVal userState As Object)
            If (Me.Ins_ElencoMagazziniOperationCompleted Is Nothing) Then
                Me.Ins_ElencoMagazziniOperationCompleted = AddressOf Me.OnIns_ElencoMagazziniOperationCompleted
            End If
            ' The element names in the wrapped literal body come from the parameter names of the
            ' Ins_ElencoMagazzini method above. Renaming strDescrizione or intIDAziendaCorrente
            ' there therefore changes the message the service reads, even though this call site
            ' looks untouched.
            Me.InvokeAsync("Ins_ElencoMagazzini", New Object() {strDescrizione, intIDAziendaCorrente}, Me.Ins_ElencoMagazziniOperationCompleted, userState)
        End Sub
        
        Private Sub OnIns_ElencoMagazziniOperationCompleted(ByVal arg As Object)
            ' RaiseEvent reads the backing field again on its own. So if a handler is removed
            ' between this check and the raise, RaiseEvent simply finds no handlers and does
            ' nothing.
            If (Not (Me.Ins_ElencoMagazziniCompletedEvent) Is Nothing) Then
                ' Only the base class's arguments are unpacked here. Reading Result would give
                ' nothing useful, because the operation has no return value.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Ins_ElencoMagazziniCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Upd_ElencoMagazzini", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub Upd_ElencoMagazzini(ByVal strDescrizione As String, ByVal intIDMagazzino As Integer)
            ' Only the new description and the id are sent. A call such as
            ' Upd_ElencoMagazzini("Main", 3) blocks until the reply arrives, and a zero or
            ' negative id goes out unchanged, since no range is checked here.
            Me.Invoke("Upd_ElencoMagazzini", New Object() {strDescrizione, intIDMagazzino})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Upd_ElencoMagazziniAsync(ByVal strDescrizione As String, ByVal intIDMagazzino As Integer)
            ' Forwards with Nothing as userState, which makes a later cancellation or matching of
            ' this particular call by state impossible.
            Me.Upd_ElencoMagazziniAsync(strDescrizione, intIDMagazzino, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Upd_ElencoMagazziniAsync(ByVal strDescrizione As String, ByVal intIDMagazzino As Integer, ByVal userState As Object)
            If (Me.Upd_ElencoMagazziniOperationCompleted Is Nothing) Then
                Me.Upd_ElencoMagazziniOperationCompleted = AddressOf Me.OnUpd_ElencoMagazziniOperationCompleted
            End If
            ' This uses the same operation name string as the blocking method. The base class
            ' looks up the method metadata by that name, so the string and the method name must
            ' stay identical.
            Me.InvokeAsync("Upd_ElencoMagazzini", New Object() {strDescrizione, intIDMagazzino}, Me.Upd_ElencoMagazziniOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpd_ElencoMagazziniOperationCompleted(ByVal arg As Object)
            ' When no handler is subscribed, the completed request is dropped without any sign,
            ' whether it succeeded or not.
            If (Not (Me.Upd_ElencoMagazziniCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Cancelled is true only when the call was cancelled through the base class using
                ' the same userState. In that case Error carries nothing meaningful to check.
                RaiseEvent Upd_ElencoMagazziniCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SQL_ImpostaDataUltimoAccesso", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SQL_ImpostaDataUltimoAccesso(ByVal intIDUtente As Integer, ByVal dataCorr As Date)
            ' dataCorr is serialized as an XML dateTime that includes the time of day. A caller
            ' passing Date.Now therefore sends the full timestamp, not just the date.
            Me.Invoke("SQL_ImpostaDataUltimoAccesso", New Object() {intIDUtente, dataCorr})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SQL_ImpostaDataUltimoAccessoAsync(ByVal intIDUtente As Integer, ByVal dataCorr As Date)
            ' Same values as the blocking call, with Nothing as state. The caller gets no hint of
            ' failure unless it handles SQL_ImpostaDataUltimoAccessoCompleted and reads Error.
            Me.SQL_ImpostaDataUltimoAccessoAsync(intIDUtente, dataCorr, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SQL_ImpostaDataUltimoAccessoAsync(ByVal intIDUtente As Integer, ByVal dataCorr As Date, ByVal userState As Object)
            If (Me.SQL_ImpostaDataUltimoAccessoOperationCompleted Is Nothing) Then
                Me.SQL_ImpostaDataUltimoAccessoOperationCompleted = AddressOf Me.OnSQL_ImpostaDataUltimoAccessoOperationCompleted
            End If
            ' The Date travels inside the object array as a boxed value. It is serialized when the
            ' request is built, not when this method returns.
            Me.InvokeAsync("SQL_ImpostaDataUltimoAccesso", New Object() {intIDUtente, dataCorr}, Me.SQL_ImpostaDataUltimoAccessoOperationCompleted, userState)
        End Sub
        
        Private Sub OnSQL_ImpostaDataUltimoAccessoOperationCompleted(ByVal arg As Object)
            ' The check is needed before the cast only to avoid the allocation, since RaiseEvent
            ' with no handlers would itself do nothing.
            If (Not (Me.SQL_ImpostaDataUltimoAccessoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SQL_ImpostaDataUltimoAccessoCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SQL_INSERT_InUTENTI", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SQL_INSERT_InUTENTI(ByVal strNominativo As String, ByVal strNomeUtente As String, ByVal strPassword As String, ByVal bitAdministrator As Boolean, ByVal strCode As String, ByVal strNOte As String)
            ' The six values go in signature order. bitAdministrator is written as the XML boolean
            ' true or false, and every string is sent exactly as passed, with no trimming or
            ' checking on this side.
            Me.Invoke("SQL_INSERT_InUTENTI", New Object() {strNominativo, strNomeUtente, strPassword, bitAdministrator, strCode, strNOte})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SQL_INSERT_InUTENTIAsync(ByVal strNominativo As String, ByVal strNomeUtente As String, ByVal strPassword As String, ByVal bitAdministrator As Boolean, ByVal strCode As String, ByVal strNOte As String)
            ' Delegates with Nothing as userState. Any result of the insert is known only through
            ' the SQL_INSERT_InUTENTICompleted event's Error and Cancelled fields.
            Me.SQL_INSERT_InUTENTIAsync(strNominativo, strNomeUtente, strPassword, bitAdministrator, strCode, strNOte, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SQL_INSERT_InUTENTIAsync(ByVal strNominativo As String, ByVal strNomeUtente As String, ByVal strPassword As String, ByVal bitAdministrator As Boolean, ByVal strCode As String, ByVal strNOte As String, ByVal userState As Object)
            If (Me.SQL_INSERT_InUTENTIOperationCompleted Is Nothing) Then
                Me.SQL_INSERT_InUTENTIOperationCompleted = AddressOf Me.OnSQL_INSERT_InUTENTIOperationCompleted
            End If
            Me.InvokeAsync("SQL_INSERT_InUTENTI", New Object() {strNominativo, strNomeUtente, strPassword, bitAdministrator, strCode, strNOte}, Me.SQL_INSERT_InUTENTIOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs after a background user insert ends. It forwards the outcome to subscribers and
        ''' does no logging or retry of its own.
        ''' </summary>
        Private Sub OnSQL_INSERT_InUTENTIOperationCompleted(ByVal arg As Object)
            If (Not (Me.SQL_INSERT_InUTENTICompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SQL_INSERT_InUTENTICompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SQL_UPDATE_InUTENTI", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SQL_UPDATE_InUTENTI(ByVal strNominativo As String, ByVal strNomeUtente As String, ByVal strPassword As String, ByVal bitAdministrator As Boolean, ByVal strCode As String, ByVal intIDUtente As Integer, ByVal bitSospendiAccount As Boolean, ByVal strNOte As String)
            ' intIDUtente is sixth, between strCode and bitSospendiAccount. The array must follow
            ' this signature, not that of SQL_INSERT_InUTENTI, which has no id and no suspension
            ' flag, so copying its argument list here would shift every later value.
            Me.Invoke("SQL_UPDATE_InUTENTI", New Object() {strNominativo, strNomeUtente, strPassword, bitAdministrator, strCode, intIDUtente, bitSospendiAccount, strNOte})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SQL_UPDATE_InUTENTIAsync(ByVal strNominativo As String, ByVal strNomeUtente As String, ByVal strPassword As String, ByVal bitAdministrator As Boolean, ByVal strCode As String, ByVal intIDUtente As Integer, ByVal bitSospendiAccount As Boolean, ByVal strNOte As String)
            ' Forwards all eight values plus Nothing. The overload below is the only one that
            ' wires the completion callback.
            Me.SQL_UPDATE_InUTENTIAsync(strNominativo, strNomeUtente, strPassword, bitAdministrator, strCode, intIDUtente, bitSospendiAccount, strNOte, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SQL_UPDATE_InUTENTIAsync(ByVal strNominativo As String, ByVal strNomeUtente As String, ByVal strPassword As String, ByVal bitAdministrator As Boolean, ByVal strCode As String, ByVal intIDUtente As Integer, ByVal bitSospendiAccount As Boolean, ByVal strNOte As String, ByVal userState As Object)
            If (Me.SQL_UPDATE_InUTENTIOperationCompleted Is Nothing) Then
                Me.SQL_UPDATE_InUTENTIOperationCompleted = AddressOf Me.OnSQL_UPDATE_InUTENTIOperationCompleted
            End If
            ' The argument order here must match the blocking method exactly, since both resolve
            ' to the same operation metadata by name.
            Me.InvokeAsync("SQL_UPDATE_InUTENTI", New Object() {strNominativo, strNomeUtente, strPassword, bitAdministrator, strCode, intIDUtente, bitSospendiAccount, strNOte}, Me.SQL_UPDATE_InUTENTIOperationCompleted, userState)
        End Sub
        
        Private Sub OnSQL_UPDATE_InUTENTIOperationCompleted(ByVal arg As Object)
            If (Not (Me.SQL_UPDATE_InUTENTICompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised with this proxy as sender. A form that updates several users can match
                ' each completion to its request only through UserState.
                RaiseEvent SQL_UPDATE_InUTENTICompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/sql_InsertInTabRisorsePlanning", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub sql_InsertInTabRisorsePlanning(ByVal strTipologia As String, ByVal strRisorsa_Attività As String, ByVal strIndirizzo As String, ByVal strCittà As String, ByVal strCap As String, ByVal strProvincia As String, ByVal strTelefono As String, ByVal strEmail As String, ByVal strNOte As String)
            ' Nine strings and no id. The service receives no key for the new resource, and since
            ' this is a Sub, the caller cannot learn the new row's id from it.
            Me.Invoke("sql_InsertInTabRisorsePlanning", New Object() {strTipologia, strRisorsa_Attività, strIndirizzo, strCittà, strCap, strProvincia, strTelefono, strEmail, strNOte})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub sql_InsertInTabRisorsePlanningAsync(ByVal strTipologia As String, ByVal strRisorsa_Attività As String, ByVal strIndirizzo As String, ByVal strCittà As String, ByVal strCap As String, ByVal strProvincia As String, ByVal strTelefono As String, ByVal strEmail As String, ByVal strNOte As String)
            ' Forwards with Nothing as state. The background insert returns at once and completes
            ' later through sql_InsertInTabRisorsePlanningCompleted.
            Me.sql_InsertInTabRisorsePlanningAsync(strTipologia, strRisorsa_Attività, strIndirizzo, strCittà, strCap, strProvincia, strTelefono, strEmail, strNOte, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub sql_InsertInTabRisorsePlanningAsync(ByVal strTipologia As String, ByVal strRisorsa_Attività As String, ByVal strIndirizzo As String, ByVal strCittà As String, ByVal strCap As String, ByVal strProvincia As String, ByVal strTelefono As String, ByVal strEmail As String, ByVal strNOte As String, ByVal userState As Object)
            If (Me.sql_InsertInTabRisorsePlanningOperationCompleted Is Nothing) Then
                Me.sql_InsertInTabRisorsePlanningOperationCompleted = AddressOf Me.Onsql_InsertInTabRisorsePlanningOperationCompleted
            End If
            ' Parameter names with accented letters, such as strCittà, become XML element names as
            ' written. Renaming them on the blocking method changes the element names the service
            ' expects.
            Me.InvokeAsync("sql_InsertInTabRisorsePlanning", New Object() {strTipologia, strRisorsa_Attività, strIndirizzo, strCittà, strCap, strProvincia, strTelefono, strEmail, strNOte}, Me.sql_InsertInTabRisorsePlanningOperationCompleted, userState)
        End Sub
        
        Private Sub Onsql_InsertInTabRisorsePlanningOperationCompleted(ByVal arg As Object)
            If (Not (Me.sql_InsertInTabRisorsePlanningCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent sql_InsertInTabRisorsePlanningCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/sql_UpdateInTabRisorsePlanning", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub sql_UpdateInTabRisorsePlanning(ByVal strTipologia As String, ByVal strRisorsa_Attività As String, ByVal strIndirizzo As String, ByVal strCittà As String, ByVal strCap As String, ByVal strProvincia As String, ByVal strTelefono As String, ByVal strEmail As String, ByVal strNOte As String, ByVal intID As Integer)
            ' Same nine strings as the insert, with intID appended last to pick the resource to
            ' change. Mixing up the two argument lists would misplace every value after strNOte.
            Me.Invoke("sql_UpdateInTabRisorsePlanning", New Object() {strTipologia, strRisorsa_Attività, strIndirizzo, strCittà, strCap, strProvincia, strTelefono, strEmail, strNOte, intID})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub sql_UpdateInTabRisorsePlanningAsync(ByVal strTipologia As String, ByVal strRisorsa_Attività As String, ByVal strIndirizzo As String, ByVal strCittà As String, ByVal strCap As String, ByVal strProvincia As String, ByVal strTelefono As String, ByVal strEmail As String, ByVal strNOte As String, ByVal intID As Integer)
            Me.sql_UpdateInTabRisorsePlanningAsync(strTipologia, strRisorsa_Attività, strIndirizzo, strCittà, strCap, strProvincia, strTelefono, strEmail, strNOte, intID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub sql_UpdateInTabRisorsePlanningAsync(ByVal strTipologia As String, ByVal strRisorsa_Attività As String, ByVal strIndirizzo As String, ByVal strCittà As String, ByVal strCap As String, ByVal strProvincia As String, ByVal strTelefono As String, ByVal strEmail As String, ByVal strNOte As String, ByVal intID As Integer, ByVal userState As Object)
            If (Me.sql_UpdateInTabRisorsePlanningOperationCompleted Is Nothing) Then
                Me.sql_UpdateInTabRisorsePlanningOperationCompleted = AddressOf Me.Onsql_UpdateInTabRisorsePlanningOperationCompleted
            End If
            ' The userState given here is the one returned in the event. Reusing one state object
            ' for overlapping calls makes their completions indistinguishable.
            Me.InvokeAsync("sql_UpdateInTabRisorsePlanning", New Object() {strTipologia, strRisorsa_Attività, strIndirizzo, strCittà, strCap, strProvincia, strTelefono, strEmail, strNOte, intID}, Me.sql_UpdateInTabRisorsePlanningOperationCompleted, userState)
        End Sub
        
        Private Sub Onsql_UpdateInTabRisorsePlanningOperationCompleted(ByVal arg As Object)
            If (Not (Me.sql_UpdateInTabRisorsePlanningCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers receive Error as an exception object rather than having it thrown.
                ' Code that ignores it treats a failed update as success.
                RaiseEvent sql_UpdateInTabRisorsePlanningCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/sql_UpdateInTabPlanning", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub sql_UpdateInTabPlanning(ByVal dataSelez As Date, ByVal strOraInizio As String, ByVal strOraFine As String, ByVal _intiDRisorsa As Integer, ByVal _intIDAttivitàEvento As Integer, ByVal strNomeRisorsa As String, ByVal _intIDCLiente As Integer, ByVal strCliente As String, ByVal strNomeAttivitàEvento As String, ByVal strDescrAttivitàDaSvolgere As String, ByVal intIDPlanning As Integer)
            ' strOraInizio and strOraFine are plain strings, so a value such as "08:30" reaches
            ' the service exactly as typed. Nothing here parses them or checks that the start
            ' precedes the end. Resource, client and activity are each sent both as an id and as a
            ' name, and nothing checks that the pairs agree. intIDPlanning, last, picks the
            ' booking to change.
            Me.Invoke("sql_UpdateInTabPlanning", New Object() {dataSelez, strOraInizio, strOraFine, _intiDRisorsa, _intIDAttivitàEvento, strNomeRisorsa, _intIDCLiente, strCliente, strNomeAttivitàEvento, strDescrAttivitàDaSvolgere, intIDPlanning})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub sql_UpdateInTabPlanningAsync(ByVal dataSelez As Date, ByVal strOraInizio As String, ByVal strOraFine As String, ByVal _intiDRisorsa As Integer, ByVal _intIDAttivitàEvento As Integer, ByVal strNomeRisorsa As String, ByVal _intIDCLiente As Integer, ByVal strCliente As String, ByVal strNomeAttivitàEvento As String, ByVal strDescrAttivitàDaSvolgere As String, ByVal intIDPlanning As Integer)
            ' Eleven values forwarded unchanged plus Nothing. dataSelez keeps whatever time of day
            ' the caller set.
            Me.sql_UpdateInTabPlanningAsync(dataSelez, strOraInizio, strOraFine, _intiDRisorsa, _intIDAttivitàEvento, strNomeRisorsa, _intIDCLiente, strCliente, strNomeAttivitàEvento, strDescrAttivitàDaSvolgere, intIDPlanning, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub sql_UpdateInTabPlanningAsync(ByVal dataSelez As Date, ByVal strOraInizio As String, ByVal strOraFine As String, ByVal _intiDRisorsa As Integer, ByVal _intIDAttivitàEvento As Integer, ByVal strNomeRisorsa As String, ByVal _intIDCLiente As Integer, ByVal strCliente As String, ByVal strNomeAttivitàEvento As String, ByVal strDescrAttivitàDaSvolgere As String, ByVal intIDPlanning As Integer, ByVal userState As Object)
            If (Me.sql_UpdateInTabPlanningOperationCompleted Is Nothing) Then
                Me.sql_UpdateInTabPlanningOperationCompleted = AddressOf Me.Onsql_UpdateInTabPlanningOperationCompleted
            End If
            ' Same order as the blocking update. InvokeAsync returns before the request is even
            ' sent, so the caller must not assume the booking changed when this line finishes.
            Me.InvokeAsync("sql_UpdateInTabPlanning", New Object() {dataSelez, strOraInizio, strOraFine, _intiDRisorsa, _intIDAttivitàEvento, strNomeRisorsa, _intIDCLiente, strCliente, strNomeAttivitàEvento, strDescrAttivitàDaSvolgere, intIDPlanning}, Me.sql_UpdateInTabPlanningOperationCompleted, userState)
        End Sub
        
        Private Sub Onsql_UpdateInTabPlanningOperationCompleted(ByVal arg As Object)
            If (Not (Me.sql_UpdateInTabPlanningCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Reports completion of the booking update only. Any refresh of a planning view
                ' depends entirely on the subscriber.
                RaiseEvent sql_UpdateInTabPlanningCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/sql_InsertInTabTabPlanning", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub sql_InsertInTabTabPlanning(ByVal dataSelez As Date, ByVal strOraInizio As String, ByVal strOraFine As String, ByVal _intiDRisorsa As Integer, ByVal _intIDAttivitàEvento As Integer, ByVal strNomeRisorsa As String, ByVal _intIDCLiente As Integer, ByVal strCliente As String, ByVal strNomeAttivitàEvento As String, ByVal strDescrAttivitàDaSvolgere As String)
            ' Same ten values as sql_UpdateInTabPlanning minus intIDPlanning. The operation name
            ' string must stay spelled exactly as the service defines it, or the request is routed
            ' to no operation.
            Me.Invoke("sql_InsertInTabTabPlanning", New Object() {dataSelez, strOraInizio, strOraFine, _intiDRisorsa, _intIDAttivitàEvento, strNomeRisorsa, _intIDCLiente, strCliente, strNomeAttivitàEvento, strDescrAttivitàDaSvolgere})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub sql_InsertInTabTabPlanningAsync(ByVal dataSelez As Date, ByVal strOraInizio As String, ByVal strOraFine As String, ByVal _intiDRisorsa As Integer, ByVal _intIDAttivitàEvento As Integer, ByVal strNomeRisorsa As String, ByVal _intIDCLiente As Integer, ByVal strCliente As String, ByVal strNomeAttivitàEvento As String, ByVal strDescrAttivitàDaSvolgere As String)
            ' Forwards with Nothing as userState. Completion comes only through
            ' sql_InsertInTabTabPlanningCompleted.
            Me.sql_InsertInTabTabPlanningAsync(dataSelez, strOraInizio, strOraFine, _intiDRisorsa, _intIDAttivitàEvento, strNomeRisorsa, _intIDCLiente, strCliente, strNomeAttivitàEvento, strDescrAttivitàDaSvolgere, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub sql_InsertInTabTabPlanningAsync(ByVal dataSelez As Date, ByVal strOraInizio As String, ByVal strOraFine As String, ByVal _intiDRisorsa As Integer, ByVal _intIDAttivitàEvento As Integer, ByVal strNomeRisorsa As String, ByVal _intIDCLiente As Integer, ByVal strCliente As String, ByVal strNomeAttivitàEvento As String, ByVal strDescrAttivitàDaSvolgere As String, ByVal userState As Object)
            If (Me.sql_InsertInTabTabPlanningOperationCompleted Is Nothing) Then
                Me.sql_InsertInTabTabPlanningOperationCompleted = AddressOf Me.Onsql_InsertInTabTabPlanningOperationCompleted
            End If
            ' Values go by position, so _intiDRisorsa and _intIDAttivitàEvento, two neighbouring
            ' Integers, would be silently exchanged if swapped here.
            Me.InvokeAsync("sql_InsertInTabTabPlanning", New Object() {dataSelez, strOraInizio, strOraFine, _intiDRisorsa, _intIDAttivitàEvento, strNomeRisorsa, _intIDCLiente, strCliente, strNomeAttivitàEvento, strDescrAttivitàDaSvolgere}, Me.sql_InsertInTabTabPlanningOperationCompleted, userState)
        End Sub
        
        Private Sub Onsql_InsertInTabTabPlanningOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, a failed booking insert leaves no trace anywhere in this
            ' proxy.
            If (Not (Me.sql_InsertInTabTabPlanningCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent sql_InsertInTabTabPlanningCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SQL_Registra_ARTICOLO", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SQL_Registra_ARTICOLO(ByVal intIDTipologiaArt As Integer, ByVal strCodiceArticolo As String, ByVal strCodArticoloSost As String, ByVal strCodFornitore As String, ByVal intCategoria As Integer, ByVal strDescrizione As String, ByVal strUM As String, ByVal intIDCodiceIva As Integer, ByVal intIDFornitore As Integer, ByVal valPrezzoFornitore As Decimal, ByVal valPrezzoFornitoreIvato As Decimal, ByVal strBarcode As String, ByVal strNoteArticolo As String, ByVal valQtàMinima As Single, ByVal prodAssemblato As Boolean, ByVal strFinitura As String, ByVal strCodFinitura As String, ByVal strMisure As String, ByVal valProvvigione As Single, ByVal intIDContoAcquisti As Integer, ByVal intIDContoVendita As Integer, ByVal strCampoLibero1 As String, ByVal strCampoLibero2 As String, ByVal valEcoContributo As Decimal, ByVal valqtaDisponibile As Single, ByVal valsc1 As Single, ByVal valsc2 As Single, ByVal valsc3 As Single, ByVal strCodIva As String, ByVal valAliqIva As Decimal, ByVal valPeso As Single, ByVal strPathFileImmagine As String, ByVal strUMPeso As String, ByVal intIDTaglie As Integer, ByVal valSc1Forn As Single, ByVal valSc2Forn As Single, ByVal valSc3Forn As Single, ByVal valPrzAcqScontato As Decimal, ByVal valPrzAcqScontatoIvato As Decimal, ByVal strUltimoFornitore As String, ByVal strNomeFIleIMg As String, ByVal strOpDaEseguire As String, ByVal strEffettuatoDa As String, ByVal strMOdello As String, ByVal strMarca As String, ByVal strTipo As String, ByVal strSerie As String, ByVal intIDMagAssoc As Integer) As Integer
            ' Forty-eight values go in signature order. Many neighbours share a type, such as
            ' valsc1, valsc2 and valsc3, or the Decimal prices, so a swap compiles and is sent
            ' without error. Invoke returns an array holding the reply's return value at index 0,
            ' followed by any out values.
            Dim results() As Object = Me.Invoke("SQL_Registra_ARTICOLO", New Object() {intIDTipologiaArt, strCodiceArticolo, strCodArticoloSost, strCodFornitore, intCategoria, strDescrizione, strUM, intIDCodiceIva, intIDFornitore, valPrezzoFornitore, valPrezzoFornitoreIvato, strBarcode, strNoteArticolo, valQtàMinima, prodAssemblato, strFinitura, strCodFinitura, strMisure, valProvvigione, intIDContoAcquisti, intIDContoVendita, strCampoLibero1, strCampoLibero2, valEcoContributo, valqtaDisponibile, valsc1, valsc2, valsc3, strCodIva, valAliqIva, valPeso, strPathFileImmagine, strUMPeso, intIDTaglie, valSc1Forn, valSc2Forn, valSc3Forn, valPrzAcqScontato, valPrzAcqScontatoIvato, strUltimoFornitore, strNomeFIleIMg, strOpDaEseguire, strEffettuatoDa, strMOdello, strMarca, strTipo, strSerie, intIDMagAssoc})
            ' The XmlSerializer has already read the result as an Integer, based on the method's
            ' return type, so this CType only unboxes it. A reply whose result element holds 57
            ' gives results = {57}, and the function returns 57.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SQL_Registra_ARTICOLOAsync(ByVal intIDTipologiaArt As Integer, ByVal strCodiceArticolo As String, ByVal strCodArticoloSost As String, ByVal strCodFornitore As String, ByVal intCategoria As Integer, ByVal strDescrizione As String, ByVal strUM As String, ByVal intIDCodiceIva As Integer, ByVal intIDFornitore As Integer, ByVal valPrezzoFornitore As Decimal, ByVal valPrezzoFornitoreIvato As Decimal, ByVal strBarcode As String, ByVal strNoteArticolo As String, ByVal valQtàMinima As Single, ByVal prodAssemblato As Boolean, ByVal strFinitura As String, ByVal strCodFinitura As String, ByVal strMisure As String, ByVal valProvvigione As Single, ByVal intIDContoAcquisti As Integer, ByVal intIDContoVendita As Integer, ByVal strCampoLibero1 As String, ByVal strCampoLibero2 As String, ByVal valEcoContributo As Decimal, ByVal valqtaDisponibile As Single, ByVal valsc1 As Single, ByVal valsc2 As Single, ByVal valsc3 As Single, ByVal strCodIva As String, ByVal valAliqIva As Decimal, ByVal valPeso As Single, ByVal strPathFileImmagine As String, ByVal strUMPeso As String, ByVal intIDTaglie As Integer, ByVal valSc1Forn As Single, ByVal valSc2Forn As Single, ByVal valSc3Forn As Single, ByVal valPrzAcqScontato As Decimal, ByVal valPrzAcqScontatoIvato As Decimal, ByVal strUltimoFornitore As String, ByVal strNomeFIleIMg As String, ByVal strOpDaEseguire As String, ByVal strEffettuatoDa As String, ByVal strMOdello As String, ByVal strMarca As String, ByVal strTipo As String, ByVal strSerie As String, ByVal intIDMagAssoc As Integer)
            ' Forwards all forty-eight values unchanged, with Nothing as userState. Because this
            ' method is a Sub, the Integer the service returns is available only through the
            ' blocking SQL_Registra_ARTICOLO.
            Me.SQL_Registra_ARTICOLOAsync(intIDTipologiaArt, strCodiceArticolo, strCodArticoloSost, strCodFornitore, intCategoria, strDescrizione, strUM, intIDCodiceIva, intIDFornitore, valPrezzoFornitore, valPrezzoFornitoreIvato, strBarcode, strNoteArticolo, valQtàMinima, prodAssemblato, strFinitura, strCodFinitura, strMisure, valProvvigione, intIDContoAcquisti, intIDContoVendita, strCampoLibero1, strCampoLibero2, valEcoContributo, valqtaDisponibile, valsc1, valsc2, valsc3, strCodIva, valAliqIva, valPeso, strPathFileImmagine, strUMPeso, intIDTaglie, valSc1Forn, valSc2Forn, valSc3Forn, valPrzAcqScontato, valPrzAcqScontatoIvato, strUltimoFornitore, strNomeFIleIMg, strOpDaEseguire, strEffettuatoDa, strMOdello, strMarca, strTipo, strSerie, intIDMagAssoc, Nothing)
        End Sub
        
    End Class
    
End Namespace

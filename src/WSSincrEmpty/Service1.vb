Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSSincrEmpty
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="Service1Soap", [Namespace]:="http://tempuri.org/")>  _
    Partial Public Class Service1
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each field in this run holds a SendOrPostCallback, the delegate type that
        ''' SynchronizationContext and AsyncOperation use to run a method on the context that
        ''' started an operation. Every remote operation has its own field, so the completion of one
        ''' background call is routed only to the handler of that operation and never shares a
        ''' delegate with another.
        ''' </summary>
        Private IDLicenzaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private _DBHOST_OperationCompleted As System.Threading.SendOrPostCallback
        
        Private _DBNAME_OperationCompleted As System.Threading.SendOrPostCallback
        
        Private _USER_OperationCompleted As System.Threading.SendOrPostCallback
        
        Private _PASS_OperationCompleted As System.Threading.SendOrPostCallback
        
        Private _LoginSQLOperationCompleted As System.Threading.SendOrPostCallback
        
        Private _DataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private _DataSetListiniOperationCompleted As System.Threading.SendOrPostCallback
        
        Private _DataSetAllDBOperationCompleted As System.Threading.SendOrPostCallback
        
        Private _sqlScalar_intOperationCompleted As System.Threading.SendOrPostCallback
        
        Private sqlScalar_bitOperationCompleted As System.Threading.SendOrPostCallback
        
        Private _sqlScalar_dblOperationCompleted As System.Threading.SendOrPostCallback
        
        Private _sqlScalar_decOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateQueryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateSqlOperationCompleted As System.Threading.SendOrPostCallback
        
        Private _sql_comandoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private _sqlScalar_snlOperationCompleted As System.Threading.SendOrPostCallback
        
        Private _sqlScalarOperationCompleted As System.Threading.SendOrPostCallback
        
        Private sqlScalar_strOperationCompleted As System.Threading.SendOrPostCallback
        
        Private _sqlScalar_intAllDBOperationCompleted As System.Threading.SendOrPostCallback
        
        Private sqlScalar_strAllDBOperationCompleted As System.Threading.SendOrPostCallback
        
        Private _sqlScalar_intBelbeRelOperationCompleted As System.Threading.SendOrPostCallback
        
        Private sqlScalar_str_stringaConnCorrenteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private _sqlScalar_int_ConnCorrenteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateCommandOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Ins_DlgCategoriaArticoliOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Upd_DlgCategoriaArticoliOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Ins_DlgCategoriaClienteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Upd_DlgCategoriaClienteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SQL_DSTabellaCodiciIvaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SQL_VerEsistenzaCodiceIvaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SQL_RicavaIDDaAliqIva_InImportArticoliOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SQL_RicavaIDCodIvaDaAliqIvaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SQL_RicavaIDCodIvaPredefOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SQL_RicavaAliqIvaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SQL_RicavaDescrIvaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DSDescrizioneIvaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SQL_RecuperaAliqIvaDaCodIvaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SQL_RecuperaIdDaCodIvaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SQL_RicavaCodiceIvaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SQL_InserisciInTabellaCodiciIvaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SQL_ModificaInTabellaCodiciIvaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SQL_Elimina_InTabellaCodiciIvaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Ins_Form_DestinazioneMerceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Upd_Form_DestinazioneMerceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Ins_Form_TipoDestinazioneOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Upd_Form_TipoDestinazioneOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Ins_DlgBancheOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Upd_DlgBancheOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SQL_RegistraNominativoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SQL_ModificaNominativoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SQL_INSERTInTabListiniPrezziOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SQL_RegistraNuovoDocOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SQL_RegistraDettagliDocOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RegistraMovimentiOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SQL_RegistraPagamentiOperationCompleted As System.Threading.SendOrPostCallback
        
        Private _RegistraPrimaNOtaContabileOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Ins_SkTrasporti_FormDOcumentiOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SQl_InsertInTabRegFatturaPagamenti_DettaglioOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SQl_InsertInTabVeicoli_SchedaClienteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SQl_UpdateInTabVeicoli_SchedaClienteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SQl_InsertInTabNumerazioneDocOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Ins_ElencoMagazziniOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Upd_ElencoMagazziniOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SQL_ImpostaDataUltimoAccessoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SQL_INSERT_InUTENTIOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SQL_UPDATE_InUTENTIOperationCompleted As System.Threading.SendOrPostCallback
        
        Private sql_InsertInTabRisorsePlanningOperationCompleted As System.Threading.SendOrPostCallback
        
        Private sql_UpdateInTabRisorsePlanningOperationCompleted As System.Threading.SendOrPostCallback
        
        Private sql_UpdateInTabPlanningOperationCompleted As System.Threading.SendOrPostCallback
        
        Private sql_InsertInTabTabPlanningOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SQL_Registra_ARTICOLOOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Ins_TabRatePagamentiOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The name Ins_TabModalitàPagamento keeps the accented letter, while the update
        ''' counterpart on the next field does not, so the two must always be referred to by their
        ''' exact spellings.
        ''' </summary>
        Private Ins_TabModalitàPagamentoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private Upd_TabModalitaPagamentoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records whether the current UseDefaultCredentials value was set by a caller rather than
        ''' by the constructor. The Url setter drops default credentials only while this is False,
        ''' so a caller's own choice is never undone by a later change of address.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' The endpoint address comes from the application settings and is assigned through the
        ''' shadowing Url property below, so the credential rules in its setter apply from the first
        ''' assignment.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.Url = My.MySettings.Default.ObveVik_WSSincrEmpty_Service1
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This assignment goes through the shadowing setter, which sets
                ' useDefaultCredentialsSetExplicitly to True. The next line must stay after it to
                ' put the flag back to False, or the constructor's own choice would count as a
                ' caller's choice.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' When IsLocalFileSystemWebService rejects the configured URL, the flag is set to
                ' True at once, so later Url changes never touch the credentials of this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows hides the base property only for references typed as Service1. Code holding the
        ''' object as SoapHttpClientProtocol writes the base Url directly and skips the credential
        ''' handling in this setter.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Example: the old URL is accepted by IsLocalFileSystemWebService, the constructor
                ' turned default credentials on, the flag is False, and the new value is rejected,
                ' so credentials are switched off before the switch. In every other combination
                ' the credentials are left as they are.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' MyBase is used instead of Me so that the flag is not set to True. Going
                    ' through the shadowing setter would make this automatic change look like a
                    ' caller's choice and freeze all later behaviour.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The base URL is replaced only after the check, because the condition reads the
                ' old MyBase.Url. Swapping the two steps would test the new value against itself.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadowed for the same reason as Url: only a Service1-typed reference records that the
        ''' caller chose the value.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Only the constructor ever writes False to this flag. Once a caller sets the
                ' property, the flag stays True for the rest of the object's life, and Url changes
                ' stop adjusting credentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each remote operation has its own event with its own handler delegate type, so a handler
        ''' attached here hears only about IDLicenza calls and receives arguments shaped for that
        ''' operation's result.
        ''' </summary>
        Public Event IDLicenzaCompleted As IDLicenzaCompletedEventHandler
        
        ''' <summary>
        ''' _DBHOST_, _DBNAME_, _USER_ and _PASS_ each get a separate event. A caller that needs all
        ''' four connection details must handle each completion on its own and cannot assume any
        ''' order of arrival between them.
        ''' </summary>
        Public Event _DBHOST_Completed As _DBHOST_CompletedEventHandler
        
        Public Event _DBNAME_Completed As _DBNAME_CompletedEventHandler
        
        Public Event _USER_Completed As _USER_CompletedEventHandler
        
        Public Event _PASS_Completed As _PASS_CompletedEventHandler
        
        ''' <summary>
        ''' The leading underscore is part of the member name, so it must be kept in Handles clauses
        ''' and AddHandler statements.
        ''' </summary>
        Public Event _LoginSQLCompleted As _LoginSQLCompletedEventHandler
        
        ''' <summary>
        ''' Separate from _DataSetListiniCompleted and the all-database variant, so a handler
        ''' attached for one kind of query never receives the others' results.
        ''' </summary>
        Public Event _DataSetCompleted As _DataSetCompletedEventHandler
        
        ''' <summary>
        ''' Like every event above, this one is declared with Event and not Shared, so handlers
        ''' belong to one Service1 instance. A second instance needs its own subscriptions.
        ''' </summary>
        Public Event _DataSetListiniCompleted As _DataSetListiniCompletedEventHandler
        
    End Class
    
End Namespace

Option Strict On
Option Explicit On


Namespace WSSincrEmpty
    
    ''' <summary>
    ''' Handler for SQL_RegistraNominativo completion. The plain AsyncCompletedEventArgs carry no
    ''' return value, only Error, Cancelled and UserState. UserState is the object passed when the
    ''' call was started, which tells overlapping calls apart.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub SQL_RegistraNominativoCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    ''' <summary>
    ''' The typed SQL_RegistraNuovoDocCompletedEventArgs carry what this call returns. Check e.Error
    ''' and e.Cancelled before reading it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub SQL_RegistraNuovoDocCompletedEventHandler(ByVal sender As Object, ByVal e As SQL_RegistraNuovoDocCompletedEventArgs)
    
    ''' <summary>
    ''' No result arrives when SQL_RegistraPagamenti completes, and e.Error is the only sign that
    ''' the call failed.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub SQL_RegistraPagamentiCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    ''' <summary>
    ''' SQL_Registra_ARTICOLO delivers a value on completion through its own typed args class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub SQL_Registra_ARTICOLOCompletedEventHandler(ByVal sender As Object, ByVal e As SQL_Registra_ARTICOLOCompletedEventArgs)
    
    ''' <summary>
    ''' SQL_RicavaAliqIva returns data, so its handler receives the matching typed args rather than
    ''' the base class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub SQL_RicavaAliqIvaCompletedEventHandler(ByVal sender As Object, ByVal e As SQL_RicavaAliqIvaCompletedEventArgs)
    
    ''' <summary>
    ''' The SQL_RicavaCodiceIva result also travels in typed args, alongside the inherited Error and
    ''' Cancelled.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub SQL_RicavaCodiceIvaCompletedEventHandler(ByVal sender As Object, ByVal e As SQL_RicavaCodiceIvaCompletedEventArgs)
    
    ''' <summary>
    ''' Handler type for SQL_RicavaDescrIva completion, which receives its result in
    ''' SQL_RicavaDescrIvaCompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub SQL_RicavaDescrIvaCompletedEventHandler(ByVal sender As Object, ByVal e As SQL_RicavaDescrIvaCompletedEventArgs)
    
    ''' <summary>
    ''' SQL_RicavaIDCodIvaDaAliqIva follows the same pattern: it returns a value, so e is its own
    ''' typed args.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub SQL_RicavaIDCodIvaDaAliqIvaCompletedEventHandler(ByVal sender As Object, ByVal e As SQL_RicavaIDCodIvaDaAliqIvaCompletedEventArgs)
    
    ''' <summary>
    ''' Receives the SQL_RicavaIDCodIvaPredef outcome. When e.Error is set, no usable result is
    ''' present.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub SQL_RicavaIDCodIvaPredefCompletedEventHandler(ByVal sender As Object, ByVal e As SQL_RicavaIDCodIvaPredefCompletedEventArgs)
    
    ''' <summary>
    ''' Completion handler for SQL_RicavaIDDaAliqIva_InImportArticoli, with the returned value
    ''' carried by typed args.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub SQL_RicavaIDDaAliqIva_InImportArticoliCompletedEventHandler(ByVal sender As Object, ByVal e As SQL_RicavaIDDaAliqIva_InImportArticoliCompletedEventArgs)
    
    ''' <summary>
    ''' SQL_UPDATE_InUTENTI returns nothing, so the base AsyncCompletedEventArgs is all its handler
    ''' gets.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub SQL_UPDATE_InUTENTICompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    ''' <summary>
    ''' A result comes back with SQL_VerEsistenzaCodiceIva, hence the dedicated args type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub SQL_VerEsistenzaCodiceIvaCompletedEventHandler(ByVal sender As Object, ByVal e As SQL_VerEsistenzaCodiceIvaCompletedEventArgs)
    
    ''' <summary>
    ''' VB ignores case, so SQl here is the same identifier as SQL. This call reports only success,
    ''' error or cancellation.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub SQl_InsertInTabNumerazioneDocCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    ''' <summary>
    ''' SQl_InsertInTabRegFatturaPagamenti_Dettaglio brings no data on completion. Inspect e.Error
    ''' to learn whether the call failed.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub SQl_InsertInTabRegFatturaPagamenti_DettaglioCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    ''' <summary>
    ''' Unlike the other SQl_Insert handlers, this one takes typed args, because
    ''' SQl_InsertInTabVeicoli_SchedaCliente returns a value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub SQl_InsertInTabVeicoli_SchedaClienteCompletedEventHandler(ByVal sender As Object, ByVal e As SQl_InsertInTabVeicoli_SchedaClienteCompletedEventArgs)
    
    ''' <summary>
    ''' SQl_UpdateInTabVeicoli_SchedaCliente returns nothing and uses the base args.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub SQl_UpdateInTabVeicoli_SchedaClienteCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    ''' <summary>
    ''' Upd_DlgBanche and every Upd_ handler after it in this namespace take the base args, so none
    ''' of those calls hands back data.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub Upd_DlgBancheCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    ''' <summary>
    ''' Handler for Upd_DlgCategoriaArticoli completion, where a failure surfaces only as e.Error.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub Upd_DlgCategoriaArticoliCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    ''' <summary>
    ''' Upd_DlgCategoriaCliente completion. A cancelled call sets e.Cancelled instead of raising an
    ''' exception.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub Upd_DlgCategoriaClienteCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    ''' <summary>
    ''' Signals the end of Upd_ElencoMagazzini with nothing beyond the base args.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub Upd_ElencoMagazziniCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    ''' <summary>
    ''' Upd_Form_DestinazioneMerce finishes through this handler. e.UserState identifies which call
    ''' ended when several overlap.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub Upd_Form_DestinazioneMerceCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    ''' <summary>
    ''' Base-args handler for Upd_Form_TipoDestinazione, which returns no value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub Upd_Form_TipoDestinazioneCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    ''' <summary>
    ''' Upd_TabModalitaPagamento, the last of the Upd_ group, likewise carries no result on
    ''' completion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub Upd_TabModalitaPagamentoCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    ''' <summary>
    ''' UpdateQuery completion reports only error, cancellation and user state.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub UpdateQueryCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    ''' <summary>
    ''' UpdateSql is a separate delegate from UpdateQuery despite the similar name, and it also
    ''' returns nothing to its handler.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub UpdateSqlCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    ''' <summary>
    ''' _DBHOST_ returns a value through _DBHOST_CompletedEventArgs. The underscores are part of the
    ''' name, so it differs from the DBHOSTCompletedEventHandler declared in the second namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub _DBHOST_CompletedEventHandler(ByVal sender As Object, ByVal e As _DBHOST_CompletedEventArgs)
    
    ''' <summary>
    ''' Handler for _DBNAME_ completion, with the returned value in typed args.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub _DBNAME_CompletedEventHandler(ByVal sender As Object, ByVal e As _DBNAME_CompletedEventArgs)
    
    ''' <summary>
    ''' _DataSetAllDB completion, whose result sits in _DataSetAllDBCompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub _DataSetAllDBCompletedEventHandler(ByVal sender As Object, ByVal e As _DataSetAllDBCompletedEventArgs)
    
    ''' <summary>
    ''' This name also appears in the last namespace, and because VB ignores case it matches
    ''' _DatasetCompletedEventHandler in the second one too. Qualify it with its namespace when more
    ''' than one of these namespaces is imported.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub _DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As _DataSetCompletedEventArgs)
    
    ''' <summary>
    ''' _DataSetListini hands its result to the handler through the matching typed args.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub _DataSetListiniCompletedEventHandler(ByVal sender As Object, ByVal e As _DataSetListiniCompletedEventArgs)
    
    ''' <summary>
    ''' _LoginSQL returns nothing. The base args only say whether the call completed, failed or was
    ''' cancelled.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub _LoginSQLCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    ''' <summary>
    ''' _PASS_ completion carries a returned value in _PASS_CompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub _PASS_CompletedEventHandler(ByVal sender As Object, ByVal e As _PASS_CompletedEventArgs)
    
    ''' <summary>
    ''' _RegistraPrimaNOtaContabile completes without a result. An exception from the call is
    ''' delivered in e.Error rather than thrown to the caller.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub _RegistraPrimaNOtaContabileCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    ''' <summary>
    ''' Typed args deliver the value returned by _USER_.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub _USER_CompletedEventHandler(ByVal sender As Object, ByVal e As _USER_CompletedEventArgs)
    
    ''' <summary>
    ''' This starts the _sqlScalar family. Each variant has its own args type, so one handler method
    ''' cannot serve two of them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub _sqlScalarCompletedEventHandler(ByVal sender As Object, ByVal e As _sqlScalarCompletedEventArgs)
    
    ''' <summary>
    ''' _sqlScalar_dbl completion, read through _sqlScalar_dblCompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub _sqlScalar_dblCompletedEventHandler(ByVal sender As Object, ByVal e As _sqlScalar_dblCompletedEventArgs)
    
    ''' <summary>
    ''' _sqlScalar_dec completion, with its result in the matching typed args.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub _sqlScalar_decCompletedEventHandler(ByVal sender As Object, ByVal e As _sqlScalar_decCompletedEventArgs)
    
    ''' <summary>
    ''' Handler for _sqlScalar_intAllDB. Its args type is separate from the plain _sqlScalar_int
    ''' one.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub _sqlScalar_intAllDBCompletedEventHandler(ByVal sender As Object, ByVal e As _sqlScalar_intAllDBCompletedEventArgs)
    
    ''' <summary>
    ''' _sqlScalar_intBelbeRel delivers its value through its own typed args.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub _sqlScalar_intBelbeRelCompletedEventHandler(ByVal sender As Object, ByVal e As _sqlScalar_intBelbeRelCompletedEventArgs)
    
    ''' <summary>
    ''' _sqlScalar_int completion. It is distinct from SqlScalar_intCompletedEventHandler in the
    ''' last namespace, which has no leading underscore.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub _sqlScalar_intCompletedEventHandler(ByVal sender As Object, ByVal e As _sqlScalar_intCompletedEventArgs)
    
    ''' <summary>
    ''' _sqlScalar_int_ConnCorrente completion, with the result carried in typed args.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub _sqlScalar_int_ConnCorrenteCompletedEventHandler(ByVal sender As Object, ByVal e As _sqlScalar_int_ConnCorrenteCompletedEventArgs)
    
    ''' <summary>
    ''' Handler for _sqlScalar_snl, the last underscore-prefixed scalar variant here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub _sqlScalar_snlCompletedEventHandler(ByVal sender As Object, ByVal e As _sqlScalar_snlCompletedEventArgs)
    
    ''' <summary>
    ''' _sql_comando returns no value, so only the base completion state reaches the handler.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub _sql_comandoCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    ''' <summary>
    ''' sqlScalar_bit has no leading underscore, unlike the _sqlScalar group, and returns a value in
    ''' typed args.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub sqlScalar_bitCompletedEventHandler(ByVal sender As Object, ByVal e As sqlScalar_bitCompletedEventArgs)
    
    ''' <summary>
    ''' sqlScalar_strAllDB completion, with its result in sqlScalar_strAllDBCompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub sqlScalar_strAllDBCompletedEventHandler(ByVal sender As Object, ByVal e As sqlScalar_strAllDBCompletedEventArgs)
    
    ''' <summary>
    ''' VB ignores case, so this is the same identifier as SqlScalar_strCompletedEventHandler in the
    ''' last namespace. With both namespaces imported, an unqualified reference is ambiguous.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub sqlScalar_strCompletedEventHandler(ByVal sender As Object, ByVal e As sqlScalar_strCompletedEventArgs)
    
    ''' <summary>
    ''' sqlScalar_str_stringaConnCorrente hands back its value through typed args.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub sqlScalar_str_stringaConnCorrenteCompletedEventHandler(ByVal sender As Object, ByVal e As sqlScalar_str_stringaConnCorrenteCompletedEventArgs)
    
    ''' <summary>
    ''' sql_InsertInTabRisorsePlanning completion, with no result beyond the base args.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub sql_InsertInTabRisorsePlanningCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    ''' <summary>
    ''' sql_InsertInTabTabPlanning returns nothing, like the other sql_ planning calls.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub sql_InsertInTabTabPlanningCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    ''' <summary>
    ''' Base-args handler for sql_UpdateInTabPlanning, where e.Error signals failure.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub sql_UpdateInTabPlanningCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    ''' <summary>
    ''' The last handler in this namespace. sql_UpdateInTabRisorsePlanning also completes without
    ''' data.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub sql_UpdateInTabRisorsePlanningCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
End Namespace

Namespace cloud.teldadex.www
    
    ''' <summary>
    ''' DBHOST here takes DBHOSTCompletedEventArgs, a different type from
    ''' _DBHOST_CompletedEventArgs, so a handler written for one will not bind to the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub DBHOSTCompletedEventHandler(ByVal sender As Object, ByVal e As DBHOSTCompletedEventArgs)
    
    ''' <summary>
    ''' DBNAME completion, with its result carried by DBNAMECompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub DBNAMECompletedEventHandler(ByVal sender As Object, ByVal e As DBNAMECompletedEventArgs)
    
    ''' <summary>
    ''' Info returns a value, delivered through typed args.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub InfoCompletedEventHandler(ByVal sender As Object, ByVal e As InfoCompletedEventArgs)
    
    ''' <summary>
    ''' InsertArticoli returns nothing, so its handler gets only the base args.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub InsertArticoliCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    ''' <summary>
    ''' LastUpdate completion passes its result in LastUpdateCompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub LastUpdateCompletedEventHandler(ByVal sender As Object, ByVal e As LastUpdateCompletedEventArgs)
    
    ''' <summary>
    ''' PASS completion, distinct from _PASS_ in the first namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub PASSCompletedEventHandler(ByVal sender As Object, ByVal e As PASSCompletedEventArgs)
    
    ''' <summary>
    ''' USER completion, separate from _USER_ above and with its own typed args.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub USERCompletedEventHandler(ByVal sender As Object, ByVal e As USERCompletedEventArgs)
    
    ''' <summary>
    ''' Like InsertArticoli, UpdateArticoli returns no value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub UpdateArticoliCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    ''' <summary>
    ''' Apart from the lowercase s, this name matches _DataSetCompletedEventHandler in the other two
    ''' namespaces, and VB compares identifiers without case.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub _DatasetCompletedEventHandler(ByVal sender As Object, ByVal e As _DatasetCompletedEventArgs)
    
    ''' <summary>
    ''' _HostUser completion, with a value in typed args.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub _HostUserCompletedEventHandler(ByVal sender As Object, ByVal e As _HostUserCompletedEventArgs)
    
    ''' <summary>
    ''' _scalar_bool starts this service's scalar set, and each of these types has its own args
    ''' class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub _scalar_boolCompletedEventHandler(ByVal sender As Object, ByVal e As _scalar_boolCompletedEventArgs)
    
    ''' <summary>
    ''' _scalar_dbl completion, read through _scalar_dblCompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub _scalar_dblCompletedEventHandler(ByVal sender As Object, ByVal e As _scalar_dblCompletedEventArgs)
    
    ''' <summary>
    ''' The _scalar_dec result arrives in its typed args.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub _scalar_decCompletedEventHandler(ByVal sender As Object, ByVal e As _scalar_decCompletedEventArgs)
    
    ''' <summary>
    ''' Handler for _scalar_int, not to be confused with _sqlScalar_int in the first namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub _scalar_intCompletedEventHandler(ByVal sender As Object, ByVal e As _scalar_intCompletedEventArgs)
    
    ''' <summary>
    ''' _scalar_str completion, with its result in typed args.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub _scalar_strCompletedEventHandler(ByVal sender As Object, ByVal e As _scalar_strCompletedEventArgs)
    
    ''' <summary>
    ''' _sqlCommand returns nothing, so only Error, Cancelled and UserState reach the handler.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub _sqlCommandCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
End Namespace

Namespace it.evralix.www
    
    ''' <summary>
    ''' Aggiorn_ returns a value in Aggiorn_CompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub Aggiorn_CompletedEventHandler(ByVal sender As Object, ByVal e As Aggiorn_CompletedEventArgs)
    
    ''' <summary>
    ''' AggiornaStatoDemoAttiva returns nothing, so its handler gets only the base args.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub AggiornaStatoDemoAttivaCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    ''' <summary>
    ''' CancellaNominativo completion carries no data, and failure shows up in e.Error.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub CancellaNominativoCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    ''' <summary>
    ''' ContaLicenzeRegistrate returns a value in its typed args.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ContaLicenzeRegistrateCompletedEventHandler(ByVal sender As Object, ByVal e As ContaLicenzeRegistrateCompletedEventArgs)
    
    ''' <summary>
    ''' Typed args carry the ContaRichiesteDemoINviate result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ContaRichiesteDemoINviateCompletedEventHandler(ByVal sender As Object, ByVal e As ContaRichiesteDemoINviateCompletedEventArgs)
    
    ''' <summary>
    ''' GCSVD completion, with a value in GCSVDCompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub GCSVDCompletedEventHandler(ByVal sender As Object, ByVal e As GCSVDCompletedEventArgs)
    
    ''' <summary>
    ''' IRCD returns nothing, so the base args are all its handler receives.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub IRCDCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    ''' <summary>
    ''' InfoServizioWeb hands back a value through typed args.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub InfoServizioWebCompletedEventHandler(ByVal sender As Object, ByVal e As InfoServizioWebCompletedEventArgs)
    
    ''' <summary>
    ''' Ins_TabCalendarioCorrezioni completion has no result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub Ins_TabCalendarioCorrezioniCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    ''' <summary>
    ''' InserisciLogErrore returns nothing, but a failure of the call itself still arrives in
    ''' e.Error.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub InserisciLogErroreCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    ''' <summary>
    ''' InviaEmailAsync is the web method's own name. Its completion still follows the Completed
    ''' pattern and returns a value in typed args.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub InviaEmailAsyncCompletedEventHandler(ByVal sender As Object, ByVal e As InviaEmailAsyncCompletedEventArgs)
    
    ''' <summary>
    ''' InviaRichiestaRinnovoServizi completion, with its result in typed args.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub InviaRichiestaRinnovoServiziCompletedEventHandler(ByVal sender As Object, ByVal e As InviaRichiestaRinnovoServiziCompletedEventArgs)
    
    ''' <summary>
    ''' MOdificaStatoAttivazioneDemo returns nothing. VB ignores the odd capital O when matching the
    ''' name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub MOdificaStatoAttivazioneDemoCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    ''' <summary>
    ''' ModificaNominativo completes with base args only.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub ModificaNominativoCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    ''' <summary>
    ''' RegistraDemo likewise returns no value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub RegistraDemoCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    ''' <summary>
    ''' RegistrazioniDataSet returns a value in RegistrazioniDataSetCompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub RegistrazioniDataSetCompletedEventHandler(ByVal sender As Object, ByVal e As RegistrazioniDataSetCompletedEventArgs)
    
    ''' <summary>
    ''' SbloccaRichiestaRinnovo completion, with a result in typed args.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub SbloccaRichiestaRinnovoCompletedEventHandler(ByVal sender As Object, ByVal e As SbloccaRichiestaRinnovoCompletedEventArgs)
    
    ''' <summary>
    ''' SoftwareAttivato_ComandoSQL returns nothing, unlike SoftwareAttivato_ds below.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub SoftwareAttivato_ComandoSQLCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    ''' <summary>
    ''' SoftwareAttivato_ds completion carries a value in typed args.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub SoftwareAttivato_dsCompletedEventHandler(ByVal sender As Object, ByVal e As SoftwareAttivato_dsCompletedEventArgs)
    
    ''' <summary>
    ''' SqlScalar_dec differs from _sqlScalar_dec in the first namespace by its missing leading
    ''' underscore, so the two names never collide.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub SqlScalar_decCompletedEventHandler(ByVal sender As Object, ByVal e As SqlScalar_decCompletedEventArgs)
    
    ''' <summary>
    ''' SqlScalar_int completion, with its own typed args.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub SqlScalar_intCompletedEventHandler(ByVal sender As Object, ByVal e As SqlScalar_intCompletedEventArgs)
    
    ''' <summary>
    ''' VB treats this as the same identifier as sqlScalar_strCompletedEventHandler in the first
    ''' namespace, so qualify it when both are in scope.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub SqlScalar_strCompletedEventHandler(ByVal sender As Object, ByVal e As SqlScalar_strCompletedEventArgs)
    
    ''' <summary>
    ''' TestConnessioneDatabase returns a value through typed args.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub TestConnessioneDatabaseCompletedEventHandler(ByVal sender As Object, ByVal e As TestConnessioneDatabaseCompletedEventArgs)
    
    ''' <summary>
    ''' UltimoIDRegistrato completion, with its result in UltimoIDRegistratoCompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub UltimoIDRegistratoCompletedEventHandler(ByVal sender As Object, ByVal e As UltimoIDRegistratoCompletedEventArgs)
    
    ''' <summary>
    ''' UltimoIDTabRichiesteCodDemo hands back its value via typed args.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub UltimoIDTabRichiesteCodDemoCompletedEventHandler(ByVal sender As Object, ByVal e As UltimoIDTabRichiesteCodDemoCompletedEventArgs)
    
    ''' <summary>
    ''' Upd_TabCalendarioCorrezioni returns nothing, matching Ins_TabCalendarioCorrezioni above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub Upd_TabCalendarioCorrezioniCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    ''' <summary>
    ''' The third _DataSet handler name in the document, identical to the one in the first
    ''' namespace, so each use must resolve to a single namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub _DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As _DataSetCompletedEventArgs)
    
    ''' <summary>
    ''' _EmailInfo completion, with its result in typed args.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub _EmailInfoCompletedEventHandler(ByVal sender As Object, ByVal e As _EmailInfoCompletedEventArgs)
    
    ''' <summary>
    ''' _Email_Segnalazioni returns a value in its own args type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub _Email_SegnalazioniCompletedEventHandler(ByVal sender As Object, ByVal e As _Email_SegnalazioniCompletedEventArgs)
    
    ''' <summary>
    ''' _Generic1 completion, with its result in _Generic1CompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub _Generic1CompletedEventHandler(ByVal sender As Object, ByVal e As _Generic1CompletedEventArgs)
    
    ''' <summary>
    ''' _Generic2_ has a trailing underscore that _Generic1 lacks, and both return values.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub _Generic2_CompletedEventHandler(ByVal sender As Object, ByVal e As _Generic2_CompletedEventArgs)
    
    ''' <summary>
    ''' _Pass_Infofo completion, with its result in typed args.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub _Pass_InfofoCompletedEventHandler(ByVal sender As Object, ByVal e As _Pass_InfofoCompletedEventArgs)
    
    ''' <summary>
    ''' _Pass_Segn returns a value through its args class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub _Pass_SegnCompletedEventHandler(ByVal sender As Object, ByVal e As _Pass_SegnCompletedEventArgs)
    
    ''' <summary>
    ''' _Port completion, with its result in _PortCompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub _PortCompletedEventHandler(ByVal sender As Object, ByVal e As _PortCompletedEventArgs)
    
    ''' <summary>
    ''' _ScalarInt is a separate name from both SqlScalar_int and _sqlScalar_int, and each has its
    ''' own args type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub _ScalarIntCompletedEventHandler(ByVal sender As Object, ByVal e As _ScalarIntCompletedEventArgs)
    
    ''' <summary>
    ''' _SendSMS returns a value in typed args.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub _SendSMSCompletedEventHandler(ByVal sender As Object, ByVal e As _SendSMSCompletedEventArgs)
    
    ''' <summary>
    ''' _ServerPop3 completion, with its result in typed args.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub _ServerPop3CompletedEventHandler(ByVal sender As Object, ByVal e As _ServerPop3CompletedEventArgs)
    
    ''' <summary>
    ''' _ServerSmtp completion, with its result in _ServerSmtpCompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub _ServerSmtpCompletedEventHandler(ByVal sender As Object, ByVal e As _ServerSmtpCompletedEventArgs)
    
    ''' <summary>
    ''' _StatoInvioSMS returns a value through its own args.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub _StatoInvioSMSCompletedEventHandler(ByVal sender As Object, ByVal e As _StatoInvioSMSCompletedEventArgs)
    
    ''' <summary>
    ''' _UpddateInTab returns nothing, so its handler gets only the base args.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub _UpddateInTabCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
    ''' <summary>
    ''' _dteDataSistema completion, with its value in typed args.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub _dteDataSistemaCompletedEventHandler(ByVal sender As Object, ByVal e As _dteDataSistemaCompletedEventArgs)
    
    ''' <summary>
    ''' _strDataSistema has its own args type, separate from the one for _dteDataSistema.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub _strDataSistemaCompletedEventHandler(ByVal sender As Object, ByVal e As _strDataSistemaCompletedEventArgs)
    
    ''' <summary>
    ''' connString returns a value in connStringCompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub connStringCompletedEventHandler(ByVal sender As Object, ByVal e As connStringCompletedEventArgs)
    
    ''' <summary>
    ''' verServizio completion, with its result in typed args.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9221.0")>  _
    Public Delegate Sub verServizioCompletedEventHandler(ByVal sender As Object, ByVal e As verServizioCompletedEventArgs)
    
End Namespace

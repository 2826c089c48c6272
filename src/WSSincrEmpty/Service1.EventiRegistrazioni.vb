Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSSincrEmpty
    
    Partial Public Class Service1
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Declares one completion event per remote operation, each with its own handler delegate
        ''' type; only code inside Service1, in any part of this partial class, can raise them,
        ''' outside code can only attach or detach handlers, and raising one with no handler
        ''' attached does nothing.
        ''' </summary>
        Public Event Ins_DlgBancheCompleted As Ins_DlgBancheCompletedEventHandler
        
        ''' <summary>
        ''' Kept apart from the insert event above, so a handler attached only to
        ''' Ins_DlgBancheCompleted is not called for an update.
        ''' </summary>
        Public Event Upd_DlgBancheCompleted As Upd_DlgBancheCompletedEventHandler
        
        Public Event SQL_RegistraNominativoCompleted As SQL_RegistraNominativoCompletedEventHandler
        
        Public Event SQL_ModificaNominativoCompleted As SQL_ModificaNominativoCompletedEventHandler
        
        Public Event SQL_INSERTInTabListiniPrezziCompleted As SQL_INSERTInTabListiniPrezziCompletedEventHandler
        
        Public Event SQL_RegistraNuovoDocCompleted As SQL_RegistraNuovoDocCompletedEventHandler
        
        Public Event SQL_RegistraDettagliDocCompleted As SQL_RegistraDettagliDocCompletedEventHandler
        
        Public Event RegistraMovimentiCompleted As RegistraMovimentiCompletedEventHandler
        
        Public Event SQL_RegistraPagamentiCompleted As SQL_RegistraPagamentiCompletedEventHandler
        
        ''' <summary>
        ''' The leading underscore is part of the name, so AddHandler must use
        ''' _RegistraPrimaNOtaContabileCompleted exactly as written.
        ''' </summary>
        Public Event _RegistraPrimaNOtaContabileCompleted As _RegistraPrimaNOtaContabileCompletedEventHandler
        
        Public Event Ins_SkTrasporti_FormDOcumentiCompleted As Ins_SkTrasporti_FormDOcumentiCompletedEventHandler
        
        Public Event SQl_InsertInTabRegFatturaPagamenti_DettaglioCompleted As SQl_InsertInTabRegFatturaPagamenti_DettaglioCompletedEventHandler
        
        Public Event SQl_InsertInTabVeicoli_SchedaClienteCompleted As SQl_InsertInTabVeicoli_SchedaClienteCompletedEventHandler
        
        Public Event SQl_UpdateInTabVeicoli_SchedaClienteCompleted As SQl_UpdateInTabVeicoli_SchedaClienteCompletedEventHandler
        
        Public Event SQl_InsertInTabNumerazioneDocCompleted As SQl_InsertInTabNumerazioneDocCompletedEventHandler
        
        Public Event Ins_ElencoMagazziniCompleted As Ins_ElencoMagazziniCompletedEventHandler
        
        Public Event Upd_ElencoMagazziniCompleted As Upd_ElencoMagazziniCompletedEventHandler
        
        ''' <summary>
        ''' Several handlers may share one event; they run in the order they were attached.
        ''' </summary>
        Public Event SQL_ImpostaDataUltimoAccessoCompleted As SQL_ImpostaDataUltimoAccessoCompletedEventHandler
        
        ''' <summary>
        ''' Detach handlers with RemoveHandler when a subscriber is disposed, because each attached
        ''' handler stays referenced by the proxy.
        ''' </summary>
        Public Event SQL_INSERT_InUTENTICompleted As SQL_INSERT_InUTENTICompletedEventHandler
        
    End Class
    
End Namespace

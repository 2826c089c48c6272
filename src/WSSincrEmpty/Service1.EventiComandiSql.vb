Option Strict On
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSSincrEmpty
    
    Partial Public Class Service1
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each event is typed by its own delegate, so a handler attached with AddHandler or a
        ''' Handles clause must fit that delegate's signature, and changing a delegate changes what
        ''' every subscriber must accept.
        ''' </summary>
        Public Event _DataSetAllDBCompleted As _DataSetAllDBCompletedEventHandler
        
        Public Event _sqlScalar_intCompleted As _sqlScalar_intCompletedEventHandler
        
        ''' <summary>
        ''' Subscribers must use these event names exactly as spelled, with or without a leading
        ''' underscore.
        ''' </summary>
        Public Event sqlScalar_bitCompleted As sqlScalar_bitCompletedEventHandler
        
        Public Event _sqlScalar_dblCompleted As _sqlScalar_dblCompletedEventHandler
        
        Public Event _sqlScalar_decCompleted As _sqlScalar_decCompletedEventHandler
        
        ''' <summary>
        ''' An event with no handler attached can still be raised, because RaiseEvent in Visual
        ''' Basic does nothing when no handler is subscribed.
        ''' </summary>
        Public Event UpdateQueryCompleted As UpdateQueryCompletedEventHandler
        
        Public Event UpdateSqlCompleted As UpdateSqlCompletedEventHandler
        
        Public Event _sql_comandoCompleted As _sql_comandoCompletedEventHandler
        
        Public Event _sqlScalar_snlCompleted As _sqlScalar_snlCompletedEventHandler
        
        Public Event _sqlScalarCompleted As _sqlScalarCompletedEventHandler
        
        Public Event sqlScalar_strCompleted As sqlScalar_strCompletedEventHandler
        
        Public Event _sqlScalar_intAllDBCompleted As _sqlScalar_intAllDBCompletedEventHandler
        
        Public Event sqlScalar_strAllDBCompleted As sqlScalar_strAllDBCompletedEventHandler
        
        Public Event _sqlScalar_intBelbeRelCompleted As _sqlScalar_intBelbeRelCompletedEventHandler
        
        Public Event sqlScalar_str_stringaConnCorrenteCompleted As sqlScalar_str_stringaConnCorrenteCompletedEventHandler
        
        Public Event _sqlScalar_int_ConnCorrenteCompleted As _sqlScalar_int_ConnCorrenteCompletedEventHandler
        
        ''' <summary>
        ''' Because the class is Partial, other declarations of Service1 can raise these events.
        ''' </summary>
        Public Event CreateCommandCompleted As CreateCommandCompletedEventHandler
        
        Public Event Ins_DlgCategoriaArticoliCompleted As Ins_DlgCategoriaArticoliCompletedEventHandler
        
        Public Event Upd_DlgCategoriaArticoliCompleted As Upd_DlgCategoriaArticoliCompletedEventHandler
        
        Public Event Ins_DlgCategoriaClienteCompleted As Ins_DlgCategoriaClienteCompletedEventHandler
        
        ''' <summary>
        ''' Any new event added here needs its own delegate type, declared in the same way as the
        ''' ones above.
        ''' </summary>
        Public Event Upd_DlgCategoriaClienteCompleted As Upd_DlgCategoriaClienteCompletedEventHandler
        
    End Class
    
End Namespace

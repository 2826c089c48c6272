Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSSincrEmpty
    
    Partial Public Class Service1
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Event SQL_DSTabellaCodiciIvaCompleted As SQL_DSTabellaCodiciIvaCompletedEventHandler
        
        '''<remarks/>
        Public Event SQL_VerEsistenzaCodiceIvaCompleted As SQL_VerEsistenzaCodiceIvaCompletedEventHandler
        
        '''<remarks/>
        Public Event SQL_RicavaIDDaAliqIva_InImportArticoliCompleted As SQL_RicavaIDDaAliqIva_InImportArticoliCompletedEventHandler
        
        '''<remarks/>
        Public Event SQL_RicavaIDCodIvaDaAliqIvaCompleted As SQL_RicavaIDCodIvaDaAliqIvaCompletedEventHandler
        
        '''<remarks/>
        Public Event SQL_RicavaIDCodIvaPredefCompleted As SQL_RicavaIDCodIvaPredefCompletedEventHandler
        
        '''<remarks/>
        Public Event SQL_RicavaAliqIvaCompleted As SQL_RicavaAliqIvaCompletedEventHandler
        
        '''<remarks/>
        Public Event SQL_RicavaDescrIvaCompleted As SQL_RicavaDescrIvaCompletedEventHandler
        
        '''<remarks/>
        Public Event DSDescrizioneIvaCompleted As DSDescrizioneIvaCompletedEventHandler
        
        '''<remarks/>
        Public Event SQL_RecuperaAliqIvaDaCodIvaCompleted As SQL_RecuperaAliqIvaDaCodIvaCompletedEventHandler
        
        '''<remarks/>
        Public Event SQL_RecuperaIdDaCodIvaCompleted As SQL_RecuperaIdDaCodIvaCompletedEventHandler
        
        '''<remarks/>
        Public Event SQL_RicavaCodiceIvaCompleted As SQL_RicavaCodiceIvaCompletedEventHandler
        
        '''<remarks/>
        Public Event SQL_InserisciInTabellaCodiciIvaCompleted As SQL_InserisciInTabellaCodiciIvaCompletedEventHandler
        
        '''<remarks/>
        Public Event SQL_ModificaInTabellaCodiciIvaCompleted As SQL_ModificaInTabellaCodiciIvaCompletedEventHandler
        
        '''<remarks/>
        Public Event SQL_Elimina_InTabellaCodiciIvaCompleted As SQL_Elimina_InTabellaCodiciIvaCompletedEventHandler
        
        '''<remarks/>
        Public Event Ins_Form_DestinazioneMerceCompleted As Ins_Form_DestinazioneMerceCompletedEventHandler
        
        '''<remarks/>
        Public Event Upd_Form_DestinazioneMerceCompleted As Upd_Form_DestinazioneMerceCompletedEventHandler
        
        '''<remarks/>
        Public Event Ins_Form_TipoDestinazioneCompleted As Ins_Form_TipoDestinazioneCompletedEventHandler
        
        '''<remarks/>
        Public Event Upd_Form_TipoDestinazioneCompleted As Upd_Form_TipoDestinazioneCompletedEventHandler
    End Class
    
End Namespace

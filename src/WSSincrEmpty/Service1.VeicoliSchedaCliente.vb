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
        Public Overloads Sub Ins_SkTrasporti_FormDOcumentiAsync(ByVal intIDDoc As Integer, ByVal bitStampaSk As Boolean, ByVal strRagSocVettore As String, ByVal strIndirizzoVettore As String, ByVal strComuneVettore As String, ByVal strCapVettore As String, ByVal strPrVettore As String, ByVal strPivaVettore As String, ByVal strTelVettore As String, ByVal strRagSocCommittente As String, ByVal strIndirizzoCommittente As String, ByVal strComuneCommittente As String, ByVal strCapCommittente As String, ByVal strPrCommittente As String, ByVal strPivaCommittente As String, ByVal strTelCommittente As String, ByVal strRagSocCaricatore As String, ByVal strIndirizzoCaricatore As String, ByVal strComuneCaricatore As String, ByVal strCapCaricatore As String, ByVal strPrCaricatore As String, ByVal strPivaCaricatore As String, ByVal strTelCaricatore As String, ByVal strRagSocProprietario As String, ByVal strIndirizzoProprietario As String, ByVal strComuneProprietario As String, ByVal strCapProprietario As String, ByVal strPrProprietario As String, ByVal strPivaProprietario As String, ByVal strTelProprietario As String, ByVal strNominativoCompilatore As String, ByVal strIndirizzoLuogocarico As String, ByVal strComuneLuogoCarico As String, ByVal strCapLuogoCarico As String, ByVal strPrLuogocarico As String, ByVal strIndirizzoLuogoScarico As String, ByVal strComuneLuogoScarico As String, ByVal strCapLuogoScarico As String, ByVal strPrLuogoScarico As String, ByVal strTargaVeicoloVettore As String, ByVal strOpDaEseguire As String, ByVal strEffettuatoDa As String, ByVal userState As Object)
            ' The delegate is built only once per proxy instance. Concurrent transport-sheet calls
            ' all finish through this one handler and are told apart only by the userState they
            ' carried.
            If (Me.Ins_SkTrasporti_FormDOcumentiOperationCompleted Is Nothing) Then
                ' Binds the delegate to this instance's private handler, so completions reach the
                ' events of this proxy and not of any other instance.
                Me.Ins_SkTrasporti_FormDOcumentiOperationCompleted = AddressOf Me.OnIns_SkTrasporti_FormDOcumentiOperationCompleted
            End If
            ' The array is sent by position, so its order must match the web method's parameter
            ' order exactly; swapping two strings here would store them in the wrong fields with
            ' no error. InvokeAsync returns at once, and the handler later runs on the
            ' synchronization context captured now, which in Windows Forms is the UI thread. A
            ' userState still in use by an outstanding call is rejected, so concurrent calls need
            ' distinct userState objects.
            Me.InvokeAsync("Ins_SkTrasporti_FormDOcumenti", New Object() {intIDDoc, bitStampaSk, strRagSocVettore, strIndirizzoVettore, strComuneVettore, strCapVettore, strPrVettore, strPivaVettore, strTelVettore, strRagSocCommittente, strIndirizzoCommittente, strComuneCommittente, strCapCommittente, strPrCommittente, strPivaCommittente, strTelCommittente, strRagSocCaricatore, strIndirizzoCaricatore, strComuneCaricatore, strCapCaricatore, strPrCaricatore, strPivaCaricatore, strTelCaricatore, strRagSocProprietario, strIndirizzoProprietario, strComuneProprietario, strCapProprietario, strPrProprietario, strPivaProprietario, strTelProprietario, strNominativoCompilatore, strIndirizzoLuogocarico, strComuneLuogoCarico, strCapLuogoCarico, strPrLuogocarico, strIndirizzoLuogoScarico, strComuneLuogoScarico, strCapLuogoScarico, strPrLuogoScarico, strTargaVeicoloVettore, strOpDaEseguire, strEffettuatoDa}, Me.Ins_SkTrasporti_FormDOcumentiOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the framework's completion object for one transport-sheet call and turns it
        ''' into the public event. The web method's return values are not passed on, so subscribers
        ''' only learn whether the call failed or was cancelled.
        ''' </summary>
        Private Sub OnIns_SkTrasporti_FormDOcumentiOperationCompleted(ByVal arg As Object)
            ' Reads the compiler-generated backing field of the event. When no handler is
            ' attached, it skips building the arguments and the outcome is dropped silently,
            ' including any server error.
            If (Not (Me.Ins_SkTrasporti_FormDOcumentiCompletedEvent) Is Nothing) Then
                ' The callback hands over an Object; for InvokeAsync it is always an
                ' InvokeCompletedEventArgs, so this conversion holds for completions started here.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error is non-Nothing when the SOAP call or transport failed, and Cancelled is
                ' True after CancelAsync with the same userState. Handlers should check both
                ' before treating the sheet as stored.
                RaiseEvent Ins_SkTrasporti_FormDOcumentiCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SQl_InsertInTabRegFatturaPagamenti_Dettaglio", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Overloads Sub SQl_InsertInTabRegFatturaPagamenti_Dettaglio(ByVal intIDDocumento As Integer, ByVal valImporto As Decimal, ByVal intIDCodiceIva As Integer, ByVal valAliquotaIva As Decimal, ByVal strDescrizione As String, ByVal valTotaleImponibile As Decimal, ByVal valTotaleImposta As Decimal, ByVal intIDTipoCOnto As Integer, ByVal bitCalcRitAcconto As Boolean, ByVal intIDDocIncluso As Integer, ByVal intIDTipoDocIncluso As Integer, ByVal intIDCentroDicosto As Integer, ByVal strOpDaEseguire As String, ByVal strEffettuatoDa As String)
            ' Blocks the calling thread until the service answers; on the UI thread it freezes the
            ' form for the whole round trip. The service sends back no value, so only an exception
            ' reports failure: a SOAP fault or a network error is thrown here. The fourteen values
            ' are serialized in this order as the wrapped request body.
            Me.Invoke("SQl_InsertInTabRegFatturaPagamenti_Dettaglio", New Object() {intIDDocumento, valImporto, intIDCodiceIva, valAliquotaIva, strDescrizione, valTotaleImponibile, valTotaleImposta, intIDTipoCOnto, bitCalcRitAcconto, intIDDocIncluso, intIDTipoDocIncluso, intIDCentroDicosto, strOpDaEseguire, strEffettuatoDa})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SQl_InsertInTabRegFatturaPagamenti_DettaglioAsync(ByVal intIDDocumento As Integer, ByVal valImporto As Decimal, ByVal intIDCodiceIva As Integer, ByVal valAliquotaIva As Decimal, ByVal strDescrizione As String, ByVal valTotaleImponibile As Decimal, ByVal valTotaleImposta As Decimal, ByVal intIDTipoCOnto As Integer, ByVal bitCalcRitAcconto As Boolean, ByVal intIDDocIncluso As Integer, ByVal intIDTipoDocIncluso As Integer, ByVal intIDCentroDicosto As Integer, ByVal strOpDaEseguire As String, ByVal strEffettuatoDa As String)
            ' Passes Nothing as userState. Two of these calls running at once therefore share the
            ' same state and collide, so callers that overlap requests should use the overload
            ' that takes userState.
            Me.SQl_InsertInTabRegFatturaPagamenti_DettaglioAsync(intIDDocumento, valImporto, intIDCodiceIva, valAliquotaIva, strDescrizione, valTotaleImponibile, valTotaleImposta, intIDTipoCOnto, bitCalcRitAcconto, intIDDocIncluso, intIDTipoDocIncluso, intIDCentroDicosto, strOpDaEseguire, strEffettuatoDa, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SQl_InsertInTabRegFatturaPagamenti_DettaglioAsync(ByVal intIDDocumento As Integer, ByVal valImporto As Decimal, ByVal intIDCodiceIva As Integer, ByVal valAliquotaIva As Decimal, ByVal strDescrizione As String, ByVal valTotaleImponibile As Decimal, ByVal valTotaleImposta As Decimal, ByVal intIDTipoCOnto As Integer, ByVal bitCalcRitAcconto As Boolean, ByVal intIDDocIncluso As Integer, ByVal intIDTipoDocIncluso As Integer, ByVal intIDCentroDicosto As Integer, ByVal strOpDaEseguire As String, ByVal strEffettuatoDa As String, ByVal userState As Object)
            ' Creates the completion delegate lazily, on the first asynchronous detail-line call.
            ' The blocking overload never needs it.
            If (Me.SQl_InsertInTabRegFatturaPagamenti_DettaglioOperationCompleted Is Nothing) Then
                ' Later calls find the field already set and skip this line, so the same delegate
                ' instance serves every invoice-detail request.
                Me.SQl_InsertInTabRegFatturaPagamenti_DettaglioOperationCompleted = AddressOf Me.OnSQl_InsertInTabRegFatturaPagamenti_DettaglioOperationCompleted
            End If
            ' Uses the same operation name and argument order as the blocking call, so both send
            ' the same SOAP message. Decimal amounts such as valImporto and valTotaleImposta
            ' travel as XML decimals, keeping their precision; for example 122.00 total with 22.00
            ' tax arrives as those exact values.
            Me.InvokeAsync("SQl_InsertInTabRegFatturaPagamenti_Dettaglio", New Object() {intIDDocumento, valImporto, intIDCodiceIva, valAliquotaIva, strDescrizione, valTotaleImponibile, valTotaleImposta, intIDTipoCOnto, bitCalcRitAcconto, intIDDocIncluso, intIDTipoDocIncluso, intIDCentroDicosto, strOpDaEseguire, strEffettuatoDa}, Me.SQl_InsertInTabRegFatturaPagamenti_DettaglioOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Fires SQl_InsertInTabRegFatturaPagamenti_DettaglioCompleted when an asynchronous
        ''' detail-line call ends. It carries only error, cancellation and userState, because the
        ''' operation returns nothing.
        ''' </summary>
        Private Sub OnSQl_InsertInTabRegFatturaPagamenti_DettaglioOperationCompleted(ByVal arg As Object)
            ' With no subscriber, nothing is raised and a failed insert leaves no trace. Callers
            ' that care about errors must attach a handler before starting the call.
            If (Not (Me.SQl_InsertInTabRegFatturaPagamenti_DettaglioCompletedEvent) Is Nothing) Then
                ' The completion object from InvokeAsync carries the results, error, cancelled
                ' flag and the caller's userState in a single object.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The userState given to the Async call comes back unchanged, so a caller that
                ' sends several detail lines can match each completion to its line.
                RaiseEvent SQl_InsertInTabRegFatturaPagamenti_DettaglioCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SQl_InsertInTabVeicoli_SchedaCliente", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Overloads Function SQl_InsertInTabVeicoli_SchedaCliente(ByVal intIDCliente As Integer, ByVal strCognome As String, ByVal strNominativoProprietario As String, ByVal strMarca As String, ByVal strModelloAutomezzo As String, ByVal strTipoVeicolo As String, ByVal strAlimentazione As String, ByVal strTarga As String, ByVal strTelaio As String, ByVal strKmPercorsi As String, ByVal strKmLitro As String, ByVal strColore As String, ByVal strDataAcquisto As String, ByVal strCilindrata As String, ByVal strImmatricolazione As String, ByVal valPrezzoAcquisto As Decimal, ByVal strNote As String, ByVal strKilowatt As String, ByVal strTipoMOtore As String, ByVal txtAvanti_1 As String, ByVal txtAvanti_2 As String, ByVal txtAvanti_3 As String, ByVal txtAvanti_4 As String, ByVal txtAvanti_5 As String, ByVal txtIndietro_1 As String, ByVal txtIndietro_2 As String, ByVal txtIndietro_3 As String, ByVal txtIndietro_4 As String, ByVal txtIndietro_5 As String, ByVal txtLatoGuida_1 As String, ByVal txtLatoGuida_2 As String, ByVal txtLatoGuida_3 As String, ByVal txtLatoGuida_4 As String, ByVal txtLatoGuida_5 As String, ByVal txtLatoGuida_6 As String, ByVal txtLatoPasseggero_1 As String, ByVal txtLatoPasseggero_2 As String, ByVal txtLatoPasseggero_3 As String, ByVal txtLatoPasseggero_4 As String, ByVal txtLatoPasseggero_5 As String, ByVal txtLatoPasseggero_6 As String, ByVal chkInVendita As Boolean, ByVal chkImpegnato As Boolean, ByVal chkVenduto As Boolean, ByVal txtNumLibrettoCircolazione As String, ByVal txtNumCertificatoDiProprietà As String, ByVal valPrezzoVendita As Decimal, ByVal valMassaComplPienoCarico As Decimal, ByVal valMassaTara As Decimal, ByVal valMassaRimorchiabile As Decimal, ByVal strOmologGancioTraino As String, ByVal strOmologGas As String, ByVal strAssi As String, ByVal strCavalli As String, ByVal strValvole As String, ByVal strPneumatici As String, ByVal strCodTariffa As String, ByVal strCodModello As String, ByVal strCodTrasmissione As String, ByVal strAnno As String, ByVal strColoreTetto As String) As Integer
            ' Sends sixty-one values in one request. Their order must match the service's
            ' signature exactly, because the wrapped literal body is built from this array by
            ' position. Dates, mileage and engine data travel as free strings, so any format
            ' checks happen in the caller or on the service. A SOAP fault or network error is
            ' thrown from this call.
            Dim results() As Object = Me.Invoke("SQl_InsertInTabVeicoli_SchedaCliente", New Object() {intIDCliente, strCognome, strNominativoProprietario, strMarca, strModelloAutomezzo, strTipoVeicolo, strAlimentazione, strTarga, strTelaio, strKmPercorsi, strKmLitro, strColore, strDataAcquisto, strCilindrata, strImmatricolazione, valPrezzoAcquisto, strNote, strKilowatt, strTipoMOtore, txtAvanti_1, txtAvanti_2, txtAvanti_3, txtAvanti_4, txtAvanti_5, txtIndietro_1, txtIndietro_2, txtIndietro_3, txtIndietro_4, txtIndietro_5, txtLatoGuida_1, txtLatoGuida_2, txtLatoGuida_3, txtLatoGuida_4, txtLatoGuida_5, txtLatoGuida_6, txtLatoPasseggero_1, txtLatoPasseggero_2, txtLatoPasseggero_3, txtLatoPasseggero_4, txtLatoPasseggero_5, txtLatoPasseggero_6, chkInVendita, chkImpegnato, chkVenduto, txtNumLibrettoCircolazione, txtNumCertificatoDiProprietà, valPrezzoVendita, valMassaComplPienoCarico, valMassaTara, valMassaRimorchiabile, strOmologGancioTraino, strOmologGas, strAssi, strCavalli, strValvole, strPneumatici, strCodTariffa, strCodModello, strCodTrasmissione, strAnno, strColoreTetto})
            ' For a wrapped response, Invoke puts the return value first in the results array,
            ' followed by any out parameters. With Option Strict Off, CType converts it to
            ' Integer; if the service answered with 57, this function returns 57.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SQl_InsertInTabVeicoli_SchedaClienteAsync(ByVal intIDCliente As Integer, ByVal strCognome As String, ByVal strNominativoProprietario As String, ByVal strMarca As String, ByVal strModelloAutomezzo As String, ByVal strTipoVeicolo As String, ByVal strAlimentazione As String, ByVal strTarga As String, ByVal strTelaio As String, ByVal strKmPercorsi As String, ByVal strKmLitro As String, ByVal strColore As String, ByVal strDataAcquisto As String, ByVal strCilindrata As String, ByVal strImmatricolazione As String, ByVal valPrezzoAcquisto As Decimal, ByVal strNote As String, ByVal strKilowatt As String, ByVal strTipoMOtore As String, ByVal txtAvanti_1 As String, ByVal txtAvanti_2 As String, ByVal txtAvanti_3 As String, ByVal txtAvanti_4 As String, ByVal txtAvanti_5 As String, ByVal txtIndietro_1 As String, ByVal txtIndietro_2 As String, ByVal txtIndietro_3 As String, ByVal txtIndietro_4 As String, ByVal txtIndietro_5 As String, ByVal txtLatoGuida_1 As String, ByVal txtLatoGuida_2 As String, ByVal txtLatoGuida_3 As String, ByVal txtLatoGuida_4 As String, ByVal txtLatoGuida_5 As String, ByVal txtLatoGuida_6 As String, ByVal txtLatoPasseggero_1 As String, ByVal txtLatoPasseggero_2 As String, ByVal txtLatoPasseggero_3 As String, ByVal txtLatoPasseggero_4 As String, ByVal txtLatoPasseggero_5 As String, ByVal txtLatoPasseggero_6 As String, ByVal chkInVendita As Boolean, ByVal chkImpegnato As Boolean, ByVal chkVenduto As Boolean, ByVal txtNumLibrettoCircolazione As String, ByVal txtNumCertificatoDiProprietà As String, ByVal valPrezzoVendita As Decimal, ByVal valMassaComplPienoCarico As Decimal, ByVal valMassaTara As Decimal, ByVal valMassaRimorchiabile As Decimal, ByVal strOmologGancioTraino As String, ByVal strOmologGas As String, ByVal strAssi As String, ByVal strCavalli As String, ByVal strValvole As String, ByVal strPneumatici As String, ByVal strCodTariffa As String, ByVal strCodModello As String, ByVal strCodTrasmissione As String, ByVal strAnno As String, ByVal strColoreTetto As String)
            ' Passes Nothing as userState. Callers that run several vehicle inserts at once need
            ' the overload with userState so the requests do not collide and the results can be
            ' matched.
            Me.SQl_InsertInTabVeicoli_SchedaClienteAsync(intIDCliente, strCognome, strNominativoProprietario, strMarca, strModelloAutomezzo, strTipoVeicolo, strAlimentazione, strTarga, strTelaio, strKmPercorsi, strKmLitro, strColore, strDataAcquisto, strCilindrata, strImmatricolazione, valPrezzoAcquisto, strNote, strKilowatt, strTipoMOtore, txtAvanti_1, txtAvanti_2, txtAvanti_3, txtAvanti_4, txtAvanti_5, txtIndietro_1, txtIndietro_2, txtIndietro_3, txtIndietro_4, txtIndietro_5, txtLatoGuida_1, txtLatoGuida_2, txtLatoGuida_3, txtLatoGuida_4, txtLatoGuida_5, txtLatoGuida_6, txtLatoPasseggero_1, txtLatoPasseggero_2, txtLatoPasseggero_3, txtLatoPasseggero_4, txtLatoPasseggero_5, txtLatoPasseggero_6, chkInVendita, chkImpegnato, chkVenduto, txtNumLibrettoCircolazione, txtNumCertificatoDiProprietà, valPrezzoVendita, valMassaComplPienoCarico, valMassaTara, valMassaRimorchiabile, strOmologGancioTraino, strOmologGas, strAssi, strCavalli, strValvole, strPneumatici, strCodTariffa, strCodModello, strCodTrasmissione, strAnno, strColoreTetto, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SQl_InsertInTabVeicoli_SchedaClienteAsync(ByVal intIDCliente As Integer, ByVal strCognome As String, ByVal strNominativoProprietario As String, ByVal strMarca As String, ByVal strModelloAutomezzo As String, ByVal strTipoVeicolo As String, ByVal strAlimentazione As String, ByVal strTarga As String, ByVal strTelaio As String, ByVal strKmPercorsi As String, ByVal strKmLitro As String, ByVal strColore As String, ByVal strDataAcquisto As String, ByVal strCilindrata As String, ByVal strImmatricolazione As String, ByVal valPrezzoAcquisto As Decimal, ByVal strNote As String, ByVal strKilowatt As String, ByVal strTipoMOtore As String, ByVal txtAvanti_1 As String, ByVal txtAvanti_2 As String, ByVal txtAvanti_3 As String, ByVal txtAvanti_4 As String, ByVal txtAvanti_5 As String, ByVal txtIndietro_1 As String, ByVal txtIndietro_2 As String, ByVal txtIndietro_3 As String, ByVal txtIndietro_4 As String, ByVal txtIndietro_5 As String, ByVal txtLatoGuida_1 As String, ByVal txtLatoGuida_2 As String, ByVal txtLatoGuida_3 As String, ByVal txtLatoGuida_4 As String, ByVal txtLatoGuida_5 As String, ByVal txtLatoGuida_6 As String, ByVal txtLatoPasseggero_1 As String, ByVal txtLatoPasseggero_2 As String, ByVal txtLatoPasseggero_3 As String, ByVal txtLatoPasseggero_4 As String, ByVal txtLatoPasseggero_5 As String, ByVal txtLatoPasseggero_6 As String, ByVal chkInVendita As Boolean, ByVal chkImpegnato As Boolean, ByVal chkVenduto As Boolean, ByVal txtNumLibrettoCircolazione As String, ByVal txtNumCertificatoDiProprietà As String, ByVal valPrezzoVendita As Decimal, ByVal valMassaComplPienoCarico As Decimal, ByVal valMassaTara As Decimal, ByVal valMassaRimorchiabile As Decimal, ByVal strOmologGancioTraino As String, ByVal strOmologGas As String, ByVal strAssi As String, ByVal strCavalli As String, ByVal strValvole As String, ByVal strPneumatici As String, ByVal strCodTariffa As String, ByVal strCodModello As String, ByVal strCodTrasmissione As String, ByVal strAnno As String, ByVal strColoreTetto As String, ByVal userState As Object)
            ' The delegate is created on the first asynchronous insert. Only the Async path uses
            ' it, because the blocking call returns its Integer directly.
            If (Me.SQl_InsertInTabVeicoli_SchedaClienteOperationCompleted Is Nothing) Then
                ' Points the delegate at the handler that builds the typed event arguments, so the
                ' Integer result can reach subscribers.
                Me.SQl_InsertInTabVeicoli_SchedaClienteOperationCompleted = AddressOf Me.OnSQl_InsertInTabVeicoli_SchedaClienteOperationCompleted
            End If
            ' Sends exactly the same values as the blocking insert. The call returns at once, and
            ' the service's Integer comes back only through the completion event, never as a
            ' return value from this method.
            Me.InvokeAsync("SQl_InsertInTabVeicoli_SchedaCliente", New Object() {intIDCliente, strCognome, strNominativoProprietario, strMarca, strModelloAutomezzo, strTipoVeicolo, strAlimentazione, strTarga, strTelaio, strKmPercorsi, strKmLitro, strColore, strDataAcquisto, strCilindrata, strImmatricolazione, valPrezzoAcquisto, strNote, strKilowatt, strTipoMOtore, txtAvanti_1, txtAvanti_2, txtAvanti_3, txtAvanti_4, txtAvanti_5, txtIndietro_1, txtIndietro_2, txtIndietro_3, txtIndietro_4, txtIndietro_5, txtLatoGuida_1, txtLatoGuida_2, txtLatoGuida_3, txtLatoGuida_4, txtLatoGuida_5, txtLatoGuida_6, txtLatoPasseggero_1, txtLatoPasseggero_2, txtLatoPasseggero_3, txtLatoPasseggero_4, txtLatoPasseggero_5, txtLatoPasseggero_6, chkInVendita, chkImpegnato, chkVenduto, txtNumLibrettoCircolazione, txtNumCertificatoDiProprietà, valPrezzoVendita, valMassaComplPienoCarico, valMassaTara, valMassaRimorchiabile, strOmologGancioTraino, strOmologGas, strAssi, strCavalli, strValvole, strPneumatici, strCodTariffa, strCodModello, strCodTrasmissione, strAnno, strColoreTetto}, Me.SQl_InsertInTabVeicoli_SchedaClienteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Unlike the other handlers here, it passes on invokeArgs.Results, because this operation
        ''' returns a value the subscriber needs.
        ''' </summary>
        Private Sub OnSQl_InsertInTabVeicoli_SchedaClienteOperationCompleted(ByVal arg As Object)
            ' No subscriber means the returned Integer and any error are both lost. Attach the
            ' handler before calling the Async method.
            If (Not (Me.SQl_InsertInTabVeicoli_SchedaClienteCompletedEvent) Is Nothing) Then
                ' Results holds the same array that the blocking path indexes at position 0, and
                ' it has no meaningful values when Error is set or the call was cancelled.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed event arguments receive the raw Results array together with Error,
                ' Cancelled and UserState. Handlers should check Error and Cancelled before using
                ' the returned value.
                RaiseEvent SQl_InsertInTabVeicoli_SchedaClienteCompleted(Me, New SQl_InsertInTabVeicoli_SchedaClienteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SQl_UpdateInTabVeicoli_SchedaCliente", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Overloads Sub SQl_UpdateInTabVeicoli_SchedaCliente(ByVal intIDCliente As Integer, ByVal strCognome As String, ByVal strNominativoProprietario As String, ByVal strMarca As String, ByVal strModelloAutomezzo As String, ByVal strTipoVeicolo As String, ByVal strAlimentazione As String, ByVal strTarga As String, ByVal strTelaio As String, ByVal strKmPercorsi As String, ByVal strKmLitro As String, ByVal strColore As String, ByVal strDataAcquisto As String, ByVal strCilindrata As String, ByVal strImmatricolazione As String, ByVal valPrezzoAcquisto As Decimal, ByVal strNote As String, ByVal strKilowatt As String, ByVal strTipoMOtore As String, ByVal txtAvanti_1 As String, ByVal txtAvanti_2 As String, ByVal txtAvanti_3 As String, ByVal txtAvanti_4 As String, ByVal txtAvanti_5 As String, ByVal txtIndietro_1 As String, ByVal txtIndietro_2 As String, ByVal txtIndietro_3 As String, ByVal txtIndietro_4 As String, ByVal txtIndietro_5 As String, ByVal txtLatoGuida_1 As String, ByVal txtLatoGuida_2 As String, ByVal txtLatoGuida_3 As String, ByVal txtLatoGuida_4 As String, ByVal txtLatoGuida_5 As String, ByVal txtLatoGuida_6 As String, ByVal txtLatoPasseggero_1 As String, ByVal txtLatoPasseggero_2 As String, ByVal txtLatoPasseggero_3 As String, ByVal txtLatoPasseggero_4 As String, ByVal txtLatoPasseggero_5 As String, ByVal txtLatoPasseggero_6 As String, ByVal chkInVendita As Boolean, ByVal chkImpegnato As Boolean, ByVal chkVenduto As Boolean, ByVal txtNumLibrettoCircolazione As String, ByVal txtNumCertificatoDiProprietà As String, ByVal valPrezzoVendita As Decimal, ByVal valMassaComplPienoCarico As Decimal, ByVal valMassaTara As Decimal, ByVal valMassaRimorchiabile As Decimal, ByVal strOmologGancioTraino As String, ByVal strOmologGas As String, ByVal strAssi As String, ByVal strCavalli As String, ByVal strValvole As String, ByVal strPneumatici As String, ByVal strCodTariffa As String, ByVal strCodModello As String, ByVal strCodTrasmissione As String, ByVal strAnno As String, ByVal strColoreTetto As String, ByVal intIDVeicoloCliente As Integer)
            ' Sends the same sixty-one vehicle values as the insert, plus intIDVeicoloCliente as
            ' the last element. Position matters: putting the vehicle identifier anywhere else
            ' would shift every field on the service side. Nothing is returned, so success shows
            ' only as the absence of an exception.
            Me.Invoke("SQl_UpdateInTabVeicoli_SchedaCliente", New Object() {intIDCliente, strCognome, strNominativoProprietario, strMarca, strModelloAutomezzo, strTipoVeicolo, strAlimentazione, strTarga, strTelaio, strKmPercorsi, strKmLitro, strColore, strDataAcquisto, strCilindrata, strImmatricolazione, valPrezzoAcquisto, strNote, strKilowatt, strTipoMOtore, txtAvanti_1, txtAvanti_2, txtAvanti_3, txtAvanti_4, txtAvanti_5, txtIndietro_1, txtIndietro_2, txtIndietro_3, txtIndietro_4, txtIndietro_5, txtLatoGuida_1, txtLatoGuida_2, txtLatoGuida_3, txtLatoGuida_4, txtLatoGuida_5, txtLatoGuida_6, txtLatoPasseggero_1, txtLatoPasseggero_2, txtLatoPasseggero_3, txtLatoPasseggero_4, txtLatoPasseggero_5, txtLatoPasseggero_6, chkInVendita, chkImpegnato, chkVenduto, txtNumLibrettoCircolazione, txtNumCertificatoDiProprietà, valPrezzoVendita, valMassaComplPienoCarico, valMassaTara, valMassaRimorchiabile, strOmologGancioTraino, strOmologGas, strAssi, strCavalli, strValvole, strPneumatici, strCodTariffa, strCodModello, strCodTrasmissione, strAnno, strColoreTetto, intIDVeicoloCliente})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SQl_UpdateInTabVeicoli_SchedaClienteAsync(ByVal intIDCliente As Integer, ByVal strCognome As String, ByVal strNominativoProprietario As String, ByVal strMarca As String, ByVal strModelloAutomezzo As String, ByVal strTipoVeicolo As String, ByVal strAlimentazione As String, ByVal strTarga As String, ByVal strTelaio As String, ByVal strKmPercorsi As String, ByVal strKmLitro As String, ByVal strColore As String, ByVal strDataAcquisto As String, ByVal strCilindrata As String, ByVal strImmatricolazione As String, ByVal valPrezzoAcquisto As Decimal, ByVal strNote As String, ByVal strKilowatt As String, ByVal strTipoMOtore As String, ByVal txtAvanti_1 As String, ByVal txtAvanti_2 As String, ByVal txtAvanti_3 As String, ByVal txtAvanti_4 As String, ByVal txtAvanti_5 As String, ByVal txtIndietro_1 As String, ByVal txtIndietro_2 As String, ByVal txtIndietro_3 As String, ByVal txtIndietro_4 As String, ByVal txtIndietro_5 As String, ByVal txtLatoGuida_1 As String, ByVal txtLatoGuida_2 As String, ByVal txtLatoGuida_3 As String, ByVal txtLatoGuida_4 As String, ByVal txtLatoGuida_5 As String, ByVal txtLatoGuida_6 As String, ByVal txtLatoPasseggero_1 As String, ByVal txtLatoPasseggero_2 As String, ByVal txtLatoPasseggero_3 As String, ByVal txtLatoPasseggero_4 As String, ByVal txtLatoPasseggero_5 As String, ByVal txtLatoPasseggero_6 As String, ByVal chkInVendita As Boolean, ByVal chkImpegnato As Boolean, ByVal chkVenduto As Boolean, ByVal txtNumLibrettoCircolazione As String, ByVal txtNumCertificatoDiProprietà As String, ByVal valPrezzoVendita As Decimal, ByVal valMassaComplPienoCarico As Decimal, ByVal valMassaTara As Decimal, ByVal valMassaRimorchiabile As Decimal, ByVal strOmologGancioTraino As String, ByVal strOmologGas As String, ByVal strAssi As String, ByVal strCavalli As String, ByVal strValvole As String, ByVal strPneumatici As String, ByVal strCodTariffa As String, ByVal strCodModello As String, ByVal strCodTrasmissione As String, ByVal strAnno As String, ByVal strColoreTetto As String, ByVal intIDVeicoloCliente As Integer)
            ' Passes Nothing as userState. Overlapping updates through this overload share that
            ' state, so they cannot be told apart and collide.
            Me.SQl_UpdateInTabVeicoli_SchedaClienteAsync(intIDCliente, strCognome, strNominativoProprietario, strMarca, strModelloAutomezzo, strTipoVeicolo, strAlimentazione, strTarga, strTelaio, strKmPercorsi, strKmLitro, strColore, strDataAcquisto, strCilindrata, strImmatricolazione, valPrezzoAcquisto, strNote, strKilowatt, strTipoMOtore, txtAvanti_1, txtAvanti_2, txtAvanti_3, txtAvanti_4, txtAvanti_5, txtIndietro_1, txtIndietro_2, txtIndietro_3, txtIndietro_4, txtIndietro_5, txtLatoGuida_1, txtLatoGuida_2, txtLatoGuida_3, txtLatoGuida_4, txtLatoGuida_5, txtLatoGuida_6, txtLatoPasseggero_1, txtLatoPasseggero_2, txtLatoPasseggero_3, txtLatoPasseggero_4, txtLatoPasseggero_5, txtLatoPasseggero_6, chkInVendita, chkImpegnato, chkVenduto, txtNumLibrettoCircolazione, txtNumCertificatoDiProprietà, valPrezzoVendita, valMassaComplPienoCarico, valMassaTara, valMassaRimorchiabile, strOmologGancioTraino, strOmologGas, strAssi, strCavalli, strValvole, strPneumatici, strCodTariffa, strCodModello, strCodTrasmissione, strAnno, strColoreTetto, intIDVeicoloCliente, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SQl_UpdateInTabVeicoli_SchedaClienteAsync(ByVal intIDCliente As Integer, ByVal strCognome As String, ByVal strNominativoProprietario As String, ByVal strMarca As String, ByVal strModelloAutomezzo As String, ByVal strTipoVeicolo As String, ByVal strAlimentazione As String, ByVal strTarga As String, ByVal strTelaio As String, ByVal strKmPercorsi As String, ByVal strKmLitro As String, ByVal strColore As String, ByVal strDataAcquisto As String, ByVal strCilindrata As String, ByVal strImmatricolazione As String, ByVal valPrezzoAcquisto As Decimal, ByVal strNote As String, ByVal strKilowatt As String, ByVal strTipoMOtore As String, ByVal txtAvanti_1 As String, ByVal txtAvanti_2 As String, ByVal txtAvanti_3 As String, ByVal txtAvanti_4 As String, ByVal txtAvanti_5 As String, ByVal txtIndietro_1 As String, ByVal txtIndietro_2 As String, ByVal txtIndietro_3 As String, ByVal txtIndietro_4 As String, ByVal txtIndietro_5 As String, ByVal txtLatoGuida_1 As String, ByVal txtLatoGuida_2 As String, ByVal txtLatoGuida_3 As String, ByVal txtLatoGuida_4 As String, ByVal txtLatoGuida_5 As String, ByVal txtLatoGuida_6 As String, ByVal txtLatoPasseggero_1 As String, ByVal txtLatoPasseggero_2 As String, ByVal txtLatoPasseggero_3 As String, ByVal txtLatoPasseggero_4 As String, ByVal txtLatoPasseggero_5 As String, ByVal txtLatoPasseggero_6 As String, ByVal chkInVendita As Boolean, ByVal chkImpegnato As Boolean, ByVal chkVenduto As Boolean, ByVal txtNumLibrettoCircolazione As String, ByVal txtNumCertificatoDiProprietà As String, ByVal valPrezzoVendita As Decimal, ByVal valMassaComplPienoCarico As Decimal, ByVal valMassaTara As Decimal, ByVal valMassaRimorchiabile As Decimal, ByVal strOmologGancioTraino As String, ByVal strOmologGas As String, ByVal strAssi As String, ByVal strCavalli As String, ByVal strValvole As String, ByVal strPneumatici As String, ByVal strCodTariffa As String, ByVal strCodModello As String, ByVal strCodTrasmissione As String, ByVal strAnno As String, ByVal strColoreTetto As String, ByVal intIDVeicoloCliente As Integer, ByVal userState As Object)
            ' Lazily creates the delegate used for every asynchronous vehicle update made through
            ' this proxy instance.
            If (Me.SQl_UpdateInTabVeicoli_SchedaClienteOperationCompleted Is Nothing) Then
                ' Binds the delegate to this instance's handler. It is kept for the lifetime of
                ' the proxy.
                Me.SQl_UpdateInTabVeicoli_SchedaClienteOperationCompleted = AddressOf Me.OnSQl_UpdateInTabVeicoli_SchedaClienteOperationCompleted
            End If
            ' Carries intIDVeicoloCliente last, in the same order as the blocking update. The
            ' userState passed with it comes back unchanged in the Completed event.
            Me.InvokeAsync("SQl_UpdateInTabVeicoli_SchedaCliente", New Object() {intIDCliente, strCognome, strNominativoProprietario, strMarca, strModelloAutomezzo, strTipoVeicolo, strAlimentazione, strTarga, strTelaio, strKmPercorsi, strKmLitro, strColore, strDataAcquisto, strCilindrata, strImmatricolazione, valPrezzoAcquisto, strNote, strKilowatt, strTipoMOtore, txtAvanti_1, txtAvanti_2, txtAvanti_3, txtAvanti_4, txtAvanti_5, txtIndietro_1, txtIndietro_2, txtIndietro_3, txtIndietro_4, txtIndietro_5, txtLatoGuida_1, txtLatoGuida_2, txtLatoGuida_3, txtLatoGuida_4, txtLatoGuida_5, txtLatoGuida_6, txtLatoPasseggero_1, txtLatoPasseggero_2, txtLatoPasseggero_3, txtLatoPasseggero_4, txtLatoPasseggero_5, txtLatoPasseggero_6, chkInVendita, chkImpegnato, chkVenduto, txtNumLibrettoCircolazione, txtNumCertificatoDiProprietà, valPrezzoVendita, valMassaComplPienoCarico, valMassaTara, valMassaRimorchiabile, strOmologGancioTraino, strOmologGas, strAssi, strCavalli, strValvole, strPneumatici, strCodTariffa, strCodModello, strCodTrasmissione, strAnno, strColoreTetto, intIDVeicoloCliente}, Me.SQl_UpdateInTabVeicoli_SchedaClienteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises SQl_UpdateInTabVeicoli_SchedaClienteCompleted with only status information,
        ''' because the update operation returns no data.
        ''' </summary>
        Private Sub OnSQl_UpdateInTabVeicoli_SchedaClienteOperationCompleted(ByVal arg As Object)
            ' Does nothing when no handler is attached, so a failed asynchronous update goes
            ' unnoticed unless someone subscribes first.
            If (Not (Me.SQl_UpdateInTabVeicoli_SchedaClienteCompletedEvent) Is Nothing) Then
                ' Converts the framework's completion object to read its error, cancelled flag and
                ' userState.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds plain AsyncCompletedEventArgs; subscribers read Error to learn whether
                ' the vehicle record was updated on the service.
                RaiseEvent SQl_UpdateInTabVeicoli_SchedaClienteCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SQl_InsertInTabNumerazioneDoc", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Overloads Sub SQl_InsertInTabNumerazioneDoc(ByVal intNumeroDocumento As Integer, ByVal strNumSec As String, ByVal strNumerazione As String, ByVal strDataDocumento As String, ByVal strNumFattFornitore As String, ByVal strDataFattFornitore As String, ByVal intIDAnagrafica As Integer, ByVal strNumDDT As String, ByVal strDataDDT As String, ByVal intTipoDocumento As Integer, ByVal intAnnoDocumento As Integer)
            ' Sends document numbering data: number, series strings, dates as strings, supplier
            ' invoice and delivery-note references, the registry identifier, the document type and
            ' the year. It blocks until the reply arrives, returns nothing, and throws on a SOAP
            ' fault or network failure.
            Me.Invoke("SQl_InsertInTabNumerazioneDoc", New Object() {intNumeroDocumento, strNumSec, strNumerazione, strDataDocumento, strNumFattFornitore, strDataFattFornitore, intIDAnagrafica, strNumDDT, strDataDDT, intTipoDocumento, intAnnoDocumento})
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SQl_InsertInTabNumerazioneDocAsync(ByVal intNumeroDocumento As Integer, ByVal strNumSec As String, ByVal strNumerazione As String, ByVal strDataDocumento As String, ByVal strNumFattFornitore As String, ByVal strDataFattFornitore As String, ByVal intIDAnagrafica As Integer, ByVal strNumDDT As String, ByVal strDataDDT As String, ByVal intTipoDocumento As Integer, ByVal intAnnoDocumento As Integer)
            ' Starts the numbering call without blocking and passes Nothing as userState, so
            ' overlapping numbering requests through this overload collide and cannot be matched
            ' to their completions.
            Me.SQl_InsertInTabNumerazioneDocAsync(intNumeroDocumento, strNumSec, strNumerazione, strDataDocumento, strNumFattFornitore, strDataFattFornitore, intIDAnagrafica, strNumDDT, strDataDDT, intTipoDocumento, intAnnoDocumento, Nothing)
        End Sub
        
    End Class
    
End Namespace

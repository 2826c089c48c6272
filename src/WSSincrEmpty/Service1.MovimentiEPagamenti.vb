Option Strict On
Option Explicit On


Namespace WSSincrEmpty
    
    Partial Public Class Service1
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Convenience overload that forwards every argument unchanged and adds a Nothing user
        ''' state. Without a state, the completion event can't tell this call apart from other
        ''' pending SQL_RegistraDettagliDoc calls, and CancelAsync can't target it individually.
        ''' </summary>
        Public Overloads Sub SQL_RegistraDettagliDocAsync(ByVal intIDDoc As Integer, ByVal intIDTipoDoc As Integer, ByVal strNumeroDoc As String, ByVal strCodArt As String, ByVal strDescrizione As String, ByVal strCategoria As String, ByVal strUM As String, ByVal valAliqIva As Decimal, ByVal valQta As Single, ByVal intIDListino As Integer, ByVal valprezzoUnit As Decimal, ByVal valEcoContributo As Decimal, ByVal sconto1 As Single, ByVal sconto2 As Single, ByVal sconto3 As Single, ByVal valTotImpostaRiga As Decimal, ByVal valTotImponibileRiga As Decimal, ByVal intIDArticolo As Integer, ByVal intIDCodIva As Integer, ByVal intIDAnnoDoc As Integer, ByVal intIDCateg As Integer, ByVal percentRic As Single, ByVal valPrzAcquisto As Decimal, ByVal percProvvArticolo As Single, ByVal bitCalcRitAcconto As Boolean, ByVal intIDMag As Integer, ByVal intIDTipoConto As Integer, ByVal intIDDocIncluso As Integer, ByVal intIDTipoDocIncluso As Integer, ByVal bitScarica As Boolean, ByVal bitCarica As Boolean, ByVal strSerialeLotto As String, ByVal strDataScadenzaLotto As String, ByVal intIDTipologiaArt As Integer, ByVal intNumReparto As Integer, ByVal intIDTaglia As Integer, ByVal intIDColore As Integer, ByVal strTaglia As String, ByVal strColore As String, ByVal ValintIDFornRif As Integer, ByVal ValstrFornRif As String, ByVal strDataProdLotto As String, ByVal valQtaConsegnata As Single, ByVal valQtaDaConsegnare As Single, ByVal intIDCentroDiCosto As Integer, ByVal bitReso As Boolean, ByVal valNUmColli As Single, ByVal strOpDaEseguire As String, ByVal strEffettuatoDa As String, ByVal valTotImponibileRicavo As Decimal)
            ' The argument order must match the full overload exactly. Many neighbouring
            ' parameters share a type (for example the three Single discounts or the many Integer
            ' IDs), so a swap would still compile and silently send values into the wrong fields.
            Me.SQL_RegistraDettagliDocAsync(intIDDoc, intIDTipoDoc, strNumeroDoc, strCodArt, strDescrizione, strCategoria, strUM, valAliqIva, valQta, intIDListino, valprezzoUnit, valEcoContributo, sconto1, sconto2, sconto3, valTotImpostaRiga, valTotImponibileRiga, intIDArticolo, intIDCodIva, intIDAnnoDoc, intIDCateg, percentRic, valPrzAcquisto, percProvvArticolo, bitCalcRitAcconto, intIDMag, intIDTipoConto, intIDDocIncluso, intIDTipoDocIncluso, bitScarica, bitCarica, strSerialeLotto, strDataScadenzaLotto, intIDTipologiaArt, intNumReparto, intIDTaglia, intIDColore, strTaglia, strColore, ValintIDFornRif, ValstrFornRif, strDataProdLotto, valQtaConsegnata, valQtaDaConsegnare, intIDCentroDiCosto, bitReso, valNUmColli, strOpDaEseguire, strEffettuatoDa, valTotImponibileRicavo, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the SOAP request and returns at once; the outcome arrives later through
        ''' SQL_RegistraDettagliDocCompleted. userState comes back unchanged in the event arguments.
        ''' A non-null state also identifies the pending call for CancelAsync and must not equal the
        ''' state of another call still pending.
        ''' </summary>
        Public Overloads Sub SQL_RegistraDettagliDocAsync(ByVal intIDDoc As Integer, ByVal intIDTipoDoc As Integer, ByVal strNumeroDoc As String, ByVal strCodArt As String, ByVal strDescrizione As String, ByVal strCategoria As String, ByVal strUM As String, ByVal valAliqIva As Decimal, ByVal valQta As Single, ByVal intIDListino As Integer, ByVal valprezzoUnit As Decimal, ByVal valEcoContributo As Decimal, ByVal sconto1 As Single, ByVal sconto2 As Single, ByVal sconto3 As Single, ByVal valTotImpostaRiga As Decimal, ByVal valTotImponibileRiga As Decimal, ByVal intIDArticolo As Integer, ByVal intIDCodIva As Integer, ByVal intIDAnnoDoc As Integer, ByVal intIDCateg As Integer, ByVal percentRic As Single, ByVal valPrzAcquisto As Decimal, ByVal percProvvArticolo As Single, ByVal bitCalcRitAcconto As Boolean, ByVal intIDMag As Integer, ByVal intIDTipoConto As Integer, ByVal intIDDocIncluso As Integer, ByVal intIDTipoDocIncluso As Integer, ByVal bitScarica As Boolean, ByVal bitCarica As Boolean, ByVal strSerialeLotto As String, ByVal strDataScadenzaLotto As String, ByVal intIDTipologiaArt As Integer, ByVal intNumReparto As Integer, ByVal intIDTaglia As Integer, ByVal intIDColore As Integer, ByVal strTaglia As String, ByVal strColore As String, ByVal ValintIDFornRif As Integer, ByVal ValstrFornRif As String, ByVal strDataProdLotto As String, ByVal valQtaConsegnata As Single, ByVal valQtaDaConsegnare As Single, ByVal intIDCentroDiCosto As Integer, ByVal bitReso As Boolean, ByVal valNUmColli As Single, ByVal strOpDaEseguire As String, ByVal strEffettuatoDa As String, ByVal valTotImponibileRicavo As Decimal, ByVal userState As Object)
            ' Creates the callback delegate lazily, so it is allocated only once for the lifetime
            ' of this proxy instead of on every call. The field stays set from then on.
            If (Me.SQL_RegistraDettagliDocOperationCompleted Is Nothing) Then
                Me.SQL_RegistraDettagliDocOperationCompleted = AddressOf Me.OnSQL_RegistraDettagliDocOperationCompleted
            End If
            ' The name string selects the SOAP method description that InvokeAsync uses to
            ' serialize the array, so it must match that method's name exactly. The array is
            ' mapped to request elements by position, so its order must follow that method's
            ' parameter list. Adding, removing or reordering a parameter means changing the
            ' signature, this array and the service contract together.
            Me.InvokeAsync("SQL_RegistraDettagliDoc", New Object() {intIDDoc, intIDTipoDoc, strNumeroDoc, strCodArt, strDescrizione, strCategoria, strUM, valAliqIva, valQta, intIDListino, valprezzoUnit, valEcoContributo, sconto1, sconto2, sconto3, valTotImpostaRiga, valTotImponibileRiga, intIDArticolo, intIDCodIva, intIDAnnoDoc, intIDCateg, percentRic, valPrzAcquisto, percProvvArticolo, bitCalcRitAcconto, intIDMag, intIDTipoConto, intIDDocIncluso, intIDTipoDocIncluso, bitScarica, bitCarica, strSerialeLotto, strDataScadenzaLotto, intIDTipologiaArt, intNumReparto, intIDTaglia, intIDColore, strTaglia, strColore, ValintIDFornRif, ValstrFornRif, strDataProdLotto, valQtaConsegnata, valQtaDaConsegnare, intIDCentroDiCosto, bitReso, valNUmColli, strOpDaEseguire, strEffettuatoDa, valTotImponibileRicavo}, Me.SQL_RegistraDettagliDocOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Invoked by the base class when the asynchronous request completes. arg is the
        ''' InvokeCompletedEventArgs it built. Only Error, Cancelled and UserState are passed on,
        ''' because this operation returns no value that would need to be read from Results.
        ''' </summary>
        Private Sub OnSQL_RegistraDettagliDocOperationCompleted(ByVal arg As Object)
            ' SQL_RegistraDettagliDocCompletedEvent is the hidden delegate field Visual Basic
            ' generates behind the event. When it is Nothing, no handler is attached, so the cast
            ' and the allocation of the arguments are skipped and any error from the call goes
            ' unobserved.
            If (Not (Me.SQL_RegistraDettagliDocCompletedEvent) Is Nothing) Then
                ' CType throws InvalidCastException for any other argument type. The base class
                ' passes InvokeCompletedEventArgs to callbacks registered through InvokeAsync,
                ' which is the only place this delegate is handed out.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The arguments are repackaged as plain AsyncCompletedEventArgs, and the sender is
                ' this proxy instance. A handler attached to several proxies can therefore tell
                ' them apart by sender and tell calls apart by UserState.
                RaiseEvent SQL_RegistraDettagliDocCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' SOAP metadata for RegistraMovimenti, which is document/literal and wrapped. The request
        ''' body is one element named after the operation, holding one child element per parameter
        ''' in declaration order. The action and namespaces must equal what the service publishes,
        ''' or the server will not match the request to its operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RegistraMovimenti", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub RegistraMovimenti(ByVal IDAzienda As Integer, ByVal DataOperazione As Date, ByVal IDcategorie As Integer, ByVal categoria As String, ByVal IDArticolo As Integer, ByVal CodiceArticolo As String, ByVal Descrizione As String, ByVal IDAnagrafica As Integer, ByVal intTipoContatto As Integer, ByVal RagSociale_DescNominativo As String, ByVal Caricato As Decimal, ByVal Scaricato As Decimal, ByVal UMPeso As String, ByVal Peso As Decimal, ByVal QtaInArrivo As Decimal, ByVal PrezzoUnitario As Decimal, ByVal PrzUnitarioIvato As Decimal, ByVal ImportoTotale As Decimal, ByVal ImportoTotIvato As Decimal, ByVal EcoContributo As Decimal, ByVal Sconto1 As Decimal, ByVal Sconto2 As Decimal, ByVal Sconto3 As Decimal, ByVal valPrzAcqScontato As Decimal, ByVal valPrzAcqScontatoIvato As Decimal, ByVal IDRegistro As Integer, ByVal Causale As String, ByVal AnnoDocumento As Integer, ByVal percRicarico As Decimal, ByVal IDListino As Integer, ByVal IDDocumento As Integer, ByVal IDTipoDoc As Integer, ByVal IDDettDoc As Integer, ByVal IDMagazzino As Integer, ByVal Magazzino As String, ByVal IDArtAssemblato As Integer, ByVal IDUtente As Integer, ByVal IDAliqIva As Integer, ByVal AliqIva As Decimal, ByVal IDTipoConto As Integer, ByVal TipologiaConto As String, ByVal TipoMovimento As String, ByVal SerialeLotto As String, ByVal strScadenza As String, ByVal IDTipologiaArticolo As Integer, ByVal strDataFattFornitore As String, ByVal NumFattFornitore As String, ByVal CodProduzione As String, ByVal IDTaglia As Integer, ByVal Taglia As String, ByVal IDColore As Integer, ByVal Colore As String, ByVal SerialeLottoPadre As String, ByVal IdFornitoreRiferimento As Integer, ByVal NomeFornitoreRiferimento As String, ByVal strDataProduzioneLotto As String, ByVal bitReso As Boolean, ByVal Note As String, ByVal OpDaEseguire As String, ByVal EffettuatoDa As String)
            ' Blocks the calling thread until the response arrives; on the Windows Forms UI thread
            ' the window stops responding meanwhile. A SOAP fault from the server is thrown here
            ' as SoapException, and a transport failure as WebException. DataOperazione is a Date
            ' and goes out as an xsd dateTime. strScadenza, strDataFattFornitore and
            ' strDataProduzioneLotto are strings sent verbatim, so their format is whatever the
            ' caller builds.
            Me.Invoke("RegistraMovimenti", New Object() {IDAzienda, DataOperazione, IDcategorie, categoria, IDArticolo, CodiceArticolo, Descrizione, IDAnagrafica, intTipoContatto, RagSociale_DescNominativo, Caricato, Scaricato, UMPeso, Peso, QtaInArrivo, PrezzoUnitario, PrzUnitarioIvato, ImportoTotale, ImportoTotIvato, EcoContributo, Sconto1, Sconto2, Sconto3, valPrzAcqScontato, valPrzAcqScontatoIvato, IDRegistro, Causale, AnnoDocumento, percRicarico, IDListino, IDDocumento, IDTipoDoc, IDDettDoc, IDMagazzino, Magazzino, IDArtAssemblato, IDUtente, IDAliqIva, AliqIva, IDTipoConto, TipologiaConto, TipoMovimento, SerialeLotto, strScadenza, IDTipologiaArticolo, strDataFattFornitore, NumFattFornitore, CodProduzione, IDTaglia, Taglia, IDColore, Colore, SerialeLottoPadre, IdFornitoreRiferimento, NomeFornitoreRiferimento, strDataProduzioneLotto, bitReso, Note, OpDaEseguire, EffettuatoDa})
        End Sub
        
        ''' <summary>
        ''' Convenience overload that passes a Nothing user state, so completions of calls started
        ''' this way can't be told apart in RegistraMovimentiCompleted.
        ''' </summary>
        Public Overloads Sub RegistraMovimentiAsync(ByVal IDAzienda As Integer, ByVal DataOperazione As Date, ByVal IDcategorie As Integer, ByVal categoria As String, ByVal IDArticolo As Integer, ByVal CodiceArticolo As String, ByVal Descrizione As String, ByVal IDAnagrafica As Integer, ByVal intTipoContatto As Integer, ByVal RagSociale_DescNominativo As String, ByVal Caricato As Decimal, ByVal Scaricato As Decimal, ByVal UMPeso As String, ByVal Peso As Decimal, ByVal QtaInArrivo As Decimal, ByVal PrezzoUnitario As Decimal, ByVal PrzUnitarioIvato As Decimal, ByVal ImportoTotale As Decimal, ByVal ImportoTotIvato As Decimal, ByVal EcoContributo As Decimal, ByVal Sconto1 As Decimal, ByVal Sconto2 As Decimal, ByVal Sconto3 As Decimal, ByVal valPrzAcqScontato As Decimal, ByVal valPrzAcqScontatoIvato As Decimal, ByVal IDRegistro As Integer, ByVal Causale As String, ByVal AnnoDocumento As Integer, ByVal percRicarico As Decimal, ByVal IDListino As Integer, ByVal IDDocumento As Integer, ByVal IDTipoDoc As Integer, ByVal IDDettDoc As Integer, ByVal IDMagazzino As Integer, ByVal Magazzino As String, ByVal IDArtAssemblato As Integer, ByVal IDUtente As Integer, ByVal IDAliqIva As Integer, ByVal AliqIva As Decimal, ByVal IDTipoConto As Integer, ByVal TipologiaConto As String, ByVal TipoMovimento As String, ByVal SerialeLotto As String, ByVal strScadenza As String, ByVal IDTipologiaArticolo As Integer, ByVal strDataFattFornitore As String, ByVal NumFattFornitore As String, ByVal CodProduzione As String, ByVal IDTaglia As Integer, ByVal Taglia As String, ByVal IDColore As Integer, ByVal Colore As String, ByVal SerialeLottoPadre As String, ByVal IdFornitoreRiferimento As Integer, ByVal NomeFornitoreRiferimento As String, ByVal strDataProduzioneLotto As String, ByVal bitReso As Boolean, ByVal Note As String, ByVal OpDaEseguire As String, ByVal EffettuatoDa As String)
            ' Forwards the sixty movement values in the same order as the full overload. Caricato,
            ' Scaricato and the price fields are all Decimal, so a misplaced argument would
            ' compile without warning.
            Me.RegistraMovimentiAsync(IDAzienda, DataOperazione, IDcategorie, categoria, IDArticolo, CodiceArticolo, Descrizione, IDAnagrafica, intTipoContatto, RagSociale_DescNominativo, Caricato, Scaricato, UMPeso, Peso, QtaInArrivo, PrezzoUnitario, PrzUnitarioIvato, ImportoTotale, ImportoTotIvato, EcoContributo, Sconto1, Sconto2, Sconto3, valPrzAcqScontato, valPrzAcqScontatoIvato, IDRegistro, Causale, AnnoDocumento, percRicarico, IDListino, IDDocumento, IDTipoDoc, IDDettDoc, IDMagazzino, Magazzino, IDArtAssemblato, IDUtente, IDAliqIva, AliqIva, IDTipoConto, TipologiaConto, TipoMovimento, SerialeLotto, strScadenza, IDTipologiaArticolo, strDataFattFornitore, NumFattFornitore, CodProduzione, IDTaglia, Taglia, IDColore, Colore, SerialeLottoPadre, IdFornitoreRiferimento, NomeFornitoreRiferimento, strDataProduzioneLotto, bitReso, Note, OpDaEseguire, EffettuatoDa, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous form of RegistraMovimenti. It returns immediately, and any server or
        ''' network failure is reported through Error in RegistraMovimentiCompleted instead of being
        ''' thrown here. A non-null userState must be unique among pending calls if the caller
        ''' relies on CancelAsync.
        ''' </summary>
        Public Overloads Sub RegistraMovimentiAsync(ByVal IDAzienda As Integer, ByVal DataOperazione As Date, ByVal IDcategorie As Integer, ByVal categoria As String, ByVal IDArticolo As Integer, ByVal CodiceArticolo As String, ByVal Descrizione As String, ByVal IDAnagrafica As Integer, ByVal intTipoContatto As Integer, ByVal RagSociale_DescNominativo As String, ByVal Caricato As Decimal, ByVal Scaricato As Decimal, ByVal UMPeso As String, ByVal Peso As Decimal, ByVal QtaInArrivo As Decimal, ByVal PrezzoUnitario As Decimal, ByVal PrzUnitarioIvato As Decimal, ByVal ImportoTotale As Decimal, ByVal ImportoTotIvato As Decimal, ByVal EcoContributo As Decimal, ByVal Sconto1 As Decimal, ByVal Sconto2 As Decimal, ByVal Sconto3 As Decimal, ByVal valPrzAcqScontato As Decimal, ByVal valPrzAcqScontatoIvato As Decimal, ByVal IDRegistro As Integer, ByVal Causale As String, ByVal AnnoDocumento As Integer, ByVal percRicarico As Decimal, ByVal IDListino As Integer, ByVal IDDocumento As Integer, ByVal IDTipoDoc As Integer, ByVal IDDettDoc As Integer, ByVal IDMagazzino As Integer, ByVal Magazzino As String, ByVal IDArtAssemblato As Integer, ByVal IDUtente As Integer, ByVal IDAliqIva As Integer, ByVal AliqIva As Decimal, ByVal IDTipoConto As Integer, ByVal TipologiaConto As String, ByVal TipoMovimento As String, ByVal SerialeLotto As String, ByVal strScadenza As String, ByVal IDTipologiaArticolo As Integer, ByVal strDataFattFornitore As String, ByVal NumFattFornitore As String, ByVal CodProduzione As String, ByVal IDTaglia As Integer, ByVal Taglia As String, ByVal IDColore As Integer, ByVal Colore As String, ByVal SerialeLottoPadre As String, ByVal IdFornitoreRiferimento As Integer, ByVal NomeFornitoreRiferimento As String, ByVal strDataProduzioneLotto As String, ByVal bitReso As Boolean, ByVal Note As String, ByVal OpDaEseguire As String, ByVal EffettuatoDa As String, ByVal userState As Object)
            ' Builds the completion delegate only on the first asynchronous call and keeps it for
            ' later calls.
            If (Me.RegistraMovimentiOperationCompleted Is Nothing) Then
                Me.RegistraMovimentiOperationCompleted = AddressOf Me.OnRegistraMovimentiOperationCompleted
            End If
            ' Uses the metadata of the RegistraMovimenti method by name, so this array must list
            ' the same values in the same order as the synchronous Invoke above. Any change to one
            ' list has to be mirrored in the other.
            Me.InvokeAsync("RegistraMovimenti", New Object() {IDAzienda, DataOperazione, IDcategorie, categoria, IDArticolo, CodiceArticolo, Descrizione, IDAnagrafica, intTipoContatto, RagSociale_DescNominativo, Caricato, Scaricato, UMPeso, Peso, QtaInArrivo, PrezzoUnitario, PrzUnitarioIvato, ImportoTotale, ImportoTotIvato, EcoContributo, Sconto1, Sconto2, Sconto3, valPrzAcqScontato, valPrzAcqScontatoIvato, IDRegistro, Causale, AnnoDocumento, percRicarico, IDListino, IDDocumento, IDTipoDoc, IDDettDoc, IDMagazzino, Magazzino, IDArtAssemblato, IDUtente, IDAliqIva, AliqIva, IDTipoConto, TipologiaConto, TipoMovimento, SerialeLotto, strScadenza, IDTipologiaArticolo, strDataFattFornitore, NumFattFornitore, CodProduzione, IDTaglia, Taglia, IDColore, Colore, SerialeLottoPadre, IdFornitoreRiferimento, NomeFornitoreRiferimento, strDataProduzioneLotto, bitReso, Note, OpDaEseguire, EffettuatoDa}, Me.RegistraMovimentiOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Translates the base class's completion data into the public RegistraMovimentiCompleted
        ''' event. It runs on the synchronization context that was current when
        ''' RegistraMovimentiAsync was called.
        ''' </summary>
        Private Sub OnRegistraMovimentiOperationCompleted(ByVal arg As Object)
            ' Skips all work when nothing is subscribed to RegistraMovimentiCompleted. In that
            ' case a failed movement registration leaves no trace on the client.
            If (Not (Me.RegistraMovimentiCompletedEvent) Is Nothing) Then
                ' The cast relies on the base class passing InvokeCompletedEventArgs to callbacks
                ' registered through InvokeAsync.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results are dropped because RegistraMovimenti returns nothing. Handlers see only
                ' the error, the cancellation flag and the state supplied when the call was
                ' started.
                RaiseEvent RegistraMovimentiCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Document/literal wrapped binding for SQL_RegistraPagamenti. The parameter names become
        ''' the child element names in the request, so renaming a parameter changes the XML the
        ''' server receives even when the order is kept.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SQL_RegistraPagamenti", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SQL_RegistraPagamenti(ByVal intIDModPagamento As Integer, ByVal strDescrPagamento As String, ByVal strDataRata As String, ByVal valImportoRata As Decimal, ByVal bitImpRataSaldato As Boolean, ByVal bitImpEntrata As Boolean, ByVal bitImpUscita As Boolean, ByVal intIDTipoDoc As Integer, ByVal strDescrDoc As String, ByVal intIDDoc As Integer, ByVal strNumeroDocumento As String, ByVal strDataFattura As String, ByVal valImportoDoc As Decimal, ByVal intiDAnagrafica As Integer, ByVal strRagSociale As String, ByVal strAccreditoIn As String, ByVal strDataPagamento As String, ByVal valImportoRataResiduo As Decimal, ByVal valImportoRataSaldato As Decimal, ByVal intIDTipoConto As Integer, ByVal bitRataBloccato As Boolean, ByVal intIDBancaAzienda As Integer, ByVal intIDBancaNominativo As Integer, ByVal strDatiBancaAziendaNs As String, ByVal strDatiBancaNominativo As String, ByVal intTipoContatto As Integer, ByVal bitAcconto As Boolean, ByVal strNote As String, ByVal strTipoPagamento As String, ByVal strOpDaEseguire As String, ByVal strEffettuatoDa As String, ByVal strDataVersamentoAssegni As String, ByVal bitAssegnoIncassato As Boolean, ByVal bitRibaEmessa As Boolean)
            ' Synchronous payment registration that blocks until the server answers and throws on
            ' a SOAP fault or network error. Every date here (strDataRata, strDataFattura,
            ' strDataPagamento, strDataVersamentoAssegni) is a string passed through unchanged, so
            ' the serializer does no date checking and the caller must produce the format the
            ' server expects. Decimal amounts such as valImportoRata travel without floating-point
            ' rounding.
            Me.Invoke("SQL_RegistraPagamenti", New Object() {intIDModPagamento, strDescrPagamento, strDataRata, valImportoRata, bitImpRataSaldato, bitImpEntrata, bitImpUscita, intIDTipoDoc, strDescrDoc, intIDDoc, strNumeroDocumento, strDataFattura, valImportoDoc, intiDAnagrafica, strRagSociale, strAccreditoIn, strDataPagamento, valImportoRataResiduo, valImportoRataSaldato, intIDTipoConto, bitRataBloccato, intIDBancaAzienda, intIDBancaNominativo, strDatiBancaAziendaNs, strDatiBancaNominativo, intTipoContatto, bitAcconto, strNote, strTipoPagamento, strOpDaEseguire, strEffettuatoDa, strDataVersamentoAssegni, bitAssegnoIncassato, bitRibaEmessa})
        End Sub
        
        ''' <summary>
        ''' Convenience overload with no user state. It is suitable only when the caller doesn't
        ''' need to match completions to individual payment rows.
        ''' </summary>
        Public Overloads Sub SQL_RegistraPagamentiAsync(ByVal intIDModPagamento As Integer, ByVal strDescrPagamento As String, ByVal strDataRata As String, ByVal valImportoRata As Decimal, ByVal bitImpRataSaldato As Boolean, ByVal bitImpEntrata As Boolean, ByVal bitImpUscita As Boolean, ByVal intIDTipoDoc As Integer, ByVal strDescrDoc As String, ByVal intIDDoc As Integer, ByVal strNumeroDocumento As String, ByVal strDataFattura As String, ByVal valImportoDoc As Decimal, ByVal intiDAnagrafica As Integer, ByVal strRagSociale As String, ByVal strAccreditoIn As String, ByVal strDataPagamento As String, ByVal valImportoRataResiduo As Decimal, ByVal valImportoRataSaldato As Decimal, ByVal intIDTipoConto As Integer, ByVal bitRataBloccato As Boolean, ByVal intIDBancaAzienda As Integer, ByVal intIDBancaNominativo As Integer, ByVal strDatiBancaAziendaNs As String, ByVal strDatiBancaNominativo As String, ByVal intTipoContatto As Integer, ByVal bitAcconto As Boolean, ByVal strNote As String, ByVal strTipoPagamento As String, ByVal strOpDaEseguire As String, ByVal strEffettuatoDa As String, ByVal strDataVersamentoAssegni As String, ByVal bitAssegnoIncassato As Boolean, ByVal bitRibaEmessa As Boolean)
            ' Forwards the thirty-four payment values in the same order, then Nothing. The
            ' adjacent Boolean flags (bitImpRataSaldato, bitImpEntrata, bitImpUscita) would
            ' silently trade meanings if reordered.
            Me.SQL_RegistraPagamentiAsync(intIDModPagamento, strDescrPagamento, strDataRata, valImportoRata, bitImpRataSaldato, bitImpEntrata, bitImpUscita, intIDTipoDoc, strDescrDoc, intIDDoc, strNumeroDocumento, strDataFattura, valImportoDoc, intiDAnagrafica, strRagSociale, strAccreditoIn, strDataPagamento, valImportoRataResiduo, valImportoRataSaldato, intIDTipoConto, bitRataBloccato, intIDBancaAzienda, intIDBancaNominativo, strDatiBancaAziendaNs, strDatiBancaNominativo, intTipoContatto, bitAcconto, strNote, strTipoPagamento, strOpDaEseguire, strEffettuatoDa, strDataVersamentoAssegni, bitAssegnoIncassato, bitRibaEmessa, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the payment registration without waiting. The outcome, including any exception,
        ''' is delivered through SQL_RegistraPagamentiCompleted together with userState. Use a
        ''' distinct non-null state for each pending call if individual cancellation is needed.
        ''' </summary>
        Public Overloads Sub SQL_RegistraPagamentiAsync(ByVal intIDModPagamento As Integer, ByVal strDescrPagamento As String, ByVal strDataRata As String, ByVal valImportoRata As Decimal, ByVal bitImpRataSaldato As Boolean, ByVal bitImpEntrata As Boolean, ByVal bitImpUscita As Boolean, ByVal intIDTipoDoc As Integer, ByVal strDescrDoc As String, ByVal intIDDoc As Integer, ByVal strNumeroDocumento As String, ByVal strDataFattura As String, ByVal valImportoDoc As Decimal, ByVal intiDAnagrafica As Integer, ByVal strRagSociale As String, ByVal strAccreditoIn As String, ByVal strDataPagamento As String, ByVal valImportoRataResiduo As Decimal, ByVal valImportoRataSaldato As Decimal, ByVal intIDTipoConto As Integer, ByVal bitRataBloccato As Boolean, ByVal intIDBancaAzienda As Integer, ByVal intIDBancaNominativo As Integer, ByVal strDatiBancaAziendaNs As String, ByVal strDatiBancaNominativo As String, ByVal intTipoContatto As Integer, ByVal bitAcconto As Boolean, ByVal strNote As String, ByVal strTipoPagamento As String, ByVal strOpDaEseguire As String, ByVal strEffettuatoDa As String, ByVal strDataVersamentoAssegni As String, ByVal bitAssegnoIncassato As Boolean, ByVal bitRibaEmessa As Boolean, ByVal userState As Object)
            ' Lazily creates the shared completion delegate the first time a payment is sent
            ' asynchronously.
            If (Me.SQL_RegistraPagamentiOperationCompleted Is Nothing) Then
                Me.SQL_RegistraPagamentiOperationCompleted = AddressOf Me.OnSQL_RegistraPagamentiOperationCompleted
            End If
            ' The request is built from the metadata of the method named SQL_RegistraPagamenti, so
            ' this name and the positional array must stay aligned with that method's signature
            ' and attribute.
            Me.InvokeAsync("SQL_RegistraPagamenti", New Object() {intIDModPagamento, strDescrPagamento, strDataRata, valImportoRata, bitImpRataSaldato, bitImpEntrata, bitImpUscita, intIDTipoDoc, strDescrDoc, intIDDoc, strNumeroDocumento, strDataFattura, valImportoDoc, intiDAnagrafica, strRagSociale, strAccreditoIn, strDataPagamento, valImportoRataResiduo, valImportoRataSaldato, intIDTipoConto, bitRataBloccato, intIDBancaAzienda, intIDBancaNominativo, strDatiBancaAziendaNs, strDatiBancaNominativo, intTipoContatto, bitAcconto, strNote, strTipoPagamento, strOpDaEseguire, strEffettuatoDa, strDataVersamentoAssegni, bitAssegnoIncassato, bitRibaEmessa}, Me.SQL_RegistraPagamentiOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion relay for payment registrations. It is called by the base class once per
        ''' finished or cancelled SQL_RegistraPagamentiAsync request.
        ''' </summary>
        Private Sub OnSQL_RegistraPagamentiOperationCompleted(ByVal arg As Object)
            ' Checks the event's hidden backing field so that no event arguments are built when no
            ' handler is listening.
            If (Not (Me.SQL_RegistraPagamentiCompletedEvent) Is Nothing) Then
                ' Converts the untyped callback argument back to the InvokeCompletedEventArgs the
                ' base class supplied.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Only Error, Cancelled and UserState are forwarded. A handler that needs to know
                ' which payment finished must have passed identifying data as userState.
                RaiseEvent SQL_RegistraPagamentiCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Binding for the journal-entry operation. Its name begins with an underscore, and the
        ''' action string, the Invoke name and the method name must all keep that exact spelling,
        ''' including the capital O, for the server to recognise the call.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/_RegistraPrimaNOtaContabile", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub _RegistraPrimaNOtaContabile(ByVal strData As Date, ByVal strOperazione As String, ByVal valEntrate As Decimal, ByVal valUscite As Decimal, ByVal valIMportoDoc As Decimal, ByVal strDescrizionePagamento As String, ByVal intIDUtente As Integer, ByVal intIDBanca As Integer, ByVal strNomeBanca As String, ByVal intAnno As Integer, ByVal intIDDocLocale As Integer, ByVal strAccreditoIn As String, ByVal intIDPagamento As Integer, ByVal intIDAnagrafica As Integer, ByVal intTipoDocumento As Integer, ByVal intTipoContatto As Integer, ByVal strRagSociale_Nominativo As String, ByVal intIDTipoConto As Integer, ByVal strTipologia As String, ByVal strTipoPagamento As String, ByVal strNote As String, ByVal intIDCodiceIva As Integer, ByVal valImportoIva As Decimal, ByVal valImportoImponibile As Decimal, ByVal strOpDaEseguire As String, ByVal strEffettuatoDa As String)
            ' Synchronous journal-entry registration that blocks until the server replies and
            ' throws SoapException or WebException on failure. strData is declared as Date, so
            ' despite its prefix it is serialized as an xsd dateTime rather than as text.
            ' valEntrate, valUscite and the VAT amounts are Decimal and keep their exact values on
            ' the wire.
            Me.Invoke("_RegistraPrimaNOtaContabile", New Object() {strData, strOperazione, valEntrate, valUscite, valIMportoDoc, strDescrizionePagamento, intIDUtente, intIDBanca, strNomeBanca, intAnno, intIDDocLocale, strAccreditoIn, intIDPagamento, intIDAnagrafica, intTipoDocumento, intTipoContatto, strRagSociale_Nominativo, intIDTipoConto, strTipologia, strTipoPagamento, strNote, intIDCodiceIva, valImportoIva, valImportoImponibile, strOpDaEseguire, strEffettuatoDa})
        End Sub
        
        ''' <summary>
        ''' Convenience overload that starts the journal-entry call with no user state, so its
        ''' completion event carries Nothing as UserState.
        ''' </summary>
        Public Overloads Sub _RegistraPrimaNOtaContabileAsync(ByVal strData As Date, ByVal strOperazione As String, ByVal valEntrate As Decimal, ByVal valUscite As Decimal, ByVal valIMportoDoc As Decimal, ByVal strDescrizionePagamento As String, ByVal intIDUtente As Integer, ByVal intIDBanca As Integer, ByVal strNomeBanca As String, ByVal intAnno As Integer, ByVal intIDDocLocale As Integer, ByVal strAccreditoIn As String, ByVal intIDPagamento As Integer, ByVal intIDAnagrafica As Integer, ByVal intTipoDocumento As Integer, ByVal intTipoContatto As Integer, ByVal strRagSociale_Nominativo As String, ByVal intIDTipoConto As Integer, ByVal strTipologia As String, ByVal strTipoPagamento As String, ByVal strNote As String, ByVal intIDCodiceIva As Integer, ByVal valImportoIva As Decimal, ByVal valImportoImponibile As Decimal, ByVal strOpDaEseguire As String, ByVal strEffettuatoDa As String)
            ' Forwards the twenty-six values in declaration order and appends Nothing. valEntrate,
            ' valUscite and valIMportoDoc are adjacent Decimals, so swapping them would compile
            ' but invert the posting.
            Me._RegistraPrimaNOtaContabileAsync(strData, strOperazione, valEntrate, valUscite, valIMportoDoc, strDescrizionePagamento, intIDUtente, intIDBanca, strNomeBanca, intAnno, intIDDocLocale, strAccreditoIn, intIDPagamento, intIDAnagrafica, intTipoDocumento, intTipoContatto, strRagSociale_Nominativo, intIDTipoConto, strTipologia, strTipoPagamento, strNote, intIDCodiceIva, valImportoIva, valImportoImponibile, strOpDaEseguire, strEffettuatoDa, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous journal-entry registration. It returns before the server is contacted, and
        ''' failures surface only as Error in _RegistraPrimaNOtaContabileCompleted. userState is
        ''' returned untouched and, when non-null, identifies the call for CancelAsync.
        ''' </summary>
        Public Overloads Sub _RegistraPrimaNOtaContabileAsync(ByVal strData As Date, ByVal strOperazione As String, ByVal valEntrate As Decimal, ByVal valUscite As Decimal, ByVal valIMportoDoc As Decimal, ByVal strDescrizionePagamento As String, ByVal intIDUtente As Integer, ByVal intIDBanca As Integer, ByVal strNomeBanca As String, ByVal intAnno As Integer, ByVal intIDDocLocale As Integer, ByVal strAccreditoIn As String, ByVal intIDPagamento As Integer, ByVal intIDAnagrafica As Integer, ByVal intTipoDocumento As Integer, ByVal intTipoContatto As Integer, ByVal strRagSociale_Nominativo As String, ByVal intIDTipoConto As Integer, ByVal strTipologia As String, ByVal strTipoPagamento As String, ByVal strNote As String, ByVal intIDCodiceIva As Integer, ByVal valImportoIva As Decimal, ByVal valImportoImponibile As Decimal, ByVal strOpDaEseguire As String, ByVal strEffettuatoDa As String, ByVal userState As Object)
            ' Creates the completion delegate once, on the first asynchronous journal call, and
            ' keeps it for all later calls.
            If (Me._RegistraPrimaNOtaContabileOperationCompleted Is Nothing) Then
                ' Binds the delegate to the handler whose name keeps the operation's leading
                ' underscore after the On prefix.
                Me._RegistraPrimaNOtaContabileOperationCompleted = AddressOf Me.On_RegistraPrimaNOtaContabileOperationCompleted
            End If
            ' The name string must match the attributed _RegistraPrimaNOtaContabile method
            ' exactly, and the array must follow its parameter order, because serialization is
            ' driven by that method's description and is positional.
            Me.InvokeAsync("_RegistraPrimaNOtaContabile", New Object() {strData, strOperazione, valEntrate, valUscite, valIMportoDoc, strDescrizionePagamento, intIDUtente, intIDBanca, strNomeBanca, intAnno, intIDDocLocale, strAccreditoIn, intIDPagamento, intIDAnagrafica, intTipoDocumento, intTipoContatto, strRagSociale_Nominativo, intIDTipoConto, strTipologia, strTipoPagamento, strNote, intIDCodiceIva, valImportoIva, valImportoImponibile, strOpDaEseguire, strEffettuatoDa}, Me._RegistraPrimaNOtaContabileOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion relay for journal entries, run by the base class on the captured
        ''' synchronization context when the request ends.
        ''' </summary>
        Private Sub On_RegistraPrimaNOtaContabileOperationCompleted(ByVal arg As Object)
            ' When no handler is attached, nothing is raised and the result of the call, including
            ' any error, is discarded.
            If (Not (Me._RegistraPrimaNOtaContabileCompletedEvent) Is Nothing) Then
                ' Recovers the completion data produced by InvokeAsync from the object-typed
                ' callback argument.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Reissues the result as AsyncCompletedEventArgs with this proxy as sender. No
                ' return value is forwarded, because the journal operation has none.
                RaiseEvent _RegistraPrimaNOtaContabileCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Document/literal wrapped binding for Ins_SkTrasporti_FormDOcumenti, the transport-sheet
        ''' operation. The mixed-case spelling is part of the operation name and must be kept
        ''' exactly in the action string and in the Invoke calls.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Ins_SkTrasporti_FormDOcumenti", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub Ins_SkTrasporti_FormDOcumenti(ByVal intIDDoc As Integer, ByVal bitStampaSk As Boolean, ByVal strRagSocVettore As String, ByVal strIndirizzoVettore As String, ByVal strComuneVettore As String, ByVal strCapVettore As String, ByVal strPrVettore As String, ByVal strPivaVettore As String, ByVal strTelVettore As String, ByVal strRagSocCommittente As String, ByVal strIndirizzoCommittente As String, ByVal strComuneCommittente As String, ByVal strCapCommittente As String, ByVal strPrCommittente As String, ByVal strPivaCommittente As String, ByVal strTelCommittente As String, ByVal strRagSocCaricatore As String, ByVal strIndirizzoCaricatore As String, ByVal strComuneCaricatore As String, ByVal strCapCaricatore As String, ByVal strPrCaricatore As String, ByVal strPivaCaricatore As String, ByVal strTelCaricatore As String, ByVal strRagSocProprietario As String, ByVal strIndirizzoProprietario As String, ByVal strComuneProprietario As String, ByVal strCapProprietario As String, ByVal strPrProprietario As String, ByVal strPivaProprietario As String, ByVal strTelProprietario As String, ByVal strNominativoCompilatore As String, ByVal strIndirizzoLuogocarico As String, ByVal strComuneLuogoCarico As String, ByVal strCapLuogoCarico As String, ByVal strPrLuogocarico As String, ByVal strIndirizzoLuogoScarico As String, ByVal strComuneLuogoScarico As String, ByVal strCapLuogoScarico As String, ByVal strPrLuogoScarico As String, ByVal strTargaVeicoloVettore As String, ByVal strOpDaEseguire As String, ByVal strEffettuatoDa As String)
            ' Synchronous send of one transport sheet for document intIDDoc. It blocks until the
            ' reply arrives and throws on fault or transport error. Apart from intIDDoc and
            ' bitStampaSk, all forty values are strings sent in the order of the four parties
            ' (carrier, client, loader, owner), then the compiler's name, the loading and
            ' unloading places, the vehicle plate and the two operation fields.
            Me.Invoke("Ins_SkTrasporti_FormDOcumenti", New Object() {intIDDoc, bitStampaSk, strRagSocVettore, strIndirizzoVettore, strComuneVettore, strCapVettore, strPrVettore, strPivaVettore, strTelVettore, strRagSocCommittente, strIndirizzoCommittente, strComuneCommittente, strCapCommittente, strPrCommittente, strPivaCommittente, strTelCommittente, strRagSocCaricatore, strIndirizzoCaricatore, strComuneCaricatore, strCapCaricatore, strPrCaricatore, strPivaCaricatore, strTelCaricatore, strRagSocProprietario, strIndirizzoProprietario, strComuneProprietario, strCapProprietario, strPrProprietario, strPivaProprietario, strTelProprietario, strNominativoCompilatore, strIndirizzoLuogocarico, strComuneLuogoCarico, strCapLuogoCarico, strPrLuogocarico, strIndirizzoLuogoScarico, strComuneLuogoScarico, strCapLuogoScarico, strPrLuogoScarico, strTargaVeicoloVettore, strOpDaEseguire, strEffettuatoDa})
        End Sub
        
        ''' <summary>
        ''' Asynchronous form of the transport-sheet call with no user state. It forwards to the
        ''' full overload with Nothing, so completions can't be matched to individual sheets by
        ''' state.
        ''' </summary>
        Public Overloads Sub Ins_SkTrasporti_FormDOcumentiAsync(ByVal intIDDoc As Integer, ByVal bitStampaSk As Boolean, ByVal strRagSocVettore As String, ByVal strIndirizzoVettore As String, ByVal strComuneVettore As String, ByVal strCapVettore As String, ByVal strPrVettore As String, ByVal strPivaVettore As String, ByVal strTelVettore As String, ByVal strRagSocCommittente As String, ByVal strIndirizzoCommittente As String, ByVal strComuneCommittente As String, ByVal strCapCommittente As String, ByVal strPrCommittente As String, ByVal strPivaCommittente As String, ByVal strTelCommittente As String, ByVal strRagSocCaricatore As String, ByVal strIndirizzoCaricatore As String, ByVal strComuneCaricatore As String, ByVal strCapCaricatore As String, ByVal strPrCaricatore As String, ByVal strPivaCaricatore As String, ByVal strTelCaricatore As String, ByVal strRagSocProprietario As String, ByVal strIndirizzoProprietario As String, ByVal strComuneProprietario As String, ByVal strCapProprietario As String, ByVal strPrProprietario As String, ByVal strPivaProprietario As String, ByVal strTelProprietario As String, ByVal strNominativoCompilatore As String, ByVal strIndirizzoLuogocarico As String, ByVal strComuneLuogoCarico As String, ByVal strCapLuogoCarico As String, ByVal strPrLuogocarico As String, ByVal strIndirizzoLuogoScarico As String, ByVal strComuneLuogoScarico As String, ByVal strCapLuogoScarico As String, ByVal strPrLuogoScarico As String, ByVal strTargaVeicoloVettore As String, ByVal strOpDaEseguire As String, ByVal strEffettuatoDa As String)
            ' Most parameters here are adjacent strings of the same shape (name, address, town,
            ' postcode, province, VAT number, phone) for each party, so a reordering would compile
            ' cleanly and send one party's data in another's fields. This list must stay aligned
            ' with the synchronous signature.
            Me.Ins_SkTrasporti_FormDOcumentiAsync(intIDDoc, bitStampaSk, strRagSocVettore, strIndirizzoVettore, strComuneVettore, strCapVettore, strPrVettore, strPivaVettore, strTelVettore, strRagSocCommittente, strIndirizzoCommittente, strComuneCommittente, strCapCommittente, strPrCommittente, strPivaCommittente, strTelCommittente, strRagSocCaricatore, strIndirizzoCaricatore, strComuneCaricatore, strCapCaricatore, strPrCaricatore, strPivaCaricatore, strTelCaricatore, strRagSocProprietario, strIndirizzoProprietario, strComuneProprietario, strCapProprietario, strPrProprietario, strPivaProprietario, strTelProprietario, strNominativoCompilatore, strIndirizzoLuogocarico, strComuneLuogoCarico, strCapLuogoCarico, strPrLuogocarico, strIndirizzoLuogoScarico, strComuneLuogoScarico, strCapLuogoScarico, strPrLuogoScarico, strTargaVeicoloVettore, strOpDaEseguire, strEffettuatoDa, Nothing)
        End Sub
        
    End Class
    
End Namespace

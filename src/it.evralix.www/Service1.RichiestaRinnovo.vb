Option Strict Off
Option Explicit On

' Riferimento web al servizio licenze (WebActiManager): l'operazione InviaRichiestaRinnovoServizi,
' chiamata da Mod_RichiestaRinnServizio. La richiesta viaggia come testo JSON di
' RichiesteRinnovoServizio; il servizio risponde True se l'ha registrata.
Namespace it.evralix.www

    Partial Public Class Service1

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/InviaRichiestaRinnovoServizi", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InviaRichiestaRinnovoServizi(ByVal strRichiesta As String) As Boolean
            Dim results() As Object = Me.Invoke("InviaRichiestaRinnovoServizi", New Object() {strRichiesta})
            Return CType(results(0), Boolean)
        End Function

    End Class

End Namespace

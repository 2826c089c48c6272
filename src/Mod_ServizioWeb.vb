Module Mod_ServizioWeb
    ''' <summary>
    ''' Builds a new proxy on each call, pointed at the address of its setting, with a 30-second timeout and no
    ''' proxy server, so requests go direct.
    ''' </summary>
    Public Function GetServiceWeb() As it.evralix.www.Service1
        Dim svc As New it.evralix.www.Service1()
        ' Configurazione esplicita
        svc.Url = My.Settings.ObveVik_it_evralix_www_Service1
        svc.Timeout = 30000 ' 30 secondi
        svc.Proxy = Nothing
        Return svc
    End Function
End Module

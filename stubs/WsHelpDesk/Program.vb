' Stand-in for the bank's WsHelpDesk web service, which can't be had here: hosts the four
' service contracts of the page's proxies over basicHttpBinding at the BaseAddress setting.
Imports System.Configuration
Imports System.ServiceModel
Imports TrustBank.WsHelpDesk.Proxy

Module Program
    Sub Main()
        Dim baseAddress As New Uri(ConfigurationManager.AppSettings("BaseAddress"))
        Using host As New ServiceHost(GetType(HelpDeskService), baseAddress)
            host.AddServiceEndpoint(GetType(IAppGlobal), New BasicHttpBinding(), "AppGlobal.svc")
            host.AddServiceEndpoint(GetType(IAuthentication), New BasicHttpBinding(), "Authentication.svc")
            host.AddServiceEndpoint(GetType(IClient), New BasicHttpBinding(), "Client.svc")
            host.AddServiceEndpoint(GetType(IRequest), New BasicHttpBinding(), "Request.svc")
            host.Open()
            Console.WriteLine("WsHelpDesk stand-in listening at {0}", baseAddress)
            Threading.Thread.Sleep(Threading.Timeout.Infinite)
        End Using
    End Sub
End Module

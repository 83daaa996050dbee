Imports System.ServiceModel

Namespace TrustBank.WsHelpDesk.Proxy
    <ServiceContract()>
    Public Interface IAuthentication
        <OperationContract()>
        Function GetHdAccountsAndMenus(ByVal userId As Integer, ByVal parentLoginId As Integer) As DataSet
    End Interface

    Partial Public Class AuthenticationClient
        Inherits ClientBase(Of IAuthentication)
        Implements IAuthentication

        Public Function GetHdAccountsAndMenus(ByVal userId As Integer, ByVal parentLoginId As Integer) As DataSet Implements IAuthentication.GetHdAccountsAndMenus
            ' Channel is the proxy that ClientBase builds from the endpoint configuration, so each
            ' call goes over the wire.
            Return Channel.GetHdAccountsAndMenus(userId, parentLoginId)
        End Function
    End Class
End Namespace

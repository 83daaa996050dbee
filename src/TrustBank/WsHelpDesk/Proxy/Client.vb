Imports System.ServiceModel

Namespace TrustBank.WsHelpDesk.Proxy
    <ServiceContract()>
    Public Interface IClient
        <OperationContract()>
        Function GetAccountDetails(ByVal orgElementId As Integer, ByVal accountId As Integer) As DataSet

        <OperationContract()>
        Function GetAccountDetailsForFullAccountNumber(ByVal accountNumber As String) As DataSet
    End Interface

    Partial Public Class ClientClient
        Inherits ClientBase(Of IClient)
        Implements IClient

        Public Function GetAccountDetails(ByVal orgElementId As Integer, ByVal accountId As Integer) As DataSet Implements IClient.GetAccountDetails
            ' orgElementId goes first and accountId second; both are Integer, so a swap would
            ' still compile.
            Return Channel.GetAccountDetails(orgElementId, accountId)
        End Function

        Public Function GetAccountDetailsForFullAccountNumber(ByVal accountNumber As String) As DataSet Implements IClient.GetAccountDetailsForFullAccountNumber
            Return Channel.GetAccountDetailsForFullAccountNumber(accountNumber)
        End Function
    End Class
End Namespace

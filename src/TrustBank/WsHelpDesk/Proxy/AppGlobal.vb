' A WCF service contract with one operation that returns a named feature as a DataSet, and a
' client whose implementation forwards each call through its channel.
Imports System.ServiceModel

Namespace TrustBank.WsHelpDesk.Proxy
    <ServiceContract()>
    Public Interface IAppGlobal
        <OperationContract()>
        Function getFeature(ByVal featureName As String) As DataSet
    End Interface

    Partial Public Class AppGlobalClient
        Inherits ClientBase(Of IAppGlobal)
        Implements IAppGlobal

        Public Function getFeature(ByVal featureName As String) As DataSet Implements IAppGlobal.getFeature
            Return Channel.getFeature(featureName)
        End Function
    End Class
End Namespace

Imports System.ServiceModel

Namespace TrustBank.WsHelpDesk.Proxy
    <ServiceContract()>
    Public Interface IRequest
        ''' <summary>
        ''' Source of the bank drop-down; the tests expect one option per bank, with BankListId as
        ''' the value and BankName as the text.
        ''' </summary>
        <OperationContract()>
        Function BindBank_FT(ByVal orgElementId As Integer) As DataSet

        ''' <summary>
        ''' Branches of the chosen bank only; choosing bank 2 in the tests lists branches 201 and
        ''' 202 and none of bank 1's.
        ''' </summary>
        <OperationContract()>
        Function BindBranches_FT(ByVal orgElementId As Integer, ByVal bankId As Integer) As DataSet

        <OperationContract()>
        Function SaveIntraBankFundTransfer(ByVal accountId As Integer, ByVal loginId As Integer, ByVal orgElementId As Integer, ByVal requestStatusId As Integer, ByVal requestType As Integer, ByVal fundTransferType As Integer, ByVal beneficiaryAccountNumber As String, ByVal amount As Decimal, ByVal requestDetails As String, ByVal fromAccountNumber As String, ByVal fromOrgElementId As Integer, ByVal toOrgElementId As Integer) As Integer

        ''' <summary>
        ''' Carries the bank and branch both as list ids and as names; the tests expect BranchListId
        ''' 202 to be saved with BranchName "Meridian Bank - Kothrud".
        ''' </summary>
        <OperationContract()>
        Function SaveInterBankFundTransfer(ByVal accountId As Integer, ByVal loginId As Integer, ByVal orgElementId As Integer, ByVal requestStatusId As Integer, ByVal requestType As Integer, ByVal fundTransferType As Integer, ByVal bankId As Integer, ByVal branchId As Integer, ByVal beneficiaryAccountNumber As String, ByVal amount As Decimal, ByVal requestDetails As String, ByVal fromAccountNumber As String, ByVal fromOrgElementId As Integer, ByVal bankName As String, ByVal branchName As String) As Integer

        <OperationContract()>
        Function SaveInterBankFundTransferWithIFSC(ByVal requestData As String) As Integer

        <OperationContract()>
        Function GetIFSCCOde(ByVal ifscCode As String, ByVal bankName As String, ByVal branchName As String) As DataSet
    End Interface

    Partial Public Class RequestClient
        Inherits ClientBase(Of IRequest)
        Implements IRequest

        Public Function BindBank_FT(ByVal orgElementId As Integer) As DataSet Implements IRequest.BindBank_FT
            Return Channel.BindBank_FT(orgElementId)
        End Function

        Public Function BindBranches_FT(ByVal orgElementId As Integer, ByVal bankId As Integer) As DataSet Implements IRequest.BindBranches_FT
            Return Channel.BindBranches_FT(orgElementId, bankId)
        End Function

        Public Function SaveIntraBankFundTransfer(ByVal accountId As Integer, ByVal loginId As Integer, ByVal orgElementId As Integer, ByVal requestStatusId As Integer, ByVal requestType As Integer, ByVal fundTransferType As Integer, ByVal beneficiaryAccountNumber As String, ByVal amount As Decimal, ByVal requestDetails As String, ByVal fromAccountNumber As String, ByVal fromOrgElementId As Integer, ByVal toOrgElementId As Integer) As Integer Implements IRequest.SaveIntraBankFundTransfer
            ' Arguments are positional and several neighbours are Integer, so a swapped pair still
            ' compiles; keep this order identical to the contract's.
            Return Channel.SaveIntraBankFundTransfer(accountId, loginId, orgElementId, requestStatusId, requestType, fundTransferType, beneficiaryAccountNumber, amount, requestDetails, fromAccountNumber, fromOrgElementId, toOrgElementId)
        End Function

        Public Function SaveInterBankFundTransfer(ByVal accountId As Integer, ByVal loginId As Integer, ByVal orgElementId As Integer, ByVal requestStatusId As Integer, ByVal requestType As Integer, ByVal fundTransferType As Integer, ByVal bankId As Integer, ByVal branchId As Integer, ByVal beneficiaryAccountNumber As String, ByVal amount As Decimal, ByVal requestDetails As String, ByVal fromAccountNumber As String, ByVal fromOrgElementId As Integer, ByVal bankName As String, ByVal branchName As String) As Integer Implements IRequest.SaveInterBankFundTransfer
            ' Unlike the intra-bank call, bankId and branchId come before
            ' beneficiaryAccountNumber, and the two names come last.
            Return Channel.SaveInterBankFundTransfer(accountId, loginId, orgElementId, requestStatusId, requestType, fundTransferType, bankId, branchId, beneficiaryAccountNumber, amount, requestDetails, fromAccountNumber, fromOrgElementId, bankName, branchName)
        End Function

        Public Function SaveInterBankFundTransferWithIFSC(ByVal requestData As String) As Integer Implements IRequest.SaveInterBankFundTransferWithIFSC
            Return Channel.SaveInterBankFundTransferWithIFSC(requestData)
        End Function

        Public Function GetIFSCCOde(ByVal ifscCode As String, ByVal bankName As String, ByVal branchName As String) As DataSet Implements IRequest.GetIFSCCOde
            Return Channel.GetIFSCCOde(ifscCode, bankName, branchName)
        End Function
    End Class
End Namespace

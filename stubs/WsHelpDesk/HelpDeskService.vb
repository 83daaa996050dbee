' Stand-in for the bank's WsHelpDesk web service: answers from the data file WsHelpDesk.xml,
' read on each call and written back after each save.
Imports System.Configuration
Imports System.IO
Imports System.ServiceModel
Imports TrustBank.WsHelpDesk.Proxy

<ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single, ConcurrencyMode:=ConcurrencyMode.Single)>
Public Class HelpDeskService
    Implements IAppGlobal, IAuthentication, IClient, IRequest

    Private Const PendingStatus As String = "701"
    Private Shared ReadOnly DataFile As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, ConfigurationManager.AppSettings("DataFile"))

    Private Shared Function Records(ByVal name As String) As IEnumerable(Of XElement)
        Return XElement.Load(DataFile).Descendants(name)
    End Function

    ''' <summary>
    ''' A DataSet of one table: the given columns, read from the records' attributes of the same names.
    ''' </summary>
    Private Shared Function Table(ByVal name As String, ByVal rows As IEnumerable(Of XElement), ByVal ParamArray columns() As String) As DataSet
        Dim result As New DataSet()
        Dim rowTable As DataTable = result.Tables.Add(name)
        For Each column As String In columns
            rowTable.Columns.Add(column)
        Next
        For Each row As XElement In rows
            rowTable.Rows.Add(columns.Select(Function(column) CObj(CStr(row.Attribute(column)))).ToArray())
        Next
        Return result
    End Function

    Public Function getFeature(ByVal featureName As String) As DataSet Implements IAppGlobal.getFeature
        Return Table("Feature", Records("Feature").Where(Function(f) f.@Name = featureName), "Value")
    End Function

    Public Function GetHdAccountsAndMenus(ByVal userId As Integer, ByVal parentLoginId As Integer) As DataSet Implements IAuthentication.GetHdAccountsAndMenus
        Return Table("Account", Records("Account").Where(Function(a) a.@ParentLoginId = parentLoginId.ToString()),
                     "AccountId", "OrgElementId", "FullAccountNumber", "AccountNumberWithHead", "AccountType", "BranchName", "Balance")
    End Function

    Public Function GetAccountDetails(ByVal orgElementId As Integer, ByVal accountId As Integer) As DataSet Implements IClient.GetAccountDetails
        Return Table("Account", Records("Account").Where(Function(a) a.@AccountId = accountId.ToString() AndAlso a.@OrgElementId = orgElementId.ToString()),
                     "CurrencyCode", "OrgElementId", "Balance", "AccountTypeCode")
    End Function

    Public Function GetAccountDetailsForFullAccountNumber(ByVal accountNumber As String) As DataSet Implements IClient.GetAccountDetailsForFullAccountNumber
        Dim result As DataSet = Table("Account", Records("Account").Where(Function(a) a.@FullAccountNumber = accountNumber),
                                      "OrgElementId", "AccountTypeCode", "CurrencyCode", "ClientName", "BranchName")
        result.Tables(0).Columns("BranchName").ColumnName = "Name"
        Return result
    End Function

    Public Function BindBank_FT(ByVal orgElementId As Integer) As DataSet Implements IRequest.BindBank_FT
        Return Table("Bank", Records("Bank"), "BankListId", "BankName")
    End Function

    Public Function BindBranches_FT(ByVal orgElementId As Integer, ByVal bankId As Integer) As DataSet Implements IRequest.BindBranches_FT
        Return Table("Branch", Records("Branch").Where(Function(b) b.@BankListId = bankId.ToString()), "BranchListId", "BranchName")
    End Function

    Public Function GetIFSCCOde(ByVal ifscCode As String, ByVal bankName As String, ByVal branchName As String) As DataSet Implements IRequest.GetIFSCCOde
        Return Table("IFSC", Records("IFSC").Where(Function(i) (String.IsNullOrEmpty(ifscCode) OrElse i.@IFSCCode = ifscCode) AndAlso
                                                               (String.IsNullOrEmpty(bankName) OrElse i.@BankName = bankName) AndAlso
                                                               (String.IsNullOrEmpty(branchName) OrElse i.@BranchName = branchName)),
                     "IFSCCode", "Name", "BankName", "BranchName")
    End Function

    Public Function SaveIntraBankFundTransfer(ByVal accountId As Integer, ByVal loginId As Integer, ByVal orgElementId As Integer, ByVal requestStatusId As Integer, ByVal requestType As Integer, ByVal fundTransferType As Integer, ByVal beneficiaryAccountNumber As String, ByVal amount As Decimal, ByVal requestDetails As String, ByVal fromAccountNumber As String, ByVal fromOrgElementId As Integer, ByVal toOrgElementId As Integer) As Integer Implements IRequest.SaveIntraBankFundTransfer
        Return Save(New Dictionary(Of String, Object) From {
            {"AccountId", accountId}, {"LoginId", loginId}, {"OrgElementId", orgElementId}, {"RequestStatusId", requestStatusId},
            {"RequestType", requestType}, {"FundTransferType", fundTransferType}, {"BeneficiaryAccountNumber", beneficiaryAccountNumber},
            {"Amount", amount}, {"RequestDetails", requestDetails}, {"FromAccountNumber", fromAccountNumber},
            {"FromOrgElementId", fromOrgElementId}, {"ToOrgElementId", toOrgElementId}})
    End Function

    Public Function SaveInterBankFundTransfer(ByVal accountId As Integer, ByVal loginId As Integer, ByVal orgElementId As Integer, ByVal requestStatusId As Integer, ByVal requestType As Integer, ByVal fundTransferType As Integer, ByVal bankId As Integer, ByVal branchId As Integer, ByVal beneficiaryAccountNumber As String, ByVal amount As Decimal, ByVal requestDetails As String, ByVal fromAccountNumber As String, ByVal fromOrgElementId As Integer, ByVal bankName As String, ByVal branchName As String) As Integer Implements IRequest.SaveInterBankFundTransfer
        Return Save(New Dictionary(Of String, Object) From {
            {"AccountId", accountId}, {"LoginId", loginId}, {"OrgElementId", orgElementId}, {"RequestStatusId", requestStatusId},
            {"RequestType", requestType}, {"FundTransferType", fundTransferType}, {"BankListId", bankId}, {"BranchListId", branchId},
            {"BeneficiaryAccountNumber", beneficiaryAccountNumber}, {"Amount", amount}, {"RequestDetails", requestDetails},
            {"FromAccountNumber", fromAccountNumber}, {"FromOrgElementId", fromOrgElementId}, {"BankName", bankName}, {"BranchName", branchName}})
    End Function

    ''' <summary>
    ''' Takes the request as the page writes it: "@p_Name : value |" for each field.
    ''' </summary>
    Public Function SaveInterBankFundTransferWithIFSC(ByVal requestData As String) As Integer Implements IRequest.SaveInterBankFundTransferWithIFSC
        Dim fields As New Dictionary(Of String, Object)
        For Each field As String In requestData.Split("|"c)
            Dim separator As Integer = field.IndexOf(" : ")
            If separator >= 0 Then
                fields(field.Substring(0, separator).Trim().Replace("@p_", "")) = field.Substring(separator + 3).Trim()
            End If
        Next
        fields("Amount") = Decimal.Parse(CStr(fields("Amount")))
        Return Save(fields)
    End Function

    ''' <summary>
    ''' Stores a pending request and returns its new id; 0 when a pending request from the same account
    ''' to the same beneficiary for the same amount is stored already.
    ''' </summary>
    Private Shared Function Save(ByVal fields As Dictionary(Of String, Object)) As Integer
        Dim data As XElement = XElement.Load(DataFile)
        Dim requests As XElement = data.Element("Requests")
        If requests.Elements().Any(Function(r) r.@RequestStatusId = PendingStatus AndAlso r.@AccountId = fields("AccountId").ToString() AndAlso
                                               r.@BeneficiaryAccountNumber = CStr(fields("BeneficiaryAccountNumber")) AndAlso
                                               CDec(r.Attribute("Amount")) = CDec(fields("Amount"))) Then
            Return 0
        End If
        Dim requestId As Integer = requests.Elements().Select(Function(r) CInt(r.Attribute("RequestId"))).DefaultIfEmpty(0).Max() + 1
        Dim request As New XElement("Request", New XAttribute("RequestId", requestId))
        For Each field As KeyValuePair(Of String, Object) In fields
            request.Add(New XAttribute(field.Key, If(field.Value, String.Empty)))
        Next
        requests.Add(request)
        data.Save(DataFile)
        Return requestId
    End Function
End Class

' Stand-in for the bank's sign-in, which is not rebuilt here: SignIn.aspx?UserId=...&ParentLoginId=...
' fills the session as the sign-in does, with no password, and opens the fund-transfer request page.
Imports System.Web.SessionState
Imports Pelravia.Bank
Imports TrustBank.WsHelpDesk.Proxy

Public Class SignIn
    Implements IHttpHandler, IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim userId As Integer = CInt(context.Request.QueryString("UserId"))
        Dim parentLoginId As Integer = CInt(context.Request.QueryString("ParentLoginId"))
        Dim proxy As New AuthenticationClient()
        Dim accounts As DataSet = proxy.GetHdAccountsAndMenus(userId, parentLoginId)
        proxy.Close()
        SessionHelper.User = New Model.g_Login With {.UserId = userId}
        context.Session("ParentLoginId") = parentLoginId
        context.Session("HelpDesk_AccountList") = accounts
        SessionHelper.SelectedAccountOrgElementId = CInt(accounts.Tables("Account").Rows(0)("OrgElementId"))
        context.Response.Redirect("FundTransferRequest_IBL.aspx")
    End Sub
End Class

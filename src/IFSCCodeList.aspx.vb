Partial Class IFSCCodeList
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Lists every IFSC code with its name, for the user to type one into the IFSC Code box.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            Dim proxy As New TrustBank.WsHelpDesk.Proxy.RequestClient
            uxIFSCGrid.DataSource = proxy.GetIFSCCOde(String.Empty, String.Empty, String.Empty)
            uxIFSCGrid.DataBind()
            proxy.Close()
        End If
    End Sub
End Class

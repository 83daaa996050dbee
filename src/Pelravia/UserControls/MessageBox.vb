Namespace Pelravia.UserControls
    ''' <summary>
    ''' Shows a message to the user of the page being served, as an alert in the browser.
    ''' </summary>
    Public NotInheritable Class MessageBox
        Public Enum eMessageType
            Warning
        End Enum

        Public Shared Sub Show(ByVal message As String)
            Dim page As Page = TryCast(HttpContext.Current.Handler, Page)
            If page Is Nothing Then
                Return
            End If
            Dim script As String = String.Format("alert({0});", HttpUtility.JavaScriptStringEncode(message, True))
            page.ClientScript.RegisterStartupScript(GetType(MessageBox), script, script, True)
        End Sub

        Public Shared Sub Show(ByVal message As String, ByVal messageType As eMessageType)
            Show(message)
        End Sub
    End Class
End Namespace

Imports System.Web.Hosting

Namespace Pelravia.WebLibrary
    Public NotInheritable Class ApplicationHelper
        ''' <summary>
        ''' The text of a page's message, kept in App_Data/Messages.xml; empty when there is none.
        ''' </summary>
        Public Shared Function GetMessage(ByVal pageName As String, ByVal key As String, ByVal messageId As Integer) As String
            Dim messages As XDocument = XDocument.Load(HostingEnvironment.MapPath("~/App_Data/Messages.xml"))
            Dim message As XElement = messages.Root.Elements("Message").FirstOrDefault(
                Function(m) m.@Page = pageName AndAlso m.@Key = key AndAlso m.@Id = messageId.ToString())
            Return If(message Is Nothing, String.Empty, message.Value)
        End Function
    End Class
End Namespace

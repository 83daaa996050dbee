Namespace Pelravia.Bank
    ''' <summary>
    ''' What the sign-in keeps in the ASP.NET session for the pages.
    ''' </summary>
    Public NotInheritable Class SessionHelper
        ''' <summary>
        ''' Reads and writes the session entry "User"; before sign-in it gives Nothing, because
        ''' CType of a missing session entry is Nothing.
        ''' </summary>
        Public Shared Property User As Model.g_Login
            Get
                Return CType(HttpContext.Current.Session("User"), Model.g_Login)
            End Get
            Set(ByVal value As Model.g_Login)
                HttpContext.Current.Session("User") = value
            End Set
        End Property

        Public Shared Property SelectedAccountOrgElementId As Integer
            Get
                ' CInt turns a missing entry into 0, so an unset id reads as 0 rather than
                ' failing.
                Return CInt(HttpContext.Current.Session("SelectedAccountOrgElementId"))
            End Get
            Set(ByVal value As Integer)
                HttpContext.Current.Session("SelectedAccountOrgElementId") = value
            End Set
        End Property
    End Class
End Namespace

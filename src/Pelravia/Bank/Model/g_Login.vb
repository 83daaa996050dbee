Namespace Pelravia.Bank.Model
    ''' <summary>
    ''' The signed-in login.
    ''' </summary>
    Public Class g_Login
        Public Property UserId As Integer
    End Class
End Namespace

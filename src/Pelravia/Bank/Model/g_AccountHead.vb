Namespace Pelravia.Bank.Model
    Public Class g_AccountHead
    End Class
End Namespace

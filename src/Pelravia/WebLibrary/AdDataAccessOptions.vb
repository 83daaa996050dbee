Namespace Pelravia.WebLibrary
    Public Class AdDataAccessOptions
    End Class
End Namespace

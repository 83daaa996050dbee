Partial Public Class IFSCCodeList

    Protected WithEvents uxIFSCGrid As Global.System.Web.UI.WebControls.GridView
End Class

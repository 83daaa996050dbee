Imports System.Web.UI.WebControls

Namespace Pelravia.WebLibrary
    Public Enum eControlState
        Reset
        Refresh
    End Enum

    Public NotInheritable Class PageHelper
        ''' <summary>
        ''' Reset empties text boxes and labels and selects a list's first item;
        ''' Refresh puts a button back as the page starts it, disabled.
        ''' </summary>
        Public Shared Sub ResetControls(ByVal state As eControlState, ByVal ParamArray controls() As Control)
            For Each ctrl As Control In controls
                If state = eControlState.Refresh Then
                    CType(ctrl, WebControl).Enabled = False
                ElseIf TypeOf ctrl Is ListControl Then
                    CType(ctrl, ListControl).SelectedIndex = 0
                ElseIf TypeOf ctrl Is ITextControl Then
                    CType(ctrl, ITextControl).Text = String.Empty
                End If
            Next
        End Sub
    End Class
End Namespace

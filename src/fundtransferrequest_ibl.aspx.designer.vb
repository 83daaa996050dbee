Partial Public Class FundTransferRequest_IBL

    '''<summary>
    '''vldSummary control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents vldSummary As Global.System.Web.UI.WebControls.ValidationSummary

    '''<summary>
    '''uxMessageInfo control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxMessageInfo As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''uxFundTransferGrid control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxFundTransferGrid As Global.System.Web.UI.WebControls.GridView

    '''<summary>
    '''uxbr control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxbr As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''uxRadio control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxRadio As Global.System.Web.UI.WebControls.RadioButtonList

    '''<summary>
    '''uxInterAccNo control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxInterAccNo As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''uxShowBalanceDet control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxShowBalanceDet As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''uxInterCurrency control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxInterCurrency As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''uxHideBalanceDet control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxHideBalanceDet As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''uxBank control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxBank As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''uxBrDD control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxBrDD As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''uxWithoutIFSC control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxWithoutIFSC As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''uxlnkIFSC control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxlnkIFSC As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''uxtxtIFSC control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxtxtIFSC As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxGoIFSC control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxGoIFSC As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''uxlblIFSC control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxlblIFSC As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''uxWithIFSC control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxWithIFSC As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''uxInterBenAccNo control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxInterBenAccNo As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxInterAmount control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxInterAmount As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxInterRemark control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxInterRemark As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxSaveInter control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxSaveInter As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''uxCancelInter control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxCancelInter As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''uxViewInterbank control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxViewInterbank As Global.System.Web.UI.WebControls.View

    '''<summary>
    '''uxAccountNumber control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxAccountNumber As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''uxshowBalIntra control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxshowBalIntra As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''uxIntraCurrency control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxIntraCurrency As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''uxHideBalIntra control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxHideBalIntra As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''uxBenAccNo control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxBenAccNo As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxGoToAc control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxGoToAc As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''uxToAccountInfo control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxToAccountInfo As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''uxGoIntraCurrency control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxGoIntraCurrency As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''uxAmount control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxAmount As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxRemarks control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxRemarks As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''uxSubmit control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxSubmit As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''uxCancel control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxCancel As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''uxfromAccNo control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxfromAccNo As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''uxViewIntrabank control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxViewIntrabank As Global.System.Web.UI.WebControls.View

    '''<summary>
    '''uxMultiview control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents uxMultiview As Global.System.Web.UI.WebControls.MultiView
End Class

Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class fundtransferrequest_ibl_aspx
    Inherits Global.FundTransferRequest_IBL
    Implements System.Web.SessionState.IRequiresSessionState

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/FundTransferRequest_IBL.aspx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            Dim dependencies(7) As String
            dependencies(0) = "~/FundTransferRequest_IBL.aspx"
            dependencies(1) = "~/HelpDesk.master"
            dependencies(2) = "~/HelpDesk.master.vb"
            dependencies(3) = "~/UserControls/HorizontalMenu.ascx"
            dependencies(4) = "~/UserControls/HorizontalMenu.ascx.vb"
            dependencies(5) = "~/UserControls/VerticalMenu.ascx"
            dependencies(6) = "~/UserControls/VerticalMenu.ascx.vb"
            dependencies(7) = "~/FundTransferRequest_IBL.aspx.vb"
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
        Me.Server.ScriptTimeout = 30000000
    End Sub

    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlvldSummary() As ValidationSummary
        Dim ctrl As ValidationSummary = New ValidationSummary()
        Me.vldSummary = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "vldSummary"
        ctrl.DisplayMode = ValidationSummaryDisplayMode.BulletList
        ctrl.ShowMessageBox = True
        ctrl.ShowSummary = False
        ctrl.HeaderText = "Please refer following error(s)."
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControluxMessageInfo() As Label
        Dim ctrl As Label = New Label()
        Me.uxMessageInfo = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxMessageInfo"
        ctrl.Text = ""
        ctrl.Visible = True
        ctrl.Font.Bold = True
        ctrl.ForeColor = System.Drawing.Color.Red
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As RadioButton
        Dim ctrl As RadioButton = New RadioButton()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxselectrdo"
        ctrl.AutoPostBack = True
        CType(ctrl, IAttributeAccessor).SetAttribute("onclick", "RadioCheck(this);")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As HiddenField
        Dim ctrl As HiddenField = New HiddenField()
        ctrl.TemplateControl = Me
        ctrl.ID = "hidgridaccountId"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control6
        Return ctrl
    End Function

    Public Sub __DataBinding__control6(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As IDataItemContainer
        Dim target As HiddenField = CType(sender, HiddenField)
        container = CType(target.BindingContainer, IDataItemContainer)
        target.Value = System.Convert.ToString(Me.Eval("AccountId"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal __ctrl As Control)
        Dim selectRadio As RadioButton
        Dim accountIdField As HiddenField
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        selectRadio = Me.__BuildControl__control5()
        parser.AddParsedSubObject(selectRadio)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        accountIdField = Me.__BuildControl__control6()
        parser.AddParsedSubObject(accountIdField)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control7(ByVal __ctrl As TableItemStyle)
        __ctrl.CssClass = ".selnora-th"
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As TemplateField
        Dim field As TemplateField = New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control4), Nothing)
        Me.__BuildControl__control7(field.HeaderStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control9(ByVal __ctrl As TableItemStyle)
        __ctrl.CssClass = ".selnora-th"
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control10(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As BoundField
        Dim field As BoundField = New BoundField()
        field.HeaderText = "Account Number"
        field.DataField = "FullAccountNumber"
        Me.__BuildControl__control9(field.HeaderStyle)
        Me.__BuildControl__control10(field.ItemStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control12(ByVal __ctrl As TableItemStyle)
        __ctrl.CssClass = ".selnora-th"
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As BoundField
        Dim field As BoundField = New BoundField()
        field.HeaderText = "Account Type"
        field.DataField = "AccountType"
        Me.__BuildControl__control12(field.HeaderStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control14(ByVal __ctrl As TableItemStyle)
        __ctrl.CssClass = ".selnora-th"
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As BoundField
        Dim field As BoundField = New BoundField()
        field.HeaderText = "Branch Name"
        field.DataField = "BranchName"
        Me.__BuildControl__control14(field.HeaderStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control17() As LinkButton
        Dim ctrl As LinkButton = New LinkButton()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxShowBalance"
        CType(ctrl, IAttributeAccessor).SetAttribute("AutoPostBack", "true")
        ctrl.Text = "Show Balance"
        ctrl.CommandName = "Edit"
        ctrl.CausesValidation = False
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As HiddenField
        Dim ctrl As HiddenField = New HiddenField()
        ctrl.TemplateControl = Me
        ctrl.ID = "hdBalance"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control18
        Return ctrl
    End Function

    Public Sub __DataBinding__control18(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As IDataItemContainer
        Dim target As HiddenField = CType(sender, HiddenField)
        container = CType(target.BindingContainer, IDataItemContainer)
        target.Value = System.Convert.ToString(Me.Eval("Balance"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control19() As LinkButton
        Dim ctrl As LinkButton = New LinkButton()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxHideBalance"
        CType(ctrl, IAttributeAccessor).SetAttribute("AutoPostBack", "true")
        ctrl.Text = "Hide Balance"
        ctrl.CommandName = "Edit"
        ctrl.Visible = False
        ctrl.CausesValidation = False
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control16(ByVal __ctrl As Control)
        Dim showBalance As LinkButton
        Dim balanceField As HiddenField
        Dim hideBalance As LinkButton
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        showBalance = Me.__BuildControl__control17()
        parser.AddParsedSubObject(showBalance)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        balanceField = Me.__BuildControl__control18()
        parser.AddParsedSubObject(balanceField)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        hideBalance = Me.__BuildControl__control19()
        parser.AddParsedSubObject(hideBalance)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control20(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.CssClass = ".selnora-th"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As TemplateField
        Dim field As TemplateField = New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control16), Nothing)
        field.HeaderText = "Balance"
        Me.__BuildControl__control20(field.HeaderStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As DataControlFieldCollection)
        Dim selectField As TemplateField = Me.__BuildControl__control3()
        __ctrl.Add(selectField)
        Dim accountNumberField As BoundField = Me.__BuildControl__control8()
        __ctrl.Add(accountNumberField)
        Dim accountTypeField As BoundField = Me.__BuildControl__control11()
        __ctrl.Add(accountTypeField)
        Dim branchNameField As BoundField = Me.__BuildControl__control13()
        __ctrl.Add(branchNameField)
        Dim balanceField As TemplateField = Me.__BuildControl__control15()
        __ctrl.Add(balanceField)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControluxFundTransferGrid() As GridView
        Dim ctrl As GridView = New GridView()
        Me.uxFundTransferGrid = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxFundTransferGrid"
        ctrl.Width = New Unit(100.0R, UnitType.Percentage)
        ctrl.AutoGenerateColumns = False
        ctrl.PageSize = 5
        ctrl.DataKeyNames = New String() {"OrgElementId"}
        ctrl.AllowPaging = True
        Me.__BuildControl__control2(ctrl.Columns)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControluxbr() As HiddenField
        Dim ctrl As HiddenField = New HiddenField()
        Me.uxbr = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "uxbr"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control22() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "0"
        item.Selected = True
        item.Text = "InterBank Fund Transfer"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control23() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "1"
        item.Text = "IntraBank Fund Transfer"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control21(ByVal __ctrl As ListItemCollection)
        Dim interBankItem As ListItem = Me.__BuildControl__control22()
        __ctrl.Add(interBankItem)
        Dim intraBankItem As ListItem = Me.__BuildControl__control23()
        __ctrl.Add(intraBankItem)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControluxRadio() As RadioButtonList
        Dim ctrl As RadioButtonList = New RadioButtonList()
        Me.uxRadio = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxRadio"
        ctrl.AutoPostBack = True
        ctrl.RepeatColumns = 2
        Me.__BuildControl__control21(ctrl.Items)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControluxInterAccNo() As Label
        Dim ctrl As Label = New Label()
        Me.uxInterAccNo = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxInterAccNo"
        ctrl.Width = New Unit(250.0R, UnitType.Pixel)
        CType(ctrl, IAttributeAccessor).SetAttribute("MaxLength", "15")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControluxShowBalanceDet() As LinkButton
        Dim ctrl As LinkButton = New LinkButton()
        Me.uxShowBalanceDet = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxShowBalanceDet"
        CType(ctrl, IAttributeAccessor).SetAttribute("AutoPostBack", "true")
        ctrl.Text = "Show Balance"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControluxInterCurrency() As Label
        Dim ctrl As Label = New Label()
        Me.uxInterCurrency = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxInterCurrency"
        ctrl.Width = New Unit(300.0R, UnitType.Pixel)
        ctrl.Visible = False
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControluxHideBalanceDet() As LinkButton
        Dim ctrl As LinkButton = New LinkButton()
        Me.uxHideBalanceDet = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxHideBalanceDet"
        CType(ctrl, IAttributeAccessor).SetAttribute("AutoPostBack", "true")
        ctrl.Text = "Hide Balance"
        ctrl.Visible = False
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control26() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "bold")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl("Bank Name:" & vbCrLf & "                        <span style=""color: #ff0000"" __designer:mapid=""22"">*</span>" & vbCrLf & "                                "))
        Return cell
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control29() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "0"
        item.Text = "Select"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control28(ByVal __ctrl As ListItemCollection)
        Dim selectItem As ListItem = Me.__BuildControl__control29()
        __ctrl.Add(selectItem)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControluxBank() As DropDownList
        Dim ctrl As DropDownList = New DropDownList()
        Me.uxBank = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxBank"
        ctrl.CssClass = "form-control"
        ctrl.DataTextField = "BankName"
        ctrl.DataValueField = "BankListId"
        ctrl.AppendDataBoundItems = True
        ctrl.AutoPostBack = True
        Me.__BuildControl__control28(ctrl.Items)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control27() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        Dim bankList As DropDownList
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        bankList = Me.__BuildControluxBank()
        parser.AddParsedSubObject(bankList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                                "))
        Return cell
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control25(ByVal __ctrl As HtmlTableCellCollection)
        Dim labelCell As HtmlTableCell = Me.__BuildControl__control26()
        __ctrl.Add(labelCell)
        Dim valueCell As HtmlTableCell = Me.__BuildControl__control27()
        __ctrl.Add(valueCell)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control24() As HtmlTableRow
        Dim row As HtmlTableRow = New HtmlTableRow()
        CType(row, IAttributeAccessor).SetAttribute("class", "bg2")
        Me.__BuildControl__control25(row.Cells)
        Return row
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control32() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "bold")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl("Branch:" & vbCrLf & "                            <span style=""color: #ff0000"" __designer:mapid=""22"">*</span>" & vbCrLf & "                                "))
        Return cell
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control35() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "0"
        item.Text = "Select"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control34(ByVal __ctrl As ListItemCollection)
        Dim selectItem As ListItem = Me.__BuildControl__control35()
        __ctrl.Add(selectItem)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControluxBrDD() As DropDownList
        Dim ctrl As DropDownList = New DropDownList()
        Me.uxBrDD = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxBrDD"
        ctrl.CssClass = "form-control"
        ctrl.DataValueField = "BranchListId"
        ctrl.DataTextField = "BranchName"
        ctrl.AppendDataBoundItems = True
        ctrl.Enabled = False
        Me.__BuildControl__control34(ctrl.Items)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control33() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        Dim branchList As DropDownList
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        branchList = Me.__BuildControluxBrDD()
        parser.AddParsedSubObject(branchList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                                "))
        Return cell
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control31(ByVal __ctrl As HtmlTableCellCollection)
        Dim labelCell As HtmlTableCell = Me.__BuildControl__control32()
        __ctrl.Add(labelCell)
        Dim valueCell As HtmlTableCell = Me.__BuildControl__control33()
        __ctrl.Add(valueCell)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control30() As HtmlTableRow
        Dim row As HtmlTableRow = New HtmlTableRow()
        CType(row, IAttributeAccessor).SetAttribute("class", "bg1")
        Me.__BuildControl__control31(row.Cells)
        Return row
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControluxWithoutIFSC() As Panel
        Dim ctrl As Panel = New Panel()
        Me.uxWithoutIFSC = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxWithoutIFSC"
        ctrl.Visible = True
        Dim bankRow As HtmlTableRow
        Dim branchRow As HtmlTableRow
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        bankRow = Me.__BuildControl__control24()
        parser.AddParsedSubObject(bankRow)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        branchRow = Me.__BuildControl__control30()
        parser.AddParsedSubObject(branchRow)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControluxlnkIFSC() As LinkButton
        Dim ctrl As LinkButton = New LinkButton()
        Me.uxlnkIFSC = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxlnkIFSC"
        CType(ctrl, IAttributeAccessor).SetAttribute("AutoPostBack", "true")
        ctrl.Text = "IFSC List"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControluxtxtIFSC() As TextBox
        Dim ctrl As TextBox = New TextBox()
        Me.uxtxtIFSC = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "form-control"
        ctrl.ID = "uxtxtIFSC"
        ctrl.Width = New Unit(150.0R, UnitType.Pixel)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControluxGoIFSC() As Button
        Dim ctrl As Button = New Button()
        Me.uxGoIFSC = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxGoIFSC"
        ctrl.CssClass = "btn btn-default"
        ctrl.Text = "Go"
        ctrl.ValidationGroup = "to_account"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "margin-left: -50px")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControluxlblIFSC() As Label
        Dim ctrl As Label = New Label()
        Me.uxlblIFSC = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxlblIFSC"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControluxWithIFSC() As Panel
        Dim ctrl As Panel = New Panel()
        Me.uxWithIFSC = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxWithIFSC"
        ctrl.Visible = False
        Dim ifscListLink As LinkButton
        Dim ifscText As TextBox
        Dim ifscGo As Button
        Dim ifscLabel As Label
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                             <tr class=""bg2"">" & vbCrLf & "                            <td class=""bold""> " & vbCrLf & "                                IFSC Code: <span style=""color: #ff0000"" >*</span>" & vbCrLf & "                                 "))
        ifscListLink = Me.__BuildControluxlnkIFSC()
        parser.AddParsedSubObject(ifscListLink)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                                  <td style=""width: 200px"">" & vbCrLf & "                                "))
        ifscText = Me.__BuildControluxtxtIFSC()
        parser.AddParsedSubObject(ifscText)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                " & vbCrLf & "                            </td>" & vbCrLf & "                                 <td>" & vbCrLf & "                                "))
        ifscGo = Me.__BuildControluxGoIFSC()
        parser.AddParsedSubObject(ifscGo)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        ifscLabel = Me.__BuildControluxlblIFSC()
        parser.AddParsedSubObject(ifscLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                             " & vbCrLf & "                            " & vbCrLf & "                    "))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControluxInterBenAccNo() As TextBox
        Dim ctrl As TextBox = New TextBox()
        Me.uxInterBenAccNo = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxInterBenAccNo"
        ctrl.CssClass = "form-control"
        ctrl.Width = New Unit(200.0R, UnitType.Pixel)
        ctrl.MaxLength = 30
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControluxInterAmount() As TextBox
        Dim ctrl As TextBox = New TextBox()
        Me.uxInterAmount = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxInterAmount"
        ctrl.CssClass = "form-control"
        CType(ctrl, IAttributeAccessor).SetAttribute("onKeyPress", "return MaskMoney(event);")
        ctrl.Width = New Unit(200.0R, UnitType.Pixel)
        ctrl.MaxLength = 30
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControluxInterRemark() As TextBox
        Dim ctrl As TextBox = New TextBox()
        Me.uxInterRemark = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxInterRemark"
        ctrl.CssClass = "form-control"
        ctrl.Width = New Unit(200.0R, UnitType.Pixel)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControluxSaveInter() As Button
        Dim ctrl As Button = New Button()
        Me.uxSaveInter = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "btn btn-default"
        ctrl.ID = "uxSaveInter"
        ctrl.Text = "Submit"
        ctrl.CausesValidation = False
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControluxCancelInter() As Button
        Dim ctrl As Button = New Button()
        Me.uxCancelInter = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "btn btn-default"
        ctrl.ID = "uxCancelInter"
        ctrl.Text = "Cancel"
        ctrl.CausesValidation = False
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControluxViewInterbank() As View
        Dim ctrl As View = New View()
        Me.uxViewInterbank = ctrl
        ctrl.ID = "uxViewInterbank"
        Dim accountNumberLabel As Label
        Dim saveButton As Button
        Dim cancelButton As Button
        Dim showBalanceLink As LinkButton
        Dim currencyLabel As Label
        Dim hideBalanceLink As LinkButton
        Dim withoutIfscPanel As Panel
        Dim withIfscPanel As Panel
        Dim beneficiaryText As TextBox
        Dim amountText As TextBox
        Dim remarkText As TextBox
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 446, True))
        accountNumberLabel = Me.__BuildControluxInterAccNo()
        parser.AddParsedSubObject(accountNumberLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        showBalanceLink = Me.__BuildControluxShowBalanceDet()
        parser.AddParsedSubObject(showBalanceLink)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        currencyLabel = Me.__BuildControluxInterCurrency()
        parser.AddParsedSubObject(currencyLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        hideBalanceLink = Me.__BuildControluxHideBalanceDet()
        parser.AddParsedSubObject(hideBalanceLink)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        "))
        withoutIfscPanel = Me.__BuildControluxWithoutIFSC()
        parser.AddParsedSubObject(withoutIfscPanel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        withIfscPanel = Me.__BuildControluxWithIFSC()
        parser.AddParsedSubObject(withIfscPanel)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(446, 334, True))
        beneficiaryText = Me.__BuildControluxInterBenAccNo()
        parser.AddParsedSubObject(beneficiaryText)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(780, 350, True))
        amountText = Me.__BuildControluxInterAmount()
        parser.AddParsedSubObject(amountText)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1130, 351, True))
        remarkText = Me.__BuildControluxInterRemark()
        parser.AddParsedSubObject(remarkText)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1481, 281, True))
        saveButton = Me.__BuildControluxSaveInter()
        parser.AddParsedSubObject(saveButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        cancelButton = Me.__BuildControluxCancelInter()
        parser.AddParsedSubObject(cancelButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                    </table>" & vbCrLf & vbCrLf & "                </div>" & vbCrLf & "            "))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControluxAccountNumber() As Label
        Dim ctrl As Label = New Label()
        Me.uxAccountNumber = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxAccountNumber"
        ctrl.Width = New Unit(250.0R, UnitType.Pixel)
        CType(ctrl, IAttributeAccessor).SetAttribute("MaxLength", "15")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControluxshowBalIntra() As LinkButton
        Dim ctrl As LinkButton = New LinkButton()
        Me.uxshowBalIntra = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxshowBalIntra"
        CType(ctrl, IAttributeAccessor).SetAttribute("AutoPostBack", "true")
        ctrl.Text = "Show Balance"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControluxIntraCurrency() As Label
        Dim ctrl As Label = New Label()
        Me.uxIntraCurrency = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxIntraCurrency"
        ctrl.Width = New Unit(100.0R, UnitType.Pixel)
        ctrl.Visible = False
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControluxHideBalIntra() As LinkButton
        Dim ctrl As LinkButton = New LinkButton()
        Me.uxHideBalIntra = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxHideBalIntra"
        CType(ctrl, IAttributeAccessor).SetAttribute("AutoPostBack", "true")
        ctrl.Text = "Hide Balance"
        ctrl.Visible = False
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControluxBenAccNo() As TextBox
        Dim ctrl As TextBox = New TextBox()
        Me.uxBenAccNo = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "form-control"
        ctrl.ID = "uxBenAccNo"
        ctrl.Width = New Unit(200.0R, UnitType.Pixel)
        CType(ctrl, IAttributeAccessor).SetAttribute("OnChange", "checkvalidation();")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControluxGoToAc() As Button
        Dim ctrl As Button = New Button()
        Me.uxGoToAc = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxGoToAc"
        ctrl.CssClass = "btn btn-default"
        ctrl.Text = "Go"
        ctrl.ValidationGroup = "to_account"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "margin-left: -50px")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControluxToAccountInfo() As Label
        Dim ctrl As Label = New Label()
        Me.uxToAccountInfo = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxToAccountInfo"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControluxGoIntraCurrency() As Label
        Dim ctrl As Label = New Label()
        Me.uxGoIntraCurrency = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxGoIntraCurrency"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControluxAmount() As TextBox
        Dim ctrl As TextBox = New TextBox()
        Me.uxAmount = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxAmount"
        ctrl.CssClass = "form-control"
        ctrl.Width = New Unit(250.0R, UnitType.Pixel)
        CType(ctrl, IAttributeAccessor).SetAttribute("onKeyPress", "return MaskMoney(event)")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControluxRemarks() As TextBox
        Dim ctrl As TextBox = New TextBox()
        Me.uxRemarks = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "form-control"
        ctrl.ID = "uxRemarks"
        ctrl.TextMode = TextBoxMode.MultiLine
        ctrl.Width = New Unit(250.0R, UnitType.Pixel)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControluxSubmit() As Button
        Dim ctrl As Button = New Button()
        Me.uxSubmit = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "btn btn-default"
        ctrl.ID = "uxSubmit"
        ctrl.Text = "Submit"
        ctrl.Enabled = False
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControluxCancel() As Button
        Dim ctrl As Button = New Button()
        Me.uxCancel = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "btn btn-default"
        ctrl.ID = "uxCancel"
        ctrl.Text = "Cancel"
        ctrl.CausesValidation = False
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControluxfromAccNo() As Label
        Dim ctrl As Label = New Label()
        Me.uxfromAccNo = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "uxfromAccNo"
        ctrl.Visible = False
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControluxViewIntrabank() As View
        Dim ctrl As View = New View()
        Me.uxViewIntrabank = ctrl
        ctrl.ID = "uxViewIntrabank"
        Dim accountNumberLabel As Label
        Dim remarksText As TextBox
        Dim submitButton As Button
        Dim cancelButton As Button
        Dim fromAccountLabel As Label
        Dim showBalanceLink As LinkButton
        Dim currencyLabel As Label
        Dim hideBalanceLink As LinkButton
        Dim beneficiaryText As TextBox
        Dim goButton As Button
        Dim toAccountLabel As Label
        Dim toCurrencyLabel As Label
        Dim amountText As TextBox
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1762, 459, True))
        accountNumberLabel = Me.__BuildControluxAccountNumber()
        parser.AddParsedSubObject(accountNumberLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                            </td>" & vbCrLf & "                            <td>&nbsp;" & vbCrLf & "                                &nbsp;    " & vbCrLf & "                                  "))
        showBalanceLink = Me.__BuildControluxshowBalIntra()
        parser.AddParsedSubObject(showBalanceLink)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        currencyLabel = Me.__BuildControluxIntraCurrency()
        parser.AddParsedSubObject(currencyLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        hideBalanceLink = Me.__BuildControluxHideBalIntra()
        parser.AddParsedSubObject(hideBalanceLink)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(2221, 457, True))
        beneficiaryText = Me.__BuildControluxBenAccNo()
        parser.AddParsedSubObject(beneficiaryText)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                "))
        goButton = Me.__BuildControluxGoToAc()
        parser.AddParsedSubObject(goButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                &nbsp;" & vbCrLf & "                                &nbsp;                               " & vbCrLf & "                                "))
        toAccountLabel = Me.__BuildControluxToAccountInfo()
        parser.AddParsedSubObject(toAccountLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        toCurrencyLabel = Me.__BuildControluxGoIntraCurrency()
        parser.AddParsedSubObject(toCurrencyLabel)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(2678, 346, True))
        amountText = Me.__BuildControluxAmount()
        parser.AddParsedSubObject(amountText)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(3024, 367, True))
        remarksText = Me.__BuildControluxRemarks()
        parser.AddParsedSubObject(remarksText)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(3391, 269, True))
        submitButton = Me.__BuildControluxSubmit()
        parser.AddParsedSubObject(submitButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        cancelButton = Me.__BuildControluxCancel()
        parser.AddParsedSubObject(cancelButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            "))
        fromAccountLabel = Me.__BuildControluxfromAccNo()
        parser.AddParsedSubObject(fromAccountLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </tr>" & vbCrLf & "                    </table>" & vbCrLf & "                </div>" & vbCrLf & "            "))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControluxMultiview() As MultiView
        Dim ctrl As MultiView = New MultiView()
        Me.uxMultiview = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "uxMultiview"
        Dim interBankView As View
        Dim intraBankView As View
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        interBankView = Me.__BuildControluxViewInterbank()
        parser.AddParsedSubObject(interBankView)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "            "))
        intraBankView = Me.__BuildControluxViewIntrabank()
        parser.AddParsedSubObject(intraBankView)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim summary As ValidationSummary = Me.__BuildControlvldSummary()
        Dim messageLabel As Label
        Dim transferGrid As GridView
        Dim branchField As HiddenField
        Dim transferTypeList As RadioButtonList
        Dim transferViews As MultiView
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(summary)
        messageLabel = Me.__BuildControluxMessageInfo()
        parser.AddParsedSubObject(messageLabel)
        transferGrid = Me.__BuildControluxFundTransferGrid()
        parser.AddParsedSubObject(transferGrid)
        branchField = Me.__BuildControluxbr()
        parser.AddParsedSubObject(branchField)
        transferTypeList = Me.__BuildControluxRadio()
        parser.AddParsedSubObject(transferTypeList)
        transferViews = Me.__BuildControluxMultiview()
        parser.AddParsedSubObject(transferViews)
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__RenderContent1))
    End Sub

    Private Sub __RenderContent1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        Me.WriteUTF8ResourceString(__w, 3660, 618, True)
        __w.Write(Me.uxFundTransferGrid.ClientID)
        Me.WriteUTF8ResourceString(__w, 4278, 505, True)
        __w.Write(Me.uxAmount.ClientID)
        __w.Write("').value == """") {" & vbCrLf & "                alert(""Please Enter the Account"");" & vbCrLf & "                return false;" & vbCrLf & "            }" & vbCrLf & vbCrLf & "        }" & vbCrLf & "    </script>" & vbCrLf & "    " & vbCrLf & "    ")
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & "    ")
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write(vbCrLf & vbCrLf & vbCrLf & "    <fieldset>" & vbCrLf & "        <legend>Fund Transfer Details</legend>" & vbCrLf & "        <h5 style=""font-weight: bold;"">Select the account for which you want FundTransfer.</h5>" & vbCrLf & "        ")
        parameterContainer.Controls(2).RenderControl(__w)
        __w.Write(vbCrLf & "    </fieldset>" & vbCrLf & "    ")
        parameterContainer.Controls(3).RenderControl(__w)
        __w.Write(vbCrLf & vbCrLf & vbCrLf & vbCrLf & "    <fieldset>" & vbCrLf & "        ")
        parameterContainer.Controls(4).RenderControl(__w)
        __w.Write(vbCrLf & "        ")
        parameterContainer.Controls(5).RenderControl(__w)
        __w.Write(vbCrLf & "    </fieldset>" & vbCrLf)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As fundtransferrequest_ibl_aspx)
        __ctrl.MasterPageFile = "~/HelpDesk.master"
        __ctrl.Title = "Fund Transfer Request"
        __ctrl.Theme = "bank_theme1"
        Me.InitializeCulture()
        Me.AddContentTemplate("CPH_HelpDesk", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        Me.AddWrappedFileDependencies(__fileDependencies)
        Me.Request.ValidateInput()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 235759661
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace

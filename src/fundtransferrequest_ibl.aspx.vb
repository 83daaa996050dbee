Imports Pelravia.UserControls
Imports Pelravia.WebLibrary
Imports System.Text
Imports System.Web.UI.WebControls
Imports TrustBank.WsHelpDesk

Partial Class FundTransferRequest_IBL
    Inherits System.Web.UI.Page
#Region "---- Enumeration ----"
    Private Enum eFundTransferType
        InterBank_FundTransfer = 0
        IntraBank_FundTransfer = 1
    End Enum
    ''' <summary>
    ''' Enum for Request Status
    ''' </summary>
    ''' <remarks></remarks>
    Private Enum eRequestStatus
        FundTransfer_Pending = 701
    End Enum
    ''' <summary>
    '''Enum for Request Types 
    ''' </summary>
    ''' <remarks></remarks>
    Private Enum eRequestType
        FundTransfer = 7
    End Enum
#End Region


    ''' <summary>
    ''' Runs on every request. Only the first load binds the grid, picks the bank-or-IFSC mode and
    ''' fills the bank list. LoadDetails runs on postbacks too, so the selected account's labels are
    ''' rebuilt from the posted radio state before any control event handler runs.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            If Not IsPostBack Then
                ' Defaults the flag to False. It turns True only when the feature lookup returns
                ' 1, and uxSaveInter_Click reads it to choose between the IFSC save and the
                ' bank/branch save.
                Session.Add("IFSC_SEARCH_REQUIRED", False)
                ' The grid is bound only when the account list is already in session. LoadDetails
                ' later reads the same session list to fill the account number labels.
                If Session("HelpDesk_AccountList") IsNot Nothing Then
                    BindAccountGrid()
                End If
                uxMultiview.SetActiveView(uxViewInterbank)
                Dim proxy As New TrustBank.WsHelpDesk.Proxy.AppGlobalClient
                Dim ds_check As DataSet
                ' The feature value is the first cell of the first row of the first table. A
                ' missing dataset, an empty table or any value other than 1 leaves the page in
                ' bank/branch dropdown mode.
                ds_check = proxy.getFeature("IFSC_SEARCH_REQUIRED")
                proxy.Close()
                If ds_check IsNot Nothing AndAlso ds_check.Tables.Count > 0 AndAlso ds_check.Tables(0).Rows.Count > 0 Then

                    ' Val parses the leading number of the text. So "1" selects IFSC mode, while
                    ' "0", "" or non-numeric text give 0 and fall to the dropdown branch.
                    If Val(ds_check.Tables(0).Rows(0).Item(0).ToString()) = 1 Then
                        uxWithoutIFSC.Visible = False
                        uxWithIFSC.Visible = True
                        Session("IFSC_SEARCH_REQUIRED") = True
                    Else
                        uxWithoutIFSC.Visible = True
                        uxWithIFSC.Visible = False
                        ' The bank dropdown is filled only in dropdown mode. In IFSC mode the bank
                        ' is identified by the code looked up in uxGoIFSC_Click instead.
                        BindBank()
                    End If
                Else
                    uxWithoutIFSC.Visible = True
                    uxWithIFSC.Visible = False
                    BindBank()
                End If

            End If
            ' Placed outside the IsPostBack check so that ViewState("AccountId"),
            ' Session("FromOrgElementId") and the balance labels always match the currently
            ' checked grid row.
            LoadDetails()
        Catch ex As Exception
            ' Any failure during load is reported through MessageBox instead of propagating to the
            ' page.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fetches the accounts for the session user and the parent login, binds the "Account" table
    ''' and checks the radio button in row 0 so that LoadDetails finds a selected account. An empty
    ''' table leaves no row 0, and the row lookup throws.
    ''' </summary>
    Public Sub BindAccountGrid()
        Dim wsAuthentication As New TrustBank.WsHelpDesk.Proxy.AuthenticationClient
        Dim accounts As DataSet
        accounts = wsAuthentication.GetHdAccountsAndMenus(Pelravia.Bank.SessionHelper.User.UserId, Session("ParentLoginId"))
        wsAuthentication.Close()
        uxFundTransferGrid.DataSource = accounts.Tables("Account")
        uxFundTransferGrid.DataBind()
        Dim RadioButton As RadioButton
        RadioButton = CType(uxFundTransferGrid.Rows.Item(0).Cells(0).FindControl("uxselectrdo"), RadioButton)
        RadioButton.Checked = True
    End Sub

    ''' <summary>
    ''' Walks every grid row and acts on each checked row. It hides both balance displays, records
    ''' the account id, loads the account details, copies the matching session account's numbers
    ''' into the labels and sets the info message from the account type code. If several rows were
    ''' checked, the last one wins.
    ''' </summary>
    Private Sub LoadDetails()
        Dim dsAcc As DataSet
        Dim dsAccDet As DataSet
        Dim Currencycode As String
        Dim OrgelementId As Integer

        Dim gridselect As System.Web.UI.WebControls.RadioButton
        Dim hidgridaccountId As System.Web.UI.WebControls.HiddenField

        Dim AccountType As Integer
        For r As Integer = 0 To uxFundTransferGrid.Rows.Count - 1
            gridselect = CType(uxFundTransferGrid.Rows.Item(r).Cells(0).FindControl("uxselectrdo"), RadioButton)
            hidgridaccountId = CType(uxFundTransferGrid.Rows.Item(r).Cells(0).FindControl("hidgridaccountId"), HiddenField)
            ' The data key is read for every row before the checked test. Only the value from a
            ' checked row is used.
            OrgelementId = Convert.ToInt32(uxFundTransferGrid.DataKeys(r)("OrgElementId"))
            If gridselect.Checked = True Then
                ' Resets both balance displays to hidden, so a newly selected account never shows
                ' a balance until the user asks for it.
                uxHideBalanceDet_Click(Nothing, Nothing)
                uxHideBalIntra_Click(Nothing, Nothing)
                ' Stored in ViewState so that the save handlers and uxFundTransferGrid_RowEditing
                ' can use the selected account id on later postbacks.
                Me.ViewState("AccountId") = hidgridaccountId.Value

                Dim clientProxy As TrustBank.WsHelpDesk.Proxy.ClientClient
                clientProxy = New TrustBank.WsHelpDesk.Proxy.ClientClient()
                ' Both the org element and the account id of the checked row are needed. Row 0 of
                ' the first returned table is assumed to exist by the lines that follow.
                dsAccDet = clientProxy.GetAccountDetails(OrgelementId, hidgridaccountId.Value)
                clientProxy.Close()

                Currencycode = dsAccDet.Tables(0).Rows(0).Item("CurrencyCode").ToString
                ' Session.Add replaces any earlier value. Both inter-bank save paths and the
                ' intra-bank save pass this origin org element.
                Session.Add("FromOrgElementId", dsAccDet.Tables(0).Rows(0).Item("OrgElementId").ToString)
                dsAcc = CType(Session("HelpDesk_AccountList"), DataSet)
                ' Matches the session account list by account id to get the display numbers.
                ' uxfromAccNo holds the full number that uxGoToAc_Click compares against the
                ' beneficiary.
                For Each dr As DataRow In dsAcc.Tables("account").Rows
                    If CType(dr("accountid"), Integer) = CType(hidgridaccountId.Value, Integer) Then
                        uxAccountNumber.Text = dr("AccountNumberWithHead")
                        uxfromAccNo.Text = dr("FullAccountNumber")
                        ' The balance is shown as an absolute value with a side marker. For
                        ' example, -1234.5 with code USD becomes "1234.50 Dr USD" and 200 becomes
                        ' "200.00 Cr USD". Zero is not greater than 0, so it shows "0.00 Dr".
                        uxInterCurrency.Text = Math.Abs(CType(dsAccDet.Tables(0).Rows(0).Item("Balance"), Double)).ToString("F2") & " " & IIf(Val(dsAccDet.Tables(0).Rows(0).Item("Balance")) > 0, "Cr", "Dr") & " " & Currencycode
                        uxInterAccNo.Text = dr("AccountNumberWithHead")
                        uxIntraCurrency.Text = Math.Abs(CType(dsAccDet.Tables(0).Rows(0).Item("Balance"), Double)).ToString("F2") & " " & IIf(Val(dsAccDet.Tables(0).Rows(0).Item("Balance")) > 0, "Cr", "Dr") & " " & Currencycode
                        Exit For
                    End If
                Next

                ' The account type code decides the info message. Codes 75, 81 and 83 show a
                ' stored message, and 78, 79 and 82 hide it. Codes 76, 77 and 80, and any code not
                ' listed, leave the message as it was.
                AccountType = CInt(dsAccDet.Tables(0).Rows(0).Item("AccountTypeCode").ToString())

                Select Case AccountType

                    Case 75
                        uxMessageInfo.Visible = True
                        uxMessageInfo.Text = ApplicationHelper.GetMessage("FundTransferRequest_IBL", "HD_FdFundTransfer", 8029)
                    Case 76

                    Case 77

                    Case 78, 79, 82
                        uxMessageInfo.Visible = False
                    Case 80
                    Case 81
                        uxMessageInfo.Visible = True
                        uxMessageInfo.Text = ApplicationHelper.GetMessage("FundTransferRequest_IBL", "HD_LoanFundTransfer", 8030)
                    Case 83
                        uxMessageInfo.Visible = True
                        uxMessageInfo.Text = ApplicationHelper.GetMessage("FundTransferRequest_IBL", "HD_ODFundTransfer", 8031)
                End Select
            End If
        Next
    End Sub
    ''' <summary>
    ''' Loads the branches of the chosen bank for the org element of the checked grid row. If no row
    ''' is checked, OrgelementId stays 0. A Nothing result leaves the branch dropdown untouched.
    ''' </summary>
    Private Sub BindBranches(ByVal Bankid As Integer)
        Dim DtBranches As DataSet
        Dim pxyRequest As TrustBank.WsHelpDesk.Proxy.RequestClient
        Dim OrgelementId As Integer
        Try
            For r As Integer = 0 To uxFundTransferGrid.Rows.Count - 1

                Dim rdo As RadioButton
                rdo = CType(uxFundTransferGrid.Rows.Item(r).Cells(0).FindControl("uxselectrdo"), RadioButton)
                If rdo.Checked = True Then
                    OrgelementId = Convert.ToInt32(uxFundTransferGrid.DataKeys(r)("OrgElementId"))
                End If
            Next
            pxyRequest = New TrustBank.WsHelpDesk.Proxy.RequestClient
            DtBranches = pxyRequest.BindBranches_FT(OrgelementId, Bankid)
            If Not DtBranches Is Nothing Then
                uxBrDD.Enabled = True
                uxBrDD.Items.Clear()
                uxBrDD.DataSource = DtBranches
                uxBrDD.DataBind()
                ' The "Select" entry at index 0 is what validation treats as no branch chosen.
                uxBrDD.Items.Insert(0, "Select")
            End If
        Catch ex As Exception
            ' Passes the error to the caller. uxBank_SelectedIndexChanged has no handler of its
            ' own, so the error reaches the page.
            Throw ex
        Finally
            DtBranches = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Resets the inputs of both views and the IFSC fields. It disables Submit until the next
    ''' successful beneficiary check and disables the branch dropdown until a bank is picked again.
    ''' Any exception is discarded, which leaves the remaining fields as they were.
    ''' </summary>
    Private Sub Clear()
        Try
            uxAmount.Text = ""

            uxBrDD.SelectedIndex = 0

            uxBank.SelectedIndex = 0

            uxInterAmount.Text = ""

            uxInterRemark.Text = ""

            uxRemarks.Text = "" 'reset of remarks for intra bank

            uxBenAccNo.Text = ""

            uxInterBenAccNo.Text = ""

            uxInterAmount.Text = ""
            uxToAccountInfo.Text = ""

            uxGoIntraCurrency.Text = ""
            uxBrDD.SelectedIndex = 0
            ' Only uxGoToAc_Click sets this back to True, after a beneficiary account passes its
            ' checks.
            uxSubmit.Enabled = False
            uxBrDD.Enabled = False
            uxBrDD.ClearSelection()
            uxlblIFSC.Text = String.Empty
            uxtxtIFSC.Text = String.Empty
        Catch ex As Exception

        End Try
    End Sub

    Protected Sub uxCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxCancel.Click
        Try
            ' Cancel only clears inputs. The selected account and its labels are kept.
            Clear()
        Catch ex As Exception

        End Try
    End Sub

    'change view on change of option
    Protected Sub uxRadio_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxRadio.SelectedIndexChanged
        ' Switching between inter-bank and intra-bank clears both forms first, so no half-entered
        ' values or earlier beneficiary check carry over. The account details are then reloaded
        ' for the newly shown view.
        Try
            Clear()
            If uxRadio.SelectedIndex = 0 Then
                uxMultiview.SetActiveView(uxViewInterbank)
                LoadDetails()
            Else
                uxMultiview.SetActiveView(uxViewIntrabank)
                LoadDetails()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the bank list from the org element held by SessionHelper, not from the grid selection.
    ''' Any error is rethrown to Page_Load, which shows it.
    ''' </summary>
    Private Sub BindBank()
        Try
            Dim DtBank As DataSet
            Dim pxyRequest As New TrustBank.WsHelpDesk.Proxy.RequestClient
            DtBank = pxyRequest.BindBank_FT(Pelravia.Bank.SessionHelper.SelectedAccountOrgElementId)
            pxyRequest.Close()
            uxBank.DataSource = DtBank
            uxBank.DataBind()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    '''This event is used when user click on Go to check whether account is valid or not
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub uxGoToAc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxGoToAc.Click
        ' The proxy is created before the Try block so the Finally block can always close it,
        ' including on the early Exit Sub.
        Dim pxyClient As New TrustBank.WsHelpDesk.Proxy.ClientClient
        Dim ds As DataSet
        Try
            uxToAccountInfo.Text = ""
            uxGoIntraCurrency.Text = ""
            uxSubmit.Enabled = False

            ' A blank beneficiary number does nothing beyond clearing the previous result and
            ' keeping Submit disabled.
            If Not String.IsNullOrEmpty(uxBenAccNo.Text.Trim) Then


                ' Rejects a transfer to the same account by comparing against the full number of
                ' the selected account. For example, "001234" typed while "001234" is selected
                ' shows the message and stops.
                If uxBenAccNo.Text.Trim = uxfromAccNo.Text.Trim Then
                    MessageBox.Show("Same Account is invalid for Fund Transfer")
                    Exit Sub
                End If
                ' If the lookup returns no rows, Rows(0) throws. The Catch block shows the message
                ' and Submit stays disabled.
                ds = pxyClient.GetAccountDetailsForFullAccountNumber(uxBenAccNo.Text.Trim)


                ' Stored before the type checks. A rejected account still replaces ToOrgElementId,
                ' but Submit remains disabled, so it cannot be saved.
                Session.Add("ToOrgElementId", ds.Tables(0).Rows(0).Item("OrgElementId"))

                If Not ds.Tables(0).Rows(0).Item("AccountTypeCode").Equals(DBNull.Value) Then


                    uxGoIntraCurrency.Text = CType(ds.Tables(0).Rows(0).Item("CurrencyCode"), String)

                    ' Only account type codes 78 and 79 are accepted as beneficiaries. For
                    ' example, code 82 throws "Invalid type of account." after the currency label
                    ' has been filled, and Submit stays disabled.
                    If Not ((Integer.Parse(ds.Tables(0).Rows(0).Item("AccountTypeCode")) = 78) OrElse (Integer.Parse(ds.Tables(0).Rows(0).Item("AccountTypeCode")) = 79)) Then
                        Throw New ApplicationException("Invalid type of account.")
                    End If

                    ' Produces, for example, "Client Name (Branch: Main)" from the ClientName and
                    ' Name columns.
                    uxToAccountInfo.Text = String.Format("{0} (Branch: {1})", ds.Tables(0).Rows(0).Item("ClientName"), ds.Tables(0).Rows(0).Item("Name"))
                    uxSubmit.Enabled = True

                Else
                    MessageBox.Show("Please Enter the Account Number")

                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            pxyClient.Close()
            ds = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Saves an intra-bank request. It validates the inputs, takes the org element of the checked
    ''' row and sends the account, user, status 701, type 7 and the intra-bank flag. The beneficiary
    ''' org element comes from uxGoToAc_Click and the origin org element from LoadDetails.
    ''' </summary>
    Protected Sub uxSubmit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxSubmit.Click
        Try
            If Not validation() Then
                Exit Sub
            End If

            Dim pxyRequest As TrustBank.WsHelpDesk.Proxy.RequestClient
            Dim OrgelementId As Integer
            For r As Integer = 0 To uxFundTransferGrid.Rows.Count - 1
                Dim rdo As RadioButton
                rdo = CType(uxFundTransferGrid.Rows.Item(r).Cells(0).FindControl("uxselectrdo"), RadioButton)
                If rdo.Checked = True Then
                    OrgelementId = Convert.ToInt32(uxFundTransferGrid.DataKeys(r)("OrgElementId"))
                End If
            Next
            Dim Value As Integer
            pxyRequest = New TrustBank.WsHelpDesk.Proxy.RequestClient
            ' The amount is passed as the raw text. A returned value above 0 is the new request
            ' id, and 0 or a negative value is reported as a duplicate.
            Value = pxyRequest.SaveIntraBankFundTransfer(Me.ViewState("AccountId"), Pelravia.Bank.SessionHelper.User.UserId, OrgelementId, eRequestStatus.FundTransfer_Pending, eRequestType.FundTransfer, eFundTransferType.IntraBank_FundTransfer, uxBenAccNo.Text, uxAmount.Text, uxRemarks.Text, uxAccountNumber.Text, Session("FromOrgElementId"), Session("ToOrgElementId"))
            pxyRequest.Close()
            If (Value > 0) Then
                MessageBox.Show(String.Format("Intra Bank Fund Transfer request submitted successfully and your Request ID is [ {0} ]", Value.ToString()))

                PageHelper.ResetControls(eControlState.Reset, uxAccountNumber, uxBenAccNo, uxAmount, uxRemarks, uxIntraCurrency, uxToAccountInfo, uxGoIntraCurrency)
                PageHelper.ResetControls(eControlState.Refresh, uxSubmit)
            Else
                MessageBox.Show("Request already submitted.")
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Saves an inter-bank request. The IFSC_SEARCH_REQUIRED flag set on first load decides between
    ''' a single delimited string keyed by the IFSC code and a call that takes the bank and branch
    ''' chosen in the dropdowns.
    ''' </summary>
    Protected Sub uxSaveInter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxSaveInter.Click
        Try
            If Not validation() Then
                Exit Sub
            End If

            Dim pxyRequest As TrustBank.WsHelpDesk.Proxy.RequestClient
            Dim OrgelementId As Integer
            For r As Integer = 0 To uxFundTransferGrid.Rows.Count - 1
                Dim rdo As RadioButton
                rdo = CType(uxFundTransferGrid.Rows.Item(r).Cells(0).FindControl("uxselectrdo"), RadioButton)
                If rdo.Checked = True Then
                    OrgelementId = Convert.ToInt32(uxFundTransferGrid.DataKeys(r)("OrgElementId"))
                End If
            Next
            Dim Value As Integer
            pxyRequest = New TrustBank.WsHelpDesk.Proxy.RequestClient
            ' The session holds a boxed Boolean, so this comparison is late-bound. A missing entry
            ' fails the IsNot Nothing test and falls to the dropdown path.
            If Session("IFSC_SEARCH_REQUIRED") IsNot Nothing AndAlso Session("IFSC_SEARCH_REQUIRED") = True Then
                ' Builds "name : value |" pairs. Every field except the last ends with a pipe, and
                ' free text goes through FieldValue so that a pipe typed by the user cannot start
                ' a new field.
                Dim sbFTData As New System.Text.StringBuilder()

                sbFTData.AppendFormat("@p_AccountId : {0} |", Me.ViewState("AccountId"))
                sbFTData.AppendFormat("@p_LoginId : {0} |", Pelravia.Bank.SessionHelper.User.UserId)
                sbFTData.AppendFormat("@p_OrgElementId : {0} |", OrgelementId)
                ' Val turns the enum into its number, so the string carries 701 and 7 rather than
                ' the member names.
                sbFTData.AppendFormat("@p_RequestStatusId : {0} |", Val(eRequestStatus.FundTransfer_Pending))
                sbFTData.AppendFormat("@p_RequestDetails : {0} |", FieldValue(uxInterRemark.Text))
                sbFTData.AppendFormat("@p_RequestType : {0} |", Val(eRequestType.FundTransfer))
                ' Writes the text "False" for this field, not an eFundTransferType value.
                sbFTData.AppendFormat("@p_FundTransferType : {0} |", False)
                sbFTData.AppendFormat("@p_FromAccountId : {0} |", Me.ViewState("AccountId"))
                sbFTData.AppendFormat("@p_BeneficiaryAccountNumber : {0} |", FieldValue(uxInterBenAccNo.Text))
                ' Convert.ToDecimal throws on text such as "12a". The Catch block shows the error
                ' and nothing is saved.
                sbFTData.AppendFormat("@p_Amount : {0} |", Convert.ToDecimal(uxInterAmount.Text))
                sbFTData.AppendFormat("@p_CreatedBy : {0} |", Pelravia.Bank.SessionHelper.User.UserId)
                sbFTData.AppendFormat("@p_FromAccountNumber : {0} |", FieldValue(uxAccountNumber.Text))
                sbFTData.AppendFormat("@p_FromOrgElementId : {0} |", Session("FromOrgElementId"))
                sbFTData.AppendFormat("@p_IFSCCode : {0} ", FieldValue(uxtxtIFSC.Text))
                Value = pxyRequest.SaveInterBankFundTransferWithIFSC(sbFTData.ToString())
            Else

                ' Sends both the ids and the display texts of the selected bank and branch.
                ' Validation has already rejected index 0 for both dropdowns in this mode.
                Value = pxyRequest.SaveInterBankFundTransfer(Me.ViewState("AccountId"), Pelravia.Bank.SessionHelper.User.UserId, OrgelementId, eRequestStatus.FundTransfer_Pending, eRequestType.FundTransfer, eFundTransferType.InterBank_FundTransfer, uxBank.SelectedValue, uxBrDD.SelectedValue, uxInterBenAccNo.Text, uxInterAmount.Text, uxInterRemark.Text, uxAccountNumber.Text, Session("FromOrgElementId"), uxBank.SelectedItem.ToString(), uxBrDD.SelectedItem.ToString())
            End If
            pxyRequest.Close()
            ' As with the intra-bank save, a positive value is the request id and anything else is
            ' reported as already submitted.
            If (Value > 0) Then
                MessageBox.Show(String.Format("Inter Bank Fund Transfer request submitted successfully and your Request ID is [ {0} ]", Value.ToString()))
                PageHelper.ResetControls(eControlState.Reset, uxInterAccNo, uxBank, uxBrDD, uxInterBenAccNo, uxInterAmount, uxInterRemark, uxInterCurrency)
            Else
                MessageBox.Show("Request already submitted.")
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps a value inside its own field of the pipe-delimited request string.
    ''' </summary>
    Private Shared Function FieldValue(ByVal value As String) As String
        ' Nothing becomes an empty string. Otherwise each pipe becomes a space, so "Rent|May" is
        ' sent as "Rent May".
        If value Is Nothing Then
            Return String.Empty
        End If
        Return value.Replace("|", " ")
    End Function

    Protected Sub uxCancelInter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxCancelInter.Click
        Try
            Clear()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Checks the fields of the view selected in uxRadio and shows a warning at the first missing
    ''' one. Bank and branch are checked only in dropdown mode, and the IFSC code and looked-up name
    ''' only in IFSC mode. Any other radio index passes. Amounts are checked only for being empty.
    ''' </summary>
    Function validation() As Boolean

        Dim bRes As Boolean = True

        If uxRadio.SelectedIndex = 0 Then

            If uxBank.SelectedIndex = 0 AndAlso uxWithoutIFSC.Visible Then
                MessageBox.Show("Select Bank Name", MessageBox.eMessageType.Warning)
                bRes = False
                Return bRes
            ElseIf uxBrDD.SelectedIndex = 0 AndAlso uxWithoutIFSC.Visible Then
                MessageBox.Show("Select Branch Name", MessageBox.eMessageType.Warning)
                bRes = False
                Return bRes
            ElseIf (uxtxtIFSC.Text = String.Empty OrElse uxlblIFSC.Text = String.Empty) AndAlso uxWithIFSC.Visible Then
                MessageBox.Show("Select IFSC Code", MessageBox.eMessageType.Warning)
                bRes = False
                Return bRes
            ElseIf uxInterBenAccNo.Text = "" Then
                MessageBox.Show("Enter Beneficiary Account No.", MessageBox.eMessageType.Warning)
                bRes = False
                Return bRes
            ElseIf uxInterAmount.Text = "" Then
                MessageBox.Show("Enter Amount", MessageBox.eMessageType.Warning)
                bRes = False
                Return bRes
            ElseIf uxInterRemark.Text = "" Then
                MessageBox.Show("Enter Remarks", MessageBox.eMessageType.Warning)
                bRes = False
                Return bRes
            End If

        ElseIf uxRadio.SelectedIndex = 1 Then
            If uxBenAccNo.Text = "" Then
                MessageBox.Show("Enter Beneficiary Account No.", MessageBox.eMessageType.Warning)
                bRes = False
                Return bRes
            ElseIf uxAmount.Text = "" Then
                MessageBox.Show("Enter Amount", MessageBox.eMessageType.Warning)
                bRes = False
                Return bRes
            ElseIf uxRemarks.Text = "" Then
                MessageBox.Show("Enter Remarks", MessageBox.eMessageType.Warning)
                bRes = False
                Return bRes
            End If

        End If
        Return bRes
    End Function

    ''' <summary>
    ''' Clears the branch choice and rebinds the branches for the new bank. The string SelectedValue
    ''' is converted implicitly to the Integer parameter.
    ''' </summary>
    Protected Sub uxBank_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxBank.SelectedIndexChanged
        uxBrDD.ClearSelection()
        BindBranches(uxBank.SelectedValue)

    End Sub


    ''' <summary>
    ''' Moves to the new page, rebinds from the service and checks row 0 of that page. LoadDetails
    ''' then switches the selected account to that row.
    ''' </summary>
    Protected Sub uxFundTransferGrid_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles uxFundTransferGrid.PageIndexChanging
        uxFundTransferGrid.PageIndex = e.NewPageIndex
        BindAccountGrid()
        LoadDetails()
    End Sub

    ''' <summary>
    ''' Uses the edit command as a per-row balance toggle. The "Show Balance" text is replaced with
    ''' the row's hidden balance, for example "-50" becomes "50.00 Dr ", and any other text restores
    ''' "Show Balance". The grid is never put into edit mode.
    ''' </summary>
    Private Sub uxFundTransferGrid_RowEditing(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewEditEventArgs) Handles uxFundTransferGrid.RowEditing
        If DirectCast(uxFundTransferGrid.Rows(e.NewEditIndex).FindControl("uxShowBalance"), System.Web.UI.WebControls.LinkButton).Text = "Show Balance" Then

            Dim strBal As String
            Dim AccountId As Integer
            strBal = DirectCast(uxFundTransferGrid.Rows(e.NewEditIndex).FindControl("hdBalance"), System.Web.UI.WebControls.HiddenField).Value 'hdBalance is going to maintain
            DirectCast(uxFundTransferGrid.Rows(e.NewEditIndex).FindControl("uxShowBalance"), System.Web.UI.WebControls.LinkButton).Text = Math.Abs(CType(strBal, Double)).ToString("F2") & IIf(CType(strBal, Double) > 0, " Cr ", " Dr ")

            DirectCast(uxFundTransferGrid.Rows(e.NewEditIndex).FindControl("uxShowBalance"), System.Web.UI.WebControls.LinkButton).ForeColor = Drawing.Color.Navy
            DirectCast(uxFundTransferGrid.Rows(e.NewEditIndex).FindControl("uxHideBalance"), System.Web.UI.WebControls.LinkButton).Visible = True
            AccountId = DirectCast(uxFundTransferGrid.Rows(e.NewEditIndex).FindControl("hidgridaccountId"), System.Web.UI.WebControls.HiddenField).Value
            ' The form's balance displays are opened only when this row is the account currently
            ' selected in LoadDetails.
            If Me.ViewState("AccountId") <> Nothing And Me.ViewState("AccountId") = AccountId Then
                uxShowBalanceDet_Click(Nothing, Nothing)
                uxshowBalIntra_Click(Nothing, Nothing)
            End If
        Else
            DirectCast(uxFundTransferGrid.Rows(e.NewEditIndex).FindControl("uxHideBalance"), System.Web.UI.WebControls.LinkButton).Visible = False
            DirectCast(uxFundTransferGrid.Rows(e.NewEditIndex).FindControl("uxShowBalance"), System.Web.UI.WebControls.LinkButton).Text = "Show Balance"
        End If
    End Sub
    ''' <summary>
    ''' Shows the inter-bank balance label and swaps which of the show and hide links is visible.
    ''' </summary>
    Private Sub uxShowBalanceDet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxShowBalanceDet.Click
        uxInterCurrency.Visible = True
        uxHideBalanceDet.Visible = True
        uxShowBalanceDet.Visible = False
    End Sub

    ''' <summary>
    ''' Hides the inter-bank balance. LoadDetails also calls it directly with Nothing arguments
    ''' whenever an account is selected.
    ''' </summary>
    Private Sub uxHideBalanceDet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxHideBalanceDet.Click
        uxInterCurrency.Visible = False
        uxHideBalanceDet.Visible = False
        uxShowBalanceDet.Visible = True
    End Sub

    ''' <summary>
    ''' Intra-bank counterpart of uxShowBalanceDet_Click. uxFundTransferGrid_RowEditing calls both
    ''' together.
    ''' </summary>
    Private Sub uxshowBalIntra_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxshowBalIntra.Click
        uxIntraCurrency.Visible = True
        uxHideBalIntra.Visible = True
        uxshowBalIntra.Visible = False
    End Sub

    ''' <summary>
    ''' Hides the intra-bank balance. LoadDetails calls it alongside uxHideBalanceDet_Click.
    ''' </summary>
    Private Sub uxHideBalIntra_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxHideBalIntra.Click
        uxIntraCurrency.Visible = False
        uxHideBalIntra.Visible = False
        uxshowBalIntra.Visible = True
    End Sub

    ''' <summary>
    ''' Checks the typed code before calling the service. An empty code or a trimmed length other
    ''' than 11 clears both fields and warns. A lookup with no rows does the same, and a match puts
    ''' the Name column into uxlblIFSC, which validation requires.
    ''' </summary>
    Private Sub uxGoIFSC_Click(ByVal sender As Object, ByVal e As EventArgs) Handles uxGoIFSC.Click
        Try

            If uxtxtIFSC.Text = String.Empty Then
                uxlblIFSC.Text = String.Empty
                uxtxtIFSC.Text = String.Empty
                MessageBox.Show("Enter IFSC Code.", MessageBox.eMessageType.Warning)
                Return
            ElseIf uxtxtIFSC.Text.Trim.Length <> 11 Then
                uxlblIFSC.Text = String.Empty
                uxtxtIFSC.Text = String.Empty
                MessageBox.Show("Enter Valid IFSC Code.", MessageBox.eMessageType.Warning)
                Return
            End If
            Dim DtClient As DataSet = Nothing
            Dim proxy As New TrustBank.WsHelpDesk.Proxy.RequestClient
            DtClient = proxy.GetIFSCCOde(uxtxtIFSC.Text, String.Empty, String.Empty)

            If DtClient IsNot Nothing AndAlso DtClient.Tables.Count > 0 AndAlso DtClient.Tables(0).Rows.Count > 0 Then
                uxlblIFSC.Text = DtClient.Tables(0).Rows(0).Item("Name").ToString
            Else
                MessageBox.Show("Enter Valid IFSC Code.", MessageBox.eMessageType.Warning)
                uxlblIFSC.Text = String.Empty
                uxtxtIFSC.Text = String.Empty
                Return
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub uxlnkIFSC_Load(sender As Object, e As EventArgs) Handles uxlnkIFSC.Load

        ' Opens the code list page through the client-side openmodaldialog function. "return
        ' false" stops the link from posting back.
        uxlnkIFSC.Attributes.Add("onclick", String.Format("javascript:openmodaldialog('{0}','');return false;", "IFSCCodeList.aspx?"))
    End Sub

End Class

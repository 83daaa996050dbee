''' <summary>
''' The page's jobs with the bank list (IFSC_SEARCH_REQUIRED 0, as the stand-in's data ships).
''' </summary>
Public Class FundTransferPageTests
    Private ReadOnly page As Browser = Browser.SignIn()

    Private Function GridAccounts() As List(Of String)
        ' Account numbers are the grid's left-aligned all-digit cells, so this reads only the
        ' accounts on the grid page being shown.
        Return Regex.Matches(page.Html, "<td align=""left"">(\d+)</td>").Select(Function(m) m.Groups(1).Value).ToList()
    End Function

    <Fact>
    Public Sub SigningInShowsTheAccountsTheFirstSelectedAndTheBanks()
        ' The first grid page holds five of the login's accounts; the sixth appears only after
        ' paging.
        Assert.Equal({"001100001001", "001100001002", "001200001003", "001200001004", "001100001005"}, GridAccounts())
        ' A radio's value is reported only when it is checked, and row n's radio sits under
        ' ctl{n+2}: row 0 (ctl02) starts checked and row 1 (ctl03) does not.
        Assert.Equal("uxselectrdo", page.Value("uxFundTransferGrid$ctl02$uxselectrdo"))
        Assert.Null(page.Value("uxFundTransferGrid$ctl03$uxselectrdo"))
        Assert.Equal("SB - 001100001001", page.Text("uxInterAccNo"))
        Assert.Contains("<option value=""1"">Harbour Bank</option>", page.Html)
        Assert.Contains("<option value=""2"">Meridian Bank</option>", page.Html)
        ' Text gives Nothing for a control that is not rendered, so neither the IFSC box nor a
        ' notice is on the page.
        Assert.Null(page.Text("uxtxtIFSC"))
        Assert.Null(page.Text("uxMessageInfo"))
    End Sub

    <Fact>
    Public Sub SelectingAnotherAccountLoadsItsDetails()
        page.SelectAccount(1)
        Assert.Equal("CA - 001100001002", page.Text("uxInterAccNo"))
        page.SwitchTo(1)
        Assert.Equal("CA - 001100001002", page.Text("uxAccountNumber"))
    End Sub

    <Theory>
    <InlineData(2, "Fixed Deposit")>
    <InlineData(3, "Loan")>
    <InlineData(4, "Overdraft")>
    Public Sub AnAccountTypeWithANoticeShowsIt(ByVal row As Integer, ByVal accountType As String)
        page.SelectAccount(row)
        ' The article is "an" only for Overdraft: row 4 expects "This is an Overdraft account" and
        ' row 2 expects "This is a Fixed Deposit account".
        Assert.StartsWith($"This is a{If(accountType = "Overdraft", "n", "")} {accountType} account", page.Text("uxMessageInfo"))
        page.SelectAccount(0)
        Assert.Null(page.Text("uxMessageInfo"))
    End Sub

    <Fact>
    Public Sub PagingShowsTheSixthAccountSelected()
        ' Page$2 is the GridView pager argument; the second page holds only the sixth account, and
        ' the details show it as selected.
        page.PostBack("uxFundTransferGrid", "Page$2")
        Assert.Equal({"001200001006"}, GridAccounts())
        Assert.Equal("SB - 001200001006", page.Text("uxInterAccNo"))
        page.PostBack("uxFundTransferGrid", "Page$1")
        Assert.Equal(5, GridAccounts().Count)
    End Sub

    <Fact>
    Public Sub AGridRowsBalanceShowsAndHides()
        page.PostBack("uxFundTransferGrid$ctl03$uxShowBalance", "")
        ' Showing row 1's balance (ctl03) changes only that row's link text, which ends in a space
        ' with no currency; the details' currency label stays unrendered.
        Assert.Equal("250.75 Dr ", page.Text("uxFundTransferGrid_ctl03_uxShowBalance_1"))
        Assert.Null(page.Text("uxInterCurrency"))
        page.PostBack("uxFundTransferGrid$ctl03$uxHideBalance", "")
        Assert.Equal("Show Balance", page.Text("uxFundTransferGrid_ctl03_uxShowBalance_1"))
        Assert.Null(page.Text("uxFundTransferGrid_ctl03_uxHideBalance_1"))
        ' For the selected row 0, the grid balance also fills uxInterCurrency, which adds the
        ' currency code.
        page.PostBack("uxFundTransferGrid$ctl02$uxShowBalance", "")
        Assert.Equal("15230.50 Cr ", page.Text("uxFundTransferGrid_ctl02_uxShowBalance_0"))
        Assert.Equal("15230.50 Cr INR", page.Text("uxInterCurrency"))
    End Sub

    <Fact>
    Public Sub TheSelectedBalanceShowsAndHidesInEachView()
        ' Each view has its own show and hide links for the selected account's balance:
        ' uxShowBalanceDet and uxHideBalanceDet in the inter-bank view, uxshowBalIntra and
        ' uxHideBalIntra in the intra-bank view.
        page.PostBack("uxShowBalanceDet", "")
        Assert.Equal("15230.50 Cr INR", page.Text("uxInterCurrency"))
        page.PostBack("uxHideBalanceDet", "")
        Assert.Null(page.Text("uxInterCurrency"))
        page.SwitchTo(1)
        page.PostBack("uxshowBalIntra", "")
        Assert.Equal("15230.50 Cr INR", page.Text("uxIntraCurrency"))
        page.PostBack("uxHideBalIntra", "")
        Assert.Null(page.Text("uxIntraCurrency"))
    End Sub

    <Fact>
    Public Sub TheTransferTypeSwitchesTheView()
        ' SwitchTo 1 gives the intra-bank view and 0 the inter-bank view, and the selected account
        ' carries across; uxBenAccNo exists only in the first and uxBank only in the second.
        page.SwitchTo(1)
        Assert.Equal("SB - 001100001001", page.Text("uxAccountNumber"))
        Assert.NotNull(page.Value("uxBenAccNo"))
        Assert.Null(page.Value("uxBank"))
        page.SwitchTo(0)
        Assert.Equal("SB - 001100001001", page.Text("uxInterAccNo"))
        Assert.Null(page.Value("uxBenAccNo"))
    End Sub

    <Fact>
    Public Sub ChoosingABankListsItsBranches()
        page.PostBack("uxBank", "", ("uxBank", "2"))
        Assert.Contains("<option value=""201"">Meridian Bank - Pune Camp</option>", page.Html)
        Assert.Contains("<option value=""202"">Meridian Bank - Kothrud</option>", page.Html)
        Assert.DoesNotContain("Harbour Bank - Colaba", page.Html)
    End Sub

    <Fact>
    Public Sub AnInterBankRequestIsSubmittedOnce()
        ' Save refuses a pending request with the same account, beneficiary and amount, and the
        ' data file keeps requests from earlier runs, so this amount must not match one saved
        ' before.
        Dim amount As String = NewAmount()
        Dim request = {("uxBrDD", "202"), ("uxInterBenAccNo", "44556677"), ("uxInterAmount", amount), ("uxInterRemark", "school fees")}
        ' The bank is chosen first so that the branch list holds 202 when the form is posted.
        page.PostBack("uxBank", "", ("uxBank", "2"))
        page.Click("uxSaveInter", request)
        Dim message As String = Assert.Single(page.Alerts())
        Assert.StartsWith("Inter Bank Fund Transfer request submitted successfully and your Request ID is [ ", message)
        Dim saved As XElement = SavedRequest(message)
        Assert.Equal({"1001", "2", "202", "Meridian Bank - Kothrud", "44556677", amount, "school fees", "701"},
                     {saved.@AccountId, saved.@BankListId, saved.@BranchListId, saved.@BranchName, saved.@BeneficiaryAccountNumber, saved.@Amount, saved.@RequestDetails, saved.@RequestStatusId})
        Assert.Equal("0", page.Value("uxBank"))
        page.PostBack("uxBank", "", ("uxBank", "2"))
        page.Click("uxSaveInter", request)
        ' The same request is refused the second time because the first one is still pending.
        Assert.Equal({"Request already submitted."}, page.Alerts())
    End Sub

    <Fact>
    Public Sub ValidationNamesTheFirstMissingFieldInEachView()
        ' Each step names a control, a value and the alert expected when that control is the first
        ' one missing: pass i fills the first i controls, so i = 0 expects "Select Bank Name" and
        ' i = 2 (bank 1, branch 101) expects "Enter Beneficiary Account No.".
        Dim steps = {("uxBank", "1", "Select Bank Name"), ("uxBrDD", "101", "Select Branch Name"), ("uxInterBenAccNo", "123", "Enter Beneficiary Account No."),
                     ("uxInterAmount", "10", "Enter Amount"), ("uxInterRemark", "x", "Enter Remarks")}
        For i As Integer = 0 To steps.Length - 1
            Dim filled = steps.Take(i).Select(Function(s) (s.Item1, s.Item2)).ToArray()
            ' From the second pass on, bank 1 is chosen by postback first, so branch 101 exists
            ' when the form is posted.
            If i > 0 Then page.PostBack("uxBank", "", ("uxBank", "1"))
            page.Click("uxSaveInter", filled)
            Assert.Equal({steps(i).Item3}, page.Alerts())
        Next
        page.SwitchTo(1)
        ' Go first accepts a valid beneficiary, which enables Submit, as the Go test shows.
        page.Click("uxGoToAc", ("uxBenAccNo", "001200002002"))
        page.Click("uxSubmit", ("uxBenAccNo", ""))
        Assert.Equal({"Enter Beneficiary Account No."}, page.Alerts())
        ' Fields posted earlier stay in the page's form, so each click adds one more field and the
        ' alert moves on to the next missing one.
        page.Click("uxSubmit", ("uxBenAccNo", "001200002002"))
        Assert.Equal({"Enter Amount"}, page.Alerts())
        page.Click("uxSubmit", ("uxAmount", "10"))
        Assert.Equal({"Enter Remarks"}, page.Alerts())
    End Sub

    <Fact>
    Public Sub GoChecksTheBeneficiaryAccount()
        page.SwitchTo(1)
        ' The login's own selected account is refused as the beneficiary.
        page.Click("uxGoToAc", ("uxBenAccNo", "001100001001"))
        Assert.Equal({"Same Account is invalid for Fund Transfer"}, page.Alerts())
        page.Click("uxGoToAc", ("uxBenAccNo", "001200002002"))
        Assert.Equal("Ravi Kulkarni (Branch: Andheri)", page.Text("uxToAccountInfo"))
        Assert.Equal("INR", page.Text("uxGoIntraCurrency"))
        Assert.True(page.Enabled("uxSubmit"))
        ' An account of a refused type clears the info label and disables Submit again.
        page.Click("uxGoToAc", ("uxBenAccNo", "001200002003"))
        Assert.Equal({"Invalid type of account."}, page.Alerts())
        Assert.Equal("", page.Text("uxToAccountInfo"))
        Assert.False(page.Enabled("uxSubmit"))
        page.Click("uxGoToAc", ("uxBenAccNo", "001200009999"))
        Assert.Single(page.Alerts())
        Assert.False(page.Enabled("uxSubmit"))
    End Sub

    <Fact>
    Public Sub AnIntraBankRequestIsSubmittedAndTheFormReset()
        Dim amount As String = NewAmount()
        page.SwitchTo(1)
        page.Click("uxGoToAc", ("uxBenAccNo", "001100002001"))
        ' "10..5" is not a valid amount and gives one alert; the remarks stay in the form for the
        ' next click.
        page.Click("uxSubmit", ("uxAmount", "10..5"), ("uxRemarks", "rent"))
        Assert.Single(page.Alerts())
        page.Click("uxSubmit", ("uxAmount", amount))
        Dim saved As XElement = SavedRequest(Assert.Single(page.Alerts()))
        Assert.Equal({"1001", "001100002001", amount, "rent", "11", "11"},
                     {saved.@AccountId, saved.@BeneficiaryAccountNumber, saved.@Amount, saved.@RequestDetails, saved.@FromOrgElementId, saved.@ToOrgElementId})
        ' Success resets the intra-bank form: account, amount and beneficiary info are emptied,
        ' and Submit stays disabled until the next Go.
        Assert.Equal({"", "", ""}, {page.Value("uxBenAccNo"), page.Value("uxAmount"), page.Text("uxToAccountInfo")})
        Assert.False(page.Enabled("uxSubmit"))
        page.Click("uxGoToAc", ("uxBenAccNo", "001100002001"))
        page.Click("uxSubmit", ("uxAmount", amount), ("uxRemarks", "rent"))
        Assert.Equal({"Request already submitted."}, page.Alerts())
    End Sub

    <Fact>
    Public Sub CancelClearsEitherView()
        page.PostBack("uxBank", "", ("uxBank", "1"))
        ' Cancel clears the inter-bank form even with every field filled, putting the bank list
        ' back on 0.
        page.Click("uxCancelInter", ("uxBrDD", "101"), ("uxInterBenAccNo", "123"), ("uxInterAmount", "10"), ("uxInterRemark", "x"))
        Assert.Equal({"0", "", "", ""}, {page.Value("uxBank"), page.Value("uxInterBenAccNo"), page.Value("uxInterAmount"), page.Value("uxInterRemark")})
        page.SwitchTo(1)
        page.Click("uxGoToAc", ("uxBenAccNo", "001200002002"))
        page.Click("uxCancel", ("uxAmount", "10"), ("uxRemarks", "x"))
        Assert.Equal({"", "", "", ""}, {page.Value("uxBenAccNo"), page.Value("uxAmount"), page.Value("uxRemarks"), page.Text("uxToAccountInfo")})
        Assert.False(page.Enabled("uxSubmit"))
    End Sub
End Class

''' <summary>
''' The page's jobs with IFSC_SEARCH_REQUIRED switched to 1 in the stand-in's data, and back after each test.
''' </summary>
Public Class IfscModeTests
    Implements IDisposable

    Private ReadOnly page As Browser

    ''' <summary>
    ''' The data switch is turned on before signing in, so the page is loaded in IFSC mode; xUnit
    ''' builds a new instance per test, so this and Dispose run around each test.
    ''' </summary>
    Public Sub New()
        SetIfscSearch(True)
        page = Browser.SignIn()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        SetIfscSearch(False)
    End Sub

    <Fact>
    Public Sub GoChecksTheIfscCode()
        Assert.Null(page.Value("uxBank"))
        Dim cases = {("", "Enter IFSC Code."), ("HRBR00001", "Enter Valid IFSC Code."), ("ZZZZ0000999", "Enter Valid IFSC Code.")}
        For Each ifscCase In cases
            page.Click("uxGoIFSC", ("uxtxtIFSC", ifscCase.Item1))
            Assert.Equal({ifscCase.Item2}, page.Alerts())
            Assert.Equal({"", ""}, {page.Value("uxtxtIFSC"), page.Text("uxlblIFSC")})
        Next
        page.Click("uxGoIFSC", ("uxtxtIFSC", "HRBR0000102"))
        Assert.Empty(page.Alerts())
        Assert.Equal("Harbour Bank, Dadar", page.Text("uxlblIFSC"))
    End Sub

    <Fact>
    Public Sub ARequestIsSubmittedWithTheIfscCodeAndEachFieldKeptApart()
        ' Saving before any code has been looked up with Go must be refused.
        page.Click("uxSaveInter", ("uxInterBenAccNo", "123"), ("uxInterAmount", "10"), ("uxInterRemark", "x"))
        Assert.Equal({"Select IFSC Code"}, page.Alerts())
        ' A fresh amount keeps an identical request from an earlier run from tripping the repeat
        ' check.
        Dim amount As String = NewAmount()
        Dim request = {("uxtxtIFSC", "MRDN0000201"), ("uxInterBenAccNo", "990011|22"), ("uxInterAmount", amount), ("uxInterRemark", "dues | @p_IFSCCode : XX")}
        page.Click("uxGoIFSC", ("uxtxtIFSC", "MRDN0000201"))
        page.Click("uxSaveInter", request)
        Dim saved As XElement = SavedRequest(Assert.Single(page.Alerts()))
        Assert.Equal({"1001", "MRDN0000201", "990011 22", amount, "dues   @p_IFSCCode : XX", "701"},
                     {saved.@AccountId, saved.@IFSCCode, saved.@BeneficiaryAccountNumber, saved.@Amount, saved.@RequestDetails, saved.@RequestStatusId})
        ' Resending the same values must be caught as a repeat.
        page.Click("uxSaveInter", request)
        Assert.Equal({"Request already submitted."}, page.Alerts())
    End Sub

    <Fact>
    Public Sub TheIfscListLinkOpensTheListOfCodes()
        Assert.Matches("id=""ctl00_CPH_HelpDesk_uxlnkIFSC""[^>]*onclick=""javascript:openmodaldialog\(&#39;IFSCCodeList.aspx\?&#39;,&#39;&#39;\);return false;""", page.Html)
        Assert.Contains("function openmodaldialog(url, args)", page.Html)
        page.Open("IFSCCodeList.aspx?")
        Assert.Contains("<td>HRBR0000101</td><td>Harbour Bank, Colaba</td>", page.Html)
        Assert.Contains("<td>MRDN0000201</td><td>Meridian Bank, Pune Camp</td>", page.Html)
    End Sub
End Class

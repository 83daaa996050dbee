<%@ Page Title="IFSC Codes" Inherits="IFSCCodeList" AutoEventWireup="false" Theme="bank_theme1" %>
<!DOCTYPE html>
<html>
<head runat="server">
    <title>IFSC Codes</title>
</head>
<body>
    <form id="IFSCCodeListForm" runat="server">
        <fieldset>
            <legend>IFSC Codes</legend>
            <asp:GridView ID="uxIFSCGrid" runat="server" AutoGenerateColumns="False" Width="100%">
                <Columns>
                    <asp:BoundField HeaderText="IFSC Code" DataField="IFSCCode" />
                    <asp:BoundField HeaderText="Name" DataField="Name" />
                </Columns>
            </asp:GridView>
        </fieldset>
    </form>
</body>
</html>

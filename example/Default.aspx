<%@ Page Language="C#" MasterPageFile="~/Site.master" Title="Print control" %>
<%@ Register TagPrefix="ui" Namespace="ASP" Assembly="App" %>
<asp:Content ContentPlaceHolderID="CPH_HelpDesk" runat="server">
    <asp:XmlDataSource ID="Calls" runat="server" XPath="calls/call">
        <Data>
            <calls>
                <call Number="101" Subject="Printer jammed" Status="Open" />
                <call Number="102" Subject="Password reset" Status="Closed" />
                <call Number="103" Subject="New monitor" Status="Open" />
            </calls>
        </Data>
    </asp:XmlDataSource>
    <asp:GridView ID="GridView1" runat="server" DataSourceID="Calls" />
    <ui:usercontrols_ui_print_ascx runat="server" GridToPrint="GridView1" GridToPrintClientID="" />
</asp:Content>

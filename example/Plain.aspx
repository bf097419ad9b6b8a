<%@ Page Language="C#" %>
<%@ Register TagPrefix="ui" Namespace="ASP" Assembly="App" %>
<html>
<body>
    <form runat="server">
        <asp:XmlDataSource ID="Branches" runat="server" XPath="branches/branch">
            <Data>
                <branches>
                    <branch Code="B1" City="Leeds" />
                    <branch Code="B2" City="York" />
                </branches>
            </Data>
        </asp:XmlDataSource>
        <asp:GridView ID="Branches_Grid" runat="server" DataSourceID="Branches" />
        <ui:usercontrols_ui_print_ascx runat="server" GridToPrintClientID="Branches_Grid" />
    </form>
</body>
</html>

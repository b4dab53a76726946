<%@ Page Language="vb" AutoEventWireup="false" Inherits="wd02.Google1" %>
<html>
<head><meta http-equiv="Content-Type" content="text/html; charset=utf-8" /><title>Google Web 検索</title></head>
<body>
<form id="Form1" runat="server">
<asp:TextBox ID="txtSearchTerm" runat="server" />
<asp:Button ID="btnSearch" runat="server" Text="Search" />
<asp:DropDownList ID="dropPages" runat="server" AutoPostBack="True" Visible="False" />
<asp:DataGrid ID="dgrdResults" runat="server" />
</form>
</body>
</html>

<%@ Page Language="vb" AutoEventWireup="false" Inherits="wd02.Google3" %>
<html>
<head><meta http-equiv="Content-Type" content="text/html; charset=utf-8" /><title>Google と Amazon の検索</title></head>
<body>
<form id="Form1" runat="server">
<asp:TextBox ID="txtSearchTerm" runat="server" />
<asp:Button ID="btnSearch" runat="server" Text="Search" />
<asp:DropDownList ID="dropPages" runat="server" AutoPostBack="True" Visible="False" />
<table><tr><td valign="top">
<asp:DataList ID="dlstGoogle" runat="server">
<ItemTemplate><a href='<%# Eval("URL") %>'><%# Eval("Title") %></a><br /><%# Eval("Snippet") %></ItemTemplate>
</asp:DataList>
</td><td valign="top">
<asp:DataList ID="dlstAmazon" runat="server">
<ItemTemplate><img src='<%# Eval("SmallImage") %>' alt="" />
<a href='<%# Eval("AmazonURL") %>'><%# Eval("Title") %></a><br />
<%# Eval("Author") %> / <%# Eval("Publisher") %><br />
定価 <%# Eval("ListPrice") %> / Amazon価格 <%# Eval("AmazonPrice") %></ItemTemplate>
</asp:DataList>
</td></tr></table>
</form>
</body>
</html>

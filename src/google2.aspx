<%@ Page Language="vb" AutoEventWireup="false" Inherits="wd02.Google2" %>
<html>
<head><meta http-equiv="Content-Type" content="text/html; charset=utf-8" /><title>Google 詳細検索</title></head>
<body>
<form id="Form1" runat="server">
<p>1. 検索: <asp:TextBox ID="txtSearchTerm1" runat="server" />
<asp:CheckBox ID="chkJapanese" runat="server" Text="日本語のページのみ" Checked="True" />
<asp:CheckBox ID="chkSafeSearch" runat="server" Text="セーフサーチ" />
<asp:Button ID="btnSearch1" runat="server" Text="検索" /></p>
<p>2. サイト内検索: <asp:TextBox ID="txtSearchTerm2" runat="server" /> サイト: <asp:TextBox ID="txtSite2" runat="server" />
<asp:Button ID="btnSearch2" runat="server" Text="検索" /></p>
<p>3. カテゴリ検索: <asp:TextBox ID="txtSearchTerm3" runat="server" />
<asp:DropDownList ID="dropCategory3" runat="server">
<asp:ListItem Text="大学" Value="site:ac.jp" />
<asp:ListItem Text="官公庁" Value="site:go.jp" />
<asp:ListItem Text="企業" Value="site:co.jp" />
<asp:ListItem Text="団体" Value="site:or.jp" />
</asp:DropDownList>
<asp:Button ID="btnSearch3" runat="server" Text="検索" /></p>
<p>4. ファイル形式: <asp:TextBox ID="txtSearchTerm4" runat="server" />
<asp:RadioButtonList ID="radlFileType3" runat="server" RepeatDirection="Horizontal" RepeatLayout="Flow">
<asp:ListItem Text="PDF" Value="pdf" Selected="True" />
<asp:ListItem Text="Word" Value="doc" />
<asp:ListItem Text="Excel" Value="xls" />
<asp:ListItem Text="PowerPoint" Value="ppt" />
</asp:RadioButtonList>
<asp:Button ID="btnSearch4" runat="server" Text="検索" /></p>
<p>5. 最近のページ: <asp:TextBox ID="txtSearchTerm5" runat="server" />
<asp:DropDownList ID="dropDate" runat="server">
<asp:ListItem Text="1週間以内" Value="7" />
<asp:ListItem Text="1か月以内" Value="30" />
<asp:ListItem Text="3か月以内" Value="90" />
<asp:ListItem Text="1年以内" Value="365" />
</asp:DropDownList>
<asp:Button ID="btnSearch5" runat="server" Text="検索" /></p>
<p>6. 関連ページ (URL): <asp:TextBox ID="txtSearchTerm6" runat="server" />
<asp:Button ID="btnSearch6" runat="server" Text="検索" /></p>
<p>7. リンク元 (URL): <asp:TextBox ID="txtSearchTerm7" runat="server" />
<asp:Button ID="btnSearch7" runat="server" Text="検索" /></p>
<asp:DataList ID="dlstGoogle" runat="server" Visible="False">
<ItemTemplate><a href='<%# Eval("URL") %>'><%# Eval("Title") %></a><br /><%# Eval("Snippet") %></ItemTemplate>
</asp:DataList>
</form>
</body>
</html>

' Searches Google and AmazonServices.AmazonJP.SearchBooks for the same term and shows both result
' lists, with a page picker for moving through them. The number of pages comes from the first
' Google search's estimated total, and choosing a page repeats both searches for that page.
Imports System.Web.HttpUtility
Imports System

Public Class Google3
    Inherits System.Web.UI.Page
    Protected WithEvents dlstGoogle As System.Web.UI.WebControls.DataList
    Protected WithEvents dlstAmazon As System.Web.UI.WebControls.DataList

#Region " Web フォーム デザイナで生成されたコード "

    'コード エディタを使用して、変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub
    Protected WithEvents txtSearchTerm As System.Web.UI.WebControls.TextBox
    Protected WithEvents btnSearch As System.Web.UI.WebControls.Button
    Protected WithEvents dropPages As System.Web.UI.WebControls.DropDownList
    Dim designerPlaceholderDeclaration As System.Object

    Private Sub Page_Init(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: この呼び出しは、Web フォーム デザイナで必要です。
        InitializeComponent()
    End Sub

#End Region
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim objDV As DataView = GoogleServices.Google.GoogleSearch(txtSearchTerm.Text, "YOUR_GOOGLE_API_KEY", 0, 10, True, "", False, "lang_ja", "", "")
        ' A search with no rows counts 0; otherwise the estimated total is read from the first row.
        Dim intCount As Int32 = If(objDV.Count = 0, 0, CType(objDV.Item(0).Item("EstimatedTotalResultsCount"), Int32))
        dlstGoogle.DataSource = objDV
        dlstGoogle.DataBind()

        dlstAmazon.DataSource = AmazonServices.AmazonJP.SearchBooks(Nothing, Nothing, txtSearchTerm.Text, Nothing, 1)
        dlstAmazon.DataBind()

        ' This assumes ten results per page and caps the picker at ten pages. An estimate of 57
        ' gives 5 pages and 1234 gives 10. An estimate under 10 gives none, leaving the picker
        ' shown but empty.
        Dim intPages As Int32 = Int(intCount / 10)
        If intPages > 10 Then intPages = 10
        dropPages.Items.Clear()
        For i As Int32 = 1 To intPages
            dropPages.Items.Add(i.ToString)
        Next
        dropPages.Visible = True
    End Sub

    Private Sub dropPages_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dropPages.SelectedIndexChanged
        Dim intPageChoice As System.Int32 = System.Int32.Parse(dropPages.SelectedValue)
        ' Page 3 starts Google at result 20, while Amazon gets the page number itself. The term is
        ' read again from the text box, so an edit since the first search changes what is paged.
        Dim intStart As System.Int32 = (intPageChoice - 1) * 10

        dlstGoogle.DataSource = GoogleServices.Google.GoogleSearch(txtSearchTerm.Text, "YOUR_GOOGLE_API_KEY", intStart, 10, True, "", False, "lang_ja", "", "")
        dlstGoogle.DataBind()

        dlstAmazon.DataSource = AmazonServices.AmazonJP.SearchBooks(Nothing, Nothing, txtSearchTerm.Text, Nothing, intPageChoice)
        dlstAmazon.DataBind()

    End Sub
End Class

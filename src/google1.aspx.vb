' Web form that runs a Google search for the entered term, binds the hits to a grid and fills a
' drop-down of result pages; picking a page reruns the search from that page's offset.
Imports System.Web
Imports System.Web.UI.WebControls

Imports wd02.GoogleServices

Public Class Google1
    Inherits System.Web.UI.Page

#Region " Web フォーム デザイナで生成されたコード "

    'この呼び出しは Web フォーム デザイナで必要です。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    Private designerPlaceholderDeclaration As Object

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: この方法の呼び出しは、Web フォーム デザイナで必要です。
        'コード エディタを使用してこれを変更しないでください。
        InitializeComponent()
    End Sub

#End Region

    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim myDV As DataView = Google.GoogleSearch(txtSearchTerm.Text)
        ' The estimated total is repeated on every row, so the first row is enough; a search with
        ' no rows counts 0.
        Dim numItems As Integer = If(myDV.Count = 0, 0, CType(myDV.Item(0).Item("EstimatedTotalResultsCount"), Integer))
        Dim numPages As Integer

        dgrdResults.DataSource = myDV
        dgrdResults.DataBind()

        ' Ten hits per page, capped at ten pages: 57 estimated results give Int(5.7) = 5 pages,
        ' and 250 give 25, which is cut to 10.
        numPages = Int(numItems / 10)

        If numPages > 10 Then numPages = 10

        dropPages.Items.Clear()

        For i As Integer = 1 To numPages
            dropPages.Items.Add(i.ToString)
        Next
        dropPages.Visible = True
    End Sub

    Private Sub dropPages_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dropPages.SelectedIndexChanged
        Dim startIndex As Integer
        ' Page 3 maps to offset (3 - 1) * 10 = 20, which GoogleSearch turns into rows numbered
        ' from 21.
        startIndex = (Integer.Parse(dropPages.SelectedValue) - 1) * 10

        Dim myDV As DataView = Google.GoogleSearch(txtSearchTerm.Text, , startIndex)
        dgrdResults.DataSource = myDV
        dgrdResults.DataBind()
    End Sub

End Class

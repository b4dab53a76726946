' Runs web searches through GoogleServices.Google.GoogleSearch from seven search forms on one page
' and binds each result set to dlstGoogle. Each button handler builds a query from its own text
' box, often adding an operator such as site:, filetype:, daterange:, related: or link:. It then
' copies the finished query into txtSearchTerm1, so the plain search box shows it and btnSearch1
' can run it again. The date form turns the current time into a day number with g2j and subtracts
' the chosen number of days.
Imports System.Web.HttpUtility
Imports System

Public Class Google2
    Inherits System.Web.UI.Page
    Protected WithEvents dlstGoogle As System.Web.UI.WebControls.DataList
    Protected WithEvents chkSafeSearch As System.Web.UI.WebControls.CheckBox

    Private mboolFilter As Boolean = True
    Private mstrRestrict As String = ""
    ''' <summary>
    ''' Only btnSearch1 sets these two fields, from its checkboxes; a new page object is built on
    ''' every request, so their values never carry over to a later click.
    ''' </summary>
    Private mboolSafeSearch As Boolean = False
    Private mstrLanguageRestrict As String = "lang_ja"
    Private mstrInputEncoding As String = ""
    Private mstrOutputEncoding As String = ""
#Region " Web フォーム デザイナで生成されたコード "

    'コード エディタを使用して、変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub
    Protected WithEvents btnSearch7 As System.Web.UI.WebControls.Button
    Protected WithEvents txtSearchTerm7 As System.Web.UI.WebControls.TextBox
    Protected WithEvents btnSearch6 As System.Web.UI.WebControls.Button
    Protected WithEvents txtSearchTerm6 As System.Web.UI.WebControls.TextBox
    Protected WithEvents dropDate As System.Web.UI.WebControls.DropDownList
    Protected WithEvents btnSearch5 As System.Web.UI.WebControls.Button
    Protected WithEvents txtSearchTerm4 As System.Web.UI.WebControls.TextBox
    Protected WithEvents btnSearch4 As System.Web.UI.WebControls.Button
    Protected WithEvents radlFileType3 As System.Web.UI.WebControls.RadioButtonList
    Protected WithEvents txtSearchTerm2 As System.Web.UI.WebControls.TextBox
    Protected WithEvents chkJapanese As System.Web.UI.WebControls.CheckBox
    Protected WithEvents btnSearch1 As System.Web.UI.WebControls.Button
    Protected WithEvents btnSearch3 As System.Web.UI.WebControls.Button
    Protected WithEvents txtSearchTerm1 As System.Web.UI.WebControls.TextBox
    Protected WithEvents txtSite2 As System.Web.UI.WebControls.TextBox
    Protected WithEvents btnSearch2 As System.Web.UI.WebControls.Button
    Protected WithEvents txtSearchTerm3 As System.Web.UI.WebControls.TextBox
    Protected WithEvents txtSearchTerm5 As System.Web.UI.WebControls.TextBox
    Protected WithEvents dropCategory3 As System.Web.UI.WebControls.DropDownList
    Dim designerPlaceholderDeclaration As System.Object

    Private Sub Page_Init(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: この呼び出しは、Web フォーム デザイナで必要です。
        InitializeComponent()
    End Sub

#End Region

    Private Sub btnSearch1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch1.Click
        Dim strQuery As String = txtSearchTerm1.Text
        ' When this box is unchecked an empty language restriction is passed; every other handler
        ' always passes lang_ja.
        If chkJapanese.Checked = True Then
            mstrLanguageRestrict = "lang_ja"
        Else
            mstrLanguageRestrict = ""
        End If


        mboolSafeSearch = chkSafeSearch.Checked

        ' Only this handler reads the safe-search and language checkboxes; the other six pass
        ' False and lang_ja whatever the boxes show.
        dlstGoogle.DataSource = GoogleServices.Google.GoogleSearch(strQuery, "YOUR_GOOGLE_API_KEY", 0, 10, True, "", mboolSafeSearch, mstrLanguageRestrict, "", "")
        dlstGoogle.DataBind()
        dlstGoogle.Visible = True

    End Sub

    Private Sub btnSearch2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch2.Click
        Dim strQuery As String = txtSearchTerm2.Text & " site:" & txtSite2.Text
        ' Writing the built query back into the main box lets btnSearch1 rerun it; for example,
        ' "tea" with site "abc" becomes "tea site:abc".
        txtSearchTerm1.Text = strQuery
        dlstGoogle.DataSource = GoogleServices.Google.GoogleSearch(strQuery, "YOUR_GOOGLE_API_KEY", 0, 10, True, "", False, "lang_ja", "", "")
        dlstGoogle.DataBind()
        dlstGoogle.Visible = True
    End Sub

    Private Sub btnSearch3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch3.Click
        Dim strQuery As String = txtSearchTerm3.Text & " " & dropCategory3.SelectedValue
        txtSearchTerm1.Text = strQuery
        dlstGoogle.DataSource = GoogleServices.Google.GoogleSearch(strQuery, "YOUR_GOOGLE_API_KEY", 0, 10, True, "", False, "lang_ja", "", "")
        dlstGoogle.DataBind()
        dlstGoogle.Visible = True
    End Sub

    Private Sub btnSearch4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch4.Click
        ' SelectedValue is an empty string when no option is picked, so the query then ends in a
        ' bare filetype:.
        Dim strQuery As String = txtSearchTerm4.Text & " filetype:" & radlFileType3.SelectedValue
        txtSearchTerm1.Text = strQuery
        dlstGoogle.DataSource = GoogleServices.Google.GoogleSearch(strQuery, "YOUR_GOOGLE_API_KEY", 0, 10, True, "", False, "lang_ja", "", "")
        dlstGoogle.DataBind()
        dlstGoogle.Visible = True
    End Sub

    Private Sub btnSearch5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch5.Click
        ' Int32.Parse throws if the selected value is not a whole number; the value is the number
        ' of days to look back.
        Dim intChoice As Int32 = Int32.Parse(dropDate.SelectedValue)
        ' 1 January 2000 at 12:00 gives 2451545, so a choice of 7 yields
        ' daterange:2451538-2451545.
        Dim intNowDay As Int32 = g2j(Date.Now.Year, Date.Now.Month, Date.Now.Day, Date.Now.Hour, Date.Now.Minute, Date.Now.Second)
        Dim intStartDate As Int32 = intNowDay - intChoice
        Dim strStart As String = intStartDate.ToString
        Dim strEnd As String = intNowDay.ToString
        Dim strQuery As String = txtSearchTerm5.Text & " daterange:" & strStart & "-" & strEnd
        txtSearchTerm1.Text = strQuery

        dlstGoogle.DataSource = GoogleServices.Google.GoogleSearch(strQuery, "YOUR_GOOGLE_API_KEY", 0, 10, True, "", False, "lang_ja", "", "")
        dlstGoogle.DataBind()
        dlstGoogle.Visible = True

    End Sub

    Private Sub btnSearch6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch6.Click
        Dim strQuery As String = "related:" & txtSearchTerm6.Text
        txtSearchTerm1.Text = strQuery

        dlstGoogle.DataSource = GoogleServices.Google.GoogleSearch(strQuery, "YOUR_GOOGLE_API_KEY", 0, 10, True, "", False, "lang_ja", "", "")
        dlstGoogle.DataBind()
        dlstGoogle.Visible = True
    End Sub

    Private Sub btnSearch7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch7.Click
        Dim strQuery As String = "link:" & txtSearchTerm7.Text
        txtSearchTerm1.Text = strQuery

        dlstGoogle.DataSource = GoogleServices.Google.GoogleSearch(strQuery, "YOUR_GOOGLE_API_KEY", 0, 10, True, "", False, "lang_ja", "", "")
        dlstGoogle.DataBind()
        dlstGoogle.Visible = True
    End Sub


    ''' <summary>
    ''' Turns a calendar date and time into a Julian day number, truncated to an integer. Half a day
    ''' is subtracted before hr/24 is added, so the number changes at noon: 00:00 on 1 January 2000
    ''' gives 2451544 and 12:00 gives 2451545.
    ''' </summary>
    Public Function g2j( _
      ByVal yy As Integer, _
      ByVal mm As Integer, _
      ByVal dd As Integer, _
      ByVal hr As Double, _
      ByVal mn As Integer, _
      ByVal sec As Integer) As Integer

        Dim leap As Integer
        Dim c As Integer
        Dim i As Integer
        Dim ad As Integer
        Dim ip As Integer

        ' Negative years move up by one, so -1 becomes 0 and the year count has no gap at zero.
        If (yy < 0) Then
            yy += 1
        End If

        ' Minutes and seconds are folded into the hour as its fraction.
        hr = hr + (mn / 60) + (sec / 3600)

        ' For years up to 1585 leap is 0, which drops both the century correction c and the 2 in
        ' the final sum.
        leap = 1
        If (yy <= 1585) Then
            leap = 0
        End If

        i = -1 * Int(7 * (Int((mm + 9) / 12) + yy) / 4)
        ' ip and ad are the sign and size of mm - 9, so ip * Int(ad / 7) is -1 for January and
        ' February and 0 for later months, counting those two months in the previous year for the
        ' century correction.
        ip = 1
        If (mm - 9 < 0) Then
            ip = -1
        End If
        ad = mm - 9
        If (ad < 0) Then
            ad = ad * -1
        End If

        ' For 1 January 2000, c is 1999, then -Int(20 * 3 / 4) = -15, and i becomes -3500 + 30 + 1
        ' - 15 = -3484.
        c = Int(yy + (ip * Int((ad / 7))))
        c = -1 * Int((Int(c / 100) + 1) * 3 / 4)
        i = i + Int(275 * mm / 9) + dd + (leap * c)
        ' At 12:00 the -0.5 and hr/24 cancel, giving 2451545 for the example above.
        i = Int(i + 1721027 + 2 * leap + 367 * yy - 0.5 + (hr / 24))

        g2j = i

    End Function



End Class

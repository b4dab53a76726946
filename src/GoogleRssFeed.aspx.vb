' Serves an RSS feed of Google search results limited to a recent span of days. Page_Load reads
' the query and day-count parameters, turns today's date into a Julian day number with g2j, and
' builds a "daterange:" search string. It then fills a new channel element inside the document
' loaded from rssroot.xml. CreateItemEntry builds one item per result row from the shared mdoc, so
' Page_Load must create mdoc before calling it. The finished document is written to the response
' stream as UTF-8.
Imports System.ComponentModel
Imports System.Web
Imports System.Web.Services
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Xml

Public Class GoogleRssFeed
    Inherits System.Web.UI.Page
    ''' <summary>
    ''' Shared by Page_Load and CreateItemEntry, because elements must be created by the same
    ''' document they are appended to.
    ''' </summary>
    Dim mdoc As XmlDocument

#Region " Web フォーム デザイナで生成されたコード "

    'この呼び出しは、Web フォーム デザイナで必要です。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    Private designerPlaceholderDeclaration As System.Object

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'この呼び出しは、Web フォーム デザイナで必要です。
        InitializeComponent()
    End Sub

#End Region

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strQuery As String
        Dim strDaysBack As String
        strQuery = Request.Params("q")
        strDaysBack = Request.Params("d")

        If strQuery Is Nothing Then
            strQuery = "rss"
        End If

        If strDaysBack Is Nothing Then
            strDaysBack = "7"
        End If

        Dim intDaysBack As Integer
        ' A non-numeric "d" makes Integer.Parse throw a FormatException, so the page fails before
        ' any output is written.
        intDaysBack = Integer.Parse(strDaysBack)

        Dim curJulianDate As Integer = g2j(DateTime.Now.Year, DateTime.Now.Month, DateTime.Now.Day, DateTime.Now.Hour, DateTime.Now.Minute, DateTime.Now.Second)

        Dim startString As String
        Dim endString As String
        ' The daterange operator works in whole Julian days, so the window is plain subtraction;
        ' for example, day 2453700 with d=7 gives "rss daterange:2453693-2453700".
        startString = CType(curJulianDate - intDaysBack, String)
        endString = CType(curJulianDate, String)

        Dim searchArgs As String
        searchArgs = strQuery & " daterange:" & startString & "-" & endString

        Dim tw As XmlTextWriter = New XmlTextWriter(Response.OutputStream, System.Text.Encoding.UTF8)


        mdoc = New XmlDocument()
        'Load root document
        mdoc.Load(Server.MapPath("rssroot.xml"))

        Dim rootel As XmlElement = mdoc.DocumentElement
        Dim channel As XmlElement
        channel = mdoc.CreateElement("channel")

        Dim val As XmlElement
        val = mdoc.CreateElement("title")
        val.InnerText = String.Format("Google Search Criteria ({0})", searchArgs)
        channel.AppendChild(val)

        val = mdoc.CreateElement("link")
        val.InnerText = "http://www.sample-host.example/rss/google/GoogleRssFeed.aspx"
        channel.AppendChild(val)

        val = mdoc.CreateElement("description")
        val.InnerText = "このRSSでは、グーグルで検索した結果を提供しています。"
        channel.AppendChild(val)

        val = mdoc.CreateElement("language")
        val.InnerText = "ja-JP"
        channel.AppendChild(val)

        Dim resultSet As DataView
        resultSet = GoogleServices.Google.GoogleSearch(searchArgs, "YOUR_GOOGLE_API_KEY", 0, 10, True, "", False, "lang_ja", "", "")
        Dim i As Integer
        ' Each result row becomes one item; an empty result leaves a channel with only its header
        ' elements.
        For i = 0 To resultSet.Count - 1
            channel.AppendChild(CreateItemEntry(resultSet(i)))
        Next

        ' The channel is attached only after all items are added, and Save then writes the
        ' document to the response.
        rootel.AppendChild(channel)
        mdoc.Save(tw)

    End Sub

    ''' <summary>
    ''' The URL fills the link and author and is appended to the description after "; ". pubDate is
    ''' the current UTC time in RFC 1123 form, not a date from the result.
    ''' </summary>
    Function CreateItemEntry(ByVal drv As DataRowView) As XmlElement
        Dim val As XmlElement
        Dim desc As XmlElement
        Dim link As XmlElement
        Dim author As XmlElement
        Dim pubDate As XmlElement

        val = mdoc.CreateElement("item")
        Dim title As XmlElement
        title = mdoc.CreateElement("title")
        desc = mdoc.CreateElement("description")
        link = mdoc.CreateElement("link")
        author = mdoc.CreateElement("author")
        pubDate = mdoc.CreateElement("pubDate")

        title.InnerText = drv("title")
        val.AppendChild(title)

        desc.InnerText = drv("snippet") & "; " & drv("URL")
        val.AppendChild(desc)

        link.InnerText = drv("URL")
        val.AppendChild(link)

        author.InnerText = drv("URL")
        val.AppendChild(author)

        pubDate.InnerText = DateTime.UtcNow.ToString("r")
        val.AppendChild(pubDate)

        Return val
    End Function

    ''' <summary>
    ''' Integer "/" yields a Double here, so each Int floors it. Option Strict Off lets the results
    ''' fall back to Integer.
    ''' </summary>
    Function g2j(ByVal yy As Integer, ByVal mm As Integer, ByVal dd As Integer, ByVal hr As Double, ByVal mn As Integer, ByVal sec As Integer) As Integer
        Dim First, jy, jm, jd, k, alfa As Integer

        ' There is no year zero, so a negative year is shifted by one.
        If yy < 0 Then
            yy = yy + 1
        End If

        hr = hr + (mn / 60) + (sec / 3600)
        First = 1
        ' Up to 1585, First is 0, which removes the century correction jm and the 2*First term.
        If yy <= 1585 Then
            First = 0
        End If
        ' Int((mm+9)/12) is 0 for January and February and 1 otherwise, which counts those months
        ' with the previous year for leap days.
        jy = (-1) * Int(7 * (Int((mm + 9) / 12) + yy) / 4)
        k = 1
        If mm - 9 < 0 Then
            k = -1
        End If
        alfa = mm - 9
        If alfa < 0 Then
            alfa = alfa * (-1)
        End If
        jm = Int(yy + k * Int(alfa / 7))
        ' Subtracts three quarters of (century + 1).
        jm = (-1) * Int((Int(jm / 100) + 1) * 3 / 4)
        jd = jy + Int(275 * mm / 9) + dd + (First * jm)
        ' Julian days begin at noon, hence the half-day offset; it and the hour fraction are added
        ' before the whole day number is taken.
        jd = Int(jd + 1721027 + 2 * First + 367 * yy - 0.5 + hr / 24)

        Return jd

    End Function



End Class

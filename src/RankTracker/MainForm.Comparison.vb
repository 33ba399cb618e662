' Part of MainForm that compares search results for the keyword row selected in
' ComparisonKeywordGrid. SearchGoogle and SearchYahoo build a query from that row, fetch a results
' page through the configured proxy, and scrape up to five result URLs into a caller's dictionary
' keyed by rank from 1. Selecting a site in ComparisonSiteGrid hides keyword rows with another id
' and selects the first match, which sets the row those searches read. When ComparisonBrowser
' finishes a page, the page's date, title and text are stored once per _isInitialized reset. A
' timer tick clears the visible ResultsGrid values, starts a search and schedules the next tick,
' unless _isBusy2 is set.
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Web
Namespace RankTracker
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears results and then fills it with keys 1 to n in page order, so a caller reads rank k as
    ''' results(k); a request or parse failure leaves the entries added before it.
    ''' </summary>
    Private Sub SearchGoogle(ByRef results As Dictionary(Of Integer, PageResult))
        Dim parts() As String
        Dim enc As Encoding
        Dim html As String
        Dim index As Integer
        Dim keywords As String
        Dim proxy As WebProxy
        Dim request As WebRequest
        Dim response As WebResponse
        Dim rowIndex As Integer
        Dim reader As StreamReader
        Dim responseStream As Stream
        Dim url As String = ""
        Dim chunk As String
        Dim words() As String
        Dim query As String = ""

        results.Clear()
        ' Needs a selected row in ComparisonKeywordGrid whose third cell holds the keywords; with no selection,
        ' SelectedRows(0) throws.
        rowIndex = ComparisonKeywordGrid.SelectedRows(0).Index
        keywords = ComparisonKeywordGrid.Rows(rowIndex).Cells(2).Value.ToString()
        ' Words are split on single spaces only, so "red  shoes" gives an empty middle word and
        ' the query "red++shoes".
        words = Split(keywords, " ")
        Dim word As String
        Dim page As PageResult
        For Each word In words
            query = query & HttpUtility.UrlEncode(word) & "+"
        Next
        ' Mid drops the trailing "+": "a b" becomes "a+b+" and then "a+b"; an empty keyword cell
        ' gives "+" and then an empty query.
        query = Mid(query, 1, query.Length - 1)
        url = "http://www.google.co.jp/search?num=10&hl=ja&q=" & query
        ' The response body is decoded as Shift_JIS; a page in another encoding would scrape
        ' garbled text.
        enc = Encoding.GetEncoding("Shift_JIS")
        request = WebRequest.Create(url)
        ' ProxyMode "2" bypasses any proxy, "3" uses ProxyHost:ProxyPort, and any other value
        ' keeps WebRequest's default proxy.
        If ProxyMode = "2" Then
            request.Proxy = Nothing
        ElseIf ProxyMode = "3" Then
            proxy = New WebProxy(ProxyHost & ":" & ProxyPort)
            request.Proxy = proxy
        End If
        ' GetResponse raises a WebException on network or HTTP errors; nothing here catches it, so
        ' it reaches the caller with results already cleared.
        response = request.GetResponse()
        responseStream = response.GetResponseStream()
        reader = New StreamReader(responseStream, enc)
        html = reader.ReadToEnd()
        reader.Close()
        responseStream.Close()
        response.Close()
        parts = Split(html, "<h3 class=""r")
        ' parts(0) holds the page text before the first result heading, so reading starts at 1; a
        ' page with fewer than five headings gives as many results as it has.
        For index = 1 To Math.Min(5, UBound(parts))
            page = New PageResult
            chunk = parts(index)
            chunk = chunk.Substring(0, chunk.IndexOf("</a>"))
            chunk = chunk.Substring(chunk.IndexOf("<a href="""))
            chunk = chunk.Substring(0, chunk.IndexOf(">"))
            chunk = chunk.Substring(chunk.IndexOf("""") + 1)
            chunk = chunk.Substring(0, chunk.IndexOf(""""))
            page.Url = chunk
            results.Add(index, page)
        Next
    End Sub

    ''' <summary>
    ''' Works like SearchGoogle but decodes the page as UTF-8 and reads results only from the first
    ''' &lt;ol&gt; list.
    ''' </summary>
    Private Sub SearchYahoo(ByRef results As Dictionary(Of Integer, PageResult))
        Dim parts() As String
        Dim enc As Encoding
        Dim html As String
        Dim index As Integer
        Dim keywords As String
        Dim proxy As WebProxy
        Dim request As WebRequest
        Dim response As WebResponse
        Dim rowIndex As Integer
        Dim reader As StreamReader
        Dim responseStream As Stream
        Dim chunk As String
        Dim words() As String
        Dim query As String
        Dim url As String = ""

        query = ""
        results.Clear()
        rowIndex = ComparisonKeywordGrid.SelectedRows(0).Index
        keywords = ComparisonKeywordGrid.Rows(rowIndex).Cells(2).Value.ToString()
        words = Split(keywords, " ")
        Dim word As String
        Dim page As PageResult
        For Each word In words
            query = query & HttpUtility.UrlEncode(word) & "+"
        Next
        query = Mid(query, 1, query.Length - 1)
        url = "http://search.yahoo.co.jp/search?n=10&p=" & query
        enc = Encoding.GetEncoding("UTF-8")
        request = WebRequest.Create(url)
        If ProxyMode = "2" Then
            request.Proxy = Nothing
        ElseIf ProxyMode = "3" Then
            proxy = New WebProxy(ProxyHost & ":" & ProxyPort)
            request.Proxy = proxy
        End If
        response = request.GetResponse()
        responseStream = response.GetResponseStream()
        reader = New StreamReader(responseStream, enc)
        html = reader.ReadToEnd()
        reader.Close()
        responseStream.Close()
        response.Close()
        chunk = html.Substring(0, html.IndexOf("<ol>"))
        ' After this line html starts with "<ol>", so the IndexOf("<ol>") subtracted below is 0
        ' and the cut keeps everything up to just before "</ol>". With no "<ol>" on the page, the
        ' line above already throws.
        html = html.Substring(html.IndexOf("<ol>"))
        html = html.Substring(0, html.IndexOf("</ol>") - html.IndexOf("<ol>"))
        ' parts(0) is the "<ol>" prefix, so the loop below starts at 1 and reads up to five "<li>"
        ' entries.
        parts = Split(html, "<li>")
        For index = 1 To Math.Min(5, UBound(parts))
            page = New PageResult
            chunk = parts(index)
            chunk = chunk.Substring(0, chunk.IndexOf("</a>"))
            chunk = chunk.Substring(chunk.IndexOf("<a href="""))
            chunk = chunk.Substring(0, chunk.IndexOf(">"))
            chunk = chunk.Substring(chunk.IndexOf("""") + 1)
            chunk = chunk.Substring(0, chunk.IndexOf(""""))
            page.Url = chunk
            results.Add(index, page)
        Next
    End Sub

    Private Sub OnComparisonSiteSelected(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComparisonSiteGrid.SelectionChanged
        ' SelectionChanged also fires when the selection is emptied (under Mono at each click on
        ' another row, before the new row is selected), and then there is nothing to show.
        If ComparisonSiteGrid.SelectedRows.Count = 0 Then Exit Sub
        ' Column 0 of the selected site row must convert with CInt; a non-numeric value throws
        ' here.
        ShowRowsMatching(CInt(ComparisonSiteGrid.SelectedRows(0).Cells(0).Value))
    End Sub

    ''' <summary>
    ''' With no matching row, every keyword row is hidden and none is newly selected.
    ''' </summary>
    Private Sub ShowRowsMatching(ByVal id As Integer)
        Dim selectedFirst As Boolean = False
        Dim row As System.Windows.Forms.DataGridViewRow
        For Each row In ComparisonKeywordGrid.Rows
            ' Column 1 of ComparisonKeywordGrid holds the id that column 0 of ComparisonSiteGrid shows; unmatched
            ' rows are hidden, not removed.
            If CInt(row.Cells(1).Value) = id Then
                row.Visible = True
                If Not selectedFirst Then
                    row.Selected = True
                    selectedFirst = True
                End If
            Else
                row.Visible = False
            End If
        Next
    End Sub

    Private Sub OnComparisonPageCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles ComparisonBrowser.DocumentCompleted
        ' DocumentCompleted can fire more than once per navigation; the flag keeps only the first
        ' completion after _isInitialized is cleared.
        If Not _isInitialized Then
            ' Mono's HtmlDocument.DomDocument always throws (it has no mshtml), so the page's
            ' document.lastModified is read through the page's script engine instead.
            _currentPage.LastModified = CStr(ComparisonBrowser.Document.InvokeScript("eval", New Object() {"document.lastModified"}))
            _currentPage.DocumentTitle = ComparisonBrowser.DocumentTitle
            ' InnerText keeps the body's text without its markup, so _pageHtml holds plain page
            ' text.
            _pageHtml = ComparisonBrowser.Document.Body.InnerText
            _isInitialized = True
        End If
    End Sub

    ''' <summary>
    ''' Runs on every AutoSearchTimer tick and skips the tick while _isBusy2 is set.
    ''' </summary>
    Private Sub OnAutoSearchTick(ByVal sender As Object, ByVal e As System.EventArgs) Handles AutoSearchTimer.Tick
        ' Every exception is swallowed so the timer keeps ticking, but a throw from BeginSearch
        ' skips ScheduleAutoSearch for this tick.
        Try
            If Not _isBusy2 Then
                _closeRequested = False
                ' Old values are cleared before the search starts so that new results are not
                ' mixed with stale ones.
                ClearVisibleRows(ClearButton, System.EventArgs.Empty)
                BeginSearch(SearchButton, System.EventArgs.Empty)
                ScheduleAutoSearch()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Only visible rows are cleared, and columns 0 to 4, 6, 10, 14, 18, 22 and 26 keep their
    ''' values; every other column from 5 to 28 is set to an empty string.
    ''' </summary>
    Private Sub ClearVisibleRows(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClearButton.Click
        Dim row As System.Windows.Forms.DataGridViewRow
        For Each row In ResultsGrid.Rows
            If row.Visible Then
                row.Cells(5).Value = ""
                row.Cells(7).Value = ""
                row.Cells(8).Value = ""
                row.Cells(9).Value = ""
                row.Cells(11).Value = ""
                row.Cells(12).Value = ""
                row.Cells(13).Value = ""
                row.Cells(15).Value = ""
                row.Cells(16).Value = ""
                row.Cells(17).Value = ""
                row.Cells(19).Value = ""
                row.Cells(20).Value = ""
                row.Cells(21).Value = ""
                row.Cells(23).Value = ""
                row.Cells(24).Value = ""
                row.Cells(25).Value = ""
                row.Cells(27).Value = ""
                row.Cells(28).Value = ""
            End If
        Next
    End Sub

    ''' <summary>
    ''' One keyword-and-site pair with rank, previous rank, count and result page for each of six
    ''' engines, all held as strings.
    ''' </summary>
    Private Class RankQuery
        Public WordId As String
        Public SiteId As String
        Public Keyword As String
        Public GoogleRank As String
        Public GooglePrevious As String
        Public GoogleCount As String
        Public GoogleResultPage As String
        Public YahooRank As String
        Public YahooPrevious As String
        Public YahooCount As String
        Public YahooResultPage As String
        Public BingRank As String
        Public BingPrevious As String
        Public BingCount As String
        Public BingResultPage As String
        Public BaiduRank As String
        Public BaiduPrevious As String
        Public BaiduCount As String
        Public BaiduResultPage As String
        Public GoogleMobileRank As String
        Public GoogleMobilePrevious As String
        Public GoogleMobileCount As String
        Public GoogleMobileResultPage As String
        Public YahooMobileRank As String
        Public YahooMobilePrevious As String
        Public YahooMobileCount As String
        Public YahooMobileResultPage As String
    End Class

    ''' <summary>
    ''' One search result or visited page; SearchGoogle and SearchYahoo fill only Url.
    ''' </summary>
    Private Class PageResult
        Public Url As String
        Public DocumentTitle As String
        Public Summary As String
        Public Snippet As String
        Public Domain As String
        Public Breadcrumb As String
        Public Language As String
        Public CachedCopyUrl As String
        Public Rank As String
        Public LastModified As String
        Public Notes As String
    End Class

    ''' <summary>
    ''' A word with its occurrence count and part of speech.
    ''' </summary>
    Private Class WordStat
        Public Word As String
        Public Count As Integer
        Public PartOfSpeech As String
    End Class
End Class
End Namespace

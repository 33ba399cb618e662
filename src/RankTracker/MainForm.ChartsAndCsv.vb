' Adds rank-history charting, keyword-suggestion lookup, result-grid column toggles, CSV export
' and per-engine rank fetching to the main form. History lives in per-keyword XML files in a Data
' folder beside the executable. Each child element there carries a D date and optional rank
' attributes G, Y, B, H, GM and YM. BuildHistorySeries plots these, and ExportHistoryCsv writes
' them out one day per row. Suggestions flow from SearchKeyword through a SuggestionBrowser
' navigation into ParseSearchResults, which fills SuggestionGrid, _suggestionCache and HistoryGrid
' while _suggestionPending keeps ShowSelectedKeyword quiet. FetchAllEngines runs each enabled
' engine in a fixed order, and UpdateEngineCells copies each result from _currentQuery into
' _currentRow.
Imports System.IO
Imports System.Text
Imports System.Web
Imports System.Xml

Namespace RankTracker
Partial Public Class MainForm
    Inherits Form

#Region " 追加機能 "

    ''' <summary>
    ''' Reads Data\&lt;p_keyword&gt;.xml. Each child element needs a D attribute that CDate accepts,
    ''' and may carry an integer rank attribute per engine. When the file is missing, this returns
    ''' p_series untouched. All six series are built, but only the one for the
    ''' checked radio button is added. With none checked, p_series comes back unchanged.
    ''' </summary>
    Private Function BuildHistorySeries(ByRef p_series As dotnetCHARTING.WinForms.SeriesCollection, ByVal p_keyword As String, ByVal p_name As String) As dotnetCHARTING.WinForms.SeriesCollection

        ' The keyword becomes part of a file name, so it can only name a history file if it is
        ' valid in a path.
        Dim _file_path As String = Application.StartupPath & "\Data\" & p_keyword & ".xml"
        ' Each total first holds the raw rank read from one attribute and then its inverted plot
        ' value. -1 marks an attribute that is absent.
        Dim _g_total As Integer
        Dim _y_total As Integer
        Dim _b_total As Integer
        Dim _h_total As Integer
        Dim _gm_total As Integer
        Dim _ym_total As Integer

        Dim _g_series As dotnetCHARTING.WinForms.Series
        Dim _y_series As dotnetCHARTING.WinForms.Series
        Dim _b_series As dotnetCHARTING.WinForms.Series
        Dim _h_series As dotnetCHARTING.WinForms.Series
        Dim _gm_series As dotnetCHARTING.WinForms.Series
        Dim _ym_series As dotnetCHARTING.WinForms.Series
        Dim _date_str As String

        Dim _m_s_g_element As dotnetCHARTING.WinForms.Element
        Dim _m_s_y_element As dotnetCHARTING.WinForms.Element
        Dim _m_s_b_element As dotnetCHARTING.WinForms.Element
        Dim _m_s_h_element As dotnetCHARTING.WinForms.Element
        Dim _m_s_gm_element As dotnetCHARTING.WinForms.Element
        Dim _m_s_ym_element As dotnetCHARTING.WinForms.Element

        Dim _xml_doc As New XmlDocument

        Dim _xml_element As XmlElement

        ' A keyword with no history file adds nothing to the chart and raises no error.
        If Not System.IO.File.Exists(_file_path) Then
            Return p_series
        End If

        ' With no resolver, the load does not fetch external DTDs or entities referenced by the
        ' file.
        _xml_doc.XmlResolver = Nothing
        _xml_doc.Load(_file_path)

        _g_series = New dotnetCHARTING.WinForms.Series
        _y_series = New dotnetCHARTING.WinForms.Series

        _b_series = New dotnetCHARTING.WinForms.Series
        _h_series = New dotnetCHARTING.WinForms.Series
        _gm_series = New dotnetCHARTING.WinForms.Series
        _ym_series = New dotnetCHARTING.WinForms.Series

        ' Every series gets the same name, and the legend shows it through the %Name entry set in
        ' ConfigureChart2.
        _g_series.Name = p_name
        _y_series.Name = p_name

        _b_series.Name = p_name
        _h_series.Name = p_name
        _gm_series.Name = p_name
        _ym_series.Name = p_name

        _xml_element = _xml_doc.DocumentElement

        ' For Each casts each child node to XmlElement, so a comment or text node among the
        ' children throws InvalidCastException.
        For Each i_xmlNode As XmlElement In _xml_element.ChildNodes

            _date_str = i_xmlNode.Attributes("D").Value

            ' An absent attribute gives -1. A present one goes through CInt, which throws on text
            ' that is not a number, and that ends the whole build.
            If i_xmlNode.Attributes("G") Is Nothing Then
                _g_total = -1
            Else
                _g_total = CInt(i_xmlNode.Attributes("G").Value)
            End If

            If i_xmlNode.Attributes("Y") Is Nothing Then
                _y_total = -1
            Else
                _y_total = CInt(i_xmlNode.Attributes("Y").Value)
            End If

            If i_xmlNode.Attributes("B") Is Nothing Then
                _b_total = -1
            Else
                _b_total = CInt(i_xmlNode.Attributes("B").Value)
            End If

            If i_xmlNode.Attributes("H") Is Nothing Then
                _h_total = -1
            Else
                _h_total = CInt(i_xmlNode.Attributes("H").Value)
            End If

            If i_xmlNode.Attributes("GM") Is Nothing Then
                _gm_total = -1
            Else
                _gm_total = CInt(i_xmlNode.Attributes("GM").Value)
            End If

            If i_xmlNode.Attributes("YM") Is Nothing Then
                _ym_total = -1
            Else
                _ym_total = CInt(i_xmlNode.Attributes("YM").Value)
            End If

            ' Ranks are inverted so that better ranks plot higher. Rank 3 gives 97 and rank 100
            ' gives 0. Rank 120 gives -20, which is clamped to 0. A missing value skips the first
            ' test as -1 and is then clamped to 0 by the second, so "no data" and "rank 100 or
            ' worse" plot alike.
            If _g_total <> -1 Then _g_total = 100 - _g_total
            If _g_total < 0 Then _g_total = 0

            If _y_total <> -1 Then _y_total = 100 - _y_total
            If _y_total < 0 Then _y_total = 0

            If _b_total <> -1 Then _b_total = 100 - _b_total
            If _b_total < 0 Then _b_total = 0

            If _h_total <> -1 Then _h_total = 100 - _h_total
            If _h_total < 0 Then _h_total = 0

            If _gm_total <> -1 Then _gm_total = 100 - _gm_total
            If _gm_total < 0 Then _gm_total = 0

            If _ym_total <> -1 Then _ym_total = 100 - _ym_total
            If _ym_total < 0 Then _ym_total = 0

            ' Fresh elements are made on each pass, one per series per record, so all six series
            ' end with the same number of points on the same dates.
            _m_s_g_element = New dotnetCHARTING.WinForms.Element
            _m_s_y_element = New dotnetCHARTING.WinForms.Element

            _m_s_b_element = New dotnetCHARTING.WinForms.Element
            _m_s_h_element = New dotnetCHARTING.WinForms.Element
            _m_s_gm_element = New dotnetCHARTING.WinForms.Element
            _m_s_ym_element = New dotnetCHARTING.WinForms.Element

            _m_s_g_element.YValue = _g_total
            ' CDate parses the D text with the current culture, and it does so six times per
            ' record. Text it cannot read throws InvalidCastException.
            _m_s_g_element.XDateTime = CDate(_date_str)
            _g_series.Elements.Add(_m_s_g_element)

            _m_s_y_element.YValue = _y_total
            _m_s_y_element.XDateTime = CDate(_date_str)
            _y_series.Elements.Add(_m_s_y_element)

            _m_s_b_element.YValue = _b_total
            _m_s_b_element.XDateTime = CDate(_date_str)
            _b_series.Elements.Add(_m_s_b_element)

            _m_s_h_element.YValue = _h_total
            _m_s_h_element.XDateTime = CDate(_date_str)
            _h_series.Elements.Add(_m_s_h_element)

            _m_s_gm_element.YValue = _gm_total
            _m_s_gm_element.XDateTime = CDate(_date_str)
            _gm_series.Elements.Add(_m_s_gm_element)

            _m_s_ym_element.YValue = _ym_total
            _m_s_ym_element.XDateTime = CDate(_date_str)
            _ym_series.Elements.Add(_m_s_ym_element)

        Next

        ' Only the first checked radio button in this order counts. ConfigureChart2 tests the
        ' buttons in the same order, so the title always matches the plotted series.
        If Me.GoogleRadio.Checked Then

            p_series.Add(_g_series)
        ElseIf Me.YahooRadio.Checked Then

            p_series.Add(_y_series)
        ElseIf Me.BingRadio.Checked Then

            p_series.Add(_b_series)
        ElseIf Me.BaiduRadio.Checked Then

            p_series.Add(_h_series)
        ElseIf Me.GoogleMobileRadio.Checked Then

            p_series.Add(_gm_series)
        ElseIf Me.YahooMobileRadio.Checked Then

            p_series.Add(_ym_series)
        End If

        Return p_series
    End Function

    ''' <summary>
    ''' Sets the look of the history chart: a combo chart of spline series over a day-based time
    ''' axis, with labels that undo the rank inversion done in BuildHistorySeries.
    ''' </summary>
    Private Sub ConfigureChart2(ByRef p_chart As dotnetCHARTING.WinForms.Chart)
        With p_chart
            .Type = dotnetCHARTING.WinForms.ChartType.Combo
            ' This is a relative folder name, so it resolves against the process's current
            ' directory, not the executable's folder.
            .TempDirectory = "temp"
            .Debug = True
            .Use3D = False

            ' If no engine button is checked, Title keeps whatever value it already had.
            If Me.GoogleRadio.Checked Then

                .Title = "Google"
            ElseIf Me.YahooRadio.Checked Then

                .Title = "Yahoo"
            ElseIf Me.BingRadio.Checked Then

                .Title = "Bing"
            ElseIf Me.BaiduRadio.Checked Then

                .Title = "Baidu"
            ElseIf Me.GoogleMobileRadio.Checked Then

                .Title = "Googleモバイル"
            ElseIf Me.YahooMobileRadio.Checked Then

                .Title = "Yahooモバイル"
            End If


            .XAxis.Label.Text = ""
            .YAxis.Label.Text = ""

            .DefaultSeries.Type = dotnetCHARTING.WinForms.SeriesType.Spline
            .DefaultSeries.Line.Width = 2

            ' The X axis steps in days. On the Y axis, Interval and MinimumInterval of 1 keep the
            ' ticks on whole rank steps.
            .XAxis.TimeInterval = dotnetCHARTING.WinForms.TimeInterval.Days
            .YAxis.Interval = 1
            .YAxis.MinimumInterval = 1
            .DefaultElement.Marker.Visible = False
            .DefaultElement.SmartLabel.Font = New Font("", 10, FontStyle.Bold)
            ' The label expression reverses the 100-minus-rank plotting. A point plotted at 97 is
            ' labelled 3, and a point plotted at 0 (no data or rank 100 and worse) is labelled
            ' 100.
            .DefaultElement.SmartLabel.Text = "<100-%YValue>"
            .DefaultElement.ToolTip = "<100-%YValue>"

            .LegendBox.Visible = True

            .DefaultElement.ToolTip = "<100-%YValue>"

            .XAxis.TimeScaleLabels.RangeIntervals.Add(dotnetCHARTING.WinForms.TimeInterval.Weeks)
            .XAxis.TimeScaleLabels.Mode = dotnetCHARTING.WinForms.TimeScaleLabelMode.Smart

            ' Legend entries show only the series name, with a blank value column.
            .LegendBox.DefaultEntry.Value = ""
            .LegendBox.DefaultEntry.Name = "%Name"

            .PriceArea.Background.Color = Color.WhiteSmoke

            .ChartAreaLayout.Mode = dotnetCHARTING.WinForms.ChartAreaLayoutMode.Manual
            .TitleBox.Position = dotnetCHARTING.WinForms.TitleBoxPosition.TopMiddle
            .TitleBox.Background.ShadingEffectMode = dotnetCHARTING.WinForms.ShadingEffectMode.Five

        End With
    End Sub

    ''' <summary>
    ''' Any tab change on SecondaryTabs snaps back to the first tab until _closeRequested becomes
    ''' True, which only LockSelection does here. After that the tabs move freely.
    ''' </summary>
    Private Sub ResetSelectorIndex(ByVal sender As Object, ByVal e As System.EventArgs) Handles SecondaryTabs.SelectedIndexChanged
        If Me._closeRequested <> True Then
            Me.SecondaryTabs.SelectedIndex = 0
        End If

    End Sub

    Private Sub SearchKeyword(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SuggestButton.Click
        Dim _row As DataGridViewRow
        Dim _keyword As String = ""
        Dim _keyword_t As String
        Dim _words() As String
        Dim _add_flg As Boolean
        Dim _url As String = ""
        ' Splits on single spaces. Two spaces in a row give an empty word, which encodes to
        ' nothing and leaves "++" in the query, so "seo  tool" becomes "seo++tool".
        _words = Split(Me.SuggestKeywordTextBox.Text.Trim, " ")

        _add_flg = True

        ' Only requests actually sent count toward the 50. Keywords already in HistoryGrid are
        ' served from _suggestionCache and are not counted.
        If Me._clickCount >= 50 Then
            MsgBox("この機能には使用回数制限があります。")
            Exit Sub
        End If

        If Me.SuggestKeywordTextBox.Text.Trim = "" Then
            MsgBox("キーワードを入力してください。")
            Exit Sub
        End If


        ' _suggestionPending stays True until ParseSearchResults finishes. While the request is pending
        ' and the new row is added, ShowSelectedKeyword ignores selection changes.
        Me._suggestionPending = True

        ' Compares each row's first cell with the trimmed input. A match means a request for this
        ' text has already completed and its suggestions are in _suggestionCache.
        For Each _row In Me.HistoryGrid.Rows
            If _row.Cells(0).Value = Me.SuggestKeywordTextBox.Text.Trim Then
                _add_flg = False
                Exit For
            End If
        Next

        ' The cached path sends no request and does not count toward the limit. It clears the
        ' pending flag at once because no DocumentCompleted will follow.
        If _add_flg = False Then
            Me.ShowCachedKeyword(Me.SuggestKeywordTextBox.Text.Trim)
            Me._suggestionPending = False
            Exit Sub
        End If

        ' Each word is URL-encoded on its own and followed by "+". For example, "seo tool" becomes
        ' "seo+tool+". HttpUtility.UrlEncode encodes non-ASCII text as UTF-8 percent escapes.
        For Each _keyword_t In _words
            _keyword = _keyword & HttpUtility.UrlEncode(_keyword_t) & "+"
        Next

        ' Mid is 1-based, so this keeps every character but the trailing "+". The input was
        ' checked as non-empty above, so there is at least one word.
        _keyword = Mid(_keyword, 1, _keyword.Length - 1)

        _url = "http://search.yahooapis.jp/AssistSearchService/V1/webunitSearch?appid=YOUR_APP_ID&results=100&query=" & _keyword

        ' The count rises before Navigate is called, so a request that later fails still counts
        ' toward the 50.
        _clickCount = _clickCount + 1
        ' Navigate returns immediately. The response is handled in ParseSearchResults when
        ' DocumentCompleted fires.
        SuggestionBrowser.Navigate(_url)
    End Sub

    ''' <summary>
    ''' Reads the loaded page's body as plain text and searches it for literal &lt;Result&gt; and
    ''' &lt;/Result&gt; markers rather than parsing it as XML.
    ''' </summary>
    Private Sub ParseSearchResults(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles SuggestionBrowser.DocumentCompleted
        Dim _html_body As String
        Dim _row As DataGridViewRow
        Dim _row_count As Integer
        Dim _keywords As List(Of String)
        _html_body = Me.SuggestionBrowser.Document.Body.InnerText
        _row_count = 0
        _keywords = New List(Of String)

        ' The grid is cleared even when the response holds no markers, so an empty or unexpected
        ' page leaves it empty.
        Me.SuggestionGrid.Rows.Clear()

        ' Example: "a<Result>x</Result><Result>y</Result>z" is cut from the first <Result> to the
        ' end of the last </Result> (+9 is that tag's length), giving
        ' "<Result>x</Result><Result>y</Result>". Removing the opening tags and turning closing
        ' tags into "|" gives "x|y|". The split then yields "x", "y" and an empty string, which is
        ' dropped.
        If _html_body.IndexOf("<Result>") > -1 Then
            _html_body = _html_body.Substring(_html_body.IndexOf("<Result>"))
            _html_body = _html_body.Substring(0, _html_body.LastIndexOf("</Result>") + 9)
            _html_body = _html_body.Replace("<Result>", "")
            _html_body = _html_body.Replace("</Result>", "|")
            Dim _keywords_t As String = _html_body
            Dim _divide_chr() As Char
            Dim _return_string As String
            ReDim _divide_chr(0)
            _divide_chr(0) = "|"c
            ' A suggestion that itself contains "|" is split into separate rows.
            For Each _return_string In _keywords_t.Split(_divide_chr)
                _return_string = _return_string.Trim
                If _return_string <> "" Then
                    ' Rows.Add returns the new row's index, which is used to fetch the row. Cell 0
                    ' gets a running number from 1, and cell 1 gets the suggestion text.
                    _row = Me.SuggestionGrid.Rows(Me.SuggestionGrid.Rows.Add(New DataGridViewRow))
                    _row_count = _row_count + 1
                    _row.Cells(0).Value = _row_count
                    _row.Cells(1).Value = _return_string
                    _keywords.Add(_return_string)
                End If
            Next
        End If
        ' Hashtable.Add throws if the key already exists. SearchKeyword only sends a request for
        ' text not yet in HistoryGrid, which keeps one table entry per grid row. The key is the
        ' text box's trimmed text at the moment the page completes. An empty suggestion list is
        ' still stored and listed.
        Me._suggestionCache.Add(Me.SuggestKeywordTextBox.Text.Trim, _keywords)
        ' The HistoryGrid row is added only after the cache entry exists. Any selection change
        ' this triggers is ignored while _suggestionPending is still True, and the flag is cleared
        ' last.
        _row = Me.HistoryGrid.Rows(Me.HistoryGrid.Rows.Add(New DataGridViewRow))
        _row.Cells(0).Value = Me.SuggestKeywordTextBox.Text.Trim
        Me._suggestionPending = False
    End Sub


    ''' <summary>
    ''' Rebuilds SuggestionGrid from the cached list in the same two-column layout as
    ''' ParseSearchResults, so cached and fresh results look alike.
    ''' </summary>
    Private Sub ShowCachedKeyword(ByVal p_keyword As String)
        Dim _row_count As Integer = 0
        Dim _row As DataGridViewRow
        Dim _keyword_str As String
        Me.SuggestionGrid.Rows.Clear()


        ' p_keyword must already be a key in _suggestionCache. Rows are numbered from 1 on every call.
        For Each _keyword_str In Me._suggestionCache.Item(p_keyword)
            ' Entries are trimmed and blanks are skipped again. Lists stored by ParseSearchResults
            ' already meet this, so here it only guards the display.
            _keyword_str = _keyword_str.Trim
            If _keyword_str <> "" Then
                _row = Me.SuggestionGrid.Rows(Me.SuggestionGrid.Rows.Add(New DataGridViewRow))
                _row_count = _row_count + 1
                _row.Cells(0).Value = _row_count
                _row.Cells(1).Value = _keyword_str

            End If
        Next

    End Sub

    ''' <summary>
    ''' While a suggestion request is in flight, selection changes are ignored so that the grid is
    ''' not redrawn from a cache entry that is still being built.
    ''' </summary>
    Private Sub ShowSelectedKeyword(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HistoryGrid.SelectionChanged
        If Me._suggestionPending = True Then
            Exit Sub
        End If


        ' The selected row's first cell is used as the _suggestionCache key. Under Mono the selection
        ' is emptied first at each click on another row, and then there is nothing to show.
        If Me.HistoryGrid.SelectedRows.Count = 0 Then Exit Sub
        ' The cell value is passed as Object and converted late to the String parameter.
        Me.ShowCachedKeyword(Me.HistoryGrid.SelectedRows(0).Cells(0).Value)

    End Sub

    ''' <summary>
    ''' While _isBusy2 is True, MainTabs is forced back to the first tab. Otherwise, until
    ''' _closeRequested is set, the first tab stops RefreshTimer and any other tab starts it and
    ''' resets SecondaryTabs. Once the timer ticks, LockSelection stops these resets.
    ''' </summary>
    Private Sub OnSelectorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MainTabs.SelectedIndexChanged
        If Me._isBusy2 = True Then
            Me.MainTabs.SelectedIndex = 0
            Exit Sub
        End If

        If Me._closeRequested <> True Then
            If Me.MainTabs.SelectedIndex = 0 Then
                Me.RefreshTimer.Enabled = False
            Else
                Me.RefreshTimer.Enabled = True
                Me.SecondaryTabs.SelectedIndex = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' This is a one-shot handler: the first tick sets _closeRequested and stops the timer. Nothing
    ''' here sets the flag back to False.
    ''' </summary>
    Private Sub LockSelection(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshTimer.Tick
        Me._closeRequested = True
        Me.RefreshTimer.Enabled = False
    End Sub

    ''' <summary>
    ''' Engine column groups are four wide and start at 5: Google 5 to 8, Yahoo 9 to 12, Bing 13 to
    ''' 16, Baidu 17 to 20, Google mobile 21 to 24 and Yahoo mobile 25 to 28. This box toggles the
    ''' fourth column of each group. Checking it shows the column only for engines in use, while
    ''' unchecking hides all six.
    ''' </summary>
    Private Sub SetResultSiteColumns(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowResultSitesCheckBox.CheckedChanged
        If Me._isBusy = True Then
            Exit Sub
        End If

        If Me.ShowResultSitesCheckBox.Checked = True Then
            If Me._useGoogle = True Then
                Me.ResultsGrid.Columns(8).Visible = True
            End If

            If Me._useYahoo = True Then
                Me.ResultsGrid.Columns(12).Visible = True
            End If

            If Me._useBing = True Then
                Me.ResultsGrid.Columns(16).Visible = True
            End If
            If Me._useBaidu = True Then
                Me.ResultsGrid.Columns(20).Visible = True
            End If

            If Me._useGoogleMobile = True Then
                Me.ResultsGrid.Columns(24).Visible = True
            End If

            If Me._useYahooMobile = True Then
                Me.ResultsGrid.Columns(28).Visible = True
            End If
        Else
            Me.ResultsGrid.Columns(8).Visible = False
            Me.ResultsGrid.Columns(12).Visible = False
            Me.ResultsGrid.Columns(16).Visible = False
            Me.ResultsGrid.Columns(20).Visible = False
            Me.ResultsGrid.Columns(24).Visible = False
            Me.ResultsGrid.Columns(28).Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Same layout as SetResultSiteColumns. This box toggles the third column of each group (7,
    ''' 11, ...).
    ''' </summary>
    Private Sub SetCountColumns(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowCountsCheckBox.CheckedChanged
        ' While _isBusy is True, the box can change without touching the grid. As with result
        ' sites, unchecking hides the count column of every engine, including engines not in use.
        If Me._isBusy = True Then
            Exit Sub
        End If

        If Me.ShowCountsCheckBox.Checked = True Then
            If Me._useGoogle = True Then
                Me.ResultsGrid.Columns(7).Visible = True
            End If

            If Me._useYahoo = True Then
                Me.ResultsGrid.Columns(11).Visible = True
            End If

            If Me._useBing = True Then
                Me.ResultsGrid.Columns(15).Visible = True
            End If
            If Me._useBaidu = True Then
                Me.ResultsGrid.Columns(19).Visible = True
            End If

            If Me._useGoogleMobile = True Then
                Me.ResultsGrid.Columns(23).Visible = True
            End If

            If Me._useYahooMobile = True Then
                Me.ResultsGrid.Columns(27).Visible = True
            End If
        Else
            Me.ResultsGrid.Columns(7).Visible = False
            Me.ResultsGrid.Columns(11).Visible = False
            Me.ResultsGrid.Columns(15).Visible = False
            Me.ResultsGrid.Columns(19).Visible = False
            Me.ResultsGrid.Columns(23).Visible = False
            Me.ResultsGrid.Columns(27).Visible = False
        End If
    End Sub

    Private Sub ExportResultsCsv(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportResultsButton.Click

        Dim _file_name As String
        Try
            ' Until _closeRequested is True, the button does not export. It switches to the second
            ' main tab instead, which through OnSelectorChanged starts RefreshTimer. A click after
            ' the timer has ticked exports.
            If Me._closeRequested <> True Then
                Me.MainTabs.SelectedIndex = 1
                Me.SecondaryTabs.SelectedIndex = 0
                Exit Sub
            End If

            ' The default file name is a fixed prefix followed by today's date as yyyyMMdd.
            Me.SaveDialog.FileName = "garvelia" & DateTime.Now.ToString("yyyyMMdd") & ".csv"
            Me.SaveDialog.Filter = "CSVファイル|*.csv"
            If Me.SaveDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                _file_name = Me.SaveDialog.FileName
                Dim _download_row As DataGridViewRow
                ' Text that Shift_JIS cannot represent is written with the encoding's replacement
                ' character.
                Dim objSJISEncoding As Encoding = System.Text.Encoding.GetEncoding("Shift_JIS")
                Dim i As Integer
                Dim _col_value As String

                ' False means an existing file of the same name is overwritten.
                Using sw As New StreamWriter(_file_name, False, objSJISEncoding)

                _col_value = ""
                ' Only visible columns are written, so the file follows the current column
                ' toggles. Each header is wrapped in double quotes and followed by a comma.
                For i = 0 To Me.ResultsGrid.ColumnCount - 1
                    If Me.ResultsGrid.Columns(i).Visible = True Then
                        _col_value = _col_value & """" & Me.ResultsGrid.Columns(i).HeaderText & ""","
                    End If
                Next
                ' Drops the trailing comma. If no column is visible, the string is empty and
                ' Substring throws, and the Catch below reports it.
                _col_value = _col_value.Substring(0, _col_value.Length - 1)

                sw.Write(_col_value)
                sw.Write(vbCrLf) 'CR+LF

                For Each _download_row In Me.ResultsGrid.Rows
                    _col_value = ""
                    For i = 0 To Me.ResultsGrid.ColumnCount - 1
                        If Me.ResultsGrid.Columns(i).Visible = True Then
                            ' A cell whose Value is Nothing concatenates as empty text, giving ""
                            ' for that field.
                            _col_value = _col_value & """" & _download_row.Cells(i).Value & ""","
                        End If
                    Next
                    _col_value = _col_value.Substring(0, _col_value.Length - 1)

                    sw.Write(_col_value)
                    sw.Write(vbCrLf) 'CR+LF
                Next

                End Using
                MsgBox(_file_name & "を出力しました。")
            End If
        Catch ex As Exception
            ' Any failure is shown with the method's signature text and the exception message, and
            ' the export stops where it failed.
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod.ToString() & ":" & ex.Message)
        End Try
    End Sub


    Private Sub ExportHistoryCsv(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportHistoryButton.Click
        Try
            ' The exported keyword comes from the first selected row of CsvGrid, so a row must be
            ' selected.
            If Me.CsvGrid.SelectedRows.Count < 1 Then
                MsgBox("出力するキーワードを選択してください。")
                Exit Sub
            End If

            Try
                ' The dates are parsed here only for validation. DateTime.Parse throws
                ' FormatException on unreadable text, which lands in the Catch below.
                Dim s_date As DateTime = DateTime.Parse(Me.StartDateTextBox.Text)
                Dim e_date As DateTime = DateTime.Parse(Me.EndDateTextBox.Text)
                ' The start date (StartDateTextBox) must not be after the end date (EndDateTextBox).
                ' Unparsable text gets the same message.
                If DateTime.Compare(DateTime.Parse(Me.StartDateTextBox.Text), DateTime.Parse(Me.EndDateTextBox.Text)) > 0 Then
                    MsgBox("出力期間が正しく入力されていません。")
                    Exit Sub
                End If
            Catch ex As Exception
                MsgBox("出力期間が正しく入力されていません。")
                Exit Sub
            End Try

            Dim _target_row As DataGridViewRow
            _target_row = Me.CsvGrid.SelectedRows(0)
            ' The suggested file name uses cells 2 and 3 of the selected row, while the history
            ' file is found through cells 1 and 0 below.
            Me.SaveDialog.FileName = _target_row.Cells(2).Value & "_" & _target_row.Cells(3).Value & ".csv"

            Me.SaveDialog.Filter = "CSVファイル|*.csv"
            If Me.SaveDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim _file_name As String = Me.SaveDialog.FileName

                Dim _output_date As DateTime
                Dim _s_date As DateTime
                Dim _last_date As DateTime
                Dim objSJISEncoding As Encoding = System.Text.Encoding.GetEncoding("Shift_JIS")
                Using sw As New StreamWriter(_file_name, False, objSJISEncoding)
                Dim _str As String
                ' The header has seven columns: the date, then the six engines in the same G, Y,
                ' B, H, GM, YM order used for each data row.
                _str = """日付"",""Google順位"",""Yahoo順位"",""Bing順位"",""Baidu順位"",""Googleモバイル順位"",""Yahooモバイル順位"""

                sw.Write(_str)
                sw.Write(vbCrLf) 'CR+LF

                Dim _get_date As DateTime

                ' Parsing again cannot fail here, because the same text passed validation above.
                _get_date = DateTime.Parse(Me.StartDateTextBox.Text)

                _last_date = DateTime.Parse(Me.EndDateTextBox.Text)

                _output_date = _get_date
                Dim _history_file_name As String

                _history_file_name = Me.CsvGrid.SelectedRows(0).Cells(1).Value & "_" & Me.CsvGrid.SelectedRows(0).Cells(0).Value
                ' This uses the same Data folder and .xml naming as BuildHistorySeries, with the
                ' key built as cell 1, an underscore, then cell 0.
                Dim _history_path As String = Application.StartupPath & "\Data\" & _history_file_name & ".xml"
                Dim _xml_doc As New XmlDocument
                Dim _xml_element As XmlElement
                ' By this point the CSV file already exists with its header line. Exit Sub leaves
                ' it that way, and Using closes it.
                If Not System.IO.File.Exists(_history_path) Then
                    MsgBox("履歴データファイルが存在しません。")
                    Exit Sub
                End If

                _xml_doc.XmlResolver = Nothing
                _xml_doc.Load(_history_path)

                _xml_element = _xml_doc.DocumentElement

                ' Records must be in ascending date order. _output_date is the next day to write.
                ' Days before a record get blank rows unless HistoryDaysOnlyCheckBox is checked. A record
                ' on that day gets its ranks and moves it on one day. A record dated before it
                ' (before the start date, or a repeated day) is skipped. Example: a range of day 1
                ' to day 5 with records on days 2 and 4 writes five rows, with days 1, 3 and 5
                ' blank. With the box checked, only days 2 and 4 are written.
                For Each i_xmlNode As XmlElement In _xml_element.ChildNodes

                    ' Records dated after the end date end the loop, because later records are
                    ' taken to be later still.
                    _s_date = DateTime.Parse(i_xmlNode.Attributes("D").Value)
                    If DateTime.Compare(_s_date, _last_date) > 0 Then Exit For

                    ' When the record is ahead of the next day to write, the gap days are either
                    ' written blank or skipped by jumping straight to the record's date.
                    If DateTime.Compare(_output_date, _s_date) < 0 Then
                        If Me.HistoryDaysOnlyCheckBox.Checked <> True Then
                            'CSVに設定
                            Do While DateTime.Compare(_output_date, _s_date) < 0
                                _str = """" & _output_date.ToString("yyyy/MM/dd") & ""","
                                ' Six empty quoted fields follow the date, so blank rows keep the
                                ' header's seven columns.
                                _str = _str & """"","""","""","""","""","""""
                                sw.Write(_str)
                                sw.Write(vbCrLf) 'CR+LF
                                _output_date = _output_date.AddDays(1)
                            Loop
                        End If
                        _output_date = _s_date
                    End If

                    ' Each engine's attribute is appended in header order. The last character is
                    ' then removed to drop the row's trailing separator.
                    If DateTime.Compare(_output_date, _s_date) = 0 Then
                        _str = """" & _output_date.ToString("yyyy/MM/dd") & ""","
                        If i_xmlNode.Attributes("G") Is Nothing Then
                            _str = _str & ""","""
                        Else
                            _str = _str & """" & i_xmlNode.Attributes("G").Value & ""","
                        End If

                        If i_xmlNode.Attributes("Y") Is Nothing Then
                            _str = _str & ""","""
                        Else
                            _str = _str & """" & i_xmlNode.Attributes("Y").Value & ""","
                        End If

                        If i_xmlNode.Attributes("B") Is Nothing Then
                            _str = _str & ""","""
                        Else
                            _str = _str & """" & i_xmlNode.Attributes("B").Value & ""","
                        End If

                        If i_xmlNode.Attributes("H") Is Nothing Then
                            _str = _str & ""","""
                        Else
                            _str = _str & """" & i_xmlNode.Attributes("H").Value & ""","
                        End If

                        If i_xmlNode.Attributes("GM") Is Nothing Then
                            _str = _str & ""","""
                        Else
                            _str = _str & """" & i_xmlNode.Attributes("GM").Value & ""","
                        End If

                        If i_xmlNode.Attributes("YM") Is Nothing Then
                            _str = _str & ""","""
                        Else
                            _str = _str & """" & i_xmlNode.Attributes("YM").Value & ""","
                        End If

                        _str = _str.Substring(0, _str.Length - 1)
                        sw.Write(_str)
                        sw.Write(vbCrLf) 'CR+LF

                    End If

                    ' _output_date moves one day only when it did not run ahead of this record. A
                    ' skipped, earlier record leaves it where it is.
                    If DateTime.Compare(_output_date, _s_date) > 0 Then
                        '対応なし
                    Else
                        _output_date = _output_date.AddDays(1)
                    End If


                    ' Once the next day to write is past the end date, the remaining records are
                    ' not read.
                    If DateTime.Compare(_output_date, _last_date) > 0 Then
                        Exit For
                    End If

                Next

                ' フラグが設定されている場合、出力しない
                If DateTime.Compare(_output_date, _last_date) <= 0 Then
                    If Me.HistoryDaysOnlyCheckBox.Checked <> True Then
                        Do While DateTime.Compare(_output_date, _last_date) <= 0
                            _str = """" & _output_date.ToString("yyyy/MM/dd") & ""","
                            _str = _str & """"","""","""","""","""","""""
                            sw.Write(_str)
                            sw.Write(vbCrLf) 'CR+LF
                            _output_date = _output_date.AddDays(1)
                        Loop
                    End If
                End If

                End Using
                MsgBox(_file_name & "を出力しました。")
            End If
        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod.ToString() & ":" & ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' StartDateTextBox holds the history export's start date and follows StartDateCalendar. ExportHistoryCsv
    ''' parses this yyyy/MM/dd text back.
    ''' </summary>
    Private Sub SetStartDate(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles StartDateCalendar.DateChanged
        Me.StartDateTextBox.Text = Me.StartDateCalendar.SelectionStart.ToString("yyyy/MM/dd")
    End Sub

    ''' <summary>
    ''' EndDateTextBox holds the history export's end date and follows EndDateCalendar.
    ''' </summary>
    Private Sub SetEndDate(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles EndDateCalendar.DateChanged
        Me.EndDateTextBox.Text = Me.EndDateCalendar.SelectionStart.ToString("yyyy/MM/dd")
    End Sub

    ''' <summary>
    ''' Runs the rank check for each engine in use, in the order Google, Yahoo, Bing, Baidu, Google
    ''' mobile, Yahoo mobile. An engine is skipped if its rank field in _currentQuery is no longer
    ''' an empty string. This means a repeated call only redoes engines that still have no rank. The
    ''' call returns False at the first failing check, so later engines are left for another pass.
    ''' </summary>
    Private Function FetchAllEngines() As Boolean
        Try

            If Me._useGoogle = True Then
                If Me._currentQuery.GoogleRank = "" Then
                    If Me.CheckGoogleRank = False Then
                        Return False
                    Else
                        ' The numbers 1 to 6 passed to UpdateEngineCells follow this same engine
                        ' order.
                        UpdateEngineCells(1)
                    End If
                End If
            End If
            ' DoEvents between engines lets queued UI events run while a multi-engine check is
            ' under way.
            Application.DoEvents()

            If Me._useYahoo = True Then
                If Me._currentQuery.YahooRank = "" Then
                    If Me.CheckYahooRank = False Then
                        Return False
                    Else
                        UpdateEngineCells(2)
                    End If
                End If
            End If
            Application.DoEvents()

            If Me._useBing = True Then
                If Me._currentQuery.BingRank = "" Then
                    If Me.CheckBingRank = False Then
                        Return False
                    Else
                        UpdateEngineCells(3)
                    End If
                End If
            End If
            Application.DoEvents()


            If Me._useBaidu = True Then
                If Me._currentQuery.BaiduRank = "" Then
                    If Me.CheckBaiduRank = False Then
                        Return False
                    Else
                        UpdateEngineCells(4)
                    End If
                End If
            End If
            Application.DoEvents()

            If Me._useGoogleMobile = True Then
                If Me._currentQuery.GoogleMobileRank = "" Then
                    ' The mobile engines are checked through FetchRank and IsReserved rather than
                    ' Check*Rank methods.
                    If Me.FetchRank = False Then
                        Return False
                    Else
                        UpdateEngineCells(5)
                    End If
                End If
            End If
            Application.DoEvents()

            If Me._useYahooMobile = True Then
                If Me._currentQuery.YahooMobileRank = "" Then
                    If Me.IsReserved = False Then
                        Return False
                    Else
                        UpdateEngineCells(6)
                    End If
                End If
            End If
            Application.DoEvents()

            Return True
        Catch ex As Exception
            ' An exception from any check or cell update is swallowed and reported the same way as
            ' a failed check.
            Return False
        Finally

        End Try
    End Function

    ''' <summary>
    ''' p_flg 1 to 6 selects the engine in the same order as FetchAllEngines. For engine k the
    ''' column group starts at 4k+1 and each cell gets that engine's field. For Google
    ''' (k=1), GoogleRank goes to cell 5, GoogleCount to cell 7 and GoogleResultPage to cell 8. GooglePrevious only feeds
    ''' the rank color. The group's second column is not written here.
    ''' </summary>
    Private Sub UpdateEngineCells(ByVal p_flg As Integer)
        If p_flg = 1 Then 'Google
            Me._currentRow.Cells(7).Value = Me._currentQuery.GoogleCount
            Me._currentRow.Cells(5).Value = Me._currentQuery.GoogleRank
            ' RankColor receives the previous and current rank and picks the text color of the
            ' rank cell only.
            Me._currentRow.Cells(5).Style.ForeColor = Me.RankColor(Me._currentQuery.GooglePrevious, Me._currentQuery.GoogleRank)
            Me._currentRow.Cells(8).Value = Me._currentQuery.GoogleResultPage
        ElseIf p_flg = 2 Then 'Yahoo
            Me._currentRow.Cells(11).Value = Me._currentQuery.YahooCount
            Me._currentRow.Cells(9).Value = Me._currentQuery.YahooRank
            Me._currentRow.Cells(9).Style.ForeColor = Me.RankColor(Me._currentQuery.YahooPrevious, Me._currentQuery.YahooRank)
            Me._currentRow.Cells(12).Value = Me._currentQuery.YahooResultPage

        ElseIf p_flg = 3 Then 'Bing
            Me._currentRow.Cells(15).Value = Me._currentQuery.BingCount
            Me._currentRow.Cells(13).Value = Me._currentQuery.BingRank
            Me._currentRow.Cells(13).Style.ForeColor = Me.RankColor(Me._currentQuery.BingPrevious, Me._currentQuery.BingRank)
            Me._currentRow.Cells(16).Value = Me._currentQuery.BingResultPage

        ElseIf p_flg = 4 Then 'Baidu
            Me._currentRow.Cells(19).Value = Me._currentQuery.BaiduCount
            Me._currentRow.Cells(17).Value = Me._currentQuery.BaiduRank
            Me._currentRow.Cells(17).Style.ForeColor = Me.RankColor(Me._currentQuery.BaiduPrevious, Me._currentQuery.BaiduRank)
            Me._currentRow.Cells(20).Value = Me._currentQuery.BaiduResultPage

        ElseIf p_flg = 5 Then 'Googleモバイル
            Me._currentRow.Cells(23).Value = Me._currentQuery.GoogleMobileCount
            Me._currentRow.Cells(21).Value = Me._currentQuery.GoogleMobileRank
            Me._currentRow.Cells(21).Style.ForeColor = Me.RankColor(Me._currentQuery.GoogleMobilePrevious, Me._currentQuery.GoogleMobileRank)
            Me._currentRow.Cells(24).Value = Me._currentQuery.GoogleMobileResultPage

        ElseIf p_flg = 6 Then 'Yahooモバイル
            Me._currentRow.Cells(27).Value = Me._currentQuery.YahooMobileCount
            Me._currentRow.Cells(25).Value = Me._currentQuery.YahooMobileRank
            Me._currentRow.Cells(25).Style.ForeColor = Me.RankColor(Me._currentQuery.YahooMobilePrevious, Me._currentQuery.YahooMobileRank)
            Me._currentRow.Cells(28).Value = Me._currentQuery.YahooMobileResultPage

        Else
            ' Any value other than 1 to 6 runs StopSearch instead.
            Me.StopSearch(Me.StopSearchButton, EventArgs.Empty)
        End If
    End Sub
#End Region

End Class
End Namespace

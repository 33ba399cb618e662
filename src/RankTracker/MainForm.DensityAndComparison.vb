' Runs two analyses on a form: a word-frequency view of the page shown in DensityBrowser, and a
' comparison of search result pages for a chosen keyword against the site's own page. Both pass
' text through mecab.exe by writing it to title.txt and body.txt under _mecabFolder and parsing
' the tab- and comma-separated lines that RunMecab returns. Only tokens whose part of speech is in
' _extractedWords are counted. The comparison handler fills _currentQuery before the rank checks,
' then has FetchPageDetails, GetDomainAge, CheckYahooListing and the other helpers fill one
' PageResult per page, one after another on the UI thread. FetchRank walks Google's mobile result
' pages ten at a time to place the site, and the remaining handlers move result tabs between two
' tab controls, toggle part-of-speech boxes and print charts.
Imports System.Net
Imports System.IO
Imports System.Text
Imports System.Web.HttpUtility
Imports Whois
Imports System.Text.RegularExpressions
Imports System.Drawing.Printing

Namespace RankTracker
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a word-frequency tab for the page just loaded in DensityBrowser. Title and body text
    ''' each go to a file under _mecabFolder in the _mecabMojiCode encoding, are run through
    ''' RunMecab, and the output lines are parsed. Title words only mark rows, while body words of
    ''' the parts of speech in _extractedWords are counted.
    ''' </summary>
    Private Sub OnBrowserDocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles DensityBrowser.DocumentCompleted
        Dim lineData As String()
        ' wordStats maps each counted surface word to its WordStat, so a word takes one row
        ' however often it occurs.
        Dim wordStats As New Collections.Hashtable

        Try
            ' The analysis runs only while AnalyzeButton is disabled, and the Finally block
            ' re-enables it, so only the first DocumentCompleted after a browse is analysed and
            ' later ones return here.
            If AnalyzeButton.Enabled = True Then
                Exit Sub
            End If

            Dim tempFilename As String
            Dim titleStr As String
            Dim titleWords As New List(Of String)

            Dim strJ As String
            ' title.txt and body.txt are shared with FetchPageDetails, and each run overwrites
            ' them because the writer does not append.
            tempFilename = Me._mecabFolder & "\title.txt"
            strJ = DensityBrowser.DocumentTitle
            Dim stwObj As New StreamWriter(tempFilename, False, Encoding.GetEncoding(Me._mecabMojiCode))
            stwObj.Write(strJ)
            stwObj.Close()

            lineData = RunMecab(tempFilename)

            ' Each output line that holds a tab is taken as a token, with the word being the text
            ' before the first tab. The output is split on CR only, so lines after the first may
            ' keep a leading LF, which Trim removes. Title words are kept whatever their part of
            ' speech, and duplicates are dropped.
            For Each line In lineData
                If line.IndexOf(vbTab) > -1 Then
                    titleStr = line.Substring(0, line.IndexOf(vbTab)).Trim
                    If Not titleWords.Contains(titleStr) Then
                        titleWords.Add(titleStr)
                    End If
                End If
            Next

            tempFilename = Me._mecabFolder & "\body.txt"
            Dim bodyText As String = DensityBrowser.Document.Body.InnerText
            stwObj = New StreamWriter(tempFilename, False, Encoding.GetEncoding(Me._mecabMojiCode))
            stwObj.Write(bodyText)
            stwObj.Close()

            lineData = RunMecab(tempFilename)
            ' wordN counts every token of a selected part of speech, repeats included, and is the
            ' denominator of the share column.
            Dim wordN As Long
            wordN = 0
            For Each line In lineData
                If line.IndexOf(vbTab) > -1 Then
                    Dim wordStr As String = line.Substring(0, line.IndexOf(vbTab)).Trim
                    ' The part of speech is the text between the tab and the first comma. A tab
                    ' line without a comma makes IndexOf return -1 and Substring throw, which ends
                    ' the analysis in the Catch.
                    Dim bumonStr As String = line.Substring(line.IndexOf(vbTab))
                    bumonStr = bumonStr.Substring(0, bumonStr.IndexOf(",")).Trim
                    If Me._extractedWords.Contains(bumonStr) Then
                        wordN += 1
                        If Not wordStats.Contains(wordStr) Then
                            ' The subcategory is the second comma field after the tab and is shown
                            ' as "part of speech(subcategory)". It is taken from the first
                            ' sighting only.
                            Dim subCategory As String = line.Substring(line.IndexOf(vbTab))
                            subCategory = subCategory.Substring(subCategory.IndexOf(",") + 1).Trim
                            subCategory = subCategory.Substring(0, subCategory.IndexOf(",")).Trim
                            Dim stat As New WordStat
                            stat.Word = wordStr
                            ' Count starts at 1 on the first sighting.
                            stat.Count = 1
                            stat.PartOfSpeech = bumonStr & "(" & subCategory & ")"
                            wordStats.Add(wordStr, stat)
                        Else
                            Dim stat As WordStat
                            stat = wordStats.Item(wordStr)
                            stat.Count += 1
                        End If
                    End If
                End If
            Next

            Dim pnlTitle As New Panel
            Dim lblTitle As New Label
            Dim lblBumon As New Label
            Dim tpanel As TabPage = New TabPage
            Dim dgvWordList As DataGridView = New DataGridView
            pnlTitle.Dock = DockStyle.Top
            lblTitle.Dock = DockStyle.Top
            lblBumon.Dock = DockStyle.Fill
            lblTitle.Text = "タイトル ： " & strJ
            lblBumon.Text = "抽出品詞 ： "
            ' Each selected part of speech is followed by " , ", so the label text keeps a
            ' trailing separator.
            For Each bumon In Me._extractedWords
                lblBumon.Text = lblBumon.Text + bumon + " , "
            Next
            pnlTitle.Height = 60

            ' The tab is named after the text chosen through OnSelectFileClick.
            tpanel.Text = SourceTextBox.Text
            dgvWordList.Dock = DockStyle.Fill

            dgvWordList.Columns.Add("キーワード", "キーワード")
            dgvWordList.Columns.Add("品詞", "品詞")
            dgvWordList.Columns.Add("回数", "回数")
            dgvWordList.Columns.Add("割合", "割合")
            dgvWordList.Columns.Item(0).Width = 150
            dgvWordList.Columns.Item(1).Width = 80
            dgvWordList.Columns.Item(2).Width = 50
            dgvWordList.Columns.Item(3).Width = 50
            dgvWordList.Columns.Item(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            dgvWordList.Columns.Item(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            dgvWordList.RowHeadersVisible = False
            dgvWordList.SelectionMode = DataGridViewSelectionMode.CellSelect

            ' There is one row per distinct word. The share is Count / wordN * 100 to two
            ' decimals, so 3 of 120 counted tokens gives 2.50%. Rows whose word also occurs in the
            ' title are drawn in blue.
            For Each strKey As String In wordStats.Keys
                Dim nRowY As DataGridViewRow
                nRowY = dgvWordList.Rows.Item(dgvWordList.Rows.Add())
                nRowY.Cells.Item(0).Value = CType(wordStats.Item(strKey), WordStat).Word
                nRowY.Cells.Item(1).Value = CType(wordStats.Item(strKey), WordStat).PartOfSpeech
                nRowY.Cells.Item(2).Value = CType(wordStats.Item(strKey), WordStat).Count
                nRowY.Cells.Item(3).Value = Format((CType(wordStats.Item(strKey), WordStat).Count / wordN) * 100, "0.00").ToString & "%"
                If titleWords.Contains(strKey) Then
                    nRowY.Cells.Item(0).Style.ForeColor = Color.Blue
                    nRowY.Cells.Item(1).Style.ForeColor = Color.Blue
                    nRowY.Cells.Item(2).Style.ForeColor = Color.Blue
                    nRowY.Cells.Item(3).Style.ForeColor = Color.Blue
                End If
            Next

            ' Sorts by the count column, highest first.
            dgvWordList.Sort(dgvWordList.Columns.Item(2), System.ComponentModel.ListSortDirection.Descending)

            ' Docked controls are laid out from the back of the z-order. Bringing the Fill-docked
            ' grid and label to the front therefore makes each take only the space left below the
            ' Top-docked panel and title label.
            pnlTitle.Controls.Add(lblTitle)
            pnlTitle.Controls.Add(lblBumon)
            tpanel.Controls.Add(pnlTitle)
            tpanel.Controls.Add(dgvWordList)
            dgvWordList.BringToFront()
            lblBumon.BringToFront()
            ' The tab is added to the left tab control and selected, so each analysis adds a tab
            ' rather than replacing one.
            Me.DensityLeftTabs.Controls.Add(tpanel)
            Me.DensityLeftTabs.SelectedTab = tpanel

        Catch ex As Exception
            MsgBox(System.Reflection.MethodInfo.GetCurrentMethod.ToString & ":" & ex.Message)
        Finally
            AnalyzeButton.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Runs mecab.exe from the bin folder under _mecabFolder on the given file and returns its
    ''' standard output split on CR. The whole output is read before WaitForExit, which keeps the
    ''' child from blocking on a full output pipe. On failure it shows a message and returns
    ''' Nothing, so a caller's loop over the result throws inside that caller's own handler.
    ''' </summary>
    Private Function RunMecab(ByVal filename As String) As String()
        Dim cmd As New ProcessStartInfo()

        Try
            cmd.FileName = Me._mecabFolder & "\bin\" & "mecab.exe"
            cmd.RedirectStandardInput = False
            cmd.RedirectStandardOutput = True
            cmd.UseShellExecute = False
            cmd.CreateNoWindow = True
            ' The path is wrapped in quotes so that a folder name containing spaces stays one
            ' argument.
            cmd.Arguments = """" & filename & """"
            '⑧起動
            Dim pr As Process = Process.Start(cmd)
            '⑨出力読み取り
            Dim data As String = pr.StandardOutput.ReadToEnd
            pr.WaitForExit()
            pr.Dispose()
            Dim lineList As String() = data.Split(CChar(vbCr))
            Return lineList
        Catch ex As Exception
            MsgBox(System.Reflection.MethodInfo.GetCurrentMethod.ToString & ":" & ex.Message)
            Return Nothing
        Finally

        End Try
    End Function

    Private Sub OnSelectFileClick(ByVal sender As Object, ByVal e As EventArgs) Handles SelectFileButton.Click
        ' Cancelling the dialog leaves the previous path in SourceTextBox.
        If SelectFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            SourceTextBox.Text = SelectFileDialog.FileName
        End If
    End Sub

    ''' <summary>
    ''' A TabPage added to another TabControl's Controls leaves its old parent, so this moves the
    ''' selected tab rather than copying it. An index of -1 means the left side has no tabs.
    ''' </summary>
    Private Sub OnMoveTabToRight(ByVal sender As Object, ByVal e As EventArgs) Handles MoveTabRightButton.Click
        If DensityLeftTabs.SelectedIndex > -1 Then
            'TabPage を追加.
            DensityRightTabs.Controls.Add(DensityLeftTabs.SelectedTab)
        End If
    End Sub

    ''' <summary>
    ''' Mirror of OnMoveTabToRight, moving the selected right-hand tab back to the left.
    ''' </summary>
    Private Sub OnMoveTabToLeft(ByVal sender As Object, ByVal e As EventArgs) Handles MoveTabLeftButton.Click
        If DensityRightTabs.SelectedIndex > -1 Then
            'TabPage を追加.
            DensityLeftTabs.Controls.Add(DensityRightTabs.SelectedTab)
        End If
    End Sub

    ''' <summary>
    ''' Sets the thirteen part-of-speech check boxes that OnUncheckAllClick clears.
    ''' </summary>
    Private Sub OnCheckAllClick(ByVal sender As Object, ByVal e As EventArgs) Handles CheckAllButton.Click
        NounCheckBox.Checked = True
        AdjectiveCheckBox.Checked = True
        ParticleCheckBox.Checked = True
        AdverbCheckBox.Checked = True
        VerbCheckBox.Checked = True
        AuxiliaryVerbCheckBox.Checked = True
        SymbolCheckBox.Checked = True
        PrefixCheckBox.Checked = True
        ConjunctionCheckBox.Checked = True
        AdnominalCheckBox.Checked = True
        OtherCheckBox.Checked = True
        InterjectionCheckBox.Checked = True
        FillerCheckBox.Checked = True
    End Sub

    Private Sub OnUncheckAllClick(ByVal sender As Object, ByVal e As EventArgs) Handles UncheckAllButton.Click
        NounCheckBox.Checked = False
        AdjectiveCheckBox.Checked = False
        ParticleCheckBox.Checked = False
        AdverbCheckBox.Checked = False
        VerbCheckBox.Checked = False
        AuxiliaryVerbCheckBox.Checked = False
        SymbolCheckBox.Checked = False
        PrefixCheckBox.Checked = False
        ConjunctionCheckBox.Checked = False
        AdnominalCheckBox.Checked = False
        OtherCheckBox.Checked = False
        InterjectionCheckBox.Checked = False
        FillerCheckBox.Checked = False
    End Sub

    ''' <summary>
    ''' Finds the site's rank for _currentQuery.Keyword in Google's mobile results by fetching pages
    ''' of ten and counting result headings. On a match it stores the rank and the heading text and
    ''' returns True. When the rank limit or the result count is reached, or a page adds no results,
    ''' it stores 圏外 and returns True. Any exception gives False.
    ''' </summary>
    Private Function FetchRank() As Boolean

        Dim datasp() As String
        Dim j As Integer
        Dim collobj As Object
        Dim MyWebReq As WebRequest
        Dim MyWebRes As WebResponse
        Dim sr As StreamReader
        Dim myStream As Stream
        Dim strSJIS As String
        Dim strURL As String = ""
        Dim pageIndex As Integer = 0
        Dim kaisuu As Integer = 0
        Dim rank As Integer = 0
        Dim ichi As Integer = 0
        Dim chkkensuu As Integer = 0
        Dim codestr As String
        Dim keywordstr As String = ""
        Dim resultHtml As String
        Dim kensuustr As String = ""

        Try

            ' Split with no delimiter breaks the keyword on spaces. Each piece is URL-encoded and
            ' joined with "+", so two words become first+second, and Mid then drops the trailing
            ' "+".
            datasp = Split(_currentQuery.Keyword)
            For Each data As String In datasp
                keywordstr = keywordstr & System.Web.HttpUtility.UrlEncode(data) & "+"
            Next
            keywordstr = Mid(keywordstr, 1, keywordstr.Length - 1)
            collobj = _siteTable.Item(_currentQuery.SiteId)
            ' Element 1 of the site entry is the site address looked for inside each result
            ' heading.
            codestr = collobj(1)
            If Me.DistinguishWww = False Then
                codestr = codestr.Replace("http://www.", "")
                codestr = codestr.Replace("http://", "")
            Else
                codestr = codestr.Replace("http://", "")

            End If

            Do
                ' Page n asks for start = n * 10, so pageIndex 2 requests results from 20. The
                ' first page omits start.
                If pageIndex = 0 Then
                    strURL = "http://www.google.co.jp/m?q=" & keywordstr
                Else
                    strURL = "http://www.google.co.jp/m?q=" & keywordstr & "&start=" & (pageIndex * 10)
                End If

                Dim sjisEncoding As Encoding = Encoding.GetEncoding("Shift_JIS")
                MyWebReq = WebRequest.Create(strURL)

                'プロキシが設定されてたらプロキシ設定して動作
                Select Case Me.ProxyMode
                    ' Mode "2" clears Proxy so the request bypasses any proxy, and "3" uses
                    ' ProxyHost:ProxyPort. Any other value keeps the default proxy.
                    Case "2"
                        MyWebReq.Proxy = Nothing

                    Case "3"
                        Dim myProxy As WebProxy = New WebProxy(Me.ProxyHost & ":" & Me.ProxyPort)
                        MyWebReq.Proxy = myProxy
                End Select

                MyWebRes = MyWebReq.GetResponse()
                myStream = MyWebRes.GetResponseStream()
                sr = New System.IO.StreamReader(myStream, sjisEncoding)
                strSJIS = sr.ReadToEnd()
                sr.Close()
                myStream.Close()
                MyWebRes.Close()
                ' Splitting on the opening of a result heading makes element 0 the page head,
                ' which is used for the result count. Each later element is one result, starting
                ' at its heading.
                datasp = Split(strSJIS, "<h3 class=""r")

                '初回をチェック。該当件数が10円台であればfor処理をする
                If pageIndex = 0 Then
                    Try
                        ' The count is the text from ">約" up to 件, minus the ">", 約 and any tags.
                        ' When the marker is absent or parsing throws, GoogleMobileCount records
                        ' that and _resultCount stands in as the count.
                        resultHtml = datasp(0)
                        ichi = resultHtml.IndexOf(">約")
                        If ichi < 0 Then
                            _currentQuery.GoogleMobileCount = "該当なし"
                            kensuustr = CStr(Me._resultCount)
                        Else
                            kensuustr = resultHtml.Substring(ichi)
                            kensuustr = kensuustr.Substring(0, kensuustr.IndexOf("件"))
                            kensuustr = kensuustr.Substring(kensuustr.IndexOf(">") + 1)
                            kensuustr = kensuustr.Replace("約", "")
                            kensuustr = StripTags(kensuustr)
                            _currentQuery.GoogleMobileCount = kensuustr
                        End If
                    Catch ex As Exception
                        _currentQuery.GoogleMobileCount = "件数取得エラー"
                        kensuustr = CStr(Me._resultCount)
                    End Try

                End If

                ' chkkensuu is the result count capped at _searchCount, or _searchCount itself
                ' when the count is not numeric. kensuustr is set only on the first page and is
                ' reused on later ones.
                If IsNumeric(kensuustr) = True Then
                    If CLng(kensuustr) > Me._searchCount Then
                        chkkensuu = Me._searchCount
                    Else
                        chkkensuu = CInt(kensuustr)
                    End If
                Else
                    chkkensuu = Me._searchCount
                End If

                ' Element 0 is skipped, so rank advances once per result heading on the page.
                For j = 1 To UBound(datasp)
                    resultHtml = datasp(j)
                    ' A chunk without "</h3>" throws, and the outer handler then reports the error.
                    resultHtml = resultHtml.Substring(0, resultHtml.IndexOf("</h3>"))
                    ' rank is never reset between pages, so it is the absolute rank across all
                    ' pages fetched.
                    rank = rank + 1
                    If resultHtml.IndexOf(codestr) > -1 Then
                        _currentQuery.GoogleMobileRank = CStr(rank)
                        _currentQuery.GoogleMobileResultPage = StripTags(resultHtml)
                        Return True

                    End If
                Next
                ' CInt rounds to the nearest value with halves to even, so 14 gives 10, 15 gives
                ' 20 and 25 gives 20. kaisuu holds the value from the previous page, and a rank
                ' that has not moved means the last page added no headings. Ten headings on page 0
                ' give rank 10 and kaisuu 10, and an empty page 1 then leaves rank equal to
                ' kaisuu, which ends as 圏外.
                rank = CInt(rank / 10) * 10
                If rank < Me.MobileRankLimit Then
                    If rank < chkkensuu Then
                        If rank <> kaisuu Then
                            kaisuu = rank
                            ' Mobile pages hold ten results, so this floors to a multiple of ten,
                            ' for example 27 gives 20.
                            rank = (Int(rank / 10)) * 10
                        Else
                            _currentQuery.GoogleMobileRank = "圏外"
                            Return True
                        End If
                    Else
                        _currentQuery.GoogleMobileRank = "圏外"
                        Return True
                    End If
                Else
                    _currentQuery.GoogleMobileRank = "圏外"
                    Return True
                End If
                ' The loop has no other exit: every way out is one of the returns above or an
                ' exception.
                pageIndex = pageIndex + 1
            Loop

        Catch ex As Exception
            ' Every failure, whether network or parsing, is shown and returns False with the rank
            ' left empty.
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod.ToString & ":" & ex.Message)
            _currentQuery.GoogleMobileRank = ""
            _currentQuery.GoogleMobileResultPage = ""
            Return False
        End Try

    End Function

    Private Function IsReserved() As Boolean

    End Function

    ''' <summary>
    ''' Prints only when the primary chart exists. Otherwise a message says no chart is shown.
    ''' </summary>
    Private Sub OnPrintChart1Click(ByVal sender As Object, ByVal e As EventArgs) Handles PrintChartButton.Click

        If _chartPrimary Is Nothing Then
            MessageBox.Show("グラフが表示されていません。")
        Else
            Dim printDoc As New Drawing.Printing.PrintDocument
            AddHandler printDoc.PrintPage, AddressOf OnPrintChart1Page
            printDoc.Print()
        End If

    End Sub

    ''' <summary>
    ''' Draws the chart bitmap at the page's top-left at its own pixel size without scaling.
    ''' HasMorePages stays False, so one page is printed.
    ''' </summary>
    Private Sub OnPrintChart1Page(ByVal sender As Object, ByVal e As Drawing.Printing.PrintPageEventArgs)
        Dim bmpImage As Drawing.Image = _chartPrimary.GetChartBitmap()
        Dim canvasGraph As Graphics = e.Graphics
        canvasGraph.DrawImage(bmpImage, 0, 0, bmpImage.Width, bmpImage.Height)
    End Sub

    ''' <summary>
    ''' Same as OnPrintChart1Click, for _chartSecondary.
    ''' </summary>
    Private Sub OnPrintChart2Click(ByVal sender As Object, ByVal e As EventArgs) Handles PrintKeywordChartButton.Click

        If _chartSecondary Is Nothing Then
            MessageBox.Show("グラフが表示されていません。")
        Else
            Dim printDoc As New Drawing.Printing.PrintDocument
            AddHandler printDoc.PrintPage, AddressOf OnPrintChart2Page
            printDoc.Print()
        End If

    End Sub

    Private Sub OnPrintChart2Page(ByVal sender As Object, ByVal e As Drawing.Printing.PrintPageEventArgs)
        Dim bmpImage As Drawing.Image = _chartSecondary.GetChartBitmap()
        Dim canvasGraph As Graphics = e.Graphics
        canvasGraph.DrawImage(bmpImage, 0, 0, bmpImage.Width, bmpImage.Height)
    End Sub

    ''' <summary>
    ''' Builds a comparison tab for the selected keyword. It checks the site's own rank with the
    ''' chosen engine and measures its page, then measures each result page that SearchGoogle or
    ''' SearchYahoo returns, one grid row each. The button is disabled during the run and re-enabled
    ''' in Finally, including on early exits.
    ''' </summary>
    Private Sub OnAnalyzeKeywordClick(ByVal sender As Object, ByVal e As EventArgs) Handles AnalyzeComparisonButton.Click
        'GoogleとYahooのチェックされている行の検索結果サイトの文字列を抽出し、キーワードを解析する

        Dim datagrow As DataGridViewRow
        Dim kaunt As Integer
        Dim tPage As New TabPage
        Dim gui As New RankComparisonControl
        Dim i As Integer
        Dim pageResult As PageResult
        Dim dictG As Dictionary(Of Integer, PageResult)

        Try
            ' SelectedRows.Item(0) throws when no keyword row is selected, which lands in the
            ' Catch. A selected row that is hidden gets a prompt instead.
            If ComparisonKeywordGrid.SelectedRows.Item(0).Visible = False Then
                MsgBox("キーワードを選択してください。")
                Exit Sub
            End If
            AnalyzeComparisonButton.Enabled = False

            ' The tab is inserted first and selected before any lookups, and DoEvents lets it
            ' paint. If a rank check later fails, the empty tab stays.
            tPage.Controls.Add(gui)
            gui.Dock = DockStyle.Fill
            ComparisonTabs.TabPages.Insert(0, tPage)
            ComparisonTabs.SelectedIndex = 0
            Application.DoEvents()

            ' FetchPageDetails reads the same selected row on each call, so the keyword selection
            ' must stay put while DoEvents runs during the analysis.
            i = ComparisonKeywordGrid.SelectedRows.Item(0).Index

            gui.ClearResults()
            gui.KeywordValue.Text = ComparisonKeywordGrid.Rows(i).Cells(2).Value.ToString
            tPage.Text = ComparisonSiteGrid.Rows(ComparisonSiteGrid.SelectedRows.Item(0).Index).Cells(1).Value.ToString & " - " & ComparisonKeywordGrid.Rows(ComparisonKeywordGrid.SelectedRows.Item(0).Index).Cells(2).Value.ToString

            If GoogleCompareRadio.Checked = True Then
                gui.EngineValue.Text = "Google"
            Else
                gui.EngineValue.Text = "Yahoo"
            End If
            Application.DoEvents()

            ' These fields are filled before the rank check, and FetchRank reads SiteId and
            ' Keyword from here.
            _currentQuery.WordId = ComparisonKeywordGrid.Rows(i).Cells(0).Value.ToString
            _currentQuery.SiteId = ComparisonKeywordGrid.Rows(i).Cells(1).Value.ToString
            _currentQuery.Keyword = ComparisonKeywordGrid.Rows(i).Cells(2).Value.ToString

            pageResult = New PageResult

            ' When the rank check returns False the method leaves without filling the tab, and
            ' Finally still re-enables the button.
            If GoogleCompareRadio.Checked = True Then
                If CheckGoogleRank() = False Then
                    Exit Sub
                End If
            Else
                If CheckYahooRank() = False Then
                    Exit Sub
                End If
            End If

            '検索実行
            pageResult.Url = _siteTable.Item(_currentQuery.SiteId)(1)

            ' FetchPageDetails loads the URL and writes the keyword-share string into Notes. Each
            ' following helper fills one property from the URL, and the competitor loop below uses
            ' the same pairing of helper and property, so labels and grid columns line up by
            ' helper.
            FetchPageDetails(pageResult)

            ' Summary and Snippet take the Google and Yahoo ranks from _currentQuery, and the
            ' own-rank label shows the one for the selected engine.
            pageResult.Summary = _currentQuery.GoogleRank
            pageResult.Snippet = _currentQuery.YahooRank

            pageResult.Domain = GetGoogleRank(pageResult.Url)
            pageResult.Breadcrumb = GetGoogleResultCount(pageResult.Url)
            pageResult.Language = GetYahooResultCount(pageResult.Url)
            pageResult.CachedCopyUrl = CheckYahooListing(pageResult.Url)
            pageResult.Rank = GetDomainAge(pageResult.Url)

            gui.OwnRankValue.Text = IIf(GoogleCompareRadio.Checked, pageResult.Summary, pageResult.Snippet)
            gui.OwnPageRankValue.Text = pageResult.Domain
            gui.OwnGoogleLinksValue.Text = pageResult.Breadcrumb
            gui.OwnYahooLinksValue.Text = pageResult.Language
            gui.OwnDomainAgeValue.Text = pageResult.Rank
            gui.OwnYahooCategoryValue.Text = pageResult.CachedCopyUrl
            gui.OwnKeywordValue.Text = pageResult.Notes
            gui.OwnLastUpdatedValue.Text = pageResult.LastModified

            Application.DoEvents()


            '検索結果取得　すべて格納し終わったら、1位のサイトのHTMLを取得してデータを格納

            dictG = New Dictionary(Of Integer, PageResult)

            If GoogleCompareRadio.Checked = True Then
                SearchGoogle(dictG)
            Else
                SearchYahoo(dictG)
            End If

            kaunt = 0

            ' kaunt is the 1-based position in the order the dictionary yields its values, and it
            ' fills both position columns. Each result costs a page load, two mecab runs and the
            ' helpers' network lookups, one after another on the UI thread.
            For Each wri As PageResult In dictG.Values
                kaunt += 1
                FetchPageDetails(wri)
                wri.Domain = GetGoogleRank(wri.Url)
                wri.Breadcrumb = GetGoogleResultCount(wri.Url)
                wri.Language = GetYahooResultCount(wri.Url)
                wri.CachedCopyUrl = CheckYahooListing(wri.Url)
                wri.Rank = GetDomainAge(wri.Url)
                datagrow = gui.ComparisonGrid.Rows(gui.ComparisonGrid.Rows.Add)
                datagrow.Cells(0).Value = wri.DocumentTitle
                datagrow.Cells(1).Value = wri.Url
                datagrow.Cells(2).Value = kaunt
                datagrow.Cells(3).Value = kaunt
                datagrow.Cells(4).Value = wri.Domain
                datagrow.Cells(5).Value = wri.Breadcrumb
                datagrow.Cells(6).Value = wri.Language
                datagrow.Cells(7).Value = wri.Rank
                datagrow.Cells(8).Value = wri.CachedCopyUrl
                datagrow.Cells(9).Value = wri.Notes
                datagrow.Cells(10).Value = wri.LastModified
            Next

            'データグリッドビューの一行目を選択
            ' The grid selects its first row as it is added, still empty; selecting it again after
            ' a clear raises SelectionChanged, so that its details are shown.
            gui.ComparisonGrid.ClearSelection()
            gui.ComparisonGrid.Rows.Item(0).Selected = True

        Catch ex As Exception
            MsgBox(System.Reflection.MethodInfo.GetCurrentMethod.ToString & ":" & ex.Message)
        Finally
            AnalyzeComparisonButton.Enabled = True
        End Try

    End Sub

    ''' <summary>
    ''' Loads page.Url in ComparisonBrowser and tokenizes both the selected keyword and the page's
    ''' HTML with RunMecab. It then sets page.Notes to each keyword token's share of the counted
    ''' page tokens. Any failure is swallowed and leaves Notes unchanged.
    ''' </summary>
    Private Sub FetchPageDetails(ByRef page As PageResult)
        ' Only the part of speech named by NounCheckBox is counted, and this replaces the list
        ' that the browser handler also reads.
        _extractedWords = New List(Of String)
        _extractedWords.Add(NounCheckBox.Text)

        Dim rcStr As String
        Dim dictprefG As New Dictionary(Of String, String)
        Dim txtI As String
        Dim i As Integer

        ' Both navigations clear _pageHtml and _isInitialized first, then pump messages until
        ' _isInitialized turns True, so _pageHtml is read only after the second wait. _currentPage
        ' points at page throughout, and the waits have no timeout.
        Try
            _pageHtml = ""
            _isInitialized = False
            _currentPage = page
            Me.ComparisonBrowser.Navigate("")

            Do
                If _isInitialized = True Then
                    Exit Do
                Else
                    Application.DoEvents()
                End If
            Loop

            _pageHtml = ""
            _isInitialized = False
            Me.ComparisonBrowser.Navigate(page.Url)

            Do
                If _isInitialized = True Then
                    Exit Do
                Else
                    Application.DoEvents()
                End If
            Loop

            rcStr = _pageHtml

            Dim lineDataG As String()

            Dim dictBumonG As New Dictionary(Of String, Integer)

            Dim tempFilename As String
            Dim titleStr As String
            i = ComparisonKeywordGrid.SelectedRows.Item(0).Index
            Dim stwObj As StreamWriter
            ' The keyword comes from the selected row of ComparisonKeywordGrid, not from page, so
            ' every call in one run measures the same keyword.
            txtI = ComparisonKeywordGrid.Rows(i).Cells(2).Value.ToString
            tempFilename = Me._mecabFolder & "\title.txt"

            stwObj = New StreamWriter(tempFilename, False, System.Text.Encoding.GetEncoding(Me._mecabMojiCode))
            stwObj.Write(txtI)
            stwObj.Close()

            lineDataG = RunMecab(tempFilename)

            ' Each keyword token becomes a key with count 0 and duplicates are dropped. Its own
            ' part of speech is not checked.
            For Each line In lineDataG
                If line.IndexOf(vbTab) > -1 Then
                    titleStr = line.Substring(0, line.IndexOf(vbTab)).Trim
                    Dim wordStr As String = line.Substring(line.IndexOf(vbTab))
                    wordStr = wordStr.Substring(0, wordStr.IndexOf(",")).Trim
                    If Not dictBumonG.ContainsKey(titleStr) Then
                        dictBumonG.Add(titleStr, 0)
                    End If
                End If
            Next

            tempFilename = Me._mecabFolder & "\body.txt"
            stwObj = New StreamWriter(tempFilename, False, System.Text.Encoding.GetEncoding(Me._mecabMojiCode))
            stwObj.Write(rcStr)
            stwObj.Close()

            lineDataG = RunMecab(tempFilename)
            Dim wordN As Long
            wordN = 0
            ' Page tokens count toward wordN only when their part of speech is in _extractedWords,
            ' and a keyword key is incremented only by such tokens.
            For Each line In lineDataG
                If line.IndexOf(vbTab) > -1 Then
                    Dim wordStr As String = line.Substring(0, line.IndexOf(vbTab)).Trim
                    Dim bumonStr As String = line.Substring(line.IndexOf(vbTab))
                    bumonStr = bumonStr.Substring(0, bumonStr.IndexOf(",")).Trim
                    If Me._extractedWords.Contains(bumonStr) Then
                        wordN += 1
                        If dictBumonG.ContainsKey(wordStr) Then
                            dictBumonG(wordStr) += 1
                        End If
                    End If
                End If
            Next

            Dim resultStr As String = ""

            For Each jjj As String In dictBumonG.Keys
                dictprefG.Add(jjj, Format((dictBumonG(jjj) / wordN) * 100, "0.00").ToString & "%")
                resultStr = resultStr & jjj & ":" & Format((dictBumonG(jjj) / wordN) * 100, "0.00").ToString & "%　"
            Next
            page.Notes = resultStr

        Catch ex As Exception

        End Try

    End Sub

    Private Function GetDomainAge(ByVal strUrl As String) As String

        Dim urlString As String = strUrl.ToLower
        Dim rtnDate As String = "-"
        Dim whoisReply As String
        Dim regLastDate As Integer
        Dim ts As TimeSpan
        Dim keika As Integer

        Try
            urlString = urlString.Substring(urlString.IndexOf("//") + 2)
            If urlString.IndexOf("/") > -1 Then
                urlString = urlString.Substring(0, urlString.IndexOf("/"))
            End If
            urlString = urlString.Replace("http://", "")
            urlString = urlString.Replace("www.", "")
            urlString = urlString.Replace("/", "")

            '2.Whoisで登録年月日を取得
            whoisReply = WhoisClient.Query(urlString)
            ' Replies containing "No match" skip parsing. Each marker counts only when found past
            ' position 1. The first two markers take 13 characters at a fixed offset after the
            ' label and parse them as a date.
            If whoisReply.IndexOf("No match") = -1 Then
                '1) Creation Date:     1997.01.23
                regLastDate = whoisReply.IndexOf("Creation Date:")
                If regLastDate > 1 Then
                    rtnDate = whoisReply.Substring(regLastDate + 15, 13)
                    rtnDate = DateTime.Parse(rtnDate).ToString("yyyy/MM/dd")
                End If

                '[2) Created:          18/08/2001
                regLastDate = whoisReply.IndexOf("Created:")
                If regLastDate > 1 Then
                    rtnDate = whoisReply.Substring(regLastDate + 8, 13)
                    rtnDate = DateTime.Parse(rtnDate).ToString("yyyy/MM/dd")
                End If

                '2) ［登録年月日]           2007/06/26
                regLastDate = whoisReply.IndexOf("[" & ChrW(27) & "$BEPO?G/7nF|" & ChrW(27) & "(B]")
                ' For the third marker, the ten characters from offset 18 must be digits apart
                ' from slashes, or the result resets to "-".
                If regLastDate > 1 Then
                    rtnDate = whoisReply.Substring(regLastDate + 18).Trim
                    rtnDate = rtnDate.Substring(0, 10)
                    If IsNumeric(rtnDate.Replace("/", "")) = True Then
                        rtnDate = DateTime.Parse(rtnDate).ToString("yyyy/MM/dd")
                    Else
                        rtnDate = "-"
                    End If
                End If
            End If

            ' Age uses 30-day months rounded to the nearest whole month, so 800 days gives 27
            ' months, shown as 2年3ヶ月. An exception returns whatever rtnDate held at that point.
            If rtnDate <> "-" Then
                ts = DateTime.Now.Subtract(DateTime.Parse(rtnDate))
                keika = CInt(ts.TotalDays / 30)
                rtnDate = Int(keika / 12) & "年" & (keika Mod 12) & "ヶ月"


            End If
            Return rtnDate

        Catch ex As Exception
            Return rtnDate
        End Try
    End Function

    ''' <summary>
    ''' Checks whether a Yahoo directory search for urlString reports any hits. It returns 登録済み when
    ''' the response contains 約 and 登録なし otherwise, and any failure returns "ERROR". The URL is
    ''' appended to the query string as passed, without encoding, and the reply is decoded as UTF-8.
    ''' </summary>
    Private Function CheckYahooListing(ByVal urlString As String) As String

        Dim html As String
        Dim rtnStr As String

        Dim yahooSearchUrl As String = ""

        Try

            yahooSearchUrl = "http://search.yahoo.co.jp/search/dir?ei=EUC-JP&p=" & urlString & "&fr=dir"

            'エンコードを設定
            Dim utf8Encoding As Encoding = Encoding.GetEncoding("UTF-8")

            'URLからデータをDLする
            Dim MyWebReq As WebRequest = WebRequest.Create(yahooSearchUrl)

            'プロキシが設定されてたらプロキシ設定して動作
            Select Case Me.ProxyMode
                ' Same proxy rule as in FetchRank.
                Case "2"
                    MyWebReq.Proxy = Nothing
                Case "3"
                    Dim myProxy As WebProxy = New WebProxy(Me.ProxyHost & ":" & Me.ProxyPort)
                    MyWebReq.Proxy = myProxy
            End Select


            Dim MyWebRes As WebResponse = MyWebReq.GetResponse()
            Dim myStream As Stream = MyWebRes.GetResponseStream()
            Dim sr As New StreamReader(myStream, utf8Encoding)
            html = sr.ReadToEnd()
            sr.Close()
            myStream.Close()
            'ページの内容をStringに

            If html.IndexOf("約") < 0 Then
                rtnStr = "登録なし"
            Else
                rtnStr = "登録済み"
            End If

            Return rtnStr

        Catch ex As Exception
            Dim bValue As String
            bValue = "ERROR"
            Return bValue
        End Try

    End Function


End Class
End Namespace

' Turns stored rank history into charts and fills the link-check tables of the form. LoadSeries
' reads a per-site XML history file under the Data folder into one series per search engine,
' flipping each rank so that better places plot higher. ShowChart gathers one set of series per
' checked keyword row into a chart with a two-week zoom area. A timer-driven state machine walks
' PageRankGrid, and each fetch function advances the shared _checkStage only when its request
' succeeds. A second path visits links collected from PreviewBrowser one by one and saves the next
' position into site.xml.
Imports System.ComponentModel
Imports System.Reflection
Imports System.Xml
Imports System.Net
Imports System.IO
Imports System.Drawing.Color
Imports System.Web
Imports System.Drawing.Drawing2D
Imports System.Text
Imports dotnetCHARTING.WinForms
Namespace RankTracker
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' グラフ専用メソッド
    ''' </summary>
    Private Function LoadSeries(ByVal SiteName As String) As SeriesCollection
        Dim elem As XmlElement
        Dim strDate As String
        Dim g_Rank As Integer
        Dim y_Rank As Integer
        Dim b_Rank As Integer
        Dim h_Rank As Integer
        Dim gm_Rank As Integer
        Dim ym_Rank As Integer
        ' The history file is Data\<SiteName>.xml under the application folder. A missing file
        ' returns Nothing rather than an empty collection, so callers must check for Nothing.
        Dim strXMLPath As String = Application.StartupPath + "\Data\" + SiteName + ".xml"
        Dim accuXml As New Xml.XmlDocument '累積データ
        If (Not File.Exists(strXMLPath)) Then
            Return Nothing
        End If
        '累積xml読み込み
        accuXml.Load(strXMLPath)
        ' All six series are always built and filled. The _use* flags only decide, at the end,
        ' which of them reach the returned collection.
        Dim seriesc As New SeriesCollection
        Dim saveSeriesg As New dotnetCHARTING.WinForms.Series
        Dim saveSeriesy As New dotnetCHARTING.WinForms.Series
        Dim saveSeriesb As New dotnetCHARTING.WinForms.Series
        Dim saveSeriesh As New dotnetCHARTING.WinForms.Series
        Dim saveSeriesgm As New dotnetCHARTING.WinForms.Series
        Dim saveSeriesym As New dotnetCHARTING.WinForms.Series
        saveSeriesg.Name = "Google"
        saveSeriesy.Name = "Yahoo"
        saveSeriesb.Name = "Bing"
        saveSeriesh.Name = "Baidu"
        saveSeriesgm.Name = "GMobile"
        saveSeriesym.Name = "YMobile"
        ' Every child of the root must be an element with a D date attribute. The G, Y, B, H, GM
        ' and YM rank attributes are each optional.
        elem = accuXml.DocumentElement
        Dim elemg As Element
        Dim elemy As Element
        Dim elemb As Element
        Dim elemh As Element
        Dim elemgm As Element
        Dim elemym As Element
        Dim xnList As XmlElement
        '全体を列挙します
        For Each xnList In elem.ChildNodes()
            ' D is required, since a missing D makes Attributes("D") Nothing. It is later parsed
            ' with CDate under the current culture.
            strDate = xnList.Attributes("D").Value() '日付取得
            ' A missing attribute marks that engine as unranked (-1) for this date. A present but
            ' non-numeric value makes CInt throw.
            If (xnList.Attributes("G") Is Nothing) Then
                g_Rank = -1
            Else
                g_Rank = CInt(xnList.Attributes("G").Value())
            End If
            If (xnList.Attributes("Y") Is Nothing) Then
                y_Rank = -1
            Else
                y_Rank = CInt(xnList.Attributes("Y").Value())
            End If
            If (xnList.Attributes("B") Is Nothing) Then
                b_Rank = -1
            Else
                b_Rank = CInt(xnList.Attributes("B").Value())
            End If
            If (xnList.Attributes("H") Is Nothing) Then
                h_Rank = -1
            Else
                h_Rank = CInt(xnList.Attributes("H").Value())
            End If
            If (xnList.Attributes("GM") Is Nothing) Then
                gm_Rank = -1
            Else
                gm_Rank = CInt(xnList.Attributes("GM").Value())
            End If
            If (xnList.Attributes("YM") Is Nothing) Then
                ym_Rank = -1
            Else
                ym_Rank = CInt(xnList.Attributes("YM").Value())
            End If

            ' Each rank r becomes 100 - r so that better places plot higher: rank 1 gives 99 and
            ' rank 100 gives 0. Rank 130 gives -30, which is clamped to 0. The -1 marker skips the
            ' subtraction and is also clamped to 0, so unranked and rank 100 or worse look the
            ' same on the chart.
            If (g_Rank <> -1) Then g_Rank = 100 - g_Rank
            If (g_Rank < 0) Then g_Rank = 0
            If (y_Rank <> -1) Then y_Rank = 100 - y_Rank
            If (y_Rank < 0) Then y_Rank = 0
            If (b_Rank <> -1) Then b_Rank = 100 - b_Rank
            If (b_Rank < 0) Then b_Rank = 0
            If (h_Rank <> -1) Then h_Rank = 100 - h_Rank
            If (h_Rank < 0) Then h_Rank = 0
            If (gm_Rank <> -1) Then gm_Rank = 100 - gm_Rank
            If (gm_Rank < 0) Then gm_Rank = 0
            If (ym_Rank <> -1) Then ym_Rank = 100 - ym_Rank
            If (ym_Rank < 0) Then ym_Rank = 0

            ' A new Element is made for every engine on every date, so each series gets one point
            ' per history entry, including unranked dates plotted at 0.
            elemg = New Element
            elemy = New Element
            elemb = New Element
            elemh = New Element
            elemgm = New Element
            elemym = New Element

            elemg.YValue = g_Rank
            elemg.XDateTime = CDate(strDate)
            saveSeriesg.Elements.Add(elemg)

            elemy.YValue = y_Rank
            elemy.XDateTime = CDate(strDate)
            saveSeriesy.Elements.Add(elemy)

            elemb.YValue = b_Rank
            elemb.XDateTime = CDate(strDate)
            saveSeriesb.Elements.Add(elemb)

            elemh.YValue = h_Rank
            elemh.XDateTime = CDate(strDate)
            saveSeriesh.Elements.Add(elemh)

            elemgm.YValue = gm_Rank
            elemgm.XDateTime = CDate(strDate)
            saveSeriesgm.Elements.Add(elemgm)

            elemym.YValue = ym_Rank
            elemym.XDateTime = CDate(strDate)
            saveSeriesym.Elements.Add(elemym)
        Next

        ' Enabled series are added in a fixed order (Google, Yahoo, Bing, Baidu, GMobile,
        ' YMobile), each with its own color. With no engine enabled, the collection comes back
        ' empty, not Nothing.
        If (_useGoogle) Then
            seriesc.Add(saveSeriesg)
            saveSeriesg.DefaultElement.Color = Drawing.Color.Red
        End If

        If (_useYahoo) Then
            seriesc.Add(saveSeriesy)
            saveSeriesy.DefaultElement.Color = Drawing.Color.Green
        End If

        If (_useBing) Then
            seriesc.Add(saveSeriesb)
            saveSeriesb.DefaultElement.Color = Drawing.Color.Blue
        End If

        If (_useBaidu) Then
            seriesc.Add(saveSeriesh)
            saveSeriesh.DefaultElement.Color = Drawing.Color.Magenta
        End If

        If (_useGoogleMobile) Then
            seriesc.Add(saveSeriesgm)
            saveSeriesgm.DefaultElement.Color = Drawing.Color.Orange
        End If

        If (_useYahooMobile) Then
            seriesc.Add(saveSeriesym)
            saveSeriesym.DefaultElement.Color = Drawing.Color.Pink
        End If

        Return seriesc
    End Function

    ''' <summary>
    ''' Shows only the ChartKeywordGrid rows whose column 1 equals siteIndex and hides the rest. flg
    ''' makes sure only the first matching row is selected. CInt turns an empty cell (Nothing) into
    ''' 0, so such rows match site index 0.
    ''' </summary>
    Private Sub FilterRows(ByVal siteIndex As Integer)
        Dim flg As Boolean = False
        Dim currentRow As DataGridViewRow
        For Each currentRow In ChartKeywordGrid.Rows
            If CInt(currentRow.Cells(1).Value) = siteIndex Then

                currentRow.Visible = True
                If flg = False Then
                    currentRow.Selected = True
                    flg = True
                End If
            Else
                currentRow.Visible = False
            End If

        Next
    End Sub
    Private Sub OnSelectedRowChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChartSiteGrid.SelectionChanged
        Dim siteIndex As Integer
        ' SelectionChanged also fires when the selection becomes empty. Leaving early avoids
        ' indexing SelectedRows(0) on an empty collection.
        If ChartSiteGrid.SelectedRows.Count = 0 Then Exit Sub
        ' Cell 0 of the first selected row holds the site index matched against ChartKeywordGrid's
        ' column 1.
        siteIndex = CInt(ChartSiteGrid.SelectedRows(0).Cells(0).Value)
        FilterRows(siteIndex)
    End Sub
    '検索後のページを下に表示
    Private Sub OnDocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles PreviewBrowser.DocumentCompleted
        ' There are two modes. In auto-search mode, the links of the loaded page are appended to
        ' _collectedLinks and the browser moves on to the next stored link. Otherwise the preview
        ' is shown, and a page whose URL is not among the collected links is opened with
        ' Process.Start, which also sets _closeRequested.
        Try
            If (_isAutoSearch) Then
                CollectLinks()
                NavigateNextLink()
            Else
                PreviewBrowser.Visible = True
                If (Not _collectedLinks.Contains(PreviewBrowser.Url.OriginalString)) Then
                    Process.Start(PreviewBrowser.Url.OriginalString)
                    _closeRequested = True
                End If
            End If
        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod.ToString & ":" & ex.Message)
        Finally
            ' The flag is cleared on every completion, even after an exception. Later completions
            ' therefore take the manual branch until something sets _isAutoSearch again.
            _isAutoSearch = False
        End Try
    End Sub


    ''' <summary>
    ''' Handles the browser's NewWindow event and only records _closeRequested. e.Cancel is left
    ''' unset, so the new window still opens.
    ''' </summary>
    Private Sub OnFormClosing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles PreviewBrowser.NewWindow
        _closeRequested = True
    End Sub

    ''' <summary>
    ''' Removes the same Data\&lt;siteName&gt;.xml file that LoadSeries reads. It does nothing when
    ''' the file is absent.
    ''' </summary>
    Private Sub DeleteSeriesFile(ByVal siteName As String)
        Dim xmlstrPath As String = Application.StartupPath + "\Data\" + siteName + ".xml"
        If (File.Exists(xmlstrPath)) Then
            File.Delete(xmlstrPath)
        End If
    End Sub


    '全件取得メソッド
    Private Sub CollectLinks()
        Dim limit As HtmlElement
        Dim links As HtmlElementCollection
        Dim ssUrl As String

        ' Each anchor's href is trimmed and added to _collectedLinks, with no filtering at this
        ' point. A document without links adds nothing.
        links = PreviewBrowser.Document.Links
        If Not links Is Nothing Then
            For Each limit In links
                ssUrl = limit.GetAttribute("href").ToString().Trim

                _collectedLinks.Add(ssUrl)
            Next
        End If
    End Sub

    ''' <summary>
    ''' _lastKeyword is a 1-based position in _collectedLinks. With 5 links and _lastKeyword 5, link
    ''' index 4 is opened and the position becomes 6. The next call sees 5 &lt; 6, resets to 1,
    ''' opens index 0 and stores 2. A position below 1 makes the indexing throw, and the empty Catch
    ''' swallows it. Callers such as OnTimerTick never see failures from here.
    ''' </summary>
    Private Sub NavigateNextLink()
        Try
            Dim toPersue As String = ""
            If _collectedLinks.Count > 0 Then
                If (_collectedLinks.Count < CInt(_lastKeyword)) Then
                    _lastKeyword = CStr(1)
                End If
                toPersue = _collectedLinks(CInt(_lastKeyword) - 1)
                PreviewBrowser.Navigate(toPersue)
                _lastKeyword = _lastKeyword + 1
                ' After each navigation, the new position is written to SiteConfig/SpId and
                ' site.xml in the application directory is saved. The stored value follows every
                ' step.
                _siteDocument.SelectSingleNode("SiteConfig/SpId").InnerText = _lastKeyword
                _siteDocument.Save(My.Application.Info.DirectoryPath + "\site.xml")
            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Sub OnTimerTick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoSaveTimer.Tick
        Try
            ' The tick proceeds when the first main tab is shown or the secondary tabs are not on
            ' their first page. It returns only when the main tab is not the first and the
            ' secondary tab is the first.
            If MainTabs.SelectedIndex = 0 Or Not SecondaryTabs.SelectedIndex = 0 Then

            Else
                Return
            End If
            NavigateNextLink()
            ' Every completed tick adds one second to the wait. From 5000 ms, the next waits are
            ' 6000 ms, then 7000 ms, and so on. NavigateNextLink swallows its own errors, so the
            ' Catch here only sees failures from the tab checks or the interval update.
            AutoSaveTimer.Interval = AutoSaveTimer.Interval + 1000
        Catch ex As Exception
            ''エラー
            AutoSaveTimer.Enabled = False

            Return
        End Try

    End Sub


    Private Sub OnPageRankCheckClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageRankCheckButton.Click
        ' Acts as a toggle. Starting resets to stage 3 and row 0, so the first tick fetches row 0.
        ' The button stays disabled until OnLinkCheckTick finishes all rows or stops on an
        ' exception.
        If LinkCheckTimer.Enabled = True Then
            LinkCheckTimer.Enabled = False
            _isBusy2 = False
        Else

            _checkStage = 3
            _linkCheckRow = 0
            _isBusy2 = True
            LinkCheckTimer.Enabled = True
            PageRankCheckButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Runs as a state machine, one request per tick. Stage 3 picks the next PageRankGrid row and
    ''' fetches its rank, stage 1 fetches the Google link count and stage 2 the Yahoo count, which
    ''' brings the stage back to 3.
    ''' </summary>
    Private Sub OnLinkCheckTick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LinkCheckTimer.Tick
        Try
            Dim strYahooResult As String

            ' Stage is set to 0 before the fetch. Each fetch function advances _checkStage only on
            ' success; on failure it returns "ERROR" and leaves the stage as it was. A failed rank
            ' fetch leaves stage 0, which moves on to the next row as stage 3 does.
            If _checkStage = 3 Or _checkStage = 0 Then
                ' The row count is checked on every tick, so rows added during a run are still
                ' visited. Once _linkCheckRow reaches the count, the timer stops and the button is
                ' enabled again.
                If PageRankGrid.Rows.Count > _linkCheckRow Then
                    _checkStage = 0
                    _currentMode = 1
                    PageRankGrid.Rows(_linkCheckRow).Selected = True
                    _currentRow = PageRankGrid.Rows(_linkCheckRow)
                    ' Column 1 holds the URL and the rank goes to column 2. _linkCheckRow advances
                    ' whether or not the fetch worked, while _currentRow keeps pointing at this
                    ' row for stages 1 and 2. When every fetch succeeds, a row takes three ticks:
                    ' stage 0 to 1 (rank), 1 to 2 (Google count, column 3), then 2 to 3 (Yahoo
                    ' count, column 4).
                    Dim strGoogleResult As String = GetGoogleRank(CStr(_currentRow.Cells(1).Value))
                    _currentRow.Cells(2).Value = strGoogleResult
                    _linkCheckRow = _linkCheckRow + 1
                Else
                    _isBusy2 = False
                    PageRankCheckButton.Enabled = True
                    LinkCheckTimer.Enabled = False
                    Exit Sub
                End If
            ElseIf _checkStage = 1 Then
                ' The URL is trimmed and lowercased for both link counts, but is passed unchanged
                ' to the rank fetch. A failed count leaves "ERROR" in the cell and keeps the
                ' stage, so the same fetch is retried on every tick until it succeeds.
                strYahooResult = GetGoogleResultCount(_currentRow.Cells(1).Value.ToString.Trim.ToLower)
                _currentRow.Cells(3).Value = strYahooResult
            ElseIf _checkStage = 2 Then
                Dim strYahooMobileRes As String = GetYahooResultCount(_currentRow.Cells(1).Value.ToString.Trim.ToLower)
                _currentRow.Cells(4).Value = strYahooMobileRes
            End If
        Catch ex As Exception
            ' Any exception not caught inside the fetch functions, such as an empty URL cell
            ' failing ToString, stops the whole run and gives the button back.
            LinkCheckTimer.Enabled = False
            _isBusy2 = False
            PageRankCheckButton.Enabled = True
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod.ToString & ":" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The checksum script is built as JScript text and run in the COM script control. Its result
    ''' is passed as the ch parameter of a google.co.jp request with features=Rank, asking about
    ''' info:&lt;url&gt;. The return is the trimmed short response, "圏外" for a long one, or "ERROR"
    ''' on any exception, and _checkStage advances only on success.
    ''' </summary>
    Private Function GetGoogleRank(ByVal strUrl As String) As String
        Dim strPagerank As String
        Dim test As MSScriptControl.ScriptControl
        Dim args As ArrayList
        Dim jsFile As String
        Dim js As System.Text.StringBuilder

        test = New MSScriptControl.ScriptControlClass
        jsFile = "C:\Sample.txt"
        js = New StringBuilder
        ' getPageRank reads its input as url(0), the first item of the ArrayList passed to Run. It
        ' returns "6" followed by the checksum of "info:" plus the URL.
        js.AppendLine("function getPageRank(url){")
        js.AppendLine("var strurl =url(0);")
        js.AppendLine("var http = new ActiveXObject(""Microsoft.XMLHTTP"");")
        js.AppendLine("var ch='6' + _compute_ch_new(""info:"" + strurl);")
        js.AppendLine("return(ch);")
        js.AppendLine("}")

        ' The string is hashed once and the result folded with the shown modulo, mask and shifts.
        ' Twenty rounds of _ws(ch, i*9) each give four bytes, lowest byte first, making an 80-byte
        ' array. That array is hashed again.
        js.AppendLine("function _compute_ch_new(url){")
        js.AppendLine("var ch = _compute_ch(url);")
        js.AppendLine("ch = ((ch % 0x0d) & 7) | ((ch / 7) << 2);")
        js.AppendLine("var ary=new Array,tmp=ch;")
        js.AppendLine("for(i=0;i<20;i++){")
        js.AppendLine("tmp=_ws(ch,i*9);")
        js.AppendLine("ary.push(tmp&0xFF);")
        js.AppendLine("ary.push((tmp>>8)&0xFF);")
        js.AppendLine("ary.push((tmp>>16)&0xFF);")
        js.AppendLine("ary.push((tmp>>24)&0xFF);")
        js.AppendLine("}")
        js.AppendLine("return _compute_ch(url,ary);")
        js.AppendLine("}")

        ' A string becomes bytes first: characters above 255 add a high and a low byte, all others
        ' add one byte. A supplied array is used as it is. Full 12-byte blocks go into a, b and c
        ' as little-endian words, with _mix after each block. The total length and the 0 to 11
        ' leftover bytes are then added before a final mix, and c is returned. For 15 bytes, one
        ' block is mixed and bytes 12 to 14 go into a at shifts 0, 8 and 16.
        js.AppendLine("function _compute_ch(aUrl,aArray){")
        js.AppendLine("var init=0xe6359a60,")
        js.AppendLine("a=0x9e3779b9,")
        js.AppendLine("b=0x9e3779b9,")
        js.AppendLine("c=0xe6359a60,")
        js.AppendLine("k=0;")
        js.AppendLine("var url=new Array,")
        js.AppendLine("len=0;")
        js.AppendLine("if(aArray){")
        js.AppendLine("url=aArray;")
        js.AppendLine("}else{")
        js.AppendLine("for (var i=0;i<aUrl.length;i++){")
        js.AppendLine("var code=aUrl.charCodeAt(i);")
        js.AppendLine("if(code>255){")
        js.AppendLine("url.push(code>>8);")
        js.AppendLine("url.push(code&0xFF);")
        js.AppendLine("}else{")
        js.AppendLine("url.push(code);")
        js.AppendLine("}")
        js.AppendLine("}")
        js.AppendLine("}")

        js.AppendLine("len=url.length;")
        js.AppendLine("")
        js.AppendLine("while(len>=12){")
        js.AppendLine("a=_wa(a, _us(url[k+0] | _us(url[k+1] << 8) | _us(url[k+2] << 16) | _us(url[k+3] << 24)));")
        js.AppendLine("b=_wa(b, _us(url[k+4] | _us(url[k+5] << 8) | _us(url[k+6] << 16) | _us(url[k+7] << 24)));")
        js.AppendLine("c=_wa(c, _us(url[k+8] | _us(url[k+9] << 8) | _us(url[k+10] << 16) | _us(url[k+11] << 24)));")
        js.AppendLine("var tmp=_mix(a, b, c);")
        js.AppendLine("a=tmp[0];b=tmp[1];c=tmp[2];")
        js.AppendLine("k += 12;")
        js.AppendLine("len -= 12;")
        js.AppendLine("}")

        js.AppendLine("c=_wa(c,url.length);")
        js.AppendLine("if(len > 10) c=_wa(c, url[k+10] << 24);")
        js.AppendLine("if(len > 9) c=_wa(c, url[k+9] << 16);")
        js.AppendLine("if(len > 8) c=_wa(c, url[k+8] << 8);")
        js.AppendLine("if(len > 7) b=_wa(b, url[k+7] << 24);")
        js.AppendLine("if(len > 6) b=_wa(b, url[k+6] << 16);")
        js.AppendLine("if(len > 5) b=_wa(b, url[k+5] << 8);")
        js.AppendLine("if(len > 4) b=_wa(b, url[k+4]);")
        js.AppendLine("if(len > 3) a=_wa(a, url[k+3] << 24);")
        js.AppendLine("if(len > 2) a=_wa(a, url[k+2] << 16);")
        js.AppendLine("if(len > 1) a=_wa(a, url[k+1] << 8);")
        js.AppendLine("if(len > 0) a=_wa(a, url[k]);")
        js.AppendLine("")
        js.AppendLine("var tmp = _mix(a,b,c)[2];")
        js.AppendLine("return(tmp);")
        js.AppendLine("}")

        ' Nine subtract-subtract-xor-shift steps over a, b and c. _us after each step keeps every
        ' value in the unsigned 32-bit range.
        js.AppendLine("function _mix(a,b,c){")
        js.AppendLine("a=_ws(a,b); a=_ws(a,c); a ^= c >>> 13;a=_us(a);")
        js.AppendLine("b=_ws(b,c); b=_ws(b,a); b ^= _us((a << 8) % 4294967296);b=_us(b);")
        js.AppendLine("c=_ws(c,a); c=_ws(c,b); c ^= b >>>13;c=_us(c);")
        js.AppendLine("a=_ws(a,b); a=_ws(a,c); a ^= c >>> 12;                    a=_us(a);")
        js.AppendLine("b=_ws(b,c); b=_ws(b,a); b ^= _us((a << 16) % 4294967296); b=_us(b);")
        js.AppendLine("c=_ws(c,a); c=_ws(c,b); c ^= b >>> 5;                     c=_us(c);")
        js.AppendLine("a=_ws(a,b); a=_ws(a,c); a ^= c >>> 3;a=_us(a);")
        js.AppendLine("b=_ws(b,c); b=_ws(b,a); b ^= _us((a << 10) % 4294967296); b=_us(b);")
        js.AppendLine("c=_ws(c,a); c=_ws(c,b); c ^= b >>> 15;                    c=_us(c);")
        js.AppendLine("")
        js.AppendLine("return([a,b,c]);")
        js.AppendLine("}")


        ' JScript % keeps the sign of the dividend, so _us adds 2^32 to negative results. For
        ' example, _ws(1,2) gives -1, which becomes 4294967295, giving 32-bit wraparound.
        js.AppendLine("function _wa(a,b){")
        js.AppendLine("return(_us((a+b)%4294967296));")
        js.AppendLine("}")

        js.AppendLine("function _ws(a,b){")
        js.AppendLine("return(_us((a-b)%4294967296));")
        js.AppendLine("}")


        js.AppendLine("function _us(v){")
        js.AppendLine("return(v<0?v+4294967296:v);")
        js.AppendLine("}")

        Dim url As String = ""
        args = New ArrayList
        Dim ch As String
        args.Add(strUrl)
        Try
            test.Language = "JavaScript"
            test.AddCode(js.ToString)
            ch = CStr(test.Run("getPageRank", args))
            ' The checksum is computed on the raw URL, while the query string carries the
            ' URL-encoded form.
            url = "http://www.google.co.jp/search?client=navclient-auto&features=Rank&q=info:" & HttpUtility.UrlEncode(strUrl) & "&ch=" & ch
            Dim enc As Encoding = Encoding.GetEncoding("Shift_JIS")
            Dim objWReq As WebRequest = WebRequest.Create(url)
            ' ProxyMode "2" turns the proxy off, "3" uses ProxyHost:ProxyPort, and any other value
            ' keeps WebRequest's default proxy. All three fetch functions share this rule.
            If (ProxyMode = "2") Then
                objWReq.Proxy = Nothing
            ElseIf (ProxyMode = "3") Then
                Dim objWP As WebProxy = New WebProxy(ProxyHost + ":" + ProxyPort)
                objWReq.Proxy = objWP
            End If
            Dim objWRes As WebResponse = objWReq.GetResponse()
            Dim objSt As System.IO.Stream = objWRes.GetResponseStream()
            Dim objSR As StreamReader = New StreamReader(objSt, enc)
            Dim objStCnt As String = objSR.ReadToEnd()
            objSR.Close()
            objSt.Close()
            'htmlの先頭部分
            If objStCnt.Length < 20 Then
                objStCnt = objStCnt.Replace("Rank_1:1:", "")
                objStCnt = objStCnt.Replace("Rank_1:2:", "")
            Else
                objStCnt = "圏外"
            End If

            _checkStage = _checkStage + 1
            strPagerank = objStCnt.ToString.Replace(vbCrLf, "").Trim
        Catch ex As Exception
            strPagerank = "ERROR"
        End Try
        Return strPagerank
    End Function

    ''' <summary>
    ''' Searches google.co.jp for link:&lt;url&gt;, reads the page as Shift_JIS, and takes the text
    ''' just before the first "件". It returns "0" when "件" is absent and "ERROR" on any exception,
    ''' leaving the stage unchanged in that case.
    ''' </summary>
    Private Function GetGoogleResultCount(ByVal targetSt As String) As String
        Dim strResult As String
        Dim strAllCount As String = ""
        Dim strAllSelect As String = ""
        Dim strResCount As String = ""

        Try
            strAllCount = "link:" + targetSt
            strAllCount = HttpUtility.UrlEncode(strAllCount)
            strAllSelect = "http://www.google.co.jp/search?hl=ja&q=" + strAllCount
            Dim enc As Encoding = Encoding.GetEncoding("Shift_JIS")
            Dim objWReq As WebRequest = WebRequest.Create(strAllSelect)

            If (ProxyMode = "2") Then
                objWReq.Proxy = Nothing
            ElseIf (ProxyMode = "3") Then
                Dim objWP As WebProxy = New WebProxy(ProxyHost + ":" + ProxyPort)
                objWReq.Proxy = objWP
            End If

            Dim objWRes As WebResponse = objWReq.GetResponse()
            Dim objSt As System.IO.Stream = objWRes.GetResponseStream()
            Dim objSR As StreamReader = New StreamReader(objSt, enc)
            Dim objStCnt As String = objSR.ReadToEnd()
            objSR.Close()
            objSt.Close()
            If (objStCnt.IndexOf("件") < 0) Then
                strResCount = CStr(0)
            Else
                ' Uses the 20 characters before "件" and keeps what follows the last ">" in them.
                ' For a window of "<div id=r>約 1,230 ", this gives "約 1,230 ", then "1,230". If a
                ' tag closes between the number and "件", the result is empty. If "件" sits within
                ' the first 20 characters, Substring throws and the result is "ERROR".
                strResCount = objStCnt.Substring(objStCnt.IndexOf("件") - 20, 20)
                strResCount = strResCount.Substring(strResCount.LastIndexOf(">") + 1)
                strResCount = strResCount.Replace("約", "")
                strResCount = strResCount.Trim()
            End If
            _checkStage = _checkStage + 1
            strResult = strResCount.Trim
        Catch ex As Exception
            strResult = "ERROR"
        End Try
        Return strResult
    End Function

    ''' <summary>
    ''' Searches Yahoo Japan for link:&lt;url&gt;, reads the page as UTF-8, and takes the count
    ''' between the first "約" and the following "件".
    ''' </summary>
    Private Function GetYahooResultCount(ByVal strUrlt As String) As String
        Dim strResult As String = ""
        Dim strAllCount As String = ""
        Dim strAllSelect As String = ""
        Try
            strAllCount = "link:" + strUrlt
            strAllCount = HttpUtility.UrlEncode(strAllCount)
            strAllSelect = "http://search.yahoo.co.jp/search?p=" + strAllCount
            Dim enc As Encoding = Encoding.GetEncoding("UTF-8")
            Dim objWReq As WebRequest = WebRequest.Create(strAllSelect)

            If (ProxyMode = "2") Then
                objWReq.Proxy = Nothing
            ElseIf (ProxyMode = "3") Then
                Dim objWP As WebProxy = New WebProxy(ProxyHost + ":" + ProxyPort)
                objWReq.Proxy = objWP
            End If

            Dim objWRes As WebResponse = objWReq.GetResponse()
            Dim objSt As System.IO.Stream = objWRes.GetResponseStream()
            Dim objSR As StreamReader = New StreamReader(objSt, enc)
            Dim objStCnt As String = objSR.ReadToEnd()
            objSR.Close()
            objSt.Close()
            Dim strResult2 As String = ""
            If (objStCnt.IndexOf("約") < 0) Then
                strResult2 = CStr(0)
            Else
                ' Takes 100 characters starting at the first "約", which throws and gives "ERROR"
                ' when fewer remain. Every "約" in that window is removed, the text is cut at the
                ' first "件", and everything up to the first ">" is dropped. For "約12,300件の…", this
                ' yields "12,300". If no "件" falls in the window, Substring(0, -1) throws.
                strResult2 = objStCnt.Substring(objStCnt.IndexOf("約"), 100)
                strResult2 = strResult2.Replace("約", "")
                strResult2 = strResult2.Substring(0, strResult2.IndexOf("件"))
                strResult2 = strResult2.Substring(strResult2.IndexOf(">") + 1)
            End If
            _checkStage = _checkStage + 1
            strResult = strResult2
        Catch ex As Exception
            strResult = "ERROR"
        End Try
        Return strResult
    End Function

    ''' <summary>
    ''' Each checked row adds an entry keyed "column1_column0" whose value is "column3_column4". Two
    ''' checked rows with the same key make Hashtable.Add throw an ArgumentException, which this
    ''' handler does not catch.
    ''' </summary>
    Private Sub OnShowChartClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KeywordChartButton.Click
        Dim searchKey As New Hashtable
        Dim keyStr As String
        Dim siteName As String
        Dim currentRow As DataGridViewRow

        '選択されたものを表示する
        For Each currentRow In KeywordChartGrid.Rows

            ' With late binding, an unset checkbox cell (Nothing) compares as False, so it counts
            ' as unchecked.
            If currentRow.Cells(2).Value = True Then
                keyStr = CStr(currentRow.Cells(3).Value & "_" & currentRow.Cells(4).Value)
                siteName = CStr(currentRow.Cells(1).Value & "_" & currentRow.Cells(0).Value)
                searchKey.Add(siteName, keyStr)
            End If
        Next

        If searchKey.Count = 0 Then
            MsgBox("検索キーワードを選択してください。")
            Return
        End If
        ShowChart(searchKey)
    End Sub

    ''' <summary>
    ''' Creates a chart that fills its container and applies ConfigureChart2. The running
    ''' SeriesCollection is passed through BuildHistorySeries once per site key and keyword pair.
    ''' Hashtable enumeration order is not the order of the grid rows, so series order can differ
    ''' from the selection.
    ''' </summary>
    Private Sub ShowChart(ByVal p_searchKey As Hashtable)
        Dim graphChart As New Chart
        Dim datestr As DateTime
        graphChart.Dock = DockStyle.Fill
        ConfigureChart2(graphChart)
        Dim seriesc As New SeriesCollection
        '複数キーワードの場合はsearchkeyの数だけグラフを書く
        For Each sKeyName As String In p_searchKey.Keys
            seriesc = BuildHistorySeries(seriesc, sKeyName, CStr(p_searchKey(sKeyName)))
        Next

        graphChart.SeriesCollection.Add(seriesc)
        ' The main Y axis is replaced by one calculated through InvertRank and fixed to the range
        ' 0–140. The zoom area below gets the same calculation, so both areas label values the
        ' same way.
        graphChart.YAxis = graphChart.YAxis.Calculate("検索順位", AddressOf InvertRank)
        graphChart.YAxis.ScaleRange = New ScaleRange(0, 140)

        datestr = DateTime.Now
        ' The zoom area spans the last 14 days up to now on the X axis and is linked with a
        ' royal-blue dashed line. Its points show their values on a white background.
        Dim reportchart As dotnetCHARTING.WinForms.ChartArea = graphChart.ChartArea.GetXZoomChartArea(graphChart.XAxis, New ScaleRange(datestr.AddDays(-14), datestr), New Line(RoyalBlue, DashStyle.Dash))
        reportchart.DefaultElement.ShowValue = True
        reportchart.Background.Color = Color.White
        graphChart.ExtraChartAreas.Add(reportchart)
        reportchart.YAxis = graphChart.YAxis.Calculate("検索順位", AddressOf InvertRank)
        ' When checked, the chart opens in its own window. Otherwise it replaces whatever
        ' KeywordChartChartGroup showed and is kept in _chartSecondary.
        If (KeywordChartNewWindowCheckBox.Checked) Then
            ' A chart shown in its own window lives with that ChartForm and is not stored in
            ' _chartSecondary.
            Dim newwind As New ChartForm
            newwind.Text = graphChart.Title
            newwind.ChartGroup.Controls.Add(graphChart)
            newwind.Show(Me)
        Else
            ' Controls.Clear only detaches controls without disposing them. The previous chart is
            ' therefore disposed through _chartSecondary first.
            If _chartSecondary IsNot Nothing Then _chartSecondary.Dispose()
            Me.KeywordChartChartGroup.Controls.Clear()
            Me.KeywordChartChartGroup.Controls.Add(graphChart)
            _chartSecondary = graphChart
        End If

        graphChart.Refresh()

    End Sub


End Class
End Namespace

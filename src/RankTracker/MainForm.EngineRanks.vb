' Finds where a site ranks for the current query's keyword on Google, Yahoo, Bing and Baidu, and
' handles the analysis button. Each Check…Rank function turns the keyword into a query string and
' takes a host string from _siteTable. It then loops over result pages: it fetches each page over
' HTTP, splits the HTML on an engine-specific marker, reads the total hit count from the first
' page, and counts result blocks until one contains the host. Results are written into the
' engine's Rank, Count and ResultPage fields of _currentQuery, with "圏外" when the page limits run
' out. StripTags is shared by all four to reduce matched HTML to text, and _resultCount,
' _searchCount and the proxy settings drive every request.
Imports System.IO
Imports System.Net
Imports System.Web

Namespace RankTracker
Partial Public Class MainForm
    Inherits Form

    '選択された品詞リスト

#Region "Google URL取得処理"

    ''' <summary>
    ''' Googleの場合
    ''' </summary>
    Private Function CheckGoogleRank() As Boolean

        Dim ktAryResultBef() As String
        Dim strBufBef As String
        Dim result As String
        Dim strEncoding As System.Text.Encoding


        Dim fl As Boolean
        Dim filePath As String = ""
        Dim proxyObj As WebProxy
        Dim myReq As WebRequest
        Dim myRes As WebResponse
        Dim sr As StreamReader
        Dim st As Stream

        ' Zero-based page index; multiplied by _resultCount it gives the start offset of the next
        ' request.
        Dim page As Integer = 0

        Dim 件数 As String = ""

        Dim max As Integer = 0
        Dim searchBef As Integer
        ' Running count of result blocks seen across all pages; its value at the moment of a match
        ' is the reported rank.
        Dim searchAft As Integer = 0
        ' Value of searchAft after the previous page; if a page adds no blocks, searchAft still
        ' equals it and the loop stops.
        Dim searchmax As Integer = 0
        Dim strSearch As String = ""
        Dim 表示件数 As String = CType(_resultCount, String)


        Try
            ' Each space-separated word is URL-encoded and joined with "+", and the trailing "+"
            ' is cut by Mid, so "abc def" becomes "abc+def".
            Dim ktAryResult() As String = Split(_currentQuery.Keyword, " ")

            For Each kw As String In ktAryResult

                strSearch += HttpUtility.UrlEncode(kw) + "+"

            Next

            strSearch = Mid(strSearch, 1, strSearch.Length - 1)
            ' The second element of the _siteTable entry for SiteId is the site address searched
            ' for in result titles.
            Dim subDomain As String = _siteTable(_currentQuery.SiteId)(1)


            If DistinguishWww = False Then
                subDomain = subDomain.Replace("http://www.", "")
                subDomain = subDomain.Replace("http://", "")

            Else
                subDomain = subDomain.Replace("http://", "")
            End If

            '-------------
            ' Google検索エンジンアクセス
            '-------------

            Do
                If page = 0 Then
                    filePath = "http://www.google.co.jp/search?num=" + 表示件数 + "&hl=ja&q=" + strSearch

                Else
                    ' num sets the results per page and start is zero-based: with _resultCount 10,
                    ' page 2 requests start=20.
                    filePath = "http://www.google.co.jp/search?num=" + 表示件数 + "&hl=ja&q=" + strSearch + "&start=" + CType(page * _resultCount, String)

                End If

                ' The Google page is decoded as Shift_JIS; the other three engines are read as
                ' UTF-8.
                strEncoding = System.Text.Encoding.GetEncoding("Shift_JIS")

                myReq = WebRequest.Create(filePath)

                ' Mode "2" clears the proxy so the request goes direct, mode "3" uses
                ' ProxyHost:ProxyPort, and any other value keeps WebRequest's default proxy.
                If ProxyMode = "2" Then
                    myReq.Proxy = Nothing
                ElseIf ProxyMode = "3" Then
                    proxyObj = New WebProxy(ProxyHost + ":" + ProxyPort)
                    myReq.Proxy = proxyObj
                End If


                myRes = myReq.GetResponse()

                st = myRes.GetResponseStream()

                sr = New StreamReader(st, strEncoding)

                result = sr.ReadToEnd()
                sr.Close()
                st.Close()
                myRes.Close()

                ' Element 0 is everything before the first result heading and carries the hit
                ' count; elements 1 onward are one result each.
                ktAryResultBef = Split(result, "<h3 class=""r")

                If page = 0 Then

                    Try
                        strBufBef = ktAryResultBef(0) '最初の１つ目を取る
                        ' The count is cut from ">約" up to the next "件", then the leading ">" and
                        ' "約" are dropped and tags stripped: ">約 1,230 件" gives "1,230".
                        searchBef = strBufBef.IndexOf(">約")
                        ' Unlike the other engines, a missing count does not end the search here;
                        ' 件数 takes _resultCount, so max is still numeric and the rank scan runs.
                        If searchBef < 0 Then

                            _currentQuery.GoogleCount = "該当なし"
                            件数 = _resultCount
                            Exit Try
                        End If
                        件数 = strBufBef.Substring(searchBef)
                        件数 = 件数.Substring(0, 件数.IndexOf("件"))
                        件数 = 件数.Substring(件数.IndexOf(">") + 1)
                        件数 = 件数.Replace("約", "")
                        件数 = StripTags(件数)

                        _currentQuery.GoogleCount = 件数
                    Catch ex As Exception
                        ' On a parse failure 件数 becomes _resultCount, so the max check below stays
                        ' numeric.
                        _currentQuery.GoogleCount = "件数取得エラー"
                        件数 = CType(_resultCount, String)

                    End Try

                    ' max caps how far paging goes: a count of 45 with _searchCount 100 gives 45,
                    ' and a count of 5000 or a non-numeric count gives 100.
                    If (IsNumeric(件数) = False) OrElse (CLng(件数) > _searchCount) Then
                        max = _searchCount

                    Else
                        max = 件数
                    End If

                End If

                '順位取得
                For k = 1 To UBound(ktAryResultBef)
                    strBufBef = ktAryResultBef(k)

                    ' Only the title block up to the first "</h3>" is matched against the domain,
                    ' so snippet text cannot count as a hit. If "</h3>" is missing, IndexOf gives
                    ' -1, Substring throws, and the outer Catch reports the error.
                    strBufBef = strBufBef.Substring(0, strBufBef.IndexOf("</h3>"))
                    ' Incremented before the match test, so the first block on the first page is
                    ' rank 1.
                    searchAft += 1

                    If strBufBef.IndexOf(subDomain) > -1 Then


                        _currentQuery.GoogleRank = CType(searchAft, String)
                        ' The stored title is the heading HTML cut at "</h3>" with its tags
                        ' removed.
                        _currentQuery.GoogleResultPage = StripTags(strBufBef)
                        fl = True
                        Return fl
                    End If
                Next

                ' Rounds the running count to a multiple of ten: a last page holding 7 results
                ' gives CInt(0.7) * 10 = 10.
                searchAft = CInt(searchAft / 10) * 10

                ' Paging continues only while the count is below both _searchCount and max and the
                ' last page added results; for example, 10 after the first page with max 45 goes
                ' on, but a second page with no blocks leaves searchAft at 10 = searchmax and ends
                ' with "圏外".
                If (searchAft < _searchCount) AndAlso (searchAft < max) AndAlso (searchAft <> searchmax) Then

                    searchmax = searchAft
                    ' Rounds down to a multiple of _resultCount: with _resultCount 100, a count of
                    ' 150 becomes 100.
                    searchAft = Int(searchAft / _resultCount) * _resultCount

                Else

                    _currentQuery.GoogleRank = "圏外"
                    fl = True
                    Return fl
                End If

                page = page + 1

            Loop


        Catch ex As Exception
            ' Any network or parsing exception is shown and returns False with the rank left empty.
            ' Every other exit of this function returns True, so the result is read only from the
            ' _currentQuery fields.
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod.ToString & ":" & ex.Message)
            _currentQuery.GoogleRank = ""
            _currentQuery.GoogleResultPage = ""
            fl = False
            Return fl

        Finally

        End Try

        Return fl

    End Function

#Region "yahoo"

    ''' <summary>
    ''' Yahooの場合
    ''' </summary>
    Private Function CheckYahooRank() As Boolean

        Dim ktAryResult() As String
        Dim strBuf As String
        Dim result As String
        Dim strEncoding As System.Text.Encoding

        Dim fl As Boolean
        Dim filePath As String = ""
        Dim proxyObj As WebProxy
        Dim myReq As WebRequest
        Dim myRes As WebResponse
        Dim sr As StreamReader
        Dim st As Stream

        Dim page As Integer = 0

        Dim 件数 As String = ""

        Dim max As Integer = 0
        Dim searchBef As Integer
        Dim searchAft As Integer = 0
        Dim searchmax As Integer = 0
        Dim strSearch As String = ""
        Dim 表示件数 As String = CType(_resultCount, String)

        Try
            Dim ktAryResultBef() As String = Split(_currentQuery.Keyword, " ")

            For Each kw As String In ktAryResultBef

                strSearch += HttpUtility.UrlEncode(kw) + "+"


            Next

            strSearch = Mid(strSearch, 1, strSearch.Length - 1)
            Dim subDomain As String = _siteTable(_currentQuery.SiteId)(1)

            If DistinguishWww = False Then
                subDomain = subDomain.Replace("http://www.", "")
                subDomain = subDomain.Replace("http://", "")

            Else
                subDomain = subDomain.Replace("http://", "")
            End If
            Do
                If page = 0 Then
                    filePath = "http://search.yahoo.co.jp/search?n=" + 表示件数 + "&p=" + strSearch


                Else
                    ' Yahoo's b is one-based: with _resultCount 10, page 2 requests b=21.
                    filePath = "http://search.yahoo.co.jp/search?n=" + 表示件数 + "&p=" + strSearch + "&b=" + CType(((page * _resultCount) + 1), String)

                End If


                strEncoding = System.Text.Encoding.GetEncoding("UTF-8")
                myReq = WebRequest.Create(filePath)

                If ProxyMode = "2" Then
                    myReq.Proxy = Nothing
                ElseIf ProxyMode = "3" Then
                    proxyObj = New WebProxy(ProxyHost + ":" + ProxyPort)
                    myReq.Proxy = proxyObj
                End If


                myRes = myReq.GetResponse()

                st = myRes.GetResponseStream()

                sr = New StreamReader(st, strEncoding)

                result = sr.ReadToEnd()
                sr.Close()
                st.Close()
                myRes.Close()

                ' The header before the first "<ol>" holds the count. Without "<ol>", Substring
                ' throws and the Catch reports the error.
                strBuf = result.Substring(0, result.IndexOf("<ol>"))

                ' After this cut result starts with "<ol>", so IndexOf("<ol>") on the next line is
                ' 0 and the length is the position of "</ol>", which keeps the list without its
                ' closing tag.
                result = result.Substring(result.IndexOf("<ol>"))
                result = result.Substring(0, result.IndexOf("</ol>") - result.IndexOf("<ol>"))
                ' Element 0 is the "<ol>" prefix, so the rank loop starts at index 1.
                ktAryResult = Split(result, "<li>")

                If page = 0 Then


                    Try
                        ' The marker "件目 / 約" is 6 characters long, so adding 6 starts the count
                        ' right after it.
                        searchBef = strBuf.IndexOf("件目 / 約")
                        ' Without a count marker Yahoo ends at once with "圏外" and skips the rank
                        ' scan.
                        If searchBef < 0 Then

                            _currentQuery.YahooCount = "該当なし"
                            _currentQuery.YahooRank = "圏外"
                            _currentQuery.YahooResultPage = ""
                            fl = True
                            Return fl
                        End If
                        件数 = strBuf.Substring(searchBef + 6)
                        件数 = 件数.Substring(0, 件数.IndexOf("件"))
                        件数 = StripTags(件数)
                        _currentQuery.YahooCount = 件数

                    Catch ex As Exception
                        件数 = "件数取得エラー"
                        _currentQuery.YahooCount = 件数


                    End Try

                    If (IsNumeric(件数) = False) OrElse (CLng(件数) > _searchCount) Then
                        max = _searchCount
                    Else
                        max = 件数
                    End If
                End If

                '順位取得

                For p = 1 To UBound(ktAryResult)
                    strBuf = ktAryResult(p)
                    searchAft += 1
                    ' Yahoo matches the host anywhere in the list item, not only in its title, and
                    ' cuts the title only after a match.
                    If strBuf.IndexOf(subDomain) > -1 Then
                        ' The title is cut at the first "<div>" after the match. If "<div>" is
                        ' missing, the Catch reports the error.
                        strBuf = strBuf.Substring(0, strBuf.IndexOf("<div>"))
                        _currentQuery.YahooRank = CType(searchAft, String)
                        _currentQuery.YahooResultPage = StripTags(strBuf)
                        fl = True

                        Return fl
                    End If
                Next

                searchAft = CInt(searchAft / 10) * 10

                If (searchAft < _searchCount) AndAlso (searchAft < max) AndAlso (searchAft <> searchmax) Then
                    searchmax = searchAft
                    searchAft = Int(searchAft / _resultCount) * _resultCount
                Else
                    _currentQuery.YahooRank = "圏外"
                    fl = True
                    Return fl
                End If
                page = page + 1

            Loop

        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod.ToString & ":" & ex.Message)
            _currentQuery.YahooRank = ""
            _currentQuery.YahooResultPage = ""
            fl = False
            Return fl

        Finally
        End Try

        Return fl

    End Function

#End Region

#Region "bing"

    ''' <summary>
    ''' Bingの場合
    ''' </summary>
    Private Function CheckBingRank() As Boolean

        Dim ktAryResult() As String
        Dim strBuf As String
        Dim result As String
        Dim strEncoding As System.Text.Encoding


        Dim fl As Boolean
        Dim str As String = ""
        Dim proxyObj As WebProxy
        Dim myReq As WebRequest
        Dim myRes As WebResponse
        Dim sr As StreamReader
        Dim st As Stream

        Dim page As Integer = 0

        Dim 件数 As String = ""

        Dim max As Integer = 0
        Dim searchBef As Integer
        Dim searchAft As Integer = 0
        Dim searchmax As Integer = 0
        Dim strSearch As String = ""

        Try
            Dim ktAryResultBef() As String = Split(_currentQuery.Keyword, " ")

            For Each kw As String In ktAryResultBef

                strSearch += HttpUtility.UrlEncode(kw) + "+"


            Next

            strSearch = Mid(strSearch, 1, strSearch.Length - 1)
            Dim subDomain As String = _siteTable(_currentQuery.SiteId)(1)

            If DistinguishWww = False Then
                subDomain = subDomain.Replace("http://www.", "")
                subDomain = subDomain.Replace("http://", "")

            Else
                subDomain = subDomain.Replace("http://", "")
            End If
            Do
                If page = 0 Then
                    ' Bing gets no per-page count parameter; later pages start at searchAft + 1,
                    ' so after a first page whose count rounds to 10 the next request uses
                    ' first=11.
                    str = "http://www.bing.com/search?q=" + strSearch + "&filt=all"

                Else
                    str = "http://www.bing.com/search?q=" + strSearch + "&filt=all&first=" + CType((searchAft + 1), String)

                End If


                strEncoding = System.Text.Encoding.GetEncoding("UTF-8")
                myReq = WebRequest.Create(str)

                If ProxyMode = "2" Then
                    myReq.Proxy = Nothing
                ElseIf ProxyMode = "3" Then
                    proxyObj = New WebProxy(ProxyHost + ":" + ProxyPort)
                    myReq.Proxy = proxyObj
                End If

                myRes = myReq.GetResponse()

                st = myRes.GetResponseStream()

                sr = New StreamReader(st, strEncoding)

                result = sr.ReadToEnd()
                sr.Close()
                st.Close()
                myRes.Close()

                ' Each "sb_tlst" block is one result; element 0 holds the count span.
                ktAryResult = Split(result, "<div class=""sb_tlst"">")

                If page = 0 Then


                    Try

                        ' The count runs from the sb_count span to the next "件"; after "約" is
                        ' removed and the text trimmed, everything through the first "(" is
                        ' dropped (with no "(" IndexOf gives -1 and the whole text stays), then
                        ' the span tag is stripped.
                        strBuf = ktAryResult(0)
                        '最初の１つ目を取る
                        searchBef = strBuf.IndexOf("<span class=""sb_count"" id=""count"">")
                        If searchBef < 0 Then

                            _currentQuery.BingCount = "該当なし"

                            _currentQuery.BingRank = "圏外"
                            _currentQuery.BingResultPage = ""

                            fl = True

                            Return fl

                        End If
                        件数 = strBuf.Substring(searchBef)
                        件数 = 件数.Substring(0, 件数.IndexOf("件"))

                        件数 = 件数.Replace("約", "").Trim()
                        件数 = 件数.Substring(件数.IndexOf("(") + 1)
                        件数 = StripTags(件数)

                        _currentQuery.BingCount = 件数

                    Catch ex As Exception
                        件数 = "件数取得エラー"
                        _currentQuery.BingCount = 件数

                    End Try

                    If (IsNumeric(件数) = False) OrElse (CLng(件数) > _searchCount) Then
                        max = _searchCount
                    Else
                        max = 件数
                    End If
                End If

                '順位取得
                For k = 1 To UBound(ktAryResult)
                    strBuf = ktAryResult(k)

                    strBuf = strBuf.Substring(0, strBuf.IndexOf("</h3>"))
                    searchAft += 1

                    If strBuf.IndexOf(subDomain) > -1 Then
                        _currentQuery.BingRank = CType(searchAft, String)
                        _currentQuery.BingResultPage = StripTags(strBuf)
                        fl = True
                        Return fl
                    End If
                Next

                searchAft = CInt(searchAft / 10) * 10

                ' Unlike the other engines, searchAft is not rounded down to _resultCount here, so
                ' the next offset follows the ten-rounded block count directly.
                If (searchAft < _searchCount) AndAlso (searchAft < max) AndAlso (searchAft <> searchmax) Then
                    searchmax = searchAft
                Else
                    _currentQuery.BingRank = "圏外"

                    fl = True
                    Return fl
                End If
                page = page + 1

            Loop

        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod.ToString & ":" & ex.Message)
            _currentQuery.BingRank = ""
            _currentQuery.BingResultPage = ""
            fl = False
            Return fl

        Finally

        End Try

        Return fl

    End Function

#End Region

#Region "Baidu"

    ''' <summary>
    ''' Baiduの場合
    ''' </summary>
    Private Function CheckBaiduRank() As Boolean

        Dim ktAryResult() As String
        Dim strResultBef As String
        Dim result As String
        Dim strEncoding As System.Text.Encoding


        Dim fl As Boolean
        Dim filePath As String = ""
        Dim proxyObj As WebProxy
        Dim myReq As WebRequest
        Dim myRes As WebResponse
        Dim sr As StreamReader
        Dim st As Stream

        Dim page As Integer = 0

        Dim 件数 As String = ""

        Dim max As Integer = 0
        Dim searchBef As Integer
        Dim searchAft As Integer = 0
        Dim searchmax As Integer = 0
        Dim strSearch As String = ""
        Dim 表示件数 As String = CType(_resultCount, String)

        Try
            Dim ktAryResultBef() As String
            ktAryResultBef = Split(_currentQuery.Keyword, " ")

            For Each kw As String In ktAryResultBef

                strSearch += HttpUtility.UrlEncode(kw) + "+"


            Next

            strSearch = Mid(strSearch, 1, strSearch.Length - 1)
            Dim subDomain As String = _siteTable(_currentQuery.SiteId)(1)

            If DistinguishWww = False Then
                subDomain = subDomain.Replace("http://www.", "")
                subDomain = subDomain.Replace("http://", "")

            Else
                subDomain = subDomain.Replace("http://", "")
            End If


            Do
                If page = 0 Then
                    filePath = "http://www.baidu.jp/s?tn=baidujp&ie=utf-8&rn=" + 表示件数 + "&wd=" + strSearch

                Else
                    ' rn is the per-page count and pn the zero-based offset, as with Google's num
                    ' and start.
                    filePath = "http://www.baidu.jp/s?tn=baidujp&ie=utf-8&rn=" + 表示件数 + "&wd=" + strSearch + "&pn=" + CType(page * _resultCount, String)

                End If


                strEncoding = System.Text.Encoding.GetEncoding("UTF-8")
                myReq = WebRequest.Create(filePath)

                If ProxyMode = "2" Then
                    myReq.Proxy = Nothing
                ElseIf ProxyMode = "3" Then
                    proxyObj = New WebProxy(ProxyHost + ":" + ProxyPort)
                    myReq.Proxy = proxyObj
                End If


                myRes = myReq.GetResponse()

                st = myRes.GetResponseStream()

                sr = New StreamReader(st, strEncoding)

                result = sr.ReadToEnd()
                sr.Close()
                st.Close()
                myRes.Close()

                ' Each "web" block is one result; element 0 holds the count.
                ktAryResult = Split(result, "<div class=""web"">")

                If page = 0 Then


                    Try
                        ' The marker "/ <strong>" is 10 characters long, so adding 10 starts right
                        ' after it; the text is then cut before "件中" and tags are stripped.
                        strResultBef = ktAryResult(0)
                        '最初の１つ目を取る
                        searchBef = strResultBef.IndexOf("/ <strong>")
                        If searchBef < 0 Then

                            _currentQuery.BaiduCount = "該当なし"

                            _currentQuery.BaiduRank = "圏外"
                            _currentQuery.BaiduResultPage = ""

                            fl = True
                            Return fl

                        End If
                        件数 = strResultBef.Substring((searchBef + 10))
                        件数 = 件数.Replace("約", "")
                        件数 = 件数.Substring(0, 件数.IndexOf("件中"))
                        件数 = StripTags(件数)

                        _currentQuery.BaiduCount = 件数
                    Catch ex As Exception
                        件数 = "件数取得エラー"
                        _currentQuery.BaiduCount = 件数

                    End Try

                    If (IsNumeric(件数) = False) OrElse (CLng(件数) > _searchCount) Then
                        max = _searchCount
                    Else
                        max = 件数
                    End If

                End If

                '順位取得
                For k = 1 To UBound(ktAryResult)
                    strResultBef = ktAryResult(k)

                    strResultBef = strResultBef.Substring(0, strResultBef.IndexOf("</h3>"))
                    searchAft += 1

                    If strResultBef.IndexOf(subDomain) > -1 Then


                        _currentQuery.BaiduRank = CType(searchAft, String)
                        _currentQuery.BaiduResultPage = StripTags(strResultBef)

                        fl = True
                        Return fl
                    End If
                Next

                searchAft = CInt(searchAft / 10) * 10

                If (searchAft < _searchCount) AndAlso (searchAft < max) AndAlso (searchAft <> searchmax) Then
                    searchmax = searchAft
                    searchAft = Int(searchAft / _resultCount) * _resultCount
                Else
                    _currentQuery.BaiduRank = "圏外"
                    fl = True
                    Return fl
                End If
                page = page + 1

            Loop

        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod.ToString & ":" & ex.Message)
            _currentQuery.BaiduRank = ""
            _currentQuery.BaiduResultPage = ""
            fl = False
            Return fl

        Finally

        End Try

        Return fl

    End Function

#End Region


    '取得部分取り出し関数
    Private Function StripTags(ByVal str As String) As String

        ' Runs only while both a "<" and a ">" remain, so a lone "<" or ">" is left in the text.
        While (str.IndexOf("<") > -1) And (str.IndexOf(">") > -1)

            ' A ">" before the first "<" is the tail of a tag cut off at the start, so everything
            ' through it is dropped: "a>b<i>c</i>" becomes "b<i>c</i>".
            If str.IndexOf("<") > str.IndexOf(">") Then
                str = str.Substring(str.IndexOf(">") + 1)
            Else

                ' Removes the text from the first "<" to the first ">"; Replace drops every copy
                ' of that exact tag, so "b<i>c</i>" then "bc</i>" reduce to "bc".
                Dim replacestr As String = str.Substring(str.IndexOf("<"), ((str.IndexOf(">") - str.IndexOf("<")) + 1))
                str = str.Replace(replacestr, "")

            End If

        End While

        ' Trimming removes spaces left at either end, such as those around a hit count.
        Return str.Trim()


    End Function


#End Region


    '「抽出」ボタンクリック処理
    Private Sub RunMecabAnalysis(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnalyzeButton.Click

        'Mecabの生存確認
        Dim strMecabPass As String = _mecabFolder + "\bin\mecab.exe"
        ' The analysis needs mecab.exe under the bin folder of _mecabFolder; without it the
        ' handler stops before touching any state.
        If File.Exists(strMecabPass) = False Then
            MsgBox("Mecabをインストールしてください。")
            Exit Sub
        End If

        'URL・ファイル名の入力チェック
        If SourceTextBox.Text = String.Empty Then
            MsgBox("URL・ファイル名を入力してください。")
            Exit Sub
        End If

        '品詞リストの生成
        _extractedWords = New List(Of String)
        ' Each checked box adds its own Text to the list, so the label shown on the form is the
        ' value stored.
        If NounCheckBox.Checked Then _extractedWords.Add(NounCheckBox.Text)
        If AdjectiveCheckBox.Checked Then _extractedWords.Add(AdjectiveCheckBox.Text)
        If ParticleCheckBox.Checked Then _extractedWords.Add(ParticleCheckBox.Text)
        If AdverbCheckBox.Checked Then _extractedWords.Add(AdverbCheckBox.Text)
        If VerbCheckBox.Checked Then _extractedWords.Add(VerbCheckBox.Text)
        If AuxiliaryVerbCheckBox.Checked Then _extractedWords.Add(AuxiliaryVerbCheckBox.Text)
        If SymbolCheckBox.Checked Then _extractedWords.Add(SymbolCheckBox.Text)
        If PrefixCheckBox.Checked Then _extractedWords.Add(PrefixCheckBox.Text)
        If ConjunctionCheckBox.Checked Then _extractedWords.Add(ConjunctionCheckBox.Text)
        If AdnominalCheckBox.Checked Then _extractedWords.Add(AdnominalCheckBox.Text)
        If OtherCheckBox.Checked Then _extractedWords.Add(OtherCheckBox.Text)
        If InterjectionCheckBox.Checked Then _extractedWords.Add(InterjectionCheckBox.Text)
        If FillerCheckBox.Checked Then _extractedWords.Add(FillerCheckBox.Text)
        ' At least one part of speech must be chosen; the list already built is kept but the
        ' button stays enabled.
        If _extractedWords.Count = 0 Then
            MsgBox("抽出品詞が選択されていません。")
            Exit Sub
        End If

        'ボタンの非活性化
        AnalyzeButton.Enabled = False

        ' WebBrowser.Navigate returns before the page loads, and nothing in this handler enables
        ' the button again.
        DensityBrowser.Navigate(SourceTextBox.Text)

    End Sub


End Class

End Namespace

' SearchServer: a local stand-in, for testing RankTracker, for the outside services it talks to:
' the search engines (www.google.co.jp search, /m mobile and navclient PageRank,
' search.yahoo.co.jp search and dir, www.bing.com, www.baidu.jp), the keyword-suggestion web
' service (search.yahooapis.jp), the vendor's PR pages (www.vendor.example/PR/) and the WHOIS
' servers (<tld>.whois-servers.net, TCP 43). It is an HTTP proxy on 127.0.0.1: the program sends
' each request to it with the full URL, and every answer is computed from the pages in
' corpus.xml, in the HTML shape and encoding that the program's parser for that URL reads.
'
'   mono SearchServer.exe [port] [--no-whois] [--whois-port N] [--corpus FILE] [-v]
'
' Port 0 or none picks a free one. The first line of standard output is "listening <port>". It
' runs until its standard input closes (or, when that is /dev/null or closed, until killed).
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Runtime.InteropServices
Imports System.Security
Imports System.Text
Imports System.Threading
Imports System.Xml

Module SearchServer

    Class Site
        Public Name, Created, Owner, Directory As String
    End Class

    Class Page
        Public Url, Title, Text, Modified As String
        Public Keywords As String()
        Public Links As New List(Of String)
        Public Site As Site
    End Class

    ReadOnly Sites As New List(Of Site)
    ReadOnly Pages As New List(Of Page)
    Dim WalkSeconds As String = "5", RefreshSeconds As String = "600"
    Dim Verbose As Boolean
    ReadOnly SJIS As Encoding = Encoding.GetEncoding("Shift_JIS")
    ReadOnly UTF8 As Encoding = New UTF8Encoding(False)

    Function Main(ByVal args As String()) As Integer
        Dim port = 0, whoisPort = 43, whois = True
        Dim corpus = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "corpus.xml")
        Dim i = 0
        While i < args.Length
            Select Case args(i)
                Case "--no-whois" : whois = False
                Case "--whois-port" : i += 1 : whoisPort = CInt(args(i))
                Case "--corpus" : i += 1 : corpus = args(i)
                Case "-v" : Verbose = True
                Case Else : port = CInt(args(i))
            End Select
            i += 1
        End While
        LoadCorpus(corpus)

        Dim http As New TcpListener(IPAddress.Loopback, port)
        http.Start()
        Console.WriteLine("listening " & CType(http.LocalEndpoint, IPEndPoint).Port)
        Console.Out.Flush()
        StartAcceptLoop(http, AddressOf ServeHttp)

        If whois Then
            Try
                Dim w As New TcpListener(IPAddress.Loopback, whoisPort)
                w.Start()
                StartAcceptLoop(w, AddressOf ServeWhois)
            Catch ex As Exception
                Console.Error.WriteLine("warning: WHOIS not served, port " & whoisPort & ": " & ex.Message)
            End Try
        End If

        If StdinIsNull() Then
            Thread.Sleep(Timeout.Infinite)
        Else
            While Console.In.ReadLine() IsNot Nothing
            End While
        End If
        Return 0
    End Function

    <DllImport("libc", SetLastError:=True)>
    Private Function readlink(ByVal path As String, ByVal buf As Byte(), ByVal size As IntPtr) As IntPtr
    End Function

    ' True when standard input is /dev/null or not open, as for a job started with "&" or by CI.
    Function StdinIsNull() As Boolean
        Try
            Dim buf(255) As Byte
            Dim n = readlink("/proc/self/fd/0", buf, New IntPtr(buf.Length)).ToInt32()
            Return n <= 0 OrElse Encoding.ASCII.GetString(buf, 0, n) = "/dev/null"
        Catch ex As Exception
            Return False
        End Try
    End Function

    Sub StartAcceptLoop(ByVal listener As TcpListener, ByVal serve As Action(Of TcpClient))
        Dim t As New Thread(Sub()
                                While True
                                    ThreadPool.QueueUserWorkItem(Sub(o) serve(CType(o, TcpClient)), listener.AcceptTcpClient())
                                End While
                            End Sub)
        t.IsBackground = True
        t.Start()
    End Sub

    Sub LoadCorpus(ByVal file As String)
        Dim doc As New XmlDocument()
        doc.Load(file)
        Dim v = CType(doc.SelectSingleNode("/corpus/vendor"), XmlElement)
        If v IsNot Nothing Then
            WalkSeconds = v.GetAttribute("walkSeconds")
            RefreshSeconds = v.GetAttribute("refreshSeconds")
        End If
        For Each d As XmlElement In doc.SelectNodes("/corpus/domain")
            Dim s As New Site With {.Name = d.GetAttribute("name").ToLowerInvariant(), .Created = d.GetAttribute("created"),
                                    .Owner = d.GetAttribute("owner"), .Directory = d.GetAttribute("directory")}
            Sites.Add(s)
            For Each p As XmlElement In d.SelectNodes("page")
                Dim pg As New Page With {.Url = p.GetAttribute("url"), .Title = p.GetAttribute("title"), .Site = s,
                                         .Modified = p.GetAttribute("modified"), .Text = p.SelectSingleNode("text").InnerText.Trim(),
                                         .Keywords = p.GetAttribute("keywords").Split(New Char() {","c}, StringSplitOptions.RemoveEmptyEntries)}
                For Each l As XmlNode In p.SelectNodes("link")
                    pg.Links.Add(l.InnerText.Trim())
                Next
                Pages.Add(pg)
            Next
        Next
    End Sub

    ' ---------------------------------------------------------------- HTTP

    Sub ServeHttp(ByVal client As TcpClient)
        Try
            Using client
                Dim s = client.GetStream()
                s.ReadTimeout = 15000
                Dim head As New List(Of Byte)
                Dim b As Integer
                ' Reading stops at the first CRLF CRLF or at the end of the stream, so a request
                ' body, such as that of a POST, is never read, whereas a real server or proxy goes
                ' on to read the Content-Length bytes that follow.
                Do
                    b = s.ReadByte()
                    If b < 0 Then Exit Do
                    head.Add(CByte(b))
                    Dim n = head.Count
                    If n >= 4 AndAlso head(n - 1) = 10 AndAlso head(n - 2) = 13 AndAlso head(n - 3) = 10 AndAlso head(n - 4) = 13 Then Exit Do
                Loop
                Dim lines = UTF8.GetString(head.ToArray()).Split(New String() {vbCrLf}, StringSplitOptions.None)
                Dim parts = lines(0).Split(" "c)
                If parts.Length < 2 Then Return
                Dim target = parts(1)
                If target.StartsWith("/") Then ' asked directly, not as a proxy
                    For Each l In lines
                        If l.StartsWith("Host:", StringComparison.OrdinalIgnoreCase) Then target = "http://" & l.Substring(5).Trim() & target
                    Next
                End If

                Dim contentType = "text/html", enc = UTF8, lastModified As String = Nothing
                ' Every reply is computed here from the corpus and then the connection is closed,
                ' whereas a real HTTP proxy would forward the request to the named host and could
                ' keep the connection alive.
                Dim body = Answer(target, contentType, enc, lastModified)
                Dim status = If(body Is Nothing, "404 Not Found", "200 OK")
                If body Is Nothing Then body = "<html><head><title>404 Not Found</title></head><body><h1>Not Found</h1></body></html>"
                Dim bytes = enc.GetBytes(body)
                Dim h As New StringBuilder()
                h.Append("HTTP/1.1 " & status & vbCrLf)
                h.Append("Content-Type: " & contentType & "; charset=" & enc.WebName & vbCrLf)
                h.Append("Content-Length: " & bytes.Length & vbCrLf)
                If lastModified IsNot Nothing Then h.Append("Last-Modified: " & lastModified & vbCrLf)
                h.Append("Connection: close" & vbCrLf & vbCrLf)
                Dim hb = Encoding.ASCII.GetBytes(h.ToString())
                s.Write(hb, 0, hb.Length)
                If parts(0) <> "HEAD" Then s.Write(bytes, 0, bytes.Length)
                s.Flush()
                If Verbose Then Console.Error.WriteLine(parts(0) & " " & target & " -> " & status)
            End Using
        Catch ex As Exception
            If Verbose Then Console.Error.WriteLine("http error: " & ex.Message)
        End Try
    End Sub

    ' The body for a URL (Nothing = 404); sets its content type and encoding.
    Function Answer(ByVal url As String, ByRef contentType As String, ByRef enc As Encoding, ByRef lastModified As String) As String
        Dim rest = url
        Dim k = rest.IndexOf("://")
        If k >= 0 Then rest = rest.Substring(k + 3)
        Dim queryText = ""
        k = rest.IndexOf("?"c)
        If k >= 0 Then queryText = rest.Substring(k + 1) : rest = rest.Substring(0, k)
        k = rest.IndexOf("/"c)
        Dim host = If(k >= 0, rest.Substring(0, k), rest).ToLowerInvariant()
        Dim path = If(k >= 0, rest.Substring(k), "/")
        If host.EndsWith(":80") Then host = host.Substring(0, host.Length - 3)
        Dim q = ParseQuery(queryText)

        Select Case host & path
            Case "www.google.co.jp/search"
                enc = SJIS
                If Arg(q, "client", "") = "navclient-auto" Then
                    contentType = "text/plain"
                    Return PageRank(RawArg(queryText, "q").Replace("info:", ""))
                End If
                Return Google(Arg(q, "q", ""), Num(q, "num", 10), Num(q, "start", 0))
            Case "www.google.co.jp/m"
                enc = SJIS
                Return Google(Arg(q, "q", ""), 10, Num(q, "start", 0))
            Case "search.yahoo.co.jp/search"
                Dim n = Num(q, "n", 10)
                Return Yahoo(Arg(q, "p", ""), n, Num(q, "b", 1))
            Case "search.yahoo.co.jp/search/dir"
                Return YahooDir(RawArg(queryText, "p"))
            Case "www.bing.com/search"
                Return Bing(Arg(q, "q", ""), Num(q, "first", 1))
            Case "www.baidu.jp/s"
                Return Baidu(Arg(q, "wd", ""), Num(q, "rn", 10), Num(q, "pn", 0))
            Case "search.yahooapis.jp/AssistSearchService/V1/webunitSearch"
                contentType = "text/xml"
                Return Suggest(Arg(q, "query", ""), Num(q, "results", 10))
            Case "www.vendor.example/PR/PR2.htm"
                Return VendorLinks()
        End Select
        ' Any other page of the vendor's PR folder is its ad page.
        If host = "www.vendor.example" AndAlso path.StartsWith("/PR/") Then Return VendorAds()

        ' Any other URL is looked up only in corpus.xml, so a page a real proxy would fetch
        ' answers 404 here. Its Last-Modified header is the page's modified attribute in RFC 1123
        ' form, with GMT appended and no time-zone conversion.
        Dim pg = FindPage(url)
        If pg Is Nothing Then Return Nothing
        lastModified = DateTime.Parse(pg.Modified).ToString("r")
        Return PageHtml(pg)
    End Function

    Function ParseQuery(ByVal text As String) As Dictionary(Of String, String)
        Dim d As New Dictionary(Of String, String)
        For Each pair In text.Split("&"c)
            Dim e = pair.IndexOf("="c)
            If e < 0 Then Continue For
            Dim key = pair.Substring(0, e)
            If Not d.ContainsKey(key) Then d(key) = Uri.UnescapeDataString(pair.Substring(e + 1).Replace("+", " "))
        Next
        Return d
    End Function

    Function Arg(ByVal q As Dictionary(Of String, String), ByVal key As String, ByVal def As String) As String
        Return If(q.ContainsKey(key), q(key), def)
    End Function

    Function Num(ByVal q As Dictionary(Of String, String), ByVal key As String, ByVal def As Integer) As Integer
        Dim n As Integer
        Return If(Integer.TryParse(Arg(q, key, ""), n), n, def)
    End Function

    ' A parameter whose value is a URL, which the program may put in unencoded (p=http://...):
    ' everything up to the next parameter that the program appends.
    Function RawArg(ByVal text As String, ByVal key As String) As String
        Dim k = ("&" & text).IndexOf("&" & key & "=")
        If k < 0 Then Return ""
        Dim v = text.Substring(k + key.Length + 1)
        For Each tail In {"&ch=", "&fr="}
            Dim t = v.IndexOf(tail)
            If t >= 0 Then v = v.Substring(0, t)
        Next
        Return Uri.UnescapeDataString(v)
    End Function

    ' ---------------------------------------------------------------- the corpus as a search index

    Function Norm(ByVal url As String) As String
        Dim u = url.Trim().ToLowerInvariant()
        If u.IndexOf("://") < 0 Then u = "http://" & u
        Dim h = u.IndexOf("#"c)
        If h >= 0 Then u = u.Substring(0, h)
        Return u.Replace(":80/", "/").TrimEnd("/"c)
    End Function

    Function FindPage(ByVal url As String) As Page
        Dim n = Norm(url)
        Return Pages.Find(Function(p) Norm(p.Url) = n)
    End Function

    Function Inbound(ByVal url As String) As List(Of Page)
        Dim n = Norm(url)
        Return Pages.FindAll(Function(p) Norm(p.Url) <> n AndAlso p.Links.Exists(Function(l) Norm(l) = n))
    End Function

    Function Hits(ByVal text As String, ByVal word As String) As Integer
        Dim c = 0, i = text.IndexOf(word, StringComparison.OrdinalIgnoreCase)
        While i >= 0
            c += 1
            i = text.IndexOf(word, i + word.Length, StringComparison.OrdinalIgnoreCase)
        End While
        Return c
    End Function

    Function Words(ByVal query As String) As String()
        Return query.Split(New Char() {" "c, ChrW(&H3000)}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    ' The pages a query finds, best first. "link:URL" gives the pages linking to URL; otherwise a
    ' page must hold every word in its title or text, and scores 3 per title hit plus 1 per text
    ' hit; ties go by URL.
    Function Search(ByVal query As String) As List(Of Page)
        query = query.Trim()
        If query.StartsWith("link:", StringComparison.OrdinalIgnoreCase) Then
            Dim linking = Inbound(query.Substring(5))
            linking.Sort(Function(a, b) String.CompareOrdinal(a.Url, b.Url))
            Return linking
        End If
        Dim ws = Words(query)
        Dim scored As New List(Of KeyValuePair(Of Integer, Page))
        If ws.Length = 0 Then Return New List(Of Page)
        For Each p In Pages
            Dim score = 0, all = True
            For Each w In ws
                Dim s = 3 * Hits(p.Title, w) + Hits(p.Text, w)
                If s = 0 Then all = False
                score += s
            Next
            If all Then scored.Add(New KeyValuePair(Of Integer, Page)(score, p))
        Next
        scored.Sort(Function(a, b) If(a.Key <> b.Key, b.Key.CompareTo(a.Key), String.CompareOrdinal(a.Value.Url, b.Value.Url)))
        Return scored.ConvertAll(Function(kv) kv.Value)
    End Function

    Function Slice(ByVal found As List(Of Page), ByVal offset As Integer, ByVal count As Integer) As List(Of Page)
        offset = Math.Max(0, offset)
        If offset >= found.Count OrElse count <= 0 Then Return New List(Of Page)
        Return found.GetRange(offset, Math.Min(count, found.Count - offset))
    End Function

    Function H(ByVal s As String) As String
        Return s.Replace("&", "&amp;").Replace("<", "&lt;").Replace(">", "&gt;").Replace("""", "&quot;")
    End Function

    Function Snippet(ByVal p As Page) As String
        Return H(If(p.Text.Length > 60, p.Text.Substring(0, 60) & "...", p.Text))
    End Function

    ' ---------------------------------------------------------------- the engines

    ' Google (desktop and /m), read as Shift_JIS: the count as ">約 N 件", then one
    ' <h3 class="r"> heading per result.
    Function Google(ByVal query As String, ByVal num As Integer, ByVal start As Integer) As String
        Dim found = Search(query)
        Dim sb As New StringBuilder()
        sb.Append("<html><head><meta http-equiv=""content-type"" content=""text/html; charset=Shift_JIS"">")
        sb.Append("<title>" & H(query) & " - Google 検索</title></head><body>" & vbLf)
        If found.Count = 0 Then
            sb.Append("<p>「" & H(query) & "」に一致する情報は見つかりませんでした。</p>" & vbLf)
        Else
            ' The count is the exact number of corpus pages that match, whereas Google's figure
            ' after 約 is an estimate. num and start only pick the slice, so start=10&num=10 shows
            ' the 11th to 20th match.
            sb.Append("<div id=""resultStats"">約 " & found.Count & " 件 (0.01 秒)</div>" & vbLf)
        End If
        sb.Append("<ol>" & vbLf)
        For Each p In Slice(found, start, num)
            sb.Append("<li class=""g""><h3 class=""r""><a href=""" & H(p.Url) & """>" & H(p.Title) & "</a></h3>")
            sb.Append("<div class=""s"">" & Snippet(p) & "<br><cite>" & H(p.Url) & "</cite></div></li>" & vbLf)
        Next
        sb.Append("</ol></body></html>" & vbLf)
        Return sb.ToString()
    End Function

    ' navclient PageRank line: Rank_1:1:N, N = pages linking to the URL (at most 10); empty for a
    ' URL that is not in the corpus.
    Function PageRank(ByVal url As String) As String
        If FindPage(url) Is Nothing Then Return ""
        ' Toolbar PageRank runs from 0 to 10 on the link graph. Here it is the plain count of
        ' other corpus pages linking to the URL, so 12 such pages give Rank_1:1:10 and none gives
        ' Rank_1:1:0.
        Return "Rank_1:1:" & Math.Min(10, Inbound(url).Count) & vbLf
    End Function

    ' Yahoo! JAPAN, UTF-8: "件目 / 約N件" before the first <ol>, one <li> per result with the
    ' title ending at <div>. b is 1-based.
    Function Yahoo(ByVal query As String, ByVal n As Integer, ByVal b As Integer) As String
        Dim found = Search(query)
        Dim shown = Slice(found, b - 1, n)
        Dim sb As New StringBuilder()
        sb.Append("<html><head><meta charset=""utf-8""><title>「" & H(query) & "」の検索結果 - Yahoo!検索</title></head><body>" & vbLf)
        If found.Count = 0 Then
            sb.Append("<div id=""inf"">「" & H(query) & "」に一致するページは見つかりませんでした。</div>" & vbLf)
        Else
            sb.Append("<div id=""inf""><strong>" & b & "</strong> - <strong>" & (b - 1 + shown.Count) &
                      "</strong>件目 / 約" & found.Count & "件 - 0.01秒</div>" & vbLf)
        End If
        sb.Append("<ol>" & vbLf)
        For Each p In shown
            sb.Append("<li><a href=""" & H(p.Url) & """>" & H(p.Title) & "</a><div>" & Snippet(p) & "</div><em>" & H(p.Url) & "</em></li>" & vbLf)
        Next
        sb.Append("</ol>" & vbLf & "<div id=""ft"">Copyright (C) Yahoo Japan Corporation. All Rights Reserved. (local stand-in)</div></body></html>" & vbLf)
        Return sb.ToString()
    End Function

    ' Yahoo! category search: "約N件" when the URL's domain is listed in the directory.
    Function YahooDir(ByVal url As String) As String
        Dim host = Norm(url).Substring(7)
        If host.IndexOf("/"c) >= 0 Then host = host.Substring(0, host.IndexOf("/"c))
        Dim site = Sites.Find(Function(x) host = x.Name OrElse host.EndsWith("." & x.Name))
        Dim sb As New StringBuilder()
        sb.Append("<html><head><meta charset=""utf-8""><title>Yahoo!カテゴリ - " & H(url) & "</title></head><body>" & vbLf)
        If site Is Nothing OrElse site.Directory = "" Then
            sb.Append("<p>「" & H(url) & "」に一致する登録サイトはありませんでした。</p>" & vbLf)
        Else
            Dim home = Pages.Find(Function(p) p.Site Is site)
            sb.Append("<div id=""inf"">登録サイト 約1件</div><ol>" & vbLf)
            sb.Append("<li><a href=""" & H(home.Url) & """>" & H(home.Title) & "</a><div>" & H(site.Directory) & "</div></li>" & vbLf)
            sb.Append("</ol>" & vbLf)
        End If
        sb.Append("</body></html>" & vbLf)
        Return sb.ToString()
    End Function

    ' Bing, UTF-8: the count in <span class="sb_count" id="count"> after "(", one
    ' <div class="sb_tlst"> per result; always 10 a page, first is 1-based.
    Function Bing(ByVal query As String, ByVal first As Integer) As String
        Dim found = Search(query)
        Dim shown = Slice(found, first - 1, 10)
        Dim sb As New StringBuilder()
        sb.Append("<html><head><meta charset=""utf-8""><title>" & H(query) & " - Bing</title></head><body>" & vbLf)
        If found.Count = 0 Then
            sb.Append("<div id=""no_results""><h1>" & H(query) & " に一致する結果は見つかりませんでした。</h1></div>" & vbLf)
        Else
            sb.Append("<div id=""results_container""><span class=""sb_count"" id=""count"">" & first & " - " &
                      (first - 1 + shown.Count) & " (約 " & found.Count & " 件)</span></div>" & vbLf)
        End If
        sb.Append("<ul id=""wg0"">" & vbLf)
        For Each p In shown
            sb.Append("<li class=""sa_wr""><div class=""sb_tlst""><h3><a href=""" & H(p.Url) & """>" & H(p.Title) & "</a></h3></div>")
            sb.Append("<p>" & Snippet(p) & "</p><cite>" & H(p.Url) & "</cite></li>" & vbLf)
        Next
        sb.Append("</ul></body></html>" & vbLf)
        Return sb.ToString()
    End Function

    ' Baidu, UTF-8: "/ <strong>約N</strong>件中", one <div class="web"> per result; pn is 0-based.
    Function Baidu(ByVal query As String, ByVal rn As Integer, ByVal pn As Integer) As String
        Dim found = Search(query)
        Dim shown = Slice(found, pn, rn)
        Dim sb As New StringBuilder()
        sb.Append("<html><head><meta charset=""utf-8""><title>Baidu 検索_" & H(query) & "</title></head><body>" & vbLf)
        If found.Count = 0 Then
            sb.Append("<p id=""noresult"">「" & H(query) & "」に該当するページが見つかりませんでした。</p>" & vbLf)
        Else
            sb.Append("<div id=""page_info"">" & (pn + 1) & " - " & (pn + shown.Count) & " / <strong>約" & found.Count & "</strong>件中</div>" & vbLf)
        End If
        For Each p In shown
            sb.Append("<div class=""web""><h3 class=""t""><a href=""" & H(p.Url) & """ target=""_blank"">" & H(p.Title) & "</a></h3>")
            sb.Append("<p>" & Snippet(p) & "</p><cite>" & H(p.Url) & "</cite></div>" & vbLf)
        Next
        sb.Append("</body></html>" & vbLf)
        Return sb.ToString()
    End Function

    ' Keyword suggestions (AssistSearchService webunitSearch): "query keyword" for each meta
    ' keyword of the pages the query finds, most pages first.
    Function Suggest(ByVal query As String, ByVal results As Integer) As String
        ' The live service's suggestions do not come from a fixed corpus, but these come only from
        ' the keywords meta of corpus pages the query finds. Keywords that hold a query word, or
        ' lie inside one, are skipped. For query abc, where keyword x is on two found pages and y
        ' on one, the results are abc x then abc y; ties go by ordinal order.
        Dim ws = Words(query)
        Dim counts As New Dictionary(Of String, Integer)
        For Each p In Search(query)
            For Each kw In p.Keywords
                Dim k = kw.Trim()
                If Array.Exists(ws, Function(w) k.IndexOf(w, StringComparison.OrdinalIgnoreCase) >= 0 OrElse w.IndexOf(k, StringComparison.OrdinalIgnoreCase) >= 0) Then Continue For
                Dim phrase = String.Join(" ", ws) & " " & k
                counts(phrase) = If(counts.ContainsKey(phrase), counts(phrase), 0) + 1
            Next
        Next
        Dim phrases = New List(Of String)(counts.Keys)
        phrases.Sort(Function(a, b) If(counts(a) <> counts(b), counts(b).CompareTo(counts(a)), String.CompareOrdinal(a, b)))
        Dim shown = phrases.GetRange(0, Math.Min(Math.Max(results, 0), phrases.Count))
        Dim sb As New StringBuilder()
        sb.Append("<?xml version=""1.0"" encoding=""UTF-8""?>" & vbLf)
        sb.Append("<ResultSet xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns=""urn:yahoo:jp:assist"" totalResultsAvailable=""" &
                  phrases.Count & """ totalResultsReturned=""" & shown.Count & """ firstResultPosition=""1"">" & vbLf)
        For Each ph In shown
            sb.Append("<Result>" & SecurityElement.Escape(ph) & "</Result>" & vbLf)
        Next
        sb.Append("</ResultSet>" & vbLf)
        Return sb.ToString()
    End Function

    ' ---------------------------------------------------------------- the vendor's PR pages and corpus pages

    ' The ad page: one link per corpus site (ids PR1, PR2, ...) and the cntT / cntW cells whose
    ' name holds the walk and refresh intervals in seconds.
    Function VendorAds() As String
        Dim sb As New StringBuilder()
        sb.Append("<html><head><meta charset=""utf-8""><title>PR</title></head><body><table><tr>" & vbLf)
        sb.Append("<td id=""cntT"" name=""cntT" & WalkSeconds & """>" & WalkSeconds & "</td><td id=""cntW"" name=""cntW" & RefreshSeconds & """>" & RefreshSeconds & "</td></tr></table>" & vbLf)
        Dim n = 0
        For Each s In Sites
            Dim home = Pages.Find(Function(p) p.Site Is s)
            n += 1
            sb.Append("<p><a id=""PR" & n & """ href=""" & H(home.Url) & """>" & H(home.Title) & "</a></p>" & vbLf)
        Next
        sb.Append("</body></html>" & vbLf)
        Return sb.ToString()
    End Function

    ' The page whose links the program walks: every corpus page.
    Function VendorLinks() As String
        Dim sb As New StringBuilder()
        sb.Append("<html><head><meta charset=""utf-8""><title>PR</title></head><body><ul>" & vbLf)
        For Each p In Pages
            sb.Append("<li><a href=""" & H(p.Url) & """>" & H(p.Title) & "</a></li>" & vbLf)
        Next
        sb.Append("</ul></body></html>" & vbLf)
        Return sb.ToString()
    End Function

    Function PageHtml(ByVal p As Page) As String
        Dim sb As New StringBuilder()
        sb.Append("<html><head><meta http-equiv=""content-type"" content=""text/html; charset=utf-8"">")
        sb.Append("<title>" & H(p.Title) & "</title><meta name=""keywords"" content=""" & H(String.Join(",", p.Keywords)) & """></head>" & vbLf)
        sb.Append("<body><h1>" & H(p.Title) & "</h1>" & vbLf & "<p>" & H(p.Text) & "</p>" & vbLf & "<ul>" & vbLf)
        For Each l In p.Links
            Dim t = FindPage(l)
            sb.Append("<li><a href=""" & H(l) & """>" & H(If(t Is Nothing, l, t.Title)) & "</a></li>" & vbLf)
        Next
        sb.Append("</ul></body></html>" & vbLf)
        Return sb.ToString()
    End Function

    ' ---------------------------------------------------------------- WHOIS

    ' One query line in, one record out, then close. .jp domains answer as JPRS does
    ' (ISO-2022-JP, "[登録年月日] yyyy/MM/dd"), others as the .com/.net registry does
    ' ("Creation Date: yyyy-MM-dd").
    Sub ServeWhois(ByVal client As TcpClient)
        Try
            Using client
                Dim s = client.GetStream()
                s.ReadTimeout = 15000
                Dim line As New List(Of Byte)
                Dim b = s.ReadByte()
                While b >= 0 AndAlso b <> 10 AndAlso line.Count < 1024
                    line.Add(CByte(b))
                    b = s.ReadByte()
                End While
                Dim domain = Encoding.ASCII.GetString(line.ToArray()).Trim().ToLowerInvariant()
                ' JPRS answers a query ending in /e in English. Here the suffix is only stripped,
                ' and a .jp reply keeps its Japanese labels either way.
                If domain.StartsWith("domain ") Then domain = domain.Substring(7).Trim()
                If domain.EndsWith("/e") Then domain = domain.Substring(0, domain.Length - 2)
                ' Only a corpus domain or one of its subdomains matches, so every other name gets
                ' the no-match reply. The name server is built as ns1. plus the domain rather than
                ' read from any record.
                Dim site = Sites.Find(Function(x) domain = x.Name OrElse domain.EndsWith("." & x.Name))
                Dim created = If(site Is Nothing, DateTime.MinValue, DateTime.Parse(site.Created))
                Dim reply As Byte()
                If domain.EndsWith(".jp") Then
                    Dim t As New StringBuilder()
                    t.Append("[ JPRS database provides information on network administration. (local stand-in) ]" & vbCrLf & vbCrLf)
                    If site Is Nothing Then
                        t.Append("No match!!" & vbCrLf)
                    Else
                        t.Append("Domain Information: [ドメイン情報]" & vbCrLf)
                        t.Append("[Domain Name]                   " & site.Name.ToUpperInvariant() & vbCrLf & vbCrLf)
                        t.Append("[登録者名]                      " & site.Owner & vbCrLf)
                        t.Append("[Name Server]                   ns1." & site.Name & vbCrLf)
                        t.Append("[登録年月日]                    " & created.ToString("yyyy\/MM\/dd") & vbCrLf)
                        t.Append("[状態]                          Connected" & vbCrLf)
                    End If
                    reply = Encoding.GetEncoding("iso-2022-jp").GetBytes(t.ToString())
                Else
                    Dim t As New StringBuilder()
                    t.Append("Whois Server Version 2.0 (local stand-in)" & vbCrLf & vbCrLf)
                    If site Is Nothing Then
                        t.Append("No match for """ & domain.ToUpperInvariant() & """." & vbCrLf)
                    Else
                        t.Append("   Domain Name: " & site.Name.ToUpperInvariant() & vbCrLf)
                        t.Append("   Registrar: EXAMPLE REGISTRAR, INC." & vbCrLf)
                        t.Append("   Registrant: " & site.Owner & vbCrLf)
                        t.Append("   Name Server: NS1." & site.Name.ToUpperInvariant() & vbCrLf)
                        t.Append("   Status: ok" & vbCrLf)
                        t.Append("   Creation Date: " & created.ToString("yyyy-MM-dd") & vbCrLf)
                    End If
                    ' The last-update date is always the current UTC date at the time of the
                    ' query, not the date of any data in the corpus.
                    t.Append(vbCrLf & ">>> Last update of whois database: " & DateTime.UtcNow.ToString("yyyy-MM-dd") & " <<<" & vbCrLf)
                    reply = Encoding.ASCII.GetBytes(t.ToString())
                End If
                s.Write(reply, 0, reply.Length)
                s.Flush()
                If Verbose Then Console.Error.WriteLine("whois " & domain & " -> " & If(site Is Nothing, "No match", site.Created))
            End Using
        Catch ex As Exception
            If Verbose Then Console.Error.WriteLine("whois error: " & ex.Message)
        End Try
    End Sub

End Module

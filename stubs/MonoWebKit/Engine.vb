' Stands in for a browser engine for Mono's WebBrowser control, for running the program here:
' the members of Mono.WebBrowser.IWebBrowser and INavigation that the control uses. Go fetches
' the page with WebRequest (default proxy), and the control then sees it load and complete, on
' its own thread, as after a browser's navigation. It draws nothing.
Imports System.IO
Imports System.Net
Imports System.Reflection
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Threading
Imports System.Windows.Forms
Imports Mono.WebBrowser
Imports Mono.WebBrowser.DOM

Namespace Mono.WebKit

    Friend Class Engine
        Implements INavigation

        Private Shared ReadOnly DocumentReady As FieldInfo = GetType(WebBrowserBase).GetField("documentReady", BindingFlags.Instance Or BindingFlags.NonPublic)

        Private _browser As System.Windows.Forms.WebBrowser
        Private _context As SynchronizationContext
        Private _document As Document
        Private _navigations As Integer

        Public Event LoadStarted As LoadStartedEventHandler
        Public Event LoadCommited As LoadCommitedEventHandler
        Public Event LoadFinished As LoadFinishedEventHandler

        Public Function Load(ByVal handle As IntPtr, ByVal width As Integer, ByVal height As Integer) As Boolean
            ' The control loads its engine on its own thread, where its events must be raised.
            _context = SynchronizationContext.Current
            ' Mono's control gives DocumentTitle only once its Document has been read since the
            ' page loaded; it is read here, before the program's own DocumentCompleted handlers
            ' (added after the control is made), so that the title reads as a browser gives it.
            _browser = Control.FromHandle(handle)
            AddHandler _browser.DocumentCompleted, Sub(sender, e)
                                                       Dim unused As HtmlDocument = _browser.Document
                                                   End Sub
            Return True
        End Function

        Public ReadOnly Property Document As IDocument
            Get
                Return _document
            End Get
        End Property

        Public ReadOnly Property Navigation As INavigation
            Get
                Return Me
            End Get
        End Property

        Public Sub Go(ByVal url As String) Implements INavigation.Go
            If url = "" Then
                url = "about:blank"
            End If
            ' Mono's control drops its Document when Navigate is called; a browser goes on giving
            ' the page it shows until the new one arrives, and the program reads it after
            ' Navigate. LoadStarted, raised when the new page arrives, drops it then.
            If _document IsNot Nothing Then
                DocumentReady.SetValue(_browser, True)
            End If
            _navigations += 1
            Dim navigation As Integer = _navigations
            ThreadPool.QueueUserWorkItem(Sub(state)
                                             Dim page As Document = Fetch(url)
                                             _context.Post(Sub(s) Show(navigation, page), Nothing)
                                         End Sub)
        End Sub

        Private Sub Show(ByVal navigation As Integer, ByVal page As Document)
            ' A page that a later navigation has replaced, or whose control is gone, is dropped, as a
            ' browser drops it.
            If navigation <> _navigations OrElse _browser.IsDisposed Then
                Return
            End If
            _document = page
            RaiseEvent LoadStarted(Me, New LoadStartedEventArgs(page.Url, ""))
            RaiseEvent LoadCommited(Me, New LoadCommitedEventArgs(page.Url))
            RaiseEvent LoadFinished(Me, New LoadFinishedEventArgs(page.Url))
        End Sub

        Private Shared Function Fetch(ByVal url As String) As Document
            If url = "about:blank" Then
                Return New Document(url, "", True)
            End If
            Try
                Dim response As WebResponse
                Dim failure As String = ""
                Try
                    response = WebRequest.Create(url).GetResponse()
                Catch ex As WebException
                    ' An error answer (404 and the like) shows as the page the server sent.
                    If ex.Response Is Nothing Then
                        Throw
                    End If
                    response = ex.Response
                    failure = ex.Message
                End Try
                Using response
                    Dim data As New MemoryStream()
                    response.GetResponseStream().CopyTo(data)
                    Dim contentType As String = If(response.ContentType, "").ToLower()
                    ' A local file has no type of its own; a browser goes by its extension.
                    If TypeOf response Is FileWebResponse Then
                        contentType = If(Regex.IsMatch(response.ResponseUri.AbsolutePath, "\.html?$", RegexOptions.IgnoreCase), "text/html", "text/plain")
                    End If
                    Dim text As String = Decode(data.ToArray(), contentType)
                    If text = "" AndAlso failure <> "" Then
                        Return New Document(url, failure, False)
                    End If
                    Return New Document(response.ResponseUri.AbsoluteUri, text, contentType = "" OrElse contentType.Contains("html"), response.Headers("Last-Modified"))
                End Using
            Catch ex As System.Exception
                ' A page that cannot be had (connection refused, no such host) completes with the
                ' error's text, as a browser shows its error page.
                Return New Document(url, ex.Message, False)
            End Try
        End Function

        ' The page's charset comes from the answer's Content-Type, else from a <meta> charset or
        ' an XML declaration in the page, else UTF-8; a byte order mark overrides them.
        Private Shared Function Decode(ByVal data As Byte(), ByVal contentType As String) As String
            Dim found As Match = Regex.Match(contentType, "charset\s*=\s*[""']?([-\w]+)")
            If Not found.Success Then
                found = Regex.Match(Encoding.ASCII.GetString(data), "(?:<meta[^>]*charset|<\?xml[^>]*encoding)\s*=\s*[""']?([-\w]+)", RegexOptions.IgnoreCase)
            End If
            Dim pageEncoding As Encoding = Encoding.UTF8
            If found.Success Then
                Try
                    pageEncoding = Encoding.GetEncoding(found.Groups(1).Value)
                Catch ex As ArgumentException
                End Try
            End If
            Using reader As New StreamReader(New MemoryStream(data), pageEncoding, True)
                Return reader.ReadToEnd()
            End Using
        End Function

        Public Function Back() As Boolean Implements INavigation.Back
            Return False
        End Function

        Public Function Forward() As Boolean Implements INavigation.Forward
            Return False
        End Function

        Public Sub Go(ByVal url As String, ByVal flags As LoadFlags) Implements INavigation.Go
        End Sub

        Public Sub Go(ByVal index As Integer) Implements INavigation.Go
        End Sub

        Public Sub Go(ByVal index As Integer, ByVal relative As Boolean) Implements INavigation.Go
        End Sub

        Public Sub Home() Implements INavigation.Home
        End Sub

        Public Sub Reload() Implements INavigation.Reload
        End Sub

        Public Sub Reload(ByVal [option] As ReloadOption) Implements INavigation.Reload
        End Sub

        Public Sub [Stop]() Implements INavigation.Stop
        End Sub

        Public ReadOnly Property CanGoBack As Boolean Implements INavigation.CanGoBack

        Public ReadOnly Property CanGoForward As Boolean Implements INavigation.CanGoForward

        Public ReadOnly Property HistoryCount As Integer Implements INavigation.HistoryCount

    End Class

End Namespace

' Stands in for a browser engine for Mono's WebBrowser control, for running the program here:
' a fetched page as Mono.WebBrowser.DOM.IDocument, parsed by HtmlAgilityPack. It gives the
' members that the program reads through the control (Body, Title, Url, Links, GetElementById,
' InvokeScript); the others do nothing.
Imports System.Globalization
Imports System.Net
Imports HtmlAgilityPack
Imports Mono.WebBrowser.DOM

Namespace Mono.WebKit

    Public Class Document
        Inherits Node
        Implements IDocument

        Private ReadOnly _html As New HtmlDocument()
        Private ReadOnly _lastModified As DateTime

        Public Sub New(ByVal url As String, ByVal text As String, ByVal isHtml As Boolean, Optional ByVal lastModified As String = Nothing)
            Me.Url = url
            ' As a browser's document.lastModified: the answer's Last-Modified, else the time it loaded.
            If Not DateTime.TryParse(lastModified, _lastModified) Then
                _lastModified = DateTime.Now
            End If
            If isHtml Then
                _html.LoadHtml(text)
            Else
                ' Text that is not HTML (an XML answer, an error message) shows as it is, tags
                ' included, as a browser shows it.
                _html.LoadHtml("<body><pre>" & WebUtility.HtmlEncode(text) & "</pre></body>")
            End If
        End Sub

        Public ReadOnly Property Url As String Implements IDocument.Url

        Public ReadOnly Property Body As IElement Implements IDocument.Body
            Get
                Return New Element(Me, If(_html.DocumentNode.SelectSingleNode("//body"), _html.DocumentNode))
            End Get
        End Property

        Public Property Title As String Implements IDocument.Title
            Get
                Dim node As HtmlNode = _html.DocumentNode.SelectSingleNode("//title")
                If node Is Nothing Then
                    Return ""
                End If
                Return Element.TextOf(node, True).Trim()
            End Get
            Set(ByVal value As String)
            End Set
        End Property

        ' The a and area elements that have an href, as the DOM's document.links.
        Public ReadOnly Property Links As IElementCollection Implements IDocument.Links
            Get
                Dim found As New ElementCollection()
                For Each node As HtmlNode In _html.DocumentNode.Descendants()
                    If (node.Name = "a" OrElse node.Name = "area") AndAlso node.Attributes("href") IsNot Nothing Then
                        found.Add(New Element(Me, node))
                    End If
                Next
                Return found
            End Get
        End Property

        Public Function GetElementById(ByVal id As String) As IElement Implements IDocument.GetElementById
            Dim node As HtmlNode = _html.GetElementbyId(id)
            If node Is Nothing Then
                Return Nothing
            End If
            Return New Element(Me, node)
        End Function

        Public Function CreateAttribute(ByVal name As String) As IAttribute Implements IDocument.CreateAttribute
            Return Nothing
        End Function

        Public Function CreateElement(ByVal tagName As String) As IElement Implements IDocument.CreateElement
            Return Nothing
        End Function

        Public Function GetElement(ByVal x As Integer, ByVal y As Integer) As IElement Implements IDocument.GetElement
            Return Nothing
        End Function

        Public Function GetElementsByTagName(ByVal id As String) As IElementCollection Implements IDocument.GetElementsByTagName
            Return Nothing
        End Function

        Public Function DocumentHashCode() As Integer Implements IDocument.GetHashCode
            Return GetHashCode()
        End Function

        ' A script the control hands to the page runs with Jint; the page's own scripts are not run,
        ' and of the DOM it sees only document.lastModified, in the browser's form, local time.
        Public Function InvokeScript(ByVal script As String) As String Implements IDocument.InvokeScript
            Dim js As New Jint.Engine()
            js.SetValue("document", New With {.lastModified = _lastModified.ToString("MM\/dd\/yyyy HH:mm:ss", CultureInfo.InvariantCulture)})
            Return js.Evaluate(script).ToString()
        End Function

        Public Sub Write(ByVal text As String) Implements IDocument.Write
        End Sub

        Public ReadOnly Property Active As IElement Implements IDocument.Active
        Public Property ActiveLinkColor As String Implements IDocument.ActiveLinkColor
        Public ReadOnly Property Anchors As IElementCollection Implements IDocument.Anchors
        Public ReadOnly Property Applets As IElementCollection Implements IDocument.Applets
        Public Property BackColor As String Implements IDocument.BackColor
        Public Property Background As String Implements IDocument.Background
        Public Property Charset As String Implements IDocument.Charset
        Public Property Cookie As String Implements IDocument.Cookie
        Public ReadOnly Property DocType As IDocumentType Implements IDocument.DocType
        Public ReadOnly Property DocumentElement As IElement Implements IDocument.DocumentElement
        Public ReadOnly Property Domain As String Implements IDocument.Domain
        Public Property ForeColor As String Implements IDocument.ForeColor
        Public ReadOnly Property Forms As IElementCollection Implements IDocument.Forms
        Public ReadOnly Property Images As IElementCollection Implements IDocument.Images
        Public ReadOnly Property Implementation As IDOMImplementation Implements IDocument.Implementation
        Public Property LinkColor As String Implements IDocument.LinkColor
        Public ReadOnly Property Stylesheets As IStylesheetList Implements IDocument.Stylesheets
        Public Property VisitedLinkColor As String Implements IDocument.VisitedLinkColor
        Public ReadOnly Property Window As IWindow Implements IDocument.Window

        Public Event LoadStopped As EventHandler Implements IDocument.LoadStopped

    End Class

End Namespace

' Stands in for a browser engine for Mono's WebBrowser control, for running the program here:
' an element of a fetched page as Mono.WebBrowser.DOM.IElement, over an HtmlAgilityPack node. It
' gives the members that the program reads (InnerText, GetAttribute); the others do nothing.
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports HtmlAgilityPack
Imports Mono.WebBrowser.DOM

Namespace Mono.WebKit

    Public Class Element
        Inherits Node
        Implements IElement

        Private Shared ReadOnly Hidden As String() = {"head", "title", "script", "style", "noscript"}
        Private Shared ReadOnly Blocks As String() = {"p", "div", "li", "tr", "h1", "h2", "h3", "h4", "h5", "h6", "ul", "ol", "dl", "dt", "dd", "table", "blockquote", "pre", "hr", "form", "address", "center"}

        Private ReadOnly _document As Document
        Private ReadOnly _node As HtmlNode

        Public Sub New(ByVal document As Document, ByVal node As HtmlNode)
            _document = document
            _node = node
        End Sub

        Public Function GetAttribute(ByVal name As String) As String Implements IElement.GetAttribute
            Dim value As String = HtmlEntity.DeEntitize(_node.GetAttributeValue(name, ""))
            ' A link's address reads in full, resolved against the page, as the browser gives it.
            Dim target As Uri = Nothing
            If name.ToLower() = "href" AndAlso value <> "" AndAlso Uri.TryCreate(New Uri(_document.Url), value, target) Then
                Return target.AbsoluteUri
            End If
            Return value
        End Function

        Public Property InnerText As String Implements IElement.InnerText
            Get
                Return TextOf(_node, False)
            End Get
            Set(ByVal value As String)
            End Set
        End Property

        ' The text that a browser shows for a node: entities decoded, each run of spaces, tabs and
        ' line breaks made one space outside <pre>, a line break after <br> and after each block,
        ' and nothing from the head, scripts or styles.
        Friend Shared Function TextOf(ByVal node As HtmlNode, ByVal showHidden As Boolean) As String
            Dim text As New StringBuilder()
            AppendText(node, False, showHidden, text)
            Return text.ToString()
        End Function

        Private Shared Sub AppendText(ByVal node As HtmlNode, ByVal preformatted As Boolean, ByVal showHidden As Boolean, ByVal text As StringBuilder)
            Select Case node.NodeType
                Case HtmlNodeType.Text
                    Dim part As String = HtmlEntity.DeEntitize(DirectCast(node, HtmlTextNode).Text)
                    If Not preformatted Then
                        part = Regex.Replace(part, "[ \t\r\n]+", " ")
                    End If
                    text.Append(part)
                Case HtmlNodeType.Element, HtmlNodeType.Document
                    If Not showHidden AndAlso Hidden.Contains(node.Name) Then
                        Return
                    End If
                    If node.Name = "br" Then
                        text.Append(vbCrLf)
                    End If
                    For Each child As HtmlNode In node.ChildNodes
                        AppendText(child, preformatted OrElse node.Name = "pre", False, text)
                    Next
                    If Blocks.Contains(node.Name) Then
                        text.Append(vbCrLf)
                    End If
            End Select
        End Sub

        Public Overloads Function AppendChild(ByVal child As IElement) As IElement Implements IElement.AppendChild
            Return Nothing
        End Function

        Public Sub Blur() Implements IElement.Blur
        End Sub

        Public Sub Focus() Implements IElement.Focus
        End Sub

        ''' <summary>
        ''' Gives Nothing here, where the DOM gives a collection of the matching descendants, empty
        ''' when none match.
        ''' </summary>
        Public Function GetElementsByTagName(ByVal id As String) As IElementCollection Implements IElement.GetElementsByTagName
            Return Nothing
        End Function

        Public Function ElementHashCode() As Integer Implements IElement.GetHashCode
            Return GetHashCode()
        End Function

        ''' <summary>
        ''' Always False here, whatever attributes the node carries; the DOM's hasAttribute reports
        ''' whether the element has the named attribute.
        ''' </summary>
        Public Function HasAttribute(ByVal name As String) As Boolean Implements IElement.HasAttribute
            Return False
        End Function

        Public Sub ScrollIntoView(ByVal alignWithTop As Boolean) Implements IElement.ScrollIntoView
        End Sub

        ''' <summary>
        ''' Sets nothing here, so a later GetAttribute still gives the page's value, where the DOM's
        ''' setAttribute changes the element.
        ''' </summary>
        Public Sub SetAttribute(ByVal name As String, ByVal value As String) Implements IElement.SetAttribute
        End Sub

        ''' <summary>
        ''' These properties are never set and give Nothing, 0 or False, where a DOM element reports
        ''' its children, markup, tag name and layout.
        ''' </summary>
        Public ReadOnly Property All As IElementCollection Implements IElement.All
        Public ReadOnly Property Children As IElementCollection Implements IElement.Children
        Public ReadOnly Property ClientHeight As Integer Implements IElement.ClientHeight
        Public ReadOnly Property ClientWidth As Integer Implements IElement.ClientWidth
        Public ReadOnly Property ContentStream As Stream Implements IElement.ContentStream
        Public Property Disabled As Boolean Implements IElement.Disabled
        Public Property InnerHTML As String Implements IElement.InnerHTML
        Public ReadOnly Property OffsetHeight As Integer Implements IElement.OffsetHeight
        Public ReadOnly Property OffsetLeft As Integer Implements IElement.OffsetLeft
        Public ReadOnly Property OffsetParent As IElement Implements IElement.OffsetParent
        Public ReadOnly Property OffsetTop As Integer Implements IElement.OffsetTop
        Public ReadOnly Property OffsetWidth As Integer Implements IElement.OffsetWidth
        Public Property OuterHTML As String Implements IElement.OuterHTML
        Public Property OuterText As String Implements IElement.OuterText
        Public ReadOnly Property ScrollHeight As Integer Implements IElement.ScrollHeight
        Public Property ScrollLeft As Integer Implements IElement.ScrollLeft
        Public Property ScrollTop As Integer Implements IElement.ScrollTop
        Public ReadOnly Property ScrollWidth As Integer Implements IElement.ScrollWidth
        Public Property Style As String Implements IElement.Style
        Public Property TabIndex As Integer Implements IElement.TabIndex
        Public ReadOnly Property TagName As String Implements IElement.TagName

    End Class

End Namespace

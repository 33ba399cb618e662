' Stands in for a browser engine for Mono's WebBrowser control, for running the program here:
' a list of elements as Mono.WebBrowser.DOM.IElementCollection (the page's links), which the
' control reads by enumerating it.
Imports System.Collections
Imports Mono.WebBrowser.DOM

Namespace Mono.WebKit

    Public Class ElementCollection
        Inherits CollectionBase
        Implements IElementCollection

        Friend Sub Add(ByVal element As Element)
            List.Add(element)
        End Sub

        Default Public Property Item(ByVal index As Integer) As IElement Implements IElementCollection.Item
            Get
                Return List(index)
            End Get
            Set(ByVal value As IElement)
                List(index) = value
            End Set
        End Property

        Public Property Node(ByVal index As Integer) As INode Implements INodeList.Item
            Get
                Return List(index)
            End Get
            Set(ByVal value As INode)
                List(index) = value
            End Set
        End Property

        Public Function CollectionHashCode() As Integer Implements IElementCollection.GetHashCode, INodeList.GetHashCode
            Return GetHashCode()
        End Function

    End Class

End Namespace

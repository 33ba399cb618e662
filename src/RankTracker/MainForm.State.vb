' Keeps the main form's working state in fields: two XML documents, busy, pause and edit flags,
' row and stage counters, per-engine toggles, result limits, a suggestion cache and a list of
' collected links. Public fields can be set from outside the form. The constructor builds the
' designer controls, and Dispose releases the component container before the base form is
' disposed.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Imports System.Xml
Namespace RankTracker
Partial Public Class MainForm
#Disable Warning IDE1006 ' Naming Styles
    Inherits System.Windows.Forms.Form
#Enable Warning IDE1006 ' Naming Styles

#Region "Windows Form Designer generated code "
    'Required by the Windows Form Designer
    Dim _siteDocument As New XmlDocument
    Dim _wordDocument As New XmlDocument

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overloads Overrides Sub Dispose(disposing As Boolean)
        Try
            ' Components are released only when disposing is True, meaning Dispose was called
            ' directly.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            ' Sitting in Finally, the base Dispose still runs if disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Starts True, unlike the other flags, so the form begins marked busy.
    ''' </summary>
    Dim _isBusy As Boolean = True
    Dim _isBusy2 As Boolean = False
    Dim _linkCheckRow As Integer = 0
    Dim _currentRowIndex As Integer = 0
    Dim _checkStage As Integer = 0
    Dim _isEditing As Boolean = False
    Dim _maxWordId As Integer = 0
    Dim _maxSiteId As Integer = 0
    Dim _isPaused As Boolean = False
    Dim _isAutoSearch As Boolean = False
    Dim _currentKeyword As String = ""
    Dim _lastKeyword As String = ""
    Public _searchCount As Integer = 100
    Public MobileRankLimit As Integer = 20
    Dim _currentMode As Integer = 0
    Dim _suggestionCache As New Collections.Hashtable
    Dim _suggestionPending As Boolean = False
    Dim _collectedLinks As New Generic.List(Of String)
    Public DistinguishWww As Boolean = True
    Public _useGoogle As Boolean = True
    Public _useYahoo As Boolean = True
    Public _useBing As Boolean = True
    Public _useBaidu As Boolean = True
    Public _useGoogleMobile As Boolean = True
    Public _useYahooMobile As Boolean = True
    Public AutoSearchEnabled As Boolean = False
    Public _resultCount As Integer = 100

    Dim _clickCount As Integer = 0

    Dim _currentQuery As New RankQuery
    Dim _isFetchingRank As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub
End Class
End Namespace

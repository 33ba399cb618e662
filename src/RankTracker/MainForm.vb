Imports System.Xml
Imports dotnetCHARTING.WinForms
Imports System.ComponentModel

Namespace RankTracker
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    Private _components As IContainer

    ''' <summary>
    ''' These are bare file names with no folder. Opened as they stand, they resolve against the
    ''' process's current directory, which can differ from the program's own folder.
    ''' </summary>
    Const _siteFileName = "site.xml"
    Const _wordFileName = "word.xml"

    Private _currentSite As String
    ''' <summary>
    ''' A row removed from its grid still exists but reports Index -1 and no DataGridView. A
    ''' reference kept here across a refill of the grid no longer points at a live row.
    ''' </summary>
    Private _currentRow As DataGridViewRow
    ''' <summary>
    ''' Looking up a missing key in a Hashtable returns Nothing instead of throwing, and every value
    ''' comes back as Object. Callers need both a cast and a Nothing check.
    ''' </summary>
    Private EngineUrls As Hashtable

    Private _closeRequested As Boolean
    Private _activeEngine As String

    ''' <summary>
    ''' Hour and minute are kept as strings. Comparing them with the clock needs a parse, or the
    ''' same zero-padded format on both sides, since "9" and "09" differ as text.
    ''' </summary>
    Public AutoSearchHour As String
    Public AutoSearchMinute As String
    Public _mecabFolder As String
    Public _mecabMojiCode As String
    Public ProxyMode As String
    ''' <summary>
    ''' The port is also a string and must parse to a whole number from 0 to 65535 before it can be
    ''' handed to a proxy object.
    ''' </summary>
    Public ProxyHost As String
    Public ProxyPort As String
    Private Const _maxItems = 50
    ''' <summary>
    ''' Each phase constant equals its own suffix, running from 0 to 28 with no gaps. Placing a new
    ''' phase between two others means moving every later value up, so no two names share a number.
    ''' </summary>
    Private Const _phase0 = 0
    Private Const _phase1 = 1
    Private Const _phase2 = 2
    Private Const _phase3 = 3
    Private Const _phase4 = 4
    Private Const _phase5 = 5
    Private Const _phase6 = 6
    Private Const _phase7 = 7
    Private Const _phase8 = 8
    Private Const _phase9 = 9
    Private Const _phase10 = 10
    Private Const _phase11 = 11
    Private Const _phase12 = 12
    Private Const _phase13 = 13
    Private Const _phase14 = 14
    Private Const _phase15 = 15
    Private Const _phase16 = 16
    Private Const _phase17 = 17
    Private Const _phase18 = 18
    Private Const _phase19 = 19
    Private Const _phase20 = 20
    Private Const _phase21 = 21
    Private Const _phase22 = 22
    Private Const _phase23 = 23
    Private Const _phase24 = 24
    Private Const _phase25 = 25
    Private Const _phase26 = 26
    Private Const _phase27 = 27
    Private Const _phase28 = 28
    Private _chartPrimary As Chart
    Private _chartSecondary As Chart

    ''' <summary>
    ''' These are compile-time constants, so changing any of the three values requires a rebuild.
    ''' </summary>
    Const _keyBlockA = "YOUR_APP_ID_1"

    Const _keyBlockB = "YOUR_APP_ID_2"
    Const _keyBlockC = "YOUR_APP_ID_3"

    ''' <summary>
    ''' Like the other list field, this one starts as Nothing and must be created before words are
    ''' added.
    ''' </summary>
    Private _extractedWords As List(Of String)
    Private _pageHtml As String

    Private _currentPage As PageResult

    Private _isInitialized As Boolean


End Class
End Namespace

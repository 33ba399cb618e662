' Declares the state fields of the designer-generated main form: scheduling and proxy settings
' held as strings, two chart controls, and per-page text data.
Imports System.Xml
Imports dotnetCHARTING.WinForms
Imports System.ComponentModel

Namespace RankTracker
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    Private _components As IContainer

    Private _currentRow As DataGridViewRow
    Private _siteTable As Hashtable

    Private _closeRequested As Boolean
    Private _selectedSiteUrl As String

    ''' <summary>
    ''' Hour and minute are stored as strings, so any numeric use has to parse them first.
    ''' </summary>
    Public AutoSearchHour As String
    Public AutoSearchMinute As String
    Public _mecabFolder As String
    Public _mecabMojiCode As String
    Public ProxyMode As String
    Public ProxyHost As String
    Public ProxyPort As String
    ''' <summary>
    ''' This constant has no As clause, so it takes its type from the literal and is an Integer of
    ''' 50.
    ''' </summary>
    Private Const _maxItems = 50
    Private _chartPrimary As Chart
    Private _chartSecondary As Chart

    Private _extractedWords As List(Of String)
    Private _pageHtml As String

    Private _currentPage As PageResult

    Private _isInitialized As Boolean


End Class
End Namespace

Imports System.Xml
Imports dotnetCHARTING.WinForms
Imports System.ComponentModel

Namespace RankTracker
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    Private _components As IContainer

    ''' <summary>
    ''' WithEvents lets methods bind to these controls through Handles clauses. Assigning a
    ''' different object to one of these fields moves those handlers to the new object and detaches
    ''' them from the old one.
    ''' </summary>
    Friend WithEvents _groupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents _dgvSite As System.Windows.Forms.DataGridView
    Friend WithEvents _btnSiteUpd As System.Windows.Forms.Button
    Friend WithEvents _groupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents _btnSearch As System.Windows.Forms.Button
    Friend WithEvents _dgvKekka As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread through the message loop. Its handler may
    ''' touch controls directly, but the form stays frozen while the handler runs. The same holds
    ''' for every timer declared here.
    ''' </summary>
    Friend WithEvents _timerSearch As System.Windows.Forms.Timer
    Friend WithEvents _btnSiteAdd As System.Windows.Forms.Button
    Friend WithEvents _btnSiteDel As System.Windows.Forms.Button
    Friend WithEvents _groupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents _label5 As System.Windows.Forms.Label
    Friend WithEvents _txtWord As System.Windows.Forms.TextBox
    Friend WithEvents _btnWordAdd As System.Windows.Forms.Button
    Friend WithEvents _btnWordDel As System.Windows.Forms.Button
    Friend WithEvents _btnWordUpd As System.Windows.Forms.Button
    Friend WithEvents _dgvWord As System.Windows.Forms.DataGridView
    Friend WithEvents _btnNCheck As System.Windows.Forms.Button
    Friend WithEvents _btnCheck As System.Windows.Forms.Button
    Friend WithEvents _chkView As System.Windows.Forms.CheckBox
    Friend WithEvents _statusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents _tbMain As System.Windows.Forms.TabControl
    Friend WithEvents _tpSearch As System.Windows.Forms.TabPage
    Friend WithEvents _btnStop As System.Windows.Forms.Button
    Friend WithEvents _menuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents _toolMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _optionsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _helpMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _versionMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _label3 As System.Windows.Forms.Label
    Friend WithEvents _txtURL As System.Windows.Forms.TextBox
    Friend WithEvents _label2 As System.Windows.Forms.Label
    Friend WithEvents _txtSite As System.Windows.Forms.TextBox
    Friend WithEvents CountLabel2 As System.Windows.Forms.Label
    Friend WithEvents _wordId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _parentId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _word As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _timerPr As System.Windows.Forms.Timer
    Friend WithEvents _timerRank As System.Windows.Forms.Timer
    Friend WithEvents _tbOther As System.Windows.Forms.TabPage
    Friend WithEvents ResultTabs As System.Windows.Forms.TabControl
    Friend WithEvents _tbGraf1 As System.Windows.Forms.TabPage
    Friend WithEvents _tbGraf2 As System.Windows.Forms.TabPage
    Friend WithEvents _tbRankBack As System.Windows.Forms.TabPage
    Friend WithEvents _tbKeyword As System.Windows.Forms.TabPage
    Friend WithEvents _splitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents _groupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents _dgvSiteGraf As System.Windows.Forms.DataGridView
    Friend WithEvents _groupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents _dgvWordGraf As System.Windows.Forms.DataGridView
    Friend WithEvents _groupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents _dgvGraf2 As System.Windows.Forms.DataGridView
    Friend WithEvents _groupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents _dgvURL As System.Windows.Forms.DataGridView
    Friend WithEvents _siteNameColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _pageRank As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _googleLink As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _yahooLink As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _groupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents _btnRank As System.Windows.Forms.Button
    Friend WithEvents _btnGraf As System.Windows.Forms.Button
    Friend WithEvents _gbGraf As System.Windows.Forms.GroupBox
    Friend WithEvents _tbPR As System.Windows.Forms.TabPage
    Friend WithEvents _id2 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' A check box cell that was never ticked holds Nothing rather than False. A click reaches
    ''' Value only once the cell leaves edit mode or the edit is committed, so a read right after a
    ''' click can still see the old state.
    ''' </summary>
    Friend WithEvents _chkSelect As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents _keywordColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _panel3 As System.Windows.Forms.Panel
    Friend WithEvents _label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' Navigation is asynchronous. The document is not ready until DocumentCompleted, and that
    ''' event can fire once per frame while loading a single page.
    ''' </summary>
    Friend WithEvents _webSP As System.Windows.Forms.WebBrowser
    Friend WithEvents _panel4 As System.Windows.Forms.Panel
    Friend WithEvents _label6 As System.Windows.Forms.Label
    Friend WithEvents _label4 As System.Windows.Forms.Label
    Friend WithEvents _panel5 As System.Windows.Forms.Panel
    Friend WithEvents _btnGraf2 As System.Windows.Forms.Button
    Friend WithEvents _gbGraf2 As System.Windows.Forms.GroupBox
    Friend WithEvents _rbYahoo As System.Windows.Forms.RadioButton
    Friend WithEvents _googleRadio As System.Windows.Forms.RadioButton
    Friend WithEvents _splitContainer3 As System.Windows.Forms.SplitContainer
    Friend WithEvents _groupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents _dgvRireki As System.Windows.Forms.DataGridView
    Friend WithEvents _groupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents _panel6 As System.Windows.Forms.Panel
    Friend WithEvents _btnSearchWord As System.Windows.Forms.Button
    Friend WithEvents _txtKeyWord As System.Windows.Forms.TextBox
    Friend WithEvents _dgvKanrenWord As System.Windows.Forms.DataGridView
    Friend WithEvents _webKeyWord As System.Windows.Forms.WebBrowser
    Friend WithEvents _noColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _timerWait As System.Windows.Forms.Timer
    Friend WithEvents _groupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents _webPR As System.Windows.Forms.WebBrowser
    Friend WithEvents _groupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents _chkKensu As System.Windows.Forms.CheckBox
    Friend WithEvents _chkKekka As System.Windows.Forms.CheckBox
    Friend WithEvents _chkNewWindow2 As System.Windows.Forms.CheckBox
    Friend WithEvents _rbBing As System.Windows.Forms.RadioButton
    Friend WithEvents _chkNewWindow As System.Windows.Forms.CheckBox
    Friend WithEvents _btnCSV As System.Windows.Forms.Button
    Friend WithEvents _saveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents _tbCSV As System.Windows.Forms.TabPage
    Friend WithEvents _groupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents _groupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents _dgvCSV As System.Windows.Forms.DataGridView
    Friend WithEvents _btnRirekiCSV As System.Windows.Forms.Button
    Friend WithEvents _monthCalendar2 As System.Windows.Forms.MonthCalendar
    Friend WithEvents _monthCalendar1 As System.Windows.Forms.MonthCalendar
    Friend WithEvents _csvEndDateBox As System.Windows.Forms.TextBox
    Friend WithEvents _label8 As System.Windows.Forms.Label
    Friend WithEvents _txtCSVStartDate As System.Windows.Forms.TextBox
    Friend WithEvents _label7 As System.Windows.Forms.Label
    Friend WithEvents _rbBaidu As System.Windows.Forms.RadioButton
    Friend WithEvents _txtCSVS As System.Windows.Forms.TextBox
    Friend WithEvents _ckCSVDay As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' DoWork runs on a thread-pool thread and must not touch controls. ProgressChanged and
    ''' RunWorkerCompleted are raised back on the starting thread when it has a synchronization
    ''' context, as the UI thread does.
    ''' </summary>
    Friend WithEvents _backgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents _label9 As System.Windows.Forms.Label
    Friend WithEvents _label10 As System.Windows.Forms.Label
    Friend WithEvents _label11 As System.Windows.Forms.Label
    Friend WithEvents _label12 As System.Windows.Forms.Label
    Friend WithEvents _label14 As System.Windows.Forms.Label
    Friend WithEvents _label13 As System.Windows.Forms.Label
    Friend WithEvents _tbKeyPar As System.Windows.Forms.TabPage
    Friend WithEvents _label15 As System.Windows.Forms.Label
    Friend WithEvents _txtUrlfile As System.Windows.Forms.TextBox
    Friend WithEvents _btnSelectFile As System.Windows.Forms.Button
    Friend WithEvents _openFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents _btnKeyper As System.Windows.Forms.Button
    Friend WithEvents _panel7 As System.Windows.Forms.Panel
    Friend WithEvents _panel1 As System.Windows.Forms.Panel
    Friend WithEvents _panel2 As System.Windows.Forms.Panel
    Friend WithEvents _panel9 As System.Windows.Forms.Panel
    Friend WithEvents _btnHidari As System.Windows.Forms.Button
    Friend WithEvents _btnMigi As System.Windows.Forms.Button
    Friend WithEvents _panel10 As System.Windows.Forms.Panel
    Friend WithEvents _panel8 As System.Windows.Forms.Panel
    Friend WithEvents _tbKeypar2 As System.Windows.Forms.TabControl
    Friend WithEvents _tbKeypar1 As System.Windows.Forms.TabControl
    Friend WithEvents _checkBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents _checkBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents _checkBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents _label16 As System.Windows.Forms.Label
    Friend WithEvents _checkBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents _checkBox13 As System.Windows.Forms.CheckBox
    Friend WithEvents _checkBox12 As System.Windows.Forms.CheckBox
    Friend WithEvents _checkBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents _checkBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents _checkBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents _checkBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents _checkBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents _checkBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents _checkBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents _wbKeypar As System.Windows.Forms.WebBrowser
    Friend WithEvents _btnChkDel As System.Windows.Forms.Button
    Friend WithEvents CheckAllButton As System.Windows.Forms.Button
    Friend WithEvents _label18 As System.Windows.Forms.Label
    Friend WithEvents _label17 As System.Windows.Forms.Label
    Friend WithEvents _label19 As System.Windows.Forms.Label
    Friend WithEvents _panel11 As System.Windows.Forms.Panel
    Friend WithEvents _chkSite As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents _siteNameColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _urlColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _linkColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _rbYahooMob As System.Windows.Forms.RadioButton
    Friend WithEvents _rbGoogleMob As System.Windows.Forms.RadioButton
    Friend WithEvents _idsColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _pidsColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _chkSearch As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents _sitecmbColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _searchKmkColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _googleCnt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GoogleRankColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GoogleCountColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _googleName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _yahooCnt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _yahooUpDown As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _yahooMax As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _yahooName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _bingCnt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _bingUpDown As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _bingMax As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _bingName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _baiduCnt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _baiduUpDown As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _baiduMax As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _baiduName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _googleMobCnt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _googleMobUpDown As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _googleMobMax As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _googleMobName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _yahooMobCnt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents YahooMobileColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _yahooMobMax As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _yahooMobName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _btnPrint As System.Windows.Forms.Button
    Friend WithEvents _btnPrint2 As System.Windows.Forms.Button
    Friend WithEvents _tbHikaku As System.Windows.Forms.TabPage
    Friend WithEvents _panel12 As System.Windows.Forms.Panel
    Friend WithEvents _groupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents _dgvHikakuword As System.Windows.Forms.DataGridView
    Friend WithEvents _groupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents _dgvHikakusite As System.Windows.Forms.DataGridView
    Friend WithEvents _keywordColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _panel13 As System.Windows.Forms.Panel
    Friend WithEvents _btnHikaku As System.Windows.Forms.Button
    Friend WithEvents _label20 As System.Windows.Forms.Label
    Friend WithEvents _rbHikakuY As System.Windows.Forms.RadioButton
    Friend WithEvents _btnKclear As System.Windows.Forms.Button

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

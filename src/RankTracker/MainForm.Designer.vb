Namespace RankTracker
Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle2 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle3 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle4 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle5 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle6 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle7 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle8 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle9 = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle10 = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.SearchPanel = New System.Windows.Forms.Panel
        Me.ExportResultsButton = New System.Windows.Forms.Button
        Me.ListSettingsGroup = New System.Windows.Forms.GroupBox
        Me.ShowCountsCheckBox = New System.Windows.Forms.CheckBox
        Me.ShowResultSitesCheckBox = New System.Windows.Forms.CheckBox
        Me.StopSearchButton = New System.Windows.Forms.Button
        Me.SearchSettingsGroup = New System.Windows.Forms.GroupBox
        Me.RankLimitLabel = New System.Windows.Forms.Label
        Me.CheckedSitesOnlyCheckBox = New System.Windows.Forms.CheckBox
        Me.UncheckAllSitesButton = New System.Windows.Forms.Button
        Me.CheckAllSitesButton = New System.Windows.Forms.Button
        Me.KeywordGroup = New System.Windows.Forms.GroupBox
        Me.KeywordLabel = New System.Windows.Forms.Label
        Me.KeywordTextBox = New System.Windows.Forms.TextBox
        Me.AddKeywordButton = New System.Windows.Forms.Button
        Me.DeleteKeywordButton = New System.Windows.Forms.Button
        Me.EditKeywordButton = New System.Windows.Forms.Button
        Me.KeywordGrid = New System.Windows.Forms.DataGridView
        Me.WordIdColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ParentIdColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.WordColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SiteGroup = New System.Windows.Forms.GroupBox
        Me.UrlLabel = New System.Windows.Forms.Label
        Me.UrlTextBox = New System.Windows.Forms.TextBox
        Me.SiteNameLabel = New System.Windows.Forms.Label
        Me.SiteNameTextBox = New System.Windows.Forms.TextBox
        Me.AddSiteButton = New System.Windows.Forms.Button
        Me.DeleteSiteButton = New System.Windows.Forms.Button
        Me.UpdateSiteButton = New System.Windows.Forms.Button
        Me.SiteGrid = New System.Windows.Forms.DataGridView
        Me.SiteIdColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SiteSearchColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.SiteNameColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SiteUrlColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SiteLinkColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SearchButton = New System.Windows.Forms.Button
        Me.ResultsGrid = New System.Windows.Forms.DataGridView
        Me.ResultIdColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ResultParentIdColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ResultSearchColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.ResultSiteNameColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ResultKeywordColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GoogleRankColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GooglePreviousColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GoogleCountColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GoogleSiteColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.YahooRankColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.YahooPreviousColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.YahooCountColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.YahooSiteColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BingRankColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BingPreviousColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BingCountColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BingSiteColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BaiduRankColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BaiduPreviousColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BaiduCountColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BaiduSiteColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GoogleMobileRankColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GoogleMobilePreviousColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GoogleMobileCountColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GoogleMobileSiteColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.YahooMobileRankColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.YahooMobilePreviousColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.YahooMobileCountColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.YahooMobileSiteColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SearchTimer = New System.Windows.Forms.Timer(Me._components)
        Me.MainStatusStrip = New System.Windows.Forms.StatusStrip
        Me.MainTabs = New System.Windows.Forms.TabControl
        Me.SearchTab = New System.Windows.Forms.TabPage
        Me.AdvancedTab = New System.Windows.Forms.TabPage
        Me.SecondaryTabs = New System.Windows.Forms.TabControl
        Me.ArchiveTab = New System.Windows.Forms.TabPage
        Me.ExportGroup = New System.Windows.Forms.GroupBox
        Me.ReportBrowser = New System.Windows.Forms.WebBrowser
        Me.ContentPanel = New System.Windows.Forms.Panel
        Me.PreviewBrowser = New System.Windows.Forms.WebBrowser
        Me.FooterPanel = New System.Windows.Forms.Panel
        Me.TitleLabel2 = New System.Windows.Forms.Label
        Me.StatusLabel = New System.Windows.Forms.Label
        Me.InfoLabel = New System.Windows.Forms.Label
        Me.ChartTab = New System.Windows.Forms.TabPage
        Me.ChartGroup = New System.Windows.Forms.GroupBox
        Me.ChartSplitter = New System.Windows.Forms.SplitContainer
        Me.ChartSiteGroup = New System.Windows.Forms.GroupBox
        Me.ChartSiteGrid = New System.Windows.Forms.DataGridView
        Me.ChartSiteIdColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ChartSiteNameColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ChartKeywordGroup = New System.Windows.Forms.GroupBox
        Me.ChartKeywordGrid = New System.Windows.Forms.DataGridView
        Me.ChartWordIdColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ChartParentIdColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ChartWordColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ChartPanel = New System.Windows.Forms.Panel
        Me.PrintChartButton = New System.Windows.Forms.Button
        Me.ChartDescriptionLabel = New System.Windows.Forms.Label
        Me.ChartNoteLabel = New System.Windows.Forms.Label
        Me.ChartNewWindowCheckBox = New System.Windows.Forms.CheckBox
        Me.ChartButton = New System.Windows.Forms.Button
        Me.KeywordChartTab = New System.Windows.Forms.TabPage
        Me.KeywordChartSplitter = New System.Windows.Forms.SplitContainer
        Me.KeywordChartGroup = New System.Windows.Forms.GroupBox
        Me.KeywordChartGrid = New System.Windows.Forms.DataGridView
        Me.KeywordChartIdColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.KeywordChartId2Column = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.KeywordChartSelectColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.KeywordChartSiteNameColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.KeywordChartKeywordColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.KeywordChartTopPanel = New System.Windows.Forms.Panel
        Me.KeywordChartUsageLabel = New System.Windows.Forms.Label
        Me.KeywordChartNoteLabel = New System.Windows.Forms.Label
        Me.KeywordChartDescriptionLabel = New System.Windows.Forms.Label
        Me.KeywordChartChartGroup = New System.Windows.Forms.GroupBox
        Me.KeywordChartPanel = New System.Windows.Forms.Panel
        Me.PrintKeywordChartButton = New System.Windows.Forms.Button
        Me.YahooMobileRadio = New System.Windows.Forms.RadioButton
        Me.GoogleMobileRadio = New System.Windows.Forms.RadioButton
        Me.BaiduRadio = New System.Windows.Forms.RadioButton
        Me.KeywordChartNewWindowCheckBox = New System.Windows.Forms.CheckBox
        Me.BingRadio = New System.Windows.Forms.RadioButton
        Me.YahooRadio = New System.Windows.Forms.RadioButton
        Me.GoogleRadio = New System.Windows.Forms.RadioButton
        Me.KeywordChartButton = New System.Windows.Forms.Button
        Me.PageRankTab = New System.Windows.Forms.TabPage
        Me.PageRankGroup = New System.Windows.Forms.GroupBox
        Me.PageRankGrid = New System.Windows.Forms.DataGridView
        Me.PageRankSiteNameColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PageRankUrlColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PageRankColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GoogleLinkColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.YahooLinkColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PageRankCheckGroup = New System.Windows.Forms.GroupBox
        Me.PageRankDescriptionLabel = New System.Windows.Forms.Label
        Me.PageRankCheckButton = New System.Windows.Forms.Button
        Me.SuggestionTab = New System.Windows.Forms.TabPage
        Me.SuggestionSplitter = New System.Windows.Forms.SplitContainer
        Me.HistoryGroup = New System.Windows.Forms.GroupBox
        Me.HistoryGrid = New System.Windows.Forms.DataGridView
        Me.HistoryKeywordColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SuggestionGroup = New System.Windows.Forms.GroupBox
        Me.SuggestionGrid = New System.Windows.Forms.DataGridView
        Me.SuggestionNoColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SuggestionColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SuggestionBrowser = New System.Windows.Forms.WebBrowser
        Me.SuggestionPanel = New System.Windows.Forms.Panel
        Me.SuggestionDescriptionLabel = New System.Windows.Forms.Label
        Me.SuggestButton = New System.Windows.Forms.Button
        Me.SuggestKeywordTextBox = New System.Windows.Forms.TextBox
        Me.KeywordDensityTab = New System.Windows.Forms.TabPage
        Me.TabMovePanel = New System.Windows.Forms.Panel
        Me.MoveTabLeftButton = New System.Windows.Forms.Button
        Me.MoveTabRightButton = New System.Windows.Forms.Button
        Me.DensityRightPanel = New System.Windows.Forms.Panel
        Me.DensityRightTabs = New System.Windows.Forms.TabControl
        Me.DensityLeftPanel = New System.Windows.Forms.Panel
        Me.DensityLeftTabs = New System.Windows.Forms.TabControl
        Me.DensityOptionsPanel = New System.Windows.Forms.Panel
        Me.DensityTabsLabel = New System.Windows.Forms.Label
        Me.DensityDescriptionLabel = New System.Windows.Forms.Label
        Me.UncheckAllButton = New System.Windows.Forms.Button
        Me.CheckAllButton = New System.Windows.Forms.Button
        Me.FillerCheckBox = New System.Windows.Forms.CheckBox
        Me.InterjectionCheckBox = New System.Windows.Forms.CheckBox
        Me.OtherCheckBox = New System.Windows.Forms.CheckBox
        Me.AdnominalCheckBox = New System.Windows.Forms.CheckBox
        Me.ConjunctionCheckBox = New System.Windows.Forms.CheckBox
        Me.PrefixCheckBox = New System.Windows.Forms.CheckBox
        Me.SymbolCheckBox = New System.Windows.Forms.CheckBox
        Me.AuxiliaryVerbCheckBox = New System.Windows.Forms.CheckBox
        Me.VerbCheckBox = New System.Windows.Forms.CheckBox
        Me.AdverbCheckBox = New System.Windows.Forms.CheckBox
        Me.ParticleCheckBox = New System.Windows.Forms.CheckBox
        Me.AdjectiveCheckBox = New System.Windows.Forms.CheckBox
        Me.PartsOfSpeechLabel = New System.Windows.Forms.Label
        Me.NounCheckBox = New System.Windows.Forms.CheckBox
        Me.SourceLabel = New System.Windows.Forms.Label
        Me.SourceTextBox = New System.Windows.Forms.TextBox
        Me.AnalyzeButton = New System.Windows.Forms.Button
        Me.SelectFileButton = New System.Windows.Forms.Button
        Me.DensityBrowser = New System.Windows.Forms.WebBrowser
        Me.HistoryCsvTab = New System.Windows.Forms.TabPage
        Me.CsvSettingsGroup = New System.Windows.Forms.GroupBox
        Me.HistoryDaysOnlyCheckBox = New System.Windows.Forms.CheckBox
        Me.CsvColumnsTextBox = New System.Windows.Forms.TextBox
        Me.ExportHistoryButton = New System.Windows.Forms.Button
        Me.EndDateCalendar = New System.Windows.Forms.MonthCalendar
        Me.StartDateCalendar = New System.Windows.Forms.MonthCalendar
        Me.EndDateTextBox = New System.Windows.Forms.TextBox
        Me.DateRangeLabel = New System.Windows.Forms.Label
        Me.StartDateTextBox = New System.Windows.Forms.TextBox
        Me.PeriodLabel = New System.Windows.Forms.Label
        Me.CsvSiteGroup = New System.Windows.Forms.GroupBox
        Me.CsvGrid = New System.Windows.Forms.DataGridView
        Me.CsvIdColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CsvId2Column = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CsvSiteNameColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CsvKeywordColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ComparisonTab = New System.Windows.Forms.TabPage
        Me.ComparisonResultGroup = New System.Windows.Forms.GroupBox
        Me.ComparisonTabs = New System.Windows.Forms.TabControl
        Me.ComparisonPanel = New System.Windows.Forms.Panel
        Me.ComparisonKeywordGroup = New System.Windows.Forms.GroupBox
        Me.ComparisonKeywordGrid = New System.Windows.Forms.DataGridView
        Me.ComparisonWordIdColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ComparisonParentIdColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ComparisonWordColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ComparisonSiteGroup = New System.Windows.Forms.GroupBox
        Me.ComparisonSiteGrid = New System.Windows.Forms.DataGridView
        Me.ComparisonSiteIdColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ComparisonSiteNameColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ComparisonRunPanel = New System.Windows.Forms.Panel
        Me.ComparisonBrowser = New System.Windows.Forms.WebBrowser
        Me.ComparisonDescriptionLabel = New System.Windows.Forms.Label
        Me.YahooCompareRadio = New System.Windows.Forms.RadioButton
        Me.GoogleCompareRadio = New System.Windows.Forms.RadioButton
        Me.AnalyzeComparisonButton = New System.Windows.Forms.Button
        Me.MainMenu = New System.Windows.Forms.MenuStrip
        Me.ToolsMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.OptionsMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AutoSaveTimer = New System.Windows.Forms.Timer(Me._components)
        Me.LinkCheckTimer = New System.Windows.Forms.Timer(Me._components)
        Me.RefreshTimer = New System.Windows.Forms.Timer(Me._components)
        Me.SaveDialog = New System.Windows.Forms.SaveFileDialog
        Me.LoadWorker = New System.ComponentModel.BackgroundWorker
        Me.SelectFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.AutoSearchTimer = New System.Windows.Forms.Timer(Me._components)
        Me.ClearButton = New System.Windows.Forms.Button
        Me.SearchPanel.SuspendLayout()
        Me.ListSettingsGroup.SuspendLayout()
        Me.SearchSettingsGroup.SuspendLayout()
        Me.KeywordGroup.SuspendLayout()
        CType(Me.KeywordGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SiteGroup.SuspendLayout()
        CType(Me.SiteGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ResultsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainTabs.SuspendLayout()
        Me.SearchTab.SuspendLayout()
        Me.AdvancedTab.SuspendLayout()
        Me.SecondaryTabs.SuspendLayout()
        Me.ArchiveTab.SuspendLayout()
        Me.ExportGroup.SuspendLayout()
        Me.ContentPanel.SuspendLayout()
        Me.FooterPanel.SuspendLayout()
        Me.ChartTab.SuspendLayout()
        Me.ChartSplitter.Panel1.SuspendLayout()
        Me.ChartSplitter.Panel2.SuspendLayout()
        Me.ChartSplitter.SuspendLayout()
        Me.ChartSiteGroup.SuspendLayout()
        CType(Me.ChartSiteGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ChartKeywordGroup.SuspendLayout()
        CType(Me.ChartKeywordGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ChartPanel.SuspendLayout()
        Me.KeywordChartTab.SuspendLayout()
        Me.KeywordChartSplitter.Panel1.SuspendLayout()
        Me.KeywordChartSplitter.Panel2.SuspendLayout()
        Me.KeywordChartSplitter.SuspendLayout()
        Me.KeywordChartGroup.SuspendLayout()
        CType(Me.KeywordChartGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KeywordChartTopPanel.SuspendLayout()
        Me.KeywordChartPanel.SuspendLayout()
        Me.PageRankTab.SuspendLayout()
        Me.PageRankGroup.SuspendLayout()
        CType(Me.PageRankGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PageRankCheckGroup.SuspendLayout()
        Me.SuggestionTab.SuspendLayout()
        Me.SuggestionSplitter.Panel1.SuspendLayout()
        Me.SuggestionSplitter.Panel2.SuspendLayout()
        Me.SuggestionSplitter.SuspendLayout()
        Me.HistoryGroup.SuspendLayout()
        CType(Me.HistoryGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuggestionGroup.SuspendLayout()
        CType(Me.SuggestionGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuggestionPanel.SuspendLayout()
        Me.KeywordDensityTab.SuspendLayout()
        Me.TabMovePanel.SuspendLayout()
        Me.DensityRightPanel.SuspendLayout()
        Me.DensityLeftPanel.SuspendLayout()
        Me.DensityOptionsPanel.SuspendLayout()
        Me.HistoryCsvTab.SuspendLayout()
        Me.CsvSettingsGroup.SuspendLayout()
        Me.CsvSiteGroup.SuspendLayout()
        CType(Me.CsvGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ComparisonTab.SuspendLayout()
        Me.ComparisonResultGroup.SuspendLayout()
        Me.ComparisonPanel.SuspendLayout()
        Me.ComparisonKeywordGroup.SuspendLayout()
        CType(Me.ComparisonKeywordGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ComparisonSiteGroup.SuspendLayout()
        CType(Me.ComparisonSiteGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ComparisonRunPanel.SuspendLayout()
        Me.MainMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.SearchPanel.Controls.Add(Me.ClearButton)
        Me.SearchPanel.Controls.Add(Me.ExportResultsButton)
        Me.SearchPanel.Controls.Add(Me.ListSettingsGroup)
        Me.SearchPanel.Controls.Add(Me.StopSearchButton)
        Me.SearchPanel.Controls.Add(Me.SearchSettingsGroup)
        Me.SearchPanel.Controls.Add(Me.KeywordGroup)
        Me.SearchPanel.Controls.Add(Me.SiteGroup)
        Me.SearchPanel.Controls.Add(Me.SearchButton)
        Me.SearchPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.SearchPanel.Location = New System.Drawing.Point(3, 3)
        Me.SearchPanel.Name = "Panel1"
        Me.SearchPanel.Size = New System.Drawing.Size(978, 337)
        Me.SearchPanel.TabIndex = 0
        '
        'btnCSV
        '
        Me.ExportResultsButton.Location = New System.Drawing.Point(12, 308)
        Me.ExportResultsButton.Name = "btnCSV"
        Me.ExportResultsButton.Size = New System.Drawing.Size(962, 23)
        Me.ExportResultsButton.TabIndex = 9
        Me.ExportResultsButton.Text = "検索順位結果一覧をCSV出力"
        Me.ExportResultsButton.UseVisualStyleBackColor = True
        '
        'GroupBox12
        '
        Me.ListSettingsGroup.Controls.Add(Me.ShowCountsCheckBox)
        Me.ListSettingsGroup.Controls.Add(Me.ShowResultSitesCheckBox)
        Me.ListSettingsGroup.Location = New System.Drawing.Point(570, 257)
        Me.ListSettingsGroup.Name = "GroupBox12"
        Me.ListSettingsGroup.Size = New System.Drawing.Size(215, 45)
        Me.ListSettingsGroup.TabIndex = 8
        Me.ListSettingsGroup.TabStop = False
        Me.ListSettingsGroup.Text = "一覧表示設定"
        '
        'chkKensu
        '
        Me.ShowCountsCheckBox.AutoSize = True
        Me.ShowCountsCheckBox.Checked = True
        Me.ShowCountsCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ShowCountsCheckBox.Location = New System.Drawing.Point(122, 19)
        Me.ShowCountsCheckBox.Name = "chkKensu"
        Me.ShowCountsCheckBox.Size = New System.Drawing.Size(72, 16)
        Me.ShowCountsCheckBox.TabIndex = 8
        Me.ShowCountsCheckBox.Text = "件数表示"
        Me.ShowCountsCheckBox.UseVisualStyleBackColor = True
        '
        'chkKekka
        '
        Me.ShowResultSitesCheckBox.AutoSize = True
        Me.ShowResultSitesCheckBox.Checked = True
        Me.ShowResultSitesCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ShowResultSitesCheckBox.Location = New System.Drawing.Point(8, 19)
        Me.ShowResultSitesCheckBox.Name = "chkKekka"
        Me.ShowResultSitesCheckBox.Size = New System.Drawing.Size(99, 16)
        Me.ShowResultSitesCheckBox.TabIndex = 7
        Me.ShowResultSitesCheckBox.Text = "結果サイト表示"
        Me.ShowResultSitesCheckBox.UseVisualStyleBackColor = True
        '
        'btnStop
        '
        Me.StopSearchButton.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.StopSearchButton.Location = New System.Drawing.Point(886, 263)
        Me.StopSearchButton.Name = "btnStop"
        Me.StopSearchButton.Size = New System.Drawing.Size(40, 40)
        Me.StopSearchButton.TabIndex = 7
        Me.StopSearchButton.Text = "検索中止"
        Me.StopSearchButton.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.SearchSettingsGroup.Controls.Add(Me.RankLimitLabel)
        Me.SearchSettingsGroup.Controls.Add(Me.CheckedSitesOnlyCheckBox)
        Me.SearchSettingsGroup.Controls.Add(Me.UncheckAllSitesButton)
        Me.SearchSettingsGroup.Controls.Add(Me.CheckAllSitesButton)
        Me.SearchSettingsGroup.Location = New System.Drawing.Point(12, 257)
        Me.SearchSettingsGroup.Name = "GroupBox2"
        Me.SearchSettingsGroup.Size = New System.Drawing.Size(552, 45)
        Me.SearchSettingsGroup.TabIndex = 3
        Me.SearchSettingsGroup.TabStop = False
        Me.SearchSettingsGroup.Text = "検索設定"
        '
        'lblCnt
        '
        Me.RankLimitLabel.AutoSize = True
        Me.RankLimitLabel.Location = New System.Drawing.Point(22, 20)
        Me.RankLimitLabel.Name = "lblCnt"
        Me.RankLimitLabel.Size = New System.Drawing.Size(88, 12)
        Me.RankLimitLabel.TabIndex = 7
        Me.RankLimitLabel.Text = "位まで検索します"
        '
        'chkView
        '
        Me.CheckedSitesOnlyCheckBox.AutoSize = True
        Me.CheckedSitesOnlyCheckBox.Checked = True
        Me.CheckedSitesOnlyCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckedSitesOnlyCheckBox.Location = New System.Drawing.Point(407, 19)
        Me.CheckedSitesOnlyCheckBox.Name = "chkView"
        Me.CheckedSitesOnlyCheckBox.Size = New System.Drawing.Size(139, 16)
        Me.CheckedSitesOnlyCheckBox.TabIndex = 6
        Me.CheckedSitesOnlyCheckBox.Text = "検索するサイトのみ表示"
        Me.CheckedSitesOnlyCheckBox.UseVisualStyleBackColor = True
        '
        'btnNCheck
        '
        Me.UncheckAllSitesButton.Location = New System.Drawing.Point(307, 15)
        Me.UncheckAllSitesButton.Name = "btnNCheck"
        Me.UncheckAllSitesButton.Size = New System.Drawing.Size(94, 23)
        Me.UncheckAllSitesButton.TabIndex = 5
        Me.UncheckAllSitesButton.Text = "サイト全解除"
        Me.UncheckAllSitesButton.UseVisualStyleBackColor = True
        '
        'btnCheck
        '
        Me.CheckAllSitesButton.Location = New System.Drawing.Point(211, 15)
        Me.CheckAllSitesButton.Name = "btnCheck"
        Me.CheckAllSitesButton.Size = New System.Drawing.Size(90, 23)
        Me.CheckAllSitesButton.TabIndex = 4
        Me.CheckAllSitesButton.Text = "サイト全選択"
        Me.CheckAllSitesButton.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.KeywordGroup.Controls.Add(Me.KeywordLabel)
        Me.KeywordGroup.Controls.Add(Me.KeywordTextBox)
        Me.KeywordGroup.Controls.Add(Me.AddKeywordButton)
        Me.KeywordGroup.Controls.Add(Me.DeleteKeywordButton)
        Me.KeywordGroup.Controls.Add(Me.EditKeywordButton)
        Me.KeywordGroup.Controls.Add(Me.KeywordGrid)
        Me.KeywordGroup.Location = New System.Drawing.Point(570, 12)
        Me.KeywordGroup.Name = "GroupBox3"
        Me.KeywordGroup.Size = New System.Drawing.Size(404, 242)
        Me.KeywordGroup.TabIndex = 4
        Me.KeywordGroup.TabStop = False
        Me.KeywordGroup.Text = "検索キーワード情報"
        '
        'Label5
        '
        Me.KeywordLabel.BackColor = System.Drawing.Color.RoyalBlue
        Me.KeywordLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.KeywordLabel.ForeColor = System.Drawing.Color.White
        Me.KeywordLabel.Location = New System.Drawing.Point(6, 182)
        Me.KeywordLabel.Name = "Label5"
        Me.KeywordLabel.Size = New System.Drawing.Size(75, 23)
        Me.KeywordLabel.TabIndex = 7
        Me.KeywordLabel.Text = "キーワード"
        Me.KeywordLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtWord
        '
        Me.KeywordTextBox.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.KeywordTextBox.Location = New System.Drawing.Point(87, 182)
        Me.KeywordTextBox.Name = "txtWord"
        Me.KeywordTextBox.Size = New System.Drawing.Size(311, 22)
        Me.KeywordTextBox.TabIndex = 6
        '
        'btnWordAdd
        '
        Me.AddKeywordButton.Location = New System.Drawing.Point(161, 210)
        Me.AddKeywordButton.Name = "btnWordAdd"
        Me.AddKeywordButton.Size = New System.Drawing.Size(75, 23)
        Me.AddKeywordButton.TabIndex = 5
        Me.AddKeywordButton.Text = "追加"
        Me.AddKeywordButton.UseVisualStyleBackColor = True
        '
        'btnWordDel
        '
        Me.DeleteKeywordButton.Location = New System.Drawing.Point(323, 210)
        Me.DeleteKeywordButton.Name = "btnWordDel"
        Me.DeleteKeywordButton.Size = New System.Drawing.Size(75, 23)
        Me.DeleteKeywordButton.TabIndex = 4
        Me.DeleteKeywordButton.Text = "削除"
        Me.DeleteKeywordButton.UseVisualStyleBackColor = True
        '
        'btnWordUpd
        '
        Me.EditKeywordButton.Location = New System.Drawing.Point(242, 210)
        Me.EditKeywordButton.Name = "btnWordUpd"
        Me.EditKeywordButton.Size = New System.Drawing.Size(75, 23)
        Me.EditKeywordButton.TabIndex = 2
        Me.EditKeywordButton.Text = "修正"
        Me.EditKeywordButton.UseVisualStyleBackColor = True
        '
        'dgvWord
        '
        Me.KeywordGrid.AllowUserToAddRows = False
        Me.KeywordGrid.AllowUserToDeleteRows = False
        Me.KeywordGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.KeywordGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.WordIdColumn, Me.ParentIdColumn, Me.WordColumn})
        Me.KeywordGrid.Location = New System.Drawing.Point(6, 15)
        Me.KeywordGrid.MultiSelect = False
        Me.KeywordGrid.Name = "dgvWord"
        Me.KeywordGrid.RowHeadersVisible = False
        Me.KeywordGrid.RowHeadersWidth = 30
        Me.KeywordGrid.RowTemplate.Height = 21
        Me.KeywordGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.KeywordGrid.Size = New System.Drawing.Size(392, 161)
        Me.KeywordGrid.TabIndex = 0
        '
        'wordID
        '
        Me.WordIdColumn.HeaderText = "wordID"
        Me.WordIdColumn.Name = "wordID"
        Me.WordIdColumn.ReadOnly = True
        Me.WordIdColumn.Visible = False
        Me.WordIdColumn.Width = 30
        '
        'parentID
        '
        Me.ParentIdColumn.HeaderText = "parentID"
        Me.ParentIdColumn.Name = "parentID"
        Me.ParentIdColumn.Visible = False
        Me.ParentIdColumn.Width = 30
        '
        'word
        '
        Me.WordColumn.HeaderText = "検索語句"
        Me.WordColumn.Name = "word"
        Me.WordColumn.ReadOnly = True
        Me.WordColumn.Width = 300
        '
        'GroupBox1
        '
        Me.SiteGroup.Controls.Add(Me.UrlLabel)
        Me.SiteGroup.Controls.Add(Me.UrlTextBox)
        Me.SiteGroup.Controls.Add(Me.SiteNameLabel)
        Me.SiteGroup.Controls.Add(Me.SiteNameTextBox)
        Me.SiteGroup.Controls.Add(Me.AddSiteButton)
        Me.SiteGroup.Controls.Add(Me.DeleteSiteButton)
        Me.SiteGroup.Controls.Add(Me.UpdateSiteButton)
        Me.SiteGroup.Controls.Add(Me.SiteGrid)
        Me.SiteGroup.Location = New System.Drawing.Point(12, 12)
        Me.SiteGroup.Name = "GroupBox1"
        Me.SiteGroup.Size = New System.Drawing.Size(552, 242)
        Me.SiteGroup.TabIndex = 1
        Me.SiteGroup.TabStop = False
        Me.SiteGroup.Text = "サイト情報"
        '
        'Label3
        '
        Me.UrlLabel.BackColor = System.Drawing.Color.RoyalBlue
        Me.UrlLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.UrlLabel.ForeColor = System.Drawing.Color.White
        Me.UrlLabel.Location = New System.Drawing.Point(6, 181)
        Me.UrlLabel.Name = "Label3"
        Me.UrlLabel.Size = New System.Drawing.Size(75, 23)
        Me.UrlLabel.TabIndex = 9
        Me.UrlLabel.Text = "URL"
        Me.UrlLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtURL
        '
        Me.UrlTextBox.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.UrlTextBox.Location = New System.Drawing.Point(87, 182)
        Me.UrlTextBox.Name = "txtURL"
        Me.UrlTextBox.Size = New System.Drawing.Size(459, 22)
        Me.UrlTextBox.TabIndex = 8
        '
        'Label2
        '
        Me.SiteNameLabel.BackColor = System.Drawing.Color.RoyalBlue
        Me.SiteNameLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SiteNameLabel.ForeColor = System.Drawing.Color.White
        Me.SiteNameLabel.Location = New System.Drawing.Point(6, 154)
        Me.SiteNameLabel.Name = "Label2"
        Me.SiteNameLabel.Size = New System.Drawing.Size(75, 23)
        Me.SiteNameLabel.TabIndex = 7
        Me.SiteNameLabel.Text = "サイト名"
        Me.SiteNameLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSite
        '
        Me.SiteNameTextBox.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SiteNameTextBox.Location = New System.Drawing.Point(87, 154)
        Me.SiteNameTextBox.Name = "txtSite"
        Me.SiteNameTextBox.Size = New System.Drawing.Size(459, 22)
        Me.SiteNameTextBox.TabIndex = 6
        '
        'btnSiteAdd
        '
        Me.AddSiteButton.Location = New System.Drawing.Point(310, 210)
        Me.AddSiteButton.Name = "btnSiteAdd"
        Me.AddSiteButton.Size = New System.Drawing.Size(75, 23)
        Me.AddSiteButton.TabIndex = 5
        Me.AddSiteButton.Text = "追加"
        Me.AddSiteButton.UseVisualStyleBackColor = True
        '
        'btnSiteDel
        '
        Me.DeleteSiteButton.Location = New System.Drawing.Point(471, 210)
        Me.DeleteSiteButton.Name = "btnSiteDel"
        Me.DeleteSiteButton.Size = New System.Drawing.Size(75, 23)
        Me.DeleteSiteButton.TabIndex = 4
        Me.DeleteSiteButton.Text = "削除"
        Me.DeleteSiteButton.UseVisualStyleBackColor = True
        '
        'btnSiteUpd
        '
        Me.UpdateSiteButton.Location = New System.Drawing.Point(390, 210)
        Me.UpdateSiteButton.Name = "btnSiteUpd"
        Me.UpdateSiteButton.Size = New System.Drawing.Size(75, 23)
        Me.UpdateSiteButton.TabIndex = 2
        Me.UpdateSiteButton.Text = "修正"
        Me.UpdateSiteButton.UseVisualStyleBackColor = True
        '
        'dgvSite
        '
        Me.SiteGrid.AllowUserToAddRows = False
        Me.SiteGrid.AllowUserToDeleteRows = False
        Me.SiteGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.SiteGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SiteIdColumn, Me.SiteSearchColumn, Me.SiteNameColumn, Me.SiteUrlColumn, Me.SiteLinkColumn})
        Me.SiteGrid.Location = New System.Drawing.Point(6, 15)
        Me.SiteGrid.MultiSelect = False
        Me.SiteGrid.Name = "dgvSite"
        Me.SiteGrid.RowHeadersVisible = False
        Me.SiteGrid.RowHeadersWidth = 30
        Me.SiteGrid.RowTemplate.Height = 21
        Me.SiteGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.SiteGrid.Size = New System.Drawing.Size(540, 133)
        Me.SiteGrid.TabIndex = 0
        '
        'ID
        '
        Me.SiteIdColumn.HeaderText = "ID"
        Me.SiteIdColumn.Name = "ID"
        Me.SiteIdColumn.ReadOnly = True
        Me.SiteIdColumn.Visible = False
        Me.SiteIdColumn.Width = 30
        '
        'chkSite
        '
        Me.SiteSearchColumn.FalseValue = "0"
        Me.SiteSearchColumn.HeaderText = "検索"
        Me.SiteSearchColumn.IndeterminateValue = "-1"
        Me.SiteSearchColumn.Name = "chkSite"
        Me.SiteSearchColumn.TrueValue = "1"
        Me.SiteSearchColumn.Width = 40
        '
        'sitename
        '
        Me.SiteNameColumn.HeaderText = "サイト名"
        Me.SiteNameColumn.Name = "sitename"
        Me.SiteNameColumn.ReadOnly = True
        Me.SiteNameColumn.Width = 190
        '
        'url
        '
        Me.SiteUrlColumn.HeaderText = "URL"
        Me.SiteUrlColumn.Name = "url"
        Me.SiteUrlColumn.ReadOnly = True
        Me.SiteUrlColumn.Width = 240
        '
        'Link
        '
        Me.SiteLinkColumn.HeaderText = "Link"
        Me.SiteLinkColumn.Name = "Link"
        Me.SiteLinkColumn.ReadOnly = True
        Me.SiteLinkColumn.Visible = False
        Me.SiteLinkColumn.Width = 40
        '
        'btnSearch
        '
        Me.SearchButton.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SearchButton.Location = New System.Drawing.Point(791, 263)
        Me.SearchButton.Name = "btnSearch"
        Me.SearchButton.Size = New System.Drawing.Size(89, 40)
        Me.SearchButton.TabIndex = 0
        Me.SearchButton.Text = "検索"
        Me.SearchButton.UseVisualStyleBackColor = True
        '
        'dgvKekka
        '
        Me.ResultsGrid.AllowUserToAddRows = False
        Me.ResultsGrid.AllowUserToDeleteRows = False
        Me.ResultsGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ResultsGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ResultIdColumn, Me.ResultParentIdColumn, Me.ResultSearchColumn, Me.ResultSiteNameColumn, Me.ResultKeywordColumn, Me.GoogleRankColumn, Me.GooglePreviousColumn, Me.GoogleCountColumn, Me.GoogleSiteColumn, Me.YahooRankColumn, Me.YahooPreviousColumn, Me.YahooCountColumn, Me.YahooSiteColumn, Me.BingRankColumn, Me.BingPreviousColumn, Me.BingCountColumn, Me.BingSiteColumn, Me.BaiduRankColumn, Me.BaiduPreviousColumn, Me.BaiduCountColumn, Me.BaiduSiteColumn, Me.GoogleMobileRankColumn, Me.GoogleMobilePreviousColumn, Me.GoogleMobileCountColumn, Me.GoogleMobileSiteColumn, Me.YahooMobileRankColumn, Me.YahooMobilePreviousColumn, Me.YahooMobileCountColumn, Me.YahooMobileSiteColumn})
        Me.ResultsGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ResultsGrid.Location = New System.Drawing.Point(3, 340)
        Me.ResultsGrid.MultiSelect = False
        Me.ResultsGrid.Name = "dgvKekka"
        Me.ResultsGrid.RowHeadersVisible = False
        Me.ResultsGrid.RowTemplate.Height = 21
        Me.ResultsGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ResultsGrid.Size = New System.Drawing.Size(978, 352)
        Me.ResultsGrid.TabIndex = 1
        '
        'ids
        '
        Me.ResultIdColumn.HeaderText = "id"
        Me.ResultIdColumn.Name = "ids"
        Me.ResultIdColumn.ReadOnly = True
        Me.ResultIdColumn.Visible = False
        Me.ResultIdColumn.Width = 20
        '
        'pids
        '
        Me.ResultParentIdColumn.HeaderText = "pid"
        Me.ResultParentIdColumn.Name = "pids"
        Me.ResultParentIdColumn.ReadOnly = True
        Me.ResultParentIdColumn.Visible = False
        Me.ResultParentIdColumn.Width = 20
        '
        'chkSearch
        '
        Me.ResultSearchColumn.FalseValue = "0"
        Me.ResultSearchColumn.HeaderText = "検索"
        Me.ResultSearchColumn.IndeterminateValue = "-1"
        Me.ResultSearchColumn.Name = "chkSearch"
        Me.ResultSearchColumn.ReadOnly = True
        Me.ResultSearchColumn.TrueValue = "1"
        Me.ResultSearchColumn.Visible = False
        Me.ResultSearchColumn.Width = 40
        '
        'sitecmb
        '
        Me.ResultSiteNameColumn.HeaderText = "サイト名"
        Me.ResultSiteNameColumn.Name = "sitecmb"
        Me.ResultSiteNameColumn.ReadOnly = True
        Me.ResultSiteNameColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'searchkmk
        '
        Me.ResultKeywordColumn.HeaderText = "検索キーワード"
        Me.ResultKeywordColumn.Name = "searchkmk"
        Me.ResultKeywordColumn.ReadOnly = True
        Me.ResultKeywordColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ResultKeywordColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ResultKeywordColumn.Width = 140
        '
        'GoogleCnt
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.GoogleRankColumn.DefaultCellStyle = DataGridViewCellStyle1
        Me.GoogleRankColumn.HeaderText = "Google順位"
        Me.GoogleRankColumn.Name = "GoogleCnt"
        Me.GoogleRankColumn.ReadOnly = True
        Me.GoogleRankColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.GoogleRankColumn.Width = 46
        '
        'GoogleUpDown
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.GooglePreviousColumn.DefaultCellStyle = DataGridViewCellStyle11
        Me.GooglePreviousColumn.HeaderText = "Google前回"
        Me.GooglePreviousColumn.Name = "GoogleUpDown"
        Me.GooglePreviousColumn.ReadOnly = True
        Me.GooglePreviousColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.GooglePreviousColumn.Width = 46
        '
        'GoogleMax
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.GoogleCountColumn.DefaultCellStyle = DataGridViewCellStyle12
        Me.GoogleCountColumn.HeaderText = "Google件数"
        Me.GoogleCountColumn.Name = "GoogleMax"
        Me.GoogleCountColumn.ReadOnly = True
        Me.GoogleCountColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.GoogleCountColumn.Width = 80
        '
        'GoogleName
        '
        Me.GoogleSiteColumn.HeaderText = "Google結果サイト"
        Me.GoogleSiteColumn.Name = "GoogleName"
        Me.GoogleSiteColumn.ReadOnly = True
        Me.GoogleSiteColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.GoogleSiteColumn.Width = 150
        '
        'YahooCnt
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.YahooRankColumn.DefaultCellStyle = DataGridViewCellStyle13
        Me.YahooRankColumn.HeaderText = "Yahoo順位"
        Me.YahooRankColumn.Name = "YahooCnt"
        Me.YahooRankColumn.ReadOnly = True
        Me.YahooRankColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.YahooRankColumn.Width = 46
        '
        'YahooUpDown
        '
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.YahooPreviousColumn.DefaultCellStyle = DataGridViewCellStyle14
        Me.YahooPreviousColumn.HeaderText = "Yahoo前回"
        Me.YahooPreviousColumn.Name = "YahooUpDown"
        Me.YahooPreviousColumn.ReadOnly = True
        Me.YahooPreviousColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.YahooPreviousColumn.Width = 46
        '
        'YahooMax
        '
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.YahooCountColumn.DefaultCellStyle = DataGridViewCellStyle15
        Me.YahooCountColumn.HeaderText = "Yahoo件数"
        Me.YahooCountColumn.Name = "YahooMax"
        Me.YahooCountColumn.ReadOnly = True
        Me.YahooCountColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.YahooCountColumn.Width = 80
        '
        'YahooName
        '
        Me.YahooSiteColumn.HeaderText = "Yahoo結果サイト"
        Me.YahooSiteColumn.Name = "YahooName"
        Me.YahooSiteColumn.ReadOnly = True
        Me.YahooSiteColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.YahooSiteColumn.Width = 150
        '
        'BingCnt
        '
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.BingRankColumn.DefaultCellStyle = DataGridViewCellStyle16
        Me.BingRankColumn.HeaderText = "Bing順位"
        Me.BingRankColumn.Name = "BingCnt"
        Me.BingRankColumn.ReadOnly = True
        Me.BingRankColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.BingRankColumn.Width = 46
        '
        'BingUpDown
        '
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.BingPreviousColumn.DefaultCellStyle = DataGridViewCellStyle17
        Me.BingPreviousColumn.HeaderText = "Bing前回"
        Me.BingPreviousColumn.Name = "BingUpDown"
        Me.BingPreviousColumn.ReadOnly = True
        Me.BingPreviousColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.BingPreviousColumn.Width = 46
        '
        'BingMax
        '
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.BingCountColumn.DefaultCellStyle = DataGridViewCellStyle18
        Me.BingCountColumn.HeaderText = "Bing件数"
        Me.BingCountColumn.Name = "BingMax"
        Me.BingCountColumn.ReadOnly = True
        Me.BingCountColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.BingCountColumn.Width = 80
        '
        'BingName
        '
        Me.BingSiteColumn.HeaderText = "Bing結果サイト"
        Me.BingSiteColumn.Name = "BingName"
        Me.BingSiteColumn.ReadOnly = True
        Me.BingSiteColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.BingSiteColumn.Width = 150
        '
        'BaiduCnt
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.BaiduRankColumn.DefaultCellStyle = DataGridViewCellStyle2
        Me.BaiduRankColumn.HeaderText = "Baidu順位"
        Me.BaiduRankColumn.Name = "BaiduCnt"
        Me.BaiduRankColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.BaiduRankColumn.Width = 46
        '
        'BaiduUpDown
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.BaiduPreviousColumn.DefaultCellStyle = DataGridViewCellStyle3
        Me.BaiduPreviousColumn.HeaderText = "Baidu前回"
        Me.BaiduPreviousColumn.Name = "BaiduUpDown"
        Me.BaiduPreviousColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.BaiduPreviousColumn.Width = 46
        '
        'BaiduMax
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.BaiduCountColumn.DefaultCellStyle = DataGridViewCellStyle4
        Me.BaiduCountColumn.HeaderText = "Baidu件数"
        Me.BaiduCountColumn.Name = "BaiduMax"
        Me.BaiduCountColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.BaiduCountColumn.Width = 80
        '
        'BaiduName
        '
        Me.BaiduSiteColumn.HeaderText = "Baidu結果サイト"
        Me.BaiduSiteColumn.Name = "BaiduName"
        Me.BaiduSiteColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.BaiduSiteColumn.Width = 150
        '
        'GoogleMobCnt
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.GoogleMobileRankColumn.DefaultCellStyle = DataGridViewCellStyle5
        Me.GoogleMobileRankColumn.HeaderText = "Gﾓﾊﾞ順位"
        Me.GoogleMobileRankColumn.Name = "GoogleMobCnt"
        Me.GoogleMobileRankColumn.ReadOnly = True
        Me.GoogleMobileRankColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.GoogleMobileRankColumn.Width = 46
        '
        'GoogleMobUpDown
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.GoogleMobilePreviousColumn.DefaultCellStyle = DataGridViewCellStyle6
        Me.GoogleMobilePreviousColumn.HeaderText = "Gﾓﾊﾞ前回"
        Me.GoogleMobilePreviousColumn.Name = "GoogleMobUpDown"
        Me.GoogleMobilePreviousColumn.ReadOnly = True
        Me.GoogleMobilePreviousColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.GoogleMobilePreviousColumn.Width = 46
        '
        'GoogleMobMax
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.GoogleMobileCountColumn.DefaultCellStyle = DataGridViewCellStyle7
        Me.GoogleMobileCountColumn.HeaderText = "Gﾓﾊﾞ件数"
        Me.GoogleMobileCountColumn.Name = "GoogleMobMax"
        Me.GoogleMobileCountColumn.ReadOnly = True
        Me.GoogleMobileCountColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.GoogleMobileCountColumn.Width = 80
        '
        'GoogleMobName
        '
        Me.GoogleMobileSiteColumn.HeaderText = "Gﾓﾊﾞ結果サイト"
        Me.GoogleMobileSiteColumn.Name = "GoogleMobName"
        Me.GoogleMobileSiteColumn.ReadOnly = True
        Me.GoogleMobileSiteColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.GoogleMobileSiteColumn.Width = 150
        '
        'YahooMobCnt
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.YahooMobileRankColumn.DefaultCellStyle = DataGridViewCellStyle8
        Me.YahooMobileRankColumn.HeaderText = "Yﾓﾊﾞ順位"
        Me.YahooMobileRankColumn.Name = "YahooMobCnt"
        Me.YahooMobileRankColumn.ReadOnly = True
        Me.YahooMobileRankColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.YahooMobileRankColumn.Width = 46
        '
        'YahooMobUpDown
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.YahooMobilePreviousColumn.DefaultCellStyle = DataGridViewCellStyle9
        Me.YahooMobilePreviousColumn.HeaderText = "Yﾓﾊﾞ前回"
        Me.YahooMobilePreviousColumn.Name = "YahooMobUpDown"
        Me.YahooMobilePreviousColumn.ReadOnly = True
        Me.YahooMobilePreviousColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.YahooMobilePreviousColumn.Width = 46
        '
        'YahooMobMax
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.YahooMobileCountColumn.DefaultCellStyle = DataGridViewCellStyle10
        Me.YahooMobileCountColumn.HeaderText = "Yﾓﾊﾞ件数"
        Me.YahooMobileCountColumn.Name = "YahooMobMax"
        Me.YahooMobileCountColumn.ReadOnly = True
        Me.YahooMobileCountColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.YahooMobileCountColumn.Width = 80
        '
        'YahooMobName
        '
        Me.YahooMobileSiteColumn.HeaderText = "Yﾓﾊﾞ結果サイト"
        Me.YahooMobileSiteColumn.Name = "YahooMobName"
        Me.YahooMobileSiteColumn.ReadOnly = True
        Me.YahooMobileSiteColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.YahooMobileSiteColumn.Width = 150
        '
        'SearchTimer
        '
        Me.SearchTimer.Interval = 500
        '
        'StatusStrip1
        '
        Me.MainStatusStrip.Location = New System.Drawing.Point(0, 744)
        Me.MainStatusStrip.Name = "StatusStrip1"
        Me.MainStatusStrip.Size = New System.Drawing.Size(992, 22)
        Me.MainStatusStrip.TabIndex = 2
        Me.MainStatusStrip.Text = "StatusStrip1"
        '
        'tbMain
        '
        Me.MainTabs.Controls.Add(Me.SearchTab)
        Me.MainTabs.Controls.Add(Me.AdvancedTab)
        Me.MainTabs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainTabs.Location = New System.Drawing.Point(0, 24)
        Me.MainTabs.Name = "tbMain"
        Me.MainTabs.SelectedIndex = 0
        Me.MainTabs.Size = New System.Drawing.Size(992, 720)
        Me.MainTabs.TabIndex = 4
        '
        'tpSearch
        '
        Me.SearchTab.Controls.Add(Me.ResultsGrid)
        Me.SearchTab.Controls.Add(Me.SearchPanel)
        Me.SearchTab.Location = New System.Drawing.Point(4, 21)
        Me.SearchTab.Name = "tpSearch"
        Me.SearchTab.Padding = New System.Windows.Forms.Padding(3)
        Me.SearchTab.Size = New System.Drawing.Size(984, 695)
        Me.SearchTab.TabIndex = 0
        Me.SearchTab.Text = "検索"
        Me.SearchTab.UseVisualStyleBackColor = True
        '
        'tbOther
        '
        Me.AdvancedTab.Controls.Add(Me.SecondaryTabs)
        Me.AdvancedTab.Location = New System.Drawing.Point(4, 21)
        Me.AdvancedTab.Name = "tbOther"
        Me.AdvancedTab.Size = New System.Drawing.Size(984, 695)
        Me.AdvancedTab.TabIndex = 5
        Me.AdvancedTab.Text = "その他機能"
        Me.AdvancedTab.UseVisualStyleBackColor = True
        '
        'tbElse
        '
        Me.SecondaryTabs.Controls.Add(Me.ArchiveTab)
        Me.SecondaryTabs.Controls.Add(Me.ChartTab)
        Me.SecondaryTabs.Controls.Add(Me.KeywordChartTab)
        Me.SecondaryTabs.Controls.Add(Me.PageRankTab)
        Me.SecondaryTabs.Controls.Add(Me.SuggestionTab)
        Me.SecondaryTabs.Controls.Add(Me.KeywordDensityTab)
        Me.SecondaryTabs.Controls.Add(Me.HistoryCsvTab)
        Me.SecondaryTabs.Controls.Add(Me.ComparisonTab)
        Me.SecondaryTabs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SecondaryTabs.Location = New System.Drawing.Point(0, 0)
        Me.SecondaryTabs.Name = "tbElse"
        Me.SecondaryTabs.SelectedIndex = 0
        Me.SecondaryTabs.Size = New System.Drawing.Size(984, 695)
        Me.SecondaryTabs.TabIndex = 0
        '
        'tbPR
        '
        Me.ArchiveTab.Controls.Add(Me.ExportGroup)
        Me.ArchiveTab.Controls.Add(Me.ContentPanel)
        Me.ArchiveTab.Location = New System.Drawing.Point(4, 21)
        Me.ArchiveTab.Name = "tbPR"
        Me.ArchiveTab.Size = New System.Drawing.Size(976, 670)
        Me.ArchiveTab.TabIndex = 4
        Me.ArchiveTab.Text = "PR"
        Me.ArchiveTab.UseVisualStyleBackColor = True
        '
        'GroupBox11
        '
        Me.ExportGroup.Controls.Add(Me.ReportBrowser)
        Me.ExportGroup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ExportGroup.Location = New System.Drawing.Point(240, 0)
        Me.ExportGroup.Name = "GroupBox11"
        Me.ExportGroup.Size = New System.Drawing.Size(736, 670)
        Me.ExportGroup.TabIndex = 2
        Me.ExportGroup.TabStop = False
        '
        'webPR
        '
        Me.ReportBrowser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ReportBrowser.Location = New System.Drawing.Point(3, 15)
        Me.ReportBrowser.MinimumSize = New System.Drawing.Size(20, 20)
        Me.ReportBrowser.Name = "webPR"
        Me.ReportBrowser.ScriptErrorsSuppressed = True
        Me.ReportBrowser.Size = New System.Drawing.Size(730, 652)
        Me.ReportBrowser.TabIndex = 2
        '
        'Panel3
        '
        Me.ContentPanel.Controls.Add(Me.PreviewBrowser)
        Me.ContentPanel.Controls.Add(Me.FooterPanel)
        Me.ContentPanel.Dock = System.Windows.Forms.DockStyle.Left
        Me.ContentPanel.Location = New System.Drawing.Point(0, 0)
        Me.ContentPanel.Name = "Panel3"
        Me.ContentPanel.Size = New System.Drawing.Size(240, 670)
        Me.ContentPanel.TabIndex = 0
        '
        'webSP
        '
        Me.PreviewBrowser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PreviewBrowser.Location = New System.Drawing.Point(0, 140)
        Me.PreviewBrowser.MinimumSize = New System.Drawing.Size(20, 20)
        Me.PreviewBrowser.Name = "webSP"
        Me.PreviewBrowser.ScriptErrorsSuppressed = True
        Me.PreviewBrowser.ScrollBarsEnabled = False
        Me.PreviewBrowser.Size = New System.Drawing.Size(240, 530)
        Me.PreviewBrowser.TabIndex = 3
        '
        'Panel4
        '
        Me.FooterPanel.BackColor = System.Drawing.Color.FromArgb(255, 255, 192)
        Me.FooterPanel.Controls.Add(Me.TitleLabel2)
        Me.FooterPanel.Controls.Add(Me.StatusLabel)
        Me.FooterPanel.Controls.Add(Me.InfoLabel)
        Me.FooterPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.FooterPanel.Location = New System.Drawing.Point(0, 0)
        Me.FooterPanel.Name = "Panel4"
        Me.FooterPanel.Size = New System.Drawing.Size(240, 140)
        Me.FooterPanel.TabIndex = 3
        '
        'Label6
        '
        Me.TitleLabel2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TitleLabel2.Location = New System.Drawing.Point(3, 45)
        Me.TitleLabel2.Name = "Label6"
        Me.TitleLabel2.Size = New System.Drawing.Size(221, 32)
        Me.TitleLabel2.TabIndex = 2
        Me.TitleLabel2.Text = "その他機能は、一定時間が過ぎると使用できます。"
        '
        'Label1
        '
        Me.StatusLabel.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.StatusLabel.Location = New System.Drawing.Point(7, 11)
        Me.StatusLabel.Name = "Label1"
        Me.StatusLabel.Size = New System.Drawing.Size(204, 24)
        Me.StatusLabel.TabIndex = 0
        Me.StatusLabel.Text = "PRの閲覧をお願いします。"
        '
        'Label4
        '
        Me.InfoLabel.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.InfoLabel.Location = New System.Drawing.Point(3, 91)
        Me.InfoLabel.Name = "Label4"
        Me.InfoLabel.Size = New System.Drawing.Size(234, 45)
        Me.InfoLabel.TabIndex = 1
        Me.InfoLabel.Text = "下の興味のあるスポンサーサイトを閲覧していただくとすぐに使用できます。"
        '
        'tbGraf1
        '
        Me.ChartTab.Controls.Add(Me.ChartGroup)
        Me.ChartTab.Controls.Add(Me.ChartSplitter)
        Me.ChartTab.Controls.Add(Me.ChartPanel)
        Me.ChartTab.Location = New System.Drawing.Point(4, 21)
        Me.ChartTab.Name = "tbGraf1"
        Me.ChartTab.Padding = New System.Windows.Forms.Padding(3)
        Me.ChartTab.Size = New System.Drawing.Size(976, 670)
        Me.ChartTab.TabIndex = 0
        Me.ChartTab.Text = "グラフ表示１"
        Me.ChartTab.UseVisualStyleBackColor = True
        '
        'gbGraf
        '
        Me.ChartGroup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChartGroup.Location = New System.Drawing.Point(242, 48)
        Me.ChartGroup.Name = "gbGraf"
        Me.ChartGroup.Size = New System.Drawing.Size(731, 619)
        Me.ChartGroup.TabIndex = 7
        Me.ChartGroup.TabStop = False
        Me.ChartGroup.Text = "グラフ"
        '
        'SplitContainer1
        '
        Me.ChartSplitter.Dock = System.Windows.Forms.DockStyle.Left
        Me.ChartSplitter.Location = New System.Drawing.Point(3, 48)
        Me.ChartSplitter.Name = "SplitContainer1"
        Me.ChartSplitter.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.ChartSplitter.Panel1.Controls.Add(Me.ChartSiteGroup)
        '
        'SplitContainer1.Panel2
        '
        Me.ChartSplitter.Panel2.Controls.Add(Me.ChartKeywordGroup)
        Me.ChartSplitter.Size = New System.Drawing.Size(239, 619)
        Me.ChartSplitter.SplitterDistance = 272
        Me.ChartSplitter.SplitterWidth = 8
        Me.ChartSplitter.TabIndex = 4
        '
        'GroupBox4
        '
        Me.ChartSiteGroup.Controls.Add(Me.ChartSiteGrid)
        Me.ChartSiteGroup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChartSiteGroup.Location = New System.Drawing.Point(0, 0)
        Me.ChartSiteGroup.Name = "GroupBox4"
        Me.ChartSiteGroup.Size = New System.Drawing.Size(239, 272)
        Me.ChartSiteGroup.TabIndex = 2
        Me.ChartSiteGroup.TabStop = False
        Me.ChartSiteGroup.Text = "サイト"
        '
        'dgvSiteGraf
        '
        Me.ChartSiteGrid.AllowUserToAddRows = False
        Me.ChartSiteGrid.AllowUserToDeleteRows = False
        Me.ChartSiteGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ChartSiteGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ChartSiteIdColumn, Me.ChartSiteNameColumn})
        Me.ChartSiteGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChartSiteGrid.Location = New System.Drawing.Point(3, 15)
        Me.ChartSiteGrid.MultiSelect = False
        Me.ChartSiteGrid.Name = "dgvSiteGraf"
        Me.ChartSiteGrid.RowHeadersVisible = False
        Me.ChartSiteGrid.RowHeadersWidth = 30
        Me.ChartSiteGrid.RowTemplate.Height = 21
        Me.ChartSiteGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ChartSiteGrid.Size = New System.Drawing.Size(233, 254)
        Me.ChartSiteGrid.TabIndex = 1
        '
        'DataGridViewTextBoxColumn1
        '
        Me.ChartSiteIdColumn.HeaderText = "ID"
        Me.ChartSiteIdColumn.Name = "DataGridViewTextBoxColumn1"
        Me.ChartSiteIdColumn.ReadOnly = True
        Me.ChartSiteIdColumn.Visible = False
        Me.ChartSiteIdColumn.Width = 30
        '
        'DataGridViewTextBoxColumn2
        '
        Me.ChartSiteNameColumn.HeaderText = "サイト名"
        Me.ChartSiteNameColumn.Name = "DataGridViewTextBoxColumn2"
        Me.ChartSiteNameColumn.ReadOnly = True
        Me.ChartSiteNameColumn.Width = 200
        '
        'GroupBox5
        '
        Me.ChartKeywordGroup.Controls.Add(Me.ChartKeywordGrid)
        Me.ChartKeywordGroup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChartKeywordGroup.Location = New System.Drawing.Point(0, 0)
        Me.ChartKeywordGroup.Name = "GroupBox5"
        Me.ChartKeywordGroup.Size = New System.Drawing.Size(239, 339)
        Me.ChartKeywordGroup.TabIndex = 0
        Me.ChartKeywordGroup.TabStop = False
        Me.ChartKeywordGroup.Text = "検索キーワード"
        '
        'dgvWordGraf
        '
        Me.ChartKeywordGrid.AllowUserToAddRows = False
        Me.ChartKeywordGrid.AllowUserToDeleteRows = False
        Me.ChartKeywordGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ChartKeywordGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ChartWordIdColumn, Me.ChartParentIdColumn, Me.ChartWordColumn})
        Me.ChartKeywordGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChartKeywordGrid.Location = New System.Drawing.Point(3, 15)
        Me.ChartKeywordGrid.MultiSelect = False
        Me.ChartKeywordGrid.Name = "dgvWordGraf"
        Me.ChartKeywordGrid.RowHeadersVisible = False
        Me.ChartKeywordGrid.RowHeadersWidth = 30
        Me.ChartKeywordGrid.RowTemplate.Height = 21
        Me.ChartKeywordGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ChartKeywordGrid.Size = New System.Drawing.Size(233, 321)
        Me.ChartKeywordGrid.TabIndex = 1
        '
        'DataGridViewTextBoxColumn3
        '
        Me.ChartWordIdColumn.HeaderText = "wordID"
        Me.ChartWordIdColumn.Name = "DataGridViewTextBoxColumn3"
        Me.ChartWordIdColumn.ReadOnly = True
        Me.ChartWordIdColumn.Visible = False
        Me.ChartWordIdColumn.Width = 30
        '
        'DataGridViewTextBoxColumn4
        '
        Me.ChartParentIdColumn.HeaderText = "parentID"
        Me.ChartParentIdColumn.Name = "DataGridViewTextBoxColumn4"
        Me.ChartParentIdColumn.Visible = False
        Me.ChartParentIdColumn.Width = 30
        '
        'DataGridViewTextBoxColumn5
        '
        Me.ChartWordColumn.HeaderText = "検索語句"
        Me.ChartWordColumn.Name = "DataGridViewTextBoxColumn5"
        Me.ChartWordColumn.ReadOnly = True
        Me.ChartWordColumn.Width = 200
        '
        'Panel2
        '
        Me.ChartPanel.Controls.Add(Me.PrintChartButton)
        Me.ChartPanel.Controls.Add(Me.ChartDescriptionLabel)
        Me.ChartPanel.Controls.Add(Me.ChartNoteLabel)
        Me.ChartPanel.Controls.Add(Me.ChartNewWindowCheckBox)
        Me.ChartPanel.Controls.Add(Me.ChartButton)
        Me.ChartPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.ChartPanel.Location = New System.Drawing.Point(3, 3)
        Me.ChartPanel.Name = "Panel2"
        Me.ChartPanel.Size = New System.Drawing.Size(970, 45)
        Me.ChartPanel.TabIndex = 6
        '
        'btnPrint
        '
        Me.PrintChartButton.Location = New System.Drawing.Point(892, 7)
        Me.PrintChartButton.Name = "btnPrint"
        Me.PrintChartButton.Size = New System.Drawing.Size(75, 31)
        Me.PrintChartButton.TabIndex = 9
        Me.PrintChartButton.Text = "印刷"
        Me.PrintChartButton.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.ChartDescriptionLabel.BackColor = System.Drawing.Color.Transparent
        Me.ChartDescriptionLabel.Location = New System.Drawing.Point(3, 2)
        Me.ChartDescriptionLabel.Name = "Label10"
        Me.ChartDescriptionLabel.Size = New System.Drawing.Size(631, 20)
        Me.ChartDescriptionLabel.TabIndex = 8
        Me.ChartDescriptionLabel.Text = "検索キーワード一覧で選択したキーワードのGoogle,Yahoo,Bing,Baiduの検索順位履歴をグラフ表示します。"
        '
        'Label9
        '
        Me.ChartNoteLabel.BackColor = System.Drawing.Color.Transparent
        Me.ChartNoteLabel.Location = New System.Drawing.Point(3, 23)
        Me.ChartNoteLabel.Name = "Label9"
        Me.ChartNoteLabel.Size = New System.Drawing.Size(313, 20)
        Me.ChartNoteLabel.TabIndex = 7
        Me.ChartNoteLabel.Text = "100以下の順位・測定値がない場合は全て100で表示されます。"
        '
        'chkNewWindow
        '
        Me.ChartNewWindowCheckBox.AutoSize = True
        Me.ChartNewWindowCheckBox.Location = New System.Drawing.Point(640, 15)
        Me.ChartNewWindowCheckBox.Name = "chkNewWindow"
        Me.ChartNewWindowCheckBox.Size = New System.Drawing.Size(132, 16)
        Me.ChartNewWindowCheckBox.TabIndex = 6
        Me.ChartNewWindowCheckBox.Text = "新しいウィンドウで表示"
        Me.ChartNewWindowCheckBox.UseVisualStyleBackColor = True
        '
        'btnGraf
        '
        Me.ChartButton.Location = New System.Drawing.Point(807, 7)
        Me.ChartButton.Name = "btnGraf"
        Me.ChartButton.Size = New System.Drawing.Size(79, 31)
        Me.ChartButton.TabIndex = 0
        Me.ChartButton.Text = "グラフ表示"
        Me.ChartButton.UseVisualStyleBackColor = True
        '
        'tbGraf2
        '
        Me.KeywordChartTab.Controls.Add(Me.KeywordChartSplitter)
        Me.KeywordChartTab.Location = New System.Drawing.Point(4, 21)
        Me.KeywordChartTab.Name = "tbGraf2"
        Me.KeywordChartTab.Padding = New System.Windows.Forms.Padding(3)
        Me.KeywordChartTab.Size = New System.Drawing.Size(976, 670)
        Me.KeywordChartTab.TabIndex = 1
        Me.KeywordChartTab.Text = "グラフ表示２"
        Me.KeywordChartTab.UseVisualStyleBackColor = True
        '
        'SplitContainer2
        '
        Me.KeywordChartSplitter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KeywordChartSplitter.Location = New System.Drawing.Point(3, 3)
        Me.KeywordChartSplitter.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.KeywordChartSplitter.Panel1.Controls.Add(Me.KeywordChartGroup)
        Me.KeywordChartSplitter.Panel1.Controls.Add(Me.KeywordChartTopPanel)
        '
        'SplitContainer2.Panel2
        '
        Me.KeywordChartSplitter.Panel2.Controls.Add(Me.KeywordChartChartGroup)
        Me.KeywordChartSplitter.Panel2.Controls.Add(Me.KeywordChartPanel)
        Me.KeywordChartSplitter.Size = New System.Drawing.Size(970, 664)
        Me.KeywordChartSplitter.SplitterDistance = 371
        Me.KeywordChartSplitter.SplitterWidth = 10
        Me.KeywordChartSplitter.TabIndex = 1
        '
        'GroupBox8
        '
        Me.KeywordChartGroup.Controls.Add(Me.KeywordChartGrid)
        Me.KeywordChartGroup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KeywordChartGroup.Location = New System.Drawing.Point(0, 74)
        Me.KeywordChartGroup.Name = "GroupBox8"
        Me.KeywordChartGroup.Size = New System.Drawing.Size(371, 590)
        Me.KeywordChartGroup.TabIndex = 3
        Me.KeywordChartGroup.TabStop = False
        Me.KeywordChartGroup.Text = "サイト"
        '
        'dgvGraf2
        '
        Me.KeywordChartGrid.AllowUserToAddRows = False
        Me.KeywordChartGrid.AllowUserToDeleteRows = False
        Me.KeywordChartGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.KeywordChartGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.KeywordChartIdColumn, Me.KeywordChartId2Column, Me.KeywordChartSelectColumn, Me.KeywordChartSiteNameColumn, Me.KeywordChartKeywordColumn})
        Me.KeywordChartGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KeywordChartGrid.Location = New System.Drawing.Point(3, 15)
        Me.KeywordChartGrid.MultiSelect = False
        Me.KeywordChartGrid.Name = "dgvGraf2"
        Me.KeywordChartGrid.RowHeadersVisible = False
        Me.KeywordChartGrid.RowHeadersWidth = 30
        Me.KeywordChartGrid.RowTemplate.Height = 21
        Me.KeywordChartGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.KeywordChartGrid.Size = New System.Drawing.Size(365, 572)
        Me.KeywordChartGrid.TabIndex = 1
        '
        'DataGridViewTextBoxColumn7
        '
        Me.KeywordChartIdColumn.HeaderText = "ID"
        Me.KeywordChartIdColumn.Name = "DataGridViewTextBoxColumn7"
        Me.KeywordChartIdColumn.ReadOnly = True
        Me.KeywordChartIdColumn.Visible = False
        Me.KeywordChartIdColumn.Width = 30
        '
        'ID2
        '
        Me.KeywordChartId2Column.HeaderText = "ID2"
        Me.KeywordChartId2Column.Name = "ID2"
        Me.KeywordChartId2Column.Visible = False
        '
        'chkSelect
        '
        Me.KeywordChartSelectColumn.HeaderText = "選択"
        Me.KeywordChartSelectColumn.Name = "chkSelect"
        Me.KeywordChartSelectColumn.Width = 40
        '
        'DataGridViewTextBoxColumn8
        '
        Me.KeywordChartSiteNameColumn.HeaderText = "サイト名"
        Me.KeywordChartSiteNameColumn.Name = "DataGridViewTextBoxColumn8"
        Me.KeywordChartSiteNameColumn.ReadOnly = True
        Me.KeywordChartSiteNameColumn.Width = 150
        '
        'キーワード
        '
        Me.KeywordChartKeywordColumn.HeaderText = "キーワード"
        Me.KeywordChartKeywordColumn.Name = "キーワード"
        Me.KeywordChartKeywordColumn.Width = 150
        '
        'Panel11
        '
        Me.KeywordChartTopPanel.Controls.Add(Me.KeywordChartUsageLabel)
        Me.KeywordChartTopPanel.Controls.Add(Me.KeywordChartNoteLabel)
        Me.KeywordChartTopPanel.Controls.Add(Me.KeywordChartDescriptionLabel)
        Me.KeywordChartTopPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.KeywordChartTopPanel.Location = New System.Drawing.Point(0, 0)
        Me.KeywordChartTopPanel.Name = "Panel11"
        Me.KeywordChartTopPanel.Size = New System.Drawing.Size(371, 74)
        Me.KeywordChartTopPanel.TabIndex = 20
        '
        'Label14
        '
        Me.KeywordChartUsageLabel.BackColor = System.Drawing.Color.Transparent
        Me.KeywordChartUsageLabel.Location = New System.Drawing.Point(3, 20)
        Me.KeywordChartUsageLabel.Name = "Label14"
        Me.KeywordChartUsageLabel.Size = New System.Drawing.Size(348, 20)
        Me.KeywordChartUsageLabel.TabIndex = 18
        Me.KeywordChartUsageLabel.Text = "ライバルサイトとの比較等にお使いください。"
        '
        'Label19
        '
        Me.KeywordChartNoteLabel.BackColor = System.Drawing.Color.Transparent
        Me.KeywordChartNoteLabel.Location = New System.Drawing.Point(3, 40)
        Me.KeywordChartNoteLabel.Name = "Label19"
        Me.KeywordChartNoteLabel.Size = New System.Drawing.Size(313, 20)
        Me.KeywordChartNoteLabel.TabIndex = 19
        Me.KeywordChartNoteLabel.Text = "100以下の順位・測定値がない場合は全て100で表示されます。"
        '
        'Label13
        '
        Me.KeywordChartDescriptionLabel.BackColor = System.Drawing.Color.Transparent
        Me.KeywordChartDescriptionLabel.Location = New System.Drawing.Point(3, 3)
        Me.KeywordChartDescriptionLabel.Name = "Label13"
        Me.KeywordChartDescriptionLabel.Size = New System.Drawing.Size(348, 20)
        Me.KeywordChartDescriptionLabel.TabIndex = 17
        Me.KeywordChartDescriptionLabel.Text = "選択した複数のキーワードの検索順位履歴を表示することができます。"
        '
        'gbGraf2
        '
        Me.KeywordChartChartGroup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KeywordChartChartGroup.Location = New System.Drawing.Point(0, 68)
        Me.KeywordChartChartGroup.Name = "gbGraf2"
        Me.KeywordChartChartGroup.Size = New System.Drawing.Size(589, 596)
        Me.KeywordChartChartGroup.TabIndex = 8
        Me.KeywordChartChartGroup.TabStop = False
        Me.KeywordChartChartGroup.Text = "グラフ"
        '
        'Panel5
        '
        Me.KeywordChartPanel.Controls.Add(Me.PrintKeywordChartButton)
        Me.KeywordChartPanel.Controls.Add(Me.YahooMobileRadio)
        Me.KeywordChartPanel.Controls.Add(Me.GoogleMobileRadio)
        Me.KeywordChartPanel.Controls.Add(Me.BaiduRadio)
        Me.KeywordChartPanel.Controls.Add(Me.KeywordChartNewWindowCheckBox)
        Me.KeywordChartPanel.Controls.Add(Me.BingRadio)
        Me.KeywordChartPanel.Controls.Add(Me.YahooRadio)
        Me.KeywordChartPanel.Controls.Add(Me.GoogleRadio)
        Me.KeywordChartPanel.Controls.Add(Me.KeywordChartButton)
        Me.KeywordChartPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.KeywordChartPanel.Location = New System.Drawing.Point(0, 0)
        Me.KeywordChartPanel.Name = "Panel5"
        Me.KeywordChartPanel.Size = New System.Drawing.Size(589, 68)
        Me.KeywordChartPanel.TabIndex = 0
        '
        'btnPrint2
        '
        Me.PrintKeywordChartButton.Location = New System.Drawing.Point(509, 4)
        Me.PrintKeywordChartButton.Name = "btnPrint2"
        Me.PrintKeywordChartButton.Size = New System.Drawing.Size(75, 56)
        Me.PrintKeywordChartButton.TabIndex = 10
        Me.PrintKeywordChartButton.Text = "印刷"
        Me.PrintKeywordChartButton.UseVisualStyleBackColor = True
        '
        'rbYahooMob
        '
        Me.YahooMobileRadio.AutoSize = True
        Me.YahooMobileRadio.Location = New System.Drawing.Point(119, 38)
        Me.YahooMobileRadio.Name = "rbYahooMob"
        Me.YahooMobileRadio.Size = New System.Drawing.Size(87, 16)
        Me.YahooMobileRadio.TabIndex = 8
        Me.YahooMobileRadio.Text = "Yahooﾓﾊﾞｲﾙ"
        Me.YahooMobileRadio.UseVisualStyleBackColor = True
        Me.YahooMobileRadio.Visible = False
        '
        'rbGoogleMob
        '
        Me.GoogleMobileRadio.AutoSize = True
        Me.GoogleMobileRadio.Location = New System.Drawing.Point(22, 39)
        Me.GoogleMobileRadio.Name = "rbGoogleMob"
        Me.GoogleMobileRadio.Size = New System.Drawing.Size(91, 16)
        Me.GoogleMobileRadio.TabIndex = 7
        Me.GoogleMobileRadio.Text = "Googleﾓﾊﾞｲﾙ"
        Me.GoogleMobileRadio.UseVisualStyleBackColor = True
        '
        'rbBaidu
        '
        Me.BaiduRadio.AutoSize = True
        Me.BaiduRadio.Location = New System.Drawing.Point(198, 18)
        Me.BaiduRadio.Name = "rbBaidu"
        Me.BaiduRadio.Size = New System.Drawing.Size(52, 16)
        Me.BaiduRadio.TabIndex = 6
        Me.BaiduRadio.Text = "Baidu"
        Me.BaiduRadio.UseVisualStyleBackColor = True
        '
        'chkNewWindow2
        '
        Me.KeywordChartNewWindowCheckBox.AutoSize = True
        Me.KeywordChartNewWindowCheckBox.Location = New System.Drawing.Point(273, 17)
        Me.KeywordChartNewWindowCheckBox.Name = "chkNewWindow2"
        Me.KeywordChartNewWindowCheckBox.Size = New System.Drawing.Size(132, 16)
        Me.KeywordChartNewWindowCheckBox.TabIndex = 5
        Me.KeywordChartNewWindowCheckBox.Text = "新しいウィンドウで表示"
        Me.KeywordChartNewWindowCheckBox.UseVisualStyleBackColor = True
        '
        'rbBing
        '
        Me.BingRadio.AutoSize = True
        Me.BingRadio.Location = New System.Drawing.Point(146, 17)
        Me.BingRadio.Name = "rbBing"
        Me.BingRadio.Size = New System.Drawing.Size(46, 16)
        Me.BingRadio.TabIndex = 4
        Me.BingRadio.Text = "Bing"
        Me.BingRadio.UseVisualStyleBackColor = True
        '
        'rbYahoo
        '
        Me.YahooRadio.AutoSize = True
        Me.YahooRadio.Location = New System.Drawing.Point(86, 17)
        Me.YahooRadio.Name = "rbYahoo"
        Me.YahooRadio.Size = New System.Drawing.Size(54, 16)
        Me.YahooRadio.TabIndex = 3
        Me.YahooRadio.Text = "Yahoo"
        Me.YahooRadio.UseVisualStyleBackColor = True
        '
        'rbGoogle
        '
        Me.GoogleRadio.AutoSize = True
        Me.GoogleRadio.Checked = True
        Me.GoogleRadio.Location = New System.Drawing.Point(22, 17)
        Me.GoogleRadio.Name = "rbGoogle"
        Me.GoogleRadio.Size = New System.Drawing.Size(58, 16)
        Me.GoogleRadio.TabIndex = 2
        Me.GoogleRadio.TabStop = True
        Me.GoogleRadio.Text = "Google"
        Me.GoogleRadio.UseVisualStyleBackColor = True
        '
        'btnGraf2
        '
        Me.KeywordChartButton.Location = New System.Drawing.Point(411, 4)
        Me.KeywordChartButton.Name = "btnGraf2"
        Me.KeywordChartButton.Size = New System.Drawing.Size(92, 56)
        Me.KeywordChartButton.TabIndex = 1
        Me.KeywordChartButton.Text = "検索キーワードグラフ表示"
        Me.KeywordChartButton.UseVisualStyleBackColor = True
        '
        'tbRankBack
        '
        Me.PageRankTab.Controls.Add(Me.PageRankGroup)
        Me.PageRankTab.Controls.Add(Me.PageRankCheckGroup)
        Me.PageRankTab.Location = New System.Drawing.Point(4, 21)
        Me.PageRankTab.Name = "tbRankBack"
        Me.PageRankTab.Size = New System.Drawing.Size(976, 670)
        Me.PageRankTab.TabIndex = 2
        Me.PageRankTab.Text = "ページランク・バックリンク"
        Me.PageRankTab.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.PageRankGroup.Controls.Add(Me.PageRankGrid)
        Me.PageRankGroup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PageRankGroup.Location = New System.Drawing.Point(0, 59)
        Me.PageRankGroup.Name = "GroupBox7"
        Me.PageRankGroup.Size = New System.Drawing.Size(976, 611)
        Me.PageRankGroup.TabIndex = 2
        Me.PageRankGroup.TabStop = False
        '
        'dgvURL
        '
        Me.PageRankGrid.AllowUserToAddRows = False
        Me.PageRankGrid.AllowUserToDeleteRows = False
        Me.PageRankGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.PageRankGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PageRankSiteNameColumn, Me.PageRankUrlColumn, Me.PageRankColumn, Me.GoogleLinkColumn, Me.YahooLinkColumn})
        Me.PageRankGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PageRankGrid.Location = New System.Drawing.Point(3, 15)
        Me.PageRankGrid.MultiSelect = False
        Me.PageRankGrid.Name = "dgvURL"
        Me.PageRankGrid.RowHeadersVisible = False
        Me.PageRankGrid.RowTemplate.Height = 21
        Me.PageRankGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.PageRankGrid.Size = New System.Drawing.Size(970, 593)
        Me.PageRankGrid.TabIndex = 1
        '
        'サイト名
        '
        Me.PageRankSiteNameColumn.HeaderText = "サイト名"
        Me.PageRankSiteNameColumn.Name = "サイト名"
        Me.PageRankSiteNameColumn.Width = 250
        '
        'DataGridViewTextBoxColumn6
        '
        Me.PageRankUrlColumn.HeaderText = "URL"
        Me.PageRankUrlColumn.Name = "DataGridViewTextBoxColumn6"
        Me.PageRankUrlColumn.Width = 300
        '
        'PageRank
        '
        Me.PageRankColumn.HeaderText = "PageRank"
        Me.PageRankColumn.Name = "PageRank"
        Me.PageRankColumn.ReadOnly = True
        Me.PageRankColumn.Width = 70
        '
        'GoogleLink
        '
        Me.GoogleLinkColumn.HeaderText = "GoogleLink"
        Me.GoogleLinkColumn.Name = "GoogleLink"
        Me.GoogleLinkColumn.ReadOnly = True
        Me.GoogleLinkColumn.Width = 70
        '
        'YahooLink
        '
        Me.YahooLinkColumn.HeaderText = "YahooLink"
        Me.YahooLinkColumn.Name = "YahooLink"
        Me.YahooLinkColumn.ReadOnly = True
        Me.YahooLinkColumn.Width = 70
        '
        'GroupBox6
        '
        Me.PageRankCheckGroup.Controls.Add(Me.PageRankDescriptionLabel)
        Me.PageRankCheckGroup.Controls.Add(Me.PageRankCheckButton)
        Me.PageRankCheckGroup.Dock = System.Windows.Forms.DockStyle.Top
        Me.PageRankCheckGroup.Location = New System.Drawing.Point(0, 0)
        Me.PageRankCheckGroup.Name = "GroupBox6"
        Me.PageRankCheckGroup.Size = New System.Drawing.Size(976, 59)
        Me.PageRankCheckGroup.TabIndex = 1
        Me.PageRankCheckGroup.TabStop = False
        '
        'Label11
        '
        Me.PageRankDescriptionLabel.BackColor = System.Drawing.Color.Transparent
        Me.PageRankDescriptionLabel.Location = New System.Drawing.Point(6, 12)
        Me.PageRankDescriptionLabel.Name = "Label11"
        Me.PageRankDescriptionLabel.Size = New System.Drawing.Size(459, 20)
        Me.PageRankDescriptionLabel.TabIndex = 16
        Me.PageRankDescriptionLabel.Text = "登録サイトのGoogleページランク、Google・Yahooのバックリンクを表示します。"
        '
        'btnRank
        '
        Me.PageRankCheckButton.Location = New System.Drawing.Point(563, 12)
        Me.PageRankCheckButton.Name = "btnRank"
        Me.PageRankCheckButton.Size = New System.Drawing.Size(407, 41)
        Me.PageRankCheckButton.TabIndex = 0
        Me.PageRankCheckButton.Text = "チェック実行"
        Me.PageRankCheckButton.UseVisualStyleBackColor = True
        '
        'tbKeyword
        '
        Me.SuggestionTab.Controls.Add(Me.SuggestionSplitter)
        Me.SuggestionTab.Location = New System.Drawing.Point(4, 21)
        Me.SuggestionTab.Name = "tbKeyword"
        Me.SuggestionTab.Size = New System.Drawing.Size(976, 670)
        Me.SuggestionTab.TabIndex = 3
        Me.SuggestionTab.Text = "キーワード候補検索"
        Me.SuggestionTab.UseVisualStyleBackColor = True
        '
        'SplitContainer3
        '
        Me.SuggestionSplitter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuggestionSplitter.Location = New System.Drawing.Point(0, 0)
        Me.SuggestionSplitter.Name = "SplitContainer3"
        '
        'SplitContainer3.Panel1
        '
        Me.SuggestionSplitter.Panel1.Controls.Add(Me.HistoryGroup)
        '
        'SplitContainer3.Panel2
        '
        Me.SuggestionSplitter.Panel2.Controls.Add(Me.SuggestionGroup)
        Me.SuggestionSplitter.Panel2.Controls.Add(Me.SuggestionPanel)
        Me.SuggestionSplitter.Size = New System.Drawing.Size(976, 670)
        Me.SuggestionSplitter.SplitterDistance = 311
        Me.SuggestionSplitter.SplitterWidth = 10
        Me.SuggestionSplitter.TabIndex = 0
        '
        'GroupBox9
        '
        Me.HistoryGroup.Controls.Add(Me.HistoryGrid)
        Me.HistoryGroup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HistoryGroup.Location = New System.Drawing.Point(0, 0)
        Me.HistoryGroup.Name = "GroupBox9"
        Me.HistoryGroup.Size = New System.Drawing.Size(311, 670)
        Me.HistoryGroup.TabIndex = 0
        Me.HistoryGroup.TabStop = False
        Me.HistoryGroup.Text = "検索履歴"
        '
        'dgvRireki
        '
        Me.HistoryGrid.AllowUserToAddRows = False
        Me.HistoryGrid.AllowUserToDeleteRows = False
        Me.HistoryGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.HistoryGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.HistoryKeywordColumn})
        Me.HistoryGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HistoryGrid.Location = New System.Drawing.Point(3, 15)
        Me.HistoryGrid.MultiSelect = False
        Me.HistoryGrid.Name = "dgvRireki"
        Me.HistoryGrid.RowHeadersVisible = False
        Me.HistoryGrid.RowHeadersWidth = 30
        Me.HistoryGrid.RowTemplate.Height = 21
        Me.HistoryGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.HistoryGrid.Size = New System.Drawing.Size(305, 652)
        Me.HistoryGrid.TabIndex = 3
        '
        'DataGridViewTextBoxColumn11
        '
        Me.HistoryKeywordColumn.HeaderText = "検索キーワード"
        Me.HistoryKeywordColumn.Name = "DataGridViewTextBoxColumn11"
        Me.HistoryKeywordColumn.ReadOnly = True
        Me.HistoryKeywordColumn.Width = 200
        '
        'GroupBox10
        '
        Me.SuggestionGroup.Controls.Add(Me.SuggestionGrid)
        Me.SuggestionGroup.Controls.Add(Me.SuggestionBrowser)
        Me.SuggestionGroup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuggestionGroup.Location = New System.Drawing.Point(0, 52)
        Me.SuggestionGroup.Name = "GroupBox10"
        Me.SuggestionGroup.Size = New System.Drawing.Size(655, 618)
        Me.SuggestionGroup.TabIndex = 1
        Me.SuggestionGroup.TabStop = False
        Me.SuggestionGroup.Text = "キーワード候補一覧"
        '
        'dgvKanrenWord
        '
        Me.SuggestionGrid.AllowUserToAddRows = False
        Me.SuggestionGrid.AllowUserToDeleteRows = False
        Me.SuggestionGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.SuggestionGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SuggestionNoColumn, Me.SuggestionColumn})
        Me.SuggestionGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuggestionGrid.Location = New System.Drawing.Point(3, 15)
        Me.SuggestionGrid.MultiSelect = False
        Me.SuggestionGrid.Name = "dgvKanrenWord"
        Me.SuggestionGrid.RowHeadersVisible = False
        Me.SuggestionGrid.RowHeadersWidth = 30
        Me.SuggestionGrid.RowTemplate.Height = 21
        Me.SuggestionGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.SuggestionGrid.Size = New System.Drawing.Size(649, 600)
        Me.SuggestionGrid.TabIndex = 4
        '
        'No
        '
        Me.SuggestionNoColumn.HeaderText = "No"
        Me.SuggestionNoColumn.Name = "No"
        Me.SuggestionNoColumn.Width = 40
        '
        'DataGridViewTextBoxColumn14
        '
        Me.SuggestionColumn.HeaderText = "関連キーワード"
        Me.SuggestionColumn.Name = "DataGridViewTextBoxColumn14"
        Me.SuggestionColumn.Width = 200
        '
        'webKeyWord
        '
        Me.SuggestionBrowser.Location = New System.Drawing.Point(494, 43)
        Me.SuggestionBrowser.MinimumSize = New System.Drawing.Size(20, 20)
        Me.SuggestionBrowser.Name = "webKeyWord"
        Me.SuggestionBrowser.Size = New System.Drawing.Size(75, 66)
        Me.SuggestionBrowser.TabIndex = 5
        '
        'Panel6
        '
        Me.SuggestionPanel.Controls.Add(Me.SuggestionDescriptionLabel)
        Me.SuggestionPanel.Controls.Add(Me.SuggestButton)
        Me.SuggestionPanel.Controls.Add(Me.SuggestKeywordTextBox)
        Me.SuggestionPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.SuggestionPanel.Location = New System.Drawing.Point(0, 0)
        Me.SuggestionPanel.Name = "Panel6"
        Me.SuggestionPanel.Size = New System.Drawing.Size(655, 52)
        Me.SuggestionPanel.TabIndex = 0
        '
        'Label12
        '
        Me.SuggestionDescriptionLabel.BackColor = System.Drawing.Color.Transparent
        Me.SuggestionDescriptionLabel.Location = New System.Drawing.Point(3, 15)
        Me.SuggestionDescriptionLabel.Name = "Label12"
        Me.SuggestionDescriptionLabel.Size = New System.Drawing.Size(245, 20)
        Me.SuggestionDescriptionLabel.TabIndex = 17
        Me.SuggestionDescriptionLabel.Text = "指定したキーワードの候補一覧を表示します。"
        '
        'btnSearchWord
        '
        Me.SuggestButton.Location = New System.Drawing.Point(576, 13)
        Me.SuggestButton.Name = "btnSearchWord"
        Me.SuggestButton.Size = New System.Drawing.Size(75, 23)
        Me.SuggestButton.TabIndex = 1
        Me.SuggestButton.Text = "検索"
        Me.SuggestButton.UseVisualStyleBackColor = True
        '
        'txtKeyWord
        '
        Me.SuggestKeywordTextBox.Location = New System.Drawing.Point(295, 15)
        Me.SuggestKeywordTextBox.Name = "txtKeyWord"
        Me.SuggestKeywordTextBox.Size = New System.Drawing.Size(275, 19)
        Me.SuggestKeywordTextBox.TabIndex = 0
        '
        'tbKeyPar
        '
        Me.KeywordDensityTab.Controls.Add(Me.TabMovePanel)
        Me.KeywordDensityTab.Controls.Add(Me.DensityRightPanel)
        Me.KeywordDensityTab.Controls.Add(Me.DensityLeftPanel)
        Me.KeywordDensityTab.Controls.Add(Me.DensityOptionsPanel)
        Me.KeywordDensityTab.Location = New System.Drawing.Point(4, 21)
        Me.KeywordDensityTab.Name = "tbKeyPar"
        Me.KeywordDensityTab.Size = New System.Drawing.Size(976, 670)
        Me.KeywordDensityTab.TabIndex = 6
        Me.KeywordDensityTab.Text = "キーワード出現率"
        Me.KeywordDensityTab.UseVisualStyleBackColor = True
        '
        'Panel9
        '
        Me.TabMovePanel.Controls.Add(Me.MoveTabLeftButton)
        Me.TabMovePanel.Controls.Add(Me.MoveTabRightButton)
        Me.TabMovePanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabMovePanel.Location = New System.Drawing.Point(450, 140)
        Me.TabMovePanel.Name = "Panel9"
        Me.TabMovePanel.Size = New System.Drawing.Size(76, 530)
        Me.TabMovePanel.TabIndex = 14
        '
        'btnhidari
        '
        Me.MoveTabLeftButton.Dock = System.Windows.Forms.DockStyle.Top
        Me.MoveTabLeftButton.Location = New System.Drawing.Point(0, 36)
        Me.MoveTabLeftButton.Name = "btnhidari"
        Me.MoveTabLeftButton.Size = New System.Drawing.Size(76, 36)
        Me.MoveTabLeftButton.TabIndex = 1
        Me.MoveTabLeftButton.Text = "<<"
        Me.MoveTabLeftButton.UseVisualStyleBackColor = True
        '
        'btnmigi
        '
        Me.MoveTabRightButton.Dock = System.Windows.Forms.DockStyle.Top
        Me.MoveTabRightButton.Location = New System.Drawing.Point(0, 0)
        Me.MoveTabRightButton.Name = "btnmigi"
        Me.MoveTabRightButton.Size = New System.Drawing.Size(76, 36)
        Me.MoveTabRightButton.TabIndex = 0
        Me.MoveTabRightButton.Text = ">>"
        Me.MoveTabRightButton.UseVisualStyleBackColor = True
        '
        'Panel10
        '
        Me.DensityRightPanel.Controls.Add(Me.DensityRightTabs)
        Me.DensityRightPanel.Dock = System.Windows.Forms.DockStyle.Right
        Me.DensityRightPanel.Location = New System.Drawing.Point(526, 140)
        Me.DensityRightPanel.Name = "Panel10"
        Me.DensityRightPanel.Size = New System.Drawing.Size(450, 530)
        Me.DensityRightPanel.TabIndex = 15
        '
        'tbkeypar2
        '
        Me.DensityRightTabs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DensityRightTabs.Location = New System.Drawing.Point(0, 0)
        Me.DensityRightTabs.Name = "tbkeypar2"
        Me.DensityRightTabs.SelectedIndex = 0
        Me.DensityRightTabs.Size = New System.Drawing.Size(450, 530)
        Me.DensityRightTabs.TabIndex = 1
        '
        'Panel8
        '
        Me.DensityLeftPanel.Controls.Add(Me.DensityLeftTabs)
        Me.DensityLeftPanel.Dock = System.Windows.Forms.DockStyle.Left
        Me.DensityLeftPanel.Location = New System.Drawing.Point(0, 140)
        Me.DensityLeftPanel.Name = "Panel8"
        Me.DensityLeftPanel.Size = New System.Drawing.Size(450, 530)
        Me.DensityLeftPanel.TabIndex = 13
        '
        'tbkeypar1
        '
        Me.DensityLeftTabs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DensityLeftTabs.Location = New System.Drawing.Point(0, 0)
        Me.DensityLeftTabs.Name = "tbkeypar1"
        Me.DensityLeftTabs.SelectedIndex = 0
        Me.DensityLeftTabs.Size = New System.Drawing.Size(450, 530)
        Me.DensityLeftTabs.TabIndex = 0
        '
        'Panel7
        '
        Me.DensityOptionsPanel.Controls.Add(Me.DensityTabsLabel)
        Me.DensityOptionsPanel.Controls.Add(Me.DensityDescriptionLabel)
        Me.DensityOptionsPanel.Controls.Add(Me.UncheckAllButton)
        Me.DensityOptionsPanel.Controls.Add(Me.CheckAllButton)
        Me.DensityOptionsPanel.Controls.Add(Me.FillerCheckBox)
        Me.DensityOptionsPanel.Controls.Add(Me.InterjectionCheckBox)
        Me.DensityOptionsPanel.Controls.Add(Me.OtherCheckBox)
        Me.DensityOptionsPanel.Controls.Add(Me.AdnominalCheckBox)
        Me.DensityOptionsPanel.Controls.Add(Me.ConjunctionCheckBox)
        Me.DensityOptionsPanel.Controls.Add(Me.PrefixCheckBox)
        Me.DensityOptionsPanel.Controls.Add(Me.SymbolCheckBox)
        Me.DensityOptionsPanel.Controls.Add(Me.AuxiliaryVerbCheckBox)
        Me.DensityOptionsPanel.Controls.Add(Me.VerbCheckBox)
        Me.DensityOptionsPanel.Controls.Add(Me.AdverbCheckBox)
        Me.DensityOptionsPanel.Controls.Add(Me.ParticleCheckBox)
        Me.DensityOptionsPanel.Controls.Add(Me.AdjectiveCheckBox)
        Me.DensityOptionsPanel.Controls.Add(Me.PartsOfSpeechLabel)
        Me.DensityOptionsPanel.Controls.Add(Me.NounCheckBox)
        Me.DensityOptionsPanel.Controls.Add(Me.SourceLabel)
        Me.DensityOptionsPanel.Controls.Add(Me.SourceTextBox)
        Me.DensityOptionsPanel.Controls.Add(Me.AnalyzeButton)
        Me.DensityOptionsPanel.Controls.Add(Me.SelectFileButton)
        Me.DensityOptionsPanel.Controls.Add(Me.DensityBrowser)
        Me.DensityOptionsPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.DensityOptionsPanel.Location = New System.Drawing.Point(0, 0)
        Me.DensityOptionsPanel.Name = "Panel7"
        Me.DensityOptionsPanel.Size = New System.Drawing.Size(976, 140)
        Me.DensityOptionsPanel.TabIndex = 12
        '
        'Label18
        '
        Me.DensityTabsLabel.BackColor = System.Drawing.Color.Transparent
        Me.DensityTabsLabel.Location = New System.Drawing.Point(4, 114)
        Me.DensityTabsLabel.Name = "Label18"
        Me.DensityTabsLabel.Size = New System.Drawing.Size(662, 20)
        Me.DensityTabsLabel.TabIndex = 29
        Me.DensityTabsLabel.Text = "検索結果が左側にタブで表示されます。タブを左右に移動でき、比較等に使用できます。"
        '
        'Label17
        '
        Me.DensityDescriptionLabel.BackColor = System.Drawing.Color.Transparent
        Me.DensityDescriptionLabel.Location = New System.Drawing.Point(4, 94)
        Me.DensityDescriptionLabel.Name = "Label17"
        Me.DensityDescriptionLabel.Size = New System.Drawing.Size(605, 20)
        Me.DensityDescriptionLabel.TabIndex = 28
        Me.DensityDescriptionLabel.Text = "サイト、またはローカルファイルのキーワード出現率を調べることができます。タイトルに含まれるキーワードは青色で表示されます。"
        '
        'btnChkDel
        '
        Me.UncheckAllButton.Location = New System.Drawing.Point(897, 60)
        Me.UncheckAllButton.Name = "btnChkDel"
        Me.UncheckAllButton.Size = New System.Drawing.Size(75, 23)
        Me.UncheckAllButton.TabIndex = 27
        Me.UncheckAllButton.Text = "全てはずす"
        Me.UncheckAllButton.UseVisualStyleBackColor = True
        '
        'btnChkAll
        '
        Me.CheckAllButton.Location = New System.Drawing.Point(816, 60)
        Me.CheckAllButton.Name = "btnChkAll"
        Me.CheckAllButton.Size = New System.Drawing.Size(75, 23)
        Me.CheckAllButton.TabIndex = 26
        Me.CheckAllButton.Text = "全て選択"
        Me.CheckAllButton.UseVisualStyleBackColor = True
        '
        'CheckBox13
        '
        Me.FillerCheckBox.AutoSize = True
        Me.FillerCheckBox.Location = New System.Drawing.Point(549, 64)
        Me.FillerCheckBox.Name = "CheckBox13"
        Me.FillerCheckBox.Size = New System.Drawing.Size(57, 16)
        Me.FillerCheckBox.TabIndex = 24
        Me.FillerCheckBox.Text = "フィラー"
        Me.FillerCheckBox.UseVisualStyleBackColor = True
        '
        'CheckBox12
        '
        Me.InterjectionCheckBox.AutoSize = True
        Me.InterjectionCheckBox.Location = New System.Drawing.Point(464, 64)
        Me.InterjectionCheckBox.Name = "CheckBox12"
        Me.InterjectionCheckBox.Size = New System.Drawing.Size(60, 16)
        Me.InterjectionCheckBox.TabIndex = 23
        Me.InterjectionCheckBox.Text = "感動詞"
        Me.InterjectionCheckBox.UseVisualStyleBackColor = True
        '
        'CheckBox11
        '
        Me.OtherCheckBox.AutoSize = True
        Me.OtherCheckBox.Location = New System.Drawing.Point(369, 64)
        Me.OtherCheckBox.Name = "CheckBox11"
        Me.OtherCheckBox.Size = New System.Drawing.Size(55, 16)
        Me.OtherCheckBox.TabIndex = 22
        Me.OtherCheckBox.Text = "その他"
        Me.OtherCheckBox.UseVisualStyleBackColor = True
        '
        'CheckBox10
        '
        Me.AdnominalCheckBox.AutoSize = True
        Me.AdnominalCheckBox.Location = New System.Drawing.Point(290, 64)
        Me.AdnominalCheckBox.Name = "CheckBox10"
        Me.AdnominalCheckBox.Size = New System.Drawing.Size(60, 16)
        Me.AdnominalCheckBox.TabIndex = 21
        Me.AdnominalCheckBox.Text = "連体詞"
        Me.AdnominalCheckBox.UseVisualStyleBackColor = True
        '
        'CheckBox9
        '
        Me.ConjunctionCheckBox.AutoSize = True
        Me.ConjunctionCheckBox.Location = New System.Drawing.Point(184, 64)
        Me.ConjunctionCheckBox.Name = "CheckBox9"
        Me.ConjunctionCheckBox.Size = New System.Drawing.Size(60, 16)
        Me.ConjunctionCheckBox.TabIndex = 20
        Me.ConjunctionCheckBox.Text = "接続詞"
        Me.ConjunctionCheckBox.UseVisualStyleBackColor = True
        '
        'CheckBox8
        '
        Me.PrefixCheckBox.AutoSize = True
        Me.PrefixCheckBox.Location = New System.Drawing.Point(111, 64)
        Me.PrefixCheckBox.Name = "CheckBox8"
        Me.PrefixCheckBox.Size = New System.Drawing.Size(60, 16)
        Me.PrefixCheckBox.TabIndex = 19
        Me.PrefixCheckBox.Text = "接頭詞"
        Me.PrefixCheckBox.UseVisualStyleBackColor = True
        '
        'CheckBox7
        '
        Me.SymbolCheckBox.AutoSize = True
        Me.SymbolCheckBox.Location = New System.Drawing.Point(643, 42)
        Me.SymbolCheckBox.Name = "CheckBox7"
        Me.SymbolCheckBox.Size = New System.Drawing.Size(48, 16)
        Me.SymbolCheckBox.TabIndex = 18
        Me.SymbolCheckBox.Text = "記号"
        Me.SymbolCheckBox.UseVisualStyleBackColor = True
        '
        'CheckBox6
        '
        Me.AuxiliaryVerbCheckBox.AutoSize = True
        Me.AuxiliaryVerbCheckBox.Location = New System.Drawing.Point(549, 42)
        Me.AuxiliaryVerbCheckBox.Name = "CheckBox6"
        Me.AuxiliaryVerbCheckBox.Size = New System.Drawing.Size(60, 16)
        Me.AuxiliaryVerbCheckBox.TabIndex = 17
        Me.AuxiliaryVerbCheckBox.Text = "助動詞"
        Me.AuxiliaryVerbCheckBox.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        Me.VerbCheckBox.AutoSize = True
        Me.VerbCheckBox.Location = New System.Drawing.Point(464, 42)
        Me.VerbCheckBox.Name = "CheckBox5"
        Me.VerbCheckBox.Size = New System.Drawing.Size(48, 16)
        Me.VerbCheckBox.TabIndex = 16
        Me.VerbCheckBox.Text = "動詞"
        Me.VerbCheckBox.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.AdverbCheckBox.AutoSize = True
        Me.AdverbCheckBox.Location = New System.Drawing.Point(369, 42)
        Me.AdverbCheckBox.Name = "CheckBox4"
        Me.AdverbCheckBox.Size = New System.Drawing.Size(48, 16)
        Me.AdverbCheckBox.TabIndex = 15
        Me.AdverbCheckBox.Text = "副詞"
        Me.AdverbCheckBox.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.ParticleCheckBox.AutoSize = True
        Me.ParticleCheckBox.Location = New System.Drawing.Point(290, 42)
        Me.ParticleCheckBox.Name = "CheckBox3"
        Me.ParticleCheckBox.Size = New System.Drawing.Size(48, 16)
        Me.ParticleCheckBox.TabIndex = 14
        Me.ParticleCheckBox.Text = "助詞"
        Me.ParticleCheckBox.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.AdjectiveCheckBox.AutoSize = True
        Me.AdjectiveCheckBox.Location = New System.Drawing.Point(184, 42)
        Me.AdjectiveCheckBox.Name = "CheckBox2"
        Me.AdjectiveCheckBox.Size = New System.Drawing.Size(60, 16)
        Me.AdjectiveCheckBox.TabIndex = 13
        Me.AdjectiveCheckBox.Text = "形容詞"
        Me.AdjectiveCheckBox.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.PartsOfSpeechLabel.BackColor = System.Drawing.Color.RoyalBlue
        Me.PartsOfSpeechLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.PartsOfSpeechLabel.ForeColor = System.Drawing.Color.White
        Me.PartsOfSpeechLabel.Location = New System.Drawing.Point(4, 38)
        Me.PartsOfSpeechLabel.Name = "Label16"
        Me.PartsOfSpeechLabel.Size = New System.Drawing.Size(101, 23)
        Me.PartsOfSpeechLabel.TabIndex = 12
        Me.PartsOfSpeechLabel.Text = "抽出品詞"
        Me.PartsOfSpeechLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox1
        '
        Me.NounCheckBox.AutoSize = True
        Me.NounCheckBox.Checked = True
        Me.NounCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.NounCheckBox.Location = New System.Drawing.Point(111, 42)
        Me.NounCheckBox.Name = "CheckBox1"
        Me.NounCheckBox.Size = New System.Drawing.Size(48, 16)
        Me.NounCheckBox.TabIndex = 11
        Me.NounCheckBox.Text = "名詞"
        Me.NounCheckBox.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.SourceLabel.BackColor = System.Drawing.Color.RoyalBlue
        Me.SourceLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SourceLabel.ForeColor = System.Drawing.Color.White
        Me.SourceLabel.Location = New System.Drawing.Point(4, 9)
        Me.SourceLabel.Name = "Label15"
        Me.SourceLabel.Size = New System.Drawing.Size(101, 23)
        Me.SourceLabel.TabIndex = 9
        Me.SourceLabel.Text = "URL or ファイル"
        Me.SourceLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtUrlfile
        '
        Me.SourceTextBox.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SourceTextBox.Location = New System.Drawing.Point(111, 10)
        Me.SourceTextBox.Name = "txtUrlfile"
        Me.SourceTextBox.Size = New System.Drawing.Size(699, 22)
        Me.SourceTextBox.TabIndex = 8
        '
        'btnKeyper
        '
        Me.AnalyzeButton.Location = New System.Drawing.Point(897, 11)
        Me.AnalyzeButton.Name = "btnKeyper"
        Me.AnalyzeButton.Size = New System.Drawing.Size(75, 23)
        Me.AnalyzeButton.TabIndex = 10
        Me.AnalyzeButton.Text = "実行"
        Me.AnalyzeButton.UseVisualStyleBackColor = True
        '
        'btnSelectFile
        '
        Me.SelectFileButton.Location = New System.Drawing.Point(816, 11)
        Me.SelectFileButton.Name = "btnSelectFile"
        Me.SelectFileButton.Size = New System.Drawing.Size(75, 23)
        Me.SelectFileButton.TabIndex = 0
        Me.SelectFileButton.Text = "ファイル選択"
        Me.SelectFileButton.UseVisualStyleBackColor = True
        '
        'wbKeypar
        '
        Me.DensityBrowser.Location = New System.Drawing.Point(677, 12)
        Me.DensityBrowser.MinimumSize = New System.Drawing.Size(20, 20)
        Me.DensityBrowser.Name = "wbKeypar"
        Me.DensityBrowser.Size = New System.Drawing.Size(73, 20)
        Me.DensityBrowser.TabIndex = 25
        '
        'tbCSV
        '
        Me.HistoryCsvTab.Controls.Add(Me.CsvSettingsGroup)
        Me.HistoryCsvTab.Controls.Add(Me.CsvSiteGroup)
        Me.HistoryCsvTab.Location = New System.Drawing.Point(4, 21)
        Me.HistoryCsvTab.Name = "tbCSV"
        Me.HistoryCsvTab.Padding = New System.Windows.Forms.Padding(3)
        Me.HistoryCsvTab.Size = New System.Drawing.Size(976, 670)
        Me.HistoryCsvTab.TabIndex = 5
        Me.HistoryCsvTab.Text = "履歴CSV出力"
        Me.HistoryCsvTab.UseVisualStyleBackColor = True
        '
        'GroupBox14
        '
        Me.CsvSettingsGroup.Controls.Add(Me.HistoryDaysOnlyCheckBox)
        Me.CsvSettingsGroup.Controls.Add(Me.CsvColumnsTextBox)
        Me.CsvSettingsGroup.Controls.Add(Me.ExportHistoryButton)
        Me.CsvSettingsGroup.Controls.Add(Me.EndDateCalendar)
        Me.CsvSettingsGroup.Controls.Add(Me.StartDateCalendar)
        Me.CsvSettingsGroup.Controls.Add(Me.EndDateTextBox)
        Me.CsvSettingsGroup.Controls.Add(Me.DateRangeLabel)
        Me.CsvSettingsGroup.Controls.Add(Me.StartDateTextBox)
        Me.CsvSettingsGroup.Controls.Add(Me.PeriodLabel)
        Me.CsvSettingsGroup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CsvSettingsGroup.Location = New System.Drawing.Point(459, 3)
        Me.CsvSettingsGroup.Name = "GroupBox14"
        Me.CsvSettingsGroup.Size = New System.Drawing.Size(514, 664)
        Me.CsvSettingsGroup.TabIndex = 5
        Me.CsvSettingsGroup.TabStop = False
        Me.CsvSettingsGroup.Text = "出力設定"
        '
        'ckCSVDay
        '
        Me.HistoryDaysOnlyCheckBox.AutoSize = True
        Me.HistoryDaysOnlyCheckBox.Location = New System.Drawing.Point(120, 224)
        Me.HistoryDaysOnlyCheckBox.Name = "ckCSVDay"
        Me.HistoryDaysOnlyCheckBox.Size = New System.Drawing.Size(189, 16)
        Me.HistoryDaysOnlyCheckBox.TabIndex = 12
        Me.HistoryDaysOnlyCheckBox.Text = "検索履歴がある日付のみ出力する"
        Me.HistoryDaysOnlyCheckBox.UseVisualStyleBackColor = True
        '
        'txtCSVS
        '
        Me.CsvColumnsTextBox.Location = New System.Drawing.Point(18, 258)
        Me.CsvColumnsTextBox.Multiline = True
        Me.CsvColumnsTextBox.Name = "txtCSVS"
        Me.CsvColumnsTextBox.Size = New System.Drawing.Size(405, 84)
        Me.CsvColumnsTextBox.TabIndex = 11
        Me.CsvColumnsTextBox.Text = "CSVの出力項目は、"
        '
        'btnRirekiCSV
        '
        Me.ExportHistoryButton.Location = New System.Drawing.Point(18, 364)
        Me.ExportHistoryButton.Name = "btnRirekiCSV"
        Me.ExportHistoryButton.Size = New System.Drawing.Size(405, 58)
        Me.ExportHistoryButton.TabIndex = 8
        Me.ExportHistoryButton.Text = "選択期間の履歴順位をCSV出力"
        Me.ExportHistoryButton.UseVisualStyleBackColor = True
        '
        'MonthCalendar2
        '
        Me.EndDateCalendar.Location = New System.Drawing.Point(286, 51)
        Me.EndDateCalendar.Name = "MonthCalendar2"
        Me.EndDateCalendar.TabIndex = 7
        '
        'MonthCalendar1
        '
        Me.StartDateCalendar.Location = New System.Drawing.Point(120, 51)
        Me.StartDateCalendar.Name = "MonthCalendar1"
        Me.StartDateCalendar.TabIndex = 6
        '
        'txtCSVEndDate
        '
        Me.EndDateTextBox.Location = New System.Drawing.Point(286, 27)
        Me.EndDateTextBox.Name = "txtCSVEndDate"
        Me.EndDateTextBox.Size = New System.Drawing.Size(137, 19)
        Me.EndDateTextBox.TabIndex = 5
        '
        'Label8
        '
        Me.DateRangeLabel.AutoSize = True
        Me.DateRangeLabel.Location = New System.Drawing.Point(263, 30)
        Me.DateRangeLabel.Name = "Label8"
        Me.DateRangeLabel.Size = New System.Drawing.Size(17, 12)
        Me.DateRangeLabel.TabIndex = 4
        Me.DateRangeLabel.Text = "～"
        '
        'txtCSVStartDate
        '
        Me.StartDateTextBox.AcceptsReturn = True
        Me.StartDateTextBox.Location = New System.Drawing.Point(120, 27)
        Me.StartDateTextBox.Name = "txtCSVStartDate"
        Me.StartDateTextBox.Size = New System.Drawing.Size(137, 19)
        Me.StartDateTextBox.TabIndex = 3
        '
        'Label7
        '
        Me.PeriodLabel.BackColor = System.Drawing.Color.RoyalBlue
        Me.PeriodLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.PeriodLabel.ForeColor = System.Drawing.Color.White
        Me.PeriodLabel.Location = New System.Drawing.Point(16, 25)
        Me.PeriodLabel.Name = "Label7"
        Me.PeriodLabel.Size = New System.Drawing.Size(98, 23)
        Me.PeriodLabel.TabIndex = 2
        Me.PeriodLabel.Text = "出力期間"
        Me.PeriodLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox13
        '
        Me.CsvSiteGroup.Controls.Add(Me.CsvGrid)
        Me.CsvSiteGroup.Dock = System.Windows.Forms.DockStyle.Left
        Me.CsvSiteGroup.Location = New System.Drawing.Point(3, 3)
        Me.CsvSiteGroup.Name = "GroupBox13"
        Me.CsvSiteGroup.Size = New System.Drawing.Size(456, 664)
        Me.CsvSiteGroup.TabIndex = 4
        Me.CsvSiteGroup.TabStop = False
        Me.CsvSiteGroup.Text = "サイト"
        '
        'dgvCSV
        '
        Me.CsvGrid.AllowUserToAddRows = False
        Me.CsvGrid.AllowUserToDeleteRows = False
        Me.CsvGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.CsvGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CsvIdColumn, Me.CsvId2Column, Me.CsvSiteNameColumn, Me.CsvKeywordColumn})
        Me.CsvGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CsvGrid.Location = New System.Drawing.Point(3, 15)
        Me.CsvGrid.MultiSelect = False
        Me.CsvGrid.Name = "dgvCSV"
        Me.CsvGrid.RowHeadersVisible = False
        Me.CsvGrid.RowHeadersWidth = 30
        Me.CsvGrid.RowTemplate.Height = 21
        Me.CsvGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.CsvGrid.Size = New System.Drawing.Size(450, 646)
        Me.CsvGrid.TabIndex = 1
        '
        'DataGridViewTextBoxColumn9
        '
        Me.CsvIdColumn.HeaderText = "ID"
        Me.CsvIdColumn.Name = "DataGridViewTextBoxColumn9"
        Me.CsvIdColumn.ReadOnly = True
        Me.CsvIdColumn.Visible = False
        Me.CsvIdColumn.Width = 30
        '
        'DataGridViewTextBoxColumn10
        '
        Me.CsvId2Column.HeaderText = "ID2"
        Me.CsvId2Column.Name = "DataGridViewTextBoxColumn10"
        Me.CsvId2Column.Visible = False
        '
        'DataGridViewTextBoxColumn12
        '
        Me.CsvSiteNameColumn.HeaderText = "サイト名"
        Me.CsvSiteNameColumn.Name = "DataGridViewTextBoxColumn12"
        Me.CsvSiteNameColumn.ReadOnly = True
        Me.CsvSiteNameColumn.Width = 200
        '
        'DataGridViewTextBoxColumn13
        '
        Me.CsvKeywordColumn.HeaderText = "キーワード"
        Me.CsvKeywordColumn.Name = "DataGridViewTextBoxColumn13"
        Me.CsvKeywordColumn.Width = 200
        '
        'tbhikaku
        '
        Me.ComparisonTab.Controls.Add(Me.ComparisonResultGroup)
        Me.ComparisonTab.Controls.Add(Me.ComparisonPanel)
        Me.ComparisonTab.Location = New System.Drawing.Point(4, 21)
        Me.ComparisonTab.Name = "tbhikaku"
        Me.ComparisonTab.Padding = New System.Windows.Forms.Padding(3)
        Me.ComparisonTab.Size = New System.Drawing.Size(976, 670)
        Me.ComparisonTab.TabIndex = 7
        Me.ComparisonTab.Text = "ライバルサイト比較"
        Me.ComparisonTab.UseVisualStyleBackColor = True
        '
        'GroupBox17
        '
        Me.ComparisonResultGroup.Controls.Add(Me.ComparisonTabs)
        Me.ComparisonResultGroup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ComparisonResultGroup.Location = New System.Drawing.Point(3, 109)
        Me.ComparisonResultGroup.Name = "GroupBox17"
        Me.ComparisonResultGroup.Size = New System.Drawing.Size(970, 558)
        Me.ComparisonResultGroup.TabIndex = 1
        Me.ComparisonResultGroup.TabStop = False
        Me.ComparisonResultGroup.Text = "解析結果"
        '
        'tabHikaku
        '
        Me.ComparisonTabs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ComparisonTabs.Location = New System.Drawing.Point(3, 15)
        Me.ComparisonTabs.Name = "tabHikaku"
        Me.ComparisonTabs.SelectedIndex = 0
        Me.ComparisonTabs.Size = New System.Drawing.Size(964, 540)
        Me.ComparisonTabs.TabIndex = 0
        '
        'Panel12
        '
        Me.ComparisonPanel.Controls.Add(Me.ComparisonKeywordGroup)
        Me.ComparisonPanel.Controls.Add(Me.ComparisonSiteGroup)
        Me.ComparisonPanel.Controls.Add(Me.ComparisonRunPanel)
        Me.ComparisonPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.ComparisonPanel.Location = New System.Drawing.Point(3, 3)
        Me.ComparisonPanel.Name = "Panel12"
        Me.ComparisonPanel.Size = New System.Drawing.Size(970, 106)
        Me.ComparisonPanel.TabIndex = 0
        '
        'GroupBox16
        '
        Me.ComparisonKeywordGroup.Controls.Add(Me.ComparisonKeywordGrid)
        Me.ComparisonKeywordGroup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ComparisonKeywordGroup.Location = New System.Drawing.Point(388, 0)
        Me.ComparisonKeywordGroup.Name = "GroupBox16"
        Me.ComparisonKeywordGroup.Size = New System.Drawing.Size(362, 106)
        Me.ComparisonKeywordGroup.TabIndex = 4
        Me.ComparisonKeywordGroup.TabStop = False
        Me.ComparisonKeywordGroup.Text = "検索キーワード"
        '
        'dgvHikakuword
        '
        Me.ComparisonKeywordGrid.AllowUserToAddRows = False
        Me.ComparisonKeywordGrid.AllowUserToDeleteRows = False
        Me.ComparisonKeywordGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ComparisonKeywordGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ComparisonWordIdColumn, Me.ComparisonParentIdColumn, Me.ComparisonWordColumn})
        Me.ComparisonKeywordGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ComparisonKeywordGrid.Location = New System.Drawing.Point(3, 15)
        Me.ComparisonKeywordGrid.MultiSelect = False
        Me.ComparisonKeywordGrid.Name = "dgvHikakuword"
        Me.ComparisonKeywordGrid.RowHeadersVisible = False
        Me.ComparisonKeywordGrid.RowHeadersWidth = 30
        Me.ComparisonKeywordGrid.RowTemplate.Height = 21
        Me.ComparisonKeywordGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ComparisonKeywordGrid.Size = New System.Drawing.Size(356, 88)
        Me.ComparisonKeywordGrid.TabIndex = 1
        '
        'DataGridViewTextBoxColumn17
        '
        Me.ComparisonWordIdColumn.HeaderText = "wordID"
        Me.ComparisonWordIdColumn.Name = "DataGridViewTextBoxColumn17"
        Me.ComparisonWordIdColumn.ReadOnly = True
        Me.ComparisonWordIdColumn.Visible = False
        Me.ComparisonWordIdColumn.Width = 30
        '
        'DataGridViewTextBoxColumn18
        '
        Me.ComparisonParentIdColumn.HeaderText = "parentID"
        Me.ComparisonParentIdColumn.Name = "DataGridViewTextBoxColumn18"
        Me.ComparisonParentIdColumn.Visible = False
        Me.ComparisonParentIdColumn.Width = 30
        '
        'DataGridViewTextBoxColumn19
        '
        Me.ComparisonWordColumn.HeaderText = "検索語句"
        Me.ComparisonWordColumn.Name = "DataGridViewTextBoxColumn19"
        Me.ComparisonWordColumn.ReadOnly = True
        Me.ComparisonWordColumn.Width = 200
        '
        'GroupBox15
        '
        Me.ComparisonSiteGroup.Controls.Add(Me.ComparisonSiteGrid)
        Me.ComparisonSiteGroup.Dock = System.Windows.Forms.DockStyle.Left
        Me.ComparisonSiteGroup.Location = New System.Drawing.Point(0, 0)
        Me.ComparisonSiteGroup.Name = "GroupBox15"
        Me.ComparisonSiteGroup.Size = New System.Drawing.Size(388, 106)
        Me.ComparisonSiteGroup.TabIndex = 3
        Me.ComparisonSiteGroup.TabStop = False
        Me.ComparisonSiteGroup.Text = "サイト"
        '
        'dgvHikakusite
        '
        Me.ComparisonSiteGrid.AllowUserToAddRows = False
        Me.ComparisonSiteGrid.AllowUserToDeleteRows = False
        Me.ComparisonSiteGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ComparisonSiteGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ComparisonSiteIdColumn, Me.ComparisonSiteNameColumn})
        Me.ComparisonSiteGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ComparisonSiteGrid.Location = New System.Drawing.Point(3, 15)
        Me.ComparisonSiteGrid.MultiSelect = False
        Me.ComparisonSiteGrid.Name = "dgvHikakusite"
        Me.ComparisonSiteGrid.RowHeadersVisible = False
        Me.ComparisonSiteGrid.RowHeadersWidth = 30
        Me.ComparisonSiteGrid.RowTemplate.Height = 21
        Me.ComparisonSiteGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ComparisonSiteGrid.Size = New System.Drawing.Size(382, 88)
        Me.ComparisonSiteGrid.TabIndex = 1
        '
        'DataGridViewTextBoxColumn15
        '
        Me.ComparisonSiteIdColumn.HeaderText = "ID"
        Me.ComparisonSiteIdColumn.Name = "DataGridViewTextBoxColumn15"
        Me.ComparisonSiteIdColumn.ReadOnly = True
        Me.ComparisonSiteIdColumn.Visible = False
        Me.ComparisonSiteIdColumn.Width = 30
        '
        'DataGridViewTextBoxColumn16
        '
        Me.ComparisonSiteNameColumn.HeaderText = "サイト名"
        Me.ComparisonSiteNameColumn.Name = "DataGridViewTextBoxColumn16"
        Me.ComparisonSiteNameColumn.ReadOnly = True
        Me.ComparisonSiteNameColumn.Width = 200
        '
        'Panel13
        '
        Me.ComparisonRunPanel.Controls.Add(Me.ComparisonBrowser)
        Me.ComparisonRunPanel.Controls.Add(Me.ComparisonDescriptionLabel)
        Me.ComparisonRunPanel.Controls.Add(Me.YahooCompareRadio)
        Me.ComparisonRunPanel.Controls.Add(Me.GoogleCompareRadio)
        Me.ComparisonRunPanel.Controls.Add(Me.AnalyzeComparisonButton)
        Me.ComparisonRunPanel.Dock = System.Windows.Forms.DockStyle.Right
        Me.ComparisonRunPanel.Location = New System.Drawing.Point(750, 0)
        Me.ComparisonRunPanel.Name = "Panel13"
        Me.ComparisonRunPanel.Size = New System.Drawing.Size(220, 106)
        Me.ComparisonRunPanel.TabIndex = 5
        '
        'webHikaku
        '
        Me.ComparisonBrowser.Location = New System.Drawing.Point(68, 38)
        Me.ComparisonBrowser.MinimumSize = New System.Drawing.Size(20, 20)
        Me.ComparisonBrowser.Name = "webHikaku"
        Me.ComparisonBrowser.Size = New System.Drawing.Size(43, 40)
        Me.ComparisonBrowser.TabIndex = 19
        Me.ComparisonBrowser.Visible = False
        '
        'Label20
        '
        Me.ComparisonDescriptionLabel.BackColor = System.Drawing.Color.Transparent
        Me.ComparisonDescriptionLabel.Location = New System.Drawing.Point(6, 15)
        Me.ComparisonDescriptionLabel.Name = "Label20"
        Me.ComparisonDescriptionLabel.Size = New System.Drawing.Size(202, 20)
        Me.ComparisonDescriptionLabel.TabIndex = 18
        Me.ComparisonDescriptionLabel.Text = "検索順位上位5つのサイトを解析します。"
        '
        'rbHikakuY
        '
        Me.YahooCompareRadio.AutoSize = True
        Me.YahooCompareRadio.Location = New System.Drawing.Point(8, 60)
        Me.YahooCompareRadio.Name = "rbHikakuY"
        Me.YahooCompareRadio.Size = New System.Drawing.Size(54, 16)
        Me.YahooCompareRadio.TabIndex = 12
        Me.YahooCompareRadio.Text = "Yahoo"
        Me.YahooCompareRadio.UseVisualStyleBackColor = True
        '
        'rbHikakuG
        '
        Me.GoogleCompareRadio.AutoSize = True
        Me.GoogleCompareRadio.Checked = True
        Me.GoogleCompareRadio.Location = New System.Drawing.Point(8, 38)
        Me.GoogleCompareRadio.Name = "rbHikakuG"
        Me.GoogleCompareRadio.Size = New System.Drawing.Size(58, 16)
        Me.GoogleCompareRadio.TabIndex = 10
        Me.GoogleCompareRadio.TabStop = True
        Me.GoogleCompareRadio.Text = "Google"
        Me.GoogleCompareRadio.UseVisualStyleBackColor = True
        '
        'btnHikaku
        '
        Me.AnalyzeComparisonButton.Location = New System.Drawing.Point(118, 39)
        Me.AnalyzeComparisonButton.Name = "btnHikaku"
        Me.AnalyzeComparisonButton.Size = New System.Drawing.Size(79, 37)
        Me.AnalyzeComparisonButton.TabIndex = 9
        Me.AnalyzeComparisonButton.Text = "解析実行"
        Me.AnalyzeComparisonButton.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolsMenu, Me.HelpMenu})
        Me.MainMenu.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu.Name = "MenuStrip1"
        Me.MainMenu.Size = New System.Drawing.Size(992, 24)
        Me.MainMenu.TabIndex = 5
        Me.MainMenu.Text = "MenuStrip1"
        '
        'ツールToolStripMenuItem
        '
        Me.ToolsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OptionsMenuItem})
        Me.ToolsMenu.Name = "ツールToolStripMenuItem"
        Me.ToolsMenu.Size = New System.Drawing.Size(48, 20)
        Me.ToolsMenu.Text = "ツール"
        '
        'オプションToolStripMenuItem
        '
        Me.OptionsMenuItem.Name = "オプションToolStripMenuItem"
        Me.OptionsMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.OptionsMenuItem.Text = "オプション"
        '
        'ヘルプToolStripMenuItem
        '
        Me.HelpMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutMenuItem})
        Me.HelpMenu.Name = "ヘルプToolStripMenuItem"
        Me.HelpMenu.Size = New System.Drawing.Size(48, 20)
        Me.HelpMenu.Text = "ヘルプ"
        '
        'バージョン情報ToolStripMenuItem
        '
        Me.AboutMenuItem.Name = "バージョン情報ToolStripMenuItem"
        Me.AboutMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.AboutMenuItem.Text = "IKKOについて"
        '
        'AutoSaveTimer
        '
        Me.AutoSaveTimer.Enabled = True
        Me.AutoSaveTimer.Interval = 30000
        '
        'LinkCheckTimer
        '
        Me.LinkCheckTimer.Interval = 500
        '
        'LoadWorker
        '
        Me.LoadWorker.WorkerReportsProgress = True
        Me.LoadWorker.WorkerSupportsCancellation = True
        '
        'OpenFileDialog1
        '
        Me.SelectFileDialog.FileName = "OpenFileDialog1"
        '
        'btnKclear
        '
        Me.ClearButton.Location = New System.Drawing.Point(932, 263)
        Me.ClearButton.Name = "btnKclear"
        Me.ClearButton.Size = New System.Drawing.Size(40, 40)
        Me.ClearButton.TabIndex = 10
        Me.ClearButton.Text = "結果クリア"
        Me.ClearButton.UseVisualStyleBackColor = True
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(992, 766)
        Me.Controls.Add(Me.MainTabs)
        Me.Controls.Add(Me.MainStatusStrip)
        Me.Controls.Add(Me.MainMenu)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MainMenu
        Me.Name = "frmMain"
        Me.Text = "IKKO（順位どんだけぇ～)"
        Me.SearchPanel.ResumeLayout(False)
        Me.ListSettingsGroup.ResumeLayout(False)
        Me.ListSettingsGroup.PerformLayout()
        Me.SearchSettingsGroup.ResumeLayout(False)
        Me.SearchSettingsGroup.PerformLayout()
        Me.KeywordGroup.ResumeLayout(False)
        Me.KeywordGroup.PerformLayout()
        CType(Me.KeywordGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SiteGroup.ResumeLayout(False)
        Me.SiteGroup.PerformLayout()
        CType(Me.SiteGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ResultsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainTabs.ResumeLayout(False)
        Me.SearchTab.ResumeLayout(False)
        Me.AdvancedTab.ResumeLayout(False)
        Me.SecondaryTabs.ResumeLayout(False)
        Me.ArchiveTab.ResumeLayout(False)
        Me.ExportGroup.ResumeLayout(False)
        Me.ContentPanel.ResumeLayout(False)
        Me.FooterPanel.ResumeLayout(False)
        Me.ChartTab.ResumeLayout(False)
        Me.ChartSplitter.Panel1.ResumeLayout(False)
        Me.ChartSplitter.Panel2.ResumeLayout(False)
        Me.ChartSplitter.ResumeLayout(False)
        Me.ChartSiteGroup.ResumeLayout(False)
        CType(Me.ChartSiteGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ChartKeywordGroup.ResumeLayout(False)
        CType(Me.ChartKeywordGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ChartPanel.ResumeLayout(False)
        Me.ChartPanel.PerformLayout()
        Me.KeywordChartTab.ResumeLayout(False)
        Me.KeywordChartSplitter.Panel1.ResumeLayout(False)
        Me.KeywordChartSplitter.Panel2.ResumeLayout(False)
        Me.KeywordChartSplitter.ResumeLayout(False)
        Me.KeywordChartGroup.ResumeLayout(False)
        CType(Me.KeywordChartGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KeywordChartTopPanel.ResumeLayout(False)
        Me.KeywordChartPanel.ResumeLayout(False)
        Me.KeywordChartPanel.PerformLayout()
        Me.PageRankTab.ResumeLayout(False)
        Me.PageRankGroup.ResumeLayout(False)
        CType(Me.PageRankGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PageRankCheckGroup.ResumeLayout(False)
        Me.SuggestionTab.ResumeLayout(False)
        Me.SuggestionSplitter.Panel1.ResumeLayout(False)
        Me.SuggestionSplitter.Panel2.ResumeLayout(False)
        Me.SuggestionSplitter.ResumeLayout(False)
        Me.HistoryGroup.ResumeLayout(False)
        CType(Me.HistoryGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuggestionGroup.ResumeLayout(False)
        CType(Me.SuggestionGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuggestionPanel.ResumeLayout(False)
        Me.SuggestionPanel.PerformLayout()
        Me.KeywordDensityTab.ResumeLayout(False)
        Me.TabMovePanel.ResumeLayout(False)
        Me.DensityRightPanel.ResumeLayout(False)
        Me.DensityLeftPanel.ResumeLayout(False)
        Me.DensityOptionsPanel.ResumeLayout(False)
        Me.DensityOptionsPanel.PerformLayout()
        Me.HistoryCsvTab.ResumeLayout(False)
        Me.CsvSettingsGroup.ResumeLayout(False)
        Me.CsvSettingsGroup.PerformLayout()
        Me.CsvSiteGroup.ResumeLayout(False)
        CType(Me.CsvGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ComparisonTab.ResumeLayout(False)
        Me.ComparisonResultGroup.ResumeLayout(False)
        Me.ComparisonPanel.ResumeLayout(False)
        Me.ComparisonKeywordGroup.ResumeLayout(False)
        CType(Me.ComparisonKeywordGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ComparisonSiteGroup.ResumeLayout(False)
        CType(Me.ComparisonSiteGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ComparisonRunPanel.ResumeLayout(False)
        Me.ComparisonRunPanel.PerformLayout()
        Me.MainMenu.ResumeLayout(False)
        Me.MainMenu.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
End Namespace

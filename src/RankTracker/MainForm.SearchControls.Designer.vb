Namespace RankTracker
Partial Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets methods bind to these controls through Handles clauses. Assigning a
    ''' different object to one of these fields moves those handlers to the new object and detaches
    ''' them from the old one.
    ''' </summary>
    Friend WithEvents SiteGroup As System.Windows.Forms.GroupBox
    Friend WithEvents SiteGrid As System.Windows.Forms.DataGridView
    Friend WithEvents UpdateSiteButton As System.Windows.Forms.Button
    Friend WithEvents SearchSettingsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents SearchButton As System.Windows.Forms.Button
    Friend WithEvents ResultsGrid As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread through the message loop. Its handler may
    ''' touch controls directly, but the form stays frozen while the handler runs. The same holds
    ''' for every timer declared here.
    ''' </summary>
    Friend WithEvents SearchTimer As System.Windows.Forms.Timer
    Friend WithEvents AddSiteButton As System.Windows.Forms.Button
    Friend WithEvents DeleteSiteButton As System.Windows.Forms.Button
    Friend WithEvents KeywordGroup As System.Windows.Forms.GroupBox
    Friend WithEvents KeywordLabel As System.Windows.Forms.Label
    Friend WithEvents KeywordTextBox As System.Windows.Forms.TextBox
    Friend WithEvents AddKeywordButton As System.Windows.Forms.Button
    Friend WithEvents DeleteKeywordButton As System.Windows.Forms.Button
    Friend WithEvents EditKeywordButton As System.Windows.Forms.Button
    Friend WithEvents KeywordGrid As System.Windows.Forms.DataGridView
    Friend WithEvents UncheckAllSitesButton As System.Windows.Forms.Button
    Friend WithEvents CheckAllSitesButton As System.Windows.Forms.Button
    Friend WithEvents CheckedSitesOnlyCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents MainStatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents MainTabs As System.Windows.Forms.TabControl
    Friend WithEvents SearchTab As System.Windows.Forms.TabPage
    Friend WithEvents StopSearchButton As System.Windows.Forms.Button
    Friend WithEvents MainMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolsMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UrlLabel As System.Windows.Forms.Label
    Friend WithEvents UrlTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SiteNameLabel As System.Windows.Forms.Label
    Friend WithEvents SiteNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents RankLimitLabel As System.Windows.Forms.Label
    Friend WithEvents WordIdColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ParentIdColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents WordColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AutoSaveTimer As System.Windows.Forms.Timer
    Friend WithEvents LinkCheckTimer As System.Windows.Forms.Timer
    Friend WithEvents AdvancedTab As System.Windows.Forms.TabPage
    Friend WithEvents SecondaryTabs As System.Windows.Forms.TabControl
    Friend WithEvents ChartTab As System.Windows.Forms.TabPage
    Friend WithEvents KeywordChartTab As System.Windows.Forms.TabPage
    Friend WithEvents PageRankTab As System.Windows.Forms.TabPage
    Friend WithEvents SuggestionTab As System.Windows.Forms.TabPage
    Friend WithEvents ChartSplitter As System.Windows.Forms.SplitContainer
    Friend WithEvents ChartSiteGroup As System.Windows.Forms.GroupBox
    Friend WithEvents ChartSiteGrid As System.Windows.Forms.DataGridView
    Friend WithEvents ChartSiteIdColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ChartSiteNameColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ChartKeywordGroup As System.Windows.Forms.GroupBox
    Friend WithEvents ChartKeywordGrid As System.Windows.Forms.DataGridView
    Friend WithEvents ChartWordIdColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ChartParentIdColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ChartWordColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KeywordChartSplitter As System.Windows.Forms.SplitContainer
    Friend WithEvents KeywordChartGroup As System.Windows.Forms.GroupBox
    Friend WithEvents KeywordChartGrid As System.Windows.Forms.DataGridView
    Friend WithEvents PageRankGroup As System.Windows.Forms.GroupBox
    Friend WithEvents PageRankGrid As System.Windows.Forms.DataGridView
    Friend WithEvents PageRankSiteNameColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PageRankUrlColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PageRankColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GoogleLinkColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents YahooLinkColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PageRankCheckGroup As System.Windows.Forms.GroupBox
    Friend WithEvents PageRankCheckButton As System.Windows.Forms.Button
    Friend WithEvents ChartButton As System.Windows.Forms.Button
    Friend WithEvents ChartGroup As System.Windows.Forms.GroupBox
    Friend WithEvents ArchiveTab As System.Windows.Forms.TabPage
    Friend WithEvents KeywordChartIdColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KeywordChartId2Column As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
End Namespace

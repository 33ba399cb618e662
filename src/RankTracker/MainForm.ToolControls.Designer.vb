Namespace RankTracker
Partial Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A check box cell that was never ticked holds Nothing rather than False. A click reaches
    ''' Value only once the cell leaves edit mode or the edit is committed, so a read right after a
    ''' click can still see the old state.
    ''' </summary>
    Friend WithEvents KeywordChartSelectColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents KeywordChartSiteNameColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KeywordChartKeywordColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ContentPanel As System.Windows.Forms.Panel
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' Navigation is asynchronous. The document is not ready until DocumentCompleted, and that
    ''' event can fire once per frame while loading a single page.
    ''' </summary>
    Friend WithEvents PreviewBrowser As System.Windows.Forms.WebBrowser
    Friend WithEvents FooterPanel As System.Windows.Forms.Panel
    Friend WithEvents TitleLabel2 As System.Windows.Forms.Label
    Friend WithEvents InfoLabel As System.Windows.Forms.Label
    Friend WithEvents KeywordChartPanel As System.Windows.Forms.Panel
    Friend WithEvents KeywordChartButton As System.Windows.Forms.Button
    Friend WithEvents KeywordChartChartGroup As System.Windows.Forms.GroupBox
    Friend WithEvents YahooRadio As System.Windows.Forms.RadioButton
    Friend WithEvents GoogleRadio As System.Windows.Forms.RadioButton
    Friend WithEvents SuggestionSplitter As System.Windows.Forms.SplitContainer
    Friend WithEvents HistoryGroup As System.Windows.Forms.GroupBox
    Friend WithEvents HistoryGrid As System.Windows.Forms.DataGridView
    Friend WithEvents SuggestionGroup As System.Windows.Forms.GroupBox
    Friend WithEvents SuggestionPanel As System.Windows.Forms.Panel
    Friend WithEvents SuggestButton As System.Windows.Forms.Button
    Friend WithEvents SuggestKeywordTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SuggestionGrid As System.Windows.Forms.DataGridView
    Friend WithEvents SuggestionBrowser As System.Windows.Forms.WebBrowser
    Friend WithEvents HistoryKeywordColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SuggestionNoColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SuggestionColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RefreshTimer As System.Windows.Forms.Timer
    Friend WithEvents ExportGroup As System.Windows.Forms.GroupBox
    Friend WithEvents ReportBrowser As System.Windows.Forms.WebBrowser
    Friend WithEvents ListSettingsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents ShowCountsCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ShowResultSitesCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents KeywordChartNewWindowCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents BingRadio As System.Windows.Forms.RadioButton
    Friend WithEvents ChartNewWindowCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ExportResultsButton As System.Windows.Forms.Button
    Friend WithEvents SaveDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents HistoryCsvTab As System.Windows.Forms.TabPage
    Friend WithEvents CsvSettingsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents CsvSiteGroup As System.Windows.Forms.GroupBox
    Friend WithEvents CsvGrid As System.Windows.Forms.DataGridView
    Friend WithEvents CsvIdColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CsvId2Column As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CsvSiteNameColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CsvKeywordColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ExportHistoryButton As System.Windows.Forms.Button
    Friend WithEvents EndDateCalendar As System.Windows.Forms.MonthCalendar
    Friend WithEvents StartDateCalendar As System.Windows.Forms.MonthCalendar
    Friend WithEvents EndDateTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DateRangeLabel As System.Windows.Forms.Label
    Friend WithEvents StartDateTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PeriodLabel As System.Windows.Forms.Label
    Friend WithEvents BaiduRadio As System.Windows.Forms.RadioButton
    Friend WithEvents CsvColumnsTextBox As System.Windows.Forms.TextBox
    Friend WithEvents HistoryDaysOnlyCheckBox As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' DoWork runs on a thread-pool thread and must not touch controls. ProgressChanged and
    ''' RunWorkerCompleted are raised back on the starting thread when it has a synchronization
    ''' context, as the UI thread does.
    ''' </summary>
    Friend WithEvents LoadWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents ChartNoteLabel As System.Windows.Forms.Label
    Friend WithEvents ChartDescriptionLabel As System.Windows.Forms.Label
    Friend WithEvents PageRankDescriptionLabel As System.Windows.Forms.Label
    Friend WithEvents SuggestionDescriptionLabel As System.Windows.Forms.Label
    Friend WithEvents KeywordChartUsageLabel As System.Windows.Forms.Label
    Friend WithEvents KeywordChartDescriptionLabel As System.Windows.Forms.Label
    Friend WithEvents KeywordDensityTab As System.Windows.Forms.TabPage
    Friend WithEvents SourceLabel As System.Windows.Forms.Label
    Friend WithEvents SourceTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SelectFileButton As System.Windows.Forms.Button
    Friend WithEvents SelectFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents AnalyzeButton As System.Windows.Forms.Button
    Friend WithEvents DensityOptionsPanel As System.Windows.Forms.Panel
    Friend WithEvents SearchPanel As System.Windows.Forms.Panel
    Friend WithEvents ChartPanel As System.Windows.Forms.Panel
    Friend WithEvents TabMovePanel As System.Windows.Forms.Panel
    Friend WithEvents MoveTabLeftButton As System.Windows.Forms.Button
    Friend WithEvents MoveTabRightButton As System.Windows.Forms.Button
End Class
End Namespace

Namespace RankTracker
Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents SearchGroup As System.Windows.Forms.GroupBox
    Friend WithEvents ResultsGrid2 As System.Windows.Forms.DataGridView
    Friend WithEvents SearchButton2 As System.Windows.Forms.Button
    Friend WithEvents FilterGroup2 As System.Windows.Forms.GroupBox
    Friend WithEvents ClearButton2 As System.Windows.Forms.Button
    Friend WithEvents FilterGrid As System.Windows.Forms.DataGridView
    Friend WithEvents RefreshTimer2 As System.Windows.Forms.Timer
    Friend WithEvents ExportButton As System.Windows.Forms.Button
    Friend WithEvents PrintButton2 As System.Windows.Forms.Button
    Friend WithEvents OptionsGroup2 As System.Windows.Forms.GroupBox
    Friend WithEvents StatusLabel2 As System.Windows.Forms.Label
    Friend WithEvents QueryTextBox As System.Windows.Forms.TextBox
    Friend WithEvents BrowseButton2 As System.Windows.Forms.Button
    Friend WithEvents SaveButton2 As System.Windows.Forms.Button
    Friend WithEvents CancelButton2 As System.Windows.Forms.Button
    Friend WithEvents DetailGrid As System.Windows.Forms.DataGridView
    Friend WithEvents ApplyButton As System.Windows.Forms.Button
    Friend WithEvents ResetButton As System.Windows.Forms.Button
    Friend WithEvents EnableCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents MainStatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents MainTabs As System.Windows.Forms.TabControl
    Friend WithEvents GeneralTab As System.Windows.Forms.TabPage
    Friend Shadows WithEvents HelpButton As System.Windows.Forms.Button
    Friend WithEvents MainMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents FileMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents NameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents NameLabel As System.Windows.Forms.Label
    Friend WithEvents PathTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PathLabel As System.Windows.Forms.Label
    Friend WithEvents IdColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NameColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DateColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AutoSaveTimer As System.Windows.Forms.Timer
    Friend WithEvents PollTimer As System.Windows.Forms.Timer
    Friend WithEvents AdvancedTab As System.Windows.Forms.TabPage
    Friend WithEvents SecondaryTabs As System.Windows.Forms.TabControl
    Friend WithEvents ReportsTab As System.Windows.Forms.TabPage
    Friend WithEvents HistoryTab As System.Windows.Forms.TabPage
    Friend WithEvents LogTab As System.Windows.Forms.TabPage
    Friend WithEvents HelpTab As System.Windows.Forms.TabPage
    Friend WithEvents MainSplitter As System.Windows.Forms.SplitContainer
    Friend WithEvents DetailsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents DetailsGrid As System.Windows.Forms.DataGridView
    Friend WithEvents QuantityColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PriceColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SummaryGroup As System.Windows.Forms.GroupBox
    Friend WithEvents SummaryGrid As System.Windows.Forms.DataGridView
    Friend WithEvents TotalColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NoteColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TagColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DetailsSplitter As System.Windows.Forms.SplitContainer
    Friend WithEvents ActionsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents ActionsGrid As System.Windows.Forms.DataGridView
    Friend WithEvents ToolsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents ToolsGrid As System.Windows.Forms.DataGridView
    Friend WithEvents ToolIdColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolNameColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStateColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolOwnerColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolNoteColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HistoryGroup As System.Windows.Forms.GroupBox
    Friend WithEvents RunButton As System.Windows.Forms.Button
    Friend WithEvents StopButton As System.Windows.Forms.Button
    Friend WithEvents LogGroup As System.Windows.Forms.GroupBox
    Friend WithEvents ArchiveTab As System.Windows.Forms.TabPage
    Friend WithEvents ArchiveDateColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ArchiveSizeColumn As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
End Namespace

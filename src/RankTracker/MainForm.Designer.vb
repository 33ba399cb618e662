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
        Me.RightPanel = New System.Windows.Forms.Panel
        Me.ApplyButton2 = New System.Windows.Forms.Button
        Me.AdvancedGroup = New System.Windows.Forms.GroupBox
        Me.NotifyCheckBox = New System.Windows.Forms.CheckBox
        Me.ArchiveCheckBox = New System.Windows.Forms.CheckBox
        Me.HelpButton = New System.Windows.Forms.Button
        Me.FilterGroup2 = New System.Windows.Forms.GroupBox
        Me.PathLabel = New System.Windows.Forms.Label
        Me.EnableCheckBox = New System.Windows.Forms.CheckBox
        Me.ApplyButton = New System.Windows.Forms.Button
        Me.ResetButton = New System.Windows.Forms.Button
        Me.OptionsGroup2 = New System.Windows.Forms.GroupBox
        Me.StatusLabel2 = New System.Windows.Forms.Label
        Me.QueryTextBox = New System.Windows.Forms.TextBox
        Me.BrowseButton2 = New System.Windows.Forms.Button
        Me.SaveButton2 = New System.Windows.Forms.Button
        Me.CancelButton2 = New System.Windows.Forms.Button
        Me.DetailGrid = New System.Windows.Forms.DataGridView
        Me.IdColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NameColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DateColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SearchGroup = New System.Windows.Forms.GroupBox
        Me.TitleLabel = New System.Windows.Forms.Label
        Me.NameTextBox = New System.Windows.Forms.TextBox
        Me.NameLabel = New System.Windows.Forms.Label
        Me.PathTextBox = New System.Windows.Forms.TextBox
        Me.ExportButton = New System.Windows.Forms.Button
        Me.PrintButton2 = New System.Windows.Forms.Button
        Me.SearchButton2 = New System.Windows.Forms.Button
        Me.ResultsGrid2 = New System.Windows.Forms.DataGridView
        Me.TextColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CheckColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.TextColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TextColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TextColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ClearButton2 = New System.Windows.Forms.Button
        Me.FilterGrid = New System.Windows.Forms.DataGridView
        Me.TextColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TextColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CheckColumn2 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.TextColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TextColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TextColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TextColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TextColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TextColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TextColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TextColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TextColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TextColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TextColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TextColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TextColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TextColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TextColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TextColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TextColumn23 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TextColumn24 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TextColumn25 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TextColumn26 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TextColumn27 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TextColumn28 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TextColumn29 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TextColumn30 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TextColumn31 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TextColumn32 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RefreshTimer2 = New System.Windows.Forms.Timer(Me._components)
        Me.MainStatusStrip = New System.Windows.Forms.StatusStrip
        Me.MainTabs = New System.Windows.Forms.TabControl
        Me.GeneralTab = New System.Windows.Forms.TabPage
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
        Me.ReportsTab = New System.Windows.Forms.TabPage
        Me.LogGroup = New System.Windows.Forms.GroupBox
        Me.MainSplitter = New System.Windows.Forms.SplitContainer
        Me.DetailsGroup = New System.Windows.Forms.GroupBox
        Me.DetailsGrid = New System.Windows.Forms.DataGridView
        Me.QuantityColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PriceColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SummaryGroup = New System.Windows.Forms.GroupBox
        Me.SummaryGrid = New System.Windows.Forms.DataGridView
        Me.TotalColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NoteColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TagColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BottomPanel = New System.Windows.Forms.Panel
        Me.ThirdButton = New System.Windows.Forms.Button
        Me.ErrorLabel = New System.Windows.Forms.Label
        Me.ProgressLabel = New System.Windows.Forms.Label
        Me.IncludeHeadersCheckBox = New System.Windows.Forms.CheckBox
        Me.StopButton = New System.Windows.Forms.Button
        Me.HistoryTab = New System.Windows.Forms.TabPage
        Me.DetailsSplitter = New System.Windows.Forms.SplitContainer
        Me.ActionsGroup = New System.Windows.Forms.GroupBox
        Me.ActionsGrid = New System.Windows.Forms.DataGridView
        Me.ArchiveDateColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ArchiveSizeColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SelectionColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.NameColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ValueColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ThirdPanel = New System.Windows.Forms.Panel
        Me.TotalLabel = New System.Windows.Forms.Label
        Me.FourthLabel = New System.Windows.Forms.Label
        Me.DateLabel = New System.Windows.Forms.Label
        Me.FilterGroup = New System.Windows.Forms.GroupBox
        Me.ToolbarPanel = New System.Windows.Forms.Panel
        Me.FourthButton = New System.Windows.Forms.Button
        Me.FirstRadioButton = New System.Windows.Forms.RadioButton
        Me.SecondRadioButton = New System.Windows.Forms.RadioButton
        Me.AllRadio = New System.Windows.Forms.RadioButton
        Me.ReadOnlyCheckBox = New System.Windows.Forms.CheckBox
        Me.FormatRadio = New System.Windows.Forms.RadioButton
        Me.PrimaryRadio = New System.Windows.Forms.RadioButton
        Me.SecondaryRadio = New System.Windows.Forms.RadioButton
        Me.SearchButton = New System.Windows.Forms.Button
        Me.LogTab = New System.Windows.Forms.TabPage
        Me.ToolsGroup = New System.Windows.Forms.GroupBox
        Me.ToolsGrid = New System.Windows.Forms.DataGridView
        Me.ToolIdColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ToolNameColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ToolStateColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ToolOwnerColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ToolNoteColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.HistoryGroup = New System.Windows.Forms.GroupBox
        Me.HintLabel = New System.Windows.Forms.Label
        Me.RunButton = New System.Windows.Forms.Button
        Me.HelpTab = New System.Windows.Forms.TabPage
        Me.MainSplitter2 = New System.Windows.Forms.SplitContainer
        Me.DetailsGroup2 = New System.Windows.Forms.GroupBox
        Me.ResultsGrid = New System.Windows.Forms.DataGridView
        Me.KeyColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OptionsGroup = New System.Windows.Forms.GroupBox
        Me.HistoryGrid = New System.Windows.Forms.DataGridView
        Me.DescriptionColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AmountColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.HelpBrowser = New System.Windows.Forms.WebBrowser
        Me.BodyPanel = New System.Windows.Forms.Panel
        Me.CountLabel = New System.Windows.Forms.Label
        Me.CancelButton = New System.Windows.Forms.Button
        Me.PathTextBox2 = New System.Windows.Forms.TextBox
        Me.ReportsTab2 = New System.Windows.Forms.TabPage
        Me.HeaderPanel = New System.Windows.Forms.Panel
        Me.SaveButton = New System.Windows.Forms.Button
        Me.PrintButton = New System.Windows.Forms.Button
        Me.MainPanel = New System.Windows.Forms.Panel
        Me.MainTabControl = New System.Windows.Forms.TabControl
        Me.SecondaryPanel = New System.Windows.Forms.Panel
        Me.SubTabControl = New System.Windows.Forms.TabControl
        Me.LeftPanel = New System.Windows.Forms.Panel
        Me.SecondLabel = New System.Windows.Forms.Label
        Me.ThirdLabel = New System.Windows.Forms.Label
        Me.FirstButton = New System.Windows.Forms.Button
        Me.SecondButton = New System.Windows.Forms.Button
        Me.FifthCheckBox = New System.Windows.Forms.CheckBox
        Me.SixthCheckBox = New System.Windows.Forms.CheckBox
        Me.SeventhCheckBox = New System.Windows.Forms.CheckBox
        Me.EighthCheckBox = New System.Windows.Forms.CheckBox
        Me.NinthCheckBox = New System.Windows.Forms.CheckBox
        Me.TenthCheckBox = New System.Windows.Forms.CheckBox
        Me.EleventhCheckBox = New System.Windows.Forms.CheckBox
        Me.TwelfthCheckBox = New System.Windows.Forms.CheckBox
        Me.ThirteenthCheckBox = New System.Windows.Forms.CheckBox
        Me.FirstCheckBox = New System.Windows.Forms.CheckBox
        Me.SecondCheckBox = New System.Windows.Forms.CheckBox
        Me.ThirdCheckBox = New System.Windows.Forms.CheckBox
        Me.FirstLabel = New System.Windows.Forms.Label
        Me.FourthCheckBox = New System.Windows.Forms.CheckBox
        Me.ValueLabel = New System.Windows.Forms.Label
        Me.CommentTextBox = New System.Windows.Forms.TextBox
        Me.BrowseButton = New System.Windows.Forms.Button
        Me.DeleteButton = New System.Windows.Forms.Button
        Me.BrowserView = New System.Windows.Forms.WebBrowser
        Me.GeneralTab2 = New System.Windows.Forms.TabPage
        Me.ColumnsGroup = New System.Windows.Forms.GroupBox
        Me.ActiveCheckBox = New System.Windows.Forms.CheckBox
        Me.SearchTextBox = New System.Windows.Forms.TextBox
        Me.CloseButton = New System.Windows.Forms.Button
        Me.StartCalendar = New System.Windows.Forms.MonthCalendar
        Me.EndCalendar = New System.Windows.Forms.MonthCalendar
        Me.FilterTextBox = New System.Windows.Forms.TextBox
        Me.FilterLabel = New System.Windows.Forms.Label
        Me.NameTextBox2 = New System.Windows.Forms.TextBox
        Me.NameLabel2 = New System.Windows.Forms.Label
        Me.SortGroup = New System.Windows.Forms.GroupBox
        Me.SummaryGrid2 = New System.Windows.Forms.DataGridView
        Me.QuantityColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TotalColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DateColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NoteColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DetailsTabPage = New System.Windows.Forms.TabPage
        Me.CompareGroupBox = New System.Windows.Forms.GroupBox
        Me.CompareTabs = New System.Windows.Forms.TabControl
        Me.FourthPanel = New System.Windows.Forms.Panel
        Me.FirstGroupBox = New System.Windows.Forms.GroupBox
        Me.MainGrid = New System.Windows.Forms.DataGridView
        Me.TextColumn33 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TextColumn34 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TextColumn35 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SecondGroupBox = New System.Windows.Forms.GroupBox
        Me.SelectionGrid = New System.Windows.Forms.DataGridView
        Me.TextColumn36 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TextColumn37 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FifthPanel = New System.Windows.Forms.Panel
        Me.CompareWebBrowser = New System.Windows.Forms.WebBrowser
        Me.FifthLabel = New System.Windows.Forms.Label
        Me.ThirdRadioButton = New System.Windows.Forms.RadioButton
        Me.GoogleCompareRadio = New System.Windows.Forms.RadioButton
        Me.FifthButton = New System.Windows.Forms.Button
        Me.MainMenu = New System.Windows.Forms.MenuStrip
        Me.FileMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AutoSaveTimer = New System.Windows.Forms.Timer(Me._components)
        Me.PollTimer = New System.Windows.Forms.Timer(Me._components)
        Me.RefreshTimer = New System.Windows.Forms.Timer(Me._components)
        Me.SaveDialog = New System.Windows.Forms.SaveFileDialog
        Me.LoadWorker = New System.ComponentModel.BackgroundWorker
        Me.OpenDialog = New System.Windows.Forms.OpenFileDialog
        Me.AutoSearchTimer = New System.Windows.Forms.Timer(Me._components)
        Me.ClearButton = New System.Windows.Forms.Button
        Me.RightPanel.SuspendLayout()
        Me.AdvancedGroup.SuspendLayout()
        Me.FilterGroup2.SuspendLayout()
        Me.OptionsGroup2.SuspendLayout()
        CType(Me.DetailGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SearchGroup.SuspendLayout()
        CType(Me.ResultsGrid2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FilterGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainTabs.SuspendLayout()
        Me.GeneralTab.SuspendLayout()
        Me.AdvancedTab.SuspendLayout()
        Me.SecondaryTabs.SuspendLayout()
        Me.ArchiveTab.SuspendLayout()
        Me.ExportGroup.SuspendLayout()
        Me.ContentPanel.SuspendLayout()
        Me.FooterPanel.SuspendLayout()
        Me.ReportsTab.SuspendLayout()
        Me.MainSplitter.Panel1.SuspendLayout()
        Me.MainSplitter.Panel2.SuspendLayout()
        Me.MainSplitter.SuspendLayout()
        Me.DetailsGroup.SuspendLayout()
        CType(Me.DetailsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SummaryGroup.SuspendLayout()
        CType(Me.SummaryGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BottomPanel.SuspendLayout()
        Me.HistoryTab.SuspendLayout()
        Me.DetailsSplitter.Panel1.SuspendLayout()
        Me.DetailsSplitter.Panel2.SuspendLayout()
        Me.DetailsSplitter.SuspendLayout()
        Me.ActionsGroup.SuspendLayout()
        CType(Me.ActionsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ThirdPanel.SuspendLayout()
        Me.ToolbarPanel.SuspendLayout()
        Me.LogTab.SuspendLayout()
        Me.ToolsGroup.SuspendLayout()
        CType(Me.ToolsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.HistoryGroup.SuspendLayout()
        Me.HelpTab.SuspendLayout()
        Me.MainSplitter2.Panel1.SuspendLayout()
        Me.MainSplitter2.Panel2.SuspendLayout()
        Me.MainSplitter2.SuspendLayout()
        Me.DetailsGroup2.SuspendLayout()
        CType(Me.ResultsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.OptionsGroup.SuspendLayout()
        CType(Me.HistoryGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BodyPanel.SuspendLayout()
        Me.ReportsTab2.SuspendLayout()
        Me.HeaderPanel.SuspendLayout()
        Me.MainPanel.SuspendLayout()
        Me.SecondaryPanel.SuspendLayout()
        Me.LeftPanel.SuspendLayout()
        Me.GeneralTab2.SuspendLayout()
        Me.ColumnsGroup.SuspendLayout()
        Me.SortGroup.SuspendLayout()
        CType(Me.SummaryGrid2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DetailsTabPage.SuspendLayout()
        Me.CompareGroupBox.SuspendLayout()
        Me.FourthPanel.SuspendLayout()
        Me.FirstGroupBox.SuspendLayout()
        CType(Me.MainGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SecondGroupBox.SuspendLayout()
        CType(Me.SelectionGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FifthPanel.SuspendLayout()
        Me.MainMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.RightPanel.Controls.Add(Me.ClearButton)
        Me.RightPanel.Controls.Add(Me.ApplyButton2)
        Me.RightPanel.Controls.Add(Me.AdvancedGroup)
        Me.RightPanel.Controls.Add(Me.HelpButton)
        Me.RightPanel.Controls.Add(Me.FilterGroup2)
        Me.RightPanel.Controls.Add(Me.OptionsGroup2)
        Me.RightPanel.Controls.Add(Me.SearchGroup)
        Me.RightPanel.Controls.Add(Me.ClearButton2)
        Me.RightPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.RightPanel.Location = New System.Drawing.Point(3, 3)
        Me.RightPanel.Name = "Panel1"
        Me.RightPanel.Size = New System.Drawing.Size(978, 337)
        Me.RightPanel.TabIndex = 0
        '
        'btnCSV
        '
        Me.ApplyButton2.Location = New System.Drawing.Point(12, 308)
        Me.ApplyButton2.Name = "btnCSV"
        Me.ApplyButton2.Size = New System.Drawing.Size(962, 23)
        Me.ApplyButton2.TabIndex = 9
        Me.ApplyButton2.Text = "検索順位結果一覧をCSV出力"
        Me.ApplyButton2.UseVisualStyleBackColor = True
        '
        'GroupBox12
        '
        Me.AdvancedGroup.Controls.Add(Me.NotifyCheckBox)
        Me.AdvancedGroup.Controls.Add(Me.ArchiveCheckBox)
        Me.AdvancedGroup.Location = New System.Drawing.Point(570, 257)
        Me.AdvancedGroup.Name = "GroupBox12"
        Me.AdvancedGroup.Size = New System.Drawing.Size(215, 45)
        Me.AdvancedGroup.TabIndex = 8
        Me.AdvancedGroup.TabStop = False
        Me.AdvancedGroup.Text = "一覧表示設定"
        '
        'chkKensu
        '
        Me.NotifyCheckBox.AutoSize = True
        Me.NotifyCheckBox.Checked = True
        Me.NotifyCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.NotifyCheckBox.Location = New System.Drawing.Point(122, 19)
        Me.NotifyCheckBox.Name = "chkKensu"
        Me.NotifyCheckBox.Size = New System.Drawing.Size(72, 16)
        Me.NotifyCheckBox.TabIndex = 8
        Me.NotifyCheckBox.Text = "件数表示"
        Me.NotifyCheckBox.UseVisualStyleBackColor = True
        '
        'chkKekka
        '
        Me.ArchiveCheckBox.AutoSize = True
        Me.ArchiveCheckBox.Checked = True
        Me.ArchiveCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ArchiveCheckBox.Location = New System.Drawing.Point(8, 19)
        Me.ArchiveCheckBox.Name = "chkKekka"
        Me.ArchiveCheckBox.Size = New System.Drawing.Size(99, 16)
        Me.ArchiveCheckBox.TabIndex = 7
        Me.ArchiveCheckBox.Text = "結果サイト表示"
        Me.ArchiveCheckBox.UseVisualStyleBackColor = True
        '
        'btnStop
        '
        Me.HelpButton.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.HelpButton.Location = New System.Drawing.Point(886, 263)
        Me.HelpButton.Name = "btnStop"
        Me.HelpButton.Size = New System.Drawing.Size(40, 40)
        Me.HelpButton.TabIndex = 7
        Me.HelpButton.Text = "検索中止"
        Me.HelpButton.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.FilterGroup2.Controls.Add(Me.PathLabel)
        Me.FilterGroup2.Controls.Add(Me.EnableCheckBox)
        Me.FilterGroup2.Controls.Add(Me.ApplyButton)
        Me.FilterGroup2.Controls.Add(Me.ResetButton)
        Me.FilterGroup2.Location = New System.Drawing.Point(12, 257)
        Me.FilterGroup2.Name = "GroupBox2"
        Me.FilterGroup2.Size = New System.Drawing.Size(552, 45)
        Me.FilterGroup2.TabIndex = 3
        Me.FilterGroup2.TabStop = False
        Me.FilterGroup2.Text = "検索設定"
        '
        'lblCnt
        '
        Me.PathLabel.AutoSize = True
        Me.PathLabel.Location = New System.Drawing.Point(22, 20)
        Me.PathLabel.Name = "lblCnt"
        Me.PathLabel.Size = New System.Drawing.Size(88, 12)
        Me.PathLabel.TabIndex = 7
        Me.PathLabel.Text = "位まで検索します"
        '
        'chkView
        '
        Me.EnableCheckBox.AutoSize = True
        Me.EnableCheckBox.Checked = True
        Me.EnableCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.EnableCheckBox.Location = New System.Drawing.Point(407, 19)
        Me.EnableCheckBox.Name = "chkView"
        Me.EnableCheckBox.Size = New System.Drawing.Size(139, 16)
        Me.EnableCheckBox.TabIndex = 6
        Me.EnableCheckBox.Text = "検索するサイトのみ表示"
        Me.EnableCheckBox.UseVisualStyleBackColor = True
        '
        'btnNCheck
        '
        Me.ApplyButton.Location = New System.Drawing.Point(307, 15)
        Me.ApplyButton.Name = "btnNCheck"
        Me.ApplyButton.Size = New System.Drawing.Size(94, 23)
        Me.ApplyButton.TabIndex = 5
        Me.ApplyButton.Text = "サイト全解除"
        Me.ApplyButton.UseVisualStyleBackColor = True
        '
        'btnCheck
        '
        Me.ResetButton.Location = New System.Drawing.Point(211, 15)
        Me.ResetButton.Name = "btnCheck"
        Me.ResetButton.Size = New System.Drawing.Size(90, 23)
        Me.ResetButton.TabIndex = 4
        Me.ResetButton.Text = "サイト全選択"
        Me.ResetButton.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.OptionsGroup2.Controls.Add(Me.StatusLabel2)
        Me.OptionsGroup2.Controls.Add(Me.QueryTextBox)
        Me.OptionsGroup2.Controls.Add(Me.BrowseButton2)
        Me.OptionsGroup2.Controls.Add(Me.SaveButton2)
        Me.OptionsGroup2.Controls.Add(Me.CancelButton2)
        Me.OptionsGroup2.Controls.Add(Me.DetailGrid)
        Me.OptionsGroup2.Location = New System.Drawing.Point(570, 12)
        Me.OptionsGroup2.Name = "GroupBox3"
        Me.OptionsGroup2.Size = New System.Drawing.Size(404, 242)
        Me.OptionsGroup2.TabIndex = 4
        Me.OptionsGroup2.TabStop = False
        Me.OptionsGroup2.Text = "検索キーワード情報"
        '
        'Label5
        '
        Me.StatusLabel2.BackColor = System.Drawing.Color.RoyalBlue
        Me.StatusLabel2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.StatusLabel2.ForeColor = System.Drawing.Color.White
        Me.StatusLabel2.Location = New System.Drawing.Point(6, 182)
        Me.StatusLabel2.Name = "Label5"
        Me.StatusLabel2.Size = New System.Drawing.Size(75, 23)
        Me.StatusLabel2.TabIndex = 7
        Me.StatusLabel2.Text = "キーワード"
        Me.StatusLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtWord
        '
        Me.QueryTextBox.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.QueryTextBox.Location = New System.Drawing.Point(87, 182)
        Me.QueryTextBox.Name = "txtWord"
        Me.QueryTextBox.Size = New System.Drawing.Size(311, 22)
        Me.QueryTextBox.TabIndex = 6
        '
        'btnWordAdd
        '
        Me.BrowseButton2.Location = New System.Drawing.Point(161, 210)
        Me.BrowseButton2.Name = "btnWordAdd"
        Me.BrowseButton2.Size = New System.Drawing.Size(75, 23)
        Me.BrowseButton2.TabIndex = 5
        Me.BrowseButton2.Text = "追加"
        Me.BrowseButton2.UseVisualStyleBackColor = True
        '
        'btnWordDel
        '
        Me.SaveButton2.Location = New System.Drawing.Point(323, 210)
        Me.SaveButton2.Name = "btnWordDel"
        Me.SaveButton2.Size = New System.Drawing.Size(75, 23)
        Me.SaveButton2.TabIndex = 4
        Me.SaveButton2.Text = "削除"
        Me.SaveButton2.UseVisualStyleBackColor = True
        '
        'btnWordUpd
        '
        Me.CancelButton2.Location = New System.Drawing.Point(242, 210)
        Me.CancelButton2.Name = "btnWordUpd"
        Me.CancelButton2.Size = New System.Drawing.Size(75, 23)
        Me.CancelButton2.TabIndex = 2
        Me.CancelButton2.Text = "修正"
        Me.CancelButton2.UseVisualStyleBackColor = True
        '
        'dgvWord
        '
        Me.DetailGrid.AllowUserToAddRows = False
        Me.DetailGrid.AllowUserToDeleteRows = False
        Me.DetailGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DetailGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdColumn, Me.NameColumn, Me.DateColumn})
        Me.DetailGrid.Location = New System.Drawing.Point(6, 15)
        Me.DetailGrid.MultiSelect = False
        Me.DetailGrid.Name = "dgvWord"
        Me.DetailGrid.RowHeadersVisible = False
        Me.DetailGrid.RowHeadersWidth = 30
        Me.DetailGrid.RowTemplate.Height = 21
        Me.DetailGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DetailGrid.Size = New System.Drawing.Size(392, 161)
        Me.DetailGrid.TabIndex = 0
        '
        'wordID
        '
        Me.IdColumn.HeaderText = "wordID"
        Me.IdColumn.Name = "wordID"
        Me.IdColumn.ReadOnly = True
        Me.IdColumn.Visible = False
        Me.IdColumn.Width = 30
        '
        'parentID
        '
        Me.NameColumn.HeaderText = "parentID"
        Me.NameColumn.Name = "parentID"
        Me.NameColumn.Visible = False
        Me.NameColumn.Width = 30
        '
        'word
        '
        Me.DateColumn.HeaderText = "検索語句"
        Me.DateColumn.Name = "word"
        Me.DateColumn.ReadOnly = True
        Me.DateColumn.Width = 300
        '
        'GroupBox1
        '
        Me.SearchGroup.Controls.Add(Me.TitleLabel)
        Me.SearchGroup.Controls.Add(Me.NameTextBox)
        Me.SearchGroup.Controls.Add(Me.NameLabel)
        Me.SearchGroup.Controls.Add(Me.PathTextBox)
        Me.SearchGroup.Controls.Add(Me.ExportButton)
        Me.SearchGroup.Controls.Add(Me.PrintButton2)
        Me.SearchGroup.Controls.Add(Me.SearchButton2)
        Me.SearchGroup.Controls.Add(Me.ResultsGrid2)
        Me.SearchGroup.Location = New System.Drawing.Point(12, 12)
        Me.SearchGroup.Name = "GroupBox1"
        Me.SearchGroup.Size = New System.Drawing.Size(552, 242)
        Me.SearchGroup.TabIndex = 1
        Me.SearchGroup.TabStop = False
        Me.SearchGroup.Text = "サイト情報"
        '
        'Label3
        '
        Me.TitleLabel.BackColor = System.Drawing.Color.RoyalBlue
        Me.TitleLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TitleLabel.ForeColor = System.Drawing.Color.White
        Me.TitleLabel.Location = New System.Drawing.Point(6, 181)
        Me.TitleLabel.Name = "Label3"
        Me.TitleLabel.Size = New System.Drawing.Size(75, 23)
        Me.TitleLabel.TabIndex = 9
        Me.TitleLabel.Text = "URL"
        Me.TitleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtURL
        '
        Me.NameTextBox.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NameTextBox.Location = New System.Drawing.Point(87, 182)
        Me.NameTextBox.Name = "txtURL"
        Me.NameTextBox.Size = New System.Drawing.Size(459, 22)
        Me.NameTextBox.TabIndex = 8
        '
        'Label2
        '
        Me.NameLabel.BackColor = System.Drawing.Color.RoyalBlue
        Me.NameLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NameLabel.ForeColor = System.Drawing.Color.White
        Me.NameLabel.Location = New System.Drawing.Point(6, 154)
        Me.NameLabel.Name = "Label2"
        Me.NameLabel.Size = New System.Drawing.Size(75, 23)
        Me.NameLabel.TabIndex = 7
        Me.NameLabel.Text = "サイト名"
        Me.NameLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSite
        '
        Me.PathTextBox.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.PathTextBox.Location = New System.Drawing.Point(87, 154)
        Me.PathTextBox.Name = "txtSite"
        Me.PathTextBox.Size = New System.Drawing.Size(459, 22)
        Me.PathTextBox.TabIndex = 6
        '
        'btnSiteAdd
        '
        Me.ExportButton.Location = New System.Drawing.Point(310, 210)
        Me.ExportButton.Name = "btnSiteAdd"
        Me.ExportButton.Size = New System.Drawing.Size(75, 23)
        Me.ExportButton.TabIndex = 5
        Me.ExportButton.Text = "追加"
        Me.ExportButton.UseVisualStyleBackColor = True
        '
        'btnSiteDel
        '
        Me.PrintButton2.Location = New System.Drawing.Point(471, 210)
        Me.PrintButton2.Name = "btnSiteDel"
        Me.PrintButton2.Size = New System.Drawing.Size(75, 23)
        Me.PrintButton2.TabIndex = 4
        Me.PrintButton2.Text = "削除"
        Me.PrintButton2.UseVisualStyleBackColor = True
        '
        'btnSiteUpd
        '
        Me.SearchButton2.Location = New System.Drawing.Point(390, 210)
        Me.SearchButton2.Name = "btnSiteUpd"
        Me.SearchButton2.Size = New System.Drawing.Size(75, 23)
        Me.SearchButton2.TabIndex = 2
        Me.SearchButton2.Text = "修正"
        Me.SearchButton2.UseVisualStyleBackColor = True
        '
        'dgvSite
        '
        Me.ResultsGrid2.AllowUserToAddRows = False
        Me.ResultsGrid2.AllowUserToDeleteRows = False
        Me.ResultsGrid2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ResultsGrid2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TextColumn1, Me.CheckColumn1, Me.TextColumn2, Me.TextColumn3, Me.TextColumn4})
        Me.ResultsGrid2.Location = New System.Drawing.Point(6, 15)
        Me.ResultsGrid2.MultiSelect = False
        Me.ResultsGrid2.Name = "dgvSite"
        Me.ResultsGrid2.RowHeadersVisible = False
        Me.ResultsGrid2.RowHeadersWidth = 30
        Me.ResultsGrid2.RowTemplate.Height = 21
        Me.ResultsGrid2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ResultsGrid2.Size = New System.Drawing.Size(540, 133)
        Me.ResultsGrid2.TabIndex = 0
        '
        'ID
        '
        Me.TextColumn1.HeaderText = "ID"
        Me.TextColumn1.Name = "ID"
        Me.TextColumn1.ReadOnly = True
        Me.TextColumn1.Visible = False
        Me.TextColumn1.Width = 30
        '
        'chkSite
        '
        Me.CheckColumn1.FalseValue = "0"
        Me.CheckColumn1.HeaderText = "検索"
        Me.CheckColumn1.IndeterminateValue = "-1"
        Me.CheckColumn1.Name = "chkSite"
        Me.CheckColumn1.TrueValue = "1"
        Me.CheckColumn1.Width = 40
        '
        'sitename
        '
        Me.TextColumn2.HeaderText = "サイト名"
        Me.TextColumn2.Name = "sitename"
        Me.TextColumn2.ReadOnly = True
        Me.TextColumn2.Width = 190
        '
        'url
        '
        Me.TextColumn3.HeaderText = "URL"
        Me.TextColumn3.Name = "url"
        Me.TextColumn3.ReadOnly = True
        Me.TextColumn3.Width = 240
        '
        'Link
        '
        Me.TextColumn4.HeaderText = "Link"
        Me.TextColumn4.Name = "Link"
        Me.TextColumn4.ReadOnly = True
        Me.TextColumn4.Visible = False
        Me.TextColumn4.Width = 40
        '
        'btnSearch
        '
        Me.ClearButton2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ClearButton2.Location = New System.Drawing.Point(791, 263)
        Me.ClearButton2.Name = "btnSearch"
        Me.ClearButton2.Size = New System.Drawing.Size(89, 40)
        Me.ClearButton2.TabIndex = 0
        Me.ClearButton2.Text = "検索"
        Me.ClearButton2.UseVisualStyleBackColor = True
        '
        'dgvKekka
        '
        Me.FilterGrid.AllowUserToAddRows = False
        Me.FilterGrid.AllowUserToDeleteRows = False
        Me.FilterGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.FilterGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TextColumn5, Me.TextColumn6, Me.CheckColumn2, Me.TextColumn7, Me.TextColumn8, Me.TextColumn9, Me.TextColumn10, Me.TextColumn11, Me.TextColumn12, Me.TextColumn13, Me.TextColumn14, Me.TextColumn15, Me.TextColumn16, Me.TextColumn17, Me.TextColumn18, Me.TextColumn19, Me.TextColumn20, Me.TextColumn21, Me.TextColumn22, Me.TextColumn23, Me.TextColumn24, Me.TextColumn25, Me.TextColumn26, Me.TextColumn27, Me.TextColumn28, Me.TextColumn29, Me.TextColumn30, Me.TextColumn31, Me.TextColumn32})
        Me.FilterGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FilterGrid.Location = New System.Drawing.Point(3, 340)
        Me.FilterGrid.MultiSelect = False
        Me.FilterGrid.Name = "dgvKekka"
        Me.FilterGrid.RowHeadersVisible = False
        Me.FilterGrid.RowTemplate.Height = 21
        Me.FilterGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.FilterGrid.Size = New System.Drawing.Size(978, 352)
        Me.FilterGrid.TabIndex = 1
        '
        'ids
        '
        Me.TextColumn5.HeaderText = "id"
        Me.TextColumn5.Name = "ids"
        Me.TextColumn5.ReadOnly = True
        Me.TextColumn5.Visible = False
        Me.TextColumn5.Width = 20
        '
        'pids
        '
        Me.TextColumn6.HeaderText = "pid"
        Me.TextColumn6.Name = "pids"
        Me.TextColumn6.ReadOnly = True
        Me.TextColumn6.Visible = False
        Me.TextColumn6.Width = 20
        '
        'chkSearch
        '
        Me.CheckColumn2.FalseValue = "0"
        Me.CheckColumn2.HeaderText = "検索"
        Me.CheckColumn2.IndeterminateValue = "-1"
        Me.CheckColumn2.Name = "chkSearch"
        Me.CheckColumn2.ReadOnly = True
        Me.CheckColumn2.TrueValue = "1"
        Me.CheckColumn2.Visible = False
        Me.CheckColumn2.Width = 40
        '
        'sitecmb
        '
        Me.TextColumn7.HeaderText = "サイト名"
        Me.TextColumn7.Name = "sitecmb"
        Me.TextColumn7.ReadOnly = True
        Me.TextColumn7.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'searchkmk
        '
        Me.TextColumn8.HeaderText = "検索キーワード"
        Me.TextColumn8.Name = "searchkmk"
        Me.TextColumn8.ReadOnly = True
        Me.TextColumn8.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TextColumn8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TextColumn8.Width = 140
        '
        'GoogleCnt
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TextColumn9.DefaultCellStyle = DataGridViewCellStyle1
        Me.TextColumn9.HeaderText = "Google順位"
        Me.TextColumn9.Name = "GoogleCnt"
        Me.TextColumn9.ReadOnly = True
        Me.TextColumn9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TextColumn9.Width = 46
        '
        'GoogleUpDown
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TextColumn10.DefaultCellStyle = DataGridViewCellStyle11
        Me.TextColumn10.HeaderText = "Google前回"
        Me.TextColumn10.Name = "GoogleUpDown"
        Me.TextColumn10.ReadOnly = True
        Me.TextColumn10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TextColumn10.Width = 46
        '
        'GoogleMax
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TextColumn11.DefaultCellStyle = DataGridViewCellStyle12
        Me.TextColumn11.HeaderText = "Google件数"
        Me.TextColumn11.Name = "GoogleMax"
        Me.TextColumn11.ReadOnly = True
        Me.TextColumn11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TextColumn11.Width = 80
        '
        'GoogleName
        '
        Me.TextColumn12.HeaderText = "Google結果サイト"
        Me.TextColumn12.Name = "GoogleName"
        Me.TextColumn12.ReadOnly = True
        Me.TextColumn12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TextColumn12.Width = 150
        '
        'YahooCnt
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TextColumn13.DefaultCellStyle = DataGridViewCellStyle13
        Me.TextColumn13.HeaderText = "Yahoo順位"
        Me.TextColumn13.Name = "YahooCnt"
        Me.TextColumn13.ReadOnly = True
        Me.TextColumn13.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TextColumn13.Width = 46
        '
        'YahooUpDown
        '
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TextColumn14.DefaultCellStyle = DataGridViewCellStyle14
        Me.TextColumn14.HeaderText = "Yahoo前回"
        Me.TextColumn14.Name = "YahooUpDown"
        Me.TextColumn14.ReadOnly = True
        Me.TextColumn14.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TextColumn14.Width = 46
        '
        'YahooMax
        '
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TextColumn15.DefaultCellStyle = DataGridViewCellStyle15
        Me.TextColumn15.HeaderText = "Yahoo件数"
        Me.TextColumn15.Name = "YahooMax"
        Me.TextColumn15.ReadOnly = True
        Me.TextColumn15.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TextColumn15.Width = 80
        '
        'YahooName
        '
        Me.TextColumn16.HeaderText = "Yahoo結果サイト"
        Me.TextColumn16.Name = "YahooName"
        Me.TextColumn16.ReadOnly = True
        Me.TextColumn16.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TextColumn16.Width = 150
        '
        'BingCnt
        '
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TextColumn17.DefaultCellStyle = DataGridViewCellStyle16
        Me.TextColumn17.HeaderText = "Bing順位"
        Me.TextColumn17.Name = "BingCnt"
        Me.TextColumn17.ReadOnly = True
        Me.TextColumn17.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TextColumn17.Width = 46
        '
        'BingUpDown
        '
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TextColumn18.DefaultCellStyle = DataGridViewCellStyle17
        Me.TextColumn18.HeaderText = "Bing前回"
        Me.TextColumn18.Name = "BingUpDown"
        Me.TextColumn18.ReadOnly = True
        Me.TextColumn18.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TextColumn18.Width = 46
        '
        'BingMax
        '
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TextColumn19.DefaultCellStyle = DataGridViewCellStyle18
        Me.TextColumn19.HeaderText = "Bing件数"
        Me.TextColumn19.Name = "BingMax"
        Me.TextColumn19.ReadOnly = True
        Me.TextColumn19.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TextColumn19.Width = 80
        '
        'BingName
        '
        Me.TextColumn20.HeaderText = "Bing結果サイト"
        Me.TextColumn20.Name = "BingName"
        Me.TextColumn20.ReadOnly = True
        Me.TextColumn20.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TextColumn20.Width = 150
        '
        'BaiduCnt
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TextColumn21.DefaultCellStyle = DataGridViewCellStyle2
        Me.TextColumn21.HeaderText = "Baidu順位"
        Me.TextColumn21.Name = "BaiduCnt"
        Me.TextColumn21.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TextColumn21.Width = 46
        '
        'BaiduUpDown
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TextColumn22.DefaultCellStyle = DataGridViewCellStyle3
        Me.TextColumn22.HeaderText = "Baidu前回"
        Me.TextColumn22.Name = "BaiduUpDown"
        Me.TextColumn22.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TextColumn22.Width = 46
        '
        'BaiduMax
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TextColumn23.DefaultCellStyle = DataGridViewCellStyle4
        Me.TextColumn23.HeaderText = "Baidu件数"
        Me.TextColumn23.Name = "BaiduMax"
        Me.TextColumn23.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TextColumn23.Width = 80
        '
        'BaiduName
        '
        Me.TextColumn24.HeaderText = "Baidu結果サイト"
        Me.TextColumn24.Name = "BaiduName"
        Me.TextColumn24.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TextColumn24.Width = 150
        '
        'GoogleMobCnt
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TextColumn25.DefaultCellStyle = DataGridViewCellStyle5
        Me.TextColumn25.HeaderText = "Gﾓﾊﾞ順位"
        Me.TextColumn25.Name = "GoogleMobCnt"
        Me.TextColumn25.ReadOnly = True
        Me.TextColumn25.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TextColumn25.Width = 46
        '
        'GoogleMobUpDown
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TextColumn26.DefaultCellStyle = DataGridViewCellStyle6
        Me.TextColumn26.HeaderText = "Gﾓﾊﾞ前回"
        Me.TextColumn26.Name = "GoogleMobUpDown"
        Me.TextColumn26.ReadOnly = True
        Me.TextColumn26.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TextColumn26.Width = 46
        '
        'GoogleMobMax
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TextColumn27.DefaultCellStyle = DataGridViewCellStyle7
        Me.TextColumn27.HeaderText = "Gﾓﾊﾞ件数"
        Me.TextColumn27.Name = "GoogleMobMax"
        Me.TextColumn27.ReadOnly = True
        Me.TextColumn27.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TextColumn27.Width = 80
        '
        'GoogleMobName
        '
        Me.TextColumn28.HeaderText = "Gﾓﾊﾞ結果サイト"
        Me.TextColumn28.Name = "GoogleMobName"
        Me.TextColumn28.ReadOnly = True
        Me.TextColumn28.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TextColumn28.Width = 150
        '
        'YahooMobCnt
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TextColumn29.DefaultCellStyle = DataGridViewCellStyle8
        Me.TextColumn29.HeaderText = "Yﾓﾊﾞ順位"
        Me.TextColumn29.Name = "YahooMobCnt"
        Me.TextColumn29.ReadOnly = True
        Me.TextColumn29.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TextColumn29.Width = 46
        '
        'YahooMobUpDown
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TextColumn30.DefaultCellStyle = DataGridViewCellStyle9
        Me.TextColumn30.HeaderText = "Yﾓﾊﾞ前回"
        Me.TextColumn30.Name = "YahooMobUpDown"
        Me.TextColumn30.ReadOnly = True
        Me.TextColumn30.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TextColumn30.Width = 46
        '
        'YahooMobMax
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TextColumn31.DefaultCellStyle = DataGridViewCellStyle10
        Me.TextColumn31.HeaderText = "Yﾓﾊﾞ件数"
        Me.TextColumn31.Name = "YahooMobMax"
        Me.TextColumn31.ReadOnly = True
        Me.TextColumn31.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TextColumn31.Width = 80
        '
        'YahooMobName
        '
        Me.TextColumn32.HeaderText = "Yﾓﾊﾞ結果サイト"
        Me.TextColumn32.Name = "YahooMobName"
        Me.TextColumn32.ReadOnly = True
        Me.TextColumn32.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TextColumn32.Width = 150
        '
        'RefreshTimer2
        '
        Me.RefreshTimer2.Interval = 500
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
        Me.MainTabs.Controls.Add(Me.GeneralTab)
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
        Me.GeneralTab.Controls.Add(Me.FilterGrid)
        Me.GeneralTab.Controls.Add(Me.RightPanel)
        Me.GeneralTab.Location = New System.Drawing.Point(4, 21)
        Me.GeneralTab.Name = "tpSearch"
        Me.GeneralTab.Padding = New System.Windows.Forms.Padding(3)
        Me.GeneralTab.Size = New System.Drawing.Size(984, 695)
        Me.GeneralTab.TabIndex = 0
        Me.GeneralTab.Text = "検索"
        Me.GeneralTab.UseVisualStyleBackColor = True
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
        Me.SecondaryTabs.Controls.Add(Me.ReportsTab)
        Me.SecondaryTabs.Controls.Add(Me.HistoryTab)
        Me.SecondaryTabs.Controls.Add(Me.LogTab)
        Me.SecondaryTabs.Controls.Add(Me.HelpTab)
        Me.SecondaryTabs.Controls.Add(Me.ReportsTab2)
        Me.SecondaryTabs.Controls.Add(Me.GeneralTab2)
        Me.SecondaryTabs.Controls.Add(Me.DetailsTabPage)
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
        Me.ReportsTab.Controls.Add(Me.LogGroup)
        Me.ReportsTab.Controls.Add(Me.MainSplitter)
        Me.ReportsTab.Controls.Add(Me.BottomPanel)
        Me.ReportsTab.Location = New System.Drawing.Point(4, 21)
        Me.ReportsTab.Name = "tbGraf1"
        Me.ReportsTab.Padding = New System.Windows.Forms.Padding(3)
        Me.ReportsTab.Size = New System.Drawing.Size(976, 670)
        Me.ReportsTab.TabIndex = 0
        Me.ReportsTab.Text = "グラフ表示１"
        Me.ReportsTab.UseVisualStyleBackColor = True
        '
        'gbGraf
        '
        Me.LogGroup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LogGroup.Location = New System.Drawing.Point(242, 48)
        Me.LogGroup.Name = "gbGraf"
        Me.LogGroup.Size = New System.Drawing.Size(731, 619)
        Me.LogGroup.TabIndex = 7
        Me.LogGroup.TabStop = False
        Me.LogGroup.Text = "グラフ"
        '
        'SplitContainer1
        '
        Me.MainSplitter.Dock = System.Windows.Forms.DockStyle.Left
        Me.MainSplitter.Location = New System.Drawing.Point(3, 48)
        Me.MainSplitter.Name = "SplitContainer1"
        Me.MainSplitter.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.MainSplitter.Panel1.Controls.Add(Me.DetailsGroup)
        '
        'SplitContainer1.Panel2
        '
        Me.MainSplitter.Panel2.Controls.Add(Me.SummaryGroup)
        Me.MainSplitter.Size = New System.Drawing.Size(239, 619)
        Me.MainSplitter.SplitterDistance = 272
        Me.MainSplitter.SplitterWidth = 8
        Me.MainSplitter.TabIndex = 4
        '
        'GroupBox4
        '
        Me.DetailsGroup.Controls.Add(Me.DetailsGrid)
        Me.DetailsGroup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DetailsGroup.Location = New System.Drawing.Point(0, 0)
        Me.DetailsGroup.Name = "GroupBox4"
        Me.DetailsGroup.Size = New System.Drawing.Size(239, 272)
        Me.DetailsGroup.TabIndex = 2
        Me.DetailsGroup.TabStop = False
        Me.DetailsGroup.Text = "サイト"
        '
        'dgvSiteGraf
        '
        Me.DetailsGrid.AllowUserToAddRows = False
        Me.DetailsGrid.AllowUserToDeleteRows = False
        Me.DetailsGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DetailsGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.QuantityColumn, Me.PriceColumn})
        Me.DetailsGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DetailsGrid.Location = New System.Drawing.Point(3, 15)
        Me.DetailsGrid.MultiSelect = False
        Me.DetailsGrid.Name = "dgvSiteGraf"
        Me.DetailsGrid.RowHeadersVisible = False
        Me.DetailsGrid.RowHeadersWidth = 30
        Me.DetailsGrid.RowTemplate.Height = 21
        Me.DetailsGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DetailsGrid.Size = New System.Drawing.Size(233, 254)
        Me.DetailsGrid.TabIndex = 1
        '
        'DataGridViewTextBoxColumn1
        '
        Me.QuantityColumn.HeaderText = "ID"
        Me.QuantityColumn.Name = "DataGridViewTextBoxColumn1"
        Me.QuantityColumn.ReadOnly = True
        Me.QuantityColumn.Visible = False
        Me.QuantityColumn.Width = 30
        '
        'DataGridViewTextBoxColumn2
        '
        Me.PriceColumn.HeaderText = "サイト名"
        Me.PriceColumn.Name = "DataGridViewTextBoxColumn2"
        Me.PriceColumn.ReadOnly = True
        Me.PriceColumn.Width = 200
        '
        'GroupBox5
        '
        Me.SummaryGroup.Controls.Add(Me.SummaryGrid)
        Me.SummaryGroup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SummaryGroup.Location = New System.Drawing.Point(0, 0)
        Me.SummaryGroup.Name = "GroupBox5"
        Me.SummaryGroup.Size = New System.Drawing.Size(239, 339)
        Me.SummaryGroup.TabIndex = 0
        Me.SummaryGroup.TabStop = False
        Me.SummaryGroup.Text = "検索キーワード"
        '
        'dgvWordGraf
        '
        Me.SummaryGrid.AllowUserToAddRows = False
        Me.SummaryGrid.AllowUserToDeleteRows = False
        Me.SummaryGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.SummaryGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TotalColumn, Me.NoteColumn, Me.TagColumn})
        Me.SummaryGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SummaryGrid.Location = New System.Drawing.Point(3, 15)
        Me.SummaryGrid.MultiSelect = False
        Me.SummaryGrid.Name = "dgvWordGraf"
        Me.SummaryGrid.RowHeadersVisible = False
        Me.SummaryGrid.RowHeadersWidth = 30
        Me.SummaryGrid.RowTemplate.Height = 21
        Me.SummaryGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.SummaryGrid.Size = New System.Drawing.Size(233, 321)
        Me.SummaryGrid.TabIndex = 1
        '
        'DataGridViewTextBoxColumn3
        '
        Me.TotalColumn.HeaderText = "wordID"
        Me.TotalColumn.Name = "DataGridViewTextBoxColumn3"
        Me.TotalColumn.ReadOnly = True
        Me.TotalColumn.Visible = False
        Me.TotalColumn.Width = 30
        '
        'DataGridViewTextBoxColumn4
        '
        Me.NoteColumn.HeaderText = "parentID"
        Me.NoteColumn.Name = "DataGridViewTextBoxColumn4"
        Me.NoteColumn.Visible = False
        Me.NoteColumn.Width = 30
        '
        'DataGridViewTextBoxColumn5
        '
        Me.TagColumn.HeaderText = "検索語句"
        Me.TagColumn.Name = "DataGridViewTextBoxColumn5"
        Me.TagColumn.ReadOnly = True
        Me.TagColumn.Width = 200
        '
        'Panel2
        '
        Me.BottomPanel.Controls.Add(Me.ThirdButton)
        Me.BottomPanel.Controls.Add(Me.ErrorLabel)
        Me.BottomPanel.Controls.Add(Me.ProgressLabel)
        Me.BottomPanel.Controls.Add(Me.IncludeHeadersCheckBox)
        Me.BottomPanel.Controls.Add(Me.StopButton)
        Me.BottomPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.BottomPanel.Location = New System.Drawing.Point(3, 3)
        Me.BottomPanel.Name = "Panel2"
        Me.BottomPanel.Size = New System.Drawing.Size(970, 45)
        Me.BottomPanel.TabIndex = 6
        '
        'btnPrint
        '
        Me.ThirdButton.Location = New System.Drawing.Point(892, 7)
        Me.ThirdButton.Name = "btnPrint"
        Me.ThirdButton.Size = New System.Drawing.Size(75, 31)
        Me.ThirdButton.TabIndex = 9
        Me.ThirdButton.Text = "印刷"
        Me.ThirdButton.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.ErrorLabel.BackColor = System.Drawing.Color.Transparent
        Me.ErrorLabel.Location = New System.Drawing.Point(3, 2)
        Me.ErrorLabel.Name = "Label10"
        Me.ErrorLabel.Size = New System.Drawing.Size(631, 20)
        Me.ErrorLabel.TabIndex = 8
        Me.ErrorLabel.Text = "検索キーワード一覧で選択したキーワードのGoogle,Yahoo,Bing,Baiduの検索順位履歴をグラフ表示します。"
        '
        'Label9
        '
        Me.ProgressLabel.BackColor = System.Drawing.Color.Transparent
        Me.ProgressLabel.Location = New System.Drawing.Point(3, 23)
        Me.ProgressLabel.Name = "Label9"
        Me.ProgressLabel.Size = New System.Drawing.Size(313, 20)
        Me.ProgressLabel.TabIndex = 7
        Me.ProgressLabel.Text = "100以下の順位・測定値がない場合は全て100で表示されます。"
        '
        'chkNewWindow
        '
        Me.IncludeHeadersCheckBox.AutoSize = True
        Me.IncludeHeadersCheckBox.Location = New System.Drawing.Point(640, 15)
        Me.IncludeHeadersCheckBox.Name = "chkNewWindow"
        Me.IncludeHeadersCheckBox.Size = New System.Drawing.Size(132, 16)
        Me.IncludeHeadersCheckBox.TabIndex = 6
        Me.IncludeHeadersCheckBox.Text = "新しいウィンドウで表示"
        Me.IncludeHeadersCheckBox.UseVisualStyleBackColor = True
        '
        'btnGraf
        '
        Me.StopButton.Location = New System.Drawing.Point(807, 7)
        Me.StopButton.Name = "btnGraf"
        Me.StopButton.Size = New System.Drawing.Size(79, 31)
        Me.StopButton.TabIndex = 0
        Me.StopButton.Text = "グラフ表示"
        Me.StopButton.UseVisualStyleBackColor = True
        '
        'tbGraf2
        '
        Me.HistoryTab.Controls.Add(Me.DetailsSplitter)
        Me.HistoryTab.Location = New System.Drawing.Point(4, 21)
        Me.HistoryTab.Name = "tbGraf2"
        Me.HistoryTab.Padding = New System.Windows.Forms.Padding(3)
        Me.HistoryTab.Size = New System.Drawing.Size(976, 670)
        Me.HistoryTab.TabIndex = 1
        Me.HistoryTab.Text = "グラフ表示２"
        Me.HistoryTab.UseVisualStyleBackColor = True
        '
        'SplitContainer2
        '
        Me.DetailsSplitter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DetailsSplitter.Location = New System.Drawing.Point(3, 3)
        Me.DetailsSplitter.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.DetailsSplitter.Panel1.Controls.Add(Me.ActionsGroup)
        Me.DetailsSplitter.Panel1.Controls.Add(Me.ThirdPanel)
        '
        'SplitContainer2.Panel2
        '
        Me.DetailsSplitter.Panel2.Controls.Add(Me.FilterGroup)
        Me.DetailsSplitter.Panel2.Controls.Add(Me.ToolbarPanel)
        Me.DetailsSplitter.Size = New System.Drawing.Size(970, 664)
        Me.DetailsSplitter.SplitterDistance = 371
        Me.DetailsSplitter.SplitterWidth = 10
        Me.DetailsSplitter.TabIndex = 1
        '
        'GroupBox8
        '
        Me.ActionsGroup.Controls.Add(Me.ActionsGrid)
        Me.ActionsGroup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ActionsGroup.Location = New System.Drawing.Point(0, 74)
        Me.ActionsGroup.Name = "GroupBox8"
        Me.ActionsGroup.Size = New System.Drawing.Size(371, 590)
        Me.ActionsGroup.TabIndex = 3
        Me.ActionsGroup.TabStop = False
        Me.ActionsGroup.Text = "サイト"
        '
        'dgvGraf2
        '
        Me.ActionsGrid.AllowUserToAddRows = False
        Me.ActionsGrid.AllowUserToDeleteRows = False
        Me.ActionsGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ActionsGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ArchiveDateColumn, Me.ArchiveSizeColumn, Me.SelectionColumn, Me.NameColumn2, Me.ValueColumn})
        Me.ActionsGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ActionsGrid.Location = New System.Drawing.Point(3, 15)
        Me.ActionsGrid.MultiSelect = False
        Me.ActionsGrid.Name = "dgvGraf2"
        Me.ActionsGrid.RowHeadersVisible = False
        Me.ActionsGrid.RowHeadersWidth = 30
        Me.ActionsGrid.RowTemplate.Height = 21
        Me.ActionsGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ActionsGrid.Size = New System.Drawing.Size(365, 572)
        Me.ActionsGrid.TabIndex = 1
        '
        'DataGridViewTextBoxColumn7
        '
        Me.ArchiveDateColumn.HeaderText = "ID"
        Me.ArchiveDateColumn.Name = "DataGridViewTextBoxColumn7"
        Me.ArchiveDateColumn.ReadOnly = True
        Me.ArchiveDateColumn.Visible = False
        Me.ArchiveDateColumn.Width = 30
        '
        'ID2
        '
        Me.ArchiveSizeColumn.HeaderText = "ID2"
        Me.ArchiveSizeColumn.Name = "ID2"
        Me.ArchiveSizeColumn.Visible = False
        '
        'chkSelect
        '
        Me.SelectionColumn.HeaderText = "選択"
        Me.SelectionColumn.Name = "chkSelect"
        Me.SelectionColumn.Width = 40
        '
        'DataGridViewTextBoxColumn8
        '
        Me.NameColumn2.HeaderText = "サイト名"
        Me.NameColumn2.Name = "DataGridViewTextBoxColumn8"
        Me.NameColumn2.ReadOnly = True
        Me.NameColumn2.Width = 150
        '
        'キーワード
        '
        Me.ValueColumn.HeaderText = "キーワード"
        Me.ValueColumn.Name = "キーワード"
        Me.ValueColumn.Width = 150
        '
        'Panel11
        '
        Me.ThirdPanel.Controls.Add(Me.TotalLabel)
        Me.ThirdPanel.Controls.Add(Me.FourthLabel)
        Me.ThirdPanel.Controls.Add(Me.DateLabel)
        Me.ThirdPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.ThirdPanel.Location = New System.Drawing.Point(0, 0)
        Me.ThirdPanel.Name = "Panel11"
        Me.ThirdPanel.Size = New System.Drawing.Size(371, 74)
        Me.ThirdPanel.TabIndex = 20
        '
        'Label14
        '
        Me.TotalLabel.BackColor = System.Drawing.Color.Transparent
        Me.TotalLabel.Location = New System.Drawing.Point(3, 20)
        Me.TotalLabel.Name = "Label14"
        Me.TotalLabel.Size = New System.Drawing.Size(348, 20)
        Me.TotalLabel.TabIndex = 18
        Me.TotalLabel.Text = "ライバルサイトとの比較等にお使いください。"
        '
        'Label19
        '
        Me.FourthLabel.BackColor = System.Drawing.Color.Transparent
        Me.FourthLabel.Location = New System.Drawing.Point(3, 40)
        Me.FourthLabel.Name = "Label19"
        Me.FourthLabel.Size = New System.Drawing.Size(313, 20)
        Me.FourthLabel.TabIndex = 19
        Me.FourthLabel.Text = "100以下の順位・測定値がない場合は全て100で表示されます。"
        '
        'Label13
        '
        Me.DateLabel.BackColor = System.Drawing.Color.Transparent
        Me.DateLabel.Location = New System.Drawing.Point(3, 3)
        Me.DateLabel.Name = "Label13"
        Me.DateLabel.Size = New System.Drawing.Size(348, 20)
        Me.DateLabel.TabIndex = 17
        Me.DateLabel.Text = "選択した複数のキーワードの検索順位履歴を表示することができます。"
        '
        'gbGraf2
        '
        Me.FilterGroup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FilterGroup.Location = New System.Drawing.Point(0, 68)
        Me.FilterGroup.Name = "gbGraf2"
        Me.FilterGroup.Size = New System.Drawing.Size(589, 596)
        Me.FilterGroup.TabIndex = 8
        Me.FilterGroup.TabStop = False
        Me.FilterGroup.Text = "グラフ"
        '
        'Panel5
        '
        Me.ToolbarPanel.Controls.Add(Me.FourthButton)
        Me.ToolbarPanel.Controls.Add(Me.FirstRadioButton)
        Me.ToolbarPanel.Controls.Add(Me.SecondRadioButton)
        Me.ToolbarPanel.Controls.Add(Me.AllRadio)
        Me.ToolbarPanel.Controls.Add(Me.ReadOnlyCheckBox)
        Me.ToolbarPanel.Controls.Add(Me.FormatRadio)
        Me.ToolbarPanel.Controls.Add(Me.PrimaryRadio)
        Me.ToolbarPanel.Controls.Add(Me.SecondaryRadio)
        Me.ToolbarPanel.Controls.Add(Me.SearchButton)
        Me.ToolbarPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.ToolbarPanel.Location = New System.Drawing.Point(0, 0)
        Me.ToolbarPanel.Name = "Panel5"
        Me.ToolbarPanel.Size = New System.Drawing.Size(589, 68)
        Me.ToolbarPanel.TabIndex = 0
        '
        'btnPrint2
        '
        Me.FourthButton.Location = New System.Drawing.Point(509, 4)
        Me.FourthButton.Name = "btnPrint2"
        Me.FourthButton.Size = New System.Drawing.Size(75, 56)
        Me.FourthButton.TabIndex = 10
        Me.FourthButton.Text = "印刷"
        Me.FourthButton.UseVisualStyleBackColor = True
        '
        'rbYahooMob
        '
        Me.FirstRadioButton.AutoSize = True
        Me.FirstRadioButton.Location = New System.Drawing.Point(119, 38)
        Me.FirstRadioButton.Name = "rbYahooMob"
        Me.FirstRadioButton.Size = New System.Drawing.Size(87, 16)
        Me.FirstRadioButton.TabIndex = 8
        Me.FirstRadioButton.Text = "Yahooﾓﾊﾞｲﾙ"
        Me.FirstRadioButton.UseVisualStyleBackColor = True
        Me.FirstRadioButton.Visible = False
        '
        'rbGoogleMob
        '
        Me.SecondRadioButton.AutoSize = True
        Me.SecondRadioButton.Location = New System.Drawing.Point(22, 39)
        Me.SecondRadioButton.Name = "rbGoogleMob"
        Me.SecondRadioButton.Size = New System.Drawing.Size(91, 16)
        Me.SecondRadioButton.TabIndex = 7
        Me.SecondRadioButton.Text = "Googleﾓﾊﾞｲﾙ"
        Me.SecondRadioButton.UseVisualStyleBackColor = True
        '
        'rbBaidu
        '
        Me.AllRadio.AutoSize = True
        Me.AllRadio.Location = New System.Drawing.Point(198, 18)
        Me.AllRadio.Name = "rbBaidu"
        Me.AllRadio.Size = New System.Drawing.Size(52, 16)
        Me.AllRadio.TabIndex = 6
        Me.AllRadio.Text = "Baidu"
        Me.AllRadio.UseVisualStyleBackColor = True
        '
        'chkNewWindow2
        '
        Me.ReadOnlyCheckBox.AutoSize = True
        Me.ReadOnlyCheckBox.Location = New System.Drawing.Point(273, 17)
        Me.ReadOnlyCheckBox.Name = "chkNewWindow2"
        Me.ReadOnlyCheckBox.Size = New System.Drawing.Size(132, 16)
        Me.ReadOnlyCheckBox.TabIndex = 5
        Me.ReadOnlyCheckBox.Text = "新しいウィンドウで表示"
        Me.ReadOnlyCheckBox.UseVisualStyleBackColor = True
        '
        'rbBing
        '
        Me.FormatRadio.AutoSize = True
        Me.FormatRadio.Location = New System.Drawing.Point(146, 17)
        Me.FormatRadio.Name = "rbBing"
        Me.FormatRadio.Size = New System.Drawing.Size(46, 16)
        Me.FormatRadio.TabIndex = 4
        Me.FormatRadio.Text = "Bing"
        Me.FormatRadio.UseVisualStyleBackColor = True
        '
        'rbYahoo
        '
        Me.PrimaryRadio.AutoSize = True
        Me.PrimaryRadio.Location = New System.Drawing.Point(86, 17)
        Me.PrimaryRadio.Name = "rbYahoo"
        Me.PrimaryRadio.Size = New System.Drawing.Size(54, 16)
        Me.PrimaryRadio.TabIndex = 3
        Me.PrimaryRadio.Text = "Yahoo"
        Me.PrimaryRadio.UseVisualStyleBackColor = True
        '
        'rbGoogle
        '
        Me.SecondaryRadio.AutoSize = True
        Me.SecondaryRadio.Checked = True
        Me.SecondaryRadio.Location = New System.Drawing.Point(22, 17)
        Me.SecondaryRadio.Name = "rbGoogle"
        Me.SecondaryRadio.Size = New System.Drawing.Size(58, 16)
        Me.SecondaryRadio.TabIndex = 2
        Me.SecondaryRadio.TabStop = True
        Me.SecondaryRadio.Text = "Google"
        Me.SecondaryRadio.UseVisualStyleBackColor = True
        '
        'btnGraf2
        '
        Me.SearchButton.Location = New System.Drawing.Point(411, 4)
        Me.SearchButton.Name = "btnGraf2"
        Me.SearchButton.Size = New System.Drawing.Size(92, 56)
        Me.SearchButton.TabIndex = 1
        Me.SearchButton.Text = "検索キーワードグラフ表示"
        Me.SearchButton.UseVisualStyleBackColor = True
        '
        'tbRankBack
        '
        Me.LogTab.Controls.Add(Me.ToolsGroup)
        Me.LogTab.Controls.Add(Me.HistoryGroup)
        Me.LogTab.Location = New System.Drawing.Point(4, 21)
        Me.LogTab.Name = "tbRankBack"
        Me.LogTab.Size = New System.Drawing.Size(976, 670)
        Me.LogTab.TabIndex = 2
        Me.LogTab.Text = "ページランク・バックリンク"
        Me.LogTab.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.ToolsGroup.Controls.Add(Me.ToolsGrid)
        Me.ToolsGroup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolsGroup.Location = New System.Drawing.Point(0, 59)
        Me.ToolsGroup.Name = "GroupBox7"
        Me.ToolsGroup.Size = New System.Drawing.Size(976, 611)
        Me.ToolsGroup.TabIndex = 2
        Me.ToolsGroup.TabStop = False
        '
        'dgvURL
        '
        Me.ToolsGrid.AllowUserToAddRows = False
        Me.ToolsGrid.AllowUserToDeleteRows = False
        Me.ToolsGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ToolsGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ToolIdColumn, Me.ToolNameColumn, Me.ToolStateColumn, Me.ToolOwnerColumn, Me.ToolNoteColumn})
        Me.ToolsGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolsGrid.Location = New System.Drawing.Point(3, 15)
        Me.ToolsGrid.MultiSelect = False
        Me.ToolsGrid.Name = "dgvURL"
        Me.ToolsGrid.RowHeadersVisible = False
        Me.ToolsGrid.RowTemplate.Height = 21
        Me.ToolsGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ToolsGrid.Size = New System.Drawing.Size(970, 593)
        Me.ToolsGrid.TabIndex = 1
        '
        'サイト名
        '
        Me.ToolIdColumn.HeaderText = "サイト名"
        Me.ToolIdColumn.Name = "サイト名"
        Me.ToolIdColumn.Width = 250
        '
        'DataGridViewTextBoxColumn6
        '
        Me.ToolNameColumn.HeaderText = "URL"
        Me.ToolNameColumn.Name = "DataGridViewTextBoxColumn6"
        Me.ToolNameColumn.Width = 300
        '
        'PageRank
        '
        Me.ToolStateColumn.HeaderText = "PageRank"
        Me.ToolStateColumn.Name = "PageRank"
        Me.ToolStateColumn.ReadOnly = True
        Me.ToolStateColumn.Width = 70
        '
        'GoogleLink
        '
        Me.ToolOwnerColumn.HeaderText = "GoogleLink"
        Me.ToolOwnerColumn.Name = "GoogleLink"
        Me.ToolOwnerColumn.ReadOnly = True
        Me.ToolOwnerColumn.Width = 70
        '
        'YahooLink
        '
        Me.ToolNoteColumn.HeaderText = "YahooLink"
        Me.ToolNoteColumn.Name = "YahooLink"
        Me.ToolNoteColumn.ReadOnly = True
        Me.ToolNoteColumn.Width = 70
        '
        'GroupBox6
        '
        Me.HistoryGroup.Controls.Add(Me.HintLabel)
        Me.HistoryGroup.Controls.Add(Me.RunButton)
        Me.HistoryGroup.Dock = System.Windows.Forms.DockStyle.Top
        Me.HistoryGroup.Location = New System.Drawing.Point(0, 0)
        Me.HistoryGroup.Name = "GroupBox6"
        Me.HistoryGroup.Size = New System.Drawing.Size(976, 59)
        Me.HistoryGroup.TabIndex = 1
        Me.HistoryGroup.TabStop = False
        '
        'Label11
        '
        Me.HintLabel.BackColor = System.Drawing.Color.Transparent
        Me.HintLabel.Location = New System.Drawing.Point(6, 12)
        Me.HintLabel.Name = "Label11"
        Me.HintLabel.Size = New System.Drawing.Size(459, 20)
        Me.HintLabel.TabIndex = 16
        Me.HintLabel.Text = "登録サイトのGoogleページランク、Google・Yahooのバックリンクを表示します。"
        '
        'btnRank
        '
        Me.RunButton.Location = New System.Drawing.Point(563, 12)
        Me.RunButton.Name = "btnRank"
        Me.RunButton.Size = New System.Drawing.Size(407, 41)
        Me.RunButton.TabIndex = 0
        Me.RunButton.Text = "チェック実行"
        Me.RunButton.UseVisualStyleBackColor = True
        '
        'tbKeyword
        '
        Me.HelpTab.Controls.Add(Me.MainSplitter2)
        Me.HelpTab.Location = New System.Drawing.Point(4, 21)
        Me.HelpTab.Name = "tbKeyword"
        Me.HelpTab.Size = New System.Drawing.Size(976, 670)
        Me.HelpTab.TabIndex = 3
        Me.HelpTab.Text = "キーワード候補検索"
        Me.HelpTab.UseVisualStyleBackColor = True
        '
        'SplitContainer3
        '
        Me.MainSplitter2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainSplitter2.Location = New System.Drawing.Point(0, 0)
        Me.MainSplitter2.Name = "SplitContainer3"
        '
        'SplitContainer3.Panel1
        '
        Me.MainSplitter2.Panel1.Controls.Add(Me.DetailsGroup2)
        '
        'SplitContainer3.Panel2
        '
        Me.MainSplitter2.Panel2.Controls.Add(Me.OptionsGroup)
        Me.MainSplitter2.Panel2.Controls.Add(Me.BodyPanel)
        Me.MainSplitter2.Size = New System.Drawing.Size(976, 670)
        Me.MainSplitter2.SplitterDistance = 311
        Me.MainSplitter2.SplitterWidth = 10
        Me.MainSplitter2.TabIndex = 0
        '
        'GroupBox9
        '
        Me.DetailsGroup2.Controls.Add(Me.ResultsGrid)
        Me.DetailsGroup2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DetailsGroup2.Location = New System.Drawing.Point(0, 0)
        Me.DetailsGroup2.Name = "GroupBox9"
        Me.DetailsGroup2.Size = New System.Drawing.Size(311, 670)
        Me.DetailsGroup2.TabIndex = 0
        Me.DetailsGroup2.TabStop = False
        Me.DetailsGroup2.Text = "検索履歴"
        '
        'dgvRireki
        '
        Me.ResultsGrid.AllowUserToAddRows = False
        Me.ResultsGrid.AllowUserToDeleteRows = False
        Me.ResultsGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ResultsGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.KeyColumn})
        Me.ResultsGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ResultsGrid.Location = New System.Drawing.Point(3, 15)
        Me.ResultsGrid.MultiSelect = False
        Me.ResultsGrid.Name = "dgvRireki"
        Me.ResultsGrid.RowHeadersVisible = False
        Me.ResultsGrid.RowHeadersWidth = 30
        Me.ResultsGrid.RowTemplate.Height = 21
        Me.ResultsGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ResultsGrid.Size = New System.Drawing.Size(305, 652)
        Me.ResultsGrid.TabIndex = 3
        '
        'DataGridViewTextBoxColumn11
        '
        Me.KeyColumn.HeaderText = "検索キーワード"
        Me.KeyColumn.Name = "DataGridViewTextBoxColumn11"
        Me.KeyColumn.ReadOnly = True
        Me.KeyColumn.Width = 200
        '
        'GroupBox10
        '
        Me.OptionsGroup.Controls.Add(Me.HistoryGrid)
        Me.OptionsGroup.Controls.Add(Me.HelpBrowser)
        Me.OptionsGroup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.OptionsGroup.Location = New System.Drawing.Point(0, 52)
        Me.OptionsGroup.Name = "GroupBox10"
        Me.OptionsGroup.Size = New System.Drawing.Size(655, 618)
        Me.OptionsGroup.TabIndex = 1
        Me.OptionsGroup.TabStop = False
        Me.OptionsGroup.Text = "キーワード候補一覧"
        '
        'dgvKanrenWord
        '
        Me.HistoryGrid.AllowUserToAddRows = False
        Me.HistoryGrid.AllowUserToDeleteRows = False
        Me.HistoryGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.HistoryGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DescriptionColumn, Me.AmountColumn})
        Me.HistoryGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HistoryGrid.Location = New System.Drawing.Point(3, 15)
        Me.HistoryGrid.MultiSelect = False
        Me.HistoryGrid.Name = "dgvKanrenWord"
        Me.HistoryGrid.RowHeadersVisible = False
        Me.HistoryGrid.RowHeadersWidth = 30
        Me.HistoryGrid.RowTemplate.Height = 21
        Me.HistoryGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.HistoryGrid.Size = New System.Drawing.Size(649, 600)
        Me.HistoryGrid.TabIndex = 4
        '
        'No
        '
        Me.DescriptionColumn.HeaderText = "No"
        Me.DescriptionColumn.Name = "No"
        Me.DescriptionColumn.Width = 40
        '
        'DataGridViewTextBoxColumn14
        '
        Me.AmountColumn.HeaderText = "関連キーワード"
        Me.AmountColumn.Name = "DataGridViewTextBoxColumn14"
        Me.AmountColumn.Width = 200
        '
        'webKeyWord
        '
        Me.HelpBrowser.Location = New System.Drawing.Point(494, 43)
        Me.HelpBrowser.MinimumSize = New System.Drawing.Size(20, 20)
        Me.HelpBrowser.Name = "webKeyWord"
        Me.HelpBrowser.Size = New System.Drawing.Size(75, 66)
        Me.HelpBrowser.TabIndex = 5
        '
        'Panel6
        '
        Me.BodyPanel.Controls.Add(Me.CountLabel)
        Me.BodyPanel.Controls.Add(Me.CancelButton)
        Me.BodyPanel.Controls.Add(Me.PathTextBox2)
        Me.BodyPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.BodyPanel.Location = New System.Drawing.Point(0, 0)
        Me.BodyPanel.Name = "Panel6"
        Me.BodyPanel.Size = New System.Drawing.Size(655, 52)
        Me.BodyPanel.TabIndex = 0
        '
        'Label12
        '
        Me.CountLabel.BackColor = System.Drawing.Color.Transparent
        Me.CountLabel.Location = New System.Drawing.Point(3, 15)
        Me.CountLabel.Name = "Label12"
        Me.CountLabel.Size = New System.Drawing.Size(245, 20)
        Me.CountLabel.TabIndex = 17
        Me.CountLabel.Text = "指定したキーワードの候補一覧を表示します。"
        '
        'btnSearchWord
        '
        Me.CancelButton.Location = New System.Drawing.Point(576, 13)
        Me.CancelButton.Name = "btnSearchWord"
        Me.CancelButton.Size = New System.Drawing.Size(75, 23)
        Me.CancelButton.TabIndex = 1
        Me.CancelButton.Text = "検索"
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'txtKeyWord
        '
        Me.PathTextBox2.Location = New System.Drawing.Point(295, 15)
        Me.PathTextBox2.Name = "txtKeyWord"
        Me.PathTextBox2.Size = New System.Drawing.Size(275, 19)
        Me.PathTextBox2.TabIndex = 0
        '
        'tbKeyPar
        '
        Me.ReportsTab2.Controls.Add(Me.HeaderPanel)
        Me.ReportsTab2.Controls.Add(Me.MainPanel)
        Me.ReportsTab2.Controls.Add(Me.SecondaryPanel)
        Me.ReportsTab2.Controls.Add(Me.LeftPanel)
        Me.ReportsTab2.Location = New System.Drawing.Point(4, 21)
        Me.ReportsTab2.Name = "tbKeyPar"
        Me.ReportsTab2.Size = New System.Drawing.Size(976, 670)
        Me.ReportsTab2.TabIndex = 6
        Me.ReportsTab2.Text = "キーワード出現率"
        Me.ReportsTab2.UseVisualStyleBackColor = True
        '
        'Panel9
        '
        Me.HeaderPanel.Controls.Add(Me.SaveButton)
        Me.HeaderPanel.Controls.Add(Me.PrintButton)
        Me.HeaderPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HeaderPanel.Location = New System.Drawing.Point(450, 140)
        Me.HeaderPanel.Name = "Panel9"
        Me.HeaderPanel.Size = New System.Drawing.Size(76, 530)
        Me.HeaderPanel.TabIndex = 14
        '
        'btnhidari
        '
        Me.SaveButton.Dock = System.Windows.Forms.DockStyle.Top
        Me.SaveButton.Location = New System.Drawing.Point(0, 36)
        Me.SaveButton.Name = "btnhidari"
        Me.SaveButton.Size = New System.Drawing.Size(76, 36)
        Me.SaveButton.TabIndex = 1
        Me.SaveButton.Text = "<<"
        Me.SaveButton.UseVisualStyleBackColor = True
        '
        'btnmigi
        '
        Me.PrintButton.Dock = System.Windows.Forms.DockStyle.Top
        Me.PrintButton.Location = New System.Drawing.Point(0, 0)
        Me.PrintButton.Name = "btnmigi"
        Me.PrintButton.Size = New System.Drawing.Size(76, 36)
        Me.PrintButton.TabIndex = 0
        Me.PrintButton.Text = ">>"
        Me.PrintButton.UseVisualStyleBackColor = True
        '
        'Panel10
        '
        Me.MainPanel.Controls.Add(Me.MainTabControl)
        Me.MainPanel.Dock = System.Windows.Forms.DockStyle.Right
        Me.MainPanel.Location = New System.Drawing.Point(526, 140)
        Me.MainPanel.Name = "Panel10"
        Me.MainPanel.Size = New System.Drawing.Size(450, 530)
        Me.MainPanel.TabIndex = 15
        '
        'tbkeypar2
        '
        Me.MainTabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainTabControl.Location = New System.Drawing.Point(0, 0)
        Me.MainTabControl.Name = "tbkeypar2"
        Me.MainTabControl.SelectedIndex = 0
        Me.MainTabControl.Size = New System.Drawing.Size(450, 530)
        Me.MainTabControl.TabIndex = 1
        '
        'Panel8
        '
        Me.SecondaryPanel.Controls.Add(Me.SubTabControl)
        Me.SecondaryPanel.Dock = System.Windows.Forms.DockStyle.Left
        Me.SecondaryPanel.Location = New System.Drawing.Point(0, 140)
        Me.SecondaryPanel.Name = "Panel8"
        Me.SecondaryPanel.Size = New System.Drawing.Size(450, 530)
        Me.SecondaryPanel.TabIndex = 13
        '
        'tbkeypar1
        '
        Me.SubTabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SubTabControl.Location = New System.Drawing.Point(0, 0)
        Me.SubTabControl.Name = "tbkeypar1"
        Me.SubTabControl.SelectedIndex = 0
        Me.SubTabControl.Size = New System.Drawing.Size(450, 530)
        Me.SubTabControl.TabIndex = 0
        '
        'Panel7
        '
        Me.LeftPanel.Controls.Add(Me.SecondLabel)
        Me.LeftPanel.Controls.Add(Me.ThirdLabel)
        Me.LeftPanel.Controls.Add(Me.FirstButton)
        Me.LeftPanel.Controls.Add(Me.SecondButton)
        Me.LeftPanel.Controls.Add(Me.FifthCheckBox)
        Me.LeftPanel.Controls.Add(Me.SixthCheckBox)
        Me.LeftPanel.Controls.Add(Me.SeventhCheckBox)
        Me.LeftPanel.Controls.Add(Me.EighthCheckBox)
        Me.LeftPanel.Controls.Add(Me.NinthCheckBox)
        Me.LeftPanel.Controls.Add(Me.TenthCheckBox)
        Me.LeftPanel.Controls.Add(Me.EleventhCheckBox)
        Me.LeftPanel.Controls.Add(Me.TwelfthCheckBox)
        Me.LeftPanel.Controls.Add(Me.ThirteenthCheckBox)
        Me.LeftPanel.Controls.Add(Me.FirstCheckBox)
        Me.LeftPanel.Controls.Add(Me.SecondCheckBox)
        Me.LeftPanel.Controls.Add(Me.ThirdCheckBox)
        Me.LeftPanel.Controls.Add(Me.FirstLabel)
        Me.LeftPanel.Controls.Add(Me.FourthCheckBox)
        Me.LeftPanel.Controls.Add(Me.ValueLabel)
        Me.LeftPanel.Controls.Add(Me.CommentTextBox)
        Me.LeftPanel.Controls.Add(Me.BrowseButton)
        Me.LeftPanel.Controls.Add(Me.DeleteButton)
        Me.LeftPanel.Controls.Add(Me.BrowserView)
        Me.LeftPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.LeftPanel.Location = New System.Drawing.Point(0, 0)
        Me.LeftPanel.Name = "Panel7"
        Me.LeftPanel.Size = New System.Drawing.Size(976, 140)
        Me.LeftPanel.TabIndex = 12
        '
        'Label18
        '
        Me.SecondLabel.BackColor = System.Drawing.Color.Transparent
        Me.SecondLabel.Location = New System.Drawing.Point(4, 114)
        Me.SecondLabel.Name = "Label18"
        Me.SecondLabel.Size = New System.Drawing.Size(662, 20)
        Me.SecondLabel.TabIndex = 29
        Me.SecondLabel.Text = "検索結果が左側にタブで表示されます。タブを左右に移動でき、比較等に使用できます。"
        '
        'Label17
        '
        Me.ThirdLabel.BackColor = System.Drawing.Color.Transparent
        Me.ThirdLabel.Location = New System.Drawing.Point(4, 94)
        Me.ThirdLabel.Name = "Label17"
        Me.ThirdLabel.Size = New System.Drawing.Size(605, 20)
        Me.ThirdLabel.TabIndex = 28
        Me.ThirdLabel.Text = "サイト、またはローカルファイルのキーワード出現率を調べることができます。タイトルに含まれるキーワードは青色で表示されます。"
        '
        'btnChkDel
        '
        Me.FirstButton.Location = New System.Drawing.Point(897, 60)
        Me.FirstButton.Name = "btnChkDel"
        Me.FirstButton.Size = New System.Drawing.Size(75, 23)
        Me.FirstButton.TabIndex = 27
        Me.FirstButton.Text = "全てはずす"
        Me.FirstButton.UseVisualStyleBackColor = True
        '
        'btnChkAll
        '
        Me.SecondButton.Location = New System.Drawing.Point(816, 60)
        Me.SecondButton.Name = "btnChkAll"
        Me.SecondButton.Size = New System.Drawing.Size(75, 23)
        Me.SecondButton.TabIndex = 26
        Me.SecondButton.Text = "全て選択"
        Me.SecondButton.UseVisualStyleBackColor = True
        '
        'CheckBox13
        '
        Me.FifthCheckBox.AutoSize = True
        Me.FifthCheckBox.Location = New System.Drawing.Point(549, 64)
        Me.FifthCheckBox.Name = "CheckBox13"
        Me.FifthCheckBox.Size = New System.Drawing.Size(57, 16)
        Me.FifthCheckBox.TabIndex = 24
        Me.FifthCheckBox.Text = "フィラー"
        Me.FifthCheckBox.UseVisualStyleBackColor = True
        '
        'CheckBox12
        '
        Me.SixthCheckBox.AutoSize = True
        Me.SixthCheckBox.Location = New System.Drawing.Point(464, 64)
        Me.SixthCheckBox.Name = "CheckBox12"
        Me.SixthCheckBox.Size = New System.Drawing.Size(60, 16)
        Me.SixthCheckBox.TabIndex = 23
        Me.SixthCheckBox.Text = "感動詞"
        Me.SixthCheckBox.UseVisualStyleBackColor = True
        '
        'CheckBox11
        '
        Me.SeventhCheckBox.AutoSize = True
        Me.SeventhCheckBox.Location = New System.Drawing.Point(369, 64)
        Me.SeventhCheckBox.Name = "CheckBox11"
        Me.SeventhCheckBox.Size = New System.Drawing.Size(55, 16)
        Me.SeventhCheckBox.TabIndex = 22
        Me.SeventhCheckBox.Text = "その他"
        Me.SeventhCheckBox.UseVisualStyleBackColor = True
        '
        'CheckBox10
        '
        Me.EighthCheckBox.AutoSize = True
        Me.EighthCheckBox.Location = New System.Drawing.Point(290, 64)
        Me.EighthCheckBox.Name = "CheckBox10"
        Me.EighthCheckBox.Size = New System.Drawing.Size(60, 16)
        Me.EighthCheckBox.TabIndex = 21
        Me.EighthCheckBox.Text = "連体詞"
        Me.EighthCheckBox.UseVisualStyleBackColor = True
        '
        'CheckBox9
        '
        Me.NinthCheckBox.AutoSize = True
        Me.NinthCheckBox.Location = New System.Drawing.Point(184, 64)
        Me.NinthCheckBox.Name = "CheckBox9"
        Me.NinthCheckBox.Size = New System.Drawing.Size(60, 16)
        Me.NinthCheckBox.TabIndex = 20
        Me.NinthCheckBox.Text = "接続詞"
        Me.NinthCheckBox.UseVisualStyleBackColor = True
        '
        'CheckBox8
        '
        Me.TenthCheckBox.AutoSize = True
        Me.TenthCheckBox.Location = New System.Drawing.Point(111, 64)
        Me.TenthCheckBox.Name = "CheckBox8"
        Me.TenthCheckBox.Size = New System.Drawing.Size(60, 16)
        Me.TenthCheckBox.TabIndex = 19
        Me.TenthCheckBox.Text = "接頭詞"
        Me.TenthCheckBox.UseVisualStyleBackColor = True
        '
        'CheckBox7
        '
        Me.EleventhCheckBox.AutoSize = True
        Me.EleventhCheckBox.Location = New System.Drawing.Point(643, 42)
        Me.EleventhCheckBox.Name = "CheckBox7"
        Me.EleventhCheckBox.Size = New System.Drawing.Size(48, 16)
        Me.EleventhCheckBox.TabIndex = 18
        Me.EleventhCheckBox.Text = "記号"
        Me.EleventhCheckBox.UseVisualStyleBackColor = True
        '
        'CheckBox6
        '
        Me.TwelfthCheckBox.AutoSize = True
        Me.TwelfthCheckBox.Location = New System.Drawing.Point(549, 42)
        Me.TwelfthCheckBox.Name = "CheckBox6"
        Me.TwelfthCheckBox.Size = New System.Drawing.Size(60, 16)
        Me.TwelfthCheckBox.TabIndex = 17
        Me.TwelfthCheckBox.Text = "助動詞"
        Me.TwelfthCheckBox.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        Me.ThirteenthCheckBox.AutoSize = True
        Me.ThirteenthCheckBox.Location = New System.Drawing.Point(464, 42)
        Me.ThirteenthCheckBox.Name = "CheckBox5"
        Me.ThirteenthCheckBox.Size = New System.Drawing.Size(48, 16)
        Me.ThirteenthCheckBox.TabIndex = 16
        Me.ThirteenthCheckBox.Text = "動詞"
        Me.ThirteenthCheckBox.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.FirstCheckBox.AutoSize = True
        Me.FirstCheckBox.Location = New System.Drawing.Point(369, 42)
        Me.FirstCheckBox.Name = "CheckBox4"
        Me.FirstCheckBox.Size = New System.Drawing.Size(48, 16)
        Me.FirstCheckBox.TabIndex = 15
        Me.FirstCheckBox.Text = "副詞"
        Me.FirstCheckBox.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.SecondCheckBox.AutoSize = True
        Me.SecondCheckBox.Location = New System.Drawing.Point(290, 42)
        Me.SecondCheckBox.Name = "CheckBox3"
        Me.SecondCheckBox.Size = New System.Drawing.Size(48, 16)
        Me.SecondCheckBox.TabIndex = 14
        Me.SecondCheckBox.Text = "助詞"
        Me.SecondCheckBox.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.ThirdCheckBox.AutoSize = True
        Me.ThirdCheckBox.Location = New System.Drawing.Point(184, 42)
        Me.ThirdCheckBox.Name = "CheckBox2"
        Me.ThirdCheckBox.Size = New System.Drawing.Size(60, 16)
        Me.ThirdCheckBox.TabIndex = 13
        Me.ThirdCheckBox.Text = "形容詞"
        Me.ThirdCheckBox.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.FirstLabel.BackColor = System.Drawing.Color.RoyalBlue
        Me.FirstLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FirstLabel.ForeColor = System.Drawing.Color.White
        Me.FirstLabel.Location = New System.Drawing.Point(4, 38)
        Me.FirstLabel.Name = "Label16"
        Me.FirstLabel.Size = New System.Drawing.Size(101, 23)
        Me.FirstLabel.TabIndex = 12
        Me.FirstLabel.Text = "抽出品詞"
        Me.FirstLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox1
        '
        Me.FourthCheckBox.AutoSize = True
        Me.FourthCheckBox.Checked = True
        Me.FourthCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.FourthCheckBox.Location = New System.Drawing.Point(111, 42)
        Me.FourthCheckBox.Name = "CheckBox1"
        Me.FourthCheckBox.Size = New System.Drawing.Size(48, 16)
        Me.FourthCheckBox.TabIndex = 11
        Me.FourthCheckBox.Text = "名詞"
        Me.FourthCheckBox.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.ValueLabel.BackColor = System.Drawing.Color.RoyalBlue
        Me.ValueLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ValueLabel.ForeColor = System.Drawing.Color.White
        Me.ValueLabel.Location = New System.Drawing.Point(4, 9)
        Me.ValueLabel.Name = "Label15"
        Me.ValueLabel.Size = New System.Drawing.Size(101, 23)
        Me.ValueLabel.TabIndex = 9
        Me.ValueLabel.Text = "URL or ファイル"
        Me.ValueLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtUrlfile
        '
        Me.CommentTextBox.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CommentTextBox.Location = New System.Drawing.Point(111, 10)
        Me.CommentTextBox.Name = "txtUrlfile"
        Me.CommentTextBox.Size = New System.Drawing.Size(699, 22)
        Me.CommentTextBox.TabIndex = 8
        '
        'btnKeyper
        '
        Me.BrowseButton.Location = New System.Drawing.Point(897, 11)
        Me.BrowseButton.Name = "btnKeyper"
        Me.BrowseButton.Size = New System.Drawing.Size(75, 23)
        Me.BrowseButton.TabIndex = 10
        Me.BrowseButton.Text = "実行"
        Me.BrowseButton.UseVisualStyleBackColor = True
        '
        'btnSelectFile
        '
        Me.DeleteButton.Location = New System.Drawing.Point(816, 11)
        Me.DeleteButton.Name = "btnSelectFile"
        Me.DeleteButton.Size = New System.Drawing.Size(75, 23)
        Me.DeleteButton.TabIndex = 0
        Me.DeleteButton.Text = "ファイル選択"
        Me.DeleteButton.UseVisualStyleBackColor = True
        '
        'wbKeypar
        '
        Me.BrowserView.Location = New System.Drawing.Point(677, 12)
        Me.BrowserView.MinimumSize = New System.Drawing.Size(20, 20)
        Me.BrowserView.Name = "wbKeypar"
        Me.BrowserView.Size = New System.Drawing.Size(73, 20)
        Me.BrowserView.TabIndex = 25
        '
        'tbCSV
        '
        Me.GeneralTab2.Controls.Add(Me.ColumnsGroup)
        Me.GeneralTab2.Controls.Add(Me.SortGroup)
        Me.GeneralTab2.Location = New System.Drawing.Point(4, 21)
        Me.GeneralTab2.Name = "tbCSV"
        Me.GeneralTab2.Padding = New System.Windows.Forms.Padding(3)
        Me.GeneralTab2.Size = New System.Drawing.Size(976, 670)
        Me.GeneralTab2.TabIndex = 5
        Me.GeneralTab2.Text = "履歴CSV出力"
        Me.GeneralTab2.UseVisualStyleBackColor = True
        '
        'GroupBox14
        '
        Me.ColumnsGroup.Controls.Add(Me.ActiveCheckBox)
        Me.ColumnsGroup.Controls.Add(Me.SearchTextBox)
        Me.ColumnsGroup.Controls.Add(Me.CloseButton)
        Me.ColumnsGroup.Controls.Add(Me.StartCalendar)
        Me.ColumnsGroup.Controls.Add(Me.EndCalendar)
        Me.ColumnsGroup.Controls.Add(Me.FilterTextBox)
        Me.ColumnsGroup.Controls.Add(Me.FilterLabel)
        Me.ColumnsGroup.Controls.Add(Me.NameTextBox2)
        Me.ColumnsGroup.Controls.Add(Me.NameLabel2)
        Me.ColumnsGroup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ColumnsGroup.Location = New System.Drawing.Point(459, 3)
        Me.ColumnsGroup.Name = "GroupBox14"
        Me.ColumnsGroup.Size = New System.Drawing.Size(514, 664)
        Me.ColumnsGroup.TabIndex = 5
        Me.ColumnsGroup.TabStop = False
        Me.ColumnsGroup.Text = "出力設定"
        '
        'ckCSVDay
        '
        Me.ActiveCheckBox.AutoSize = True
        Me.ActiveCheckBox.Location = New System.Drawing.Point(120, 224)
        Me.ActiveCheckBox.Name = "ckCSVDay"
        Me.ActiveCheckBox.Size = New System.Drawing.Size(189, 16)
        Me.ActiveCheckBox.TabIndex = 12
        Me.ActiveCheckBox.Text = "検索履歴がある日付のみ出力する"
        Me.ActiveCheckBox.UseVisualStyleBackColor = True
        '
        'txtCSVS
        '
        Me.SearchTextBox.Location = New System.Drawing.Point(18, 258)
        Me.SearchTextBox.Multiline = True
        Me.SearchTextBox.Name = "txtCSVS"
        Me.SearchTextBox.Size = New System.Drawing.Size(405, 84)
        Me.SearchTextBox.TabIndex = 11
        Me.SearchTextBox.Text = "CSVの出力項目は、"
        '
        'btnRirekiCSV
        '
        Me.CloseButton.Location = New System.Drawing.Point(18, 364)
        Me.CloseButton.Name = "btnRirekiCSV"
        Me.CloseButton.Size = New System.Drawing.Size(405, 58)
        Me.CloseButton.TabIndex = 8
        Me.CloseButton.Text = "選択期間の履歴順位をCSV出力"
        Me.CloseButton.UseVisualStyleBackColor = True
        '
        'MonthCalendar2
        '
        Me.StartCalendar.Location = New System.Drawing.Point(286, 51)
        Me.StartCalendar.Name = "MonthCalendar2"
        Me.StartCalendar.TabIndex = 7
        '
        'MonthCalendar1
        '
        Me.EndCalendar.Location = New System.Drawing.Point(120, 51)
        Me.EndCalendar.Name = "MonthCalendar1"
        Me.EndCalendar.TabIndex = 6
        '
        'txtCSVEndDate
        '
        Me.FilterTextBox.Location = New System.Drawing.Point(286, 27)
        Me.FilterTextBox.Name = "txtCSVEndDate"
        Me.FilterTextBox.Size = New System.Drawing.Size(137, 19)
        Me.FilterTextBox.TabIndex = 5
        '
        'Label8
        '
        Me.FilterLabel.AutoSize = True
        Me.FilterLabel.Location = New System.Drawing.Point(263, 30)
        Me.FilterLabel.Name = "Label8"
        Me.FilterLabel.Size = New System.Drawing.Size(17, 12)
        Me.FilterLabel.TabIndex = 4
        Me.FilterLabel.Text = "～"
        '
        'txtCSVStartDate
        '
        Me.NameTextBox2.AcceptsReturn = True
        Me.NameTextBox2.Location = New System.Drawing.Point(120, 27)
        Me.NameTextBox2.Name = "txtCSVStartDate"
        Me.NameTextBox2.Size = New System.Drawing.Size(137, 19)
        Me.NameTextBox2.TabIndex = 3
        '
        'Label7
        '
        Me.NameLabel2.BackColor = System.Drawing.Color.RoyalBlue
        Me.NameLabel2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NameLabel2.ForeColor = System.Drawing.Color.White
        Me.NameLabel2.Location = New System.Drawing.Point(16, 25)
        Me.NameLabel2.Name = "Label7"
        Me.NameLabel2.Size = New System.Drawing.Size(98, 23)
        Me.NameLabel2.TabIndex = 2
        Me.NameLabel2.Text = "出力期間"
        Me.NameLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox13
        '
        Me.SortGroup.Controls.Add(Me.SummaryGrid2)
        Me.SortGroup.Dock = System.Windows.Forms.DockStyle.Left
        Me.SortGroup.Location = New System.Drawing.Point(3, 3)
        Me.SortGroup.Name = "GroupBox13"
        Me.SortGroup.Size = New System.Drawing.Size(456, 664)
        Me.SortGroup.TabIndex = 4
        Me.SortGroup.TabStop = False
        Me.SortGroup.Text = "サイト"
        '
        'dgvCSV
        '
        Me.SummaryGrid2.AllowUserToAddRows = False
        Me.SummaryGrid2.AllowUserToDeleteRows = False
        Me.SummaryGrid2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.SummaryGrid2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.QuantityColumn2, Me.TotalColumn2, Me.DateColumn2, Me.NoteColumn2})
        Me.SummaryGrid2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SummaryGrid2.Location = New System.Drawing.Point(3, 15)
        Me.SummaryGrid2.MultiSelect = False
        Me.SummaryGrid2.Name = "dgvCSV"
        Me.SummaryGrid2.RowHeadersVisible = False
        Me.SummaryGrid2.RowHeadersWidth = 30
        Me.SummaryGrid2.RowTemplate.Height = 21
        Me.SummaryGrid2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.SummaryGrid2.Size = New System.Drawing.Size(450, 646)
        Me.SummaryGrid2.TabIndex = 1
        '
        'DataGridViewTextBoxColumn9
        '
        Me.QuantityColumn2.HeaderText = "ID"
        Me.QuantityColumn2.Name = "DataGridViewTextBoxColumn9"
        Me.QuantityColumn2.ReadOnly = True
        Me.QuantityColumn2.Visible = False
        Me.QuantityColumn2.Width = 30
        '
        'DataGridViewTextBoxColumn10
        '
        Me.TotalColumn2.HeaderText = "ID2"
        Me.TotalColumn2.Name = "DataGridViewTextBoxColumn10"
        Me.TotalColumn2.Visible = False
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DateColumn2.HeaderText = "サイト名"
        Me.DateColumn2.Name = "DataGridViewTextBoxColumn12"
        Me.DateColumn2.ReadOnly = True
        Me.DateColumn2.Width = 200
        '
        'DataGridViewTextBoxColumn13
        '
        Me.NoteColumn2.HeaderText = "キーワード"
        Me.NoteColumn2.Name = "DataGridViewTextBoxColumn13"
        Me.NoteColumn2.Width = 200
        '
        'tbhikaku
        '
        Me.DetailsTabPage.Controls.Add(Me.CompareGroupBox)
        Me.DetailsTabPage.Controls.Add(Me.FourthPanel)
        Me.DetailsTabPage.Location = New System.Drawing.Point(4, 21)
        Me.DetailsTabPage.Name = "tbhikaku"
        Me.DetailsTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.DetailsTabPage.Size = New System.Drawing.Size(976, 670)
        Me.DetailsTabPage.TabIndex = 7
        Me.DetailsTabPage.Text = "ライバルサイト比較"
        Me.DetailsTabPage.UseVisualStyleBackColor = True
        '
        'GroupBox17
        '
        Me.CompareGroupBox.Controls.Add(Me.CompareTabs)
        Me.CompareGroupBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CompareGroupBox.Location = New System.Drawing.Point(3, 109)
        Me.CompareGroupBox.Name = "GroupBox17"
        Me.CompareGroupBox.Size = New System.Drawing.Size(970, 558)
        Me.CompareGroupBox.TabIndex = 1
        Me.CompareGroupBox.TabStop = False
        Me.CompareGroupBox.Text = "解析結果"
        '
        'tabHikaku
        '
        Me.CompareTabs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CompareTabs.Location = New System.Drawing.Point(3, 15)
        Me.CompareTabs.Name = "tabHikaku"
        Me.CompareTabs.SelectedIndex = 0
        Me.CompareTabs.Size = New System.Drawing.Size(964, 540)
        Me.CompareTabs.TabIndex = 0
        '
        'Panel12
        '
        Me.FourthPanel.Controls.Add(Me.FirstGroupBox)
        Me.FourthPanel.Controls.Add(Me.SecondGroupBox)
        Me.FourthPanel.Controls.Add(Me.FifthPanel)
        Me.FourthPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.FourthPanel.Location = New System.Drawing.Point(3, 3)
        Me.FourthPanel.Name = "Panel12"
        Me.FourthPanel.Size = New System.Drawing.Size(970, 106)
        Me.FourthPanel.TabIndex = 0
        '
        'GroupBox16
        '
        Me.FirstGroupBox.Controls.Add(Me.MainGrid)
        Me.FirstGroupBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FirstGroupBox.Location = New System.Drawing.Point(388, 0)
        Me.FirstGroupBox.Name = "GroupBox16"
        Me.FirstGroupBox.Size = New System.Drawing.Size(362, 106)
        Me.FirstGroupBox.TabIndex = 4
        Me.FirstGroupBox.TabStop = False
        Me.FirstGroupBox.Text = "検索キーワード"
        '
        'dgvHikakuword
        '
        Me.MainGrid.AllowUserToAddRows = False
        Me.MainGrid.AllowUserToDeleteRows = False
        Me.MainGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.MainGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TextColumn33, Me.TextColumn34, Me.TextColumn35})
        Me.MainGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainGrid.Location = New System.Drawing.Point(3, 15)
        Me.MainGrid.MultiSelect = False
        Me.MainGrid.Name = "dgvHikakuword"
        Me.MainGrid.RowHeadersVisible = False
        Me.MainGrid.RowHeadersWidth = 30
        Me.MainGrid.RowTemplate.Height = 21
        Me.MainGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.MainGrid.Size = New System.Drawing.Size(356, 88)
        Me.MainGrid.TabIndex = 1
        '
        'DataGridViewTextBoxColumn17
        '
        Me.TextColumn33.HeaderText = "wordID"
        Me.TextColumn33.Name = "DataGridViewTextBoxColumn17"
        Me.TextColumn33.ReadOnly = True
        Me.TextColumn33.Visible = False
        Me.TextColumn33.Width = 30
        '
        'DataGridViewTextBoxColumn18
        '
        Me.TextColumn34.HeaderText = "parentID"
        Me.TextColumn34.Name = "DataGridViewTextBoxColumn18"
        Me.TextColumn34.Visible = False
        Me.TextColumn34.Width = 30
        '
        'DataGridViewTextBoxColumn19
        '
        Me.TextColumn35.HeaderText = "検索語句"
        Me.TextColumn35.Name = "DataGridViewTextBoxColumn19"
        Me.TextColumn35.ReadOnly = True
        Me.TextColumn35.Width = 200
        '
        'GroupBox15
        '
        Me.SecondGroupBox.Controls.Add(Me.SelectionGrid)
        Me.SecondGroupBox.Dock = System.Windows.Forms.DockStyle.Left
        Me.SecondGroupBox.Location = New System.Drawing.Point(0, 0)
        Me.SecondGroupBox.Name = "GroupBox15"
        Me.SecondGroupBox.Size = New System.Drawing.Size(388, 106)
        Me.SecondGroupBox.TabIndex = 3
        Me.SecondGroupBox.TabStop = False
        Me.SecondGroupBox.Text = "サイト"
        '
        'dgvHikakusite
        '
        Me.SelectionGrid.AllowUserToAddRows = False
        Me.SelectionGrid.AllowUserToDeleteRows = False
        Me.SelectionGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.SelectionGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TextColumn36, Me.TextColumn37})
        Me.SelectionGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SelectionGrid.Location = New System.Drawing.Point(3, 15)
        Me.SelectionGrid.MultiSelect = False
        Me.SelectionGrid.Name = "dgvHikakusite"
        Me.SelectionGrid.RowHeadersVisible = False
        Me.SelectionGrid.RowHeadersWidth = 30
        Me.SelectionGrid.RowTemplate.Height = 21
        Me.SelectionGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.SelectionGrid.Size = New System.Drawing.Size(382, 88)
        Me.SelectionGrid.TabIndex = 1
        '
        'DataGridViewTextBoxColumn15
        '
        Me.TextColumn36.HeaderText = "ID"
        Me.TextColumn36.Name = "DataGridViewTextBoxColumn15"
        Me.TextColumn36.ReadOnly = True
        Me.TextColumn36.Visible = False
        Me.TextColumn36.Width = 30
        '
        'DataGridViewTextBoxColumn16
        '
        Me.TextColumn37.HeaderText = "サイト名"
        Me.TextColumn37.Name = "DataGridViewTextBoxColumn16"
        Me.TextColumn37.ReadOnly = True
        Me.TextColumn37.Width = 200
        '
        'Panel13
        '
        Me.FifthPanel.Controls.Add(Me.CompareWebBrowser)
        Me.FifthPanel.Controls.Add(Me.FifthLabel)
        Me.FifthPanel.Controls.Add(Me.ThirdRadioButton)
        Me.FifthPanel.Controls.Add(Me.GoogleCompareRadio)
        Me.FifthPanel.Controls.Add(Me.FifthButton)
        Me.FifthPanel.Dock = System.Windows.Forms.DockStyle.Right
        Me.FifthPanel.Location = New System.Drawing.Point(750, 0)
        Me.FifthPanel.Name = "Panel13"
        Me.FifthPanel.Size = New System.Drawing.Size(220, 106)
        Me.FifthPanel.TabIndex = 5
        '
        'webHikaku
        '
        Me.CompareWebBrowser.Location = New System.Drawing.Point(68, 38)
        Me.CompareWebBrowser.MinimumSize = New System.Drawing.Size(20, 20)
        Me.CompareWebBrowser.Name = "webHikaku"
        Me.CompareWebBrowser.Size = New System.Drawing.Size(43, 40)
        Me.CompareWebBrowser.TabIndex = 19
        Me.CompareWebBrowser.Visible = False
        '
        'Label20
        '
        Me.FifthLabel.BackColor = System.Drawing.Color.Transparent
        Me.FifthLabel.Location = New System.Drawing.Point(6, 15)
        Me.FifthLabel.Name = "Label20"
        Me.FifthLabel.Size = New System.Drawing.Size(202, 20)
        Me.FifthLabel.TabIndex = 18
        Me.FifthLabel.Text = "検索順位上位5つのサイトを解析します。"
        '
        'rbHikakuY
        '
        Me.ThirdRadioButton.AutoSize = True
        Me.ThirdRadioButton.Location = New System.Drawing.Point(8, 60)
        Me.ThirdRadioButton.Name = "rbHikakuY"
        Me.ThirdRadioButton.Size = New System.Drawing.Size(54, 16)
        Me.ThirdRadioButton.TabIndex = 12
        Me.ThirdRadioButton.Text = "Yahoo"
        Me.ThirdRadioButton.UseVisualStyleBackColor = True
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
        Me.FifthButton.Location = New System.Drawing.Point(118, 39)
        Me.FifthButton.Name = "btnHikaku"
        Me.FifthButton.Size = New System.Drawing.Size(79, 37)
        Me.FifthButton.TabIndex = 9
        Me.FifthButton.Text = "解析実行"
        Me.FifthButton.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenu, Me.EditMenu})
        Me.MainMenu.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu.Name = "MenuStrip1"
        Me.MainMenu.Size = New System.Drawing.Size(992, 24)
        Me.MainMenu.TabIndex = 5
        Me.MainMenu.Text = "MenuStrip1"
        '
        'ツールToolStripMenuItem
        '
        Me.FileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenMenuItem})
        Me.FileMenu.Name = "ツールToolStripMenuItem"
        Me.FileMenu.Size = New System.Drawing.Size(48, 20)
        Me.FileMenu.Text = "ツール"
        '
        'オプションToolStripMenuItem
        '
        Me.OpenMenuItem.Name = "オプションToolStripMenuItem"
        Me.OpenMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.OpenMenuItem.Text = "オプション"
        '
        'ヘルプToolStripMenuItem
        '
        Me.EditMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitMenuItem})
        Me.EditMenu.Name = "ヘルプToolStripMenuItem"
        Me.EditMenu.Size = New System.Drawing.Size(48, 20)
        Me.EditMenu.Text = "ヘルプ"
        '
        'バージョン情報ToolStripMenuItem
        '
        Me.ExitMenuItem.Name = "バージョン情報ToolStripMenuItem"
        Me.ExitMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.ExitMenuItem.Text = "IKKOについて"
        '
        'AutoSaveTimer
        '
        Me.AutoSaveTimer.Enabled = True
        Me.AutoSaveTimer.Interval = 30000
        '
        'PollTimer
        '
        Me.PollTimer.Interval = 500
        '
        'LoadWorker
        '
        Me.LoadWorker.WorkerReportsProgress = True
        Me.LoadWorker.WorkerSupportsCancellation = True
        '
        'OpenFileDialog1
        '
        Me.OpenDialog.FileName = "OpenFileDialog1"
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
        Me.RightPanel.ResumeLayout(False)
        Me.AdvancedGroup.ResumeLayout(False)
        Me.AdvancedGroup.PerformLayout()
        Me.FilterGroup2.ResumeLayout(False)
        Me.FilterGroup2.PerformLayout()
        Me.OptionsGroup2.ResumeLayout(False)
        Me.OptionsGroup2.PerformLayout()
        CType(Me.DetailGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SearchGroup.ResumeLayout(False)
        Me.SearchGroup.PerformLayout()
        CType(Me.ResultsGrid2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FilterGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainTabs.ResumeLayout(False)
        Me.GeneralTab.ResumeLayout(False)
        Me.AdvancedTab.ResumeLayout(False)
        Me.SecondaryTabs.ResumeLayout(False)
        Me.ArchiveTab.ResumeLayout(False)
        Me.ExportGroup.ResumeLayout(False)
        Me.ContentPanel.ResumeLayout(False)
        Me.FooterPanel.ResumeLayout(False)
        Me.ReportsTab.ResumeLayout(False)
        Me.MainSplitter.Panel1.ResumeLayout(False)
        Me.MainSplitter.Panel2.ResumeLayout(False)
        Me.MainSplitter.ResumeLayout(False)
        Me.DetailsGroup.ResumeLayout(False)
        CType(Me.DetailsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SummaryGroup.ResumeLayout(False)
        CType(Me.SummaryGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BottomPanel.ResumeLayout(False)
        Me.BottomPanel.PerformLayout()
        Me.HistoryTab.ResumeLayout(False)
        Me.DetailsSplitter.Panel1.ResumeLayout(False)
        Me.DetailsSplitter.Panel2.ResumeLayout(False)
        Me.DetailsSplitter.ResumeLayout(False)
        Me.ActionsGroup.ResumeLayout(False)
        CType(Me.ActionsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ThirdPanel.ResumeLayout(False)
        Me.ToolbarPanel.ResumeLayout(False)
        Me.ToolbarPanel.PerformLayout()
        Me.LogTab.ResumeLayout(False)
        Me.ToolsGroup.ResumeLayout(False)
        CType(Me.ToolsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.HistoryGroup.ResumeLayout(False)
        Me.HelpTab.ResumeLayout(False)
        Me.MainSplitter2.Panel1.ResumeLayout(False)
        Me.MainSplitter2.Panel2.ResumeLayout(False)
        Me.MainSplitter2.ResumeLayout(False)
        Me.DetailsGroup2.ResumeLayout(False)
        CType(Me.ResultsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.OptionsGroup.ResumeLayout(False)
        CType(Me.HistoryGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BodyPanel.ResumeLayout(False)
        Me.BodyPanel.PerformLayout()
        Me.ReportsTab2.ResumeLayout(False)
        Me.HeaderPanel.ResumeLayout(False)
        Me.MainPanel.ResumeLayout(False)
        Me.SecondaryPanel.ResumeLayout(False)
        Me.LeftPanel.ResumeLayout(False)
        Me.LeftPanel.PerformLayout()
        Me.GeneralTab2.ResumeLayout(False)
        Me.ColumnsGroup.ResumeLayout(False)
        Me.ColumnsGroup.PerformLayout()
        Me.SortGroup.ResumeLayout(False)
        CType(Me.SummaryGrid2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DetailsTabPage.ResumeLayout(False)
        Me.CompareGroupBox.ResumeLayout(False)
        Me.FourthPanel.ResumeLayout(False)
        Me.FirstGroupBox.ResumeLayout(False)
        CType(Me.MainGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SecondGroupBox.ResumeLayout(False)
        CType(Me.SelectionGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FifthPanel.ResumeLayout(False)
        Me.FifthPanel.PerformLayout()
        Me.MainMenu.ResumeLayout(False)
        Me.MainMenu.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
End Namespace

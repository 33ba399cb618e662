Namespace RankTracker
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RankComparisonControl
    Inherits System.Windows.Forms.UserControl

    'UserControl はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RankComparisonControl))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.SiteKeywordCaption = New System.Windows.Forms.Label
        Me.EngineCaption = New System.Windows.Forms.Label
        Me.ComparisonGrid = New System.Windows.Forms.DataGridView
        Me.HeaderPanel = New System.Windows.Forms.Panel
        Me.EngineValue = New System.Windows.Forms.Label
        Me.KeywordValue = New System.Windows.Forms.Label
        Me.PageRankCaption = New System.Windows.Forms.Label
        Me.OwnSiteGroup = New System.Windows.Forms.GroupBox
        Me.OwnLastUpdatedValue = New System.Windows.Forms.Label
        Me.OwnRankValue = New System.Windows.Forms.Label
        Me.RankCaption = New System.Windows.Forms.Label
        Me.LastUpdatedCaption = New System.Windows.Forms.Label
        Me.OwnYahooCategoryValue = New System.Windows.Forms.Label
        Me.KeywordRateCaption = New System.Windows.Forms.Label
        Me.YahooCategoryCaption = New System.Windows.Forms.Label
        Me.OwnKeywordValue = New System.Windows.Forms.Label
        Me.OwnDomainAgeValue = New System.Windows.Forms.Label
        Me.OwnYahooLinksValue = New System.Windows.Forms.Label
        Me.OwnGoogleLinksValue = New System.Windows.Forms.Label
        Me.OwnPageRankValue = New System.Windows.Forms.Label
        Me.DomainAgeCaption = New System.Windows.Forms.Label
        Me.YahooLinksCaption = New System.Windows.Forms.Label
        Me.GoogleLinksCaption = New System.Windows.Forms.Label
        Me.SelectedSiteGroup = New System.Windows.Forms.GroupBox
        Me.SelectedLastUpdatedValue = New System.Windows.Forms.Label
        Me.SelectedRankValue = New System.Windows.Forms.Label
        Me.SelectedYahooCategoryValue = New System.Windows.Forms.Label
        Me.SelectedKeywordValue = New System.Windows.Forms.Label
        Me.SelectedDomainAgeValue = New System.Windows.Forms.Label
        Me.SelectedYahooLinksValue = New System.Windows.Forms.Label
        Me.SelectedGoogleLinksValue = New System.Windows.Forms.Label
        Me.SelectedPageRankValue = New System.Windows.Forms.Label
        Me.DifferenceGroup = New System.Windows.Forms.GroupBox
        Me.DifferenceLastUpdatedValue = New System.Windows.Forms.Label
        Me.DifferenceRankValue = New System.Windows.Forms.Label
        Me.DifferenceYahooCategoryValue = New System.Windows.Forms.Label
        Me.DifferenceKeywordValue = New System.Windows.Forms.Label
        Me.DifferenceDomainAgeValue = New System.Windows.Forms.Label
        Me.DifferenceYahooLinksValue = New System.Windows.Forms.Label
        Me.DifferenceGoogleLinksValue = New System.Windows.Forms.Label
        Me.DifferencePageRankValue = New System.Windows.Forms.Label
        Me.ValueCommerceLink = New System.Windows.Forms.LinkLabel
        Me.BannerPictureBox = New System.Windows.Forms.PictureBox
        Me.DirectorySubmitGroup = New System.Windows.Forms.GroupBox
        Me.YahooDirectoryLink = New System.Windows.Forms.LinkLabel
        Me.SpacerPanel2 = New System.Windows.Forms.Panel
        Me.SpacerPanel3 = New System.Windows.Forms.Panel
        Me.SiteNameColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UrlColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GoogleRankColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.YahooRankColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PageRankColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GoogleBacklinksColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.YahooBacklinksColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DomainAgeColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.YahooCategoryColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.KeywordDensityColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LastUpdatedColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.ComparisonGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.HeaderPanel.SuspendLayout()
        Me.OwnSiteGroup.SuspendLayout()
        Me.SelectedSiteGroup.SuspendLayout()
        Me.DifferenceGroup.SuspendLayout()
        CType(Me.BannerPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DirectorySubmitGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'SiteKeywordCaption
        '
        Me.SiteKeywordCaption.BackColor = System.Drawing.Color.RoyalBlue
        Me.SiteKeywordCaption.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SiteKeywordCaption.ForeColor = System.Drawing.Color.White
        Me.SiteKeywordCaption.Location = New System.Drawing.Point(3, 9)
        Me.SiteKeywordCaption.Name = "Label1"
        Me.SiteKeywordCaption.Size = New System.Drawing.Size(110, 23)
        Me.SiteKeywordCaption.TabIndex = 2
        Me.SiteKeywordCaption.Text = "検索キーワード"
        Me.SiteKeywordCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'EngineCaption
        '
        Me.EngineCaption.BackColor = System.Drawing.Color.RoyalBlue
        Me.EngineCaption.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.EngineCaption.ForeColor = System.Drawing.Color.White
        Me.EngineCaption.Location = New System.Drawing.Point(427, 9)
        Me.EngineCaption.Name = "Label2"
        Me.EngineCaption.Size = New System.Drawing.Size(110, 23)
        Me.EngineCaption.TabIndex = 9
        Me.EngineCaption.Text = "対象検索エンジン"
        Me.EngineCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ComparisonGrid
        '
        Me.ComparisonGrid.AllowUserToAddRows = False
        Me.ComparisonGrid.AllowUserToDeleteRows = False
        Me.ComparisonGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ComparisonGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SiteNameColumn, Me.UrlColumn, Me.GoogleRankColumn, Me.YahooRankColumn, Me.PageRankColumn, Me.GoogleBacklinksColumn, Me.YahooBacklinksColumn, Me.DomainAgeColumn, Me.YahooCategoryColumn, Me.KeywordDensityColumn, Me.LastUpdatedColumn})
        Me.ComparisonGrid.Dock = System.Windows.Forms.DockStyle.Top
        Me.ComparisonGrid.Location = New System.Drawing.Point(0, 41)
        Me.ComparisonGrid.MultiSelect = False
        Me.ComparisonGrid.Name = "dgvHikakuKekka"
        Me.ComparisonGrid.RowHeadersVisible = False
        Me.ComparisonGrid.RowTemplate.Height = 21
        Me.ComparisonGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ComparisonGrid.Size = New System.Drawing.Size(948, 142)
        Me.ComparisonGrid.TabIndex = 11
        '
        'HeaderPanel
        '
        Me.HeaderPanel.Controls.Add(Me.EngineValue)
        Me.HeaderPanel.Controls.Add(Me.KeywordValue)
        Me.HeaderPanel.Controls.Add(Me.SiteKeywordCaption)
        Me.HeaderPanel.Controls.Add(Me.EngineCaption)
        Me.HeaderPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.HeaderPanel.Location = New System.Drawing.Point(0, 0)
        Me.HeaderPanel.Name = "Panel1"
        Me.HeaderPanel.Size = New System.Drawing.Size(948, 41)
        Me.HeaderPanel.TabIndex = 12
        '
        'EngineValue
        '
        Me.EngineValue.BackColor = System.Drawing.Color.White
        Me.EngineValue.Location = New System.Drawing.Point(543, 9)
        Me.EngineValue.Name = "lblEngin"
        Me.EngineValue.Size = New System.Drawing.Size(100, 23)
        Me.EngineValue.TabIndex = 19
        Me.EngineValue.Text = "Label9"
        Me.EngineValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'KeywordValue
        '
        Me.KeywordValue.BackColor = System.Drawing.Color.White
        Me.KeywordValue.Location = New System.Drawing.Point(119, 9)
        Me.KeywordValue.Name = "lblKeyword"
        Me.KeywordValue.Size = New System.Drawing.Size(302, 23)
        Me.KeywordValue.TabIndex = 18
        Me.KeywordValue.Text = "Label7"
        Me.KeywordValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PageRankCaption
        '
        Me.PageRankCaption.BackColor = System.Drawing.Color.RoyalBlue
        Me.PageRankCaption.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.PageRankCaption.ForeColor = System.Drawing.Color.White
        Me.PageRankCaption.Location = New System.Drawing.Point(54, 15)
        Me.PageRankCaption.Name = "Label3"
        Me.PageRankCaption.Size = New System.Drawing.Size(59, 23)
        Me.PageRankCaption.TabIndex = 13
        Me.PageRankCaption.Text = "ﾍﾟｰｼﾞﾗﾝｸ"
        Me.PageRankCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'OwnSiteGroup
        '
        Me.OwnSiteGroup.Controls.Add(Me.OwnLastUpdatedValue)
        Me.OwnSiteGroup.Controls.Add(Me.OwnRankValue)
        Me.OwnSiteGroup.Controls.Add(Me.RankCaption)
        Me.OwnSiteGroup.Controls.Add(Me.LastUpdatedCaption)
        Me.OwnSiteGroup.Controls.Add(Me.OwnYahooCategoryValue)
        Me.OwnSiteGroup.Controls.Add(Me.KeywordRateCaption)
        Me.OwnSiteGroup.Controls.Add(Me.YahooCategoryCaption)
        Me.OwnSiteGroup.Controls.Add(Me.OwnKeywordValue)
        Me.OwnSiteGroup.Controls.Add(Me.OwnDomainAgeValue)
        Me.OwnSiteGroup.Controls.Add(Me.OwnYahooLinksValue)
        Me.OwnSiteGroup.Controls.Add(Me.OwnGoogleLinksValue)
        Me.OwnSiteGroup.Controls.Add(Me.OwnPageRankValue)
        Me.OwnSiteGroup.Controls.Add(Me.DomainAgeCaption)
        Me.OwnSiteGroup.Controls.Add(Me.YahooLinksCaption)
        Me.OwnSiteGroup.Controls.Add(Me.GoogleLinksCaption)
        Me.OwnSiteGroup.Controls.Add(Me.PageRankCaption)
        Me.OwnSiteGroup.Dock = System.Windows.Forms.DockStyle.Top
        Me.OwnSiteGroup.Location = New System.Drawing.Point(0, 193)
        Me.OwnSiteGroup.Name = "GroupBox1"
        Me.OwnSiteGroup.Size = New System.Drawing.Size(948, 74)
        Me.OwnSiteGroup.TabIndex = 14
        Me.OwnSiteGroup.TabStop = False
        Me.OwnSiteGroup.Text = "自サイト"
        '
        'OwnLastUpdatedValue
        '
        Me.OwnLastUpdatedValue.BackColor = System.Drawing.Color.White
        Me.OwnLastUpdatedValue.Location = New System.Drawing.Point(817, 45)
        Me.OwnLastUpdatedValue.Name = "lblUpdate1"
        Me.OwnLastUpdatedValue.Size = New System.Drawing.Size(118, 23)
        Me.OwnLastUpdatedValue.TabIndex = 38
        Me.OwnLastUpdatedValue.Text = "2010/11/11 11:11:11"
        Me.OwnLastUpdatedValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'OwnRankValue
        '
        Me.OwnRankValue.BackColor = System.Drawing.Color.White
        Me.OwnRankValue.Location = New System.Drawing.Point(6, 45)
        Me.OwnRankValue.Name = "lblJyuni1"
        Me.OwnRankValue.Size = New System.Drawing.Size(42, 23)
        Me.OwnRankValue.TabIndex = 37
        Me.OwnRankValue.Text = "111"
        Me.OwnRankValue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'RankCaption
        '
        Me.RankCaption.BackColor = System.Drawing.Color.RoyalBlue
        Me.RankCaption.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RankCaption.ForeColor = System.Drawing.Color.White
        Me.RankCaption.Location = New System.Drawing.Point(6, 15)
        Me.RankCaption.Name = "Label8"
        Me.RankCaption.Size = New System.Drawing.Size(42, 23)
        Me.RankCaption.TabIndex = 36
        Me.RankCaption.Text = "順位"
        Me.RankCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LastUpdatedCaption
        '
        Me.LastUpdatedCaption.BackColor = System.Drawing.Color.RoyalBlue
        Me.LastUpdatedCaption.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LastUpdatedCaption.ForeColor = System.Drawing.Color.White
        Me.LastUpdatedCaption.Location = New System.Drawing.Point(817, 15)
        Me.LastUpdatedCaption.Name = "Label7"
        Me.LastUpdatedCaption.Size = New System.Drawing.Size(118, 23)
        Me.LastUpdatedCaption.TabIndex = 35
        Me.LastUpdatedCaption.Text = "最終更新日"
        Me.LastUpdatedCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'OwnYahooCategoryValue
        '
        Me.OwnYahooCategoryValue.BackColor = System.Drawing.Color.White
        Me.OwnYahooCategoryValue.Location = New System.Drawing.Point(363, 45)
        Me.OwnYahooCategoryValue.Name = "lblYcate1"
        Me.OwnYahooCategoryValue.Size = New System.Drawing.Size(77, 23)
        Me.OwnYahooCategoryValue.TabIndex = 34
        Me.OwnYahooCategoryValue.Text = "登録済み"
        Me.OwnYahooCategoryValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'KeywordRateCaption
        '
        Me.KeywordRateCaption.BackColor = System.Drawing.Color.RoyalBlue
        Me.KeywordRateCaption.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.KeywordRateCaption.ForeColor = System.Drawing.Color.White
        Me.KeywordRateCaption.Location = New System.Drawing.Point(446, 15)
        Me.KeywordRateCaption.Name = "Label43"
        Me.KeywordRateCaption.Size = New System.Drawing.Size(365, 23)
        Me.KeywordRateCaption.TabIndex = 33
        Me.KeywordRateCaption.Text = "キーワード出現率"
        Me.KeywordRateCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'YahooCategoryCaption
        '
        Me.YahooCategoryCaption.BackColor = System.Drawing.Color.RoyalBlue
        Me.YahooCategoryCaption.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.YahooCategoryCaption.ForeColor = System.Drawing.Color.White
        Me.YahooCategoryCaption.Location = New System.Drawing.Point(363, 15)
        Me.YahooCategoryCaption.Name = "Label42"
        Me.YahooCategoryCaption.Size = New System.Drawing.Size(77, 23)
        Me.YahooCategoryCaption.TabIndex = 32
        Me.YahooCategoryCaption.Text = "Yahooカテゴリ"
        Me.YahooCategoryCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'OwnKeywordValue
        '
        Me.OwnKeywordValue.BackColor = System.Drawing.Color.White
        Me.OwnKeywordValue.Location = New System.Drawing.Point(446, 45)
        Me.OwnKeywordValue.Name = "lblWord1"
        Me.OwnKeywordValue.Size = New System.Drawing.Size(365, 23)
        Me.OwnKeywordValue.TabIndex = 29
        Me.OwnKeywordValue.Text = "あいう"
        Me.OwnKeywordValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'OwnDomainAgeValue
        '
        Me.OwnDomainAgeValue.BackColor = System.Drawing.Color.White
        Me.OwnDomainAgeValue.Location = New System.Drawing.Point(282, 45)
        Me.OwnDomainAgeValue.Name = "lblDomain1"
        Me.OwnDomainAgeValue.Size = New System.Drawing.Size(75, 23)
        Me.OwnDomainAgeValue.TabIndex = 22
        Me.OwnDomainAgeValue.Text = "1年6ヶ月"
        Me.OwnDomainAgeValue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'OwnYahooLinksValue
        '
        Me.OwnYahooLinksValue.BackColor = System.Drawing.Color.White
        Me.OwnYahooLinksValue.Location = New System.Drawing.Point(204, 45)
        Me.OwnYahooLinksValue.Name = "lblYLink1"
        Me.OwnYahooLinksValue.Size = New System.Drawing.Size(72, 23)
        Me.OwnYahooLinksValue.TabIndex = 21
        Me.OwnYahooLinksValue.Text = "111"
        Me.OwnYahooLinksValue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'OwnGoogleLinksValue
        '
        Me.OwnGoogleLinksValue.BackColor = System.Drawing.Color.White
        Me.OwnGoogleLinksValue.Location = New System.Drawing.Point(119, 45)
        Me.OwnGoogleLinksValue.Name = "lblGLink1"
        Me.OwnGoogleLinksValue.Size = New System.Drawing.Size(79, 23)
        Me.OwnGoogleLinksValue.TabIndex = 20
        Me.OwnGoogleLinksValue.Text = "111"
        Me.OwnGoogleLinksValue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'OwnPageRankValue
        '
        Me.OwnPageRankValue.BackColor = System.Drawing.Color.White
        Me.OwnPageRankValue.Location = New System.Drawing.Point(54, 45)
        Me.OwnPageRankValue.Name = "lblPageLank1"
        Me.OwnPageRankValue.Size = New System.Drawing.Size(59, 23)
        Me.OwnPageRankValue.TabIndex = 19
        Me.OwnPageRankValue.Text = "111"
        Me.OwnPageRankValue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DomainAgeCaption
        '
        Me.DomainAgeCaption.BackColor = System.Drawing.Color.RoyalBlue
        Me.DomainAgeCaption.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DomainAgeCaption.ForeColor = System.Drawing.Color.White
        Me.DomainAgeCaption.Location = New System.Drawing.Point(282, 15)
        Me.DomainAgeCaption.Name = "Label6"
        Me.DomainAgeCaption.Size = New System.Drawing.Size(75, 23)
        Me.DomainAgeCaption.TabIndex = 16
        Me.DomainAgeCaption.Text = "ドメイン年齢"
        Me.DomainAgeCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'YahooLinksCaption
        '
        Me.YahooLinksCaption.BackColor = System.Drawing.Color.RoyalBlue
        Me.YahooLinksCaption.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.YahooLinksCaption.ForeColor = System.Drawing.Color.White
        Me.YahooLinksCaption.Location = New System.Drawing.Point(204, 15)
        Me.YahooLinksCaption.Name = "Label5"
        Me.YahooLinksCaption.Size = New System.Drawing.Size(72, 23)
        Me.YahooLinksCaption.TabIndex = 15
        Me.YahooLinksCaption.Text = "Yahoo被ﾘﾝｸ"
        Me.YahooLinksCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GoogleLinksCaption
        '
        Me.GoogleLinksCaption.BackColor = System.Drawing.Color.RoyalBlue
        Me.GoogleLinksCaption.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GoogleLinksCaption.ForeColor = System.Drawing.Color.White
        Me.GoogleLinksCaption.Location = New System.Drawing.Point(119, 15)
        Me.GoogleLinksCaption.Name = "Label4"
        Me.GoogleLinksCaption.Size = New System.Drawing.Size(79, 23)
        Me.GoogleLinksCaption.TabIndex = 14
        Me.GoogleLinksCaption.Text = "Google被ﾘﾝｸ"
        Me.GoogleLinksCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SelectedSiteGroup
        '
        Me.SelectedSiteGroup.Controls.Add(Me.SelectedLastUpdatedValue)
        Me.SelectedSiteGroup.Controls.Add(Me.SelectedRankValue)
        Me.SelectedSiteGroup.Controls.Add(Me.SelectedYahooCategoryValue)
        Me.SelectedSiteGroup.Controls.Add(Me.SelectedKeywordValue)
        Me.SelectedSiteGroup.Controls.Add(Me.SelectedDomainAgeValue)
        Me.SelectedSiteGroup.Controls.Add(Me.SelectedYahooLinksValue)
        Me.SelectedSiteGroup.Controls.Add(Me.SelectedGoogleLinksValue)
        Me.SelectedSiteGroup.Controls.Add(Me.SelectedPageRankValue)
        Me.SelectedSiteGroup.Dock = System.Windows.Forms.DockStyle.Top
        Me.SelectedSiteGroup.Location = New System.Drawing.Point(0, 267)
        Me.SelectedSiteGroup.Name = "GroupBox2"
        Me.SelectedSiteGroup.Size = New System.Drawing.Size(948, 45)
        Me.SelectedSiteGroup.TabIndex = 15
        Me.SelectedSiteGroup.TabStop = False
        Me.SelectedSiteGroup.Text = "選択サイト"
        '
        'SelectedLastUpdatedValue
        '
        Me.SelectedLastUpdatedValue.BackColor = System.Drawing.Color.White
        Me.SelectedLastUpdatedValue.Location = New System.Drawing.Point(817, 15)
        Me.SelectedLastUpdatedValue.Name = "lblUpdate2"
        Me.SelectedLastUpdatedValue.Size = New System.Drawing.Size(118, 23)
        Me.SelectedLastUpdatedValue.TabIndex = 47
        Me.SelectedLastUpdatedValue.Text = "2010/11/11 11:11:11"
        Me.SelectedLastUpdatedValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SelectedRankValue
        '
        Me.SelectedRankValue.BackColor = System.Drawing.Color.White
        Me.SelectedRankValue.Location = New System.Drawing.Point(6, 15)
        Me.SelectedRankValue.Name = "lblJyuni2"
        Me.SelectedRankValue.Size = New System.Drawing.Size(42, 23)
        Me.SelectedRankValue.TabIndex = 46
        Me.SelectedRankValue.Text = "111"
        Me.SelectedRankValue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SelectedYahooCategoryValue
        '
        Me.SelectedYahooCategoryValue.BackColor = System.Drawing.Color.White
        Me.SelectedYahooCategoryValue.Location = New System.Drawing.Point(363, 15)
        Me.SelectedYahooCategoryValue.Name = "lblYcate2"
        Me.SelectedYahooCategoryValue.Size = New System.Drawing.Size(75, 23)
        Me.SelectedYahooCategoryValue.TabIndex = 45
        Me.SelectedYahooCategoryValue.Text = "登録済み"
        Me.SelectedYahooCategoryValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SelectedKeywordValue
        '
        Me.SelectedKeywordValue.BackColor = System.Drawing.Color.White
        Me.SelectedKeywordValue.Location = New System.Drawing.Point(444, 15)
        Me.SelectedKeywordValue.Name = "lblWord2"
        Me.SelectedKeywordValue.Size = New System.Drawing.Size(367, 23)
        Me.SelectedKeywordValue.TabIndex = 40
        Me.SelectedKeywordValue.Text = "あいう"
        Me.SelectedKeywordValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SelectedDomainAgeValue
        '
        Me.SelectedDomainAgeValue.BackColor = System.Drawing.Color.White
        Me.SelectedDomainAgeValue.Location = New System.Drawing.Point(282, 15)
        Me.SelectedDomainAgeValue.Name = "lblDomain2"
        Me.SelectedDomainAgeValue.Size = New System.Drawing.Size(75, 23)
        Me.SelectedDomainAgeValue.TabIndex = 39
        Me.SelectedDomainAgeValue.Text = "1年6ヶ月"
        Me.SelectedDomainAgeValue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SelectedYahooLinksValue
        '
        Me.SelectedYahooLinksValue.BackColor = System.Drawing.Color.White
        Me.SelectedYahooLinksValue.Location = New System.Drawing.Point(202, 15)
        Me.SelectedYahooLinksValue.Name = "lblYLink2"
        Me.SelectedYahooLinksValue.Size = New System.Drawing.Size(74, 23)
        Me.SelectedYahooLinksValue.TabIndex = 38
        Me.SelectedYahooLinksValue.Text = "111"
        Me.SelectedYahooLinksValue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SelectedGoogleLinksValue
        '
        Me.SelectedGoogleLinksValue.BackColor = System.Drawing.Color.White
        Me.SelectedGoogleLinksValue.Location = New System.Drawing.Point(119, 15)
        Me.SelectedGoogleLinksValue.Name = "lblGLink2"
        Me.SelectedGoogleLinksValue.Size = New System.Drawing.Size(77, 23)
        Me.SelectedGoogleLinksValue.TabIndex = 37
        Me.SelectedGoogleLinksValue.Text = "111"
        Me.SelectedGoogleLinksValue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SelectedPageRankValue
        '
        Me.SelectedPageRankValue.BackColor = System.Drawing.Color.White
        Me.SelectedPageRankValue.Location = New System.Drawing.Point(54, 15)
        Me.SelectedPageRankValue.Name = "lblPageLank2"
        Me.SelectedPageRankValue.Size = New System.Drawing.Size(59, 23)
        Me.SelectedPageRankValue.TabIndex = 36
        Me.SelectedPageRankValue.Text = "111"
        Me.SelectedPageRankValue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DifferenceGroup
        '
        Me.DifferenceGroup.Controls.Add(Me.DifferenceLastUpdatedValue)
        Me.DifferenceGroup.Controls.Add(Me.DifferenceRankValue)
        Me.DifferenceGroup.Controls.Add(Me.DifferenceYahooCategoryValue)
        Me.DifferenceGroup.Controls.Add(Me.DifferenceKeywordValue)
        Me.DifferenceGroup.Controls.Add(Me.DifferenceDomainAgeValue)
        Me.DifferenceGroup.Controls.Add(Me.DifferenceYahooLinksValue)
        Me.DifferenceGroup.Controls.Add(Me.DifferenceGoogleLinksValue)
        Me.DifferenceGroup.Controls.Add(Me.DifferencePageRankValue)
        Me.DifferenceGroup.Dock = System.Windows.Forms.DockStyle.Top
        Me.DifferenceGroup.Location = New System.Drawing.Point(0, 312)
        Me.DifferenceGroup.Name = "GroupBox3"
        Me.DifferenceGroup.Size = New System.Drawing.Size(948, 49)
        Me.DifferenceGroup.TabIndex = 16
        Me.DifferenceGroup.TabStop = False
        Me.DifferenceGroup.Text = "差異"
        '
        'DifferenceLastUpdatedValue
        '
        Me.DifferenceLastUpdatedValue.BackColor = System.Drawing.Color.White
        Me.DifferenceLastUpdatedValue.Location = New System.Drawing.Point(817, 15)
        Me.DifferenceLastUpdatedValue.Name = "lblUpdate3"
        Me.DifferenceLastUpdatedValue.Size = New System.Drawing.Size(118, 23)
        Me.DifferenceLastUpdatedValue.TabIndex = 47
        Me.DifferenceLastUpdatedValue.Text = "2010/11/11 11:11:11"
        Me.DifferenceLastUpdatedValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DifferenceRankValue
        '
        Me.DifferenceRankValue.BackColor = System.Drawing.Color.White
        Me.DifferenceRankValue.Location = New System.Drawing.Point(6, 15)
        Me.DifferenceRankValue.Name = "lblJyuni3"
        Me.DifferenceRankValue.Size = New System.Drawing.Size(42, 23)
        Me.DifferenceRankValue.TabIndex = 46
        Me.DifferenceRankValue.Text = "111"
        Me.DifferenceRankValue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DifferenceYahooCategoryValue
        '
        Me.DifferenceYahooCategoryValue.BackColor = System.Drawing.Color.White
        Me.DifferenceYahooCategoryValue.Location = New System.Drawing.Point(363, 15)
        Me.DifferenceYahooCategoryValue.Name = "lblYcate3"
        Me.DifferenceYahooCategoryValue.Size = New System.Drawing.Size(75, 23)
        Me.DifferenceYahooCategoryValue.TabIndex = 45
        Me.DifferenceYahooCategoryValue.Text = "登録済み"
        Me.DifferenceYahooCategoryValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DifferenceKeywordValue
        '
        Me.DifferenceKeywordValue.BackColor = System.Drawing.Color.White
        Me.DifferenceKeywordValue.Location = New System.Drawing.Point(444, 15)
        Me.DifferenceKeywordValue.Name = "lblWord3"
        Me.DifferenceKeywordValue.Size = New System.Drawing.Size(367, 23)
        Me.DifferenceKeywordValue.TabIndex = 40
        Me.DifferenceKeywordValue.Text = "あいう"
        Me.DifferenceKeywordValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DifferenceDomainAgeValue
        '
        Me.DifferenceDomainAgeValue.BackColor = System.Drawing.Color.White
        Me.DifferenceDomainAgeValue.Location = New System.Drawing.Point(282, 15)
        Me.DifferenceDomainAgeValue.Name = "lblDomain3"
        Me.DifferenceDomainAgeValue.Size = New System.Drawing.Size(75, 23)
        Me.DifferenceDomainAgeValue.TabIndex = 39
        Me.DifferenceDomainAgeValue.Text = "1年6ヶ月"
        Me.DifferenceDomainAgeValue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DifferenceYahooLinksValue
        '
        Me.DifferenceYahooLinksValue.BackColor = System.Drawing.Color.White
        Me.DifferenceYahooLinksValue.Location = New System.Drawing.Point(202, 15)
        Me.DifferenceYahooLinksValue.Name = "lblYLink3"
        Me.DifferenceYahooLinksValue.Size = New System.Drawing.Size(74, 23)
        Me.DifferenceYahooLinksValue.TabIndex = 38
        Me.DifferenceYahooLinksValue.Text = "111"
        Me.DifferenceYahooLinksValue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DifferenceGoogleLinksValue
        '
        Me.DifferenceGoogleLinksValue.BackColor = System.Drawing.Color.White
        Me.DifferenceGoogleLinksValue.Location = New System.Drawing.Point(119, 15)
        Me.DifferenceGoogleLinksValue.Name = "lblGLink3"
        Me.DifferenceGoogleLinksValue.Size = New System.Drawing.Size(77, 23)
        Me.DifferenceGoogleLinksValue.TabIndex = 37
        Me.DifferenceGoogleLinksValue.Text = "111"
        Me.DifferenceGoogleLinksValue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DifferencePageRankValue
        '
        Me.DifferencePageRankValue.BackColor = System.Drawing.Color.White
        Me.DifferencePageRankValue.Location = New System.Drawing.Point(54, 15)
        Me.DifferencePageRankValue.Name = "lblPageLank3"
        Me.DifferencePageRankValue.Size = New System.Drawing.Size(59, 23)
        Me.DifferencePageRankValue.TabIndex = 36
        Me.DifferencePageRankValue.Text = "111"
        Me.DifferencePageRankValue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ValueCommerceLink
        '
        Me.ValueCommerceLink.AutoSize = True
        Me.ValueCommerceLink.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ValueCommerceLink.Location = New System.Drawing.Point(162, 35)
        Me.ValueCommerceLink.Name = "LinkLabel1"
        Me.ValueCommerceLink.Size = New System.Drawing.Size(107, 12)
        Me.ValueCommerceLink.TabIndex = 17
        Me.ValueCommerceLink.TabStop = True
        Me.ValueCommerceLink.Text = "対処する(商用サイト)"
        '
        'BannerPictureBox
        '
        Me.BannerPictureBox.BackColor = System.Drawing.Color.White
        Me.BannerPictureBox.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.BannerPictureBox.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BannerPictureBox.ErrorImage = CType(resources.GetObject("PictureBox1.ErrorImage"), System.Drawing.Image)
        Me.BannerPictureBox.InitialImage = CType(resources.GetObject("PictureBox1.InitialImage"), System.Drawing.Image)
        Me.BannerPictureBox.Location = New System.Drawing.Point(6, 30)
        Me.BannerPictureBox.Name = "PictureBox1"
        Me.BannerPictureBox.Size = New System.Drawing.Size(150, 24)
        Me.BannerPictureBox.TabIndex = 18
        Me.BannerPictureBox.TabStop = False
        '
        'DirectorySubmitGroup
        '
        Me.DirectorySubmitGroup.Controls.Add(Me.YahooDirectoryLink)
        Me.DirectorySubmitGroup.Controls.Add(Me.BannerPictureBox)
        Me.DirectorySubmitGroup.Controls.Add(Me.ValueCommerceLink)
        Me.DirectorySubmitGroup.Location = New System.Drawing.Point(0, 377)
        Me.DirectorySubmitGroup.Name = "GroupBox4"
        Me.DirectorySubmitGroup.Size = New System.Drawing.Size(545, 82)
        Me.DirectorySubmitGroup.TabIndex = 19
        Me.DirectorySubmitGroup.TabStop = False
        Me.DirectorySubmitGroup.Text = "主要ディレクトリ型検索エンジン登録"
        '
        'YahooDirectoryLink
        '
        Me.YahooDirectoryLink.AutoSize = True
        Me.YahooDirectoryLink.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.YahooDirectoryLink.Location = New System.Drawing.Point(275, 35)
        Me.YahooDirectoryLink.Name = "LinkLabel2"
        Me.YahooDirectoryLink.Size = New System.Drawing.Size(119, 12)
        Me.YahooDirectoryLink.TabIndex = 19
        Me.YahooDirectoryLink.TabStop = True
        Me.YahooDirectoryLink.Text = "対処する(非商用サイト)"
        '
        'SpacerPanel2
        '
        Me.SpacerPanel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.SpacerPanel2.Location = New System.Drawing.Point(0, 183)
        Me.SpacerPanel2.Name = "Panel2"
        Me.SpacerPanel2.Size = New System.Drawing.Size(948, 10)
        Me.SpacerPanel2.TabIndex = 20
        '
        'SpacerPanel3
        '
        Me.SpacerPanel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.SpacerPanel3.Location = New System.Drawing.Point(0, 361)
        Me.SpacerPanel3.Name = "Panel3"
        Me.SpacerPanel3.Size = New System.Drawing.Size(948, 10)
        Me.SpacerPanel3.TabIndex = 21
        '
        'SiteNameColumn
        '
        Me.SiteNameColumn.HeaderText = "サイト名"
        Me.SiteNameColumn.Name = "サイト名"
        Me.SiteNameColumn.Width = 150
        '
        'UrlColumn
        '
        Me.UrlColumn.HeaderText = "URL"
        Me.UrlColumn.Name = "URL"
        '
        'GoogleRankColumn
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.GoogleRankColumn.DefaultCellStyle = DataGridViewCellStyle1
        Me.GoogleRankColumn.HeaderText = "順位"
        Me.GoogleRankColumn.Name = "google順位"
        Me.GoogleRankColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.GoogleRankColumn.Width = 40
        '
        'YahooRankColumn
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.YahooRankColumn.DefaultCellStyle = DataGridViewCellStyle2
        Me.YahooRankColumn.HeaderText = "yahoo順位"
        Me.YahooRankColumn.Name = "yahoo順位"
        Me.YahooRankColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.YahooRankColumn.Visible = False
        Me.YahooRankColumn.Width = 50
        '
        'PageRankColumn
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.PageRankColumn.DefaultCellStyle = DataGridViewCellStyle3
        Me.PageRankColumn.HeaderText = "ページランク"
        Me.PageRankColumn.Name = "ページランク"
        Me.PageRankColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.PageRankColumn.Width = 44
        '
        'GoogleBacklinksColumn
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.GoogleBacklinksColumn.DefaultCellStyle = DataGridViewCellStyle4
        Me.GoogleBacklinksColumn.HeaderText = "google被リンク"
        Me.GoogleBacklinksColumn.Name = "google被リンク数"
        Me.GoogleBacklinksColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.GoogleBacklinksColumn.Width = 60
        '
        'YahooBacklinksColumn
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.YahooBacklinksColumn.DefaultCellStyle = DataGridViewCellStyle5
        Me.YahooBacklinksColumn.HeaderText = "yahoo被リンク"
        Me.YahooBacklinksColumn.Name = "yahoo被リンク数"
        Me.YahooBacklinksColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.YahooBacklinksColumn.Width = 60
        '
        'DomainAgeColumn
        '
        Me.DomainAgeColumn.HeaderText = "ドメイン年齢"
        Me.DomainAgeColumn.Name = "ドメイン年齢"
        Me.DomainAgeColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DomainAgeColumn.Width = 80
        '
        'YahooCategoryColumn
        '
        Me.YahooCategoryColumn.HeaderText = "Yahooカテゴリ"
        Me.YahooCategoryColumn.Name = "Yahooカテゴリ"
        Me.YahooCategoryColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.YahooCategoryColumn.Width = 80
        '
        'KeywordDensityColumn
        '
        Me.KeywordDensityColumn.HeaderText = "キーワード出現率"
        Me.KeywordDensityColumn.Name = "キーワード出現率"
        Me.KeywordDensityColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.KeywordDensityColumn.Width = 200
        '
        'LastUpdatedColumn
        '
        Me.LastUpdatedColumn.HeaderText = "最終更新日"
        Me.LastUpdatedColumn.Name = "最終更新日"
        Me.LastUpdatedColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.LastUpdatedColumn.Width = 120
        '
        'RankComparisonControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.Controls.Add(Me.DirectorySubmitGroup)
        Me.Controls.Add(Me.SpacerPanel3)
        Me.Controls.Add(Me.DifferenceGroup)
        Me.Controls.Add(Me.SelectedSiteGroup)
        Me.Controls.Add(Me.OwnSiteGroup)
        Me.Controls.Add(Me.SpacerPanel2)
        Me.Controls.Add(Me.ComparisonGrid)
        Me.Controls.Add(Me.HeaderPanel)
        Me.Name = "ucHikaku"
        Me.Size = New System.Drawing.Size(948, 513)
        CType(Me.ComparisonGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.HeaderPanel.ResumeLayout(False)
        Me.OwnSiteGroup.ResumeLayout(False)
        Me.SelectedSiteGroup.ResumeLayout(False)
        Me.DifferenceGroup.ResumeLayout(False)
        CType(Me.BannerPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DirectorySubmitGroup.ResumeLayout(False)
        Me.DirectorySubmitGroup.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SiteKeywordCaption As System.Windows.Forms.Label
    Friend WithEvents EngineCaption As System.Windows.Forms.Label
    Friend WithEvents ComparisonGrid As System.Windows.Forms.DataGridView
    Friend WithEvents HeaderPanel As System.Windows.Forms.Panel
    Friend WithEvents PageRankCaption As System.Windows.Forms.Label
    Friend WithEvents OwnSiteGroup As System.Windows.Forms.GroupBox
    Friend WithEvents GoogleLinksCaption As System.Windows.Forms.Label
    Friend WithEvents SelectedSiteGroup As System.Windows.Forms.GroupBox
    Friend WithEvents EngineValue As System.Windows.Forms.Label
    Friend WithEvents KeywordValue As System.Windows.Forms.Label
    Friend WithEvents OwnPageRankValue As System.Windows.Forms.Label
    Friend WithEvents DomainAgeCaption As System.Windows.Forms.Label
    Friend WithEvents YahooLinksCaption As System.Windows.Forms.Label
    Friend WithEvents DifferenceGroup As System.Windows.Forms.GroupBox
    Friend WithEvents OwnKeywordValue As System.Windows.Forms.Label
    Friend WithEvents OwnDomainAgeValue As System.Windows.Forms.Label
    Friend WithEvents OwnYahooLinksValue As System.Windows.Forms.Label
    Friend WithEvents OwnGoogleLinksValue As System.Windows.Forms.Label
    Friend WithEvents KeywordRateCaption As System.Windows.Forms.Label
    Friend WithEvents YahooCategoryCaption As System.Windows.Forms.Label
    Friend WithEvents OwnYahooCategoryValue As System.Windows.Forms.Label
    Friend WithEvents SelectedYahooCategoryValue As System.Windows.Forms.Label
    Friend WithEvents SelectedKeywordValue As System.Windows.Forms.Label
    Friend WithEvents SelectedDomainAgeValue As System.Windows.Forms.Label
    Friend WithEvents SelectedYahooLinksValue As System.Windows.Forms.Label
    Friend WithEvents SelectedGoogleLinksValue As System.Windows.Forms.Label
    Friend WithEvents SelectedPageRankValue As System.Windows.Forms.Label
    Friend WithEvents DifferenceYahooCategoryValue As System.Windows.Forms.Label
    Friend WithEvents DifferenceKeywordValue As System.Windows.Forms.Label
    Friend WithEvents DifferenceDomainAgeValue As System.Windows.Forms.Label
    Friend WithEvents DifferenceYahooLinksValue As System.Windows.Forms.Label
    Friend WithEvents DifferenceGoogleLinksValue As System.Windows.Forms.Label
    Friend WithEvents DifferencePageRankValue As System.Windows.Forms.Label
    Friend WithEvents ValueCommerceLink As System.Windows.Forms.LinkLabel
    Friend WithEvents BannerPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents DirectorySubmitGroup As System.Windows.Forms.GroupBox
    Friend WithEvents YahooDirectoryLink As System.Windows.Forms.LinkLabel
    Friend WithEvents SpacerPanel2 As System.Windows.Forms.Panel
    Friend WithEvents SpacerPanel3 As System.Windows.Forms.Panel
    Friend WithEvents LastUpdatedCaption As System.Windows.Forms.Label
    Friend WithEvents OwnLastUpdatedValue As System.Windows.Forms.Label
    Friend WithEvents OwnRankValue As System.Windows.Forms.Label
    Friend WithEvents RankCaption As System.Windows.Forms.Label
    Friend WithEvents SelectedLastUpdatedValue As System.Windows.Forms.Label
    Friend WithEvents SelectedRankValue As System.Windows.Forms.Label
    Friend WithEvents DifferenceLastUpdatedValue As System.Windows.Forms.Label
    Friend WithEvents DifferenceRankValue As System.Windows.Forms.Label
    Friend WithEvents SiteNameColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UrlColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GoogleRankColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents YahooRankColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PageRankColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GoogleBacklinksColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents YahooBacklinksColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DomainAgeColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents YahooCategoryColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KeywordDensityColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LastUpdatedColumn As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
End Namespace

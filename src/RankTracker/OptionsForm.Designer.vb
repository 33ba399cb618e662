Namespace RankTracker
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OptionsForm
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SearchSettingsGroup = New System.Windows.Forms.GroupBox
        Me.MobileHintTextBox = New System.Windows.Forms.TextBox
        Me.MobileCountCombo = New System.Windows.Forms.ComboBox
        Me.MobileCountLabel = New System.Windows.Forms.Label
        Me.YahooMobileCheck = New System.Windows.Forms.CheckBox
        Me.GoogleMobileCheck = New System.Windows.Forms.CheckBox
        Me.EngineHintTextBox = New System.Windows.Forms.TextBox
        Me.BaiduCheck = New System.Windows.Forms.CheckBox
        Me.YahooCheck = New System.Windows.Forms.CheckBox
        Me.BingCheck = New System.Windows.Forms.CheckBox
        Me.GoogleCheck = New System.Windows.Forms.CheckBox
        Me.EngineLabel = New System.Windows.Forms.Label
        Me.WwwHintTextBox = New System.Windows.Forms.TextBox
        Me.MaxCountHintTextBox = New System.Windows.Forms.TextBox
        Me.NoDistinctRadio = New System.Windows.Forms.RadioButton
        Me.DistinctRadio = New System.Windows.Forms.RadioButton
        Me.WwwLabel = New System.Windows.Forms.Label
        Me.ResultCountCombo = New System.Windows.Forms.ComboBox
        Me.ResultCountLabel = New System.Windows.Forms.Label
        Me.SaveButton = New System.Windows.Forms.Button
        Me.CancelButton = New System.Windows.Forms.Button
        Me.FolderLabel = New System.Windows.Forms.Label
        Me.FolderDialog = New System.Windows.Forms.FolderBrowserDialog
        Me.FolderSelectButton = New System.Windows.Forms.Button
        Me.MecabHintTextBox = New System.Windows.Forms.TextBox
        Me.KeywordGroup = New System.Windows.Forms.GroupBox
        Me.MecabNoteLabel = New System.Windows.Forms.Label
        Me.MecabPathTextBox = New System.Windows.Forms.TextBox
        Me.CharsetCombo = New System.Windows.Forms.ComboBox
        Me.CharsetLabel = New System.Windows.Forms.Label
        Me.ProxyGroup = New System.Windows.Forms.GroupBox
        Me.ProxyNoteTextBox = New System.Windows.Forms.TextBox
        Me.ProxyPortTextBox = New System.Windows.Forms.TextBox
        Me.PortLabel = New System.Windows.Forms.Label
        Me.AddressLabel = New System.Windows.Forms.Label
        Me.ProxyAddressTextBox = New System.Windows.Forms.TextBox
        Me.ProxyManualRadio = New System.Windows.Forms.RadioButton
        Me.ProxyNoneRadio = New System.Windows.Forms.RadioButton
        Me.ProxyIeRadio = New System.Windows.Forms.RadioButton
        Me.AutoSearchGroup = New System.Windows.Forms.GroupBox
        Me.RunTimeLabel = New System.Windows.Forms.Label
        Me.MinuteTextBox = New System.Windows.Forms.TextBox
        Me.HourTextBox = New System.Windows.Forms.TextBox
        Me.AutoSearchNoteTextBox = New System.Windows.Forms.TextBox
        Me.TimeSeparatorLabel = New System.Windows.Forms.Label
        Me.AutoSearchCheck = New System.Windows.Forms.CheckBox
        Me.ResultDisplayGroup = New System.Windows.Forms.GroupBox
        Me.ResultDisplayNoteTextBox = New System.Windows.Forms.TextBox
        Me.ResultDisplayLabel = New System.Windows.Forms.Label
        Me.ResultDisplayCountCombo = New System.Windows.Forms.ComboBox
        Me.SearchSettingsGroup.SuspendLayout()
        Me.KeywordGroup.SuspendLayout()
        Me.ProxyGroup.SuspendLayout()
        Me.AutoSearchGroup.SuspendLayout()
        Me.ResultDisplayGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'SearchSettingsGroup
        '
        Me.SearchSettingsGroup.Controls.Add(Me.MobileHintTextBox)
        Me.SearchSettingsGroup.Controls.Add(Me.MobileCountCombo)
        Me.SearchSettingsGroup.Controls.Add(Me.MobileCountLabel)
        Me.SearchSettingsGroup.Controls.Add(Me.YahooMobileCheck)
        Me.SearchSettingsGroup.Controls.Add(Me.GoogleMobileCheck)
        Me.SearchSettingsGroup.Controls.Add(Me.EngineHintTextBox)
        Me.SearchSettingsGroup.Controls.Add(Me.BaiduCheck)
        Me.SearchSettingsGroup.Controls.Add(Me.YahooCheck)
        Me.SearchSettingsGroup.Controls.Add(Me.BingCheck)
        Me.SearchSettingsGroup.Controls.Add(Me.GoogleCheck)
        Me.SearchSettingsGroup.Controls.Add(Me.EngineLabel)
        Me.SearchSettingsGroup.Controls.Add(Me.WwwHintTextBox)
        Me.SearchSettingsGroup.Controls.Add(Me.MaxCountHintTextBox)
        Me.SearchSettingsGroup.Controls.Add(Me.NoDistinctRadio)
        Me.SearchSettingsGroup.Controls.Add(Me.DistinctRadio)
        Me.SearchSettingsGroup.Controls.Add(Me.WwwLabel)
        Me.SearchSettingsGroup.Controls.Add(Me.ResultCountCombo)
        Me.SearchSettingsGroup.Controls.Add(Me.ResultCountLabel)
        Me.SearchSettingsGroup.Location = New System.Drawing.Point(12, 12)
        Me.SearchSettingsGroup.Name = "GroupBox2"
        Me.SearchSettingsGroup.Size = New System.Drawing.Size(712, 191)
        Me.SearchSettingsGroup.TabIndex = 4
        Me.SearchSettingsGroup.TabStop = False
        Me.SearchSettingsGroup.Text = "検索設定"
        '
        'MobileHintTextBox
        '
        Me.MobileHintTextBox.Location = New System.Drawing.Point(210, 43)
        Me.MobileHintTextBox.Multiline = True
        Me.MobileHintTextBox.Name = "TextBox5"
        Me.MobileHintTextBox.Size = New System.Drawing.Size(202, 55)
        Me.MobileHintTextBox.TabIndex = 19
        Me.MobileHintTextBox.Text = "最大検索件数を設定します。数値が大きくなるほど処理が遅くなります。"
        '
        'MobileCountCombo
        '
        Me.MobileCountCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MobileCountCombo.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MobileCountCombo.FormattingEnabled = True
        Me.MobileCountCombo.Items.AddRange(New Object() {"20", "50", "100"})
        Me.MobileCountCombo.Location = New System.Drawing.Point(331, 15)
        Me.MobileCountCombo.Name = "cmbMobCount"
        Me.MobileCountCombo.Size = New System.Drawing.Size(81, 23)
        Me.MobileCountCombo.TabIndex = 18
        '
        'MobileCountLabel
        '
        Me.MobileCountLabel.BackColor = System.Drawing.Color.RoyalBlue
        Me.MobileCountLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MobileCountLabel.ForeColor = System.Drawing.Color.White
        Me.MobileCountLabel.Location = New System.Drawing.Point(208, 16)
        Me.MobileCountLabel.Name = "Label9"
        Me.MobileCountLabel.Size = New System.Drawing.Size(117, 23)
        Me.MobileCountLabel.TabIndex = 17
        Me.MobileCountLabel.Text = "検索件数（モバイル）"
        Me.MobileCountLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'YahooMobileCheck
        '
        Me.YahooMobileCheck.AutoSize = True
        Me.YahooMobileCheck.Location = New System.Drawing.Point(558, 116)
        Me.YahooMobileCheck.Name = "ckYahooMob"
        Me.YahooMobileCheck.Size = New System.Drawing.Size(132, 16)
        Me.YahooMobileCheck.TabIndex = 16
        Me.YahooMobileCheck.Text = "Yahooモバイル(iモード)"
        Me.YahooMobileCheck.UseVisualStyleBackColor = True
        Me.YahooMobileCheck.Visible = False
        '
        'GoogleMobileCheck
        '
        Me.GoogleMobileCheck.AutoSize = True
        Me.GoogleMobileCheck.Location = New System.Drawing.Point(446, 116)
        Me.GoogleMobileCheck.Name = "ckGoogleMob"
        Me.GoogleMobileCheck.Size = New System.Drawing.Size(97, 16)
        Me.GoogleMobileCheck.TabIndex = 15
        Me.GoogleMobileCheck.Text = "Googleモバイル"
        Me.GoogleMobileCheck.UseVisualStyleBackColor = True
        '
        'EngineHintTextBox
        '
        Me.EngineHintTextBox.Location = New System.Drawing.Point(8, 138)
        Me.EngineHintTextBox.Multiline = True
        Me.EngineHintTextBox.Name = "TextBox3"
        Me.EngineHintTextBox.Size = New System.Drawing.Size(676, 38)
        Me.EngineHintTextBox.TabIndex = 14
        Me.EngineHintTextBox.Text = "順位を検索する検索エンジンを設定します。YahooモバイルはPCサイトの検索順位です。"
        '
        'BaiduCheck
        '
        Me.BaiduCheck.AutoSize = True
        Me.BaiduCheck.Location = New System.Drawing.Point(373, 116)
        Me.BaiduCheck.Name = "ckBaidu"
        Me.BaiduCheck.Size = New System.Drawing.Size(53, 16)
        Me.BaiduCheck.TabIndex = 13
        Me.BaiduCheck.Text = "Baidu"
        Me.BaiduCheck.UseVisualStyleBackColor = True
        '
        'YahooCheck
        '
        Me.YahooCheck.AutoSize = True
        Me.YahooCheck.Location = New System.Drawing.Point(210, 116)
        Me.YahooCheck.Name = "ckYahoo"
        Me.YahooCheck.Size = New System.Drawing.Size(55, 16)
        Me.YahooCheck.TabIndex = 12
        Me.YahooCheck.Text = "Yahoo"
        Me.YahooCheck.UseVisualStyleBackColor = True
        '
        'BingCheck
        '
        Me.BingCheck.AutoSize = True
        Me.BingCheck.Location = New System.Drawing.Point(301, 116)
        Me.BingCheck.Name = "ckBing"
        Me.BingCheck.Size = New System.Drawing.Size(47, 16)
        Me.BingCheck.TabIndex = 11
        Me.BingCheck.Text = "Bing"
        Me.BingCheck.UseVisualStyleBackColor = True
        '
        'GoogleCheck
        '
        Me.GoogleCheck.AutoSize = True
        Me.GoogleCheck.Location = New System.Drawing.Point(130, 116)
        Me.GoogleCheck.Name = "ckGoogle"
        Me.GoogleCheck.Size = New System.Drawing.Size(59, 16)
        Me.GoogleCheck.TabIndex = 10
        Me.GoogleCheck.Text = "Google"
        Me.GoogleCheck.UseVisualStyleBackColor = True
        '
        'EngineLabel
        '
        Me.EngineLabel.BackColor = System.Drawing.Color.RoyalBlue
        Me.EngineLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.EngineLabel.ForeColor = System.Drawing.Color.White
        Me.EngineLabel.Location = New System.Drawing.Point(6, 112)
        Me.EngineLabel.Name = "Label3"
        Me.EngineLabel.Size = New System.Drawing.Size(118, 23)
        Me.EngineLabel.TabIndex = 9
        Me.EngineLabel.Text = "対象検索エンジン"
        Me.EngineLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'WwwHintTextBox
        '
        Me.WwwHintTextBox.Location = New System.Drawing.Point(434, 43)
        Me.WwwHintTextBox.Multiline = True
        Me.WwwHintTextBox.Name = "TextBox2"
        Me.WwwHintTextBox.Size = New System.Drawing.Size(250, 55)
        Me.WwwHintTextBox.TabIndex = 8
        Me.WwwHintTextBox.Text = "WWWの有無を区別して順位を検索するかしないかを設定します。"
        '
        'MaxCountHintTextBox
        '
        Me.MaxCountHintTextBox.Location = New System.Drawing.Point(8, 44)
        Me.MaxCountHintTextBox.Multiline = True
        Me.MaxCountHintTextBox.Name = "TextBox1"
        Me.MaxCountHintTextBox.Size = New System.Drawing.Size(183, 55)
        Me.MaxCountHintTextBox.TabIndex = 7
        Me.MaxCountHintTextBox.Text = "最大検索件数を設定します。数値が大きくなるほど処理が遅くなります。"
        '
        'NoDistinctRadio
        '
        Me.NoDistinctRadio.AutoSize = True
        Me.NoDistinctRadio.Location = New System.Drawing.Point(608, 21)
        Me.NoDistinctRadio.Name = "rbNasi"
        Me.NoDistinctRadio.Size = New System.Drawing.Size(76, 16)
        Me.NoDistinctRadio.TabIndex = 6
        Me.NoDistinctRadio.TabStop = True
        Me.NoDistinctRadio.Text = "区別しない"
        Me.NoDistinctRadio.UseVisualStyleBackColor = True
        '
        'DistinctRadio
        '
        Me.DistinctRadio.AutoSize = True
        Me.DistinctRadio.Location = New System.Drawing.Point(536, 21)
        Me.DistinctRadio.Name = "rbAri"
        Me.DistinctRadio.Size = New System.Drawing.Size(66, 16)
        Me.DistinctRadio.TabIndex = 5
        Me.DistinctRadio.TabStop = True
        Me.DistinctRadio.Text = "区別する"
        Me.DistinctRadio.UseVisualStyleBackColor = True
        '
        'WwwLabel
        '
        Me.WwwLabel.BackColor = System.Drawing.Color.RoyalBlue
        Me.WwwLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.WwwLabel.ForeColor = System.Drawing.Color.White
        Me.WwwLabel.Location = New System.Drawing.Point(432, 15)
        Me.WwwLabel.Name = "Label2"
        Me.WwwLabel.Size = New System.Drawing.Size(98, 23)
        Me.WwwLabel.TabIndex = 4
        Me.WwwLabel.Text = "WWW有無"
        Me.WwwLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ResultCountCombo
        '
        Me.ResultCountCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ResultCountCombo.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ResultCountCombo.FormattingEnabled = True
        Me.ResultCountCombo.Items.AddRange(New Object() {"100", "200", "300", "400", "500"})
        Me.ResultCountCombo.Location = New System.Drawing.Point(110, 15)
        Me.ResultCountCombo.Name = "cmbCount"
        Me.ResultCountCombo.Size = New System.Drawing.Size(81, 23)
        Me.ResultCountCombo.TabIndex = 3
        '
        'ResultCountLabel
        '
        Me.ResultCountLabel.BackColor = System.Drawing.Color.RoyalBlue
        Me.ResultCountLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ResultCountLabel.ForeColor = System.Drawing.Color.White
        Me.ResultCountLabel.Location = New System.Drawing.Point(6, 15)
        Me.ResultCountLabel.Name = "Label1"
        Me.ResultCountLabel.Size = New System.Drawing.Size(98, 23)
        Me.ResultCountLabel.TabIndex = 1
        Me.ResultCountLabel.Text = "検索件数"
        Me.ResultCountLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SaveButton
        '
        Me.SaveButton.Location = New System.Drawing.Point(570, 496)
        Me.SaveButton.Name = "btnSetting"
        Me.SaveButton.Size = New System.Drawing.Size(75, 23)
        Me.SaveButton.TabIndex = 7
        Me.SaveButton.Text = "設定"
        Me.SaveButton.UseVisualStyleBackColor = True
        '
        'CancelButton
        '
        Me.CancelButton.Location = New System.Drawing.Point(649, 496)
        Me.CancelButton.Name = "btnCancel"
        Me.CancelButton.Size = New System.Drawing.Size(75, 23)
        Me.CancelButton.TabIndex = 8
        Me.CancelButton.Text = "キャンセル"
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'FolderLabel
        '
        Me.FolderLabel.BackColor = System.Drawing.Color.RoyalBlue
        Me.FolderLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FolderLabel.ForeColor = System.Drawing.Color.White
        Me.FolderLabel.Location = New System.Drawing.Point(6, 15)
        Me.FolderLabel.Name = "Label4"
        Me.FolderLabel.Size = New System.Drawing.Size(64, 23)
        Me.FolderLabel.TabIndex = 15
        Me.FolderLabel.Text = "フォルダ"
        Me.FolderLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FolderSelectButton
        '
        Me.FolderSelectButton.Location = New System.Drawing.Point(384, 15)
        Me.FolderSelectButton.Name = "btnFolderselect"
        Me.FolderSelectButton.Size = New System.Drawing.Size(75, 23)
        Me.FolderSelectButton.TabIndex = 16
        Me.FolderSelectButton.Text = "フォルダ選択"
        Me.FolderSelectButton.UseVisualStyleBackColor = True
        '
        'MecabHintTextBox
        '
        Me.MecabHintTextBox.Location = New System.Drawing.Point(6, 75)
        Me.MecabHintTextBox.Multiline = True
        Me.MecabHintTextBox.Name = "TextBox4"
        Me.MecabHintTextBox.Size = New System.Drawing.Size(453, 38)
        Me.MecabHintTextBox.TabIndex = 17
        Me.MecabHintTextBox.Text = "キーワード出現率を使用する場合はMecabのインストールが必要です。Mecabのインストールフォルダ、文字コードを設定します。※インストールフォルダに日本語を含まないでくださ" & _
            "い。"
        '
        'KeywordGroup
        '
        Me.KeywordGroup.Controls.Add(Me.MecabNoteLabel)
        Me.KeywordGroup.Controls.Add(Me.MecabPathTextBox)
        Me.KeywordGroup.Controls.Add(Me.CharsetCombo)
        Me.KeywordGroup.Controls.Add(Me.CharsetLabel)
        Me.KeywordGroup.Controls.Add(Me.FolderSelectButton)
        Me.KeywordGroup.Controls.Add(Me.MecabHintTextBox)
        Me.KeywordGroup.Controls.Add(Me.FolderLabel)
        Me.KeywordGroup.Location = New System.Drawing.Point(12, 209)
        Me.KeywordGroup.Name = "GroupBox1"
        Me.KeywordGroup.Size = New System.Drawing.Size(478, 126)
        Me.KeywordGroup.TabIndex = 9
        Me.KeywordGroup.TabStop = False
        Me.KeywordGroup.Text = "キーワード出現率設定"
        '
        'MecabNoteLabel
        '
        Me.MecabNoteLabel.AutoSize = True
        Me.MecabNoteLabel.Location = New System.Drawing.Point(163, 52)
        Me.MecabNoteLabel.Name = "Label6"
        Me.MecabNoteLabel.Size = New System.Drawing.Size(78, 12)
        Me.MecabNoteLabel.TabIndex = 21
        Me.MecabNoteLabel.Text = "通常はshift_jis"
        '
        'MecabPathTextBox
        '
        Me.MecabPathTextBox.Location = New System.Drawing.Point(76, 17)
        Me.MecabPathTextBox.Name = "txtmecab"
        Me.MecabPathTextBox.Size = New System.Drawing.Size(302, 19)
        Me.MecabPathTextBox.TabIndex = 20
        Me.MecabPathTextBox.Text = "C:\Program Files\MeCab"
        '
        'CharsetCombo
        '
        Me.CharsetCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CharsetCombo.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CharsetCombo.FormattingEnabled = True
        Me.CharsetCombo.Items.AddRange(New Object() {"shift_jis", "utf-8", "utf-16", "euc-jp"})
        Me.CharsetCombo.Location = New System.Drawing.Point(76, 46)
        Me.CharsetCombo.Name = "cmbmecab"
        Me.CharsetCombo.Size = New System.Drawing.Size(81, 23)
        Me.CharsetCombo.TabIndex = 19
        '
        'CharsetLabel
        '
        Me.CharsetLabel.BackColor = System.Drawing.Color.RoyalBlue
        Me.CharsetLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CharsetLabel.ForeColor = System.Drawing.Color.White
        Me.CharsetLabel.Location = New System.Drawing.Point(6, 47)
        Me.CharsetLabel.Name = "Label5"
        Me.CharsetLabel.Size = New System.Drawing.Size(64, 23)
        Me.CharsetLabel.TabIndex = 18
        Me.CharsetLabel.Text = "文字コード"
        Me.CharsetLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ProxyGroup
        '
        Me.ProxyGroup.Controls.Add(Me.ProxyNoteTextBox)
        Me.ProxyGroup.Controls.Add(Me.ProxyPortTextBox)
        Me.ProxyGroup.Controls.Add(Me.PortLabel)
        Me.ProxyGroup.Controls.Add(Me.AddressLabel)
        Me.ProxyGroup.Controls.Add(Me.ProxyAddressTextBox)
        Me.ProxyGroup.Controls.Add(Me.ProxyManualRadio)
        Me.ProxyGroup.Controls.Add(Me.ProxyNoneRadio)
        Me.ProxyGroup.Controls.Add(Me.ProxyIeRadio)
        Me.ProxyGroup.Location = New System.Drawing.Point(12, 341)
        Me.ProxyGroup.Name = "GroupBox3"
        Me.ProxyGroup.Size = New System.Drawing.Size(478, 149)
        Me.ProxyGroup.TabIndex = 10
        Me.ProxyGroup.TabStop = False
        Me.ProxyGroup.Text = "プロキシ設定"
        '
        'ProxyNoteTextBox
        '
        Me.ProxyNoteTextBox.Location = New System.Drawing.Point(199, 17)
        Me.ProxyNoteTextBox.Multiline = True
        Me.ProxyNoteTextBox.Name = "TextBox7"
        Me.ProxyNoteTextBox.Size = New System.Drawing.Size(250, 61)
        Me.ProxyNoteTextBox.TabIndex = 19
        Me.ProxyNoteTextBox.Text = "通常はIEの設定を使用するので特に変える必要はありません。使用しないを選択すると少し処理が早くなります。"
        '
        'ProxyPortTextBox
        '
        Me.ProxyPortTextBox.Location = New System.Drawing.Point(94, 116)
        Me.ProxyPortTextBox.Name = "txtproport"
        Me.ProxyPortTextBox.Size = New System.Drawing.Size(100, 19)
        Me.ProxyPortTextBox.TabIndex = 18
        Me.ProxyPortTextBox.Text = "8080"
        '
        'PortLabel
        '
        Me.PortLabel.BackColor = System.Drawing.Color.RoyalBlue
        Me.PortLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.PortLabel.ForeColor = System.Drawing.Color.White
        Me.PortLabel.Location = New System.Drawing.Point(24, 114)
        Me.PortLabel.Name = "Label8"
        Me.PortLabel.Size = New System.Drawing.Size(64, 23)
        Me.PortLabel.TabIndex = 17
        Me.PortLabel.Text = "ポート"
        Me.PortLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'AddressLabel
        '
        Me.AddressLabel.BackColor = System.Drawing.Color.RoyalBlue
        Me.AddressLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.AddressLabel.ForeColor = System.Drawing.Color.White
        Me.AddressLabel.Location = New System.Drawing.Point(24, 85)
        Me.AddressLabel.Name = "Label7"
        Me.AddressLabel.Size = New System.Drawing.Size(64, 23)
        Me.AddressLabel.TabIndex = 16
        Me.AddressLabel.Text = "アドレス"
        Me.AddressLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ProxyAddressTextBox
        '
        Me.ProxyAddressTextBox.Location = New System.Drawing.Point(94, 87)
        Me.ProxyAddressTextBox.Name = "txtproaddress"
        Me.ProxyAddressTextBox.Size = New System.Drawing.Size(231, 19)
        Me.ProxyAddressTextBox.TabIndex = 3
        '
        'ProxyManualRadio
        '
        Me.ProxyManualRadio.AutoSize = True
        Me.ProxyManualRadio.Location = New System.Drawing.Point(12, 62)
        Me.ProxyManualRadio.Name = "rbpro3"
        Me.ProxyManualRadio.Size = New System.Drawing.Size(121, 16)
        Me.ProxyManualRadio.TabIndex = 2
        Me.ProxyManualRadio.TabStop = True
        Me.ProxyManualRadio.Text = "プロキシを設定する。"
        Me.ProxyManualRadio.UseVisualStyleBackColor = True
        '
        'ProxyNoneRadio
        '
        Me.ProxyNoneRadio.AutoSize = True
        Me.ProxyNoneRadio.Location = New System.Drawing.Point(12, 40)
        Me.ProxyNoneRadio.Name = "rbpro2"
        Me.ProxyNoneRadio.Size = New System.Drawing.Size(131, 16)
        Me.ProxyNoneRadio.TabIndex = 1
        Me.ProxyNoneRadio.TabStop = True
        Me.ProxyNoneRadio.Text = "プロキシを使用しない。"
        Me.ProxyNoneRadio.UseVisualStyleBackColor = True
        '
        'ProxyIeRadio
        '
        Me.ProxyIeRadio.AutoSize = True
        Me.ProxyIeRadio.Location = New System.Drawing.Point(12, 18)
        Me.ProxyIeRadio.Name = "rbpro1"
        Me.ProxyIeRadio.Size = New System.Drawing.Size(156, 16)
        Me.ProxyIeRadio.TabIndex = 0
        Me.ProxyIeRadio.TabStop = True
        Me.ProxyIeRadio.Text = "IEの設定を使用（デフォルト）"
        Me.ProxyIeRadio.UseVisualStyleBackColor = True
        '
        'AutoSearchGroup
        '
        Me.AutoSearchGroup.Controls.Add(Me.RunTimeLabel)
        Me.AutoSearchGroup.Controls.Add(Me.MinuteTextBox)
        Me.AutoSearchGroup.Controls.Add(Me.HourTextBox)
        Me.AutoSearchGroup.Controls.Add(Me.AutoSearchNoteTextBox)
        Me.AutoSearchGroup.Controls.Add(Me.TimeSeparatorLabel)
        Me.AutoSearchGroup.Controls.Add(Me.AutoSearchCheck)
        Me.AutoSearchGroup.Location = New System.Drawing.Point(496, 209)
        Me.AutoSearchGroup.Name = "GroupBox4"
        Me.AutoSearchGroup.Size = New System.Drawing.Size(228, 126)
        Me.AutoSearchGroup.TabIndex = 11
        Me.AutoSearchGroup.TabStop = False
        Me.AutoSearchGroup.Text = "自動検索"
        '
        'RunTimeLabel
        '
        Me.RunTimeLabel.AutoSize = True
        Me.RunTimeLabel.Location = New System.Drawing.Point(8, 41)
        Me.RunTimeLabel.Name = "Label11"
        Me.RunTimeLabel.Size = New System.Drawing.Size(53, 12)
        Me.RunTimeLabel.TabIndex = 23
        Me.RunTimeLabel.Text = "実行時刻"
        '
        'MinuteTextBox
        '
        Me.MinuteTextBox.Location = New System.Drawing.Point(124, 38)
        Me.MinuteTextBox.MaxLength = 2
        Me.MinuteTextBox.Name = "txtHun"
        Me.MinuteTextBox.Size = New System.Drawing.Size(34, 19)
        Me.MinuteTextBox.TabIndex = 22
        '
        'HourTextBox
        '
        Me.HourTextBox.Location = New System.Drawing.Point(67, 38)
        Me.HourTextBox.MaxLength = 2
        Me.HourTextBox.Name = "txtJi"
        Me.HourTextBox.Size = New System.Drawing.Size(34, 19)
        Me.HourTextBox.TabIndex = 21
        '
        'AutoSearchNoteTextBox
        '
        Me.AutoSearchNoteTextBox.Location = New System.Drawing.Point(11, 65)
        Me.AutoSearchNoteTextBox.Multiline = True
        Me.AutoSearchNoteTextBox.Name = "TextBox6"
        Me.AutoSearchNoteTextBox.Size = New System.Drawing.Size(211, 48)
        Me.AutoSearchNoteTextBox.TabIndex = 20
        Me.AutoSearchNoteTextBox.Text = "指定時刻に検索を実行します。※ツールが起動されていないと動作しません。"
        '
        'TimeSeparatorLabel
        '
        Me.TimeSeparatorLabel.AutoSize = True
        Me.TimeSeparatorLabel.Location = New System.Drawing.Point(107, 41)
        Me.TimeSeparatorLabel.Name = "Label10"
        Me.TimeSeparatorLabel.Size = New System.Drawing.Size(11, 12)
        Me.TimeSeparatorLabel.TabIndex = 17
        Me.TimeSeparatorLabel.Text = "："
        '
        'AutoSearchCheck
        '
        Me.AutoSearchCheck.AutoSize = True
        Me.AutoSearchCheck.Location = New System.Drawing.Point(6, 18)
        Me.AutoSearchCheck.Name = "chkAutoSearch"
        Me.AutoSearchCheck.Size = New System.Drawing.Size(100, 16)
        Me.AutoSearchCheck.TabIndex = 16
        Me.AutoSearchCheck.Text = "自動検索を行う"
        Me.AutoSearchCheck.UseVisualStyleBackColor = True
        '
        'ResultDisplayGroup
        '
        Me.ResultDisplayGroup.Controls.Add(Me.ResultDisplayCountCombo)
        Me.ResultDisplayGroup.Controls.Add(Me.ResultDisplayLabel)
        Me.ResultDisplayGroup.Controls.Add(Me.ResultDisplayNoteTextBox)
        Me.ResultDisplayGroup.Location = New System.Drawing.Point(496, 341)
        Me.ResultDisplayGroup.Name = "GroupBox5"
        Me.ResultDisplayGroup.Size = New System.Drawing.Size(228, 149)
        Me.ResultDisplayGroup.TabIndex = 12
        Me.ResultDisplayGroup.TabStop = False
        Me.ResultDisplayGroup.Text = "検索結果の表示件数"
        '
        'ResultDisplayNoteTextBox
        '
        Me.ResultDisplayNoteTextBox.Location = New System.Drawing.Point(10, 47)
        Me.ResultDisplayNoteTextBox.Multiline = True
        Me.ResultDisplayNoteTextBox.Name = "TextBox10"
        Me.ResultDisplayNoteTextBox.Size = New System.Drawing.Size(211, 90)
        Me.ResultDisplayNoteTextBox.TabIndex = 20
        Me.ResultDisplayNoteTextBox.Text = "検索結果の表示件数を設定します。10件と100件では順位に誤差がでます。10件の場合は検索エンジンのアクセス数が10倍になるため多くのキーワードが設定されている場合、途中でア" & _
            "クセスできなくなる可能性が高くなります。"
        '
        'ResultDisplayLabel
        '
        Me.ResultDisplayLabel.BackColor = System.Drawing.Color.RoyalBlue
        Me.ResultDisplayLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ResultDisplayLabel.ForeColor = System.Drawing.Color.White
        Me.ResultDisplayLabel.Location = New System.Drawing.Point(9, 18)
        Me.ResultDisplayLabel.Name = "Label14"
        Me.ResultDisplayLabel.Size = New System.Drawing.Size(64, 23)
        Me.ResultDisplayLabel.TabIndex = 24
        Me.ResultDisplayLabel.Text = "件数"
        Me.ResultDisplayLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ResultDisplayCountCombo
        '
        Me.ResultDisplayCountCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ResultDisplayCountCombo.Font = New System.Drawing.Font("MS UI Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ResultDisplayCountCombo.FormattingEnabled = True
        Me.ResultDisplayCountCombo.Items.AddRange(New Object() {"100", "10"})
        Me.ResultDisplayCountCombo.Location = New System.Drawing.Point(79, 18)
        Me.ResultDisplayCountCombo.Name = "cmbKekkaCnt"
        Me.ResultDisplayCountCombo.Size = New System.Drawing.Size(58, 23)
        Me.ResultDisplayCountCombo.TabIndex = 25
        '
        'OptionsForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(732, 532)
        Me.ControlBox = False
        Me.Controls.Add(Me.ResultDisplayGroup)
        Me.Controls.Add(Me.AutoSearchGroup)
        Me.Controls.Add(Me.ProxyGroup)
        Me.Controls.Add(Me.KeywordGroup)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.SearchSettingsGroup)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmOption"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "オプション"
        Me.SearchSettingsGroup.ResumeLayout(False)
        Me.SearchSettingsGroup.PerformLayout()
        Me.KeywordGroup.ResumeLayout(False)
        Me.KeywordGroup.PerformLayout()
        Me.ProxyGroup.ResumeLayout(False)
        Me.ProxyGroup.PerformLayout()
        Me.AutoSearchGroup.ResumeLayout(False)
        Me.AutoSearchGroup.PerformLayout()
        Me.ResultDisplayGroup.ResumeLayout(False)
        Me.ResultDisplayGroup.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SearchSettingsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents ResultCountCombo As System.Windows.Forms.ComboBox
    Friend WithEvents ResultCountLabel As System.Windows.Forms.Label
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend Shadows WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents WwwHintTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MaxCountHintTextBox As System.Windows.Forms.TextBox
    Friend WithEvents NoDistinctRadio As System.Windows.Forms.RadioButton
    Friend WithEvents DistinctRadio As System.Windows.Forms.RadioButton
    Friend WithEvents WwwLabel As System.Windows.Forms.Label
    Friend WithEvents EngineHintTextBox As System.Windows.Forms.TextBox
    Friend WithEvents BaiduCheck As System.Windows.Forms.CheckBox
    Friend WithEvents YahooCheck As System.Windows.Forms.CheckBox
    Friend WithEvents BingCheck As System.Windows.Forms.CheckBox
    Friend WithEvents GoogleCheck As System.Windows.Forms.CheckBox
    Friend WithEvents EngineLabel As System.Windows.Forms.Label
    Friend WithEvents FolderLabel As System.Windows.Forms.Label
    Friend WithEvents FolderDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents FolderSelectButton As System.Windows.Forms.Button
    Friend WithEvents MecabHintTextBox As System.Windows.Forms.TextBox
    Friend WithEvents KeywordGroup As System.Windows.Forms.GroupBox
    Friend WithEvents CharsetCombo As System.Windows.Forms.ComboBox
    Friend WithEvents CharsetLabel As System.Windows.Forms.Label
    Friend WithEvents MecabPathTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MecabNoteLabel As System.Windows.Forms.Label
    Friend WithEvents ProxyGroup As System.Windows.Forms.GroupBox
    Friend WithEvents ProxyPortTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PortLabel As System.Windows.Forms.Label
    Friend WithEvents AddressLabel As System.Windows.Forms.Label
    Friend WithEvents ProxyAddressTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ProxyManualRadio As System.Windows.Forms.RadioButton
    Friend WithEvents ProxyNoneRadio As System.Windows.Forms.RadioButton
    Friend WithEvents ProxyIeRadio As System.Windows.Forms.RadioButton
    Friend WithEvents ProxyNoteTextBox As System.Windows.Forms.TextBox
    Friend WithEvents GoogleMobileCheck As System.Windows.Forms.CheckBox
    Friend WithEvents YahooMobileCheck As System.Windows.Forms.CheckBox
    Friend WithEvents MobileHintTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MobileCountCombo As System.Windows.Forms.ComboBox
    Friend WithEvents MobileCountLabel As System.Windows.Forms.Label
    Friend WithEvents AutoSearchGroup As System.Windows.Forms.GroupBox
    Friend WithEvents AutoSearchCheck As System.Windows.Forms.CheckBox
    Friend WithEvents AutoSearchNoteTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TimeSeparatorLabel As System.Windows.Forms.Label
    Friend WithEvents RunTimeLabel As System.Windows.Forms.Label
    Friend WithEvents MinuteTextBox As System.Windows.Forms.TextBox
    Friend WithEvents HourTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ResultDisplayGroup As System.Windows.Forms.GroupBox
    Friend WithEvents ResultDisplayNoteTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ResultDisplayLabel As System.Windows.Forms.Label
    Friend WithEvents ResultDisplayCountCombo As System.Windows.Forms.ComboBox

End Class
End Namespace

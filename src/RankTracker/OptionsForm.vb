' Options dialog that shows the settings held by a MainForm instance and hands edits back to it.
' On load, each control is filled from that instance's fields, and Save passes the form to its
' SaveSettings before closing. CurrentSettings must be assigned before the form loads.
Namespace RankTracker
Public Class OptionsForm
    ''' <summary>
    ''' This one object is both the source of every displayed value and the receiver of the save.
    ''' </summary>
    Public CurrentSettings As MainForm


    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        ' Passing Me lets SaveSettings read this form's controls, and the form closes only after
        ' that call returns.
        CurrentSettings.SaveSettings(Me)
        Me.Close()
    End Sub

    Private Sub OptionsForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.ResultCountCombo.Text = CStr(CurrentSettings._searchCount)
        Me.MobileCountCombo.Text = CStr(CurrentSettings.MobileRankLimit)
        Me.GoogleCheck.Checked = CurrentSettings._useGoogle
        Me.YahooCheck.Checked = CurrentSettings._useYahoo
        Me.BingCheck.Checked = CurrentSettings._useBing
        Me.BaiduCheck.Checked = CurrentSettings._useBaidu
        Me.GoogleMobileCheck.Checked = CurrentSettings._useGoogleMobile
        Me.YahooMobileCheck.Checked = CurrentSettings._useYahooMobile
        Me.ResultDisplayCountCombo.Text = CStr(CurrentSettings._resultCount)
        ' The two radios are always set as opposites, so exactly one is checked, and
        ' DistinctRadio follows DistinguishWww directly.
        Me.DistinctRadio.Checked = CurrentSettings.DistinguishWww
        Me.NoDistinctRadio.Checked = Not (CurrentSettings.DistinguishWww)
        Me.MecabPathTextBox.Text = CurrentSettings._mecabFolder

        Me.CharsetCombo.Text = CurrentSettings._mecabMojiCode
        ' ProxyMode is compared as text, so any value other than "1", "2" or "3" leaves all three
        ' radios at their designer state.
        If CurrentSettings.ProxyMode = "1" Then
            Me.ProxyIeRadio.Checked = True
        ElseIf CurrentSettings.ProxyMode = "2" Then
            Me.ProxyNoneRadio.Checked = True
        ElseIf CurrentSettings.ProxyMode = "3" Then
            Me.ProxyManualRadio.Checked = True
        End If
        ' Host and port are filled whatever the proxy mode is.
        Me.ProxyAddressTextBox.Text = CurrentSettings.ProxyHost
        Me.ProxyPortTextBox.Text = CurrentSettings.ProxyPort
        Me.AutoSearchCheck.Checked = CurrentSettings.AutoSearchEnabled
        Me.HourTextBox.Text = CurrentSettings.AutoSearchHour
        Me.MinuteTextBox.Text = CurrentSettings.AutoSearchMinute
    End Sub


    Private Sub CancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        ' Closing without calling SaveSettings discards every edit made in this dialog.
        Me.Close()
    End Sub

    Private Sub FolderSelectButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FolderSelectButton.Click
        ' The path text changes only on OK, so cancelling the folder picker keeps the previous
        ' value.
        If Me.FolderDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.MecabPathTextBox.Text = Me.FolderDialog.SelectedPath
        End If
    End Sub
End Class
End Namespace

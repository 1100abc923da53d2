''' <summary>
''' Collects an INI file path and a channel choice, then closes; the caller reads the two public
''' fields afterward. Browse fills the path box, which can also be typed into, and OK copies the box
''' text and the checked channel into the fields.
''' </summary>
Public Class Form_BROWSEINI

    '/////PUBLIC変数///////////////////////////////////////////////////////////
    Public strIniFilePath As String     '初期化ファイルパス
    '/////PUBLIC変数///////////////////////////////////////////////////////////

    '/////PUBLIC変数///////////////////////////////////////////////////////////
    Public SelectChannelNo As Integer

    '/////PUBLIC変数///////////////////////////////////////////////////////////

    '/////Browse ボタン押下時処理//////////////////////////////////////////////
    Private Sub ButtonBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBrowse.Click
        ' The dialog lists only .ini files.
        OpenFileDialog1.Filter = "iniファイル(*.ini;)|*.ini;"
        OpenFileDialog1.DefaultExt = "INI"
        OpenFileDialog1.ShowDialog()

        'ファイルが選択された場合、PATHを取得し表示する
        If OpenFileDialog1.FileNames.Length > 0 Then
            TextBoxPath.Text = OpenFileDialog1.FileName
        End If
    End Sub
    '/////////////////////////////////////////////////////////////////////////

    '/////OK ボタン押下時処理//////////////////////////////////////////////////
    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        ' The box text is taken as-is, so a typed path is not checked for existence.
        strIniFilePath = TextBoxPath.Text

        'オープンするCH選択
        If (RadioButtonCH0.Checked = True) Then
            ' The channel number is the radio button's TabIndex, so changing the tab order
            ' renumbers the channels. If no button is checked, the field keeps its previous value.
            SelectChannelNo = RadioButtonCH0.TabIndex
        ElseIf (RadioButtonCH1.Checked = True) Then
            SelectChannelNo = RadioButtonCH1.TabIndex
        ElseIf (RadioButtonCH2.Checked = True) Then
            SelectChannelNo = RadioButtonCH2.TabIndex
        ElseIf (RadioButtonCH3.Checked = True) Then
            SelectChannelNo = RadioButtonCH3.TabIndex
        End If

        '入力されている場合、OKを返す
        If strIniFilePath.Length > 0 Then
            ' With an empty path the result stays unset, so the caller does not receive OK.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If

        '非表示にする
        Me.Close()

    End Sub
    '/////////////////////////////////////////////////////////////////////////

End Class

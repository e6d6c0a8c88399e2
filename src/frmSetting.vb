''' <summary>
''' 設定画面（Shift+F5）。タグプリンターの通信ポートと通信速度を変更し、
''' frmSK0310 の画面定義（INI\SK0310_タグ発行.xml）へ保存します。
''' </summary>
Public Class frmSetting

    ''' <summary>
    ''' Shows frmSK0310's stored port and baud rate each time the dialog becomes visible. On OK it
    ''' writes the two text boxes back into that form's screen definition, saves it with
    ''' subSaveMyXML, refreshes the main form's labels and closes with OK. F1 closes with Cancel and
    ''' leaves the stored values untouched, while F12 runs the same path as clicking OK. The port is
    ''' stored as a bare number and shown with a COM prefix.
    ''' </summary>
    Private Sub frmSetting_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Not Me.Visible Then Exit Sub
        '開くたびに現在の設定を表示
        Me.txtPort.Text = frmSK0310.mXml画面定義.XmlPort
        Me.txtBaudRate.Text = frmSK0310.mXml画面定義.XmlBaudRate
        Me.txtPort.Focus()
    End Sub

    Private Sub frmSetting_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.F1               'Ｆ１戻る
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Case Keys.F12              'Ｆ１２設定
                Me.btnOK.PerformClick()
        End Select
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        '画面定義へセットして保存し、メイン画面の表示も変える
        With frmSK0310
            .mXml画面定義.XmlPort = Me.txtPort.Text
            .mXml画面定義.XmlBaudRate = Me.txtBaudRate.Text
            .subSaveMyXML()
            ' A stored port of "2" is shown as "COM2", which SettingTests checks.
            .lblPortNum.Text = "COM" + .mXml画面定義.XmlPort
            .lblBaudRate.Text = .mXml画面定義.XmlBaudRate
        End With
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

End Class

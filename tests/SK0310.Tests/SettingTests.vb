Imports System.IO

''' <summary>設定画面：Shift+F5 の処理から通信ポートを変えます。</summary>
Public Class SettingTests

    ''' <summary>
    ''' Opens frmSetting through the main form's F設定 key. It checks that OK shows the new port on
    ''' the main form as COM2 and writes &lt;XmlPort&gt;2&lt;/XmlPort&gt; into the INI file, and
    ''' that btnExit after typing 3 changes neither. fncOpenSetting returns the dialog and hands
    ''' back through ar the pending key call, which each step ends with subUIEnd once the dialog has
    ''' closed. The Finally block puts port 1 back on the form and its label and calls subResetIni,
    ''' so later tests do not start with port 2.
    ''' </summary>
    Private Function fncOpenSetting(ByVal frm As frmSK0310, ByRef ar As IAsyncResult) As frmSetting
        ar = fncFkey(frm, F設定)
        Return fncWaitForm(Of frmSetting)()
    End Function

    <Fact>
    Public Sub Setting_OkSavesPortAndShowsIt_CancelChangesNothing()
        Dim frm As frmSK0310 = fncMain()
        Dim strIni As String = Path.Combine(gstrBinDir, "INI", "SK0310_タグ発行.xml")
        Dim ar As IAsyncResult = Nothing
        Try
            Dim frmSet As frmSetting = fncOpenSetting(frm, ar)
            Assert.Equal({"1", "9600"}, fncUI(Function() New String() {frmSet.txtPort.Text, frmSet.txtBaudRate.Text}))
            subUI(Sub()
                      frmSet.txtPort.Text = "2"
                      frmSet.btnOK.PerformClick()
                  End Sub)
            subUIEnd(ar)
            Assert.Equal("COM2", fncUI(Function() frm.lblPortNum.Text))
            Assert.Contains("<XmlPort>2</XmlPort>", File.ReadAllText(strIni))

            frmSet = fncOpenSetting(frm, ar)
            Assert.Equal("2", fncUI(Function() frmSet.txtPort.Text))
            subUI(Sub()
                      frmSet.txtPort.Text = "3"
                      frmSet.btnExit.PerformClick()
                  End Sub)
            subUIEnd(ar)
            Assert.Equal("COM2", fncUI(Function() frm.lblPortNum.Text))
            Assert.Contains("<XmlPort>2</XmlPort>", File.ReadAllText(strIni))
        Finally
            subUI(Sub()
                      frm.mXml画面定義.XmlPort = "1"
                      frm.lblPortNum.Text = "COM1"
                  End Sub)
            subResetIni()
        End Try
    End Sub

End Class

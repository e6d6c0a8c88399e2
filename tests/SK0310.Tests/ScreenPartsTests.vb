''' <summary>入力ボックス・ファンクションキーパネル。キーは実際の X のキーで送ります。</summary>
Public Class ScreenPartsTests

    ''' <summary>
    ''' Exercises the main form's function-key panel and the 種別 box. A disabled key leaves the
    ''' message unchanged, the 検索 button clicked through xdotool and F11 run the same search, and
    ''' Shift+F1 opens the staff list. 種別 refuses other characters and out-of-range values and keeps
    ''' focus, and Return on an empty 種別 fills in 0 and moves on.
    ''' </summary>
    <Fact>
    Public Sub FunctionKeys_DisabledIgnored_EnabledReachForm_ShiftF1IsSlot13()
        subCloseMain()
        Dim frm As frmSK0310 = fncMain()
        subUI(Sub() frm.txt種別.Focus())

        ' F3（中止）は発行中以外は使用不可：メッセージを消さない
        subKeys("F3")
        ' The guide message is still there, which shows F3 did nothing.
        Assert.Equal("検索条件：　発注／仕入を指定して下さい", fncUI(Function() frm.CntFP.mcntFPstrMsg))

        ' 使用可の 検索 ボタンのクリックと F11 キーは同じ処理（発注で検索した後、仕入で検索）
        subUI(Sub() frm.txt種別.Text = "1")
        Dim ptButton As Point = fncUI(Function()
                                          Dim btn As Button = frm.CntFP.Controls.OfType(Of Button).First(Function(b) b.Text = "検索")
                                          ' The centre is taken in client coordinates with integer
                                          ' halves and turned into screen coordinates for xdotool;
                                          ' for example, a 90×36 button is clicked at offset (45,
                                          ' 18).
                                          Return btn.PointToScreen(New Point(btn.Width \ 2, btn.Height \ 2))
                                      End Function)
        ' WaitForExit returns only after xdotool finishes, so the click has been sent before the
        ' wait below starts.
        Process.Start("xdotool", String.Format("mousemove {0} {1} click 1", ptButton.X, ptButton.Y)).WaitForExit()
        ' Checking the first row's DENPNONM tells the 発注 result apart from the later 仕入 search.
        subWaitFor(Function() fncUI(Function() frm.dgvTAG.RowCount > 0 AndAlso frm.dgvTAG.Rows(0).Cells("DENPNONM").Value.ToString = "発注"))
        subUI(Sub()
                  frm.txt種別.Focus()
                  frm.txt種別.Text = "2"
              End Sub)
        subKeys("F11")
        subWaitFor(Function() fncUI(Function() frm.dgvTAG.RowCount > 0 AndAlso frm.dgvTAG.Rows(0).Cells("DENPNONM").Value.ToString = "仕入"))

        ' Shift+F1 は 13（担当者）
        subUI(Sub() frm.txt種別.Focus())
        subKeys("shift+F1")
        Dim frmPick As frmMASTER_GET.mfrmMASTER_GET = fncWaitForm(Of frmMASTER_GET.mfrmMASTER_GET)()
        Assert.Equal("担当者一覧", fncUI(Function() frmPick.Text))
        ' Cancelling closes the staff list so it does not block later tests.
        subUI(Sub() frmPick.DialogResult = DialogResult.Cancel)
    End Sub

    <Fact>
    Public Sub Type_TakesOnly012_RefusesOutOfRangeAndKeepsFocus()
        Dim frm As frmSK0310 = fncMain()
        subUI(Sub()
                  frm.txt種別.Text = "0"
                  frm.txt種別.Focus()
              End Sub)

        ' The text stays "0" because both keys are refused.
        subKeys("5", "a")
        Assert.Equal("0", fncUI(Function() frm.txt種別.Text))

        subKeys("1", "2", "Tab")
        ' The value left after typing is outside 0–2, so leaving with Tab shows the message
        ' instead of moving on.
        Assert.Equal("入力の値が正しくありません", fncAnswerMessage())
        subIdle()
        Assert.True(fncUI(Function() frm.txt種別.Focused))

        subKeys("BackSpace", "BackSpace", "2", "Tab")
        Assert.Equal("2", fncUI(Function() frm.txt種別.Text))
        Assert.True(fncUI(Function() frm.txt品番.Focused))
    End Sub

    <Fact>
    Public Sub Enter_MovesToNextField_EmptyNumericTakesDefault()
        Dim frm As frmSK0310 = fncMain()
        subUI(Sub()
                  frm.txt種別.Text = ""
                  frm.txt種別.Focus()
              End Sub)

        subKeys("Return")
        Assert.True(fncUI(Function() frm.txt品番.Focused))
        ' Return on the empty box fills in the default "0" as focus moves to 品番.
        Assert.Equal("0", fncUI(Function() frm.txt種別.Text))
    End Sub

End Class

''' <summary>手動発行：frmManual を F9 で開き、商品の参照と発行を動かします。</summary>
Public Class ManualTests

    ''' <summary>F9 で手動発行画面を開き、初期表示を待って act を行い、戻る で閉じます。</summary>
    Private Sub subWithManual(ByVal act As Action(Of frmManual))
        ' Drives frmManual, opened from the main form's F印刷 key, by setting its controls on the UI
        ' thread and sending keys. It checks the fields filled from a JAN lookup, the message for
        ' unknown codes, the size-name function and the text sent to the tag printer.
        ' subWithManual wraps each test that uses the form: it waits for store 10 to show before
        ' acting and closes the form afterwards even when an assertion fails, so the dialog is not
        ' left open for the next test. Printer checks read only the output written after a size
        ' mark taken before issuing.
        Dim ar As IAsyncResult = fncFkey(fncMain(), F印刷)
        Dim frm As frmManual = fncWaitForm(Of frmManual)()
        Try
            ' Waiting for both the store code and its name means the initial load has finished
            ' before the test touches any field.
            subWaitFor(Function() fncUI(Function() frm.txtTenpo.Text = "10" AndAlso frm.lblTenpoNM.Text = "婦人事業部"))
            act(frm)
        Finally
            ' 画面の例外の後、閉じる時の入力チェックのメッセージで試験が止まらないよう、待ち時間付きで閉じる
            subUIEnd(fncUIBegin(Sub() frm.btnExit.PerformClick()))
            ' Waits on the F-key call started above, which is still pending while frmManual is
            ' open.
            subUIEnd(ar)
        End Try
    End Sub

    ''' <summary>JAN を入れて Enter を押します。</summary>
    Private Sub subJAN(ByVal frm As frmManual, ByVal strJAN As String)
        ' txtJAN gets focus first so the Return sent next is handled by that box.
        subUI(Sub()
                  frm.txtJAN.Focus()
                  frm.txtJAN.Text = strJAN
              End Sub)
        subKeys("Return")
    End Sub

    <Fact>
    Public Sub JanLookup_FillsEveryField()
        subWithManual(Sub(frm)
                          subJAN(frm, "4901234567900")
                          Assert.Equal({"トートバッグ", "ホワイト", "フリーサイ", "バッグ", "200", "委託", "夏", "2026/04/15", "企画", "B-2001", "3,300", "3,000"},
                                       fncUI(Function() New String() {frm.txtJAN_NM.Text, frm.txtCOLONM.Text, frm.txtSIZENM.Text, frm.txtBUMONNM.Text, frm.txtSIIRE.Text, frm.cboITAK.Text,
                                                                      frm.txtKISETU.Text, frm.txtDate.Text, frm.txtHINKUBN.Text, frm.txtHINBAN.Text, frm.txtUKINS.Text, frm.txtUKIN.Text}))

                          ' ZONE 0 の部門は部門名、買取
                          subJAN(frm, "4901234567894")
                          Assert.Equal({"婦人服", "買取"}, fncUI(Function() New String() {frm.txtBUMONNM.Text, frm.cboITAK.Text}))
                      End Sub)
    End Sub

    <Fact>
    Public Sub UnknownJan_ShowsMessage()
        subWithManual(Sub(frm)
                          subJAN(frm, "123")
                          Assert.Equal("この商品はありません。", fncAnswerMessage())

                          ' 数字でない商品コード（貼り付け）は 0 として引く
                          subJAN(frm, "abc")
                          Assert.Equal("この商品はありません。", fncAnswerMessage())
                          ' After "abc", the box holds "0", the value that was looked up.
                          Assert.Equal("0", fncUI(Function() frm.txtJAN.Text))
                      End Sub)
    End Sub

    <Fact>
    Public Sub SizeName_CutTo10Bytes_DivisionGivesSizeKind()
        fncMain()
        ' Size kind 6 with size 4 gives the cut name "フリーサイ"; the third call, with division 999,
        ' gives an empty name.
        Assert.Equal({"フリーサイ", "Ｍ", ""}, fncUI(Function() New String() {fncGetSIZE_NM(6, 4), fncGetSIZE_NM(0, 2, 101), fncGetSIZE_NM(6, 2, 999)}))
    End Sub

    <Fact>
    Public Sub ManualIssue_SendsLookedUpAndTypedValues()
        subWithManual(Sub(frm)
                          subJAN(frm, "4901234567894")
                          ' Only printer output written after this mark is examined, so earlier
                          ' tests' tags do not count.
                          Dim lngStart As Long = fncPrinterSize()

                          ' 枚数が空の時は発行しない
                          subUI(Sub()
                                    frm.txt枚数.Text = ""
                                    frm.txt枚数.Focus()
                                End Sub)
                          subKeys("F12")
                          Assert.Equal("入力の値が正しくありません", fncAnswerMessage())
                          ' An unchanged size proves the empty count sent nothing to the printer.
                          Assert.Equal(lngStart, fncPrinterSize())

                          subUI(Sub()
                                    frm.txt枚数.Text = "4"
                                    frm.txt枚数.Focus()
                                End Sub)
                          subKeys("F12")
                          ' A split giving more than two pieces means at least two closing braces
                          ' have been written.
                          subWaitFor(Function() fncPrinted(lngStart).Split("}"c).Length > 2)
                          Dim strOut As String = fncPrinted(lngStart)
                          ' The number of "{B00," pieces minus one counts issue commands, and
                          ' exactly one is expected.
                          Assert.Equal(1, strOut.Split({"{B00,"}, StringSplitOptions.None).Length - 1)
                          ' The count 4 is sent as "0004", and the text fields arrive in
                          ' full-width form, such as "１００" and the date "２０２６０３０１".
                          Assert.Contains("{B00,0004,0,1,1,0,C;JAMSWEET|J01""ワンピース |J02""Ｍ |J03""ブラック |J04""　　　　　婦人服 |J05""１００ |J06""カイ |J07""春 |J08""２０２６０３０１ |", strOut)

                          ' テストモードでは入力した値をそのまま送る
                          lngStart = fncPrinterSize()
                          subUI(Sub()
                                    frm.rbnTest.Checked = True
                                    frm.txtJAN.Text = "123"
                                    frm.txtJAN_NM.Text = "テスト品"
                                    ' Index 1 of cboITAK is what produces J06 "イ" in the checks
                                    ' below.
                                    frm.cboITAK.SelectedIndex = 1
                                    frm.txtUKINS.Text = "1,100"
                                    frm.txtUKIN.Text = "1,000"
                                    frm.txt枚数.Text = "1"
                                End Sub)
                          subUI(Sub() frm.btn発行.PerformClick())
                          subWaitFor(Function() fncPrinted(lngStart).Split("}"c).Length > 2)
                          strOut = fncPrinted(lngStart)
                          Assert.Contains("{B00,0001,0,1,1,0,C;JAMSWEET|J01""テスト品 |", strOut)
                          Assert.Contains("|J06""イ |", strOut)
                          ' The typed JAN "123" is sent zero-padded to 13 digits, and the typed
                          ' price "1,100" is sent as "  \1,100".
                          Assert.Contains("|B11;0000000000123|T12;  \1,100|", strOut)
                      End Sub)
    End Sub

End Class

''' <summary>検索・発行・完了。データベースとタグプリンターの代替に対して動かします。</summary>
Public Class TagTests

    ''' <summary>検索条件の欄に入って条件をセットします。</summary>
    Private Sub subCondition(ByVal frm As frmSK0310, ByVal strType As String, ByVal strFrom As String, ByVal strTo As String, ByVal strHinban As String)
        ' Runs search, issue and completion on the main form. subCondition fills 種別, the two 仕入
        ' codes and 品番; subSearch presses F検索 and waits for the call to end; subSearchNone also
        ' expects and closes the no-data message. fncGrid reads one column of every grid row as
        ' text. Issue tests split the printer output written after a size mark on the tag header,
        ' and the completion test closes the form with F終了, restarts it and reads TAGTR through
        ' fncQuery. The last test points the port label at COM9 and expects the same message that
        ' fncPortOpen gives for that port.
        subUI(Sub()
                  frm.txt種別.Focus()
                  frm.txt種別.Text = strType
                  frm.txtSiire_From.Text = strFrom
                  frm.txtSiire_To.Text = strTo
                  frm.txt品番.Text = strHinban
              End Sub)
    End Sub

    ''' <summary>条件をセットして F11 を押し、「発行するタグデータはありません。」を閉じます。</summary>
    Private Sub subSearchNone(ByVal frm As frmSK0310, ByVal strType As String, ByVal strFrom As String, ByVal strTo As String, ByVal strHinban As String)
        subCondition(frm, strType, strFrom, strTo, strHinban)
        Dim ar As IAsyncResult = fncFkey(frm, F検索)
        Assert.Equal("発行するタグデータはありません。", fncAnswerMessage())
        subUIEnd(ar)
    End Sub

    Private Sub subSearch(ByVal frm As frmSK0310, ByVal strType As String, ByVal strFrom As String, ByVal strTo As String, ByVal strHinban As String)
        subCondition(frm, strType, strFrom, strTo, strHinban)
        subUIEnd(fncFkey(frm, F検索))
    End Sub

    Private Function fncGrid(ByVal frm As frmSK0310, ByVal strColumn As String) As String()
        Return fncUI(Function() frm.dgvTAG.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(strColumn).Value.ToString).ToArray)
    End Function

    <Fact>
    Public Sub Search_ShowsOnlyMatchingRows_NoMatchReturnsFalse()
        subCloseMain()
        Dim frm As frmSK0310 = fncMain()

        subSearchNone(frm, "1", "100", "100", "ZZZ")
        ' With no rows found, the F実行 slot is off; after a match it is on.
        Assert.False(fncUI(Function() frm.CntFP.mcntFPintF_FUNC(F実行)))

        subSearch(frm, "1", "100", "100", "A-")
        Assert.Equal({"A-1001", "A-1002"}, fncGrid(frm, "HINBAN"))
        Assert.Equal({"発注", "発注"}, fncGrid(frm, "DENPNONM"))
        Assert.True(fncUI(Function() frm.CntFP.mcntFPintF_FUNC(F実行)))
    End Sub

    <Fact>
    Public Sub BrandCode_ShowsNameOrNotRegistered()
        Dim frm As frmSK0310 = fncMain()
        subUI(Sub() frm.txtSiire_From.Focus())

        ' Code 200 in the From box shows its name, while 999 in the To box shows 未登録 once Up
        ' leaves that box.
        subKeys("2", "0", "0", "Tab", "9", "9", "9", "Up")
        Assert.Equal("ブランドＢ", fncUI(Function() frm.lblSiireNM_From.Text))
        Assert.Equal("未登録", fncUI(Function() frm.lblSiireNM_To.Text))
    End Sub

    <Fact>
    Public Sub Issue_TwoSelectedRows_WritesBothTagCommands()
        Dim frm As frmSK0310 = fncMain()
        subSearch(frm, "1", "100", "100", "")
        Dim lngStart As Long = fncPrinterSize()
        subUI(Sub()
                  ' Any cell edit in progress is dropped before counts are set in code.
                  frm.dgvTAG.CancelEdit()
                  frm.dgvTAG.Rows(0).Cells("KOSU").Value = 3
                  frm.dgvTAG.Rows(1).Cells("KOSU").Value = 12
                  ' Selecting all rows makes both rows part of the issue.
                  frm.dgvTAG.SelectAll()
              End Sub)

        subUIEnd(fncFkey(frm, F実行))
        ' Each tag ends in two closing braces, one for its F00 block and one for its B00 block, so
        ' more than four pieces means both tags have been written.
        subWaitFor(Function() fncPrinted(lngStart).Split("}"c).Length > 4)

        Dim strHead As String = "{F00,600,370;JAMSWEET|"
        ' Splitting on the header with empty pieces removed leaves one piece per tag.
        Dim aryTag() As String = fncPrinted(lngStart).Split({strHead}, StringSplitOptions.RemoveEmptyEntries)
        Assert.Equal(2, aryTag.Length)
        ' KOSU 3 is sent as "0003", and prices are sent with a yen sign and grouping, as in
        ' "\5,500".
        Assert.EndsWith("|}{B00,0003,0,1,1,0,C;JAMSWEET|J01""ワンピース |J02""Ｍ |J03""ブラック |J04""　　　　　婦人服 |" &
                        "J05""１００ |J06""カイ |J07""春 |J08""２０２６１２１０ |J09""定番 |J10""Ａ－１００１ |B11;4901234567894|" &
                        "T12;  \5,500|J13""（ |J14""本体 |J15""価格 |T16;  \5,000|J17""） |}", aryTag(0))
        ' KOSU 12 is sent as "0012".
        Assert.Contains("{B00,0012,0,1,1,0,C;JAMSWEET|J01""ブラウス |J02""Ｓ |J03""ホワイト |", aryTag(1))
        Assert.Contains("B11;4901234567901|T12;  \3,300|", aryTag(1))
    End Sub

    <Fact>
    Public Sub Complete_SetsHDATE_AndRowLeavesNextSearch()
        Dim frm As frmSK0310 = fncMain()
        subSearch(frm, "2", "200", "200", "")
        Assert.Equal({"B-2002"}, fncGrid(frm, "HINBAN"))
        subUI(Sub()
                  frm.dgvTAG.CancelEdit()
                  frm.dgvTAG.Rows(0).Cells("Complete").Value = 1
              End Sub)

        Dim ar As IAsyncResult = fncFkey(frm, F終了)
        ' Answering Yes confirms the deletion, and the form then closes.
        Assert.Equal("[ 完了 ] に指定されているデータを削除します。よろしいですか？　", fncAnswerMessage(DialogResult.Yes))
        subUIEnd(ar)
        Assert.False(fncUI(Function() frm.Visible))

        frm = fncMain()
        Dim dtb As DataTable = fncQuery("SELECT HDATE, TNMTNO, PGMID FROM TAGTR WHERE KAISYA = 1 AND JAN = :JAN", "JAN", 4901234567931D)
        ' The completed row holds the start date as HDATE, 1 as TNMTNO and "SK0310" as PGMID.
        Assert.Equal({CDec(gintSTART_Date), 1D, "SK0310"}, dtb.Rows(0).ItemArray)
        ' The same search now finds nothing, so the completed row no longer shows.
        subSearchNone(frm, "2", "200", "200", "")
    End Sub

    <Fact>
    Public Sub Issue_PortMissing_ShowsPortOpenMessage()
        Dim frm As frmSK0310 = fncMain()
        ' Codes 0 to 999999 take in every 仕入 code so that rows exist to issue.
        subSearch(frm, "0", "0", "999999", "")
        Dim strExpected As String = fncPortOpen("COM9", 9600)
        ' A non-empty message confirms that COM9 cannot be opened here, so the issue must fail.
        Assert.NotEqual("", strExpected)
        subUI(Sub() frm.lblPortNum.Text = "COM9")

        Dim ar As IAsyncResult = fncFkey(frm, F実行)
        Assert.Equal(strExpected, fncAnswerMessage())
        subUIEnd(ar)
        ' The label goes back to COM1 for later tests.
        subUI(Sub() frm.lblPortNum.Text = "COM1")
    End Sub

End Class

''' <summary>起動：設定の読込、データベース接続、ヘッダー表示</summary>
Public Class StartTests

    ''' <summary>
    ''' Checks start-up from a reset INI: the form title, header slots 0, 4, 6, 8 and 9, the COM1
    ''' port label, an open shared connection, and gintSTART_Date holding today as a yyyyMMdd
    ''' number. A second test points the connection string at port 1 and checks that fncInitDB
    ''' returns the stop message.
    ''' </summary>
    <Fact>
    Public Sub Start_ReadsSettingsConnectsAndShowsHeader()
        subCloseMain()
        subResetIni()
        Dim frm As frmSK0310 = fncMain()

        Assert.Equal("SK0310タグ発行", fncUI(Function() frm.Text))
        Assert.Equal({"タグ発行", "101", "1", "00001", "山田　太郎"},
                     fncUI(Function() New String() {frm.CntHP.mcntHP_NAME(0), frm.CntHP.mcntHP_NAME(4), frm.CntHP.mcntHP_NAME(6), frm.CntHP.mcntHP_NAME(8), frm.CntHP.mcntHP_NAME(9)}))
        Assert.Equal("COM1", fncUI(Function() frm.lblPortNum.Text))
        Assert.Equal(ConnectionState.Open, fncUI(Function() gobjCommDB.mcnnMate.State))
        ' yyyyMMdd gives the eight-digit number year×10000 + month×100 + day.
        Assert.Equal(CInt(Date.Today.ToString("yyyyMMdd")), gintSTART_Date)
    End Sub

    <Fact>
    Public Sub InitDB_DatabaseUnreachable_ReturnsMessage()
        fncMain()
        Dim strMsg As String = fncUI(Function()
                                         Dim strConn As String = gobjCommDB.Xml初期設定.Xmlオラクル
                                         gobjCommDB.mcnnMate.Close()
                                         gobjCommDB.Xml初期設定.Xmlオラクル = strConn.Replace("Port=1521", "Port=1")
                                         Dim strRet As String = fncInitDB()
                                         gobjCommDB.Xml初期設定.Xmlオラクル = strConn
                                         ' Running fncInitDB again with the restored string
                                         ' reopens the connection, which the last assertion
                                         ' checks, so later tests keep working.
                                         fncInitDB()
                                         Return strRet
                                     End Function)

        Assert.Equal("データベースに接続できませんでした。強制終了いたします。", strMsg)
        Assert.Equal(ConnectionState.Open, fncUI(Function() gobjCommDB.mcnnMate.State))
    End Sub

End Class

' Holds the program's global settings, shared helper objects and constants, along with the
' startup, name-lookup and tag-printing routines. fncStartMain runs first: it starts gobjCommDB
' and copies its XML settings into the gintIni and gstrIni fields. fncInitDB then opens the
' database connection and hands it, together with gobjCommDB, to each shared helper. Every name
' lookup writes its inputs onto one of those shared helpers, calls its check or get method and
' reads the result fields back, so each lookup overwrites the inputs left by the previous one.
' fncSendTag builds a printer command, encodes it as Shift_JIS and writes it to the serial port
' opened in modSerialTag.
Option Strict On

Imports System.Text
Module modSK0310

    Public gstrName As String = "NNS_MATE"
    Public gstrVER As String = "Ver 1.00"
    Public gstrPGMID As String = "SK0310"

    '-- Xml mate_get ----
    Public gintIni会社 As Integer                       '会社コード
    Public gintIni店舗 As Integer                       '店舗コード (意味無し)
    Public gstrIni名称 As String                        '店舗名称 (意味無し)
    Public gintIni端末 As Integer                       '端末ＮＯ
    Public gstrIni端末名称 As String                    '端末名称
    Public glngIni担当者 As Long                        '担当者
    Public gintInt複数起動 As Integer                   '複数起動
    Public gstrIniオラクル As String                    'Oracleログ
    Public gstrIniCSV_READ_PATH As String               'システムの読込パス
    Public gstrIniCSV_READ_PATHLast As String           '最後に読んだパス
    Public gintIniCSV_READ_Last As Integer              '最後に読んだパスの保存 0:パスを保存しない.1:保存する
    Public gstrIniCSV_WRITE_PATH As String              'システムの書込パス
    Public gstrIniCSV_WRITE_PATHLast As String          '最後に書いたパス
    Public gintIniCSV_WRITE_Last As Integer             '最後に書いたパスの保存 0:パスを保存しない.1:保存する
    Public gstrIniEXCEL_PATH As String                  'システムのEXCELパス
    Public gstrIniPDF_PATH As String                    'システムのPDFパス
    Public gstrIniLOG_PATH As String                    'LOG書込パス
    Public gstrIniLOG As String                         'LOG書込するか1:書込しない0
    Public gintIni端末Level As Integer                  '端末Level
    Public gintIni担当Level As Integer                  '担当Level
    Public gintIniメンテMode As Integer                 'メンテナンスModeを行うか0:入力不許可、１：入力許可
    Public gblnIni実行chk As Boolean                    '実行ボタン保持期間チェックするか0:チェックしない、１：チェック
    Public gintIniSuperPassWord As Integer              'SuperPassWard
    Public gintIniPrintNo As Integer                    '標準印刷番号
    Public gintIni検索 As Integer                       '検索Key定義
    Public gintIni処理店舗 As Integer                   '処理対象売場  0：無、１以上：売場数         　ADD 2013/12/02
    Public gintIni週開始曜日 As Integer                 '日曜日[0]or月曜日[1]
    Public gstrIniプリンター As String = ""             'プリンター選択
    Public gintIni合計検証 As Integer                   '合計検証  0:しない、１：する                 ADD 2013/12/02
    Public gintIni複数実行 As Integer                   '複数実行  0:しない、１：する                 ADD 2013/12/02
    Public gintIni履歴実行 As Integer                   '履歴実行  0:しない、１：する                 ADD 2013/12/02
    Public gintIniMATE As Integer                       'MATE稼動タイプ　1:繰上下代入力(繰・下代入なし)のみ使用、　2:繰上下代入なし、3:全て　ADD 2013/12/02
    Public gintIni発仕分配 As Integer                   '発注仕分配  0:しない、１：する               ADD 2013/12/02
    Public gintIni伝票変更Pass As Integer                 '発注変更Pass  0:しない、１：する               ADD 2014/02/17
    Public gintIni伝票削除Pass As Integer                 '発注削除Pass  0:しない、１：する               ADD 2014/02/17
    Public gintIni下代表示 As Integer                   '下代表示      0:しない、１：する               ADD 2015/01/14
    Public gintIniｼｽﾃﾑ月 As Integer                    'システム月（yyyymm）　未取得は 0
    '-------------------

#Region "帳票印刷基本定数定義"
    '   ADD   2010/01/28   START -------------------------------------------------------------
    Public gstrAPL_PATH As String                       'アプリケーションプログラムのパス
    ''' <summary>
    ''' Set by fncInitDB from the values gobjCommDB holds after pfcGetSysdate.
    ''' </summary>
    Public gintSTART_Date As Integer                    '日付
    Public gintSTART_Time As Integer                    '時刻
#End Region

    Public gdtbPrint As DataTable                       'データテーブル:帳票印刷基本用
    'ADD   2010/02/08   START -------------------------------------------------------------
    Public gFrmMs_Get As New frmMASTER_GET.mfrmMASTER_GET
    Public gobjTanto As New clsTANTO.mclsTANTO
    Public gobjSYOHN As New clsSYOHN.mclsSYOHN
    Public gobjSiire As New clsSIIRE.mclsSIIRE         'ADD   2010/02/03  
    Public gobjBumon As New clsBUMON.mclsBUMON          'ADD   2010/02/03  
    Public gobjSName As New clsSNAME.mclsSNAME          'ADD   2010/02/03  
    Public gobjKIKAK As New clsKIKAK.mclsKIKAK          'ADD   2010/02/03  
    Public gobjTag As New clsTAGTR.mclsTAGTR          'ADD   2010/02/03  
    Public gobjPassWord As New cls共通.mFrmPassWord
    Public gFrmSyohn_Get As New frmMT2_SYOHN_GET.mFrmMT2_SYOHN_GET

#Region "MDIパレント共通定数定義"
    Public gcolFフリー As System.Drawing.Color = System.Drawing.Color.Black
    Public gcolF全選択 As System.Drawing.Color = System.Drawing.Color.FromArgb(40, 255, 40)
    Public gcolF全解除 As System.Drawing.Color = System.Drawing.Color.FromArgb(255, 130, 0)
    Public gcolF削除 As System.Drawing.Color = System.Drawing.Color.FromArgb(255, 0, 130)
    Public gcolF印字 As System.Drawing.Color = System.Drawing.Color.FromArgb(0, 130, 255)
    Public gcolBフリー As System.Drawing.Color = System.Drawing.Color.FromArgb(235, 235, 235)
    Public gcolB新規 As System.Drawing.Color = System.Drawing.Color.FromArgb(190, 255, 190)
    Public gcolB変更 As System.Drawing.Color = System.Drawing.Color.FromArgb(255, 255, 190)
    Public gcolB削除 As System.Drawing.Color = System.Drawing.Color.FromArgb(255, 190, 255)
    Public gcolB印字 As System.Drawing.Color = System.Drawing.Color.FromArgb(190, 255, 255)
    Public gstrフリー処理 As String = ""
    Public gstr新規処理 As String = "[ 新規処理 ]"
    Public gstr変更処理 As String = "[ 変更処理 ]"
    Public gstr削除処理 As String = "[ 削除処理 ]"
    Public gstr印字処理 As String = "[ 印字処理 ]"

    Public Const C_MAX_Fkey As Integer = 24
    Public Const C_MAX_GYO As Integer = 100
    Public Const C_SIZE_INIT As Integer = 20
    Public Const C_本部店舗 As Integer = 99999

    Public Const F終了 As Integer = 1
    Public Const F中止 As Integer = 3
    Public Const Fフリー As Integer = 5
    Public Const F全選択 As Integer = 6
    Public Const F全解除 As Integer = 7
    Public Const F削除 As Integer = 8
    Public Const F印刷 As Integer = 9
    Public Const F検索 As Integer = 11
    Public Const F実行 As Integer = 12
    Public Const F担当 As Integer = 13
    Public Const F設定 As Integer = 17


    ''' <summary>
    ''' Owns the connection and command used throughout: fncInitDB opens its connection and passes
    ''' it on, and fncGet_DataTable runs every query through its mcmdMate.
    ''' </summary>
    Public gobjCommDB As New clsCommDB.mclsCommDB


    Public Structure 項目
        Public strName As String
        Public intLevel As Integer
        Public intInit As Integer
        Public intIndex As Integer
        Public intTabStop As Integer
        Public intFocus As Integer
        Public strNewSet As String
        Public strMemo1 As String
        Public strMemo2 As String
    End Structure
#End Region
#Region "基本初期設定"
    ''' <summary>
    ''' Returns False after telling the user when pfc共通開始 fails, and True once every setting has
    ''' been copied. A value that CInt, CLng or CBool cannot convert, such as an empty company
    ''' value, raises an exception instead of returning False.
    ''' </summary>
    Public Function fncStartMain() As Boolean

        Dim strMsg As String
        strMsg = ""

        'ADD   2010/01/28   START -------------------------------------------------------------
        gstrAPL_PATH = Application.StartupPath
        ' The path is stored on gobjCommDB before pfc共通開始 runs, so it is already in place during
        ' that call.
        gobjCommDB.mstrPATH = gstrAPL_PATH

        If gobjCommDB.pfc共通開始(Nothing) = False Then

            strMsg = "プログラム開始できませんでした。強制終了いたします。"

            MessageBox.Show(strMsg, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False

        End If

        '------ データエリア ------
        '-- Xml mate_get ----
        gintIni会社 = CInt(gobjCommDB.Xml初期設定.Xml会社)
        gintIni店舗 = CInt(gobjCommDB.Xml初期設定.Xml店舗)
        gstrIni名称 = gobjCommDB.Xml初期設定.Xml名称
        gintIni端末 = CInt(gobjCommDB.Xml初期設定.Xml端末)
        gstrIni端末名称 = gobjCommDB.Xml初期設定.Xml端末名称
        glngIni担当者 = CLng(gobjCommDB.Xml初期設定.Xml担当者)
        gintInt複数起動 = CInt(gobjCommDB.Xml初期設定.Xml複数起動)
        gstrIniオラクル = gobjCommDB.Xml初期設定.Xmlオラクル
        gstrIniCSV_READ_PATH = gobjCommDB.Xml初期設定.XmlCSV_READ_PATH
        gstrIniCSV_READ_PATHLast = gobjCommDB.Xml初期設定.XmlCSV_READ_PATHLast
        gintIniCSV_READ_Last = CInt(gobjCommDB.Xml初期設定.XmlCSV_READ_Last)
        gstrIniCSV_WRITE_PATH = gobjCommDB.Xml初期設定.XmlCSV_WRITE_PATH
        gstrIniCSV_WRITE_PATHLast = gobjCommDB.Xml初期設定.XmlCSV_WRITE_PATHLast
        gintIniCSV_WRITE_Last = CInt(gobjCommDB.Xml初期設定.XmlCSV_WRITE_Last)
        gstrIniEXCEL_PATH = gobjCommDB.Xml初期設定.XmlEXCEL_PATH
        gstrIniPDF_PATH = gobjCommDB.Xml初期設定.XmlPDF_PATH
        gstrIniLOG_PATH = gobjCommDB.Xml初期設定.XmlLOG_PATH
        gstrIniLOG = gobjCommDB.Xml初期設定.XmlLOG
        gintIni端末Level = CInt(gobjCommDB.Xml初期設定.Xml端末Level)
        gintIni担当Level = CInt(gobjCommDB.Xml初期設定.Xml担当Level)
        gintIniメンテMode = CInt(gobjCommDB.Xml初期設定.XmlメンテMode)
        ' CBool accepts True or False text and numeric text, where 0 gives False and any other
        ' number gives True.
        gblnIni実行chk = CBool(gobjCommDB.Xml初期設定.Xml実行チェック)
        gintIniSuperPassWord = CInt(gobjCommDB.Xml初期設定.XmlSuperPassWord)
        gintIniPrintNo = CInt(gobjCommDB.Xml初期設定.XmlPrintNo)
        gintIni検索 = CInt(gobjCommDB.Xml初期設定.Xml検索)
        gintIni処理店舗 = CInt(gobjCommDB.Xml初期設定.Xml処理店舗)          'ADD 2013/12/02
        gintIni週開始曜日 = CInt(gobjCommDB.Xml初期設定.Xml週開始曜日)
        gstrIniプリンター = gobjCommDB.Xml初期設定.Xmlプリンター           '帳票印刷
        gintIni合計検証 = CInt(gobjCommDB.Xml初期設定.Xml合計検証)          'ADD 2013/12/02
        gintIni複数実行 = CInt(gobjCommDB.Xml初期設定.Xml複数実行)          'ADD 2013/12/02
        gintIni履歴実行 = CInt(gobjCommDB.Xml初期設定.Xml履歴実行)          'ADD 2013/12/02
        gintIniMATE = CInt(gobjCommDB.Xml初期設定.XmlMATE)                  'ADD 2013/12/02
        gintIni発仕分配 = CInt(gobjCommDB.Xml初期設定.Xml発仕分配)          'ADD 2013/12/02
        gintIni伝票変更Pass = CInt(gobjCommDB.Xml初期設定.Xml伝票変更Pass)  'ADD 2014/02/17
        gintIni伝票削除Pass = CInt(gobjCommDB.Xml初期設定.Xml伝票削除Pass)  'ADD 2014/02/17
        gintIni下代表示 = CInt(gobjCommDB.Xml初期設定.Xml下代表示)          'ADD 2015/01/14
        '-------------------

        Return True

        '  ADD   2010/01/28   END ---------------------------------------------------------------

    End Function
#End Region

#Region "DB接続"
    ''' <summary>
    ''' Returns an empty string on success, or the message to show when opening fails. It opens the
    ''' connection only when its state is Closed, and after that shares the connection and
    ''' gobjCommDB and records the start date and time.
    ''' </summary>
    Public Function fncInitDB() As String

        Dim strMsg As String
        strMsg = ""

        '------ データベース接続 ------

        If gobjCommDB.mcnnMate.State = ConnectionState.Closed Then

            If gobjCommDB.pfcDBOpen() = False Then
                strMsg = "データベースに接続できませんでした。強制終了いたします。"

                Return strMsg
            End If

        End If

        ' Every helper and lookup form is given gobjCommDB's connection here and gobjCommDB itself
        ' below, before any lookup uses them.
        gobjTanto.mcnnMate = gobjCommDB.mcnnMate        'ADD 2010/02/15
        gobjSYOHN.mcnnMate = gobjCommDB.mcnnMate        'ADD 2010/02/15
        gobjSiire.mcnnMate = gobjCommDB.mcnnMate        'ADD 2010/02/15
        gobjBumon.mcnnMate = gobjCommDB.mcnnMate        'ADD 2010/02/15
        gobjSName.mcnnMate = gobjCommDB.mcnnMate        'ADD 2010/02/15
        gobjKIKAK.mcnnMate = gobjCommDB.mcnnMate        'ADD 2010/02/15
        gobjTag.mcnnMate = gobjCommDB.mcnnMate        'ADD 2013/05/07
        gFrmMs_Get.mcnnMate = gobjCommDB.mcnnMate       'ADD 2010/02/15
        gFrmSyohn_Get.mcnnMate = gobjCommDB.mcnnMate

        gobjTanto.mobjcommDB = gobjCommDB               'ADD 2010/02/15
        gobjSYOHN.mobjcommDB = gobjCommDB               'ADD 2010/02/15
        gobjSiire.mobjcommDB = gobjCommDB               'ADD 2010/02/15
        gobjBumon.mobjcommDB = gobjCommDB               'ADD 2010/02/15
        gobjSName.mobjcommDB = gobjCommDB               'ADD 2010/02/15
        gobjKIKAK.mobjcommDB = gobjCommDB               'ADD 2010/02/15
        gobjTag.mobjcommDB = gobjCommDB               'ADD 2013/05/07
        gFrmMs_Get.mobjCmn = gobjCommDB                 'ADD 2010/02/15
        gFrmSyohn_Get.mobjCmn = gobjCommDB

        ' The result of pfcGetSysdate is not checked. The start fields take whatever mintSYSDATE
        ' and mintSYSDATE_Time hold afterwards.
        gobjCommDB.pfcGetSysdate()
        gintSTART_Date = gobjCommDB.mintSYSDATE         'ADD 2010/02/15
        gintSTART_Time = gobjCommDB.mintSYSDATE_Time    'ADD 2010/02/15

        Return ""

    End Function
#End Region

    ''' <summary>
    ''' Reads the department into a fresh one-element mudtBUMON array. When its mintZONE is 1, the
    ''' name comes from gobjKIKAK with mintKIKAKCD 1 and the given detail number. Otherwise the
    ''' department's own mstrNM is used. A department or KIKAK entry that is not found gives an
    ''' empty string.
    ''' </summary>
    Public Function fncGetBumonNMForTag(ByVal intBUMON As Integer, ByVal intKIKAKMEISAI As Integer) As String

        Dim strReturn As String

        strReturn = ""
        ' Replacing the array discards any data left by earlier department reads, so only index 0
        ' is filled.
        gobjBumon.mudtBUMON = New clsBUMON.mclsBUMON.Data(0) {}
        gobjBumon.mudtBUMON(0).mintKAISYA = gintIni会社
        gobjBumon.mudtBUMON(0).mintCD = intBUMON
        If gobjBumon.fnc部門_get = True Then
            If gobjBumon.mudtBUMON(0).mintZONE = 1 Then
                With gobjKIKAK
                    .mintKAISYA = gintIni会社
                    .mintBUMON = intBUMON
                    .mintKIKAKCD = 1
                    .mintKIKAKMEIS = intKIKAKMEISAI
                End With
                If gobjKIKAK.fncKIKAK_Check = True Then
                    strReturn = gobjKIKAK.mstrKIKAK_Name
                End If
            Else
                strReturn = gobjBumon.mudtBUMON(0).mstrNM
            End If
        End If
        Return strReturn
    End Function

    Public Function fncGet品番区分名称(ByVal intHINKUBN1 As Integer, _
                                 ByVal intHINKUBN2 As Integer) As String

        With gobjSName
            .mintKaisya = gintIni会社
            .mintMain = intHINKUBN1
            .mlngSub = intHINKUBN2
        End With
        ' The check result is ignored, here and in the two functions below, so mstrSname_Name is
        ' returned as fncSname_Check left it, on a hit or a miss. fncGetSIZE_NM instead returns an
        ' empty string on a miss.
        Call gobjSName.fncSname_Check()
        Return gobjSName.mstrSname_Name

    End Function

    Public Function fncGet季節名称(ByVal intKISETU As Integer) As String

        With gobjSName
            .mintKaisya = gintIni会社
            .mintMain = 3 '季節
            .mlngSub = intKISETU
        End With
        Call gobjSName.fncSname_Check()
        Return gobjSName.mstrSname_Name
    End Function

    Public Function fncGetCOLOR_NM(ByVal intCOLOR As Integer) As String

        With gobjSName
            .mintKaisya = gintIni会社
            .mintMain = 8 '色
            .mlngSub = intCOLOR
        End With
        Call gobjSName.fncSname_Check()
        Return gobjSName.mstrSname_Name
    End Function

    ''' <summary>
    ''' When intBUMON is positive, the department's mintSIZEKUBN replaces intSIZEKUBN, and a
    ''' department that is not found gives an empty string. Otherwise intSIZEKUBN is used as given.
    ''' A found name is cut to 10 Shift_JIS bytes, and a miss gives an empty string.
    ''' </summary>
    Public Function fncGetSIZE_NM(ByVal intSIZEKUBN As Integer, ByVal intSIZENO As Integer, Optional ByVal intBUMON As Integer = 0) As String

        Dim strSIZE_NM As String
        Dim intSIZEKUBN_SET As Integer
        Dim intSIZE_BYTE As Integer = 10

        intSIZEKUBN_SET = intSIZEKUBN

        If 0 < intBUMON Then
            gobjBumon.mudtBUMON = New clsBUMON.mclsBUMON.Data(0) {}

            gobjBumon.mudtBUMON(0).mintKAISYA = gintIni会社
            gobjBumon.mudtBUMON(0).mintCD = intBUMON
            If gobjBumon.fnc部門_get = True Then
                intSIZEKUBN_SET = gobjBumon.mudtBUMON(0).mintSIZEKUBN
            Else
                Return ""
            End If
        End If

        With gobjSName
            .mintKaisya = gintIni会社
            .mintMain = intSIZEKUBN_SET
            .mlngSub = intSIZENO
        End With

        If gobjSName.fncSname_Check = True Then
            strSIZE_NM = fncTrimByteSize(gobjSName.mstrSname_Name, intSIZE_BYTE)
            Return strSIZE_NM
        End If

        Return ""

    End Function

    ''' <summary>
    ''' Tries prefixes from the full string downwards and returns the first whose Shift_JIS byte
    ''' count fits intWidth. Full-width characters take two bytes and ASCII characters one, so six
    ''' full-width characters (12 bytes) at width 10 are cut to five. An empty string skips the loop
    ''' unchanged. A non-empty string always keeps its first character, even if that character alone
    ''' exceeds intWidth.
    ''' </summary>
    Public Function fncTrimByteSize(ByVal strSorce As String, ByVal intWidth As Integer) As String

        Dim strReturn As String
        Dim intPositon As Integer
        Dim intByteSize As Integer

        strReturn = strSorce
        For intPositon = strSorce.Length To 1 Step -1
            strReturn = strSorce.Substring(0, intPositon)
            intByteSize = System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(strReturn)
            If intByteSize <= intWidth Then
                Exit For
            End If
        Next
        Return strReturn

    End Function

    ''' <summary>
    ''' Returns 0 when sent, -1 when the user cancels the DSR wait, and 1 when the write fails.
    ''' strFieldDat needs at least 13 elements, because T12 and T16 send elements 11 and 12.
    ''' </summary>
    Public Function fncSendTag(ByVal strFieldDat() As String, ByVal int枚数 As Integer) As Integer


        Dim SendBuf As String
        Dim SendDat As String
        Dim Writebyte() As Byte     'テキストをバイト配列に変換
        Dim intRetCode As Integer
        Dim strMsg As String
        Dim lngTime_Out As Long
        Dim strQuot As String

        SendBuf = ""
        SendDat = ""
        ' The wait in milliseconds before fncCheck_DSR first asks the user, and again after each
        ' Retry.
        lngTime_Out = 3000
        strQuot = Chr(34)

        ' gobjSerialPort must already have been opened by fncPortOpen, because both the DSR check
        ' and the write use it.
        If Not fncCheck_DSR(lngTime_Out) Then

            Return -1

        End If

        ' The first brace block defines the printed fields by number. The second block, starting
        ' at {B00, fills them, and each data field's number matches a field number defined here.
        SendBuf = SendBuf & "{F00,600,370;JAMSWEET|"

        SendBuf = SendBuf & "T01,I,000,0520,030,0101,J,0,0,B,I,0|"          '１行目  品番1列目
        SendBuf = SendBuf & "T02,I,000,0490,200,0101,J,0,0,B,I,0|"          '２行目  品番2列目
        SendBuf = SendBuf & "T03,I,000,0490,030,0101,J,0,0,B,I,0|"          '３行目  品番1列目
        SendBuf = SendBuf & "T04,I,000,0460,030,0101,J,0,0,B,I,0|"          '４行目  JAN
        SendBuf = SendBuf & "T05,I,000,0430,030,0101,J,0,0,B,I,0|"          '５行目  品名1列目
        SendBuf = SendBuf & "T06,I,000,0430,140,0101,J,0,0,B,I,0|"          '５行目  サイズ/色
        SendBuf = SendBuf & "T07,I,000,0430,250,0101,J,0,0,B,I,0|"          '５行目  品名2列目
        SendBuf = SendBuf & "T08,I,000,0400,030,0101,J,0,0,B,I,0|"          '６行目  品名2列目
        SendBuf = SendBuf & "T09,I,000,0370,030,0101,J,0,0,B,I,0|"          '６行目  品名2列目
        SendBuf = SendBuf & "T10,I,000,0340,030,0101,J,0,0,B,I,0|"          '６行目  品名2列目

        SendBuf = SendBuf & "B11,I,000,0250,060,1,7,0,80,2|"

        SendBuf = SendBuf & "T12,I,000,0150,130,0201,1,0,0,B,I,0|"          '合計枚数 検品数 実行数
        SendBuf = SendBuf & "T13,I,000,0080,030,0301,J,0,0,B,I,0|"          '（
        SendBuf = SendBuf & "T14,I,000,0120,060,0101,J,0,0,B,I,0|"          '本体
        SendBuf = SendBuf & "T15,I,000,0090,060,0101,J,0,0,B,I,0|"          '価格
        SendBuf = SendBuf & "T16,I,000,0080,130,0201,1,0,0,B,I,0|"          '(         検品数 実行数
        SendBuf = SendBuf & "T17,I,000,0080,310,0301,J,0,0,B,I,0|"          '（
        SendBuf = SendBuf & "}"

        ' The copy count is formatted to four digits, so 5 copies are sent as 0005.
        SendBuf = SendBuf & "{B00," & Format(int枚数, "0000") & ",0,1,1,0,C;JAMSWEET|"

        ' Element 0 is cut to its first 14 characters before widening. StrConv with vbWide turns
        ' narrow characters into full-width ones, which Shift_JIS encodes as two bytes each.
        SendDat = Microsoft.VisualBasic.Left(strFieldDat(0), 14)
        SendBuf = SendBuf & "J01" & strQuot & StrConv(SendDat, vbWide) & " |"
        SendBuf = SendBuf & "J02" & strQuot & StrConv(strFieldDat(1), vbWide) & " |"
        SendBuf = SendBuf & "J03" & strQuot & StrConv(strFieldDat(2), vbWide) & " |"
        ' Left-padding to 8 before widening right-aligns short values, so 1234 is sent as four
        ' full-width spaces followed by a full-width 1234.
        SendBuf = SendBuf & "J04" & strQuot & StrConv(strFieldDat(3).PadLeft(8), vbWide) & " |"     'JAN右詰
        SendBuf = SendBuf & "J05" & strQuot & StrConv(strFieldDat(4), vbWide) & " |"
        SendBuf = SendBuf & "J06" & strQuot & StrConv(strFieldDat(5), vbWide) & " |"
        SendBuf = SendBuf & "J07" & strQuot & StrConv(strFieldDat(6), vbWide) & " |"

        ' Slashes are removed, and any value whose Val is 0 is sent as a single space. For
        ' example, 12/34 becomes 1234, while an empty, all-zero or non-numeric value prints blank.
        SendDat = Replace(strFieldDat(7), "/", "")
        If Microsoft.VisualBasic.Val(SendDat) = 0 Then
            SendDat = " "
        End If
        SendBuf = SendBuf & "J08" & strQuot & StrConv(SendDat, vbWide) & " |"

        SendBuf = SendBuf & "J09" & strQuot & StrConv(strFieldDat(8), vbWide) & " |"
        SendBuf = SendBuf & "J10" & strQuot & StrConv(strFieldDat(9), vbWide) & " |"

        ' The value is left-padded to 13 characters and every space becomes a zero, for example
        ' "4901234567" becomes "0004901234567".
        SendDat = strFieldDat(10).PadLeft(13)     'ADD Ver1.09
        SendDat = SendDat.Replace(" "c, "0"c)       'ADD Ver1.09
        SendBuf = SendBuf & "B11;" & SendDat & "|"      'ADD Ver1.09
        ' T12 and T16 are sent without widening, right-aligned in 8 characters, so 12 becomes six
        ' spaces followed by 12.
        SendBuf = SendBuf & "T12;" & strFieldDat(11).PadLeft(8) & "|"
        SendBuf = SendBuf & "J13" & strQuot & "（ " & "|"
        SendBuf = SendBuf & "J14" & strQuot & "本体 " & "|"
        SendBuf = SendBuf & "J15" & strQuot & "価格 " & "|"
        SendBuf = SendBuf & "T16;" & strFieldDat(12).PadLeft(8) & "|"
        SendBuf = SendBuf & "J17" & strQuot & "） " & "|"

        SendBuf = SendBuf & "}"

        ' The whole command, separators included, is encoded once as Shift_JIS, so the full-width
        ' field data becomes double-byte.
        Writebyte = System.Text.Encoding.GetEncoding("Shift_JIS").GetBytes(SendBuf)


        Try
            'シリアルポートを使用してファイルを送る
            gobjSerialPort.Write(Writebyte, 0, Writebyte.Length)
        Catch ex As Exception

            strMsg = ex.Message
            MessageBox.Show(strMsg, "確認", MessageBoxButtons.OK, MessageBoxIcon.Information)

            ' A write failure, including a timeout under fncPortOpen's WriteTimeout, is shown to
            ' the user and returned as 1 through the error label. Success returns 0 directly.
            intRetCode = 1
            GoTo fncSendTag_Err

        End Try

        Return 0

fncSendTag_Err:     '-------------以下エラー時処理

        Return intRetCode

    End Function
    ''' <summary>
    ''' Blank text, or Nothing, gives 0. Commas, slashes and colons are stripped first, so 1,234
    ''' gives 1234 and 12:30 gives 1230. Any other non-numeric text makes CInt throw.
    ''' </summary>
    Public Function fncCheck_CInt(ByVal strValue As String) As Integer

        Dim strWork As String

        If Trim(strValue) = "" Then Return 0

        strWork = Replace(strValue, ",", "")
        strWork = Replace(strWork, "/", "")
        strWork = Replace(strWork, ":", "")

        Return CInt(strWork)

    End Function


End Module

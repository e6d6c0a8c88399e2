' Lets an operator list unissued tag records from the TAGTR table in a grid, filtered by slip
' kind, supplier code range and part number, and send the selected rows to a tag printer over a
' serial port. Load reads the display settings XML and builds the header and function-key panels;
' Shown then starts Timer1, whose single tick loads master data, settles a valid staff code and
' resets the key state. Function keys arrive through CntFP_cntFkey_Down: search fills dgvTAG,
' issue sends each selected row, and exit can first mark rows checked as complete in the database.
' mblnFkeyUse is the shared record of enabled keys and must be pushed to the panel with
' subFkey_Function after each change. mblnChk_Cancel and NnsExitCheckSh are toggled together to
' hold off validation and staff checks while exit, cancel or staff keys are pressed or the lookup
' dialog is open.
Option Strict On

Public Class frmSK0310

    '------------------------------------------------------------------------------------------------------------
    Public mcnnMate As New System.Data.OracleClient.OracleConnection
    ''' <summary>
    ''' Filled by subXml_画面定義_Read during Load; the title feeds the header panel and window caption,
    ''' port and baud rate feed the labels set in Shown, and subSaveMyXML writes the whole structure
    ''' back to the same file.
    ''' </summary>
    Public mXml画面定義 As XmlData
    ''' <summary>
    ''' Appended to gstrAPL_PATH by both the reader and the writer, so load and save always use the
    ''' same settings file.
    ''' </summary>
    Const C_FILE_MyXML As String = "\INI\SK0310_タグ発行.xml"

    ''' <summary>
    ''' XmlSerializer maps each public field to an XML element of the same name, so renaming a field
    ''' changes the file format and an existing file would leave that field unset.
    ''' </summary>
    Public Structure XmlData
        Public XmlTitle As String
        Public XmlMyPrinter As String
        ''' <summary>
        ''' Holds only the port number; Shown prefixes it with "COM", so a stored "3" is shown and
        ''' opened as "COM3".
        ''' </summary>
        Public XmlPort As String
        ''' <summary>
        ''' Kept as text; fnc実行処理 parses it only when IsNumeric holds and otherwise uses 0, while
        ''' the manual-print path uses Val, which also yields 0 for non-numeric text.
        ''' </summary>
        Public XmlBaudRate As String
        Public XmlSize_Height As String
        Public XmlSize_Width As String
    End Structure
    '------------------------------------------------------------------------------------------------------------
    '
    '   メンバー変数
    '
    '------------------------------------------------------------------------------------------------------------
    Dim mblnFkeyUse(C_MAX_Fkey) As Boolean
    ''' <summary>
    ''' True while an exit, cancel or staff key is held down or while the master lookup dialog is
    ''' open; subTANTO_Get skips its staff check whenever it is True and clears it on the way out.
    ''' </summary>
    Dim mblnChk_Cancel As Boolean
    ''' <summary>
    ''' Set True at the start of every staff check and cleared only by subTANTO_OK, so it stays True
    ''' after any failed or skipped check.
    ''' </summary>
    Dim mblnERR_On As Boolean
    ''' <summary>
    ''' True only for the duration of the backward SelectNextControl call made for the Up key, then
    ''' reset at once.
    ''' </summary>
    Dim mblnFlgUpKey As Boolean

    'グリッド編集用
    Dim TextEditCtrl As DataGridViewTextBoxEditingControl

    '------------------------------------------------------------------------------------------------------------
    '
    '   フォームLoad
    '
    '------------------------------------------------------------------------------------------------------------
    Private Sub frmSK0310_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' These defaults make the first search unfiltered: kind 0 takes both slip numbers in
        ' fncMakePrintSQL, and 0 to 999999 spans every supplier code the BETWEEN clause can match.
        With Me
            .txt種別.Text = "0"
            .txtSiire_From.Text = "0"
            .txtSiire_To.Text = "999999"
            .lblSiireNM_From.Text = ""
            .lblSiireNM_To.Text = ""
            .txt品番.Text = ""
        End With

        'デザイナー上でDBへの接続をOFFにした場合は以下を入れる必要あり
        If mcnnMate.State = ConnectionState.Open Then
            ' Shares this form's open connection with the common DB object so later gobjCommDB
            ' calls reuse it.
            gobjCommDB.mcnnMate = mcnnMate
        End If

        ' A failed common start-up ends the process before the settings file is read or any panel
        ' is built.
        If fncStartMain() = False Then
            End
        End If

        '-- 画面定義情報を取得　serialize / deserialize
        subXml_画面定義_Read()

        'ヘッダーパネル表示
        subInit_HeadPanel()

        'ファンクションパネル表示
        subInit_FuncPanel(mblnFkeyUse)

        '各項目への初期設定
        subSet_MrsPropaty()

    End Sub


    '------------------------------------------------------------------------------------------------------------
    '
    '   frmSK0310_Shown
    '
    ' 機能：　ローカルエラーから抜けた後は全体の再表示※-- ロード時
    '------------------------------------------------------------------------------------------------------------
    Private Sub frmSK0310_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        ' Shown runs after Load, so mXml画面定義 has already been deserialized when these labels are
        ' filled.
        lblPortNum.Text = "COM" + mXml画面定義.XmlPort
        lblBaudRate.Text = mXml画面定義.XmlBaudRate

        'ファンクションパネル表示
        subFkey_Function()
        'ヘッダーパネル表示
        CntHP.mcntHP_Disp()
        'タイマーオン
        Timer1.Enabled = True

    End Sub

    '------------------------------------------------------------------------------------------------------------
    '
    '   frmSK0310_FormClosed Event
    '
    ' 機能：　DBの後始末
    '------------------------------------------------------------------------------------------------------------
    Private Sub frmSK0310_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        'DBクローズ 本来やらないけど今回は使用するので Start
        gobjCommDB.Xml初期設定.Xml担当者 = glngIni担当者.ToString
        gobjCommDB.Xml初期設定.Xml担当Level = Format(gintIni担当Level, "0")
        gobjCommDB.Xml初期設定.XmlCSV_WRITE_PATHLast = gstrIniCSV_WRITE_PATHLast

        'DBクローズ 本当はココニ置くべき
        gobjCommDB.psb共通終了()
        'DBクローズ 本来やらないけど（以下２行）今回は使用するので End
        If mcnnMate.State <> ConnectionState.Open Then
            gobjCommDB.mcnnMate.Close()
        End If

    End Sub

    '------------------------------------------------------------------------------------------------------------
    '
    '   Timer1_Tick
    '
    '   機能：　DB関連情報処理
    '------------------------------------------------------------------------------------------------------------
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The timer is switched off first so this handler runs exactly once, letting the slow
        ' database and master loading happen after the form is visible instead of blocking Load.
        Dim strMsg As String

        'タイマー使用停止
        Timer1.Enabled = False

        'メッセージ表示
        CntFP.mcntFPstrMsg = " 初期情報を取得中・・・  しばらくお待ち下さい"
        ' Setting mcntFPstrMsg and then calling cntsubFP_Disp(5) is the pattern used throughout
        ' for the status line; the Refresh makes the text paint before the blocking work below.
        CntFP.cntsubFP_Disp(5)
        Me.CntFP.Refresh()

        'INIファイルの読込み
        strMsg = fncInitDB()
        ' fncInitDB reports failure by returning a non-empty message; the message is shown and the
        ' process ends.
        If strMsg <> "" Then
            MessageBox.Show(strMsg, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End
        End If

        '部門・仕入先マスタ/事業部マスタより
        Call subMF_Index_Get_事業部(Nothing)
        ' Both supplier combos show the NM column; the To combo takes gdtbSIIRE directly as its
        ' data source.
        Call subMF_Index_Get_Siire(cboSiire_From)
        Me.cboSiire_To.DataSource = gdtbSIIRE
        Me.cboSiire_To.DisplayMember = "NM"

        'タグ用担当者取得
        Call subTANTO_Get(False)
        ' Repeats the staff check until header slot 8 holds a positive code; each failing check
        ' opens the staff lookup dialog, so the loop only ends once a valid staff member has been
        ' chosen there.
        Do While CLng(CntHP.mcntHP_NAME(8)) <= 0
            Call subTANTO_Get(False)
        Loop

        '００ヘッダー情報をキャプションに設定
        CntHP.mcntHP_Disp()

        ' Puts the function keys into their pre-search state before the first prompt is shown.
        Call sub画面初期化(False)

        'フォーカスセット
        txt種別.Focus()
        CntFP.mcntFPstrMsg = "検索条件：　発注／仕入を指定して下さい"
        CntFP.cntsubFP_Disp(5)

    End Sub

    '------------------------------------------------------------------------------------------------------------
    '   subFkey_Function
    '
    '   機能：　ファンクションキーの使用可否を設定し表示する
    '------------------------------------------------------------------------------------------------------------
    Private Sub subFkey_Function()

        ' Copies slots 1 to C_MAX_Fkey of mblnFkeyUse into the panel; slot 0 is left as
        ' subInit_FuncPanel set it. Mode 1 redraws the keys unshifted, the same call KeyUp makes
        ' when Shift is released.
        Dim intpram As Integer

        'ファンクション表示
        For intpram = 1 To C_MAX_Fkey
            CntFP.mcntFPintF_FUNC(intpram) = mblnFkeyUse(intpram)
        Next intpram

        CntFP.cntsubFP_Disp(1)

    End Sub


    '------------------------------------------------------------------------------------------------------------
    '
    '   画面初期化
    '
    '   機能：　１レコード毎にファンクションキー制御、データの初期化、フォーカスセットを行う
    '           その他クリア必要なデータの初期化を行う
    '------------------------------------------------------------------------------------------------------------
    Private Sub sub画面初期化(ByVal blnKeyInit As Boolean)

        ' Pre-search state: exit, manual print, search, staff and settings are usable; cancel,
        ' select-all, clear-all, delete and issue stay off until a search returns rows.
        mblnFkeyUse(F終了) = True
        mblnFkeyUse(F中止) = False
        mblnFkeyUse(F全選択) = False
        mblnFkeyUse(F全解除) = False
        mblnFkeyUse(F削除) = False
        mblnFkeyUse(F印刷) = True
        mblnFkeyUse(F検索) = True
        mblnFkeyUse(F実行) = False
        mblnFkeyUse(F担当) = True
        mblnFkeyUse(F設定) = True
        mblnFkeyUse(Fフリー) = False   '設定機能は使用不可とする
        'ファンクション表示
        subFkey_Function()

    End Sub


    '------------------------------------------------------------------------------------------------------------
    '
    '   キー処理
    '
    '   機能：　利用するキーに対する処理を行う
    '               but:　各コントロールで処理するキーは除く
    '------------------------------------------------------------------------------------------------------------
    Private Sub frmSK0310_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' KeyPreview is turned on in subInit_HeadPanel, so this handler sees keys before the
        ' focused control does.
        Select Case e.KeyCode
            Case Keys.ShiftKey
                'ファンクション表示（シフトＯＮ）
                CntFP.cntsubFP_Disp(2)

            ' Keys.F1 to Keys.F24 are consecutive enum values, so the subtraction gives a 1-based
            ' key number: F1 becomes 1 and F12 becomes 12.
            Case Keys.F1 To Keys.F24                            ' ファンクションキー
                CntFP.cntFkey_Down_Chk(CInt(e.KeyCode) - CInt(Keys.F1) + 1)

            Case Keys.Up

                ' The grid handles its own arrow keys; txt種別 and txtSiire_To act as the top and
                ' bottom stops for Up and Down, because SelectNextControl is called with wrap set
                ' True and would otherwise cycle around the form.
                If Not Me.ActiveControl Is Me.dgvTAG AndAlso Not Me.ActiveControl Is Me.txt種別 Then
                    mblnFlgUpKey = True
                    Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
                End If
                ' Cleared after both branches so the flag never outlives this key press.
                mblnFlgUpKey = False

            Case Keys.Down

                If Not Me.ActiveControl Is Me.dgvTAG AndAlso Not Me.ActiveControl Is Me.txtSiire_To Then
                    Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                End If

            ' Page Down and Page Up are caught here but do nothing.
            Case Keys.Next

            Case Keys.Prior

        End Select


    End Sub
    '------------------------------------------------------------------------------------------------------------
    '
    '   キー処理
    '
    '   機能：　利用するキーに対する処理を行う
    '               but:　各コントロールで処理するキーは除く
    '------------------------------------------------------------------------------------------------------------
    Private Sub frmSK0310_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.ShiftKey Then
            CntFP.cntsubFP_Disp(1)      'ファンクション表示（シフトＯＦＦ）
        End If
    End Sub


    '------------------------------------------------------------------------------------------------------------
    '
    '   ファンクションキー表示処理
    '
    '   機能：　上部のボタンがクリックＯＮ、ＯＦＦされた時の処理動作
    '           ＥＮＴＥＲ、Ｆ５、Ｆ12以外は、動作中でも又は入力中でも常に処理を行う
    '------------------------------------------------------------------------------------------------------------
    Private Sub CntFP_cntFkey_Mouse(ByVal e As Boolean, ByVal intI As Integer) Handles CntFP.cntFkey_Mouse

        ' False means the key button was released: validation is switched back on and the cancel
        ' flag dropped, whichever key it was.
        If e = False Then
            mblnChk_Cancel = False
            'バリデート抑止解除
            NnsTextBox.NnsTextBox.NnsExitCheckSh = True
        Else
            ' Only exit, cancel and staff suspend validation while pressed, so these three can act
            ' even while the focused field holds input that would fail its check.
            If intI = F終了 Or intI = F中止 Or intI = F担当 Then
                'バリデート抑止
                NnsTextBox.NnsTextBox.NnsExitCheckSh = False
                mblnChk_Cancel = True
            End If
        End If

    End Sub


    '------------------------------------------------------------------------------------------------------------
    '
    '   ファンクションキー押下時
    '
    '   機能：　押されたファンクションキーの内容を処理する
    '           和暦変換を行った場合、ＯＣＸの妥当性チェック、ＥＮＴＥＲ処理が起動する
    '           各ファンクションキー機能についてはクリックイベントを参照
    '------------------------------------------------------------------------------------------------------------
    Private Sub CntFP_cntFkey_Down(ByVal e As Integer) Handles CntFP.cntFkey_Down

        Select Case e

            ' If any grid row has Complete checked, the operator is asked to confirm and Yes runs
            ' fncUpdateComplete; the form closes afterwards in every case, including No and a
            ' failed update.
            Case F終了              '終　了　
                If (fncCheckComplete()) Then
                    Dim DlgRet As System.Windows.Forms.DialogResult
                    Dim strMsg As String = "[ 完了 ] に指定されているデータを削除します。よろしいですか？　"
                    DlgRet = MessageBox.Show(strMsg, "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                    If DlgRet = Windows.Forms.DialogResult.Yes Then
                        CntFP.mcntFPstrMsg = "発行済データの処理中・・・"
                        CntFP.cntsubFP_Disp(5)
                        Me.Refresh()
                        If Not (fncUpdateComplete()) Then
                            strMsg = "タグデータの発行完了処理に失敗しました。"
                            MessageBox.Show(strMsg, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        End If
                    End If
                End If
                ' Closing raises FormClosed, which saves the staff settings and shuts down the
                ' common DB object.
                Me.Close()


            Case F中止              '中　止


                ' fnc実行処理 polls gblnFlgCancel after each grid row, and its DoEvents call is what
                ' lets this key be handled while rows are still being sent.
                gblnFlgCancel = True
                CntFP.mcntFPstrMsg = ""
                CntFP.cntsubFP_Disp(5)

            Case Fフリー            '　　　　

            Case F全選択            '全選択
                subCheckedALL()
                CntFP.mcntFPstrMsg = ""
                CntFP.cntsubFP_Disp(5)

            Case F全解除            '全 解除　
                subUnCheckedALL()
                CntFP.mcntFPstrMsg = ""
                CntFP.cntsubFP_Disp(5)

            Case F削除              '　　　　

            Case F印刷              '　手　動
                ' The manual form gets the same port and baud rate as automatic issue; Val turns
                ' "9600" into 9600 and non-numeric text into 0.
                With frmManual
                    .mstrPortNum = Trim(lblPortNum.Text)
                    .mintBaudRate = CInt(Val(Trim(lblBaudRate.Text)))
                End With
                frmManual.ShowDialog()
                ' Focus is put back on the grid after the modal manual form closes.
                dgvTAG.Focus()      '※manualで抑止しているフォーカスを再セット

            Case F検索              '　検　索
                ' A search that returns rows enables select-all, clear-all and issue, which
                ' sub画面初期化 had left off.
                If fncFindDispTag() Then
                    mblnFkeyUse(F全選択) = True
                    mblnFkeyUse(F全解除) = True
                    mblnFkeyUse(F実行) = True
                    subFkey_Function()
                    lblMessage.Visible = True
                    With dgvTAG
                        If .RowCount > 17 Then
                            .Width = 980
                        End If
                        .Focus()
                        ' fncFindDispTag only returns True when at least one row was bound, so row
                        ' 0 exists; column 9 is the copy-count column.
                        .CurrentCell = dgvTAG.Item(9, 0)
                    End With

                Else
                    CntFP.mcntFPstrMsg = "F11 検索 で未発行データを抽出、又は F9 手動 でデータを指定して下さい"
                    CntFP.cntsubFP_Disp(5)
                End If

            Case F実行              '　発　行

                ' The Boolean result is not needed here; the function restores the key state
                ' itself before returning.
                fnc実行処理()

            Case F担当              '　担当者
                mblnChk_Cancel = False
                ' The negative master number makes fnc検索ByMasterGet take its staff branch after
                ' the dialog, which reruns subTANTO_Get with the password check on.
                Call fnc検索ByMasterGet(-14)
                CntFP.cntsubFP_Disp(1)
            Case F設定
                ' Redrawing with mode 1 after the modal dialogs restores the unshifted key layout.
                frmSetting.ShowDialog()
                CntFP.cntsubFP_Disp(1)
        End Select

    End Sub

    '------------------------------------------------------------------------------------------------------------
    '
    '   設定保存
    '
    '   機能：　iniファイル保存を行う
    '
    '------------------------------------------------------------------------------------------------------------
    Sub subSaveMyXML()

        ' The file is overwritten, not appended to, and written in the system default encoding,
        ' the same encoding subXml_画面定義_Read uses to read it.
        Dim strXmlFileName As String = gstrAPL_PATH & C_FILE_MyXML

        '書き込み
        Dim mySW As New System.IO.StreamWriter(strXmlFileName, False, System.Text.Encoding.Default)
        'オブジェクトをSerialize
        Dim myXmlSerial As New System.Xml.Serialization.XmlSerializer(GetType(XmlData))
        ' Serializes the whole current settings structure, including any values changed since
        ' Load.
        myXmlSerial.Serialize(mySW, mXml画面定義)
        '閉じる
        mySW.Close()

    End Sub

    '------------------------------------------------------------------------------------------------------------
    '
    '   労コード入力チェック
    '
    '   機能：　入力された社員コードのエラーチェック
    '           エラーの内容を表示する
    '------------------------------------------------------------------------------------------------------------
    Private Sub subTANTO_Get(ByVal blnCheck As Boolean)
        ' Validates the staff code in header slot 8 for the current company through gobjTanto;
        ' with blnCheck True a staff member with a non-zero master password must also pass the
        ' password dialog. Success goes through subTANTO_OK; any failure opens the staff lookup
        ' dialog, whose selection calls back into this method with blnCheck True.
        Dim blnRET As Boolean
        Dim lngTANTO As Long

        mblnERR_On = True

        ' The whole check is skipped while mblnChk_Cancel is set, for example while the exit key
        ' or the lookup dialog is active.
        If mblnChk_Cancel = False Then
            ' CLng needs slot 8 to hold numeric text.
            lngTANTO = CLng(CntHP.mcntHP_NAME(8))
            gobjTanto.mintKAISYA = gintIni会社
            gobjTanto.mlngCD = lngTANTO
            blnRET = gobjTanto.fncTANTO_Check()
            If blnRET = True Then
                If blnCheck = False Then
                    Call subTANTO_OK(lngTANTO)
                Else
                    ' A master password of 0 means no password is required for this staff member.
                    If gobjTanto.mintPassWord = 0 Then
                        Call subTANTO_OK(lngTANTO)
                    Else
                        'パスワードが必要な場合
                        gobjPassWord.ShowDialog()
                        ' The entered password is compared with the master value after the modal
                        ' password dialog closes.
                        If gobjTanto.mintPassWord = gobjPassWord.mintPassWord Then
                            'マスタのパスワードと一致した場合
                            Call subTANTO_OK(lngTANTO)
                        Else
                            'マスタのパスワードと一致しない場合
                            Dim strMsg As String = "パスワードが違います。担当者入力できません"
                            MessageBox.Show(strMsg, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            mblnERR_On = True
                            Call fnc検索ByMasterGet(-14)
                        End If
                    End If
                End If
            Else
                'エラー
                CntHP.mcntHP_NAME(9) = "担当者未登録"
                ' The header name slot is set to an error text, and the operator is sent to the
                ' lookup dialog to pick a valid code.
                mblnERR_On = True
                Call fnc検索ByMasterGet(-14)
            End If
        End If
        ' The header is redrawn and the cancel flag cleared on every path, including the skipped
        ' one.
        CntHP.mcntHP_Disp()
        mblnChk_Cancel = False

    End Sub

    '------------------------------------------------------------------------------------------------------------
    '
    '   労コード入力エラーなし時処理
    '
    '------------------------------------------------------------------------------------------------------------
    Private Sub subTANTO_OK(ByVal lngTANTO As Long)

        ' The code is stored zero-padded to five digits, so 42 becomes "00042"; the global code
        ' and level set here are what FormClosed writes into Xml初期設定.
        CntHP.mcntHP_NAME(8) = Format(lngTANTO, "00000")
        CntHP.mcntHP_NAME(9) = gobjTanto.mstrTANTO_Name
        glngIni担当者 = lngTANTO
        gintIni担当Level = gobjTanto.mintLevel
        mblnERR_On = False

    End Sub

    '------------------------------------------------------------------------------------------------------------
    '
    '   タグ発行処理　実行
    '
    '-------------------------------------------------------------------------------------------------------------

    Public Function fnc実行処理() As Boolean

        ' Opens the serial port, sends every selected grid row as one tag job, and closes the port
        ' again. It returns False only when the operator declines the confirmation or the port
        ' fails to open; rows skipped by an early stop still end with True.
        Dim DlgRet As DialogResult
        Dim dgCells As DataGridViewCellCollection
        Dim intBaudRate, intstat, intI, intKOSU As Integer
        Dim strMsg As String = ""
        Dim strPortNum As String
        ' Thirteen slots, 0 through 12, refilled in a fixed order for each row before being passed
        ' to fncSendTag.
        Dim strSendData(12) As String

        ' The confirmation prompt appears only when gblnIni実行chk is set; otherwise issue starts at
        ' once.
        If gblnIni実行chk = True Then
            strMsg = "選択されたタグを発行します。よろしいですか？　"
            DlgRet = MessageBox.Show(strMsg, "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If DlgRet = Windows.Forms.DialogResult.No Then
                Return False
            End If
        End If

        strPortNum = Trim(lblPortNum.Text)
        ' A non-numeric baud-rate label leaves 0, which is passed to fncPortOpen as it stands.
        intBaudRate = 0
        If IsNumeric(Trim(lblBaudRate.Text)) Then
            intBaudRate = CInt(Trim(lblBaudRate.Text))
        End If

        ' fncPortOpen reports an error by returning a non-empty message.
        strMsg = fncPortOpen(strPortNum, intBaudRate)

        If strMsg <> "" Then
            MessageBox.Show(strMsg, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        'ここでボタン制御(ロック)
        mblnFkeyUse(F中止) = True
        ' During sending only cancel is enabled so the operator cannot start a second issue; the
        ' state is reversed after the loop.
        mblnFkeyUse(F実行) = False
        subFkey_Function()
        Me.Cursor = Cursors.WaitCursor
        CntFP.mcntFPstrMsg = " タグ発行中・・・"
        CntFP.cntsubFP_Disp(5)
        Me.CntFP.Refresh()

        ' The rows sent are those selected in the grid, which select-all, subDisp_Selected and
        ' mouse clicks set.
        For intI = 0 To dgvTAG.RowCount - 1
            dgCells = dgvTAG.Rows(intI).Cells()
            'SELビット制御での対応
            If dgvTAG.Rows(intI).Selected = True Then

                ' When fncCheck_DSR(3000) returns False the loop ends and no further rows are
                ' sent.
                If fncCheck_DSR(3000) = False Then
                    Exit For
                End If

                strSendData(0) = dgCells("JANNM").Value.ToString         'JAN名称
                strSendData(1) = dgCells("SIZENM").Value.ToString        'サイズ
                strSendData(2) = dgCells("COLONM").Value.ToString        'カラー
                strSendData(3) = dgCells("BUMONNM").Value.ToString       '部門名
                strSendData(4) = dgCells("SIIRE").Value.ToString         '取引先
                ' Any ITAK value other than "0" yields "ｲ".
                If dgCells("ITAK").Value.ToString = "0" Then             '0直返品 0:買取 1:委託
                    strSendData(5) = "ｶｲ"
                Else
                    strSendData(5) = "ｲ"
                End If
                strSendData(6) = dgCells("KISETUNM").Value.ToString      '季節
                strSendData(7) = dgCells("NDATE").Value.ToString  '年度
                strSendData(8) = dgCells("HINKUBNNM").Value.ToString     '品区分
                strSendData(9) = dgCells("HINBAN").Value.ToString        'ハッファンコード
                strSendData(10) = dgCells("JAN").Value.ToString          'JANコード
                ' The pattern inserts thousands separators, so 12345 becomes "\12,345"; with only
                ' # placeholders a value of 0 formats to nothing, leaving "\" alone.
                strSendData(11) = "\" & Format(dgCells("UKINS").Value, "##,###,###")              '売価（税込）
                strSendData(12) = "\" & Format(dgCells("UKIN").Value, "##,###,###")              '売価（本体）

                ' The copy count from column 9, which the grid editor limits to digits, is sent
                ' with the row.
                intKOSU = CInt(dgCells("KOSU").Value)

                intstat = fncSendTag(strSendData, intKOSU)
                ' Any non-zero status from fncSendTag stops the loop, leaving later rows unsent.
                If intstat <> 0 Then
                    Exit For
                End If
                ' A 100 ms pause follows each successfully sent row.
                Threading.Thread.Sleep(100)

            End If

            ' DoEvents runs for every row, selected or not, so a click on the cancel key is
            ' processed and can set gblnFlgCancel before the next row.
            My.Application.DoEvents()

            If gblnFlgCancel = True Then
                Exit For
            End If

        Next intI

        ' The status is cleared and the port closed however the loop ended: finished, cancelled,
        ' DSR check failed or send error.
        CntFP.mcntFPstrMsg = ""
        CntFP.cntsubFP_Disp(5)
        Call fncPortClose()

        Me.Cursor = Cursors.Default
        ' Restores the pre-send key state so issue can be run again on the same grid.
        mblnFkeyUse(F中止) = False
        mblnFkeyUse(F実行) = True
        subFkey_Function()

        Return True

    End Function

    '------------------------------------------------------------------------------------------------------------
    '
    '   未発行（完了選択済以外／全て）の該当データを抽出する
    '
    '   戻り値：　True抽出出来た　False対象データ無し、又はキャンセル
    '
    '   2012/8　コードのみ変更
    '------------------------------------------------------------------------------------------------------------
    Private Function fncFindDispTag() As Boolean

        ' Builds the query from the search fields, runs it into gdtbPrint through gobjTag, and
        ' binds the table to dgvTAG only when rows came back.
        Dim strSQL, strMsg As String
        Dim lngCNT As Integer = -1

        '  システム月取得
        If gintIniｼｽﾃﾑ月 = 0 Then
            ' The system month is fetched from the database only while the global is still 0, so
            ' it is read once per run.
            gintIniｼｽﾃﾑ月 = gobjCommDB.fncGetDB_ｼｽﾃﾑ月()
        End If

        'SQL文作成
        strSQL = fncMakePrintSQL()
        strMsg = ""

        'メッセージ表示
        CntFP.mcntFPstrMsg = " タグ発行データを抽出中・・・"
        CntFP.cntsubFP_Disp(5)
        Me.CntFP.Refresh()

        '表示バーセット
        CntFP.mcntFPintPbar(0) = 100
        CntFP.mcntFPintPbar(1) = 0

        ' gdtbPrint is created on first use and the same table is reused by later searches.
        If gdtbPrint Is Nothing Then
            gdtbPrint = New System.Data.DataTable
        End If

        ' A count of 0 shows a no-data message and a negative count returns False without a
        ' message; both leave the grid as it was.
        lngCNT = gobjTag.FncSQL_DataTable_EXEC(strSQL, gdtbPrint)

        If lngCNT = 0 Then
            strMsg = "発行するタグデータはありません。"
            MessageBox.Show(strMsg, "確認", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Return False
        ElseIf lngCNT < 0 Then
            Return False
        Else
            ' 表示
            With dgvTAG
                ' The grid binds to the shared table, so later edits of SEL, Complete and KOSU in
                ' the grid go into gdtbPrint.
                .DataSource = gdtbPrint
            End With
            dgvTAG.Refresh()
        End If

        Return True

    End Function

    '------------------------------------------------------------------------------------------------------------
    '
    '   抽出すｑｌ作成
    '
    '   戻り値：　抽出用のSQL文
    '------------------------------------------------------------------------------------------------------------
    Private Function fncMakePrintSQL() As String
        ' Builds the Oracle query for the tag search. NVL replaces nulls with 0 or a space, so the
        ' ToString and CInt conversions in fnc実行処理 and fncUpdateComplete never meet DBNull in
        ' these columns.
        Dim strSQL As String
        strSQL = ""
        strSQL &= " SELECT "
        ' DENPNO 33 is labelled 発注 and every other value 仕入.
        strSQL &= "   DECODE(DENPNO , 33, '発注', '仕入') AS DENPNONM  "
        strSQL &= "  ,NVL(S_DATE  ,0 ) AS S_DATE  "
        strSQL &= "  ,NVL(JAN     ,0 ) AS JAN     "
        strSQL &= "  ,NVL(JANNM   ,' ' ) AS JANNM "
        strSQL &= "  ,NVL(HINBAN  ,' ' ) AS HINBAN"
        strSQL &= "  ,NVL(COLONM  ,' ' ) AS COLONM"
        strSQL &= "  ,NVL(SIZENM  ,' ' ) AS SIZENM"
        strSQL &= "  ,NVL(UKIN    ,0 ) AS UKIN    "
        strSQL &= "  ,NVL(UKINS   ,0 ) AS UKINS   "
        strSQL &= "  ,NVL(KOSU    ,0 ) AS KOSU    "
        ' SEL and Complete are constant 0 columns so each row starts unchecked. In this select
        ' order KOSU is index 9, SEL index 10 and Complete index 11, the indexes that
        ' CellBeginEdit, CurrentCellDirtyStateChanged and CellMouseUp test; reordering the select
        ' list shifts them.
        strSQL &= "  ,0 AS SEL      "
        strSQL &= "  ,0 AS Complete "
        strSQL &= "  ,NVL(ITAK  , 0) AS ITAK"
        strSQL &= "  ,NVL(BUMONNM ,' ' ) AS BUMONNM"
        strSQL &= "  ,NVL(KISETUNM ,' ' ) AS KISETUNM"
        strSQL &= "  ,NVL(HINKUBNNM  ,' ' ) AS HINKUBNNM"
        strSQL &= "  ,NVL(NDATE  , 0) AS NDATE"
        strSQL &= "  ,NVL(TENPO  ,0 ) AS TENPO "
        strSQL &= "  ,NVL(DENPNO ,0 ) AS DENPNO "
        strSQL &= "  ,NVL(KUBN   ,0 ) AS KUBN  "
        strSQL &= "  ,NVL(SIIRE  ,0 ) AS SIIRE  "
        strSQL &= "  ,NVL(DENP   ,0 ) AS DENP  "
        strSQL &= "  ,NVL(SEQ    ,0 ) AS SEQ  "
        strSQL &= "  ,NVL(GYO    ,0 ) AS GYO  "
        strSQL &= "  ,NVL(MGYO   ,0 ) AS MGYO  "
        strSQL &= " FROM TAGTR"
        strSQL &= " WHERE "
        ' The company value is numeric and is concatenated into the SQL directly; HDATE = 0 keeps
        ' only rows whose HDATE is still zero.
        strSQL &= "      KAISYA  = " & gintIni会社
        strSQL &= "  AND HDATE  = 0 "
        ' "1" keeps slip number 33 only, "2" keeps 36 only, and any text other than "0", "1" or
        ' "2" adds no slip filter, so every DENPNO passes.
        Select Case txt種別.Text
            Case "0"   '＊0:発注と仕入　　*
                strSQL &= "  AND (DENPNO = 33 OR DENPNO = 36)"
            Case "1"  '  'DENPNO     = 33
                strSQL &= "  AND (DENPNO = 33)"
            Case "2"  '  'DENPNO     = 36
                strSQL &= "  AND (DENPNO = 36)"
        End Select
        ' Val takes the leading number of the text, so "12a" gives 12 and non-numeric text gives
        ' 0; a From value above the To value matches no rows.
        strSQL &= "  AND SIIRE BETWEEN  " & CLng(Val(txtSiire_From.Text)) & " AND " & CLng(Val(txtSiire_To.Text))
        If Trim(txt品番.Text) <> "" Then
            ' Single quotes are doubled so the text stays inside the literal, and % on both sides
            ' matches anywhere: "12'3" becomes LIKE '%12''3%'.
            strSQL &= "  AND HINBAN LIKE '%" & Replace(Trim(txt品番.Text), "'", "''") & "%'"
        End If
        ' Rows come grouped by slip number, then date, sequence and line, which is the order they
        ' are sent in.
        strSQL &= " ORDER BY DENPNO, S_DATE, SEQ, GYO "

        Return strSQL
    End Function

    '------------------------------------------------------------------------------------------------------------
    '
    '   コードから名称を取得する
    '
    '------------------------------------------------------------------------------------------------------------
    Private Function fnc検索ByMasterGet(ByVal intMaster As Integer, Optional ByVal lblNM As Label = Nothing) As Long

        ' Configures the shared lookup form gFrmMs_Get for a master, shows it modally, and returns
        ' the chosen code, or -1 when nothing was chosen. Both search conditions are cleared
        ' first, and the master id passed in is made positive before use.
        Dim lngRET As Long = -1

        With gFrmMs_Get
            .mblnInCond1_Flag = False
            .mstrInCond1_Name = ""
            .mlngInCond1_From = 0
            .mlngInCond1_To = 0
            .mblnInCond2_Flag = False
            .mstrInCond2_Name = ""
            .mlngInCond2_From = 0
            .mlngInCond2_To = 0

            ' A negative argument marks a caller-specific action after the dialog; the master id
            ' itself is the absolute value, so -14 opens master 14.
            If intMaster < 0 Then
                .mintInMaster = intMaster * -1
            Else
                .mintInMaster = intMaster
            End If

            .mintInKaisya = gintIni会社
            Select Case .mintInMaster
                Case 3  '*** 店舗　入力時
                    .mblnInCond1_Flag = True
                    .mstrInCond1_Name = "店舗:"
                    .mlngInCond1_From = 0
                    .mlngInCond1_To = 999
                Case 5  '*** 事業部　入力時
                    .mblnInCond1_Flag = True
                    .mstrInCond1_Name = "部門:"
                    .mlngInCond1_From = 0
                    .mlngInCond1_To = 9999
                Case 8  '*** ブランド　入力時
                    .mblnInCond1_Flag = True
                    .mstrInCond1_Name = "ブランド:"
                    .mlngInCond1_From = 1
                    .mlngInCond1_To = 999999
                Case 31 '*** 仕入事業部　入力時 ※仮置き 将来削除予定
                    .mblnInCond1_Flag = True
                    .mstrInCond1_Name = "仕入事業部:"
                    .mlngInCond1_From = 1
                    .mlngInCond1_To = 999999
            End Select
            ' The taller form height makes room for the condition input shown when the first
            ' condition is used.
            If .mblnInCond1_Flag = True Then
                .Height = 500
                If .mblnInCond2_Flag = True Then .Height = 525
            End If
        End With

        ' Held True while the dialog is open so staff checks triggered by focus changes are
        ' skipped; cleared as soon as it closes.
        mblnChk_Cancel = True

        gFrmMs_Get.ShowDialog()

        mblnChk_Cancel = False

        With gFrmMs_Get
            If .mblnOutFlag = True Then
                ' Matches the signed argument, so only -14 takes the staff path; a positive 14
                ' would just move focus.
                Select Case intMaster
                    Case -14    '担当者入力①
                        CntHP.mcntHP_NAME(8) = .mlngOutCD.ToString
                        Call subTANTO_Get(True)
                    Case 5      '事業部入力②
                    Case Else
                        SelectNextControl(ActiveControl, True, True, True, True)
                End Select
                ' Returned whenever the dialog reported a choice, regardless of which branch ran
                ' above.
                lngRET = .mlngOutCD
                ' The label argument is optional; when given, it receives the chosen name with
                ' trailing spaces removed.
                If Not lblNM Is Nothing Then
                    lblNM.Text = .mstrOutNM.TrimEnd
                End If
            End If
        End With

        Return lngRET

    End Function

    '------------------------------------------------------------------------------------------------------------
    '
    '   ヘッダーパネル用初期情報をセットし、表示を行う
    '
    '------------------------------------------------------------------------------------------------------------
    Private Sub subInit_HeadPanel()

        ' Slots 0 to 8 hold title, program name, version, then label and value pairs for store,
        ' terminal and staff; slot 8 is the staff code subTANTO_Get reads and slot 9 the name it
        ' writes.
        With CntHP
            'データのクリア
            .mcntHP_Init()


            ''共通処理によるIniデータを表示する
            '--プログラムタイトルセット
            .mcntHP_NAME(0) = mXml画面定義.XmlTitle
            '--プログラム名セット
            .mcntHP_NAME(1) = gstrName
            '--プログラムバージョンセット
            .mcntHP_NAME(2) = gstrVER

            .mcntHP_NAME(3) = "店舗番号:"
            .mcntHP_NAME(4) = gintIni店舗.ToString
            .mcntHP_NAME(5) = "端末番号:"
            .mcntHP_NAME(6) = gintIni端末.ToString
            .mcntHP_NAME(7) = "担当者:"
            .mcntHP_NAME(8) = glngIni担当者.ToString
        End With

        With Me

            .MaximizeBox = False
            .MinimizeBox = False
            .ControlBox = False
            .StartPosition = FormStartPosition.CenterScreen
            ' Needed so frmSK0310_KeyDown receives function and arrow keys before the focused
            ' control.
            .KeyPreview = True
            ' Spaces are stripped from the title, so a title "タグ 発行" gives the caption
            ' "SK0310タグ発行".
            .Text = "SK0310" & Replace(.CntHP.mcntHP_NAME(0), " ", "")
            .FormBorderStyle = FormBorderStyle.Fixed3D

            .lbl処理区分.Visible = False

        End With

    End Sub

    '------------------------------------------------------------------------------------------------------------
    '
    '   ファンクションパネル用初期情報をセットし、表示を行う
    '
    '------------------------------------------------------------------------------------------------------------
    Private Sub subInit_FuncPanel(ByRef blnFkeyUse() As Boolean)

        ' Sets label, caption and colours for each key and starts with exit, staff and settings
        ' enabled plus slot 0; the enabled flags are then copied into the ByRef array so
        ' mblnFkeyUse starts out equal to the panel.
        Dim intpram As Integer

        With CntFP

            .mcntFP_Init()
            .mcntFPintF_FUNC(0) = True
            .mcntFPintF_FUNC(F終了) = True
            .mcntFPstrL_NAME(F終了) = "F1"
            .mcntFPstrB_NAME(F終了) = "終了"
            .mcntFPcolBColor(F終了) = Color.LightCoral
            .mcntFPcolFColor(F終了) = Color.Black

            .mcntFPintF_FUNC(F中止) = False
            .mcntFPstrL_NAME(F中止) = "F3"
            .mcntFPstrB_NAME(F中止) = "中止"
            .mcntFPcolBColor(F中止) = Color.LightPink
            .mcntFPcolFColor(F中止) = Color.Red

            .mcntFPintF_FUNC(Fフリー) = False
            .mcntFPstrL_NAME(Fフリー) = "F5"
            .mcntFPcolBColor(Fフリー) = gcolBフリー
            .mcntFPcolFColor(Fフリー) = gcolFフリー
            .mcntFPintF_FUNC(F全選択) = False
            .mcntFPstrL_NAME(F全選択) = "F6"
            .mcntFPstrB_NAME(F全選択) = "全選択"
            .mcntFPcolBColor(F全選択) = gcolB新規
            .mcntFPcolFColor(F全選択) = gcolF全選択
            .mcntFPintF_FUNC(F全解除) = False
            .mcntFPstrL_NAME(F全解除) = "F7"
            .mcntFPstrB_NAME(F全解除) = "全解除"
            .mcntFPcolBColor(F全解除) = gcolB変更
            .mcntFPcolFColor(F全解除) = gcolF全解除
            .mcntFPintF_FUNC(F削除) = False
            .mcntFPstrL_NAME(F削除) = "F8"
            .mcntFPstrB_NAME(F削除) = "削除"
            .mcntFPcolBColor(F削除) = gcolB削除
            .mcntFPcolFColor(F削除) = gcolF削除
            .mcntFPintF_FUNC(F印刷) = False
            .mcntFPstrL_NAME(F印刷) = "F9"
            .mcntFPstrB_NAME(F印刷) = "手動"
            .mcntFPcolBColor(F印刷) = gcolB印字
            .mcntFPcolFColor(F印刷) = gcolF印字
            .mcntFPintF_FUNC(F検索) = False
            .mcntFPstrL_NAME(F検索) = "F11"
            .mcntFPstrB_NAME(F検索) = "検索"
            .mcntFPcolBColor(F検索) = Color.LightGray
            .mcntFPcolFColor(F検索) = Color.Black
            .mcntFPintF_FUNC(F実行) = False
            .mcntFPstrL_NAME(F実行) = "F12"
            .mcntFPstrB_NAME(F実行) = "発行"
            .mcntFPcolBColor(F実行) = Color.WhiteSmoke
            .mcntFPcolFColor(F実行) = Color.DarkGreen

            .mcntFPintF_FUNC(F担当) = True
            .mcntFPstrL_NAME(F担当) = "F1 "
            .mcntFPstrB_NAME(F担当) = "担当者"
            .mcntFPcolBColor(F担当) = Color.LightGray
            .mcntFPcolFColor(F担当) = Color.Black

            .mcntFPintF_FUNC(F設定) = True
            .mcntFPstrL_NAME(F設定) = "F5 "
            .mcntFPstrB_NAME(F設定) = "設定"
            .mcntFPcolBColor(F設定) = Color.LightGray
            .mcntFPcolFColor(F設定) = Color.Black

        End With

        'Fキーの使用可能状況をPG上に保存
        For intpram = 1 To C_MAX_Fkey
            ' After this loop the caller's array matches the panel for slots 1 to C_MAX_Fkey.
            blnFkeyUse(intpram) = CntFP.mcntFPintF_FUNC(intpram)
        Next intpram

    End Sub

    '------------------------------------------------------------------------------------------------------------
    '
    '   初期情報を画面にセット（文字修飾等）
    '
    '------------------------------------------------------------------------------------------------------------
    Private Sub subSet_MrsPropaty()

    End Sub

    '------------------------------------------------------------------------------------------------------------
    '
    '   設定ファイルの読込み　シリアライズ
    '
    '------------------------------------------------------------------------------------------------------------
    Private Sub subXml_画面定義_Read()

        ' The same path and encoding as subSaveMyXML, so a file written there reads back here.
        Dim strXmlFileName As String = gstrAPL_PATH & C_FILE_MyXML

        'オブジェクトをDeserialize 
        Dim myXmlSerial As New System.Xml.Serialization.XmlSerializer(GetType(XmlData))

        '読み込み
        Dim mySR As System.IO.StreamReader = Nothing
        Try
            ' Any read or parse error ends the program, a missing file included.
            mySR = New System.IO.StreamReader(strXmlFileName, System.Text.Encoding.Default)
            ' The deserialized structure replaces mXml画面定義 as a whole; Shown and subInit_HeadPanel
            ' read it afterwards.
            mXml画面定義 = CType(myXmlSerial.Deserialize(mySR), XmlData)
            '閉じる
            mySR.Close()
        Catch ex As Exception
            '閉じる
            If mySR IsNot Nothing Then mySR.Close()
            Dim strMsg As String = "運用設定情報の取得エラー" & vbCrLf & "プログラムを終了します"
            MessageBox.Show(strMsg, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End
        End Try

    End Sub

    'Master名の取得
    Private Sub txtSiire_From_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSiire_From.Validated
        ' The name is looked up only for codes above 0, so the default lower bound 0 leaves the
        ' label empty.
        If fncCheck_CInt(txtSiire_From.Text) > 0 Then
            lblSiireNM_From.Text = fncGetNM_MyTable(gdtbSIIRE, fncCheck_CInt(txtSiire_From.Text))
        Else
            lblSiireNM_From.Text = ""
        End If
        lblSiireNM_From.Refresh()
    End Sub
    'Master名の取得
    Private Sub txtSiire_To_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSiire_To.Validated
        Dim lngTmp As Integer
        lngTmp = fncCheck_CInt(txtSiire_To.Text)
        ' Names are shown only for codes 1 to 999998, so the default upper bound 999999 leaves the
        ' label empty.
        If lngTmp < 999999 AndAlso lngTmp > 0 Then
            lblSiireNM_To.Text = fncGetNM_MyTable(gdtbSIIRE, lngTmp)
        Else
            lblSiireNM_To.Text = ""
        End If
        lblSiireNM_To.Refresh()

    End Sub

    'brand_To　Focus
    Private Sub txtSiire_To_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSiire_To.KeyDown
        ' Enter on the last search field moves focus to the search key and prompts for F11.
        If e.KeyCode = Keys.Enter Then
            CntFP.cntsubFP_Focus(F検索)
            CntFP.mcntFPstrMsg = "F11 検索 で未発行データを抽出して下さい"
            CntFP.cntsubFP_Disp(5)
        End If
    End Sub
    Private Sub cboSiire_From_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSiire_From.DropDown
        ' While the list is open the combo is widened by the name label's width; the closed
        ' handler subtracts the same amount, restoring the width as long as the label width has
        ' not changed.
        cboSiire_From.Width = cboSiire_From.Width + lblSiireNM_From.Width
    End Sub

    Private Sub cboSiire_From_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSiire_From.DropDownClosed
        cboSiire_From.Width = cboSiire_From.Width - lblSiireNM_From.Width
        Me.txtSiire_To.Focus()
    End Sub

    Private Sub cboSiire_From_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSiire_From.SelectionChangeCommitted
        ' The selected index is used as a row index of gdtbSIIRE; its code fills the text box and
        ' its name the label.
        txtSiire_From.Text = gdtbSIIRE.Rows(cboSiire_From.SelectedIndex).Item("CD").ToString
        lblSiireNM_From.Text = gdtbSIIRE.Rows(cboSiire_From.SelectedIndex).Item("NM").ToString
        Me.txtSiire_To.Focus()
    End Sub

    Private Sub cboSiire_To_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSiire_To.DropDown
        cboSiire_To.Width = cboSiire_To.Width + lblSiireNM_To.Width
    End Sub

    Private Sub cboSiire_To_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSiire_To.DropDownClosed
        cboSiire_To.Width = cboSiire_To.Width - lblSiireNM_To.Width
        ' Both close handlers send focus to txtSiire_To.
        Me.txtSiire_To.Focus()
    End Sub

    Private Sub cboSiire_To_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSiire_To.SelectionChangeCommitted
        ' cboSiire_To is bound to gdtbSIIRE in Timer1_Tick, so its index is a row index of that table.
        txtSiire_To.Text = gdtbSIIRE.Rows(cboSiire_To.SelectedIndex).Item("CD").ToString
        lblSiireNM_To.Text = gdtbSIIRE.Rows(cboSiire_To.SelectedIndex).Item("NM").ToString
        Me.txtSiire_To.Focus()
    End Sub




    ''' <summary>
    ''' Each GotFocus handler here only replaces the status-line prompt for its field.
    ''' </summary>
    Private Sub txt種別_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt種別.GotFocus
        CntFP.mcntFPstrMsg = "検索条件：　発注／仕入を指定して下さい"
        CntFP.cntsubFP_Disp(5)
    End Sub
    Private Sub txtSiire_From_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSiire_From.GotFocus
        CntFP.mcntFPstrMsg = "検索条件：　ブランドの開始を指定して下さい"
        CntFP.cntsubFP_Disp(5)
    End Sub

    Private Sub txtSiire_To_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSiire_To.GotFocus
        CntFP.mcntFPstrMsg = "検索条件：　ブランドの終了を指定して下さい"
        CntFP.cntsubFP_Disp(5)
    End Sub
    Private Sub txt品番_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt品番.GotFocus
        CntFP.mcntFPstrMsg = "検索条件：　品番を指定して下さい"
        CntFP.cntsubFP_Disp(5)
    End Sub

    Private Sub dgvTAG_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgvTAG.EditingControlShowing
        ' Attached each time an edit starts and removed in CellEndEdit, so the grid's reused
        ' editing control does not collect duplicate handlers.
        TextEditCtrl = CType(e.Control, DataGridViewTextBoxEditingControl)
        AddHandler TextEditCtrl.KeyPress, AddressOf TextEditCtrl_KeyPress
        AddHandler TextEditCtrl.TextChanged, AddressOf TextEditCtrl_TextChanged
    End Sub

    Private Sub TextEditCtrl_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Any other character is swallowed by Handled, so "-" or "." cannot be typed and the copy
        ' count stays a whole non-negative number.
        Select Case e.KeyChar
            Case "0"c To "9"c, ControlChars.Back, ControlChars.Cr
                '0から9 と BS と Enter の時は何もしない
            Case Else
                e.Handled = True
        End Select
    End Sub

    Private Sub TextEditCtrl_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' A cleared cell becomes "0" and is selected, so the next digit replaces it: typing 5
        ' gives "5", not "05".
        If TextEditCtrl.Text = "" Then
            TextEditCtrl.Text = "0"
            TextEditCtrl.SelectAll()
        End If
    End Sub
    Private Sub dgvTAG_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvTAG.CellEndEdit
        ' Removes the handlers added in EditingControlShowing once editing ends.
        RemoveHandler TextEditCtrl.KeyPress, AddressOf TextEditCtrl_KeyPress
        RemoveHandler TextEditCtrl.TextChanged, AddressOf TextEditCtrl_TextChanged
    End Sub

    Private Sub dgvTAG_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgvTAG.CellBeginEdit

        Dim intColIndex As Integer = e.ColumnIndex
        Dim intRowIndex As Integer = e.RowIndex
        ' Row index -1 is the column header, for which no prompt is shown.
        If intRowIndex < 0 Then Exit Sub

        Select Case intColIndex

            Case 9       '発行枚数
                CntFP.mcntFPstrMsg = "発行枚数を確認、入力して下さい"
            Case 10      '選択状況
                CntFP.mcntFPstrMsg = "印刷の対象を選択します。 クリック 又は スペースキーで 選択／選択解除"
            Case 11      '完了選択状況
                CntFP.mcntFPstrMsg = "強制的に印刷完了とします。（次回から抽出されません）"
        End Select
        CntFP.cntsubFP_Disp(5)
    End Sub

    ''★カレントセルの状態が変わった時。
    'Ｃｈｅｃｋ・ＣｏｍｂｏＢｏｘ系コントロールの場合に有効。
    Private Sub dgvTAG_CurrentCellDirtyStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvTAG.CurrentCellDirtyStateChanged

        ' The checkbox in SEL, column 10, is committed as soon as it is clicked, so its value
        ' changes without the operator leaving the cell.
        If dgvTAG.CurrentCellAddress.X = 10 AndAlso dgvTAG.IsCurrentCellDirty Then
            '変更をコミット
            dgvTAG.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub


    Private Sub dgvTAG_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvTAG.CellValueChanged

    End Sub

    ''' <summary>
    ''' A click in Complete, column 11, rebuilds the row selection from SEL; a click anywhere else
    ''' sets SEL and Complete to 1 on every currently selected row, so selecting rows with the mouse
    ''' marks them both for issue and for completion at exit.
    ''' </summary>
    Private Sub dgvTAG_CellMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvTAG.CellMouseUp
        Dim intColIndex As Integer = e.ColumnIndex
        Dim intI As Integer
        Dim intRowIndex As Integer = e.RowIndex
        If intRowIndex < 0 Then Exit Sub

        If intColIndex = 11 Then
            subDisp_Selected()
        Else
            For intI = 0 To dgvTAG.RowCount - 1
                If dgvTAG.Rows(intI).Selected = True Then
                    dgvTAG.Rows(intI).Cells("SEL").Value = 1
                    dgvTAG.Rows(intI).Cells("Complete").Value = 1
                End If
            Next
        End If


    End Sub

    ''' <summary>
    ''' Fills the fixed company, terminal and program id once, then for each row with Complete set
    ''' copies the row's key columns into gobjTag and calls fncUpDateHDATE with its copy count. It
    ''' stops at the first failure and returns False; with no such rows it returns True.
    ''' </summary>
    Private Function fncUpdateComplete() As Boolean

        Dim blnRet As Boolean = True
        Dim intI As Integer
        Dim dgCells As DataGridViewCellCollection
        ''------------------------
        'INSERTデータ的なもの設定
        With gobjTag
            .mintKAISYA = gintIni会社
            .mintTNMTNO = gintIni端末
            .mstrPGMID = gstrPGMID
        End With
        For intI = 0 To dgvTAG.RowCount - 1
            dgCells = dgvTAG.Rows(intI).Cells()
            ' Rows checked in 完了 get their HDATE updated with the row's copy count. The query of
            ' fncMakePrintSQL only takes HDATE = 0, so these rows drop out of later searches.
            If CType(dgCells("Complete").Value, Boolean) = True Then
                gobjTag.mintS_DATE = CInt(dgCells("S_DATE").Value)
                gobjTag.mintTENPO = CInt(dgCells("TENPO").Value)
                gobjTag.mintDENPNO = CInt(dgCells("DENPNO").Value)
                gobjTag.mintKUBN = CInt(dgCells("KUBN").Value)
                gobjTag.mintSIIRE = CInt(dgCells("SIIRE").Value)
                gobjTag.mintDENP = CInt(dgCells("DENP").Value)
                gobjTag.mintSEQ = CInt(dgCells("SEQ").Value)
                gobjTag.mintGYO = CInt(dgCells("GYO").Value)
                gobjTag.mintMGYO = CInt(dgCells("MGYO").Value)
                blnRet = gobjTag.fncUpDateHDATE(CInt(dgCells("KOSU").Value))
                If blnRet = False Then
                    Exit For
                End If
            End If
        Next intI
        Return blnRet
    End Function

    ''' <summary>
    ''' Clears both flags and the grid selection on every row, so a following issue sends nothing
    ''' until rows are chosen again.
    ''' </summary>
    Private Sub subUnCheckedALL()
        Dim intI As Integer
        For intI = 0 To dgvTAG.RowCount - 1
            dgvTAG.Rows(intI).Cells("SEL").Value = 0
            dgvTAG.Rows(intI).Cells("Complete").Value = 0
            dgvTAG.Rows(intI).Selected = False
        Next
    End Sub

    ''' <summary>
    ''' Sets both flags and selects every row, so a following issue sends all rows and exit offers
    ''' to complete all of them.
    ''' </summary>
    Private Sub subCheckedALL()
        Dim intI As Integer
        For intI = 0 To dgvTAG.RowCount - 1
            dgvTAG.Rows(intI).Cells("SEL").Value = 1
            dgvTAG.Rows(intI).Cells("Complete").Value = 1
            dgvTAG.Rows(intI).Selected = True
        Next

    End Sub

    ''' <summary>
    ''' Makes the grid selection mirror SEL: a row with SEL 1 is selected, a row with SEL 0 is not.
    ''' </summary>
    Private Sub subDisp_Selected()
        Dim intI As Integer
        For intI = 0 To dgvTAG.RowCount - 1
            If CType(dgvTAG.Rows(intI).Cells("SEL").Value, Boolean) = True Then
                dgvTAG.Rows(intI).Selected = True
            Else
                dgvTAG.Rows(intI).Selected = False
            End If

        Next

    End Sub

    ''' <summary>
    ''' Returns True at the first row with Complete set and False for an empty grid or no such row;
    ''' only the exit key uses it to decide whether to ask.
    ''' </summary>
    Private Function fncCheckComplete() As Boolean
        Dim intI As Integer
        For intI = 0 To dgvTAG.RowCount - 1
            If CType(dgvTAG.Rows(intI).Cells("Complete").Value, Boolean) = True Then
                Return True
            End If
        Next
        Return False
    End Function


    Private Sub dgvTAG_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvTAG.MouseUp
    End Sub

    Private Sub dgvTAG_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvTAG.CellLeave
    End Sub

    Private Sub dgvTAG_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvTAG.SelectionChanged
    End Sub

End Class

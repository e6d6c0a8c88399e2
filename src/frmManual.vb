' Manual tag issuing dialog: the operator picks a division and looks up a product by JAN code,
' either typed in or chosen from the gFrmSyohn_Get list. The lookup fills the detail fields, which
' are read-only; in test mode those fields are typed in by hand instead. Issuing checks the count
' and opens the port given by mstrPortNum and mintBaudRate. It then packs thirteen strings through
' subSetFieldDat, hands them with the count to fncSendTag, and closes the port. sub画面初期化 resets
' the form when it is shown, on F3 and on btn消去.
Imports SK0310.modSK0310

Public Class frmManual

    '呼出し元から設定
    Public mstrPortNum As String = ""
    Public mintBaudRate As Integer = 0

    Public Sub New()
        MyBase.New()
        InitializeComponent()

        ' With ControlBox off the title bar has no close button, so the form closes only through
        ' F1 or btnExit. KeyPreview lets frmManual_KeyDown see F-keys and arrows before the
        ' focused control does.
        With Me
            .MaximizeBox = False
            .MinimizeBox = False
            .ControlBox = False
            .StartPosition = FormStartPosition.CenterScreen
            .KeyPreview = True
            .FormBorderStyle = Windows.Forms.FormBorderStyle.FixedToolWindow
            .Text = "タグ 手動発行"
            ' cboTenpo is bound to the same table that sub画面初期化 and
            ' cboTenpo_SelectionChangeCommitted index by row, so combo positions and table rows
            ' correspond.
            .cboTenpo.DataSource = gdtb事業部
            .cboTenpo.DisplayMember = "NM"
        End With

    End Sub

    Private Sub frmManual_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Load runs before Shown, which then refills these from the first row through sub画面初期化.
        With Me
            .txtTenpo.Text = ""
            .lblTenpoNM.Text = ""
        End With
    End Sub


    Private Sub frmManual_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Call sub画面初期化()
        Me.lblMessage.Text = "Homeｷｰ 又は ﾀﾞﾌﾞﾙｸﾘｯｸで商品一覧"
    End Sub


    Private Sub frmManual_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        Select Case e.KeyCode

            Case Keys.F1               'Ｆ１戻る
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Me.Close()

            Case Keys.F3
                Call sub画面初期化()

            Case Keys.F10

            Case Keys.F12              ' F12実行

                Call fnc実行()

            ' Up is ignored on txtJAN and Down on txtUKIN, and neither moves off cboITAK, so the
            ' combo box keeps the arrow keys for changing its selection; elsewhere
            ' SelectNextControl moves with wrapping.
            Case Keys.Up               '上向き矢印キー
                If Not (Me.ActiveControl Is txtJAN OrElse Me.ActiveControl Is cboITAK) Then
                    Call Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
                End If

            Case Keys.Down               '下向き矢印キー
                If Not (Me.ActiveControl Is txtUKIN OrElse Me.ActiveControl Is cboITAK) Then Call Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End Select

    End Sub

    Private Sub btn消去_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn消去.Click
        Call Me.sub画面初期化()
    End Sub

    Private Sub btn発行_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn発行.Click
        Call fnc実行()
    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub txtJAN_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtJAN.KeyDown
        'テスト
        If Me.rbnTest.Checked = True Then Exit Sub

        If e.KeyCode = Keys.Enter Then
            Call Me.subFindDispByJAN()
        ElseIf e.KeyCode = Keys.Home Then
            With gFrmSyohn_Get
                .mintInKaisya = gintIni会社
                .mintInTenpo = fncCheck_CInt(Me.txtTenpo.Text)
                .ShowDialog()
                ' Repaints the form after the modal list closes, before the lookup runs.
                Me.Refresh()
                ' Only when the list reports a selection is its code copied and looked up;
                ' cancelling leaves the current JAN untouched.
                If .mblnOutFlag = True Then
                    Me.txtJAN.Text = .mlngOutCD.ToString
                    Call Me.subFindDispByJAN()
                    Me.txt枚数.Focus()
                End If
            End With
        End If
    End Sub
    Private Sub txtJAN_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtJAN.DoubleClick
        'テスト
        If Me.rbnTest.Checked = True Then Exit Sub

        With gFrmSyohn_Get
            .mintInKaisya = gintIni会社
            .mintInTenpo = fncCheck_CInt(Me.txtTenpo.Text)
            .ShowDialog()
            If .mblnOutFlag = True Then
                Me.txtJAN.Text = .mlngOutCD.ToString
                Call Me.subFindDispByJAN()
                Me.txt枚数.Focus()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Bound to both radio buttons, so one switch raises it twice; that is harmless because the
    ''' result depends only on rbnSyohn.Checked. Lookup mode makes the detail fields read-only and
    ''' disables cboITAK, and test mode opens them for typing.
    ''' </summary>
    Private Sub rbn_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbnSyohn.CheckedChanged, rbnTest.CheckedChanged
        '検索モード
        Dim blnWk As Boolean = Me.rbnSyohn.Checked
        With Me
            .txtCOLONM.ReadOnly = blnWk
            .txtSIZENM.ReadOnly = blnWk
            .txtBUMONNM.ReadOnly = blnWk
            .txtSIIRE.ReadOnly = blnWk
            .cboITAK.Enabled = Not blnWk
            .txtKISETU.ReadOnly = blnWk
            .txtHINKUBN.ReadOnly = blnWk
            .txtHINBAN.ReadOnly = blnWk
            .txtUKINS.ReadOnly = blnWk
            .txtUKIN.ReadOnly = blnWk
        End With

        '先頭項目setfocus
        Me.txtJAN.Focus()
    End Sub

    Private Sub cboITAK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboITAK.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Order matters: the count is checked before the port is opened, and once the port is open the
    ''' Finally block closes it even if gathering fields or sending throws. A failed open returns
    ''' before the Try, so fncPortClose is not called in that case.
    ''' </summary>
    Private Function fnc実行() As Boolean
        Dim strMessage As String = ""
        Dim strField(12) As String

        '枚数チェック
        If Not IsNumeric(Me.txt枚数.Text) Then
            MessageBox.Show(Me.txt枚数.NnsMsg, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.txt枚数.Focus()
            Return False
        End If

        '紐付ポートオープン
        strMessage = fncPortOpen(mstrPortNum, mintBaudRate)
        ' A non-empty string from fncPortOpen is treated as the failure message.
        If Not strMessage = "" Then
            MessageBox.Show(strMessage, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        Try
            '入力項目取得
            Call subSetFieldDat(strField)

            'タグ発行
            Call fncSendTag(strField, CInt(Me.txt枚数.Text))
        Finally
            '紐付ポートクローズ
            Call fncPortClose()
        End Try
    End Function

    ''' <summary>
    ''' Resets the form for a new tag: first division row, blank fields, count 1, lookup mode.
    ''' </summary>
    Private Sub sub画面初期化()
        With Me

            ' Items.Count reflects the rows of gdtb事業部 through the binding, so Rows(0) is only
            ' read when it exists.
            If 0 < Me.cboTenpo.Items.Count Then

                Me.txtTenpo.Text = gdtb事業部.Rows(0)("CD").ToString
                Me.lblTenpoNM.Text = gdtb事業部.Rows(0)("NM").ToString

            Else
                Me.txtTenpo.Text = ""
                Me.lblTenpoNM.Text = ""
            End If

            Me.txtJAN.Text = ""
            Me.txtJAN_NM.Text = ""
            Me.txtCOLONM.Text = ""
            Me.txtSIZENM.Text = ""
            Me.txtBUMONNM.Text = ""
            Me.txtSIIRE.Text = ""
            Me.cboITAK.SelectedIndex = 0
            Me.txtKISETU.Text = ""
            Me.txtDate.Text = ""
            Me.txtHINKUBN.Text = ""
            Me.txtHINBAN.Text = ""
            Me.txtUKINS.Text = ""
            Me.txtUKIN.Text = ""
            Me.txt枚数.Text = "1"

            '検索モード
            Me.rbnSyohn.Checked = True


        End With

        'フォーカス　初期
        Me.txtTenpo.Focus()

    End Sub

    ''' <summary>
    ''' Fills the thirteen slots of the array sized in fnc実行; the index order is the field order
    ''' handed to fncSendTag.
    ''' </summary>
    Private Sub subSetFieldDat(ByRef strField() As String)
        strField(0) = Me.txtJAN_NM.Text
        strField(1) = Me.txtSIZENM.Text
        strField(2) = Me.txtCOLONM.Text
        strField(3) = Me.txtBUMONNM.Text
        strField(4) = Me.txtSIIRE.Text

        ' Index 0 of cboITAK maps to one literal, and any other index maps to the other.
        If Me.cboITAK.SelectedIndex = 0 Then
            strField(5) = "ｶｲ"
        Else
            strField(5) = "ｲ"
        End If

        strField(6) = Me.txtKISETU.Text
        ' Undoes the display format set in subFindDispByJAN, e.g. "1234/56/78" becomes "12345678"
        ' again.
        strField(7) = "" & Replace(Me.txtDate.Text, "/", "")
        strField(8) = Me.txtHINKUBN.Text
        strField(9) = Me.txtHINBAN.Text
        strField(10) = Me.txtJAN.Text
        ' Prefixes a backslash to the formatted text, e.g. "1,500" becomes "\1,500".
        strField(11) = "\" & Me.txtUKINS.Text
        strField(12) = "\" & Me.txtUKIN.Text
    End Sub

    ''' <summary>
    ''' Looks up the product keyed by company, division and JAN through gobjSYOHN's first record,
    ''' and on success copies its attributes into the form's fields.
    ''' </summary>
    Private Sub subFindDispByJAN()
        Dim strHead As String

        ' Empty or non-numeric input becomes "0" so that CLng below does not throw.
        If Not IsNumeric(Me.txtJAN.Text) Then Me.txtJAN.Text = "0"
        ' Clears earlier results so that stale values in mudtSYOHN(0) cannot carry over into this
        ' lookup.
        Call gobjSYOHN.sub商品_Clear_All()

        With gobjSYOHN
            With .mudtSYOHN(0)
                .mintKAISYA = gintIni会社
                .mintTENPO = fncCheck_CInt(Me.txtTenpo.Text)
                .mlngCD = CLng(Me.txtJAN.Text)
            End With
        End With

        If gobjSYOHN.fnc商品_get = True Then
            With gobjSYOHN
                With .mudtSYOHN(0)
                    Me.txtJAN_NM.Text = .mstrNM

                    '文字情報（色）
                    If 0 < .mintCOLONO Then
                        Me.txtCOLONM.Text = fncGetCOLOR_NM(.mintCOLONO)
                    Else
                        Me.txtCOLONM.Text = " "
                    End If

                    '文字情報（サイズ）
                    If 0 < .mintSIZENO Then
                        Me.txtSIZENM.Text = fncGetSIZE_NM(6, .mintSIZENO, 0)
                    Else
                        Me.txtSIZENM.Text = " "
                    End If

                    Me.txtBUMONNM.Text = fncGetBumonNMForTag(.mintBUMON, .mintKIKAKCD1)
                    Me.txtSIIRE.Text = .mintSIIRE.ToString
                    ' cboITAK is indexed 0 or 1; a value of 2 or more leaves the current selection
                    ' as it is, since this method does not reset it.
                    If .mintITAK < 2 Then Me.cboITAK.SelectedIndex = .mintITAK
                    Me.txtKISETU.Text = fncGet季節名称(.mintKISETU)
                    ' Shows the integer as a date, e.g. 12345678 becomes "1234/56/78".
                    Me.txtDate.Text = Format(.mintESDATE, "0000/00/00")
                    Me.txtHINKUBN.Text = fncGet品番区分名称(.mintHINKUBN1, .mintHINKUBN2)
                    Me.txtHINBAN.Text = .mstrHINBAN
                    ' Thousands separators are added for display, e.g. 1500 shows as "1,500";
                    ' subSetFieldDat sends this text as is.
                    Me.txtUKINS.Text = Format(.mdecUKINS, "##,###,###")
                    Me.txtUKIN.Text = Format(.mdecUKIN, "##,###,###")
                End With
            End With
        Else
            strHead = "この商品はありません。"
            MessageBox.Show(strHead, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub txtJAN_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtJAN.GotFocus
        If Me.rbnSyohn.Checked = True Then
            Me.lblMessage.Text = "Homeｷｰ 又は ﾀﾞﾌﾞﾙｸﾘｯｸで商品一覧"
        Else
            Me.lblMessage.Text = "入力した内容で タグ を発行します"
        End If
        ' Repaints immediately so the hint shows without waiting for the message loop.
        Me.lblMessage.Refresh()

    End Sub

    Private Sub txt枚数_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt枚数.GotFocus
        Me.lblMessage.Text = "発行枚数を入力してください"
    End Sub


    Private Sub txtTenpo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTenpo.GotFocus
        Me.lblMessage.Text = "仕入事業部を入力してください"
    End Sub

    Private Sub txtTenpo_Validated(sender As Object, e As System.EventArgs) Handles txtTenpo.Validated
        ' Re-resolves the name from the typed code whenever the field is left, so a typed code
        ' need not match the combo selection.
        Me.lblTenpoNM.Text = fncGetNM_MyTable(gdtb事業部, fncCheck_CInt(Me.txtTenpo.Text))
        Me.lblTenpoNM.Refresh()
    End Sub

    Private Sub cboTenpo_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTenpo.DropDown
        ' Widens the combo while it is open so long names fit; DropDownClosed subtracts the same
        ' width, so the two handlers must stay paired.
        Me.cboTenpo.Width += lblTenpoNM.Width
    End Sub
    Private Sub cboTenpo_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTenpo.DropDownClosed
        Me.cboTenpo.Width -= lblTenpoNM.Width
        Me.txtJAN.Focus()
    End Sub

    Private Sub cboTenpo_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTenpo.SelectionChangeCommitted
        ' Relies on the combo's SelectedIndex matching the row position in gdtb事業部, as set up by
        ' the binding in the constructor.
        Me.txtTenpo.Text = gdtb事業部.Rows(cboTenpo.SelectedIndex)("CD").ToString
        Me.lblTenpoNM.Text = gdtb事業部.Rows(cboTenpo.SelectedIndex)("NM").ToString
        Me.txtJAN.Focus()
    End Sub

End Class

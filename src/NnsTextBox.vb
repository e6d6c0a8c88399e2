Option Strict On

Imports System.ComponentModel

Namespace NnsTextBox

    ''' <summary>
    ''' 入力制御付きテキストボックス：数値モードの入力文字制限、入力可能文字（NnsOnlyChar）、
    ''' 終了時の範囲チェックと初期値、Enter での次項目移動、入った時の全選択を行います。
    ''' </summary>
    Public Class NnsTextBox
        Inherits System.Windows.Forms.TextBox

        ''' <summary>
        ''' NnsCharMode holds one of these values; its default is All.
        ''' </summary>
        Public Enum CHAR_MODE
            All
            [nothing]
        End Enum

        ''' <summary>
        ''' Numeric_Only, USE_INT and USE_DATE count as numeric modes through fncIsNumeric and get
        ''' key filtering and the exit check. Normal and ALL_MODE get neither.
        ''' </summary>
        Public Enum USE_MODE
            Normal
            Numeric_Only
            ALL_MODE
            USE_INT
            USE_DATE
        End Enum

        ''' <summary>
        ''' 全ボックス共通の終了チェック可否。ファンクションキー（終了・中止など）を押している間、呼出し元が False にします。
        ''' </summary>
        Public Shared NnsExitCheckSh As Boolean = True

        Public Property NnsCharMode As CHAR_MODE = CHAR_MODE.All
        Public Property NnsDecimal As Integer
        Public Property NnsDefault As String = ""           '空で抜けた時の値
        Public Property NnsErrValue As Boolean
        Public Property NnsExitCheck As Boolean = True      '終了時の範囲チェック
        Public Property NnsFormat As String = ""
        Public Property NnsMaxByte As Short = 32767
        ''' <summary>
        ''' NnsMaxValue and NnsMinValue both default to 0. If the exit check is on and no range is
        ''' set, only 0 (or "0,000") passes. For example, "12" is rejected.
        ''' </summary>
        Public Property NnsMaxValue As Decimal
        Public Property NnsMinValue As Decimal
        Public Property NnsMode As USE_MODE = USE_MODE.Normal
        Public Property NnsMsg As String = ""               '範囲外の時のメッセージ
        Public Property NnsNextFocus As Boolean             'Enter で次の項目へ
        Public Property NnsOnlyChar As String = ""          '入力可能文字（空は制限なし）
        Public Property NnsSelAll As Boolean                '入った時に全選択
        Public Property Nnsﾏｲﾅｽ As Boolean                  '数値モードで - を許可

        ''' <summary>
        ''' Key filtering in OnKeyPress and the exit handling in OnValidating both apply only when
        ''' this returns True.
        ''' </summary>
        Private Function fncIsNumeric() As Boolean
            Return NnsMode = USE_MODE.Numeric_Only OrElse NnsMode = USE_MODE.USE_INT OrElse NnsMode = USE_MODE.USE_DATE
        End Function

        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)

            Dim chrKey As Char = e.KeyChar

            ' Control characters such as Backspace and Ctrl+C/V are never filtered, so editing
            ' keys keep working in every mode.
            If Not Char.IsControl(chrKey) Then
                ' When NnsOnlyChar is set, it alone decides which keys pass, and the numeric rules
                ' below are skipped. For example, NnsOnlyChar = "0123456789." in Numeric_Only
                ' still lets "." through.
                If NnsOnlyChar <> "" AndAlso NnsOnlyChar.IndexOf(chrKey) < 0 Then
                    e.Handled = True
                ElseIf fncIsNumeric() AndAlso Not ("0"c <= chrKey AndAlso chrKey <= "9"c) _
                       AndAlso Not (chrKey = "/"c AndAlso NnsMode = USE_MODE.USE_DATE) _
                       AndAlso Not (chrKey = "-"c AndAlso Nnsﾏｲﾅｽ) Then
                    ' This rejects a numeric-mode character that is not a digit, "/" in date mode,
                    ' or "-" with Nnsﾏｲﾅｽ set. For example, "-" in USE_INT with Nnsﾏｲﾅｽ False is
                    ' dropped.
                    e.Handled = True
                End If
            End If

            ' The base is called after Handled is set, so KeyPress subscribers see the filtered
            ' result.
            MyBase.OnKeyPress(e)

        End Sub

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)

            ' The base runs first so that form handlers can set Handled and prevent the focus move
            ' below.
            MyBase.OnKeyDown(e)

            If e.KeyCode = Keys.Enter AndAlso NnsNextFocus AndAlso Not e.Handled Then
                ' SuppressKeyPress stops Enter from also arriving as a KeyPress character.
                e.SuppressKeyPress = True
                ' The arguments mean: forward, tab-stop controls only, nested containers included,
                ' and wrap from last to first.
                Me.FindForm.SelectNextControl(Me, True, True, True, True)
            End If

        End Sub

        Protected Overrides Sub OnEnter(ByVal e As EventArgs)

            MyBase.OnEnter(e)
            If NnsSelAll Then Me.SelectAll()

        End Sub

        ''' <summary>
        ''' 数値モードで抜ける時：空なら NnsDefault。NnsExitCheck と NnsExitCheckSh が共に True なら
        ''' NnsMinValue～NnsMaxValue の範囲外（日付モードを除く）で NnsMsg を表示し、フォーカスを残します。
        ''' </summary>
        Protected Overrides Sub OnValidating(ByVal e As CancelEventArgs)

            Dim decValue As Decimal

            ' ReadOnly boxes are skipped entirely, so they get neither the default value nor the
            ' range check.
            If fncIsNumeric() AndAlso Not Me.ReadOnly Then
                ' Text of only spaces counts as empty. If NnsDefault is also "", the text stays
                ' empty and the range check below is skipped.
                If Me.Text.Trim = "" Then Me.Text = NnsDefault

                ' The check needs both the per-box flag and the shared flag. Date mode never gets
                ' a range check.
                If NnsExitCheck AndAlso NnsExitCheckSh AndAlso NnsMode <> USE_MODE.USE_DATE AndAlso Me.Text <> "" Then
                    ' Commas are removed before parsing, so "1,200" becomes 1200. Text that does
                    ' not parse, such as a lone "-", fails just like an out-of-range value.
                    If Not Decimal.TryParse(Me.Text.Replace(",", ""), decValue) _
                       OrElse decValue < NnsMinValue OrElse NnsMaxValue < decValue Then
                        If NnsMsg <> "" Then
                            MessageBox.Show(NnsMsg, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        End If
                        ' Cancelling validation keeps focus in this box. SelectAll lets the user
                        ' overtype the bad value.
                        e.Cancel = True
                        Me.SelectAll()
                    End If
                End If
            End If

            MyBase.OnValidating(e)

        End Sub

    End Class

End Namespace

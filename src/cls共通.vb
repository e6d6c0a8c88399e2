Option Strict On

Namespace cls共通

    ''' <summary>
    ''' パスワード入力ダイアログ。閉じた時、入力された数字を mintPassWord に持ちます（戻るは 0）。
    ''' </summary>
    Public Class mFrmPassWord
        Inherits Form

        ''' <summary>
        ''' This field is reset to 0 each time the dialog is shown. It is set only by the OK button.
        ''' </summary>
        Public mintPassWord As Integer                  '入力されたパスワード

        Private ReadOnly mtxtPass As New NnsTextBox.NnsTextBox
        Private ReadOnly mbtnOK As New Button
        Private ReadOnly mbtnCancel As New Button

        Public Sub New()

            Dim lblMsg As New Label

            Me.Text = "パスワード入力"
            Me.Font = New Font("ＭＳ ゴシック", 11.25!, FontStyle.Regular)
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.ShowInTaskbar = False
            Me.ClientSize = New Size(320, 130)

            lblMsg.Text = "パスワードを入力して下さい"
            lblMsg.SetBounds(20, 16, 280, 22)
            With mtxtPass
                ' Numeric_Only limits typing to digits. NnsExitCheck is turned off because the
                ' default 0 to 0 range would otherwise reject any nonzero password.
                .NnsMode = NnsTextBox.NnsTextBox.USE_MODE.Numeric_Only
                .NnsExitCheck = False
                .PasswordChar = "*"c
                ' Nine digits (at most 999,999,999) stay within the Integer range of mintPassWord.
                .MaxLength = 9
                .SetBounds(20, 44, 140, 22)
            End With
            mbtnOK.Text = "OK"
            mbtnOK.SetBounds(120, 84, 86, 32)
            mbtnCancel.Text = "戻る"
            mbtnCancel.SetBounds(214, 84, 86, 32)
            ' The Cancel button closes the dialog without touching mintPassWord, so it stays 0.
            mbtnCancel.DialogResult = DialogResult.Cancel

            Me.Controls.AddRange(New Control() {lblMsg, mtxtPass, mbtnOK, mbtnCancel})
            ' NnsNextFocus defaults to False here, so Enter in the text box falls through to the
            ' AcceptButton and acts as OK.
            Me.AcceptButton = mbtnOK
            Me.CancelButton = mbtnCancel

            AddHandler mbtnOK.Click, AddressOf mbtnOK_Click

        End Sub

        Protected Overrides Sub OnVisibleChanged(ByVal e As EventArgs)
            MyBase.OnVisibleChanged(e)
            If Me.Visible Then
                ' The field and text box are reset on every show, so a reused dialog never returns
                ' an earlier entry.
                mintPassWord = 0
                mtxtPass.Text = ""
                mtxtPass.Focus()
            End If
        End Sub

        Private Sub mbtnOK_Click(ByVal sender As Object, ByVal e As EventArgs)
            mintPassWord = fncCheck_CInt(mtxtPass.Text)
            ' Setting DialogResult closes a modal dialog, returning OK to ShowDialog.
            Me.DialogResult = DialogResult.OK
        End Sub

    End Class

End Namespace

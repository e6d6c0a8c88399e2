Option Strict On

Namespace cntFkeyPanel

    ''' <summary>
    ''' 画面下部のファンクションキーパネル：キー 1～12 とシフト時の 13～24（"F1 "～"F12 "）、メッセージ行。
    ''' 配列は 0～24 で、1～24 がキー番号です。
    ''' </summary>
    Public Class cntFkeyPanel
        Inherits UserControl

        ''' <summary>使用可のキーがクリック又は押下された。e はキー番号 1～24。</summary>
        Public Event cntFkey_Down(ByVal e As Integer)
        ''' <summary>キーのボタンを押した時 e = True、離した時 e = False。intI はキー番号。</summary>
        Public Event cntFkey_Mouse(ByVal e As Boolean, ByVal intI As Integer)

        ''' <summary>
        ''' These arrays are sized 0 to 24. Element 0 is cleared by mcntFP_Init but never shown or
        ''' raised.
        ''' </summary>
        Public mcntFPintF_FUNC(24) As Boolean               '使用可否
        Public mcntFPstrL_NAME(24) As String                'キー名（F1 など）
        Public mcntFPstrB_NAME(24) As String                'ボタン表示名
        Public mcntFPcolBColor(24) As Color                 '背景色
        Public mcntFPcolFColor(24) As Color                 '文字色
        Public mcntFPstrMsg As String = ""                  'メッセージ行
        Public mcntFPintPbar(1) As Integer                  '進捗 (0):最大値 (1):値

        Private ReadOnly mlblMsg As New Label
        Private ReadOnly mlblKey(12) As Label
        Private ReadOnly mbtnKey(12) As FkeyButton
        ''' <summary>
        ''' FkeyButton reads this to turn its position 1 to 12 into key number 1 to 24.
        ''' </summary>
        Private mintShift As Integer                        '表示中のキー番号のずれ 0 又は 12

        Public Sub New()

            Dim intI As Integer

            Me.Size = New Size(1012, 100)
            Me.Font = New Font("MS UI Gothic", 9.0!, FontStyle.Bold)

            With mlblMsg
                .BorderStyle = BorderStyle.Fixed3D
                .Font = New Font("MS UI Gothic", 12.0!, FontStyle.Bold)
                .ForeColor = Color.Blue
                .TextAlign = ContentAlignment.MiddleLeft
                .SetBounds(4, 2, 1000, 22)
            End With
            Me.Controls.Add(mlblMsg)

            ' After every fourth key an extra 8 pixels are added. For example, key 4 is at X 250
            ' and ends at 330, while key 5 is at 4 + 328 + 8 = 340, a 10-pixel gap instead of 2.
            For intI = 1 To 12
                ' ４キーごとに間を空ける
                Dim intX As Integer = 4 + (intI - 1) * 82 + ((intI - 1) \ 4) * 8
                mlblKey(intI) = New Label
                With mlblKey(intI)
                    .BackColor = Color.FromArgb(192, 192, 255)
                    .BorderStyle = BorderStyle.Fixed3D
                    .SetBounds(intX, 26, 80, 16)
                End With
                ' Each button knows its panel and its fixed position 1 to 12, which are used to
                ' report key numbers.
                mbtnKey(intI) = New FkeyButton(Me, intI)
                With mbtnKey(intI)
                    .Font = New Font("MS UI Gothic", 12.0!, FontStyle.Bold)
                    ' TabStop is off so Tab moves only between input fields, never onto the keys.
                    .TabStop = False
                    .SetBounds(intX, 42, 80, 32)
                End With
                Me.Controls.Add(mlblKey(intI))
                Me.Controls.Add(mbtnKey(intI))
            Next

            ' Arrays start empty and disabled. Nothing is shown until cntsubFP_Disp is called.
            mcntFP_Init()

        End Sub

        ''' <summary>キーの設定とメッセージをクリアします。</summary>
        Public Sub mcntFP_Init()

            For intI As Integer = 0 To 24
                mcntFPintF_FUNC(intI) = False
                mcntFPstrL_NAME(intI) = ""
                mcntFPstrB_NAME(intI) = ""
                mcntFPcolBColor(intI) = SystemColors.Control
                mcntFPcolFColor(intI) = SystemColors.ControlText
            Next
            mcntFPstrMsg = ""

        End Sub

        ''' <summary>1:キー 1～12 を表示、2:シフト時のキー 13～24 を表示、5:メッセージ行を表示。</summary>
        Public Sub cntsubFP_Disp(ByVal intMode As Integer)

            ' Changes to the public arrays appear only after this is called. Any other mode value
            ' does nothing.
            Select Case intMode
                Case 1, 2
                    ' Mode 2 shifts every button by 12. For example, button 3 then shows and
                    ' raises key 15.
                    mintShift = If(intMode = 2, 12, 0)
                    For intI As Integer = 1 To 12
                        Dim intKey As Integer = intI + mintShift
                        mlblKey(intI).Text = mcntFPstrL_NAME(intKey)
                        With mbtnKey(intI)
                            .Text = mcntFPstrB_NAME(intKey)
                            .BackColor = mcntFPcolBColor(intKey)
                            .ForeColor = mcntFPcolFColor(intKey)
                            ' A disabled button gets no click and, per the FkeyButton checks, no
                            ' press or release events.
                            .Enabled = mcntFPintF_FUNC(intKey)
                        End With
                    Next
                Case 5
                    mlblMsg.Text = mcntFPstrMsg
            End Select

        End Sub

        ''' <summary>
        ''' フォームのキー処理から F1～F12 を 1～12 で受けます。シフト押下中は 13～24 とし、使用可なら cntFkey_Down を発生します。
        ''' </summary>
        Public Sub cntFkey_Down_Chk(ByVal intKey As Integer)

            ' Shift turns a key of 12 or less into its shifted number. For example, Shift+F3
            ' becomes 15.
            If (Control.ModifierKeys And Keys.Shift) = Keys.Shift AndAlso intKey <= 12 Then
                intKey += 12
            End If

            ' Numbers outside 1 to 24 and keys marked unusable are silently ignored.
            If 1 <= intKey AndAlso intKey <= 24 AndAlso mcntFPintF_FUNC(intKey) Then
                RaiseEvent cntFkey_Down(intKey)
            End If

        End Sub

        ''' <summary>キー intKey（1～12 の位置）のボタンにフォーカスを移します。</summary>
        Public Sub cntsubFP_Focus(ByVal intKey As Integer)
            ' The key is mapped back to its button position. For example, 15 becomes (14 Mod 12) +
            ' 1 = 3. This is valid for 1 to 24.
            mbtnKey((intKey - 1) Mod 12 + 1).Focus()
        End Sub

        ''' <summary>
        ''' キーのボタン。押した時はフォーカスが移る前（入力項目の終了チェックの前）に cntFkey_Mouse(True) を、
        ''' 離した時はクリック処理の後に cntFkey_Mouse(False) を発生します。
        ''' </summary>
        Private Class FkeyButton
            Inherits Button

            Private ReadOnly mobjPanel As cntFkeyPanel
            Private ReadOnly mintPos As Integer

            Public Sub New(ByVal objPanel As cntFkeyPanel, ByVal intPos As Integer)
                mobjPanel = objPanel
                mintPos = intPos
            End Sub

            Protected Overrides Sub WndProc(ByRef m As Message)

                Const WM_LBUTTONDOWN As Integer = &H201
                Const WM_LBUTTONUP As Integer = &H202
                ' The key is computed per message from the current shift, so it matches what the
                ' button shows.
                Dim intKey As Integer = mintPos + mobjPanel.mintShift

                ' Raising this before the base handles the press means a handler can act before
                ' the button takes focus. At that moment the text box is validated, so the handler
                ' can first clear NnsTextBox.NnsExitCheckSh.
                If m.Msg = WM_LBUTTONDOWN AndAlso Me.Enabled Then mobjPanel.cntFkey_Press(True, intKey)
                MyBase.WndProc(m)
                ' This comes after the base handles the release, which raises Click, so the
                ' release event follows cntFkey_Down.
                If m.Msg = WM_LBUTTONUP AndAlso Me.Enabled Then mobjPanel.cntFkey_Press(False, intKey)

            End Sub

            Protected Overrides Sub OnClick(ByVal e As EventArgs)
                MyBase.OnClick(e)
                mobjPanel.cntFkey_Click(mintPos + mobjPanel.mintShift)
            End Sub
        End Class

        Private Sub cntFkey_Click(ByVal intKey As Integer)
            ' Unusable keys raise nothing, even if the button was clicked.
            If mcntFPintF_FUNC(intKey) Then RaiseEvent cntFkey_Down(intKey)
        End Sub

        Private Sub cntFkey_Press(ByVal blnDown As Boolean, ByVal intKey As Integer)
            RaiseEvent cntFkey_Mouse(blnDown, intKey)
        End Sub

    End Class

End Namespace

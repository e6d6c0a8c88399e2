Option Strict On

Namespace cntHaedPanel

    ''' <summary>
    ''' 画面上部のヘッダーパネル。mcntHP_NAME：0 タイトル、1 プログラム名、2 バージョン、
    ''' 3/4 店舗（見出し/値）、5/6 端末（見出し/値）、7/8/9 担当者（見出し/コード/名前）。
    ''' </summary>
    Public Class cntHeadPanel
        Inherits UserControl

        ''' <summary>
        ''' Callers fill these ten strings and then call mcntHP_Disp. Setting them alone does not
        ''' change the screen.
        ''' </summary>
        Public mcntHP_NAME(9) As String

        Private ReadOnly mlblName(9) As Label

        Public Sub New()

            ' 位置 X, Y, 幅, 高さ（項目 0～9）
            Dim aryBounds(,) As Integer = {{8, 10, 600, 36}, {760, 10, 120, 18}, {760, 32, 120, 18}, _
                                           {8, 66, 80, 22}, {88, 66, 80, 22}, {200, 66, 80, 22}, {280, 66, 60, 22}, _
                                           {380, 66, 70, 22}, {450, 66, 70, 22}, {520, 66, 240, 22}}

            Me.Size = New Size(1012, 96)
            Me.BackColor = Color.FromArgb(192, 192, 255)

            For intI As Integer = 0 To 9
                mlblName(intI) = New Label
                With mlblName(intI)
                    ' Only item 0, the title, uses the large font.
                    .Font = New Font("ＭＳ ゴシック", If(intI = 0, 20.25!, 11.25!), FontStyle.Regular)
                    .TextAlign = ContentAlignment.MiddleLeft
                    .SetBounds(aryBounds(intI, 0), aryBounds(intI, 1), aryBounds(intI, 2), aryBounds(intI, 3))
                    ' 値の項目は枠付き
                    If intI = 4 OrElse intI = 6 OrElse intI = 8 OrElse intI = 9 Then
                        .BackColor = Color.White
                        .BorderStyle = BorderStyle.Fixed3D
                    End If
                End With
                Me.Controls.Add(mlblName(intI))
            Next

            ' All items start as "". The labels stay blank until mcntHP_Disp is called.
            mcntHP_Init()

        End Sub

        ''' <summary>表示項目をクリアします。</summary>
        Public Sub mcntHP_Init()
            For intI As Integer = 0 To 9
                mcntHP_NAME(intI) = ""
            Next
        End Sub

        ''' <summary>mcntHP_NAME を表示します。</summary>
        Public Sub mcntHP_Disp()
            For intI As Integer = 0 To 9
                mlblName(intI).Text = mcntHP_NAME(intI)
            Next
            ' Refresh repaints at once, so the header appears even if long work follows before the
            ' message loop runs.
            Me.Refresh()
        End Sub

    End Class

End Namespace

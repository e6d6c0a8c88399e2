Option Strict On

Namespace frmMASTER_GET

    ''' <summary>
    ''' マスタ一覧から１件を選ぶダイアログ。mintInMaster のマスタ（このプログラムでは 14:担当者）を
    ''' mintInKaisya の会社で一覧します。Cond1/Cond2 は呼出し元がセットする範囲条件です。
    ''' </summary>
    Public Class mfrmMASTER_GET
        Inherits frm一覧選択

        Public mintInMaster As Integer                  'マスタ番号
        Public mblnInCond1_Flag As Boolean
        Public mstrInCond1_Name As String = ""
        Public mlngInCond1_From As Long
        Public mlngInCond1_To As Long
        Public mblnInCond2_Flag As Boolean
        Public mstrInCond2_Name As String = ""
        Public mlngInCond2_From As Long
        Public mlngInCond2_To As Long

        Public Sub New()
            ' The title, the column headings "コード" and "名称", and their widths 100 and 350 are
            ' passed to frm一覧選択.
            MyBase.New("マスタ一覧", {"コード", "名称"}, {100, 350})
        End Sub

        Protected Overrides Function fncListSQL(ByRef aryParam() As Object) As String

            ' The ByRef array is replaced with the :KAISYA name and value pair that the returned
            ' SQL needs.
            aryParam = {"KAISYA", mintInKaisya}
            ' Only master 14 is recognised. Any other number returns "" and leaves the window
            ' title unchanged.
            Select Case mintInMaster
                Case 14     '担当者
                    Me.Text = "担当者一覧"
                    ' The columns are CD and NM, matching the two headings. A null name becomes a
                    ' space, and rows are ordered by code.
                    Return "SELECT CD, NVL(NM, ' ') AS NM FROM TANTO WHERE KAISYA = :KAISYA ORDER BY CD"
            End Select
            Return ""

        End Function

    End Class

End Namespace

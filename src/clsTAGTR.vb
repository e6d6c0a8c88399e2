Option Strict On

Imports System.Data.OracleClient

Namespace clsTAGTR

    ''' <summary>
    ''' タグ発行データ（TAGTR）の抽出と発行済更新
    ''' </summary>
    Public Class mclsTAGTR

        Public mcnnMate As OracleConnection
        Public mobjcommDB As clsCommDB.mclsCommDB

        ''' <summary>
        ''' All key fields below, plus the company, terminal and program ID, must be set before
        ''' fncUpDateHDATE is called.
        ''' </summary>
        Public mintKAISYA As Integer                    '会社コード
        Public mintTNMTNO As Integer                    '端末ＮＯ
        Public mstrPGMID As String = ""                 'プログラムID
        '-- 更新するデータのキー ----
        Public mintS_DATE As Integer
        Public mintTENPO As Integer
        Public mintDENPNO As Integer
        Public mintKUBN As Integer
        Public mintSIIRE As Integer
        Public mintDENP As Integer
        Public mintSEQ As Integer
        Public mintGYO As Integer
        Public mintMGYO As Integer

        ''' <summary>
        ''' strSQL の結果を dtb へ読み込み、件数を返します。エラー時は -1（dtb はそのまま）。
        ''' </summary>
        Public Function FncSQL_DataTable_EXEC(ByVal strSQL As String, ByVal dtb As DataTable) As Integer

            ' Returning -1 on any exception keeps errors apart from a valid zero-row result.
            Try
                Return fncDB_Load(mcnnMate, strSQL, dtb)
            Catch ex As Exception
                Return -1
            End Try

        End Function

        ''' <summary>
        ''' キー項目で指定した１件を発行済（HDATE = 本日）にし、発行枚数・端末・プログラムIDを書き込みます。失敗時は False。
        ''' </summary>
        Public Function fncUpDateHDATE(ByVal intKOSU As Integer) As Boolean

            Dim strSQL As String

            strSQL = "UPDATE TAGTR SET HDATE = :HDATE, KOSU = :KOSU, TNMTNO = :TNMTNO, PGMID = :PGMID" & _
                     " WHERE KAISYA = :KAISYA AND S_DATE = :S_DATE AND TENPO = :TENPO AND DENPNO = :DENPNO AND KUBN = :KUBN" & _
                     "   AND SIIRE = :SIIRE AND DENP = :DENP AND SEQ = :SEQ AND GYO = :GYO AND MGYO = :MGYO"

            Try
                ' The database date is refreshed just before the update, so HDATE is the server's
                ' current date. A failure here is also caught and returns False.
                mobjcommDB.pfcGetSysdate()
                ' The result is True when at least one row changed. Keys that match no row give 0,
                ' so the function returns False.
                Return 0 < fncDB_Exec(mcnnMate, strSQL, "HDATE", mobjcommDB.mintSYSDATE, "KOSU", intKOSU, _
                                      "TNMTNO", mintTNMTNO, "PGMID", mstrPGMID, "KAISYA", mintKAISYA, _
                                      "S_DATE", mintS_DATE, "TENPO", mintTENPO, "DENPNO", mintDENPNO, "KUBN", mintKUBN, _
                                      "SIIRE", mintSIIRE, "DENP", mintDENP, "SEQ", mintSEQ, "GYO", mintGYO, "MGYO", mintMGYO)
            Catch ex As Exception
                Return False
            End Try

        End Function

    End Class

End Namespace

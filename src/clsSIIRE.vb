Option Strict On

Imports System.Data.OracleClient

Namespace clsSIIRE

    ''' <summary>
    ''' ブランド（仕入先）マスタ（SIIRE）の参照
    ''' </summary>
    Public Class mclsSIIRE

        Public mcnnMate As OracleConnection
        Public mobjcommDB As clsCommDB.mclsCommDB

        Public mintKAISYA As Integer                    '会社コード

        ''' <summary>
        ''' 会社のブランドをコード順に dtb（CD, NM）へ読み込み、件数を返します。
        ''' </summary>
        Public Function fncSQL_DataTable_Index_Get(ByVal dtb As DataTable) As Integer

            ' The caller supplies the table, which receives columns CD and NM with a null NM as a
            ' space. The result of fncDB_Load is returned unchanged.
            Return fncDB_Load(mcnnMate, "SELECT CD, NVL(NM, ' ') AS NM FROM SIIRE WHERE KAISYA = :KAISYA ORDER BY CD", _
                              dtb, "KAISYA", mintKAISYA)

        End Function

    End Class

End Namespace

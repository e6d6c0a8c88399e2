Option Strict On

Imports System.Data.OracleClient

Namespace clsTANTO

    ''' <summary>
    ''' 担当者マスタ（TANTO）の参照
    ''' </summary>
    Public Class mclsTANTO

        Public mcnnMate As OracleConnection
        Public mobjcommDB As clsCommDB.mclsCommDB

        ''' <summary>
        ''' Set this and mlngCD before calling fncTANTO_Check.
        ''' </summary>
        Public mintKAISYA As Integer                    '会社コード
        Public mlngCD As Long                           '担当者コード
        Public mstrTANTO_Name As String = ""            '担当者名
        Public mintPassWord As Integer                  'パスワード 0:無し
        Public mintLevel As Integer                     '担当Level

        ''' <summary>
        ''' 会社・担当者コードで担当者を検索します。未登録の場合は False。
        ''' </summary>
        Public Function fncTANTO_Check() As Boolean

            Dim dtb As New DataTable

            ' The outputs are reset first, so a missing operator leaves an empty name, password 0
            ' and level 0.
            mstrTANTO_Name = ""
            mintPassWord = 0
            mintLevel = 0

            ' A zero result from the company plus operator code lookup means the operator is not
            ' registered.
            If fncDB_Load(mcnnMate, "SELECT NVL(NM, ' ') AS NM, NVL(PASSWD, 0) AS PASSWD, NVL(TLEVEL, 0) AS TLEVEL FROM TANTO WHERE KAISYA = :KAISYA AND CD = :CD", _
                          dtb, "KAISYA", mintKAISYA, "CD", mlngCD) = 0 Then
                Return False
            End If

            With dtb.Rows(0)
                mstrTANTO_Name = .Item("NM").ToString
                ' A null PASSWD becomes 0, which per the field comment means no password.
                mintPassWord = CInt(.Item("PASSWD"))
                mintLevel = CInt(.Item("TLEVEL"))
            End With

            Return True

        End Function

    End Class

End Namespace

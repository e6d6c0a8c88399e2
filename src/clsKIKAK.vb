Option Strict On

Imports System.Data.OracleClient

Namespace clsKIKAK

    ''' <summary>
    ''' 企画名称マスタ（KIKAK）の参照
    ''' </summary>
    Public Class mclsKIKAK

        ''' <summary>
        ''' The caller must set the four key fields and supply an open connection before calling
        ''' fncKIKAK_Check.
        ''' </summary>
        Public mcnnMate As OracleConnection
        Public mobjcommDB As clsCommDB.mclsCommDB

        Public mintKAISYA As Integer                    '会社コード
        Public mintBUMON As Integer                     '部門コード
        Public mintKIKAKCD As Integer                   '企画コード
        Public mintKIKAKMEIS As Integer                 '企画明細番号
        Public mstrKIKAK_Name As String = ""            '企画名称

        ''' <summary>
        ''' 企画名称を mstrKIKAK_Name へセットします。無い場合は空文字で False。
        ''' </summary>
        Public Function fncKIKAK_Check() As Boolean

            Dim dtb As New DataTable

            ' The name is cleared first, so a failed lookup leaves it as "" rather than a previous
            ' result.
            mstrKIKAK_Name = ""
            ' The name is looked up by company, department, plan code and plan detail number. A
            ' zero result means not found.
            If fncDB_Load(mcnnMate, "SELECT NVL(NM, ' ') AS NM FROM KIKAK WHERE KAISYA = :KAISYA AND BUMON = :BUMON AND KIKAKCD = :KIKAKCD AND KIKAKMEIS = :KIKAKMEIS", _
                          dtb, "KAISYA", mintKAISYA, "BUMON", mintBUMON, "KIKAKCD", mintKIKAKCD, "KIKAKMEIS", mintKIKAKMEIS) = 0 Then
                Return False
            End If

            ' NVL turns a null name into a single space, so a hit never yields "".
            mstrKIKAK_Name = dtb.Rows(0).Item("NM").ToString
            Return True

        End Function

    End Class

End Namespace

Option Strict On

Imports System.Data.OracleClient

Namespace clsSNAME

    ''' <summary>
    ''' 名称マスタ（SNAME）の参照：大区分（3:季節、6:サイズ、8:色、品番区分など）と小区分で名称を引きます
    ''' </summary>
    Public Class mclsSNAME

        Public mcnnMate As OracleConnection
        Public mobjcommDB As clsCommDB.mclsCommDB

        Public mintKaisya As Integer                    '会社コード
        Public mintMain As Integer                      '大区分
        ''' <summary>
        ''' The sub-division code is a Long, while the company and main division codes are Integers.
        ''' </summary>
        Public mlngSub As Long                          '小区分
        Public mstrSname_Name As String = ""            '名称

        ''' <summary>
        ''' 名称を mstrSname_Name へセットします。無い場合は空文字で False。
        ''' </summary>
        Public Function fncSname_Check() As Boolean

            Dim dtb As New DataTable

            ' The name is cleared first, so a miss returns False with "" rather than a previous
            ' name.
            mstrSname_Name = ""
            ' The three keys together identify one name. Main code and sub code are bound as
            ' separate parameters.
            If fncDB_Load(mcnnMate, "SELECT NVL(NM, ' ') AS NM FROM SNAME WHERE KAISYA = :KAISYA AND MAIN = :MAIN AND SUB = :SUB", _
                          dtb, "KAISYA", mintKaisya, "MAIN", mintMain, "SUB", mlngSub) = 0 Then
                Return False
            End If

            ' A null NM comes back as a single space because of NVL.
            mstrSname_Name = dtb.Rows(0).Item("NM").ToString
            Return True

        End Function

    End Class

End Namespace

Option Strict On

Imports System.Data.OracleClient

Namespace clsBUMON

    ''' <summary>
    ''' 部門マスタ（BUMON）の参照
    ''' </summary>
    Public Class mclsBUMON

        ''' <summary>
        ''' The caller must supply this connection and open it before calling fnc部門_get.
        ''' </summary>
        Public mcnnMate As OracleConnection
        Public mobjcommDB As clsCommDB.mclsCommDB

        Public Structure Data
            Public mintKAISYA As Integer                '会社コード
            Public mintCD As Integer                    '部門コード
            Public mintZONE As Integer                  'ゾーン 1:企画名称を使用
            Public mstrNM As String                     '部門名
            Public mintSIZEKUBN As Integer              'サイズ区分
        End Structure

        ''' <summary>
        ''' The single element carries both the keys in (company and department code) and the
        ''' results out.
        ''' </summary>
        Public mudtBUMON() As Data = New Data(0) {}

        ''' <summary>
        ''' mudtBUMON(0) の会社・部門コードで検索し、名称・ゾーン・サイズ区分をセットします。無い場合は False。
        ''' </summary>
        Public Function fnc部門_get() As Boolean

            Dim dtb As New DataTable

            ' If no row is found, the function returns False and element 0's name, zone and size
            ' class keep whatever they held before.
            If fncDB_Load(mcnnMate, "SELECT NVL(NM, ' ') AS NM, NVL(ZONE, 0) AS ZONE, NVL(SIZEKUBN, 0) AS SIZEKUBN FROM BUMON WHERE KAISYA = :KAISYA AND CD = :CD", _
                          dtb, "KAISYA", mudtBUMON(0).mintKAISYA, "CD", mudtBUMON(0).mintCD) = 0 Then
                Return False
            End If

            ' Only the first row is read; KAISYA and CD together select it.
            With dtb.Rows(0)
                ' NVL turns a null name into a single space, so the name is never empty after a
                ' hit.
                mudtBUMON(0).mstrNM = .Item("NM").ToString
                mudtBUMON(0).mintZONE = CInt(.Item("ZONE"))
                mudtBUMON(0).mintSIZEKUBN = CInt(.Item("SIZEKUBN"))
            End With

            Return True

        End Function

    End Class

End Namespace

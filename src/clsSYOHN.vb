Option Strict On

Imports System.Data.OracleClient

Namespace clsSYOHN

    ''' <summary>
    ''' 商品マスタ（SYOHN）の参照
    ''' </summary>
    Public Class mclsSYOHN

        Public mcnnMate As OracleConnection
        Public mobjcommDB As clsCommDB.mclsCommDB

        Public Structure Data
            Public mintKAISYA As Integer                '会社コード
            Public mintTENPO As Integer                 '仕入事業部
            Public mlngCD As Long                       'JANコード
            Public mstrNM As String                     '商品名
            Public mintCOLONO As Integer                '色番号
            Public mintSIZENO As Integer                'サイズ番号
            Public mintBUMON As Integer                 '部門コード
            Public mintKIKAKCD1 As Integer              '企画明細番号
            Public mintSIIRE As Integer                 'ブランド
            Public mintITAK As Integer                  '0:買取 1:委託
            Public mintKISETU As Integer                '季節
            Public mintESDATE As Integer                '店頭投入日 yyyymmdd
            Public mintHINKUBN1 As Integer              '品番区分（名称の大区分）
            Public mintHINKUBN2 As Integer              '品番区分（名称の小区分）
            Public mstrHINBAN As String                 '品番
            Public mdecUKINS As Decimal                 '上代（税込）
            Public mdecUKIN As Decimal                  '上代（税抜）
        End Structure

        ''' <summary>
        ''' A one-element array. Element 0 holds the lookup keys (company, division, JAN) and
        ''' receives all other fields.
        ''' </summary>
        Public mudtSYOHN() As Data = New Data(0) {}

        ''' <summary>
        ''' mudtSYOHN をクリアした１件にします。
        ''' </summary>
        Public Sub sub商品_Clear_All()
            ' A new array resets numbers to 0 and strings to Nothing. The two strings are then set
            ' to "" so callers can use them without a Nothing check.
            mudtSYOHN = New Data(0) {}
            mudtSYOHN(0).mstrNM = ""
            mudtSYOHN(0).mstrHINBAN = ""
        End Sub

        ''' <summary>
        ''' mudtSYOHN(0) の会社・仕入事業部・JANで商品を検索し、同じ要素へセットします。無い場合は False。
        ''' </summary>
        Public Function fnc商品_get() As Boolean

            Dim dtb As New DataTable
            Dim strSQL As String

            strSQL = "SELECT NVL(NM, ' ') AS NM, NVL(COLONO, 0) AS COLONO, NVL(SIZENO, 0) AS SIZENO, NVL(BUMON, 0) AS BUMON," & _
                     " NVL(KIKAKCD1, 0) AS KIKAKCD1, NVL(SIIRE, 0) AS SIIRE, NVL(ITAK, 0) AS ITAK, NVL(KISETU, 0) AS KISETU," & _
                     " NVL(ESDATE, 0) AS ESDATE, NVL(HINKUBN1, 0) AS HINKUBN1, NVL(HINKUBN2, 0) AS HINKUBN2," & _
                     " NVL(HINBAN, ' ') AS HINBAN, NVL(UKINS, 0) AS UKINS, NVL(UKIN, 0) AS UKIN" & _
                     " FROM SYOHN WHERE KAISYA = :KAISYA AND TENPO = :TENPO AND CD = :CD"

            With mudtSYOHN(0)
                ' Keys are read from element 0. If no row is found, the function returns False and
                ' every other field keeps its prior value. Call sub商品_Clear_All first if stale
                ' values matter.
                If fncDB_Load(mcnnMate, strSQL, dtb, "KAISYA", .mintKAISYA, "TENPO", .mintTENPO, "CD", .mlngCD) = 0 Then
                    Return False
                End If

                ' Inside this inner With, a leading dot refers to the row, so element 0 is named
                ' in full on each line.
                With dtb.Rows(0)
                    mudtSYOHN(0).mstrNM = .Item("NM").ToString
                    mudtSYOHN(0).mintCOLONO = CInt(.Item("COLONO"))
                    mudtSYOHN(0).mintSIZENO = CInt(.Item("SIZENO"))
                    mudtSYOHN(0).mintBUMON = CInt(.Item("BUMON"))
                    mudtSYOHN(0).mintKIKAKCD1 = CInt(.Item("KIKAKCD1"))
                    mudtSYOHN(0).mintSIIRE = CInt(.Item("SIIRE"))
                    mudtSYOHN(0).mintITAK = CInt(.Item("ITAK"))
                    mudtSYOHN(0).mintKISETU = CInt(.Item("KISETU"))
                    ' The shop placement date is read as a yyyymmdd Integer, or 0 when null.
                    mudtSYOHN(0).mintESDATE = CInt(.Item("ESDATE"))
                    mudtSYOHN(0).mintHINKUBN1 = CInt(.Item("HINKUBN1"))
                    mudtSYOHN(0).mintHINKUBN2 = CInt(.Item("HINKUBN2"))
                    mudtSYOHN(0).mstrHINBAN = .Item("HINBAN").ToString
                    ' Both prices are read as Decimal. A null price becomes 0 through NVL.
                    mudtSYOHN(0).mdecUKINS = CDec(.Item("UKINS"))
                    mudtSYOHN(0).mdecUKIN = CDec(.Item("UKIN"))
                End With
            End With

            Return True

        End Function

    End Class

End Namespace

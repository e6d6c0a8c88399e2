Option Strict On

Imports System.Data.OracleClient

Namespace clsCommDB

    ''' <summary>
    ''' 共通処理：共通設定（INI\mate_get.xml）の読込・書戻し、データベース接続、システム日付の取得
    ''' </summary>
    Public Class mclsCommDB

        ''' <summary>
        ''' This is appended to mstrPATH, so mstrPATH must be set before pfc共通開始 or psb共通終了 is
        ''' called.
        ''' </summary>
        Const C_FILE_IniXML As String = "\INI\mate_get.xml"

        Public mstrPATH As String = ""                  'アプリケーションのパス
        ''' <summary>
        ''' Every member is a String. Numeric use needs a conversion, as fncGetDB_ｼｽﾃﾑ月 does with
        ''' CInt(Xml会社).
        ''' </summary>
        Public Xml初期設定 As XmlMate                   '共通設定
        ''' <summary>
        ''' This connection is created here, opened by pfcDBOpen, and then used by pfcGetSysdate and
        ''' fncGetDB_ｼｽﾃﾑ月.
        ''' </summary>
        Public mcnnMate As New OracleConnection
        Public mcmdMate As New OracleCommand
        Public mintSYSDATE As Integer                   'システム日付 yyyymmdd
        ''' <summary>
        ''' A time such as "093015" is stored as 93015; the leading zero is lost in the Integer.
        ''' </summary>
        Public mintSYSDATE_Time As Integer              'システム時刻 hhmmss

        '-- Xml mate_get ----
        Public Structure XmlMate
            Public Xml会社 As String
            Public Xml店舗 As String
            Public Xml名称 As String
            Public Xml端末 As String
            Public Xml端末名称 As String
            Public Xml担当者 As String
            Public Xml複数起動 As String
            Public Xmlオラクル As String                'Oracleログ（接続文字列）
            Public XmlCSV_READ_PATH As String
            Public XmlCSV_READ_PATHLast As String
            Public XmlCSV_READ_Last As String
            Public XmlCSV_WRITE_PATH As String
            Public XmlCSV_WRITE_PATHLast As String
            Public XmlCSV_WRITE_Last As String
            Public XmlEXCEL_PATH As String
            Public XmlPDF_PATH As String
            Public XmlLOG_PATH As String
            Public XmlLOG As String
            Public Xml端末Level As String
            Public Xml担当Level As String
            Public XmlメンテMode As String
            Public Xml実行チェック As String
            Public XmlSuperPassWord As String
            Public XmlPrintNo As String
            Public Xml検索 As String
            Public Xml処理店舗 As String
            Public Xml週開始曜日 As String
            Public Xmlプリンター As String
            Public Xml合計検証 As String
            Public Xml複数実行 As String
            Public Xml履歴実行 As String
            Public XmlMATE As String
            Public Xml発仕分配 As String
            Public Xml伝票変更Pass As String
            Public Xml伝票削除Pass As String
            Public Xml下代表示 As String
        End Structure

        ''' <summary>
        ''' 共通設定を Xml初期設定 へ読み込みます。ファイルが無い、又は読めない場合は False。
        ''' </summary>
        Public Function pfc共通開始(ByVal objForm As Object) As Boolean

            Dim myXmlSerial As New System.Xml.Serialization.XmlSerializer(GetType(XmlMate))

            Try
                ' The file is read as UTF-8, the same encoding psb共通終了 writes, so Japanese values
                ' survive a round trip.
                Using mySR As New System.IO.StreamReader(mstrPATH & C_FILE_IniXML, System.Text.Encoding.UTF8)
                    Xml初期設定 = CType(myXmlSerial.Deserialize(mySR), XmlMate)
                End Using
            Catch ex As Exception
                ' Any failure, such as a missing file or malformed XML, returns False and leaves
                ' Xml初期設定 as it was.
                Return False
            End Try

            Return True

        End Function

        ''' <summary>
        ''' Xml初期設定 を共通設定ファイルへ書き戻します（担当者などを次回起動時に引き継ぐ）。
        ''' </summary>
        Public Sub psb共通終了()

            Dim myXmlSerial As New System.Xml.Serialization.XmlSerializer(GetType(XmlMate))

            ' Passing False for append overwrites the whole file. There is no Try here, so write
            ' errors reach the caller.
            Using mySW As New System.IO.StreamWriter(mstrPATH & C_FILE_IniXML, False, System.Text.Encoding.UTF8)
                myXmlSerial.Serialize(mySW, Xml初期設定)
            End Using

        End Sub

        ''' <summary>
        ''' Xmlオラクル の接続文字列で mcnnMate を開きます。失敗時は False。
        ''' </summary>
        Public Function pfcDBOpen() As Boolean

            Try
                ' pfc共通開始 must have succeeded first, or this connection string comes from an empty
                ' structure.
                mcnnMate.ConnectionString = Xml初期設定.Xmlオラクル
                mcnnMate.Open()
            Catch ex As Exception
                Return False
            End Try

            Return True

        End Function

        ''' <summary>
        ''' データベースのシステム日付・時刻を mintSYSDATE（yyyymmdd）、mintSYSDATE_Time（hhmmss）へセットします。
        ''' </summary>
        Public Sub pfcGetSysdate()

            Dim dtb As New DataTable

            ' The load result is not checked. The lines below assume DUAL returns exactly one row.
            fncDB_Load(mcnnMate, "SELECT TO_CHAR(SYSDATE, 'YYYYMMDD') AS SYSD, TO_CHAR(SYSDATE, 'HH24MISS') AS SYST FROM DUAL", dtb)
            ' The TO_CHAR formats give digit-only strings, so CInt turns "YYYYMMDD" into an
            ' Integer such as the yyyymmdd form above.
            mintSYSDATE = CInt(dtb.Rows(0).Item("SYSD"))
            mintSYSDATE_Time = CInt(dtb.Rows(0).Item("SYST"))

        End Sub

        ''' <summary>
        ''' 管理テーブル（KANRI）より会社のシステム月（yyyymm）を返します。無い場合は 0。
        ''' </summary>
        Public Function fncGetDB_ｼｽﾃﾑ月() As Integer

            Dim dtb As New DataTable

            ' Xml会社 must hold a number for CInt. If no KANRI row exists for the company, the
            ' result is 0.
            If fncDB_Load(mcnnMate, "SELECT NVL(SYSTUKI, 0) AS SYSTUKI FROM KANRI WHERE KAISYA = :KAISYA", dtb, "KAISYA", CInt(Xml初期設定.Xml会社)) = 0 Then
                Return 0
            End If
            ' NVL makes a null SYSTUKI read as 0, so callers cannot tell a null value from a
            ' missing row.
            Return CInt(dtb.Rows(0).Item("SYSTUKI"))

        End Function

    End Class

End Namespace

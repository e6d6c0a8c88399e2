Option Strict On

Imports System.Data.OracleClient

''' <summary>
''' 参照クラス共通：:名前 のパラメータ付き SQL を共有の接続で実行します。
''' aryParam は名前と値を交互に並べます（例："KAISYA", 1, "CD", 10）。
''' </summary>
Module modDB

    ''' <summary>結果を dtb へ読み込み（読込前に dtb をクリア）、件数を返します。</summary>
    Friend Function fncDB_Load(ByVal cnn As OracleConnection, ByVal strSQL As String, ByVal dtb As DataTable, ByVal ParamArray aryParam() As Object) As Integer

        ' Runs parameterised SQL on a given connection. Both public functions build the command
        ' through fncDB_Command, which reads aryParam as name/value pairs, and dispose it after
        ' running. fncDB_Load replaces dtb's rows with the reader's result and returns the row
        ' count, and fncDB_Exec returns the affected count.
        Using cmd As OracleCommand = fncDB_Command(cnn, strSQL, aryParam)
            Using odr As OracleDataReader = cmd.ExecuteReader
                ' The clear comes after ExecuteReader succeeds, so a failing query leaves dtb's
                ' old rows in place.
                dtb.Clear()
                dtb.Load(odr)
            End Using
        End Using

        Return dtb.Rows.Count

    End Function

    ''' <summary>更新系 SQL を実行し、更新件数を返します。</summary>
    Friend Function fncDB_Exec(ByVal cnn As OracleConnection, ByVal strSQL As String, ByVal ParamArray aryParam() As Object) As Integer

        Using cmd As OracleCommand = fncDB_Command(cnn, strSQL, aryParam)
            Return cmd.ExecuteNonQuery
        End Using

    End Function

    Private Function fncDB_Command(ByVal cnn As OracleConnection, ByVal strSQL As String, ByVal aryParam() As Object) As OracleCommand

        Dim cmd As New OracleCommand

        cmd.Connection = cnn
        cmd.CommandText = strSQL
        ' Pairs are read two at a time and a trailing name without a value is ignored; for
        ' example, {"A", 1, "B"} adds only A.
        For intI As Integer = 0 To aryParam.Length - 2 Step 2
            cmd.Parameters.AddWithValue(CStr(aryParam(intI)), aryParam(intI + 1))
        Next

        Return cmd

    End Function

End Module

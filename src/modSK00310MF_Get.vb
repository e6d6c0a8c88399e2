' Loads master data into module-level DataTables, binds them to combo boxes, and looks up names in
' those tables. Each builder creates its table once, with an Int32 CD primary key and an NM
' column. It then refills the table on every call and binds NM for display. fncGet_DataTable runs
' SQL through gobjCommDB's shared command and connection, which fncInitDB opens. fncGetNM_MyTable
' depends on the CD key the builders set.
Option Strict On

Imports System.Data.OracleClient


Module modSK00310MF_Get

    Public Const C_NM_NG As String = "未登録"

    Public gdtbSIIRE As DataTable
    Public gdtbTANTO As DataTable
    Public gdtb事業部 As DataTable

#Region "コンボボックスへセット（メーカー）"
    ''' <summary>
    ''' コンボボックスへセット（メーカー）全てです。
    ''' </summary>
    ''' <param name="ctrl">更新するコンボボックス、省略可能</param>
    Public Sub subMF_Index_Get_Siire(Optional ByRef ctrl As ComboBox = Nothing)
        'クラス宣言

        Dim aryDcData(0) As DataColumn

        ' The table is built only on the first call, so later calls refill the same table object
        ' that is already bound to any control.
        If gdtbSIIRE Is Nothing Then
            gdtbSIIRE = New DataTable
            aryDcData(0) = gdtbSIIRE.Columns.Add("CD", GetType(System.Int32))
            gdtbSIIRE.PrimaryKey = aryDcData
            gdtbSIIRE.Columns.Add("NM", GetType(String))
        End If

        With gobjSiire
            .mintKAISYA = gintIni会社
            ' The return value is ignored, and the control below is bound either way.
            Call .fncSQL_DataTable_Index_Get(gdtbSIIRE)
        End With

        If ctrl IsNot Nothing Then
            With ctrl
                .DataSource = gdtbSIIRE
                .DisplayMember = "NM"
            End With
        End If
    End Sub
#End Region

#Region "表示名取得"
    ''' <summary>
    ''' 表示名取得
    ''' </summary>
    ''' <param name="dtb">検索するデータテーブル</param>
    ''' <param name="objCD">検索するコード</param>
    ''' <returns> 検索した表示名を返します。</returns>
    Public Function fncGetNM_MyTable(ByVal dtb As DataTable, ByVal objCD As Object) As String

        'データ定義
        Dim objKEY_CD(0) As Object
        Dim drw As DataRow
        Dim strNM As String

        '初期値セット
        strNM = C_NM_NG

        ' A missing table gives an empty string, while a code that is not in the table gives
        ' C_NM_NG, so callers can tell the two cases apart.
        If dtb Is Nothing Then
            Return ""
        End If

        'キー値セット
        objKEY_CD(0) = objCD

        ' Rows.Find matches on the primary key, so the table needs one, such as the CD key set by
        ' the builders here. A code with no row leaves C_NM_NG.
        drw = dtb.Rows.Find(objKEY_CD)
        If Not drw Is Nothing Then
            strNM = drw.Item("NM").ToString
        End If

        Return strNM

    End Function
#End Region

#Region "データテーブル取得"
    ''' <summary>
    ''' データテーブル取得Sub
    ''' </summary>
    ''' <param name="strSQL">取得したいSQL文</param>
    ''' <param name="DBTable">SQL文を取得するデータテーブル名</param>
    ''' <returns>成功：True , 失敗：False</returns>
    Public Function fncGet_DataTable(ByVal strSQL As String, ByRef DBTable As DataTable) As Boolean

        'データ定義
        Dim blnReturn As Boolean = False
        Dim ODRData As OracleDataReader = Nothing

        'OracleDataReader取得
        DBTable.Clear()

        ' The table is cleared before the query runs, so a failed query leaves it empty. Load then
        ' fills the existing columns by name.
        Try
            'SQL文のセット
            With gobjCommDB.mcmdMate
                .CommandText = strSQL
                .Connection = gobjCommDB.mcnnMate
            End With

            ODRData = gobjCommDB.mcmdMate.ExecuteReader

            'データーセット
            DBTable.Load(ODRData, LoadOption.OverwriteChanges)

            blnReturn = True

        Catch ex As Exception
            ' Any exception from executing or loading is swallowed and reported only as False.
            blnReturn = False
        End Try

        ' The reader is closed on both the success and the failure path.
        If ODRData IsNot Nothing AndAlso ODRData.IsClosed = False Then
            ODRData.Close()
        End If

        Return blnReturn

    End Function
#End Region

#Region "コンボボックスへセット（事業部）"
    ''' <summary>
    ''' コンボボックスへセット（事業部）全てです。
    ''' </summary>
    ''' <param name="ctrl">更新するコンボボックス、省略可能</param>
    Public Sub subMF_Index_Get_事業部(Optional ByRef ctrl As ComboBox = Nothing)
        'クラス宣言

        Dim aryDcData(0) As DataColumn
        Dim strSQL As String

        If gdtb事業部 Is Nothing Then
            gdtb事業部 = New DataTable
            aryDcData(0) = gdtb事業部.Columns.Add("CD", GetType(System.Int32))
            gdtb事業部.PrimaryKey = aryDcData
            gdtb事業部.Columns.Add("NM", GetType(String))
        End If

        strSQL = ""
        strSQL = strSQL & " SELECT NVL(CD, 0) AS CD, NVL(NM, ' ') AS NM"
        strSQL = strSQL & " FROM TENPO"
        ' The query filters on the company code loaded by fncStartMain and keeps only BUKACD 1
        ' rows. NVL turns a null CD into 0 and a null NM into a space, so the Int32 key never
        ' receives null.
        strSQL = strSQL & " WHERE KAISYA = " & gintIni会社.ToString
        strSQL = strSQL & "   AND BUKACD  = 1"
        strSQL = strSQL & " ORDER BY 1 "

        ' On failure the user is told, and the combo box is bound to an empty table.
        If Not fncGet_DataTable(strSQL, gdtb事業部) Then
            MessageBox.Show("事業部を取得できませんでした。", "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

        If ctrl IsNot Nothing Then
            With ctrl
                .DataSource = gdtb事業部
                .DisplayMember = "NM"
            End With
        End If
    End Sub
#End Region

End Module

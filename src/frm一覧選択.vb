Option Strict On

Imports System.Data.OracleClient

''' <summary>
''' 一覧から１件を選ぶダイアログの共通部分（担当者などのマスタ一覧・商品一覧）。
''' 表示のたびに選択結果をクリアして一覧を読み直します。ダブルクリック又は Enter で選択、
''' 閉じた時に mblnOutFlag が True なら mlngOutCD（１列目）・mstrOutNM（２列目）が選ばれた行です。
''' </summary>
Public MustInherit Class frm一覧選択
    Inherits Form

    ''' <summary>
    ''' Builds a fixed-size list dialog in code, with the columns passed in by the subclass
    ''' constructor. Each time the form becomes visible, it refills the list by running the
    ''' subclass's fncListSQL text on mcnnMate through fncDB_Load. Activating a row or clicking 選択
    ''' copies the first two cells into the output fields and closes with OK. 戻る or Escape closes
    ''' with Cancel and leaves the outputs as they were cleared on opening. Callers set mcnnMate and
    ''' the subclass inputs before showing the form, because the query runs when it becomes visible.
    ''' </summary>
    Public mcnnMate As OracleConnection
    Public mobjCmn As clsCommDB.mclsCommDB
    Public mintInKaisya As Integer                      '会社コード
    Public mblnOutFlag As Boolean                       '選択した時 True
    Public mlngOutCD As Long                            '選択したコード
    Public mstrOutNM As String = ""                     '選択した名称

    Private ReadOnly mlvwList As New ListView
    Private ReadOnly mbtnOK As New Button
    Private ReadOnly mbtnCancel As New Button

    Protected Sub New(ByVal strTitle As String, ByVal aryHeader() As String, ByVal aryWidth() As Integer)

        Me.Text = strTitle
        Me.Font = New Font("ＭＳ ゴシック", 11.25!, FontStyle.Regular)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.ClientSize = New Size(500, 440)

        With mlvwList
            .View = View.Details
            .FullRowSelect = True
            .MultiSelect = False
            .HideSelection = False
            .SetBounds(10, 10, 480, 370)
            ' aryWidth needs at least as many entries as aryHeader, otherwise indexing it here
            ' throws.
            For intI As Integer = 0 To aryHeader.Length - 1
                .Columns.Add(aryHeader(intI), aryWidth(intI))
            Next
        End With
        mbtnOK.Text = "選択"
        mbtnOK.SetBounds(300, 390, 90, 36)
        mbtnCancel.Text = "戻る"
        mbtnCancel.DialogResult = DialogResult.Cancel
        mbtnCancel.SetBounds(400, 390, 90, 36)

        Me.Controls.AddRange(New Control() {mlvwList, mbtnOK, mbtnCancel})
        Me.AcceptButton = mbtnOK
        Me.CancelButton = mbtnCancel

        ' Row activation and the OK button share one handler, so both select the same way.
        AddHandler mlvwList.ItemActivate, AddressOf subSelect
        AddHandler mbtnOK.Click, AddressOf subSelect

    End Sub

    ''' <summary>一覧の SQL（１列目コード、２列目名称）を返し、aryParam に名前と値を交互にセットします。</summary>
    Protected MustOverride Function fncListSQL(ByRef aryParam() As Object) As String

    Protected Overrides Sub OnVisibleChanged(ByVal e As EventArgs)

        Dim dtb As New DataTable
        Dim aryParam() As Object = {}
        Dim strSQL As String

        MyBase.OnVisibleChanged(e)
        ' This method also runs when the form hides on close, and the return keeps that from
        ' reloading the list or clearing a result just chosen.
        If Not Me.Visible Then Return

        ' Clearing the outputs on every opening means a later Cancel does not return the previous
        ' pick.
        mblnOutFlag = False
        mlngOutCD = 0
        mstrOutNM = ""
        mlvwList.Items.Clear()

        strSQL = fncListSQL(aryParam)
        ' An empty SQL string skips the query and leaves the list blank.
        If strSQL <> "" Then fncDB_Load(mcnnMate, strSQL, dtb, aryParam)
        For Each drw As DataRow In dtb.Rows
            ' Each cell is shown as ToString of its value, so a DBNull becomes an empty cell.
            mlvwList.Items.Add(New ListViewItem(Array.ConvertAll(drw.ItemArray, Function(obj) obj.ToString)))
        Next
        ' The first row is preselected so Enter can choose it at once.
        If 0 < mlvwList.Items.Count Then
            mlvwList.Items(0).Selected = True
            mlvwList.Items(0).Focused = True
        End If
        mlvwList.Focus()

    End Sub

    Private Sub subSelect(ByVal sender As Object, ByVal e As EventArgs)

        ' With nothing selected, the dialog stays open and the outputs stay cleared.
        If mlvwList.SelectedItems.Count = 0 Then Return

        With mlvwList.SelectedItems(0)
            ' The first column must hold digits or CLng throws; for example "00003" becomes 3.
            mlngOutCD = CLng(.SubItems(0).Text)
            mstrOutNM = .SubItems(1).Text
        End With
        mblnOutFlag = True
        Me.DialogResult = DialogResult.OK

    End Sub

End Class

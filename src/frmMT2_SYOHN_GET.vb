Option Strict On

Namespace frmMT2_SYOHN_GET

    ''' <summary>
    ''' 商品一覧から１件を選ぶダイアログ。mintInKaisya・mintInTenpo（仕入事業部）の商品を一覧し、
    ''' 選んだ商品の JAN を mlngOutCD に返します。
    ''' </summary>
    Public Class mFrmMT2_SYOHN_GET
        Inherits frm一覧選択

        ''' <summary>
        ''' Lists the SYOHN rows for one KAISYA and TENPO pair, ordered by CD, in the shared list
        ''' dialog, so the picked row's CD comes back through the base class's output fields.
        ''' </summary>
        Public mintInTenpo As Integer                   '仕入事業部

        Public Sub New()
            MyBase.New("商品一覧", {"商品コード", "商品名", "品番"}, {140, 200, 110})
        End Sub

        Protected Overrides Function fncListSQL(ByRef aryParam() As Object) As String

            aryParam = {"KAISYA", mintInKaisya, "TENPO", mintInTenpo}
            ' NVL turns a null name or HINBAN into one space, so every row fills all three
            ' columns.
            Return "SELECT CD, NVL(NM, ' ') AS NM, NVL(HINBAN, ' ') AS HINBAN FROM SYOHN" & _
                   " WHERE KAISYA = :KAISYA AND TENPO = :TENPO ORDER BY CD"

        End Function

    End Class

End Namespace

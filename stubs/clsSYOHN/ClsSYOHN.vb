' Stand-in for the outside product-master library (clsSYOHN): checks that a product code exists, not
' deleted, for the store or for all stores (store 0), and gives its name.
Imports Oracle.DataAccess.Client

Public Class ClsSYOHN

    Public mcnnMate As OracleConnection

    '** 入力 **
    Public mintKaisya As Integer
    Public mintTenpo As Integer
    Public mlngCd As Long

    '** 出力 **
    Public mstrSyohn_Name As String = ""

    ''' <summary>商品チェック(削除済は除く): the store's own row wins over the store-0 row.</summary>
    Public Function fncSyohn_Check_NoDelete() As Boolean
        mstrSyohn_Name = ""

        Dim cmd As New OracleCommand(
            "select NM from SYOHN where KAISYA = :KAISYA and TENPO in (:TENPO, 0) and CD = :CD and DELDATE = 0" &
            " order by TENPO desc", mcnnMate)
        cmd.Parameters.Add("KAISYA", mintKaisya)
        cmd.Parameters.Add("TENPO", mintTenpo)
        cmd.Parameters.Add("CD", mlngCd)
        Using dr = cmd.ExecuteReader()
            If Not dr.Read() Then
                Return False
            End If
            mstrSyohn_Name = CStr(dr("NM"))
        End Using
        Return True
    End Function

End Class

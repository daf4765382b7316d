''' <summary>
''' 発注明細１件と発注伝票のキー。Grup は明細行のまとまり（同じ値の明細が１行になります）
''' </summary>
Public Class Hacyu
    ''' <summary>
    ''' These properties only hold values; nothing here checks or links them.
    ''' </summary>
    Public Property Grup As Long
    Public Property M As clsHACY.ClsHACY.Data_M
    Public Property K As clsHACY.ClsHACY.Data_Key
End Class

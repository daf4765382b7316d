''' <summary>
''' 明細１行のサイズ別（サブ行）データ
''' </summary>
Public Class MrsSub
    ''' <summary>
    ''' These are public fields, not properties, so callers write them directly with no checks.
    ''' </summary>
    Public intSIZENO As Integer
    ''' <summary>
    ''' This starts as an empty string rather than Nothing, so it can be read before it is set.
    ''' Every other field starts at zero.
    ''' </summary>
    Public strSIZE_NM As String = String.Empty
    Public decKOSU As Decimal
    Public decH_KOSU As Decimal          '発注数
    Public lngJAN As Long
    Public intJAN_Flag As Integer
    Public intGYO As Integer
    Public intCOLONO As Integer
    Public intSIENDDATE As Integer
    Public intHDATE As Integer
    Public decNowSIIRE As Decimal        '仕入時の更新用
    Public intSIDATE As Integer
    Public decSIKOSU As Decimal
    Public intSIDENP As Integer
    Public intH_Gyo As Integer
    Public intSIZEPAT As Integer
    Public intMPOS As Integer
End Class

' Stand-in for the outside staff-master library (clsTANTO): looks a staff member up in TANTO by company
' and code and gives the name, level and password.
Imports Oracle.DataAccess.Client

Public Class ClsTANTO

    Public mcnnMate As OracleConnection

    '** 入力 **
    Public mintKAISYA As Integer
    Public mlngCD As Long

    '** 出力 **
    Public mstrTANTO_Name As String = ""
    Public mintLevel As Integer
    Public mintPassWord As Integer

    ''' <summary>担当者チェック: True when the staff code exists; the outputs are filled from its row.</summary>
    Public Function fncTANTO_Check() As Boolean
        mstrTANTO_Name = ""
        mintLevel = 0
        mintPassWord = 0

        Dim cmd As New OracleCommand(
            "select NM, LVL, PASSWORD from TANTO where KAISYA = :KAISYA and CD = :CD", mcnnMate)
        cmd.Parameters.Add("KAISYA", mintKAISYA)
        cmd.Parameters.Add("CD", mlngCD)
        Using dr = cmd.ExecuteReader()
            If Not dr.Read() Then
                Return False
            End If
            mstrTANTO_Name = CStr(dr("NM"))
            mintLevel = CInt(dr("LVL"))
            mintPassWord = CInt(dr("PASSWORD"))
        End Using
        Return True
    End Function

End Class

' Stand-in for the outside department-master library (clsBUMON): reads one department from BUMON into
' element 0 of mudtBUMON, keyed by the company and code the caller put there.
Imports Oracle.DataAccess.Client

Public Class ClsBUMON

    Public Structure Data
        Public mintKAISYA As Integer
        Public mintCD As Integer
        Public mstrNM As String
        Public mintIKUBN As Integer
        Public mintSIRTAX As Integer
    End Structure

    Public mcnnMate As OracleConnection
    Public mudtBUMON() As Data

    ''' <summary>部門取得: True when mudtBUMON(0)'s company and code exist; name, consignment and tax kind are filled.</summary>
    Public Function fnc部門_get() As Boolean
        Dim cmd As New OracleCommand(
            "select NM, IKUBN, SIRTAX from BUMON where KAISYA = :KAISYA and CD = :CD", mcnnMate)
        cmd.Parameters.Add("KAISYA", mudtBUMON(0).mintKAISYA)
        cmd.Parameters.Add("CD", mudtBUMON(0).mintCD)
        Using dr = cmd.ExecuteReader()
            If Not dr.Read() Then
                Return False
            End If
            mudtBUMON(0).mstrNM = CStr(dr("NM"))
            mudtBUMON(0).mintIKUBN = CInt(dr("IKUBN"))
            mudtBUMON(0).mintSIRTAX = CInt(dr("SIRTAX"))
        End Using
        Return True
    End Function

End Class

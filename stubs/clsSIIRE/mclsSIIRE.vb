' Stand-in for the outside supplier-master library (clsSIIRE): reads one supplier from SIIRE into
' element 0 of mudtSIIRE, keyed by the company and code the caller put there.
Imports Oracle.DataAccess.Client

Public Class mclsSIIRE

    Public Structure Data
        Public mintKAISYA As Integer
        Public mintCD As Integer
        Public mstrNM As String
        Public mintSOUGAKU As Integer
        Public mintTAXKUBN As Integer
        Public mintTAXCOMP As Integer
        Public mintHAKUBN As Integer
        Public mintHAHOU As Integer
    End Structure

    Public mcnnMate As OracleConnection
    Public mudtSIIRE() As Data

    ''' <summary>仕入先取得: True when mudtSIIRE(0)'s company and code exist; the other fields are filled.</summary>
    Public Function fnc仕入先_get() As Boolean
        Dim cmd As New OracleCommand(
            "select NM, SOUGAKU, TAXKUBN, TAXCOMP, HAKUBN, HAHOU from SIIRE where KAISYA = :KAISYA and CD = :CD",
            mcnnMate)
        cmd.Parameters.Add("KAISYA", mudtSIIRE(0).mintKAISYA)
        cmd.Parameters.Add("CD", mudtSIIRE(0).mintCD)
        Using dr = cmd.ExecuteReader()
            If Not dr.Read() Then
                Return False
            End If
            With mudtSIIRE(0)
                .mstrNM = CStr(dr("NM"))
                .mintSOUGAKU = CInt(dr("SOUGAKU"))
                .mintTAXKUBN = CInt(dr("TAXKUBN"))
                .mintTAXCOMP = CInt(dr("TAXCOMP"))
                .mintHAKUBN = CInt(dr("HAKUBN"))
                .mintHAHOU = CInt(dr("HAHOU"))
            End With
        End Using
        Return True
    End Function

End Class

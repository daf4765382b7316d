' Stand-in for the outside tag (label) library (clsTAG): reads the tag row of one purchase slip line and
' gives its label number, list price and issue date.
Imports Oracle.DataAccess.Client

Public Class ClsTAG

    Public mcnnMate As OracleConnection

    '** 入力 (伝票行のキー) **
    Public mintKAISYA As Integer
    Public mintS_DATE As Integer
    Public mintTENPO As Integer
    Public mintDENPNO As Integer
    Public mintKUBN As Integer
    Public mintSIIRE As Integer
    Public mintDENP As Integer
    Public mintSEQ As Integer
    Public mintGYO As Integer
    Public mintMGYO As Integer

    '** 出力 **
    Public mintLABELNO As Integer
    Public mdecTEIKA As Decimal
    Public mintHDATE As Integer

    ''' <summary>タグ数量チェック: True when the line has a tag row; the outputs are 0 when it has none.</summary>
    Public Function FncTAG_KOSU_Check() As Boolean
        mintLABELNO = 0
        mdecTEIKA = 0
        mintHDATE = 0

        Dim cmd As New OracleCommand(
            "select LABELNO, TEIKA, HDATE from TAG" &
            " where KAISYA = :KAISYA and DENPNO = :DENPNO and SEQ = :SEQ and GYO = :GYO", mcnnMate)
        cmd.Parameters.Add("KAISYA", mintKAISYA)
        cmd.Parameters.Add("DENPNO", mintDENPNO)
        cmd.Parameters.Add("SEQ", mintSEQ)
        cmd.Parameters.Add("GYO", mintGYO)
        Using dr = cmd.ExecuteReader()
            If Not dr.Read() Then
                Return False
            End If
            mintLABELNO = CInt(dr("LABELNO"))
            mdecTEIKA = CDec(dr("TEIKA"))
            mintHDATE = CInt(dr("HDATE"))
        End Using
        Return True
    End Function

End Class

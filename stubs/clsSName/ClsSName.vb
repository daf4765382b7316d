' Stand-in for the outside size-name library (clsSName): loads the size patterns of a code range from
' SIZEPTN into a table keyed by the pattern code (CD = pattern + 700), with the size numbers VALUE1_1..10
' and the size names NM_1..10.
Imports Oracle.DataAccess.Client

Public Class ClsSName

    Public mcnnMate As OracleConnection

    '** 入力 **
    Public mintKaisya As Integer
    Public mintFromMain As Integer
    Public mintToMain As Integer

    ''' <summary>サイズパターン取得: fills dt (made when Nothing) with the patterns mintFromMain..mintToMain.</summary>
    Public Function fncGetPaternSize(ByRef dt As DataTable) As Boolean
        Dim sb As New System.Text.StringBuilder("select CD, NM")
        For i As Integer = 1 To 10
            sb.Append(", VALUE1_" & i)
        Next
        For i As Integer = 1 To 10
            sb.Append(", NM_" & i)
        Next
        sb.Append(" from SIZEPTN where KAISYA = :KAISYA and CD between :FROMCD and :TOCD order by CD")

        Dim cmd As New OracleCommand(sb.ToString, mcnnMate)
        cmd.Parameters.Add("KAISYA", mintKaisya)
        cmd.Parameters.Add("FROMCD", mintFromMain)
        cmd.Parameters.Add("TOCD", mintToMain)

        If dt Is Nothing Then
            dt = New DataTable("SIZEPTN")
        Else
            dt.Clear()
        End If
        Dim adp As New OracleDataAdapter(cmd)
        adp.Fill(dt)
        ' The callers find a pattern with Rows.Find(pattern + 700).
        dt.PrimaryKey = New DataColumn() {dt.Columns("CD")}
        Return dt.Rows.Count > 0
    End Function

    ''' <summary>サイズパターン取得(サイズ名称型): the sizes are identified by name; the table is the same one.</summary>
    Public Function fncGetPaternSize_New(ByRef dt As DataTable, ByVal intMode As Integer) As Boolean
        Return fncGetPaternSize(dt)
    End Function

End Class

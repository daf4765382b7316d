' Stand-in for the outside purchase-order data-access library (clsHACY): reads order lines (HACY, one row per
' size of an order line, KUBN 1 for order slips) by order key, counts the lines of a key, and finds the open
' lines of an item number for a store and supplier. All SQL goes through mcnnMate, set by the program.
Imports Oracle.DataAccess.Client

Public Class ClsHACY

    '|-発注伝票キー
    Public Structure Data_Key
        Public intKAISYA As Integer
        Public intS_DATE As Integer
        Public intTENPO As Integer
        Public intKUBN As Integer
        Public intSIIRE As Integer
        Public intDENP As Integer
    End Structure

    '|-発注明細（サイズ別の１行）
    Public Structure Data_M
        Public udtKey As Data_Key            ' この行の発注伝票キー
        Public intLine As Integer
        Public intGYO As Integer
        Public intMGYO As Integer
        Public intMPOS As Integer
        Public lngJAN As Long
        Public strHINBAN As String
        Public lngTANTO As Long
        Public intMAKER As Integer
        Public intBUMON As Integer
        Public intTOKUBAI As Integer
        Public intHAHOU As Integer
        Public intITAK As Integer
        Public intTAXKUBN As Integer
        Public intCOLONO As Integer
        Public strCOLONAME As String
        Public intSIZENO As Integer
        Public strSIZENAME As String
        Public intSIZEPAT As Integer
        Public intKISETU As Integer
        Public intLABELNO As Integer
        Public decKOSU As Decimal
        Public decDKIN As Decimal
        Public decDKINS As Decimal
        Public decUKIN As Decimal
        Public decUKINS As Decimal
        Public intGENKA As Integer
        Public intPRES As Integer
        Public intNDATE As Integer
        Public intNDATE1 As Integer
        Public strMEMO1 As String
        Public decSIKOSU As Decimal
        Public intSIDATE As Integer
        Public intSIDENP As Integer
        Public intSIENDDATE As Integer
    End Structure

    Public mcnnMate As OracleConnection
    Public mobjcommDB As clsCommDB.mclsCommDB
    Public mintKaisya As Integer
    Public mudtKey As Data_Key
    Public mudtM() As Data_M = {New Data_M}
    Public mintM_Raed_Max As Integer

    Private Const cstrCOLS As String =
        "S_DATE, TENPO, KUBN, SIIRE, DENP, GYO, MGYO, MPOS, JAN, HINBAN, TANTO, MAKER, BUMON, TOKUBAI, HAHOU, ITAK," &
        " TAXKUBN, COLONO, COLONAME, SIZENO, SIZENAME, SIZEPAT, KISETU, LABELNO, KOSU, DKIN, DKINS, UKIN, UKINS," &
        " GENKA, PRES, NDATE, NDATE1, MEMO1, SIKOSU, SIDATE, SIDENP, SIENDDATE"

    ''' <summary>
    ''' mudtKey の発注伝票の明細を GYO 順に mudtM(1..n) へ読む（処理日付・店舗・仕入先は 0 なら問わない。
    ''' 0 だったキーは読んだ行から埋める）。gyo が正ならその行だけ。問合せが通れば True（0 件でも）。
    ''' </summary>
    Public Function FncHACYU_DATA_Get(ByVal gyo As Integer) As Boolean
        Dim strSQL As String = "select " & cstrCOLS & " from HACY" &
            " where KAISYA = :KAISYA and KUBN = :KUBN and DENP = :DENP" &
            "   and (:S_DATE = 0 or S_DATE = :S_DATE)" &
            "   and (:TENPO = 0 or TENPO = :TENPO)" &
            "   and (:SIIRE = 0 or SIIRE = :SIIRE)" &
            "   and (:GYO = 0 or GYO = :GYO)" &
            " order by S_DATE, TENPO, SIIRE, GYO"
        Try
            Dim intKaisya As Integer = fncKaisya()
            Using cmd = fncCmd(strSQL)
                With cmd.Parameters
                    .Add("KAISYA", intKaisya)
                    .Add("KUBN", mudtKey.intKUBN)
                    .Add("DENP", mudtKey.intDENP)
                    .Add("S_DATE", mudtKey.intS_DATE)
                    .Add("TENPO", mudtKey.intTENPO)
                    .Add("SIIRE", mudtKey.intSIIRE)
                    .Add("GYO", Math.Max(gyo, 0))
                End With
                subRead(cmd, intKaisya)
            End Using
            If mintM_Raed_Max > 0 Then
                With mudtM(1).udtKey
                    mudtKey.intKAISYA = intKaisya
                    If mudtKey.intS_DATE = 0 Then mudtKey.intS_DATE = .intS_DATE
                    If mudtKey.intTENPO = 0 Then mudtKey.intTENPO = .intTENPO
                    If mudtKey.intSIIRE = 0 Then mudtKey.intSIIRE = .intSIIRE
                End With
            End If
            Return True
        Catch ex As Exception
            subLog("FncHACYU_DATA_Get", strSQL, ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' mudtKey のキーすべてに一致する発注明細の件数（エラーは -1）。呼び出し側は読んだ明細数と比べて、
    ''' 同じ発注伝票番号が別の日付・店舗・仕入先にも無いかを見る。flag は呼び出し側が False で渡す（件数の数え方は同じ）。
    ''' </summary>
    Public Function FncHACYU_Check(ByVal flag As Boolean) As Integer
        Dim strSQL As String = "select count(*) from HACY" &
            " where KAISYA = :KAISYA and S_DATE = :S_DATE and TENPO = :TENPO and KUBN = :KUBN" &
            "   and SIIRE = :SIIRE and DENP = :DENP"
        Try
            Using cmd = fncCmd(strSQL)
                With cmd.Parameters
                    .Add("KAISYA", fncKaisya())
                    .Add("S_DATE", mudtKey.intS_DATE)
                    .Add("TENPO", mudtKey.intTENPO)
                    .Add("KUBN", mudtKey.intKUBN)
                    .Add("SIIRE", mudtKey.intSIIRE)
                    .Add("DENP", mudtKey.intDENP)
                End With
                Return CInt(cmd.ExecuteScalar())
            End Using
        Catch ex As Exception
            subLog("FncHACYU_Check", strSQL, ex)
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' 店舗 mudtKey.intTENPO・仕入先 mudtKey.intSIIRE の発注（KUBN 1）で、品番 hinban のまだ受け切っていない明細
    ''' （完了日 0、仕入数 &lt; 発注数）を mudtM(1..n) へ（各行に自分の発注キー）。1 件以上で True。
    ''' </summary>
    Public Function FncFindHinban(ByVal hinban As String) As Boolean
        Dim strSQL As String = "select " & cstrCOLS & " from HACY" &
            " where KAISYA = :KAISYA and TENPO = :TENPO and KUBN = 1 and SIIRE = :SIIRE" &
            "   and HINBAN = :HINBAN and SIENDDATE = 0 and KOSU > SIKOSU" &
            " order by S_DATE, DENP, GYO"
        Try
            Dim intKaisya As Integer = fncKaisya()
            Using cmd = fncCmd(strSQL)
                With cmd.Parameters
                    .Add("KAISYA", intKaisya)
                    .Add("TENPO", mudtKey.intTENPO)
                    .Add("SIIRE", mudtKey.intSIIRE)
                    .Add("HINBAN", If(hinban, ""))
                End With
                subRead(cmd, intKaisya)
            End Using
            Return mintM_Raed_Max > 0
        Catch ex As Exception
            subLog("FncFindHinban", strSQL, ex)
            Return False
        End Try
    End Function

    Private Function fncKaisya() As Integer
        Return If(mudtKey.intKAISYA <> 0, mudtKey.intKAISYA, mintKaisya)
    End Function

    Private Function fncCmd(ByVal strSQL As String) As OracleCommand
        Dim cmd As New OracleCommand(strSQL, mcnnMate)
        cmd.BindByName = True
        Return cmd
    End Function

    ''' <summary>読んだ行を mudtM(1..n) に入れ、mintM_Raed_Max = n（mudtM(0) は空）。</summary>
    Private Sub subRead(ByVal cmd As OracleCommand, ByVal intKaisya As Integer)
        Dim lst As New List(Of Data_M) From {New Data_M}
        mudtM = lst.ToArray
        mintM_Raed_Max = 0
        Dim dr = cmd.ExecuteReader()
        Try
            Do While dr.Read()
                Dim m As New Data_M
                m.udtKey.intKAISYA = intKaisya
                m.udtKey.intS_DATE = CInt(dr("S_DATE"))
                m.udtKey.intTENPO = CInt(dr("TENPO"))
                m.udtKey.intKUBN = CInt(dr("KUBN"))
                m.udtKey.intSIIRE = CInt(dr("SIIRE"))
                m.udtKey.intDENP = CInt(dr("DENP"))
                m.intGYO = CInt(dr("GYO")) : m.intMGYO = CInt(dr("MGYO")) : m.intMPOS = CInt(dr("MPOS"))
                m.lngJAN = CLng(dr("JAN")) : m.strHINBAN = dr("HINBAN").ToString
                m.lngTANTO = CLng(dr("TANTO")) : m.intMAKER = CInt(dr("MAKER")) : m.intBUMON = CInt(dr("BUMON"))
                m.intTOKUBAI = CInt(dr("TOKUBAI")) : m.intHAHOU = CInt(dr("HAHOU")) : m.intITAK = CInt(dr("ITAK"))
                m.intTAXKUBN = CInt(dr("TAXKUBN"))
                m.intCOLONO = CInt(dr("COLONO")) : m.strCOLONAME = dr("COLONAME").ToString
                m.intSIZENO = CInt(dr("SIZENO")) : m.strSIZENAME = dr("SIZENAME").ToString
                m.intSIZEPAT = CInt(dr("SIZEPAT"))
                m.intKISETU = CInt(dr("KISETU")) : m.intLABELNO = CInt(dr("LABELNO"))
                m.decKOSU = CDec(dr("KOSU"))
                m.decDKIN = CDec(dr("DKIN")) : m.decDKINS = CDec(dr("DKINS"))
                m.decUKIN = CDec(dr("UKIN")) : m.decUKINS = CDec(dr("UKINS"))
                m.intGENKA = CInt(dr("GENKA")) : m.intPRES = CInt(dr("PRES"))
                m.intNDATE = CInt(dr("NDATE")) : m.intNDATE1 = CInt(dr("NDATE1"))
                m.strMEMO1 = dr("MEMO1").ToString
                m.decSIKOSU = CDec(dr("SIKOSU")) : m.intSIDATE = CInt(dr("SIDATE"))
                m.intSIDENP = CInt(dr("SIDENP")) : m.intSIENDDATE = CInt(dr("SIENDDATE"))
                lst.Add(m)
            Loop
        Finally
            dr.Close()
        End Try
        mudtM = lst.ToArray
        mintM_Raed_Max = lst.Count - 1
    End Sub

    Private Sub subLog(ByVal strWhere As String, ByVal strSQL As String, ByVal ex As Exception)
        If mobjcommDB IsNot Nothing Then
            mobjcommDB.psbログ出力ERR("ClsHACY." & strWhere, strSQL, ex)
        Else
            System.Diagnostics.Trace.WriteLine("ClsHACY." & strWhere & ": " & ex.ToString)
        End If
    End Sub

End Class

' Stand-in for the outside purchase-slip data-access library (clsSITZ): finds, reads, inserts, rewrites and
' deletes purchase slips (SITZ_T header, SITZ_M lines) together with their tag rows (TAG, DENPNO 36), the
' product rows of new item codes (SYOHN) and the received quantities of the order lines they take (HACY).
' All SQL goes through mcnnMate, which the program sets after it opens the connection.
Imports Oracle.DataAccess.Client

Public Class ClsSITZ

    '|-伝票キー
    Public Structure Data_Key
        Public intKAISYA As Integer
        Public intS_DATE As Integer
        Public intTENPO As Integer
        Public intKUBN As Integer
        Public intSIIRE As Integer
        Public intDDATE As Integer
        Public intDENP As Integer
        Public intSEQ As Integer
    End Structure

    '|-伝票ヘッダー（合計）
    Public Structure Data_T
        Public lngTANTO As Long
        Public intITAK As Integer
        Public intDENPR As Integer
        Public strMEMO As String
        Public decTKOSU As Decimal
        Public decTDKEI As Decimal
        Public decTDKEIS As Decimal
        Public decTDKEIN As Decimal
        Public decTUKEI As Decimal
        Public decTUKEIS As Decimal
        Public decTUKEIN As Decimal
        Public decTKKEI As Decimal
        Public decTKKEIS As Decimal
        Public decTKKEIN As Decimal
        Public decTPKEIN As Decimal
        Public decTAXKIN As Decimal
        Public decTAXKKIN As Decimal
        Public decNEBIKI As Decimal
        Public decSORYO As Decimal
        Public decSZEI_TAISYO_D As Decimal
        Public decSZEI_TAISYO_U As Decimal
        Public decSZEI_TAISYO_K As Decimal
        Public decUZEI_TAISYO_D As Decimal
        Public decUZEI_TAISYO_U As Decimal
        Public decHZEI_TAISYO_D As Decimal
        Public decHZEI_TAISYO_U As Decimal
        Public decSKEI As Decimal
        Public lngTEGATA As Long
        Public intTEDATE As Integer
        Public decTESURYO As Decimal
        Public lngZAN As Long
    End Structure

    '|-伝票明細（サイズ別の１行）
    Public Structure Data_M
        Public intLine As Integer
        Public intLINNO As Integer
        Public intMKUBN As Integer
        Public intGYO As Integer
        Public intBGYO As Integer
        Public intMGyo As Integer
        Public intMPOS As Integer
        Public lngTANTO As Long
        Public intMAKER As Integer
        Public intBUMON As Integer
        Public strBUMONNM As String
        Public intTOKUBAI As Integer
        Public intHAHOU As Integer
        Public intITAK As Integer
        Public intTAXKUBN As Integer
        Public intSIRTAX As Integer
        Public lngJAN As Long
        Public intJAN_Flag As Integer
        Public strHINBAN As String
        Public intHINBAN_Flag As Integer
        Public strNAME As String
        Public intHINKUBN1 As Integer
        Public intHINKUBN2 As Integer
        Public strHINKUBNNM As String
        Public intCOLONO As Integer
        Public strCOLONAME As String
        Public intSIZENO As Integer
        Public strSIZENAME As String
        Public intSIZEPAT As Integer
        Public intKISETU As Integer
        Public strKISETUNM As String
        Public intLABELNO As Integer
        Public decKOSU As Decimal
        Public decTEIKA As Decimal
        Public decDKIN As Decimal
        Public decDKINS As Decimal
        Public decDKINN As Decimal
        Public decUKIN As Decimal
        Public decUKINS As Decimal
        Public decUKINN As Decimal
        Public decDKEI As Decimal
        Public decDKEIS As Decimal
        Public decDKEIN As Decimal
        Public decUKEI As Decimal
        Public decUKEIS As Decimal
        Public decUKEIN As Decimal
        Public decKKEI As Decimal
        Public decKKEIS As Decimal
        Public decKKEIN As Decimal
        Public decPKEIN As Decimal
        Public intGENKA As Integer
        Public intPRES As Integer
        Public intNDATE As Integer
        Public intNDATE1 As Integer
        Public intSIENDDATE As Integer
        ' 発注（受発注）との関連
        Public intHSDate As Integer
        Public intHTenpo As Integer
        Public intHSiire As Integer
        Public intHDenp As Integer
        Public intHGyo As Integer
        Public intHSIKosu As Integer
        Public intHSIDate As Integer
        Public intHSIDenp As Integer
        Public intHSIENDDate As Integer
        ' タグ
        Public intTAG_Flag As Integer
        Public decTAGKOSU As Decimal
        Public decTAGTEIKA As Decimal
        ' 変更前の値
        Public intZKOSIN As Integer
        Public lngJan_Old As Long
        Public decZKOSU_Old As Decimal
        Public decZDKEI_Old As Decimal
        Public decZUKEI_Old As Decimal
        Public intALL_DKIN_Chg As Integer
        Public intchkDelete As Integer
    End Structure

    Public mcnnMate As OracleConnection
    Public mintKaisya As Integer
    Public mintTNMTNO As Integer
    Public mlngTANTO As Long
    Public mstrPGMID As String = ""
    Public mintMB_udt_Max As Integer
    Public mintM_Raed_Max As Integer
    Public mintM_udt_Max As Integer
    Public gintTenpo() As Integer
    Public mudtKey As Data_Key
    Public mudtT As Data_T
    Public mudtM() As Data_M = {New Data_M}

    Private Const cintDENPNO_TAG As Integer = 36

    '|-発注明細キー（明細に記録された発注行）
    Private Structure HLink
        Public intS_DATE As Integer
        Public intTENPO As Integer
        Public intSIIRE As Integer
        Public intDENP As Integer
        Public intGYO As Integer
        Public ReadOnly Property blnOn As Boolean
            Get
                Return intDENP > 0 AndAlso intGYO > 0
            End Get
        End Property
    End Structure

    '|-列名と値の組（SQLの列とパラメータを一緒に持つ）
    Private Class Cols
        Inherits List(Of KeyValuePair(Of String, Object))
        Public Overloads Sub Add(ByVal strName As String, ByVal objValue As Object)
            MyBase.Add(New KeyValuePair(Of String, Object)(strName, objValue))
        End Sub
    End Class

#Region "検索・読込"
    ''' <summary>mudtKey (会社・店舗・区分・仕入先・伝票番号、日付は0なら全て) に合う伝票の件数。エラーは -1。</summary>
    Public Function FncSITZ_Check_SEQ() As Integer
        Try
            Using cmd = fncKeyCmd("select count(*) from SITZ_T")
                Return CInt(cmd.ExecuteScalar())
            End Using
        Catch ex As Exception
            subLog("FncSITZ_Check_SEQ", ex)
            Return -1
        End Try
    End Function

    ''' <summary>mudtKey に合う伝票の SEQ・処理日付・伝票日付を mudtKey に読む。</summary>
    Public Function FncSITZ_SEQ_Get() As Boolean
        Dim dr As OracleDataReader = Nothing
        Try
            Using cmd = fncKeyCmd("select SEQ, S_DATE, DDATE from SITZ_T", " order by SEQ")
                dr = cmd.ExecuteReader()
                If Not dr.Read() Then Return False
                mudtKey.intSEQ = CInt(dr("SEQ"))
                mudtKey.intS_DATE = CInt(dr("S_DATE"))
                mudtKey.intDDATE = CInt(dr("DDATE"))
                If mudtKey.intKAISYA = 0 Then mudtKey.intKAISYA = fncKaisyaR()
                Return True
            End Using
        Catch ex As Exception
            subLog("FncSITZ_SEQ_Get", ex)
            Return False
        Finally
            If dr IsNot Nothing Then dr.Close()
        End Try
    End Function

    ''' <summary>伝票 mudtKey.intSEQ を読む: ヘッダーを mudtT とキーへ、明細を GYO 順に mudtM(1..n) へ。</summary>
    Public Function FncSITZ_DATA_Get() As Boolean
        Dim dr As OracleDataReader = Nothing
        Dim intKaisya As Integer = fncKaisyaR()
        mudtM = {New Data_M}
        mintM_Raed_Max = 0
        Try
            Using cmd = fncCmd("select * from SITZ_T where KAISYA = :KAISYA and SEQ = :SEQ", Nothing)
                cmd.Parameters.Add("KAISYA", intKaisya)
                cmd.Parameters.Add("SEQ", mudtKey.intSEQ)
                dr = cmd.ExecuteReader()
                If Not dr.Read() Then Return False
                With mudtKey
                    .intKAISYA = intKaisya
                    .intS_DATE = CInt(dr("S_DATE"))
                    .intTENPO = CInt(dr("TENPO"))
                    .intKUBN = CInt(dr("KUBN"))
                    .intSIIRE = CInt(dr("SIIRE"))
                    .intDDATE = CInt(dr("DDATE"))
                    .intDENP = CInt(dr("DENP"))
                End With
                Dim t As New Data_T
                t.lngTANTO = CLng(dr("TANTO"))
                t.intITAK = CInt(dr("ITAK"))
                t.intDENPR = CInt(dr("DENPR"))
                t.strMEMO = dr("MEMO").ToString
                t.decTKOSU = CDec(dr("TKOSU"))
                t.decTDKEI = CDec(dr("TDKEI")) : t.decTDKEIS = CDec(dr("TDKEIS")) : t.decTDKEIN = CDec(dr("TDKEIN"))
                t.decTUKEI = CDec(dr("TUKEI")) : t.decTUKEIS = CDec(dr("TUKEIS")) : t.decTUKEIN = CDec(dr("TUKEIN"))
                t.decTKKEI = CDec(dr("TKKEI")) : t.decTKKEIS = CDec(dr("TKKEIS")) : t.decTKKEIN = CDec(dr("TKKEIN"))
                t.decTPKEIN = CDec(dr("TPKEIN"))
                t.decTAXKIN = CDec(dr("TAXKIN")) : t.decTAXKKIN = CDec(dr("TAXKKIN"))
                t.decNEBIKI = CDec(dr("NEBIKI")) : t.decSORYO = CDec(dr("SORYO"))
                t.decSZEI_TAISYO_D = CDec(dr("SZEI_TAISYO_D")) : t.decSZEI_TAISYO_U = CDec(dr("SZEI_TAISYO_U"))
                t.decSZEI_TAISYO_K = CDec(dr("SZEI_TAISYO_K"))
                t.decUZEI_TAISYO_D = CDec(dr("UZEI_TAISYO_D")) : t.decUZEI_TAISYO_U = CDec(dr("UZEI_TAISYO_U"))
                t.decHZEI_TAISYO_D = CDec(dr("HZEI_TAISYO_D")) : t.decHZEI_TAISYO_U = CDec(dr("HZEI_TAISYO_U"))
                t.decSKEI = CDec(dr("SKEI"))
                t.lngTEGATA = CLng(dr("TEGATA"))
                t.intTEDATE = CInt(dr("TEDATE"))
                t.decTESURYO = CDec(dr("TESURYO"))
                t.lngZAN = CLng(dr("ZAN"))
                mudtT = t
                dr.Close()
                dr = Nothing
            End Using

            Dim lst As New List(Of Data_M) From {New Data_M}
            lst.AddRange(fncReadLines(Nothing, intKaisya, mudtKey.intSEQ))
            mudtM = lst.ToArray
            mintM_Raed_Max = lst.Count - 1
            Return True
        Catch ex As Exception
            subLog("FncSITZ_DATA_Get", ex)
            Return False
        Finally
            If dr IsNot Nothing Then dr.Close()
        End Try
    End Function
#End Region

#Region "登録・変更・削除"
    ''' <summary>新規伝票: 新しい SEQ でヘッダー・明細・タグ・新規商品を書き、発注行の仕入数を記録する。</summary>
    Public Function FncSITZ_Insert_Syori() As Boolean
        Dim trn As OracleTransaction = Nothing
        Try
            trn = mcnnMate.BeginTransaction()
            Dim intKaisya As Integer = fncKaisyaW()
            Dim intSEQ As Integer
            Using cmd = fncCmd("select NVL(max(SEQ), 0) + 1 from SITZ_T where KAISYA = :KAISYA for update", trn)
                cmd.Parameters.Add("KAISYA", intKaisya)
                intSEQ = CInt(cmd.ExecuteScalar())
            End Using
            mudtKey.intKAISYA = intKaisya
            mudtKey.intSEQ = intSEQ

            Dim c = fncHeaderCols()
            c.Insert(0, New KeyValuePair(Of String, Object)("KAISYA", intKaisya))
            c.Insert(1, New KeyValuePair(Of String, Object)("SEQ", intSEQ))
            subInsert(trn, "SITZ_T", c)

            Dim intGyo As Integer = 0
            For i As Integer = 1 To fncUdtMax()
                Dim udt As Data_M = mudtM(i)
                If udt.intchkDelete = 1 Then Continue For
                intGyo += 1
                Dim link As HLink = fncLinkOf(udt)
                subInsertLine(trn, intKaisya, intSEQ, intGyo, udt, link, If(link.blnOn, udt.intHSIENDDate, 0))
                subSYOHN(trn, intKaisya, udt)
                If udt.intTAG_Flag = 2 Then subTAG_Write(trn, intKaisya, intSEQ, intGyo, udt)
                If link.blnOn Then
                    subHACY_Write(trn, intKaisya, link, udt.intHSIKosu, udt.intHSIDate, udt.intHSIDenp, udt.intHSIENDDate)
                End If
            Next

            trn.Commit()
            Return True
        Catch ex As Exception
            subRollback(trn, "FncSITZ_Insert_Syori", ex)
            Return False
        End Try
    End Function

    ''' <summary>伝票 mudtKey.intSEQ を書き直す: 行番号のある行は更新（削除チェックは削除）、0 の行は追加。</summary>
    Public Function FncSITZ_Update_Syori() As Boolean
        Dim trn As OracleTransaction = Nothing
        Try
            trn = mcnnMate.BeginTransaction()
            Dim intKaisya As Integer = fncKaisyaW()
            Dim intSEQ As Integer = mudtKey.intSEQ
            mudtKey.intKAISYA = intKaisya

            If fncUpdate(trn, "SITZ_T", fncHeaderCols(), New Cols From {{"KAISYA", intKaisya}, {"SEQ", intSEQ}}) = 0 Then
                Throw New InvalidOperationException("SITZ_T SEQ=" & intSEQ & " not found")
            End If

            ' 保存されている明細（発注行への記録はこちらが基準）
            Dim dicOld As New Dictionary(Of Integer, Data_M)
            For Each m In fncReadLines(trn, intKaisya, intSEQ)
                dicOld(m.intGYO) = m
            Next
            Dim intNext As Integer = If(dicOld.Count = 0, 0, dicOld.Keys.Max)

            For i As Integer = 1 To fncUdtMax()
                Dim udt As Data_M = mudtM(i)
                Dim old As Data_M = Nothing
                Dim blnOld As Boolean = udt.intGYO > 0 AndAlso dicOld.TryGetValue(udt.intGYO, old)
                Dim oldLink As HLink = If(blnOld, fncLinkOf(old), New HLink)
                Dim whereLine As Cols = Nothing
                If blnOld Then whereLine = New Cols From {{"KAISYA", intKaisya}, {"SEQ", intSEQ}, {"GYO", udt.intGYO}}

                If udt.intchkDelete = 1 Then
                    If blnOld Then
                        subDelete(trn, "SITZ_M", whereLine)
                        subDelete(trn, "TAG", New Cols From {{"KAISYA", intKaisya}, {"DENPNO", cintDENPNO_TAG}, {"SEQ", intSEQ}, {"GYO", udt.intGYO}})
                        If oldLink.blnOn Then fncHACY_Add(trn, intKaisya, oldLink, -old.decKOSU)
                    End If
                    Continue For
                End If

                ' 発注行: 画面側で計算済みならその値、そうでなければ保存明細の記録を差分で直す
                Dim link As HLink = fncLinkOf(udt)
                Dim intEnd As Integer = 0
                If link.blnOn Then
                    If oldLink.blnOn AndAlso Not oldLink.Equals(link) Then fncHACY_Add(trn, intKaisya, oldLink, -old.decKOSU)
                    subHACY_Write(trn, intKaisya, link, udt.intHSIKosu, mudtKey.intS_DATE, mudtKey.intDENP, udt.intHSIENDDate)
                    intEnd = udt.intHSIENDDate
                ElseIf oldLink.blnOn AndAlso old.lngJAN = udt.lngJAN Then
                    link = oldLink
                    intEnd = fncHACY_Add(trn, intKaisya, oldLink, udt.decKOSU - old.decKOSU)
                ElseIf oldLink.blnOn Then
                    fncHACY_Add(trn, intKaisya, oldLink, -old.decKOSU)
                End If

                Dim intGyo As Integer
                If blnOld Then
                    intGyo = udt.intGYO
                    fncUpdate(trn, "SITZ_M", fncLineCols(udt, link, intEnd), whereLine)
                Else
                    intNext += 1
                    intGyo = intNext
                    subInsertLine(trn, intKaisya, intSEQ, intGyo, udt, link, intEnd)
                End If

                subSYOHN(trn, intKaisya, udt)
                If udt.intTAG_Flag = 2 Then
                    subTAG_Write(trn, intKaisya, intSEQ, intGyo, udt)
                Else
                    subDelete(trn, "TAG", New Cols From {{"KAISYA", intKaisya}, {"DENPNO", cintDENPNO_TAG}, {"SEQ", intSEQ}, {"GYO", intGyo}})
                End If
            Next

            trn.Commit()
            Return True
        Catch ex As Exception
            subRollback(trn, "FncSITZ_Update_Syori", ex)
            Return False
        End Try
    End Function

    ''' <summary>伝票 mudtKey.intSEQ を消す（ヘッダー・明細・タグ）。受けていた発注行は保存明細の数量だけ戻す。</summary>
    Public Function FncSITZ_Delete_Syori() As Boolean
        Dim trn As OracleTransaction = Nothing
        Try
            trn = mcnnMate.BeginTransaction()
            Dim intKaisya As Integer = fncKaisyaW()
            Dim intSEQ As Integer = mudtKey.intSEQ

            For Each old In fncReadLines(trn, intKaisya, intSEQ)
                Dim oldLink As HLink = fncLinkOf(old)
                If oldLink.blnOn Then fncHACY_Add(trn, intKaisya, oldLink, -old.decKOSU)
            Next
            subDelete(trn, "TAG", New Cols From {{"KAISYA", intKaisya}, {"DENPNO", cintDENPNO_TAG}, {"SEQ", intSEQ}})
            subDelete(trn, "SITZ_M", New Cols From {{"KAISYA", intKaisya}, {"SEQ", intSEQ}})
            If subDelete(trn, "SITZ_T", New Cols From {{"KAISYA", intKaisya}, {"SEQ", intSEQ}}) = 0 Then
                Throw New InvalidOperationException("SITZ_T SEQ=" & intSEQ & " not found")
            End If

            trn.Commit()
            Return True
        Catch ex As Exception
            subRollback(trn, "FncSITZ_Delete_Syori", ex)
            Return False
        End Try
    End Function
#End Region

#Region "内部処理"
    Private Function fncKaisyaR() As Integer
        Return If(mudtKey.intKAISYA <> 0, mudtKey.intKAISYA, mintKaisya)
    End Function

    Private Function fncKaisyaW() As Integer
        Return If(mintKaisya <> 0, mintKaisya, mudtKey.intKAISYA)
    End Function

    Private Function fncUdtMax() As Integer
        If mudtM Is Nothing Then Return 0
        Return Math.Min(mintM_udt_Max, mudtM.Length - 1)
    End Function

    Private Function fncCmd(ByVal strSQL As String, ByVal trn As OracleTransaction) As OracleCommand
        Dim cmd As New OracleCommand(strSQL, mcnnMate)
        cmd.BindByName = True
        cmd.Transaction = trn
        Return cmd
    End Function

    ''' <summary>伝票キーの検索条件（日付は 0 なら問わない）を付けたコマンド。</summary>
    Private Function fncKeyCmd(ByVal strSelect As String, Optional ByVal strOrder As String = "") As OracleCommand
        Dim cmd = fncCmd(strSelect &
            " where KAISYA = :KAISYA and TENPO = :TENPO and KUBN = :KUBN and SIIRE = :SIIRE and DENP = :DENP" &
            "   and (:S_DATE = 0 or S_DATE = :S_DATE) and (:DDATE = 0 or DDATE = :DDATE)" & strOrder, Nothing)
        With mudtKey
            cmd.Parameters.Add("KAISYA", fncKaisyaR())
            cmd.Parameters.Add("TENPO", .intTENPO)
            cmd.Parameters.Add("KUBN", .intKUBN)
            cmd.Parameters.Add("SIIRE", .intSIIRE)
            cmd.Parameters.Add("DENP", .intDENP)
            cmd.Parameters.Add("S_DATE", .intS_DATE)
            cmd.Parameters.Add("DDATE", .intDDATE)
        End With
        Return cmd
    End Function

    Private Sub subInsert(ByVal trn As OracleTransaction, ByVal strTable As String, ByVal c As Cols)
        Dim strSQL As String = "insert into " & strTable & " (" & String.Join(", ", c.Select(Function(p) p.Key)) &
                               ") values (" & String.Join(", ", c.Select(Function(p) ":" & p.Key)) & ")"
        Using cmd = fncCmd(strSQL, trn)
            For Each p In c
                cmd.Parameters.Add(p.Key, p.Value)
            Next
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Private Function fncUpdate(ByVal trn As OracleTransaction, ByVal strTable As String, ByVal c As Cols, ByVal w As Cols) As Integer
        Dim strSQL As String = "update " & strTable & " set " & String.Join(", ", c.Select(Function(p) p.Key & " = :" & p.Key)) &
                               " where " & String.Join(" and ", w.Select(Function(p) p.Key & " = :W_" & p.Key))
        Using cmd = fncCmd(strSQL, trn)
            For Each p In c
                cmd.Parameters.Add(p.Key, p.Value)
            Next
            For Each p In w
                cmd.Parameters.Add("W_" & p.Key, p.Value)
            Next
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    Private Function subDelete(ByVal trn As OracleTransaction, ByVal strTable As String, ByVal w As Cols) As Integer
        Dim strSQL As String = "delete from " & strTable & " where " & String.Join(" and ", w.Select(Function(p) p.Key & " = :" & p.Key))
        Using cmd = fncCmd(strSQL, trn)
            For Each p In w
                cmd.Parameters.Add(p.Key, p.Value)
            Next
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    ''' <summary>SITZ_T の列（KAISYA・SEQ 以外）: キーは mudtKey、合計は mudtT。</summary>
    Private Function fncHeaderCols() As Cols
        Dim t As Data_T = mudtT
        Return New Cols From {
            {"S_DATE", mudtKey.intS_DATE}, {"TENPO", mudtKey.intTENPO}, {"KUBN", mudtKey.intKUBN},
            {"SIIRE", mudtKey.intSIIRE}, {"DDATE", mudtKey.intDDATE}, {"DENP", mudtKey.intDENP},
            {"TANTO", If(mlngTANTO <> 0, mlngTANTO, t.lngTANTO)}, {"ITAK", t.intITAK}, {"DENPR", t.intDENPR},
            {"MEMO", If(t.strMEMO, "")}, {"TKOSU", t.decTKOSU},
            {"TDKEI", t.decTDKEI}, {"TDKEIS", t.decTDKEIS}, {"TDKEIN", t.decTDKEIN},
            {"TUKEI", t.decTUKEI}, {"TUKEIS", t.decTUKEIS}, {"TUKEIN", t.decTUKEIN},
            {"TKKEI", t.decTKKEI}, {"TKKEIS", t.decTKKEIS}, {"TKKEIN", t.decTKKEIN},
            {"TPKEIN", t.decTPKEIN}, {"TAXKIN", t.decTAXKIN}, {"TAXKKIN", t.decTAXKKIN},
            {"NEBIKI", t.decNEBIKI}, {"SORYO", t.decSORYO},
            {"SZEI_TAISYO_D", t.decSZEI_TAISYO_D}, {"SZEI_TAISYO_U", t.decSZEI_TAISYO_U},
            {"SZEI_TAISYO_K", t.decSZEI_TAISYO_K},
            {"UZEI_TAISYO_D", t.decUZEI_TAISYO_D}, {"UZEI_TAISYO_U", t.decUZEI_TAISYO_U},
            {"HZEI_TAISYO_D", t.decHZEI_TAISYO_D}, {"HZEI_TAISYO_U", t.decHZEI_TAISYO_U},
            {"SKEI", t.decSKEI}, {"TEGATA", t.lngTEGATA}, {"TEDATE", t.intTEDATE},
            {"TESURYO", t.decTESURYO}, {"ZAN", t.lngZAN},
            {"TNMTNO", mintTNMTNO}, {"PGMID", If(mstrPGMID, "")}}
    End Function

    ''' <summary>SITZ_M の列（KAISYA・SEQ・GYO 以外）。</summary>
    Private Shared Function fncLineCols(ByVal m As Data_M, ByVal link As HLink, ByVal intEnd As Integer) As Cols
        Return New Cols From {
            {"MGYO", m.intMGyo}, {"MPOS", m.intMPOS}, {"JAN", m.lngJAN},
            {"HINBAN", If(m.strHINBAN, "")}, {"NM", If(m.strNAME, "")},
            {"TANTO", m.lngTANTO}, {"MAKER", m.intMAKER}, {"BUMON", m.intBUMON},
            {"TOKUBAI", m.intTOKUBAI}, {"HAHOU", m.intHAHOU}, {"ITAK", m.intITAK},
            {"TAXKUBN", m.intTAXKUBN}, {"SIRTAX", m.intSIRTAX},
            {"COLONO", m.intCOLONO}, {"COLONAME", If(m.strCOLONAME, "")},
            {"SIZENO", m.intSIZENO}, {"SIZENAME", If(m.strSIZENAME, "")}, {"SIZEPAT", m.intSIZEPAT},
            {"KISETU", m.intKISETU}, {"LABELNO", m.intLABELNO},
            {"KOSU", m.decKOSU}, {"TEIKA", m.decTEIKA},
            {"DKIN", m.decDKIN}, {"DKINS", m.decDKINS}, {"DKINN", m.decDKINN},
            {"UKIN", m.decUKIN}, {"UKINS", m.decUKINS}, {"UKINN", m.decUKINN},
            {"DKEI", m.decDKEI}, {"DKEIS", m.decDKEIS}, {"DKEIN", m.decDKEIN},
            {"UKEI", m.decUKEI}, {"UKEIS", m.decUKEIS}, {"UKEIN", m.decUKEIN},
            {"KKEI", m.decKKEI}, {"KKEIS", m.decKKEIS}, {"KKEIN", m.decKKEIN},
            {"NDATE", m.intNDATE},
            {"HSDATE", If(link.blnOn, link.intS_DATE, 0)}, {"HTENPO", If(link.blnOn, link.intTENPO, 0)},
            {"HSIIRE", If(link.blnOn, link.intSIIRE, 0)}, {"HDENP", If(link.blnOn, link.intDENP, 0)},
            {"HGYO", If(link.blnOn, link.intGYO, 0)}, {"SIENDDATE", intEnd}}
    End Function

    Private Sub subInsertLine(ByVal trn As OracleTransaction, ByVal intKaisya As Integer, ByVal intSEQ As Integer,
                              ByVal intGyo As Integer, ByVal m As Data_M, ByVal link As HLink, ByVal intEnd As Integer)
        Dim c = fncLineCols(m, link, intEnd)
        c.InsertRange(0, New Cols From {{"KAISYA", intKaisya}, {"SEQ", intSEQ}, {"GYO", intGyo}})
        subInsert(trn, "SITZ_M", c)
    End Sub

    ''' <summary>保存明細を GYO 順に読む。</summary>
    Private Function fncReadLines(ByVal trn As OracleTransaction, ByVal intKaisya As Integer, ByVal intSEQ As Integer) As List(Of Data_M)
        Dim lst As New List(Of Data_M)
        Using cmd = fncCmd("select * from SITZ_M where KAISYA = :KAISYA and SEQ = :SEQ order by GYO", trn)
            cmd.Parameters.Add("KAISYA", intKaisya)
            cmd.Parameters.Add("SEQ", intSEQ)
            Dim dr = cmd.ExecuteReader()
            Try
                Do While dr.Read()
                    Dim m As New Data_M
                    m.intGYO = CInt(dr("GYO")) : m.intMGyo = CInt(dr("MGYO")) : m.intMPOS = CInt(dr("MPOS"))
                    m.lngJAN = CLng(dr("JAN"))
                    m.strHINBAN = dr("HINBAN").ToString : m.strNAME = dr("NM").ToString
                    m.lngTANTO = CLng(dr("TANTO")) : m.intMAKER = CInt(dr("MAKER")) : m.intBUMON = CInt(dr("BUMON"))
                    m.intTOKUBAI = CInt(dr("TOKUBAI")) : m.intHAHOU = CInt(dr("HAHOU")) : m.intITAK = CInt(dr("ITAK"))
                    m.intTAXKUBN = CInt(dr("TAXKUBN")) : m.intSIRTAX = CInt(dr("SIRTAX"))
                    m.intCOLONO = CInt(dr("COLONO")) : m.strCOLONAME = dr("COLONAME").ToString
                    m.intSIZENO = CInt(dr("SIZENO")) : m.strSIZENAME = dr("SIZENAME").ToString
                    m.intSIZEPAT = CInt(dr("SIZEPAT"))
                    m.intKISETU = CInt(dr("KISETU")) : m.intLABELNO = CInt(dr("LABELNO"))
                    m.decKOSU = CDec(dr("KOSU")) : m.decTEIKA = CDec(dr("TEIKA"))
                    m.decDKIN = CDec(dr("DKIN")) : m.decDKINS = CDec(dr("DKINS")) : m.decDKINN = CDec(dr("DKINN"))
                    m.decUKIN = CDec(dr("UKIN")) : m.decUKINS = CDec(dr("UKINS")) : m.decUKINN = CDec(dr("UKINN"))
                    m.decDKEI = CDec(dr("DKEI")) : m.decDKEIS = CDec(dr("DKEIS")) : m.decDKEIN = CDec(dr("DKEIN"))
                    m.decUKEI = CDec(dr("UKEI")) : m.decUKEIS = CDec(dr("UKEIS")) : m.decUKEIN = CDec(dr("UKEIN"))
                    m.decKKEI = CDec(dr("KKEI")) : m.decKKEIS = CDec(dr("KKEIS")) : m.decKKEIN = CDec(dr("KKEIN"))
                    m.intNDATE = CInt(dr("NDATE"))
                    m.intHSDate = CInt(dr("HSDATE")) : m.intHTenpo = CInt(dr("HTENPO")) : m.intHSiire = CInt(dr("HSIIRE"))
                    m.intHDenp = CInt(dr("HDENP")) : m.intHGyo = CInt(dr("HGYO"))
                    m.intSIENDDATE = CInt(dr("SIENDDATE"))
                    lst.Add(m)
                Loop
            Finally
                dr.Close()
            End Try
        End Using
        Return lst
    End Function

    ''' <summary>明細の発注行（発注伝票と行の両方があるときだけ）。</summary>
    Private Shared Function fncLinkOf(ByVal m As Data_M) As HLink
        Dim link As New HLink
        If m.intHDenp > 0 AndAlso m.intHGyo > 0 Then
            link.intS_DATE = m.intHSDate : link.intTENPO = m.intHTenpo : link.intSIIRE = m.intHSiire
            link.intDENP = m.intHDenp : link.intGYO = m.intHGyo
        End If
        Return link
    End Function

    ''' <summary>発注行に仕入数・仕入日・仕入伝票・完了日をそのまま書く。</summary>
    Private Sub subHACY_Write(ByVal trn As OracleTransaction, ByVal intKaisya As Integer, ByVal link As HLink,
                              ByVal decSIKOSU As Decimal, ByVal intSIDATE As Integer, ByVal intSIDENP As Integer,
                              ByVal intSIENDDATE As Integer)
        fncUpdate(trn, "HACY",
                  New Cols From {{"SIKOSU", decSIKOSU}, {"SIDATE", intSIDATE}, {"SIDENP", intSIDENP}, {"SIENDDATE", intSIENDDATE}},
                  fncHacyWhere(intKaisya, link))
    End Sub

    ''' <summary>
    ''' 発注行の仕入数を decDelta だけ動かす。仕入数が発注数に届けば完了（完了日は既存か処理日付）、届かなければ 0。
    ''' 0 になれば仕入日・仕入伝票も消す。増えたときはこの伝票を最終仕入とする。戻り値は新しい完了日。
    ''' </summary>
    Private Function fncHACY_Add(ByVal trn As OracleTransaction, ByVal intKaisya As Integer, ByVal link As HLink,
                                 ByVal decDelta As Decimal) As Integer
        Dim w = fncHacyWhere(intKaisya, link)
        Dim decSIKOSU, decKOSU As Decimal
        Dim intSIDATE, intSIDENP, intEnd As Integer
        Using cmd = fncCmd("select SIKOSU, KOSU, SIDATE, SIDENP, SIENDDATE from HACY where " &
                           String.Join(" and ", w.Select(Function(p) p.Key & " = :" & p.Key)) & " for update", trn)
            For Each p In w
                cmd.Parameters.Add(p.Key, p.Value)
            Next
            Dim dr = cmd.ExecuteReader()
            Try
                If Not dr.Read() Then Return 0           ' 発注行が無い（消された）
                decSIKOSU = CDec(dr("SIKOSU")) : decKOSU = CDec(dr("KOSU"))
                intSIDATE = CInt(dr("SIDATE")) : intSIDENP = CInt(dr("SIDENP")) : intEnd = CInt(dr("SIENDDATE"))
            Finally
                dr.Close()
            End Try
        End Using

        decSIKOSU += decDelta
        If decSIKOSU <= 0 Then
            intSIDATE = 0
            intSIDENP = 0
        ElseIf decDelta > 0 Then
            intSIDATE = mudtKey.intS_DATE
            intSIDENP = mudtKey.intDENP
        End If
        If decKOSU <= decSIKOSU Then
            If intEnd = 0 Then intEnd = mudtKey.intS_DATE
        Else
            intEnd = 0
        End If
        subHACY_Write(trn, intKaisya, link, decSIKOSU, intSIDATE, intSIDENP, intEnd)
        Return intEnd
    End Function

    Private Shared Function fncHacyWhere(ByVal intKaisya As Integer, ByVal link As HLink) As Cols
        Return New Cols From {{"KAISYA", intKaisya}, {"S_DATE", link.intS_DATE}, {"TENPO", link.intTENPO},
                              {"KUBN", 1}, {"SIIRE", link.intSIIRE}, {"DENP", link.intDENP}, {"GYO", link.intGYO}}
    End Function

    ''' <summary>
    ''' タグ行を書く（DENPNO 36）。既にあれば書き直し、JAN・ラベル・数量・定価が変わったときだけ発行日を 0 に戻す。
    ''' </summary>
    Private Sub subTAG_Write(ByVal trn As OracleTransaction, ByVal intKaisya As Integer, ByVal intSEQ As Integer,
                             ByVal intGyo As Integer, ByVal m As Data_M)
        Dim strSQL As String =
            "insert into TAG (KAISYA, S_DATE, TENPO, DENPNO, KUBN, SIIRE, DENP, SEQ, GYO, MGYO, JAN, LABELNO, KOSU, TEIKA, HDATE)" &
            " values (:KAISYA, :S_DATE, :TENPO, :DENPNO, :KUBN, :SIIRE, :DENP, :SEQ, :GYO, :MGYO, :JAN, :LABELNO, :KOSU, :TEIKA, 0)" &
            " on duplicate key update" &
            "  HDATE = case when JAN = :JAN and LABELNO = :LABELNO and KOSU = :KOSU and TEIKA = :TEIKA then HDATE else 0 end," &
            "  S_DATE = :S_DATE, TENPO = :TENPO, KUBN = :KUBN, SIIRE = :SIIRE, DENP = :DENP, MGYO = :MGYO," &
            "  JAN = :JAN, LABELNO = :LABELNO, KOSU = :KOSU, TEIKA = :TEIKA"
        Using cmd = fncCmd(strSQL, trn)
            With cmd.Parameters
                .Add("KAISYA", intKaisya) : .Add("S_DATE", mudtKey.intS_DATE) : .Add("TENPO", mudtKey.intTENPO)
                .Add("DENPNO", cintDENPNO_TAG) : .Add("KUBN", mudtKey.intKUBN) : .Add("SIIRE", mudtKey.intSIIRE)
                .Add("DENP", mudtKey.intDENP) : .Add("SEQ", intSEQ) : .Add("GYO", intGyo) : .Add("MGYO", m.intMGyo)
                .Add("JAN", m.lngJAN) : .Add("LABELNO", m.intLABELNO) : .Add("KOSU", m.decTAGKOSU) : .Add("TEIKA", m.decTAGTEIKA)
            End With
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>新規採番の商品コード（intJAN_Flag 2）の商品行を、伝票の店舗と gintTenpo の各店舗に作る（既にあれば作らない）。</summary>
    Private Sub subSYOHN(ByVal trn As OracleTransaction, ByVal intKaisya As Integer, ByVal m As Data_M)
        If m.intJAN_Flag <> 2 Then Exit Sub
        Dim lstTenpo As New List(Of Integer) From {mudtKey.intTENPO}
        If gintTenpo IsNot Nothing Then lstTenpo.AddRange(gintTenpo)
        For Each intTenpo In lstTenpo.Distinct
            Using cmd = fncCmd("select count(*) from SYOHN where KAISYA = :KAISYA and TENPO = :TENPO and CD = :CD", trn)
                cmd.Parameters.Add("KAISYA", intKaisya)
                cmd.Parameters.Add("TENPO", intTenpo)
                cmd.Parameters.Add("CD", m.lngJAN)
                If CInt(cmd.ExecuteScalar()) > 0 Then Continue For
            End Using
            subInsert(trn, "SYOHN", New Cols From {
                {"KAISYA", intKaisya}, {"TENPO", intTenpo}, {"CD", m.lngJAN},
                {"HINBAN", If(m.strHINBAN, "")}, {"NM", If(m.strNAME, "")},
                {"BUMON", m.intBUMON}, {"SIRTAX", m.intSIRTAX},
                {"DKIN", m.decDKIN}, {"DKINS", m.decDKINS}, {"UKIN", m.decUKIN}, {"UKINS", m.decUKINS},
                {"TEIKA", m.decTEIKA}, {"COLONO", m.intCOLONO}, {"COLOR", If(m.strCOLONAME, "")},
                {"SIZENO", m.intSIZENO}, {"SIZENM", If(m.strSIZENAME, "")}, {"KISETU", m.intKISETU},
                {"MAKER", m.intMAKER}, {"SIIRE", mudtKey.intSIIRE}})
        Next
    End Sub

    Private Sub subRollback(ByVal trn As OracleTransaction, ByVal strWhere As String, ByVal ex As Exception)
        subLog(strWhere, ex)
        If trn Is Nothing Then Exit Sub
        Try
            trn.Rollback()
        Catch
        End Try
    End Sub

    Private Sub subLog(ByVal strWhere As String, ByVal ex As Exception)
        System.Diagnostics.Trace.WriteLine("ClsSITZ." & strWhere & ": " & ex.ToString)
    End Sub
#End Region

End Class

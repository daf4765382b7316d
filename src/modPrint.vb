Imports System.Drawing.Printing
Imports Oracle.DataAccess.Client

''' <summary>
''' 仕入伝票の印刷【F9:印刷】: 印刷する伝票の SQL、伝票の印刷（1伝票1ページ、明細が多い時は続きのページ）、
''' 印刷済フラグ（SITZ_T.PRTFLG = 1）の更新、プリンタの確認
''' </summary>
Public Module modPrint

    Private Const C_FONT As String = "ＭＳ ゴシック"

    '印刷 SQL のバインド値（fncMakePrintSQL / fncMakeNowSQL が設定し、fncPrint が使う）
    Private mlstBind As New List(Of KeyValuePair(Of String, Object))
    '最後に印刷した伝票の SEQ（fncUpdatePrintFlg が使う）
    Private mlstPrintSEQ As New List(Of Integer)

    '印刷中の作業値
    Private mdtbDenp As DataTable
    ''' <summary>
    ''' Index into mdtbDenp of the slip now being printed.
    ''' </summary>
    Private mintDenpRow As Integer
    ''' <summary>
    ''' Nothing means the next PrintPage starts a new slip and loads its detail lines.
    ''' </summary>
    Private mlstGyo As List(Of clsPrintGyo)
    ''' <summary>
    ''' Index of the next detail line to draw, kept across the pages of one slip.
    ''' </summary>
    Private mintGyoNext As Integer
    Private mintPageNo As Integer
    ''' <summary>
    ''' MAKER of the current slip, set by subGetGyo; 0 prints an empty brand.
    ''' </summary>
    Private mintBrand As Integer
    Private mCntFP As cntFkeyPanel.cntFkeyPanel
    Private mfntTitle As Font
    Private mfntNormal As Font
    Private mfntSmall As Font

    ''' <summary>明細１行（MGYO 単位）</summary>
    Private Class clsPrintGyo
        ''' <summary>
        ''' One printed line per MGYO. lstSize holds the size:quantity pairs, and decKOSU and
        ''' decDKEIN are summed over those sizes.
        ''' </summary>
        Public strHINBAN As String
        Public strNM As String
        Public strColor As String
        Public decUKINS As Decimal
        Public decDKINN As Decimal
        Public decKOSU As Decimal
        Public decDKEIN As Decimal
        Public lstSize As New List(Of KeyValuePair(Of String, Decimal))
    End Class

#Region "SQL"
    ''' <summary>新規: 店舗の未印刷の伝票</summary>
    Public Function fncMakePrintSQL(ByVal intTenpo As Integer) As String
        ' fncPrint binds whatever this list holds, so one of the two SQL builders must run just
        ' before each fncPrint call. The entries are added in the order the placeholders appear in
        ' the SQL.
        mlstBind.Clear()
        mlstBind.Add(New KeyValuePair(Of String, Object)("KAISYA", gintIni会社))
        mlstBind.Add(New KeyValuePair(Of String, Object)("TENPO", intTenpo))
        ' Only unprinted slips are read (PRTFLG = 0). The order by clause sets the order in which
        ' slips are printed.
        Return "select * from SITZ_T where KAISYA = :KAISYA and TENPO = :TENPO and PRTFLG = 0" &
               " order by S_DATE, DENP, SEQ"
    End Function

    ''' <summary>変更・削除: 表示中の伝票</summary>
    Public Function fncMakeNowSQL() As String
        mlstBind.Clear()
        mlstBind.Add(New KeyValuePair(Of String, Object)("KAISYA", gintIni会社))
        mlstBind.Add(New KeyValuePair(Of String, Object)("SEQ", gobjSITZ.mudtKey.intSEQ))
        Return "select * from SITZ_T where KAISYA = :KAISYA and SEQ = :SEQ"
    End Function
#End Region

#Region "印刷"
    ''' <summary>SQL の伝票を gudt項目(1) のプリンタに印刷します。印刷した伝票の SEQ を覚えます</summary>
    Public Function fncPrint(ByVal CntFP As cntFkeyPanel.cntFkeyPanel, ByVal strSQL As String) As Boolean
        ' Prefixing "" keeps a Nothing name from failing Trim. An empty name later fails
        ' fncIsInstalled.
        Dim strPrinter As String = ("" & gudt項目(1).strName).Trim

        ' Cleared first, so a failed read or print leaves no SEQ for fncUpdatePrintFlg to flag.
        mlstPrintSEQ.Clear()
        Try
            mdtbDenp = New DataTable
            Dim cmd As New OracleCommand(strSQL, gobjCommDB.mcnnMate)
            For Each kv In mlstBind
                ' Parameters are added by name but in list order. This order must follow the
                ' placeholder order in the SQL unless the command binds by name.
                cmd.Parameters.Add(kv.Key, kv.Value)
            Next
            Dim da As New OracleDataAdapter(cmd)
            da.Fill(mdtbDenp)
        Catch ex As Exception
            gobjCommDB.psbログ出力ERR(gstrPGMID, strSQL, ex)
            MessageBox.Show("伝票の読込みエラー" & vbCrLf & ex.Message, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End Try

        If mdtbDenp.Rows.Count = 0 Then
            MessageBox.Show("印刷する伝票がありません。", "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        ' The printer is checked only after slips are found, so an empty result reports no slips
        ' even when the printer is missing.
        If Not fncIsInstalled(strPrinter) Then
            MessageBox.Show("プリンタ " & strPrinter & " がありません。", "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        mCntFP = CntFP
        ' Resets the page state that subPrintPage reads. The fonts are created here and disposed
        ' in Finally, so subPrintPage can only work during doc.Print.
        mintDenpRow = 0
        mlstGyo = Nothing
        mintPageNo = 0
        mfntTitle = New Font(C_FONT, 16, FontStyle.Bold)
        mfntNormal = New Font(C_FONT, 9)
        mfntSmall = New Font(C_FONT, 8)
        Try
            Using doc As New PrintDocument
                doc.PrinterSettings.PrinterName = strPrinter
                doc.DocumentName = gstrPGMID & " 仕入伝票"
                ' StandardPrintController prints without the progress dialog that WinForms shows
                ' by default.
                doc.PrintController = New StandardPrintController
                AddHandler doc.PrintPage, AddressOf subPrintPage
                ' Raises PrintPage once per page while HasMorePages stays True, so all slips go
                ' out as one print job.
                doc.Print()
            End Using
            gobjCommDB.psbログ出力(gstrPGMID & " 伝票印刷 " & mlstPrintSEQ.Count.ToString & "件 " & strPrinter)
            Return True
        Catch ex As Exception
            ' On any printing error no slip is flagged as printed, including slips whose pages
            ' were already drawn.
            mlstPrintSEQ.Clear()
            gobjCommDB.psbログ出力ERR(gstrPGMID, strSQL, ex)
            MessageBox.Show("印刷エラー" & vbCrLf & ex.Message, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        Finally
            mfntTitle.Dispose()
            mfntNormal.Dispose()
            mfntSmall.Dispose()
            mCntFP = Nothing
        End Try
    End Function

    ''' <summary>１ページ: 伝票の見出し、入る分の明細、伝票の最後のページには合計（座標はポイント）</summary>
    Private Sub subPrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)
        Dim g As Graphics = e.Graphics
        Dim dr As DataRow = mdtbDenp.Rows(mintDenpRow)
        'ポイント単位で描きます（Mono の印刷では既定の Display 単位だと文字の位置が線とずれるため）
        g.PageUnit = GraphicsUnit.Point
        ' PageBounds is in hundredths of an inch, and multiplying by 0.72 gives points; 36 points
        ' is a half-inch margin. For example, a page 827 hundredths wide gives sngL 36 and sngR
        ' about 559.4.
        Dim sngL As Single = e.PageBounds.Left * 0.72F + 36
        Dim sngR As Single = e.PageBounds.Right * 0.72F - 36
        Dim sngBottom As Single = e.PageBounds.Bottom * 0.72F - 36
        Dim y As Single = e.PageBounds.Top * 0.72F + 36
        Dim sngLine As Single = mfntNormal.GetHeight(g) + 3
        Dim sngSmall As Single = mfntSmall.GetHeight(g)
        Dim strQty As String = If(gbln数量少数桁, "#,##0.00", "#,##0")

        ' First page of a slip: loads its lines and restarts the line and page counters.
        If mlstGyo Is Nothing Then
            subGetGyo(CInt(dr("SEQ")))
            mintGyoNext = 0
            mintPageNo = 0
        End If
        mintPageNo += 1

        '見出し
        g.DrawString(gudt項目(0).strName & "  " & gstrPGMID, mfntSmall, Brushes.Black, sngL, y)
        subDrawR(g, "印刷日時 " & Format(Now, "yyyy/MM/dd HH:mm") & "  頁 " & mintPageNo.ToString, mfntSmall, sngR, y)
        y += sngSmall + 4
        Dim szTitle As SizeF = g.MeasureString("仕入伝票", mfntTitle)
        g.DrawString("仕入伝票", mfntTitle, Brushes.Black, (sngL + sngR - szTitle.Width) / 2, y)
        y += szTitle.Height + 8

        ' Second header column, 270 points right of the left margin.
        Dim sngC As Single = sngL + 270
        g.DrawString("伝票番号 " & dr("DENP").ToString, mfntNormal, Brushes.Black, sngL, y)
        g.DrawString("処理日 " & fncFormatDate(dr("S_DATE")) & "   伝票日付 " & fncFormatDate(dr("DDATE")), mfntNormal, Brushes.Black, sngC, y)
        y += sngLine
        g.DrawString("店舗 " & fncCodeName(gdtbTENPO, dr("TENPO")), mfntNormal, Brushes.Black, sngL, y)
        g.DrawString("仕入先 " & fncCodeName(gdtbSIIRE, dr("SIIRE")), mfntNormal, Brushes.Black, sngC, y)
        y += sngLine
        g.DrawString("ブランド " & If(mintBrand = 0, "", fncCodeName(gdtbMAKER, mintBrand)), mfntNormal, Brushes.Black, sngL, y)
        g.DrawString("担当者 " & fncCodeName(gdtbTANTO, dr("TANTO")), mfntNormal, Brushes.Black, sngC, y)
        y += sngLine
        g.DrawString("備考 " & dr("MEMO").ToString, mfntNormal, Brushes.Black, sngL, y)
        y += sngLine + 4

        '明細の列: 左寄せは No・品番・品名・カラー（次の位置まで）、右寄せは上代・原単価・数量・原価金額（右端）
        Dim sngXL() As Single = {sngL, sngL + 24, sngL + 104, sngL + 234, sngR - 225}
        Dim sngXR() As Single = {sngR - 170, sngR - 115, sngR - 65, sngR}

        '明細の見出し（１行目: No・品番・品名・カラー・上代・原単価・数量・原価金額、２行目: サイズと数量）
        g.DrawLine(Pens.Black, sngL, y, sngR, y)
        y += 2
        subDrawCols(g, sngXL, sngXR, y, New String() {"No", "品番", "品名", "カラー", "上代", "原単価", "数量", "原価金額"})
        y += sngLine
        g.DrawString("サイズ:数量", mfntSmall, Brushes.Black, sngXL(1), y)
        y += sngSmall + 2
        g.DrawLine(Pens.Black, sngL, y, sngR, y)
        y += 2

        '明細
        Dim sngGyo As Single = sngLine + sngSmall + 5
        ' Height of the totals block: three lines plus the rule.
        Dim sngTotal As Single = sngLine * 3 + 8
        Dim intStart As Integer = mintGyoNext
        Do While mintGyoNext < mlstGyo.Count
            'ページに入らない行は次のページへ（ページの先頭の行は必ず印刷）
            If y + sngGyo > sngBottom AndAlso mintGyoNext > intStart Then Exit Do
            Dim gyo As clsPrintGyo = mlstGyo(mintGyoNext)
            ' The No column counts from 1 across the whole slip, so numbering continues on later
            ' pages.
            subDrawCols(g, sngXL, sngXR, y, New String() {(mintGyoNext + 1).ToString, gyo.strHINBAN, gyo.strNM, gyo.strColor,
                        Format(gyo.decUKINS, "#,##0"), Format(gyo.decDKINN, "#,##0"),
                        Format(gyo.decKOSU, strQty), Format(gyo.decDKEIN, "#,##0")})
            y += sngLine
            'サイズと数量（１つ 50pt、右端を越える時は次の行）
            Dim x As Single = sngXL(1)
            For Each kv In gyo.lstSize
                Dim strSize As String = kv.Key & ":" & Format(kv.Value, strQty)
                ' Each size entry takes at least 50 points, or its text width plus 4 when wider.
                Dim sngW As Single = Math.Max(50, g.MeasureString(strSize, mfntSmall).Width + 4)
                ' Wraps only when the entry is not first on its row, so an oversized entry still
                ' prints. With sngL 36 and sngR 559.4, ten 50-point entries fit (the tenth ends at
                ' 560 ≤ 563.4) and the eleventh wraps.
                If x > sngXL(1) AndAlso x + sngW > sngR + 4 Then
                    x = sngXL(1)
                    y += sngSmall
                End If
                g.DrawString(strSize, mfntSmall, Brushes.Black, x, y)
                x += sngW
            Next
            y += sngSmall + 3
            g.DrawLine(Pens.LightGray, sngL, y, sngR, y)
            y += 2
            mintGyoNext += 1
        Loop

        ' Another page is needed if lines remain, or if the totals do not fit. The totals case
        ' applies only when this page drew at least one line, so a slip with no lines prints its
        ' totals on its first page.
        If mintGyoNext < mlstGyo.Count OrElse (y + sngTotal > sngBottom AndAlso mintGyoNext > intStart) Then
            '続きのページ
            e.HasMorePages = True
            Return
        End If

        '合計
        g.DrawLine(Pens.Black, sngL, y, sngR, y)
        y += 4
        ' Totals come from the slip header columns TDKEIN, TAXKIN and TKOSU, not from summing the
        ' lines. 合計 is TDKEIN plus TAXKIN.
        Dim decTDKEIN As Decimal = CDec(dr("TDKEIN"))
        Dim decTAXKIN As Decimal = CDec(dr("TAXKIN"))
        subDrawTotal(g, "合計数量", Format(CDec(dr("TKOSU")), strQty), sngR - 170, y)
        subDrawTotal(g, "原価金額", Format(decTDKEIN, "#,##0"), sngR, y)
        y += sngLine
        subDrawTotal(g, "消費税", Format(decTAXKIN, "#,##0"), sngR, y)
        y += sngLine
        subDrawTotal(g, "合計", Format(decTDKEIN + decTAXKIN, "#,##0"), sngR, y)

        '次の伝票
        mlstPrintSEQ.Add(CInt(dr("SEQ")))
        mintDenpRow += 1
        mlstGyo = Nothing
        If mCntFP IsNot Nothing Then
            ' Percent of slips done. For example, 2 of 3 gives 66.67, which CInt rounds to 67.
            mCntFP.mcntFPintPbar(0) = CInt(mintDenpRow * 100 / mdtbDenp.Rows.Count)
            mCntFP.cntsubFP_Disp(6)
        End If
        e.HasMorePages = (mintDenpRow < mdtbDenp.Rows.Count)
    End Sub

    ''' <summary>伝票の明細を MGYO ごとにまとめます。ブランドは最初の行（GYO 最小）のもの</summary>
    Private Sub subGetGyo(ByVal intSEQ As Integer)
        Dim dtb As New DataTable
        ' Ordering by MGYO keeps the rows of one printed line adjacent, which the grouping below
        ' relies on. Errors here are not caught locally; they leave doc.Print and reach fncPrint's
        ' Catch.
        Dim cmd As New OracleCommand("select * from SITZ_M where KAISYA = :KAISYA and SEQ = :SEQ order by MGYO, GYO",
                                     gobjCommDB.mcnnMate)
        cmd.Parameters.Add("KAISYA", gintIni会社)
        cmd.Parameters.Add("SEQ", intSEQ)
        Dim da As New OracleDataAdapter(cmd)
        da.Fill(dtb)

        mlstGyo = New List(Of clsPrintGyo)
        mintBrand = 0
        ' Rows are ordered by MGYO first, so the lowest GYO is not necessarily the first row. The
        ' brand is taken from whichever row has the lowest GYO.
        Dim intMinGYO As Integer = Integer.MaxValue
        Dim intMGYO As Integer = Integer.MinValue
        Dim gyo As clsPrintGyo = Nothing
        For Each dr As DataRow In dtb.Rows
            If CInt(dr("GYO")) < intMinGYO Then
                intMinGYO = CInt(dr("GYO"))
                mintBrand = CInt(dr("MAKER"))
            End If
            ' A new printed line starts whenever MGYO changes. Item number, name, colour, UKINS
            ' and DKINN come from the group's first row only.
            If gyo Is Nothing OrElse CInt(dr("MGYO")) <> intMGYO Then
                intMGYO = CInt(dr("MGYO"))
                gyo = New clsPrintGyo
                gyo.strHINBAN = dr("HINBAN").ToString
                gyo.strNM = dr("NM").ToString
                gyo.strColor = fncColor(dr)
                gyo.decUKINS = CDec(dr("UKINS"))
                gyo.decDKINN = CDec(dr("DKINN"))
                mlstGyo.Add(gyo)
            End If
            Dim strSize As String = dr("SIZENAME").ToString.Trim
            ' A blank size name falls back to SIZENO.
            If strSize = "" Then strSize = dr("SIZENO").ToString
            gyo.lstSize.Add(New KeyValuePair(Of String, Decimal)(strSize, CDec(dr("KOSU"))))
            ' For example, sizes S:2 and M:3 under one MGYO give decKOSU 5.
            gyo.decKOSU += CDec(dr("KOSU"))
            gyo.decDKEIN += CDec(dr("DKEIN"))
        Next
    End Sub

    Private Function fncColor(ByVal dr As DataRow) As String
        Dim strName As String = dr("COLONAME").ToString.Trim
        ' With gblnColorNameType set, only the stored name is shown, even if empty.
        If gblnColorNameType Then Return strName
        ' No colour number and no name means no colour.
        If CInt(dr("COLONO")) = 0 AndAlso strName = "" Then Return ""
        ' A blank name is looked up in gdtbColor by COLONO, and the result prints as "number
        ' name".
        If strName = "" Then strName = fncGetNM_MyTable(gdtbColor, dr("COLONO"))
        Return dr("COLONO").ToString & " " & strName
    End Function

    Private Function fncCodeName(ByVal dtb As DataTable, ByVal objCD As Object) As String
        Return objCD.ToString & " " & fncGetNM_MyTable(dtb, objCD)
    End Function

    Private Function fncFormatDate(ByVal objDate As Object) As String
        ' The date is held as an 8-digit integer. For example, 12345678 prints as "1234/56/78",
        ' while 0, blank or non-numeric values give an empty string.
        Dim intDate As Integer = fncCheck_CInt("" & objDate)
        If intDate <= 0 Then Return ""
        Return Format(intDate, "0000/00/00")
    End Function

    ''' <summary>明細の列: 0-3 は左寄せ（次の位置で切る）、4-7 は右寄せ</summary>
    Private Sub subDrawCols(ByVal g As Graphics, ByVal sngXL() As Single, ByVal sngXR() As Single, ByVal y As Single, ByVal strCols() As String)
        Using sf As New StringFormat(StringFormatFlags.NoWrap)
            sf.Trimming = StringTrimming.Character
            Dim sngH As Single = mfntNormal.GetHeight(g) + 2
            For intI As Integer = 0 To 3
                ' Each left column is clipped to the space before the next start minus 6 points.
                ' NoWrap and character trimming cut off the overflow.
                g.DrawString(strCols(intI), mfntNormal, Brushes.Black, New RectangleF(sngXL(intI), y, sngXL(intI + 1) - sngXL(intI) - 6, sngH), sf)
            Next
            For intI As Integer = 0 To 3
                subDrawR(g, strCols(intI + 4), mfntNormal, sngXR(intI), y)
            Next
        End Using
    End Sub

    Private Sub subDrawR(ByVal g As Graphics, ByVal str As String, ByVal fnt As Font, ByVal sngRight As Single, ByVal y As Single)
        ' Right-aligns by starting at the right edge minus the measured text width.
        g.DrawString(str, fnt, Brushes.Black, sngRight - g.MeasureString(str, fnt).Width, y)
    End Sub

    Private Sub subDrawTotal(ByVal g As Graphics, ByVal strLabel As String, ByVal strValue As String, ByVal sngRight As Single, ByVal y As Single)
        ' The label sits 120 points left of the value's right edge.
        g.DrawString(strLabel, mfntNormal, Brushes.Black, sngRight - 120, y)
        subDrawR(g, strValue, mfntNormal, sngRight, y)
    End Sub
#End Region

#Region "印刷済フラグ"
    ''' <summary>最後に fncPrint で印刷した伝票を印刷済（PRTFLG = 1）にします</summary>
    Public Function fncUpdatePrintFlg(ByVal CntFP As cntFkeyPanel.cntFkeyPanel) As Boolean
        ' Uses the SEQs from the last successful fncPrint. With none, it commits an empty
        ' transaction and returns True.
        Dim strSQL As String = "update SITZ_T set PRTFLG = 1 where KAISYA = :KAISYA and SEQ = :SEQ"
        Dim trn As OracleTransaction = Nothing
        Try
            ' One transaction, so either every printed slip is flagged or none is.
            trn = gobjCommDB.mcnnMate.BeginTransaction()
            For intI As Integer = 0 To mlstPrintSEQ.Count - 1
                Dim cmd As New OracleCommand(strSQL, gobjCommDB.mcnnMate)
                cmd.Transaction = trn
                cmd.Parameters.Add("KAISYA", gintIni会社)
                cmd.Parameters.Add("SEQ", mlstPrintSEQ(intI))
                cmd.ExecuteNonQuery()
                CntFP.mcntFPintPbar(0) = CInt((intI + 1) * 100 / mlstPrintSEQ.Count)
                CntFP.cntsubFP_Disp(6)
            Next
            trn.Commit()
            ' Cleared only after commit, so a failed update leaves the list for another try.
            mlstPrintSEQ.Clear()
            Return True
        Catch ex As Exception
            If trn IsNot Nothing Then trn.Rollback()
            gobjCommDB.psbログ出力ERR(gstrPGMID, strSQL, ex)
            MessageBox.Show("印刷済の更新エラー" & vbCrLf & ex.Message, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End Try
    End Function
#End Region

#Region "プリンタ"
    ''' <summary>プリンタがある時はその名前、無い時は警告の文字列</summary>
    Public Function fncCheckPrinter(ByVal strPrinter As String) As String
        If fncIsInstalled(strPrinter) Then Return strPrinter
        Return "プリンタ未設定: " & strPrinter
    End Function

    Private Function fncIsInstalled(ByVal strPrinter As String) As Boolean
        ' An empty name is treated as not installed without listing printers.
        If strPrinter = "" Then Return False
        Try
            For Each strName As String In PrinterSettings.InstalledPrinters
                ' Names match regardless of case.
                If String.Equals(strName, strPrinter, StringComparison.OrdinalIgnoreCase) Then Return True
            Next
        Catch ex As Exception
            ' A failure to list printers is logged, and the printer is treated as not installed.
            gobjCommDB.psbログ出力(gstrPGMID & " プリンタ一覧の取得エラー " & ex.Message)
        End Try
        Return False
    End Function
#End Region

End Module

Imports Oracle.DataAccess.Client

''' <summary>
''' 仕入入力の共通定義: 処理モード、F-Key、画面項目、グローバル変数、起動時の設定取得、税額、JAN の採番
''' </summary>
Public Module modH0302KG

#Region "列挙・定数"
    ''' <summary>
    ''' Declared without values, so 新規 = 0, 変更 = 1 and 削除 = 2.
    ''' </summary>
    Public Enum 処理Mode
        新規
        変更
        削除
    End Enum

    ''' <summary>ヘッダーのキー項目（gudt項目・mctrlKey の添字）</summary>
    Public Enum KeyCtrl
        区分 = 2
        委託仕入 = 3
        伝票印刷 = 4
        店舗 = 5
        仕入先 = 6
        ブランド = 7
        備考 = 8
        担当者 = 9
        掛率 = 10
        処理日付 = 11
        伝票日付 = 12
        伝票番号 = 13
        発注伝番 = 14
    End Enum

    'F-Key 番号
    Public Const F1_終了 As Integer = 1
    Public Const F3_初期化 As Integer = 3
    Public Const F5_直前 As Integer = 5
    Public Const F6_クリア As Integer = 6
    Public Const F7_変更 As Integer = 7
    Public Const F8_削除 As Integer = 8
    Public Const F9_印刷 As Integer = 9
    Public Const F11_検索 As Integer = 11
    Public Const F12_実行 As Integer = 12
    Public Const F13_送信 As Integer = 13
    Public Const F17_設定 As Integer = 17

    ''' <summary>画面項目の定義（画面定義 XML の１行）</summary>
    Public Structure 項目
        Public strName As String
        Public intLevel As Integer
        Public intInit As Integer
        Public intIndex As Integer
        Public intTabStop As Integer
        Public intFocus As Integer
        Public strNewSet As String
        Public strMemo1 As String
        ''' <summary>
        ''' The settings grid has no column for strMemo2, so that screen never changes it.
        ''' </summary>
        Public strMemo2 As String
    End Structure
#End Region

#Region "グローバル変数"
    Public mblnChk_Cancel As Boolean          'チェック・フォーカス移動の抑止
    Public mblnFlgMrsNG As Boolean            '明細の入力エラー
    Public genmMode As 処理Mode

    ''' <summary>
    ''' Declared without New. It must be assigned before fncStartMain or fncInitDB runs. If it is
    ''' not, fncStartMain catches the resulting exception and returns False.
    ''' </summary>
    Public gobjCommDB As clsCommDB.mclsCommDB
    Public gobjSITZ As New clsSITZ.ClsSITZ
    Public gobjHACY As New clsHACY.ClsHACY
    Public gobjSiire As New clsSIIRE.mclsSIIRE
    Public gobjBumon As New clsBUMON.ClsBUMON
    Public gobjTanto As New clsTANTO.ClsTANTO
    Public gobjSYOHN As New clsSYOHN.ClsSYOHN
    Public gobjTag As New clsTAG.ClsTAG
    Public gobjSName As New clsSName.ClsSName
    Public gobjPassWord As New FrmPassWard.frmPassWord
    Public gFrmSizePatern As New FrmSizePatern.frmSizePatern
    Public gFrmMs_Get As New FrmMs_Get.frmMs_Get
    Public mobjDENP_Get As New FrmDENP_GET.frmDENP_GET

    Public gudtGoukei As clsSITZ.ClsSITZ.Data_T
    ''' <summary>
    ''' Bound 14 gives elements 0 to 14. KeyCtrl only indexes 2 to 14, so elements 0 and 1 are not
    ''' addressed by it.
    ''' </summary>
    Public gudt項目(14) As 項目
    ''' <summary>
    ''' frmLabelList shows these strings as they are, and its subSelect parses the leading number
    ''' out of the chosen one.
    ''' </summary>
    Public glstLayOut As New List(Of String)

    '処理モードの色と表示
    Public gcolB新規 As Color = Color.FromArgb(192, 255, 192)
    Public gcolF新規 As Color = Color.DarkGreen
    Public gcolB変更 As Color = Color.FromArgb(255, 255, 192)
    Public gcolF変更 As Color = Color.DarkBlue
    Public gcolB削除 As Color = Color.FromArgb(255, 192, 192)
    Public gcolF削除 As Color = Color.DarkRed
    Public gcolB印字 As Color = Color.LightSkyBlue
    Public gcolF印字 As Color = Color.Black
    Public gcolBフリー As Color = Color.LightGray
    Public gcolFフリー As Color = Color.Black
    Public gstr新規処理 As String = "新規入力"
    Public gstr変更処理 As String = "変更入力"
    Public gstr削除処理 As String = "削除入力"
    Public gstrMsg部門未登録 As String = "該当の部門コードの登録がありません。"

    Public gstrAPL_PATH As String
    Public gstrPGMID As String = "H0302KG"
    Public gstrIniCSV_WRITE_PATHLast As String

    '共通設定
    Public gintIni会社 As Integer
    Public gintIni店舗 As Integer
    Public gintIni処理店舗 As Integer
    Public gintIni端末 As Integer
    Public glngIni担当者 As Long
    Public gintIni担当Level As Integer
    Public gintIni合計検証 As Integer
    Public gintIni伝票変更Pass As Integer
    Public gintIni伝票削除Pass As Integer
    Public gblnIni実行chk As Boolean

    'データベースの運用設定
    Public gintJan1Type As Integer
    Public gblnColorNameType As Boolean
    Public gblnSizeNameType As Boolean
    Public gintLockDate As Integer
    Public gblnEnableLockDate_SDate As Boolean
    Public gblnEnableLockDate_DDate As Boolean
    Public gint端数処理 As Integer
    Public gdec掛率 As Decimal
    Public gintSyohnTenpoLock As Integer
    Public gbln商品ﾏｽﾀｰ全店作成 As Boolean
    Public gbln数量少数桁 As Boolean
    Public gblnUse As Boolean = True          '原価計の表示（運用設定を読むまでは表示）

    '仕入先・伝票の作業値
    Public gintTAXKUBN As Integer
    Public gintTAXCOMP As Integer
    Public gint発注区分 As Integer
    Public gint発注方法 As Integer
    Public gintReadMax As Integer
    Public gintLastMGYO As Integer
    Public gblnFlgGuidMsg残す As Boolean
#End Region

#Region "起動"
    ''' <summary>共通設定の取得</summary>
    Public Function fncStartMain() As Boolean
        Try
            ' Stripping a trailing separator lets callers append "\" plus a file name without
            ' doubling it.
            gstrAPL_PATH = Application.StartupPath.TrimEnd("\"c, "/"c)
            ' Each value goes through CInt or CLng. A missing or non-numeric setting throws, and
            ' the Catch turns that into a message and False.
            With gobjCommDB.Xml初期設定
                gintIni会社 = CInt(.Xml会社)
                gintIni店舗 = CInt(.Xml店舗)
                gintIni処理店舗 = CInt(.Xml処理店舗)
                gintIni端末 = CInt(.Xml端末)
                glngIni担当者 = CLng(.Xml担当者)
                gintIni担当Level = CInt(.Xml担当Level)
                gintIni伝票変更Pass = CInt(.Xml伝票変更Pass)
                gintIni伝票削除Pass = CInt(.Xml伝票削除Pass)
                gintIni合計検証 = CInt(.Xml合計検証)
                ' Any nonzero value turns the check on. For example, "2" gives True and "0" gives
                ' False.
                gblnIni実行chk = (CInt(.Xml実行chk) <> 0)
                gstrIniCSV_WRITE_PATHLast = .XmlCSV_WRITE_PATHLast
            End With
            Return True
        Catch ex As Exception
            MessageBox.Show("共通設定の取得エラー" & vbCrLf & "プログラムを終了します", "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End Try
    End Function

    ''' <summary>データベースの接続と運用設定の取得。正常は ""、エラーはメッセージ</summary>
    Public Function fncInitDB() As String
        Try
            ' Opens the connection only when it is not already open, so a repeat call reuses it.
            If gobjCommDB.mcnnMate.State <> ConnectionState.Open Then gobjCommDB.mcnnMate.Open()
            ' Every helper object and lookup form gets the same connection object. They have to be
            ' wired here before any of them queries the database.
            gobjSITZ.mcnnMate = gobjCommDB.mcnnMate
            gobjHACY.mcnnMate = gobjCommDB.mcnnMate
            gobjSiire.mcnnMate = gobjCommDB.mcnnMate
            gobjBumon.mcnnMate = gobjCommDB.mcnnMate
            gobjTanto.mcnnMate = gobjCommDB.mcnnMate
            gobjSYOHN.mcnnMate = gobjCommDB.mcnnMate
            gobjTag.mcnnMate = gobjCommDB.mcnnMate
            gobjSName.mcnnMate = gobjCommDB.mcnnMate
            gFrmMs_Get.mcnnMate = gobjCommDB.mcnnMate
            gFrmSizePatern.mcnnMate = gobjCommDB.mcnnMate
            gFrmSizePatern.mintKaisya = gintIni会社

            ' Only the first SETTEI row for the company is read.
            Dim cmd As New OracleCommand("select * from SETTEI where KAISYA = :KAISYA", gobjCommDB.mcnnMate)
            cmd.Parameters.Add("KAISYA", gintIni会社)
            Using dr = cmd.ExecuteReader()
                ' Returning from inside Using still disposes the reader. The caller treats any
                ' non-empty return as fatal.
                If Not dr.Read() Then
                    Return "運用設定（会社 " & gintIni会社.ToString & "）の登録がありません。" & vbCrLf & "プログラムを終了します"
                End If
                gintJan1Type = CInt(dr("JAN1TYPE"))
                ' These flags are True only when the column equals 1. Any other number gives
                ' False.
                gblnColorNameType = (CInt(dr("COLORNAMETYPE")) = 1)
                gblnSizeNameType = (CInt(dr("SIZENAMETYPE")) = 1)
                gintLockDate = CInt(dr("LOCKDATE"))
                gblnEnableLockDate_SDate = (CInt(dr("LOCK_SDATE")) = 1)
                gblnEnableLockDate_DDate = (CInt(dr("LOCK_DDATE")) = 1)
                gint端数処理 = CInt(dr("HASU"))
                gdec掛率 = CDec(dr("KAKERITU"))
                gintSyohnTenpoLock = CInt(dr("SYOHNTENPOLOCK"))
                gbln商品ﾏｽﾀｰ全店作成 = (CInt(dr("SYOHNALL")) = 1)
                gbln数量少数桁 = (CInt(dr("SURYODEC")) = 1)
                ' gblnUse starts as True, so the cost total stays visible until this row is read.
                gblnUse = (CInt(dr("USE_TOTAL")) = 1)
            End Using
            Return ""
        Catch ex As Exception
            Return "データベースに接続できません。" & vbCrLf & ex.Message & vbCrLf & "プログラムを終了します"
        End Try
    End Function
#End Region

#Region "税額"
    ''' <summary>税込額（intHasu 0:切捨 1:四捨五入 2:切上）</summary>
    Public Function fncGet税込額(ByVal decKin As Decimal, ByVal intHasu As Integer, ByVal intBumon As Integer, ByVal intDate As Integer) As Decimal
        ' Example: decKin 1001 at a rate of 8 gives 1001 × 108 / 100 = 1081.08. That becomes 1081
        ' with intHasu 0 or 1, and 1082 with intHasu 2.
        Return fncRound(decKin * (100 + fncGet税率(intBumon, intDate)) / 100, intHasu)
    End Function

    ''' <summary>税抜額</summary>
    Public Function fncGet税抜額(ByVal decKin As Decimal, ByVal intHasu As Integer, ByVal intBumon As Integer, ByVal intDate As Integer) As Decimal
        ' Example: 1100 at a rate of 10 gives 1000 exactly. 1000 at a rate of 8 gives 925.925…,
        ' which becomes 925 with intHasu 0 and 926 with intHasu 1 or 2.
        Return fncRound(decKin * 100 / (100 + fncGet税率(intBumon, intDate)), intHasu)
    End Function

    ''' <summary>その日付に有効な税率（部門の税率が無い時は全部門 0 の税率）</summary>
    Private Function fncGet税率(ByVal intBumon As Integer, ByVal intDate As Integer) As Decimal
        ' ExecuteScalar takes the first row. Ordering by BUMON desc puts the department's own rows
        ' ahead of BUMON 0, and SDATE desc then picks the latest start date not after the date.
        ' Example: with rows (0, 20191001, 10) and (5, 20191001, 8), department 5 gets 8 and
        ' department 3 gets 10.
        Dim cmd As New OracleCommand(
            "select RITU from ZEIRITU where BUMON in (0, :BUMON) and SDATE <= :SDATE order by BUMON desc, SDATE desc",
            gobjCommDB.mcnnMate)
        cmd.Parameters.Add("BUMON", intBumon)
        ' intDate is a yyyyMMdd number. A value of 0 or less uses today's date.
        cmd.Parameters.Add("SDATE", If(intDate > 0, intDate, CInt(Format(Today, "yyyyMMdd"))))
        Dim objRitu As Object = cmd.ExecuteScalar()
        ' When no rate row matches, the rate is 0, so both tax functions only apply rounding to
        ' decKin.
        Return If(objRitu Is Nothing OrElse IsDBNull(objRitu), 0D, CDec(objRitu))
    End Function

    Private Function fncRound(ByVal decKin As Decimal, ByVal intHasu As Integer) As Decimal
        Select Case intHasu
            Case 1
                Return Math.Round(decKin, MidpointRounding.AwayFromZero)
            Case 2
                ' The ceiling is taken away from zero: 2.1 gives 3 and −2.1 gives −3. Case 1 also
                ' rounds halves away from zero (2.5 gives 3). Case Else truncates toward zero
                ' (−2.7 gives −2).
                Return If(decKin < 0, Math.Floor(decKin), Math.Ceiling(decKin))
            Case Else
                Return Math.Truncate(decKin)
        End Select
    End Function

    Public Sub subClearT(ByRef udtT As clsSITZ.ClsSITZ.Data_T)
        ' Assigning a new default structure resets every field. ByRef makes the caller's own
        ' variable receive the reset value.
        udtT = New clsSITZ.ClsSITZ.Data_T
    End Sub
#End Region

#Region "JAN"
    ''' <summary>品番・カラー・サイズ・単価が同じ商品の JAN。無い時は -1</summary>
    Public Function fncGetSameDataJAN(ByVal udt As clsSITZ.ClsSITZ.Data_M, ByVal intTenpo As Integer) As Long
        Dim cmd As New OracleCommand
        cmd.Connection = gobjCommDB.mcnnMate
        ' gblnColorNameType and gblnSizeNameType decide whether color and size are matched by name
        ' or by number. The parameter adds below follow the same flags and the same order as the
        ' placeholders. "order by CD" makes the lowest matching code win.
        cmd.CommandText = "select CD from SYOHN where KAISYA = :KAISYA and TENPO = :TENPO and DELDATE = 0" &
            " and HINBAN = :HINBAN and UKIN = :UKIN and UKINS = :UKINS and DKIN = :DKIN and DKINS = :DKINS" &
            If(gblnColorNameType, " and COLOR = :COLOR", " and COLONO = :COLONO") &
            If(gblnSizeNameType, " and SIZENM = :SIZENM", " and SIZENO = :SIZENO") & " order by CD"
        cmd.Parameters.Add("KAISYA", gintIni会社)
        ' When gintSyohnTenpoLock is 0, products are looked up per store. Any other value uses
        ' store 0 for every store. fncGetJAN_Flag applies the same rule.
        cmd.Parameters.Add("TENPO", If(gintSyohnTenpoLock = 0, intTenpo, 0))
        cmd.Parameters.Add("HINBAN", udt.strHINBAN)
        cmd.Parameters.Add("UKIN", udt.decUKIN)
        cmd.Parameters.Add("UKINS", udt.decUKINS)
        cmd.Parameters.Add("DKIN", udt.decDKIN)
        cmd.Parameters.Add("DKINS", udt.decDKINS)
        If gblnColorNameType Then cmd.Parameters.Add("COLOR", udt.strCOLONAME) Else cmd.Parameters.Add("COLONO", udt.intCOLONO)
        If gblnSizeNameType Then cmd.Parameters.Add("SIZENM", udt.strSIZENAME) Else cmd.Parameters.Add("SIZENO", udt.intSIZENO)
        Dim objCD As Object = cmd.ExecuteScalar()
        ' Returns −1 when no product matches.
        Return If(objCD Is Nothing OrElse IsDBNull(objCD), -1, CLng(objCD))
    End Function

    ''' <summary>新しい JAN（仕入先別採番の時は仕入先ごとの番号）</summary>
    Public Function fncGetNewJAN(ByVal intSiire As Integer) As Long
        Dim cmd As New OracleCommand(
            "insert into SAIBAN (KAISYA, SYUBETU, SIIRE, SEQ) values (:KAISYA, 'JAN', :SIIRE, 1)" &
            " on duplicate key update SEQ = SEQ + 1", gobjCommDB.mcnnMate)
        cmd.Parameters.Add("KAISYA", gintIni会社)
        cmd.Parameters.Add("SIIRE", intSiire)
        cmd.ExecuteNonQuery()
        ' The command text is replaced but the KAISYA and SIIRE parameters are kept, and their
        ' order matches this query too.
        cmd.CommandText = "select SEQ from SAIBAN where KAISYA = :KAISYA and SYUBETU = 'JAN' and SIIRE = :SIIRE"
        ' Example: supplier 12 with SEQ 3 gives 2000000000 + 1200000 + 3 = 2001200003. SEQ values
        ' 1 to 99999 stay in the supplier's block; a SEQ of 100000 equals the first number of
        ' supplier 13's block.
        Return 2000000000L + intSiire * 100000L + CLng(cmd.ExecuteScalar())
    End Function

    ''' <summary>JAN フラグ 1:商品マスタにあり 2:なし（登録時に商品を作成）</summary>
    Public Function fncGetJAN_Flag(ByVal intTenpo As Integer, ByVal lngJAN As Long) As Integer
        Dim cmd As New OracleCommand(
            "select count(*) from SYOHN where KAISYA = :KAISYA and TENPO = :TENPO and CD = :CD", gobjCommDB.mcnnMate)
        cmd.Parameters.Add("KAISYA", gintIni会社)
        cmd.Parameters.Add("TENPO", If(gintSyohnTenpoLock = 0, intTenpo, 0))
        cmd.Parameters.Add("CD", lngJAN)
        ' A count of 1 or more gives 1; a count of 0 gives 2.
        Return If(CLng(cmd.ExecuteScalar()) > 0, 1, 2)
    End Function
#End Region

#Region "発注"
    ''' <summary>品番で探した発注明細（各明細が自分の発注伝票キーを持つ）を Hacyu にします。伝票ごと・行ごとにまとめます</summary>
    Public Function ToMeisai(ByVal m As clsHACY.ClsHACY.Data_M) As Hacyu
        ' Example: DENP 123 and MGYO 4 give Grup 123004, which stays unique per line while MGYO is
        ' below 1000. CLng runs before the multiply so that a large DENP does not overflow
        ' Integer.
        Return New Hacyu With {.Grup = CLng(m.udtKey.intDENP) * 1000 + m.intMGYO, .M = m, .K = m.udtKey}
    End Function
#End Region

#Region "カレンダー"
    ''' <summary>カレンダーで日付を選び、テキストに yyyy/MM/dd で入れます。取消は False</summary>
    Public Function subShowCalendar(ByVal objTarget As Object, ByVal frmOwner As Form) As Boolean
        ' CType throws InvalidCastException if objTarget is not a TextBox.
        Dim txt As TextBox = CType(objTarget, TextBox)
        ' Using disposes both the temporary form and the calendar on every exit path.
        Using frm As New Form, cal As New MonthCalendar
            frm.Text = "日付選択"
            frm.FormBorderStyle = FormBorderStyle.FixedDialog
            frm.StartPosition = FormStartPosition.CenterParent
            frm.MaximizeBox = False
            frm.MinimizeBox = False
            frm.KeyPreview = True
            cal.MaxSelectionCount = 1
            Dim dte As Date
            ' Text that does not parse as a date leaves the calendar on its default date.
            If Date.TryParse(txt.Text, dte) Then cal.SetDate(dte)
            frm.Controls.Add(cal)
            ' Sizing the form to the calendar leaves no empty border around it.
            frm.ClientSize = cal.Size
            ' Clicking a day raises DateSelected. Setting DialogResult then closes the modal form
            ' as OK.
            AddHandler cal.DateSelected, Sub() frm.DialogResult = DialogResult.OK
            ' The form has KeyPreview on, so this handler sees Enter and Esc before the calendar
            ' does.
            AddHandler frm.KeyDown, Sub(s, e)
                                        If e.KeyCode = Keys.Enter Then frm.DialogResult = DialogResult.OK
                                        If e.KeyCode = Keys.Escape Then frm.DialogResult = DialogResult.Cancel
                                    End Sub
            ' Esc or the close box gives a result other than OK, so the text is left unchanged and
            ' False is returned.
            If frm.ShowDialog(frmOwner) <> DialogResult.OK Then Return False
            ' MaxSelectionCount 1 makes SelectionStart the single chosen day. "/" in the format is
            ' the current culture's date separator.
            txt.Text = cal.SelectionStart.ToString("yyyy/MM/dd")
            Return True
        End Using
    End Function
#End Region

End Module

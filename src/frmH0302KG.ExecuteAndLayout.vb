' Runs the save, change and delete actions of a voucher entry form and wires up its detail grid,
' header panel, function-key panel and XML screen definition. fnc実行処理 applies validation gates in
' a fixed order, copies header values into gobjSITZ and dispatches to its insert, update or delete
' call. Detail lines live in the DataSource table built by CreateDataTable and are edited through
' DetailControl1: a grid double-click loads an existing row, Validating hands it a fresh row
' flagged IsNew, and RowAdded commits that row and scrolls to it. Footer messages are always set
' through CntFP.mcntFPstrMsg and then shown with cntsubFP_Disp.
Option Explicit On

Imports System.ComponentModel
Imports System.IO
Imports System.Text
Imports NnsTextBox.ClsProperty
Imports clsTANTO
Imports clsBUMON
Imports System.Linq
Imports System.Xml.Serialization
Imports GrapeCity.Win.MultiRow

Partial Public Class frmH0302KG
    Inherits System.Windows.Forms.Form

#Region "定数定義"
#End Region

#Region "変数定義"

    '設定画面情報

#End Region

    ''' <summary>
    ''' 各処理実行処理  新規,変更,削除
    ''' </summary>
    ''' <param name="enmMode"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function fnc実行処理(enmMode As 処理Mode) As Boolean
        ' Checks run in order and each failure returns False before gobjSITZ is touched, so
        ' nothing is written unless every applicable gate passes.
        Dim Result As Boolean
        Dim lngret As Integer
        Dim strMsg As String = ""
        Dim strBack As String = ""
        Dim int伝票合計額 As Integer
        Dim intRet As DialogResult

        int伝票合計額 = fncCheck_CInt(txtGoukei.Text)
        ' Set before any check, so it stays True even when a later gate rejects the request.
        mblnDoubleAction = True
        'エラー行の確認
        If mblnFlgMrsNG Then
            strMsg = "正しくない入力値があります。 処理を中止します。"
            MessageBox.Show(strMsg, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        'データの確認
        If DataSource.Rows.Count = 0 Then    'なんらかの入力有
            strMsg = "データが完全に入力されていません。 処理を中止します。"
            MessageBox.Show(strMsg, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        'ヘッダキー部未入力のチェック
        '削除の時はなし
        If enmMode <> 処理Mode.削除 Then
            If fncCheck_HeddaKeyValue() = False Then
                Return False
            End If

            'ヘッダーに続く印刷用のラベルコードのチェック
            lngret = CheckTagValue()
            If 0 < lngret Then
                strMsg = lngret.ToString & "行目のタグ番号の入力がありません。 中止しますか？"
                intRet = MessageBox.Show(strMsg, "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If intRet = DialogResult.Yes Then
                    Return False
                End If
            End If

            'XXXXコードの不正文字チェック
            lngret = CheckErrChar()
            If 0 < lngret Then
                Return False
            End If

        End If

        '伝票合計額と計算額の一致確認
        If gintIni合計検証 <> 0 Then
            If int伝票合計額 <> mint総合計額 Then
                strMsg = "伝票合計額が計算額と異なります。" & vbCrLf & "      処理を中止します。"
                MessageBox.Show(strMsg, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                txtGoukei.Focus()
                Return False
            End If
        End If

        '同一伝票重複確認
        '新規入力時
        If enmMode = 処理Mode.新規 Then
            If 0 < fncGetDenpCount(True) Then
                strMsg = "既にこの伝票はあります。 処理を中止します。"
                MessageBox.Show(strMsg, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If
        End If

        'メインDBへのデータセット処理
        '仕入データセット関数
        '全項目のセットを行う

        '前更新処理確認
        If gblnIni実行chk = True Then
            Select Case enmMode
                Case 処理Mode.新規
                    strBack = "　新規登録処理　"
                Case 処理Mode.変更
                    strBack = "　変更登録処理　"
                Case 処理Mode.削除
                    strBack = "　削除処理　"
            End Select
            strMsg = strBack & "を実行してもいよろしいですか？　"
            intRet = MessageBox.Show(strMsg, "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If intRet = DialogResult.No Then
                Return False
            End If
        End If

        ' The footer is set and the form refreshed so the progress text is painted before the
        ' long-running work starts.
        CntFP.mcntFPstrMsg = strBack & " 実行中・・・"
        CntFP.cntsubFP_Disp(5)
        Me.Refresh()

        ' A negative return means the detail data failed its run-time check; the footer is cleared
        ' before returning.
        If 0 > fncMake仕入Data(genmMode) Then       '実行時のデータチェックで失敗
            strMsg = "実行時のデータチェックで失敗しました。 処理を中止します。"
            MessageBox.Show(strMsg, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            CntFP.mcntFPstrMsg = ""
            CntFP.cntsubFP_Disp(5)
            Return False
        End If

        ' The wait cursor is set only after the data build succeeds and is restored once the SITZ
        ' call returns.
        Me.Cursor = Cursors.WaitCursor

        ' SITZクラスへの値設定
        With gobjSITZ
            .mintTNMTNO = gintIni端末
            .mlngTANTO = CLng(txtTanto.Text)
            .mintKaisya = gintIni会社
            .mstrPGMID = gstrPGMID
            .mintMB_udt_Max = 0
            .mintM_Raed_Max = gintReadMax
            .mudtT = gudtGoukei
        End With

        '全店の場合
        If gbln商品ﾏｽﾀｰ全店作成 Then
            ' The store number list is built once from gdtbTENPO and reused on later runs while it
            ' stays assigned.
            If gobjSITZ.gintTenpo Is Nothing Then
                gobjSITZ.gintTenpo = gdtbTENPO.AsEnumerable.
                    Select(Function(dr) CInt(dr(clsTENPO.ClsTENPO.Name_mintTenpoNO))).ToArray
            End If
        End If

        ' The success text is prepared before the result is known and is replaced by a failure
        ' text when Result is False.
        Select Case enmMode
            Case 処理Mode.新規
                Result = gobjSITZ.FncSITZ_Insert_Syori()
                strMsg = "伝票番号 :   " & txtDenp.Text & " を新規登録しました。"
            Case 処理Mode.変更
                Result = gobjSITZ.FncSITZ_Update_Syori()
                strMsg = "伝票番号 :   " & txtDenp.Text & " を変更登録しました。"
            Case 処理Mode.削除
                Result = gobjSITZ.FncSITZ_Delete_Syori()
                strMsg = "伝票番号 :   " & txtDenp.Text & " を削除しました。"
        End Select

        Me.Cursor = Cursors.Default
        ' Success is reported only in the footer, while failure raises a dialog and clears the
        ' footer.
        Select Case Result
            Case True
                CntFP.mcntFPstrMsg = strMsg
                CntFP.cntsubFP_Disp(5)
            Case False
                strMsg = "伝票番号 :   " & txtDenp.Text & " の登録(削除)に失敗しました。"
                MessageBox.Show(strMsg, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                CntFP.mcntFPstrMsg = ""
                CntFP.cntsubFP_Disp(5)
        End Select

        Return Result
    End Function

    ''' <summary>
    ''' Shows the tax-entry prompt in the footer.
    ''' </summary>
    Private Sub txtTAX_GotFocus(sender As Object, e As EventArgs) Handles txtTAX.GotFocus
        CntFP.mcntFPstrMsg = "消費税額を入力してください"
        CntFP.cntsubFP_Disp(5)
    End Sub

    ''' <summary>
    ''' The prompt depends on ReadOnly so the footer says whether the total can be typed at all.
    ''' </summary>
    Private Sub txtGoukei_GotFocus(sender As Object, e As EventArgs) Handles txtGoukei.GotFocus
        If txtGoukei.ReadOnly Then
            CntFP.mcntFPstrMsg = "伝票合計額の入力は出来ません"
        Else
            CntFP.mcntFPstrMsg = "伝票合計額を入力してください"
        End If
        CntFP.cntsubFP_Disp(5)
    End Sub

    ''' <summary>
    ''' Enter jumps focus to the F12 execute key only while the total box is editable.
    ''' </summary>
    Private Sub txtGoukei_KeyDown(sender As Object, e As KeyEventArgs) Handles txtGoukei.KeyDown
        If txtGoukei.ReadOnly Then
        Else
            If e.KeyCode = Keys.Enter Then
                CntFP.cntsubFP_Focus(F12_実行)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Leaving the tax box recalculates all totals through subTotal_ALL.
    ''' </summary>
    Private Sub subTotal_Validated(sender As Object, e As EventArgs) Handles txtTAX.Validated
        subTotal_ALL()
    End Sub

    ''' <summary>
    ''' Builds one comma-separated definition line in the same field order that sub各項目定義変換処理 splits.
    ''' Numbers are zero-padded to 4 digits, except intFocus which uses 5, and strNewSet is
    ''' left-padded to width 8. For example, name "txtDenp" with level 3 starts "txtDenp,0003,".
    ''' </summary>
    Private Function fncMake1Line( _
                                    ByVal udt項目Data As 項目 _
                                ) As String

        Dim strline As String

        strline = udt項目Data.strName
        strline = strline & "," & Format(udt項目Data.intLevel, "0000")
        strline = strline & "," & Format(udt項目Data.intInit, "0000")
        strline = strline & "," & Format(udt項目Data.intIndex, "0000")
        strline = strline & "," & Format(udt項目Data.intTabStop, "0000")
        strline = strline & "," & Format(udt項目Data.intFocus, "00000")
        strline = strline & "," & udt項目Data.strNewSet.PadLeft(8)
        strline = strline & "," & udt項目Data.strMemo1
        strline = strline & "," & udt項目Data.strMemo2

        Return strline

    End Function

    ''' <summary>レイアウトファイルの一覧を取得する</summary>
    ''' <param name="lst"></param>
    ''' <remarks></remarks>
    Private Sub SetLayoutFiles(ByVal strDirLabel As String, ByVal lst As List(Of String))
        ' A missing directory adds nothing and raises no error.
        If My.Computer.FileSystem.DirectoryExists(strDirLabel) = False Then
            Exit Sub
        End If
        ' Only top-level *.mllay files are listed. Each name is appended with two leading spaces
        ' and no path, and the list is not cleared first.
        For Each strFile As String In My.Computer.FileSystem.GetFiles(strDirLabel, FileIO.SearchOption.SearchTopLevelOnly, New String() {"*.mllay"})
            Dim fi As System.IO.FileInfo = My.Computer.FileSystem.GetFileInfo(strFile)
            lst.Add("  " + fi.Name)
        Next
    End Sub

#Region "DataSource"

    ''' <summary>
    ''' Backs onto _DataSource, which is Nothing until a table is assigned;
    ''' DetailControl1_Validating checks for that case.
    ''' </summary>
    Private Property DataSource() As DataTable
        Get
            Return Me._DataSource
        End Get
        Set(ByVal Value As DataTable)
            Me._DataSource = Value
        End Set
    End Property

    ''' <summary>
    ''' Three columns (name, count, second count) are added per index from SubGyoIndex, between SIZE
    ''' and TEIKA. The DetailModel column has no default, so every new row must get a DetailModel
    ''' explicitly, as Validating does.
    ''' </summary>
    Private Function CreateDataTable() As DataTable
        Dim table As New DataTable()

        table.Columns.Add(ColumnNameHelper.HINBAN, GetType(String)).DefaultValue = String.Empty
        table.Columns.Add(ColumnNameHelper.COLOR, GetType(String)).DefaultValue = String.Empty
        table.Columns.Add(ColumnNameHelper.BUMON, GetType(Integer)).DefaultValue = 0
        table.Columns.Add(ColumnNameHelper.BUMON_NM, GetType(String)).DefaultValue = String.Empty
        table.Columns.Add(ColumnNameHelper.SIZE, GetType(Integer)).DefaultValue = 0
        For Each i As Integer In SubGyoIndex()
            table.Columns.Add(ColumnNameHelper.SIZE_NM(i), GetType(String)).DefaultValue = String.Empty
            table.Columns.Add(ColumnNameHelper.SIZE_KOSU(i), GetType(Integer)).DefaultValue = 0
            table.Columns.Add(ColumnNameHelper.SIZE_HKOSU(i), GetType(Integer)).DefaultValue = 0
        Next
        table.Columns.Add(ColumnNameHelper.TEIKA, GetType(Decimal)).DefaultValue = 0
        table.Columns.Add(ColumnNameHelper.KOSU, GetType(Decimal)).DefaultValue = 0
        table.Columns.Add(ColumnNameHelper.UKIN, GetType(Decimal)).DefaultValue = 0
        table.Columns.Add(ColumnNameHelper.UKINS, GetType(Decimal)).DefaultValue = 0
        table.Columns.Add(ColumnNameHelper.DKIN, GetType(Decimal)).DefaultValue = 0
        table.Columns.Add(ColumnNameHelper.DKEI, GetType(Decimal)).DefaultValue = 0
        table.Columns.Add(ColumnNameHelper.KISETU, GetType(Integer)).DefaultValue = 0
        table.Columns.Add(ColumnNameHelper.TAG, GetType(Integer)).DefaultValue = 0
        table.Columns.Add(ColumnNameHelper.chkDelete, GetType(Boolean)).DefaultValue = False
        table.Columns.Add(ColumnNameHelper.DetailModel, GetType(DetailModel))
        table.Columns.Add(ColumnNameHelper.IsNew, GetType(Boolean)).DefaultValue = False
        Return table
    End Function

#End Region

    Private Sub mrsMeisai_CellDoubleClick(sender As Object, e As CellEventArgs) Handles mrsMeisai.CellDoubleClick
        ' A negative index is a header or non-data row.
        If e.RowIndex < 0 Then
            Return
        End If
        ' 削除モードでは、修正させない
        If genmMode = 処理Mode.削除 Then
            Return
        End If
        ' Only data-bound rows load; the detail control then edits that same DataRow in place, so
        ' edits to existing rows need no re-add.
        Dim row As Row = mrsMeisai.Rows(e.RowIndex)
        Dim drv As DataRowView = TryCast(row.DataBoundItem, DataRowView)
        If drv Is Nothing Then
            Return
        End If
        DetailControl1.Row = drv.Row
        DetailControl1.Focus()
    End Sub

    ''' <summary>
    ''' Only rows flagged IsNew are appended. The flag is cleared before Rows.Add, so the row counts
    ''' as existing from then on and a second event cannot add it twice.
    ''' </summary>
    Private Sub DetailControl1_RowAdded(sender As Object, e As EventArgs) Handles DetailControl1.RowAdded
        If DetailControl1.Row Is Nothing Then
            Return
        End If
        If CBool(DetailControl1.Row(ColumnNameHelper.IsNew)) Then
            DetailControl1.Row(ColumnNameHelper.IsNew) = False
            DataSource.Rows.Add(DetailControl1.Row)
            Call ScrollToRow()
        End If
    End Sub

    '一覧の最後にフォーカスを移動
    Private Function ScrollToRow() As Boolean
        Try
            Dim pos As New CellPosition(mrsMeisai.Rows.GetLastRow(MultiRowElementStates.None), mrsMeisai.CurrentCellPosition.CellIndex)
            mrsMeisai.CurrentCellPosition = pos
            mrsMeisai.FirstDisplayedCellPosition = pos
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Sub DetailControl1_Validating(sender As Object, e As CancelEventArgs) Handles DetailControl1.Validating
        ' 削除モードでは、新規行を追加させない
        ' Nor before the detail table exists: Mono validates every child control when the form closes.
        If genmMode = 処理Mode.削除 OrElse DataSource Is Nothing Then
            Return
        End If
        ' When the detail control holds nothing or holds a row already in the table, it receives a
        ' detached new row flagged IsNew. The next entry therefore starts blank, and RowAdded
        ' later adds that row to the table.
        If DetailControl1.Row Is Nothing OrElse CBool(DetailControl1.Row(ColumnNameHelper.IsNew)) = False Then
            Dim row As DataRow = DataSource.NewRow()
            row(ColumnNameHelper.DetailModel) = New DetailModel()
            row(ColumnNameHelper.IsNew) = True
            ' fncView_Click(msgbox)もEndEdit()してからおこなわれるため
            ' Validating内でセットしてもそれ以降にセットされてしまい、結果的にIsNew=falseと誤認され
            ' EndNewRowで新規行が削除されてしまう不具合がある。
            ' なので、通常とは異なるForm.ActiveControlを見てフォーカスの有無を確認する。
            DetailControl1.Row = row
            If Me.ActiveControl Is mrsMeisai Then
                DetailControl1.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Relays detail-control messages to the footer.
    ''' </summary>
    Private Sub DetailControl1_FooterMessage(sender As Object, e As FooterMessageEventArgs) Handles DetailControl1.FooterMessage
        CntFP.mcntFPstrMsg = e.Message
        CntFP.cntsubFP_Disp(5)
    End Sub

    ''' <summary>
    ''' Bumon, Color and Kisetu map to lookup codes passed to fnc検索ByMasterGet. Size pattern and tag
    ''' number open their own dialogs and return early, and e.ReturnCode stays unchanged when a
    ''' dialog yields no selection. Other types leave it untouched as well.
    ''' </summary>
    Private Sub DetailControl1_MasterGet(sender As Object, e As MasterGetEventArgs) Handles DetailControl1.MasterGet
        Dim code As Integer
        Select Case e.Type
            Case MasterGetType.Bumon
                code = 5
            Case MasterGetType.Color
                code = 138
            Case MasterGetType.SizePattern
                gFrmSizePatern.mintInMode = 0
                gFrmSizePatern.ShowDialog()
                With gFrmSizePatern
                    If .mblnOutFlag Then
                        e.ReturnCode = .mlngOutCD
                    End If
                End With
                Return
            Case MasterGetType.Kisetu
                code = 133
            Case MasterGetType.TagNo
                frmLabelList.ShowDialog()
                Me.Refresh()
                If frmLabelList.gintOutLabel > 0 Then
                    e.ReturnCode = frmLabelList.gintOutLabel
                End If
                Return
            Case Else
                Return
        End Select
        ' Reached only by the three code-mapped types; the lookup result is returned as is.
        e.ReturnCode = fnc検索ByMasterGet(code, Nothing)
    End Sub

    ''' <summary>
    ''' Reads mXml画面定義.XmlTitle, so subXml_画面定義_Read must run first. Each key control gets its
    ''' KeyCtrl index in Tag, and mctrlKey maps the index back to the control, giving lookups in
    ''' both directions.
    ''' </summary>
    Private Sub subInit_HeadPanel()

        With CntHP

            .mcntHP_Init()

            .mcntHP_NAME(0) = mXml画面定義.XmlTitle
            .mcntHP_NAME(1) = gstrPGMID
            .mcntHP_NAME(2) = "Ver " & Me.ProductVersion
            .mcntHP_NAME(3) = "店舗番号:"
            .mcntHP_NAME(4) = gintIni店舗.ToString
            .mcntHP_NAME(5) = "端末番号:"
            .mcntHP_NAME(6) = gintIni端末.ToString
            .mcntHP_NAME(7) = "担当者:"
            .mcntHP_NAME(8) = glngIni担当者.ToString
        End With

        With Me
            .MaximizeBox = False
            .MinimizeBox = False
            .ControlBox = False
            .StartPosition = FormStartPosition.CenterScreen

            ' KeyPreview lets the form see function keys before the focused control does.
            .KeyPreview = True  '機能(F1--F12)

            .Text = " "

            .lblPrnTitle.BorderStyle = BorderStyle.None
            .lblPrinter.BorderStyle = BorderStyle.None
            .lbl処理区分.BorderStyle = BorderStyle.None

        End With

        'IndexKey用のコントロール初期設定

        With Me
            .cboKUBUN.Tag = KeyCtrl.区分                  '--コントロール　入力項目--
            .chkItaku.Tag = KeyCtrl.委託仕入
            .chkPrint.Tag = KeyCtrl.伝票印刷
            .txtTenpo.Tag = KeyCtrl.店舗
            .txtSiire.Tag = KeyCtrl.仕入先
            .txtBland.Tag = KeyCtrl.ブランド
            .txtBiko.Tag = KeyCtrl.備考
            .txtTanto.Tag = KeyCtrl.担当者
            .txt掛率.Tag = KeyCtrl.掛率
            .txtSDate.Tag = KeyCtrl.処理日付
            .txtDDate.Tag = KeyCtrl.伝票日付
            .txtDenp.Tag = KeyCtrl.伝票番号
            .txtH_Denp.Tag = KeyCtrl.発注伝番

            '項目移動用コントロール（ＩＮＤＥＸ名参照用）
            mctrlKey(KeyCtrl.区分) = .cboKUBUN                '●
            mctrlKey(KeyCtrl.委託仕入) = .chkItaku                '●
            mctrlKey(KeyCtrl.伝票印刷) = .chkPrint                '●
            mctrlKey(KeyCtrl.店舗) = .txtTenpo                '●
            mctrlKey(KeyCtrl.仕入先) = .txtSiire                '●
            mctrlKey(KeyCtrl.ブランド) = .txtBland                '●
            mctrlKey(KeyCtrl.備考) = .txtBiko                 '●
            mctrlKey(KeyCtrl.担当者) = .txtTanto                '●
            mctrlKey(KeyCtrl.掛率) = .txt掛率                '●
            mctrlKey(KeyCtrl.処理日付) = .txtSDate               '●
            mctrlKey(KeyCtrl.伝票日付) = .txtDDate               '●
            mctrlKey(KeyCtrl.伝票番号) = .txtDenp                '●
            mctrlKey(KeyCtrl.発注伝番) = .txtH_Denp              '●
        End With
    End Sub

    ''' <summary>
    ''' Starts with only the F1, F13 and F17 slots enabled. F13 and F17 are labelled "F1 " and "F5 "
    ''' with a trailing space, and the loop copies slots 1 to 24, so blnFkeyUse needs an upper bound
    ''' of at least 24.
    ''' </summary>
    Private Sub subInit_FuncPanel(ByRef blnFkeyUse() As Boolean)

        Dim i As Integer

        With CntFP

            .mcntFP_Init()

            '機能(F1...,F12...)'初期名称
            .mcntFPintF_FUNC(0) = True
            .mcntFPintF_FUNC(F1_終了) = True
            .mcntFPstrL_NAME(F1_終了) = "F1"
            .mcntFPstrB_NAME(F1_終了) = "終了"
            .mcntFPcolBColor(F1_終了) = Color.LightCoral
            .mcntFPcolFColor(F1_終了) = Color.Black
            '機能(F1...,F12...)'初期名称
            .mcntFPintF_FUNC(F3_初期化) = False
            .mcntFPstrL_NAME(F3_初期化) = "F3"
            .mcntFPstrB_NAME(F3_初期化) = "中止"
            .mcntFPcolBColor(F3_初期化) = Color.LightPink
            .mcntFPcolFColor(F3_初期化) = Color.Red
            '機能(F1...,F12...)'初期名称
            .mcntFPintF_FUNC(F5_直前) = False
            .mcntFPstrL_NAME(F5_直前) = "F5"
            .mcntFPstrB_NAME(F5_直前) = ""
            .mcntFPcolBColor(F5_直前) = gcolBフリー
            .mcntFPcolFColor(F5_直前) = gcolFフリー
            '機能(F1...,F12...)'初期名称
            .mcntFPintF_FUNC(F6_クリア) = False
            .mcntFPstrL_NAME(F6_クリア) = "F6"
            .mcntFPstrB_NAME(F6_クリア) = "新規"
            .mcntFPcolBColor(F6_クリア) = gcolB新規
            .mcntFPcolFColor(F6_クリア) = gcolF新規
            '機能(F1...,F12...)'初期名称
            .mcntFPintF_FUNC(F7_変更) = False
            .mcntFPstrL_NAME(F7_変更) = "F7"
            .mcntFPstrB_NAME(F7_変更) = "変更"
            .mcntFPcolBColor(F7_変更) = gcolB変更
            .mcntFPcolFColor(F7_変更) = gcolF変更
            '機能(F1...,F12...)'初期名称
            .mcntFPintF_FUNC(F8_削除) = False
            .mcntFPstrL_NAME(F8_削除) = "F8"
            .mcntFPstrB_NAME(F8_削除) = "削除"
            .mcntFPcolBColor(F8_削除) = gcolB削除
            .mcntFPcolFColor(F8_削除) = gcolF削除
            '機能(F1...,F12...)'初期名称
            .mcntFPintF_FUNC(F9_印刷) = False
            .mcntFPstrL_NAME(F9_印刷) = "F9"
            .mcntFPstrB_NAME(F9_印刷) = "印刷"
            .mcntFPcolBColor(F9_印刷) = gcolB印字
            .mcntFPcolFColor(F9_印刷) = gcolF印字
            '機能(F1...,F12...)'初期名称
            .mcntFPintF_FUNC(F11_検索) = False
            .mcntFPstrL_NAME(F11_検索) = "F11"
            .mcntFPstrB_NAME(F11_検索) = "検索"
            .mcntFPcolBColor(F11_検索) = Color.LightGray
            .mcntFPcolFColor(F11_検索) = Color.Black
            '機能(F1...,F12...)'初期名称
            .mcntFPintF_FUNC(F12_実行) = False
            .mcntFPstrL_NAME(F12_実行) = "F12"
            .mcntFPstrB_NAME(F12_実行) = "実行"
            .mcntFPcolBColor(F12_実行) = Color.WhiteSmoke
            .mcntFPcolFColor(F12_実行) = Color.DarkGreen
            '機能(F1...,F12...)'初期名称
            .mcntFPintF_FUNC(F13_送信) = True
            .mcntFPstrL_NAME(F13_送信) = "F1 "
            .mcntFPstrB_NAME(F13_送信) = "担当者"
            .mcntFPcolBColor(F13_送信) = Color.LightGray
            .mcntFPcolFColor(F13_送信) = Color.Black

            '機能(F1...,F12...)'初期名称
            .mcntFPintF_FUNC(F17_設定) = True
            .mcntFPstrL_NAME(F17_設定) = "F5 "
            .mcntFPstrB_NAME(F17_設定) = "設定"
            .mcntFPcolBColor(F17_設定) = Color.LightGray
            .mcntFPcolFColor(F17_設定) = Color.Black

            For i = 1 To 24
                blnFkeyUse(i) = .mcntFPintF_FUNC(i)
            Next
        End With
    End Sub

    ''' <summary>
    ''' Enter moves to the next cell, and user row-adding is off, so new lines enter only through
    ''' DetailControl1_RowAdded.
    ''' </summary>
    Private Sub subSet_MrsPropaty()

        With mrsMeisai
            .ShortcutKeyManager.Register(SelectionActions.MoveToNextCell, Keys.Enter)
            .EditMode = GrapeCity.Win.MultiRow.EditMode.EditOnKeystrokeOrShortcutKey
            .AllowUserToAddRows = False
        End With

    End Sub

    ''' <summary>
    ''' Reads with Encoding.Default, the system code page. Any failure while deserializing or
    ''' mapping fields closes the stream, shows a message and ends the whole program with End.
    ''' </summary>
    Private Sub subXml_画面定義_Read()
        Dim xmlFileStream As StreamReader

        Dim mXml_Path As String = gstrAPL_PATH & C_FILE_MyXML
        Dim xmlSerializer As New System.Xml.Serialization.XmlSerializer(GetType(XmlData))
        xmlFileStream = New StreamReader(mXml_Path, System.Text.Encoding.Default)

        Try
            mXml画面定義 = CType(xmlSerializer.Deserialize(xmlFileStream), XmlData)
            xmlFileStream.Close()
            Call subXml_to_項目Data()
            Call sub画面項目セット処理()

        Catch ex As Exception
            xmlFileStream.Close()
            Dim strMsg As String = "運用設定情報の取得エラー" + vbCrLf + "プログラムを終了します"
            MessageBox.Show(strMsg, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End
        End Try
    End Sub

    ''' <summary>
    ''' Slots 0 and 1 of gudt項目 hold the title and printer name; each key field's comma-separated
    ''' string fills the slot at its KeyCtrl index.
    ''' </summary>
    Private Sub subXml_to_項目Data()
        Dim aryData() As String

        'タイトル
        gudt項目(0).strName = mXml画面定義.XmlTitle
        'プリンタ
        gudt項目(1).strName = mXml画面定義.XmlMyPrinter

        'コントロール名,Tab順位,入力制御,入力必須チェック,最小値,最大値,使用禁止文字,Key-F4(Z0040MSTに設定ありの場合使用可)
        '区分
        aryData = Split(mXml画面定義.Xml区分, ",")
        Call sub各項目定義変換処理(aryData, KeyCtrl.区分)

        '委託仕入
        aryData = Split(mXml画面定義.Xml委託仕入, ",")
        Call sub各項目定義変換処理(aryData, KeyCtrl.委託仕入)

        '伝票印刷
        aryData = Split(mXml画面定義.Xml伝票印刷, ",")
        Call sub各項目定義変換処理(aryData, KeyCtrl.伝票印刷)

        '店舗番号
        aryData = Split(mXml画面定義.Xml店舗, ",")
        Call sub各項目定義変換処理(aryData, KeyCtrl.店舗)

        '仕入先番号
        aryData = Split(mXml画面定義.Xml仕入先, ",")
        Call sub各項目定義変換処理(aryData, KeyCtrl.仕入先)

        'ブランド
        aryData = Split(mXml画面定義.Xmlブランド, ",")
        Call sub各項目定義変換処理(aryData, KeyCtrl.ブランド)

        '備考
        aryData = Split(mXml画面定義.Xml備考, ",")
        Call sub各項目定義変換処理(aryData, KeyCtrl.備考)

        '担当者
        aryData = Split(mXml画面定義.Xml担当者, ",")
        Call sub各項目定義変換処理(aryData, KeyCtrl.担当者)

        '掛率
        aryData = Split(mXml画面定義.Xml掛率, ",")
        Call sub各項目定義変換処理(aryData, KeyCtrl.掛率)

        '処理日付
        aryData = Split(mXml画面定義.Xml処理日付, ",")
        Call sub各項目定義変換処理(aryData, KeyCtrl.処理日付)

        '伝票日付
        aryData = Split(mXml画面定義.Xml伝票日付, ",")
        Call sub各項目定義変換処理(aryData, KeyCtrl.伝票日付)

        '伝票番号
        aryData = Split(mXml画面定義.Xml伝票番号, ",")
        Call sub各項目定義変換処理(aryData, KeyCtrl.伝票番号)

        '発注伝票番号
        aryData = Split(mXml画面定義.Xml発注伝番, ",")
        Call sub各項目定義変換処理(aryData, KeyCtrl.発注伝番)

    End Sub

    ''' <summary>
    ''' Needs at least 9 entries: fewer throw IndexOutOfRangeException, and non-numeric entries 1 to
    ''' 5 make CInt throw, which ends the program through the caller's Catch. strNewSet and strMemo1
    ''' are fully trimmed, which removes the padding fncMake1Line adds, while strMemo2 keeps its
    ''' leading spaces.
    ''' </summary>
    Private Sub sub各項目定義変換処理(strData() As String, ByVal intI As Integer)

        With gudt項目(intI)
            .strName = strData(0)        'コントロール名
            .intLevel = CInt(strData(1))       'Tab順位
            .intInit = CInt(strData(2))        '入力制御
            .intIndex = CInt(strData(3))        '入力必須チェック
            .intTabStop = CInt(strData(4))     '最小値
            .intFocus = CInt(strData(5))       '最大値
            .strNewSet = strData(6).Trim     '使用禁止文字
            .strMemo1 = strData(7).Trim
            .strMemo2 = strData(8).TrimEnd()     'Key-F4(Z0040MSTに設定ありの場合使用可)
        End With

    End Sub

End Class

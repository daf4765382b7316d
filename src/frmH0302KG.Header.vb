' Runs the header part of the purchase slip form. It applies per-item settings from gudt項目 to show
' or hide each header control group and set its tab order, fills initial values, and checks the
' required keys against the master DataTables gdtbTENPO, gdtbSIIRE, gdtbMAKER and gdtbTANTO. Focus
' moves between header fields on Enter, Home, double-click and combo selection. Supplier details
' are fetched through gobjSiire and copied into shared globals such as gintTAXKUBN, which later
' decide whether txtTAX is enabled. Code that fills controls from program code raises
' mblnChk_Cancel so that the Validated handlers skip their warnings, and clears it afterwards.
' Pressing Enter in txtDenp runs fncCheck_HeddaKeyValue before the header is locked and focus
' moves to the detail grid.
Imports GrapeCity.Win.MultiRow
Imports GrapeCity


Partial Public Class frmH0302KG
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Applies the settings to each header control group in KeyCtrl order. Each call first hides
    ''' the whole group and shows it again only when its gudt項目 level is positive, so visibility and
    ''' tab order come entirely from the settings table.
    ''' </summary>
    Private Sub sub画面項目セット処理()

        subSet画面項目属性(KeyCtrl.区分, lbl区分, cboKUBUN)
        subSet画面項目属性(KeyCtrl.委託仕入, Nothing, chkItaku)
        subSet画面項目属性(KeyCtrl.伝票印刷, Nothing, chkPrint)
        subSet画面項目属性(KeyCtrl.店舗, lblTenpoCD, txtTenpo, lblTenpoNM)

        subSet画面項目属性(KeyCtrl.仕入先, lblSiireCD, txtSiire, lblSiireNM)
        subSet画面項目属性(KeyCtrl.ブランド, lblBlandCD, txtBland, lblBlandNM)
        subSet画面項目属性(KeyCtrl.備考, lblBiko, txtBiko)
        subSet画面項目属性(KeyCtrl.担当者, lblTantoCD, txtTanto, lblTantoNM)
        subSet画面項目属性(KeyCtrl.掛率, lbl掛率, txt掛率)
        subSet画面項目属性(KeyCtrl.処理日付, lblSDate, txtSDate)
        subSet画面項目属性(KeyCtrl.伝票日付, lblDDate, txtDDate)
        subSet画面項目属性(KeyCtrl.伝票番号, lblDenp, txtDenp)

        subSet画面項目属性(KeyCtrl.発注伝番, lblH_Denp, txtH_Denp)

    End Sub

    ''' <summary>
    ''' 画面項目をセットします
    ''' </summary>
    Private Sub subSet画面項目属性(ByVal intI As Integer,
                              ByVal lbl項目名 As Label,
                              ByVal NnsTxt As Control,
                              Optional ByVal lblコメント As Label = Nothing)

        ' Everything is hidden first so that an item whose intLevel is zero or negative stays
        ' hidden after the early Exit Sub below.
        If Not IsNothing(lbl項目名) Then
            lbl項目名.Visible = False
        End If
        NnsTxt.Visible = False
        If Not IsNothing(lblコメント) Then
            lblコメント.Visible = False
        End If

        With gudt項目(intI)
            ' Not (level > 0) exits for zero and for negative levels, leaving the group hidden.
            If Not (.intLevel > 0) Then Exit Sub
            If Not IsNothing(lbl項目名) Then
                lbl項目名.Visible = True
            End If
            NnsTxt.Visible = True

            If Not IsNothing(lbl項目名) Then
                lbl項目名.Text = Trim(.strName)
            End If
            ' TabIndex and TabStop both come from the same settings entry, so the tab order
            ' follows the configuration rather than the designer.
            NnsTxt.TabIndex = .intIndex
            NnsTxt.TabStop = .intTabStop
            If Not IsNothing(lblコメント) Then
                lblコメント.Visible = True
            End If
            ' lblSOUGAKU has no settings entry of its own; it becomes visible only together with
            ' the supplier item.
            If intI = KeyCtrl.仕入先 Then
                lblSOUGAKU.Visible = True
            End If
        End With

    End Sub

    '***************************************************************************
    '*　購入可否の区分に関しての設定
    '***************************************************************************
    Private Sub cboKUBUN_SelectedIndexChanged(sender As Object, e As EventArgs) _
    Handles cboKUBUN.SelectedIndexChanged

        ' The order slip number can be edited only in new mode while the first category is
        ' selected; in change or delete mode it is locked whatever the category.
        If genmMode = 処理Mode.新規 Then
            txtH_Denp.Enabled = (cboKUBUN.SelectedIndex = 0)
        Else
            txtH_Denp.Enabled = False
        End If

        ' Indexes 1 and 3 are highlighted white on red. Any other index, including -1 when nothing
        ' is selected, restores black on white.
        If cboKUBUN.SelectedIndex = 1 OrElse
            cboKUBUN.SelectedIndex = 3 Then
            cboKUBUN.ForeColor = Color.White
            cboKUBUN.BackColor = Color.Red
        Else
            cboKUBUN.ForeColor = Color.Black
            cboKUBUN.BackColor = Color.White
        End If

    End Sub

    '***************************************************************************
    '* リターンで次のコントロールへ移動
    '***************************************************************************
    Private Sub subNextCtrl_KeyDown(sender As Object, e As KeyEventArgs) _
    Handles chkItaku.KeyDown _
          , chkPrint.KeyDown _
          , cboKUBUN.KeyDown

        ' Enter acts like Tab. The arguments ask for forward order, tab stops only, nested
        ' controls and wrapping, so Enter on the last tab stop returns to the first one.
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If

    End Sub

#Region "***** 項目チェック *****"

    '***************************************************************************
    '* txtH_Denpでリターンが押された時に実行されるイベント
    '***************************************************************************
    Private Sub txtH_Denp_KeyDown(sender As Object, e As KeyEventArgs) _
    Handles txtH_Denp.KeyDown

        '** 最終入力番号 ***
        Const cSAISYUU As Integer = 0

        Select Case e.KeyCode

            Case Keys.Enter
                ' An empty or "0" order slip number means no order is linked. Focus then skips to
                ' the store field, or to the supplier field when the store field is disabled.
                If txtH_Denp.Text = "" OrElse
                      txtH_Denp.Text = "0" Then

                    If txtTenpo.Enabled Then

                        txtTenpo.Focus()

                    Else

                        txtSiire.Focus()

                    End If

                    Exit Sub

                Else

                    ' Otherwise the order slip is read, and it is displayed only when the read
                    ' succeeds. On failure nothing is shown and focus stays in this field.
                    If fncGet_1発注伝票(cSAISYUU) Then
                        subDisp_1発注伝票()
                    End If
                    Exit Sub

                End If

        End Select

    End Sub

    '***************************************************************************
    '* txtDenpでリターンが押された時に実行されるイベント
    '***************************************************************************
    Private Sub txtDenp_KeyDown(sender As Object, e As KeyEventArgs) _
    Handles txtDenp.KeyDown
        Dim strMSG As String = ""

        Select Case e.KeyCode

            Case Keys.Enter

                ' Cleared on every Enter, before any check runs.
                mblnDoubleAction = False
                ' An empty slip number is replaced by the next sequence value. pfcGetSirtzSEQ_999
                ' must run first because it fills mintSirtzSEQ_999, which is read on the next
                ' line.
                If txtDenp.Text = "" Then
                    gobjCommDB.pfcGetSirtzSEQ_999()
                    txtDenp.Text = gobjCommDB.mintSirtzSEQ_999.ToString
                    txtDenp.Refresh()
                End If

                ' On failure, fncCheck_HeddaKeyValue has already shown its message and moved
                ' focus, so the handler simply stops.
                If Not fncCheck_HeddaKeyValue() Then Exit Sub

                ' In new mode, a positive count from fncGetDenpCount(True) means the slip number
                ' is already taken, so processing stops with a warning.
                If genmMode = 処理Mode.新規 Then
                    If 0 < fncGetDenpCount(True) Then
                        strMSG = "既にこの伝票はあります。 処理を中止します。"
                        MessageBox.Show(strMSG, "確認", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Exit Sub

                    End If
                End If

                ' The tax field follows the supplier tax category that fncGetSiireInfo stored in
                ' gintTAXKUBN; any positive value enables it.
                If 0 < gintTAXKUBN Then
                    txtTAX.Enabled = True
                Else
                    txtTAX.Enabled = False
                End If

                Select Case genmMode
                    ' Locks the header keys so the slip key cannot change once detail entry
                    ' starts. The grid is rebuilt from a new empty table only when it has no rows,
                    ' so rows already entered survive a second Enter.
                    Case 処理Mode.新規
                        Call sub処理区分Fkey設定(genmMode)
                        cboKUBUN.Enabled = False
                        txtH_Denp.Enabled = False
                        txtTenpo.Enabled = False
                        cboTenpo.Enabled = False
                        txtSiire.Enabled = False
                        cboSiire.Enabled = False
                        chkItaku.Enabled = False
                        txtBland.Enabled = False
                        cboBland.Enabled = False
                        chkItaku.Enabled = False
                        If mrsMeisai.RowCount = 0 Then
                            ' The cancel flag stays raised while the grid is rebuilt so that
                            ' validation code reading it skips its warnings. It is lowered
                            ' afterwards even when no rebuild happened.
                            mblnChk_Cancel = True
                            DataSource = CreateDataTable()
                            subDisp_MrsGrid()
                        End If
                        mblnChk_Cancel = False
                        DetailControl1.Focus()

                    ' In change and delete modes the existing purchase slip is loaded only when
                    ' the grid is empty; otherwise the rows already loaded are kept and focus
                    ' moves to them.
                    Case 処理Mode.変更, 処理Mode.削除
                        If mrsMeisai.RowCount = 0 Then
                            If fncGet_1仕入伝票(False) Then
                                Call sub表示_1仕入伝票()
                            End If
                        Else
                            DetailControl1.Focus()

                        End If

                End Select

        End Select

    End Sub

    ''' <summary>店舗検証</summary>
    ''' <param name="sender">イベントソース</param>
    ''' <param name="e">イベント引数</param>
    Private Sub txtTenpo_Validated(sender As Object, e As System.EventArgs) _
    Handles txtTenpo.Validated

        ' Re-reads the store name after every validation. Refresh repaints the label at once
        ' instead of waiting for the next paint cycle.
        lblTenpoNM.Text = fncGetNM_MyTable(gdtbTENPO, fncCheck_CInt(txtTenpo.Text))
        lblTenpoNM.Refresh()
    End Sub

    ''' <summary>仕入先検証</summary>
    ''' <param name="sender">イベントソース</param>
    ''' <param name="e">イベント引数</param>
    Private Sub txtSiire_Validated(sender As Object, e As System.EventArgs) _
    Handles txtSiire.Validated


        ' The supplier needs more than a name: fncGetSiireInfo also loads its tax and order
        ' settings. A failed lookup shows 未登録 and clears the tax-included label.
        If Not fncGetSiireInfo(fncCheck_CInt(txtSiire.Text)) Then

            lblSiireNM.Text = "未登録"
            lblSOUGAKU.Text = ""
        End If

    End Sub

    ''' <summary>ブランド検証</summary>
    ''' <param name="sender">イベントソース</param>
    ''' <param name="e">イベント引数</param>
    Private Sub txtBland_Validated(sender As Object, e As System.EventArgs) _
    Handles txtBland.Validated

        lblBlandNM.Text = fncGetNM_MyTable(gdtbMAKER, fncCheck_CInt(txtBland.Text))
        lblBlandNM.Refresh()
    End Sub

    ''' <summary>担当者検証</summary>
    ''' <param name="sender">イベントソース</param>
    ''' <param name="e">イベント引数</param>
    Private Sub txtTanto_Validated(sender As Object, e As System.EventArgs) _
    Handles txtTanto.Validated

        lblTantoNM.Text = fncGetNM_MyTable(gdtbTANTO, fncCheck_CInt(txtTanto.Text))
        lblTantoNM.Refresh()
    End Sub

    ''' <summary>処理日検証 1.以前日付は入力できない</summary>
    Private Sub txtSDate_Validated(sender As Object, e As System.EventArgs) _
    Handles txtSDate.Validated

        ' The lock-date check runs only when it is enabled for the processing date.
        If Not gblnEnableLockDate_SDate Then Exit Sub

        With txtSDate
            ' gintLockDate is shown with the mask 0000/00/00, so it holds an eight-digit date
            ' number. A value of 0 turns the check off; any entry whose converted number is at or
            ' below it is refused. Validated cannot cancel the focus change, so the handler moves
            ' focus back instead.
            If 0 < gintLockDate AndAlso
               fncCheck_CInt(.Text) <= gintLockDate Then
                ' The message is suppressed while mblnChk_Cancel is raised, for example while
                ' subInit_KeyControl writes today's date into the field.
                If Not mblnChk_Cancel Then
                    Dim strMSG As String = "仕入ロック日 " & Format(gintLockDate, "0000/00/00") & " 以前は入力出来ません"
                    MessageBox.Show(strMSG, "確認", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    .Focus()
                End If
            End If
        End With
    End Sub

    ''' <summary>伝票日付検証 1.以前日付は入力できない</summary>
    Private Sub txtDDate_Validated(sender As Object, e As System.EventArgs) _
    Handles txtDDate.Validated

        ' Follows the same rule as the processing date, but is controlled by its own flag,
        ' gblnEnableLockDate_DDate.
        If Not gblnEnableLockDate_DDate Then Exit Sub

        With txtDDate
            If 0 < gintLockDate AndAlso
               fncCheck_CInt(.Text) <= gintLockDate Then
                If Not mblnChk_Cancel Then
                    Dim strMSG As String = "仕入ロック日 " & Format(gintLockDate, "0000/00/00") & " 以前は入力出来ません"
                    MessageBox.Show(strMSG, "確認", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    .Focus()
                End If
            End If
        End With
    End Sub

#End Region


    ''' <summary>
    ''' Reads one supplier record and returns whether the read succeeded. On success it copies the
    ''' name, the tax-included mark, and the tax and order settings into the labels and shared
    ''' globals.
    ''' </summary>
    Private Function fncGetSiireInfo(ByVal intSiire As Integer) As Boolean

        Dim blnRet As Boolean = False

        ' The request is a new one-element array holding the company from gintIni会社 and the code.
        ' fnc仕入先_get reads that element, and its Boolean result becomes the return value.
        gobjSiire.mudtSIIRE = New clsSIIRE.mclsSIIRE.Data(0) {}
        gobjSiire.mudtSIIRE(0).mintKAISYA = gintIni会社
        gobjSiire.mudtSIIRE(0).mintCD = intSiire

        blnRet = gobjSiire.fnc仕入先_get()

        If blnRet = True Then

            lblSiireNM.Text = gobjSiire.mudtSIIRE(0).mstrNM.TrimEnd
            lblSOUGAKU.Text = ""
            ' Only mintSOUGAKU = 1 shows 内税; any other value leaves the label blank.
            If gobjSiire.mudtSIIRE(0).mintSOUGAKU = 1 Then
                lblSOUGAKU.Text = "内税"
            End If
            ' These globals are assigned only on success, so a failed lookup keeps the tax and
            ' order values of the previously loaded supplier.
            gintTAXKUBN = gobjSiire.mudtSIIRE(0).mintTAXKUBN
            gintTAXCOMP = gobjSiire.mudtSIIRE(0).mintTAXCOMP
            gint発注区分 = gobjSiire.mudtSIIRE(0).mintHAKUBN
            gint発注方法 = gobjSiire.mudtSIIRE(0).mintHAHOU

        End If

        ' The tax field state is recomputed even after a failed lookup, using whatever gintTAXKUBN
        ' holds at that point.
        If 0 < gintTAXKUBN Then
            txtTAX.Enabled = True
        Else
            txtTAX.Enabled = False
        End If

        lblSiireNM.Refresh()
        lblSOUGAKU.Refresh()

        Return blnRet

    End Function
#Region "***** マスタからのデータ 取り出し *****"

    ''' <summary>マスタからの値取り出し</summary>
    ''' <param name="bln未登録_許可">TRUE:取り出し先が未登録でもOK,False:未登録はいけない</param>
    ''' <param name="sender">取り出し先 対象コントロール</param>
    ''' <param name="strNM">取り出し先が１件の時 NMの格納変数</param>
    ''' <param name="dtb">取出し元</param>
    ''' <returns>　0:取り出し先が未選択の時 （Noチェック以外）
    '''           -1:取り出し先が未登録の時 （Noチェック以外）
    '''            1:取り出し先があった時</returns>
    Private Function fncGetNM(ByVal bln未登録_許可 As Boolean,
                           ByVal sender As Object,
                           ByRef strNM As String,
                           ByVal dtb As DataTable) As Integer

        ' The sender is treated as an NnsTextBox, so only those text boxes can be passed.
        ' mblnERR_On starts True and is cleared only when the code is found, or when missing codes
        ' are allowed.
        Dim objNnsTnpTxt As NnsTextBox.NnsTextBox = sender
        Dim objCd As Object
        Dim strMSG As String = ""
        Dim intRet As Integer = 0

        mblnERR_On = True

        ' While cancelling, or when the box already reports an error value, nothing is looked up:
        ' 0 is returned and mblnERR_On stays True.
        If mblnChk_Cancel Or objNnsTnpTxt.NnsErrValue Then

        ElseIf objNnsTnpTxt.Text = "" Then
            ' Empty text also returns 0 and keeps focus in the box.
            objNnsTnpTxt.Focus()
            mblnERR_On = True

        Else
            objCd = objNnsTnpTxt.Text
            strMSG = fncGetNM_MyTable(dtb, objCd)

            ' A 未登録 result from the lookup counts as a missing code; any other text is taken as
            ' the name.
            If strMSG <> "未登録" Then
                objNnsTnpTxt.Text = objCd.ToString
                mblnERR_On = False
                strNM = strMSG
                intRet = 1
            Else
                intRet = -1
                ' A missing code returns -1 in both cases. bln未登録_許可 only decides whether the
                ' error flag is cleared or the text is selected and refocused.
                If bln未登録_許可 Then
                    mblnERR_On = False
                Else
                    objNnsTnpTxt.SelectAll()
                    objNnsTnpTxt.Focus()
                    mblnERR_On = True
                End If
            End If
        End If

        ' The cancel flag is used up here, so one raised flag suppresses only one call.
        mblnChk_Cancel = False
        Return intRet

    End Function

#End Region

#Region "***** 項目チェック *****"


    '***************************************************************************
    '*　ヘッダー部の初期値をセット
    '***************************************************************************
    Private Sub subInit_KeyControl(ByVal bln初期化 As Boolean)

        ' Resets the rate-after-entry field, then writes initial values into each key control
        ' whose intInit is positive, or into every key control when bln初期化 is True. The loop
        ' relies on KeyCtrl.区分 to KeyCtrl.発注伝番 covering the header items in enum order.
        txt入力後掛率.Text = "0"

        For intI As Integer = KeyCtrl.区分 To KeyCtrl.発注伝番
            If gudt項目(intI).intInit > 0 Or bln初期化 Then
                ' Raised before each assignment so that the Validated handlers fired by the new
                ' text skip their warnings. It is cleared once, after the loop.
                mblnChk_Cancel = True
                Select Case intI
                    Case KeyCtrl.区分
                        ' strNewSet holds the default as text and is converted with CInt or CBool,
                        ' so it must contain a value that conversion accepts.
                        cboKUBUN.SelectedIndex = CInt(gudt項目(intI).strNewSet)
                    Case KeyCtrl.委託仕入
                        ' A hidden check box is never checked, whatever its default.
                        chkItaku.Checked = CBool(gudt項目(intI).strNewSet) And chkItaku.Visible
                    Case KeyCtrl.伝票印刷
                        chkPrint.Checked = CBool(gudt項目(intI).strNewSet) And chkPrint.Visible
                    Case KeyCtrl.店舗
                        ' The processing store is used unless it equals 99999; in that case the
                        ' login store gintIni店舗 is used.
                        If gintIni処理店舗 <> 99999 Then
                            mctrlKey(intI).Text = gintIni処理店舗.ToString
                            lblTenpoNM.Text = fncGetNM_MyTable(gdtbTENPO, gintIni処理店舗)
                        Else

                            mctrlKey(intI).Text = ""
                            lblTenpoNM.Text = ""

                            mctrlKey(intI).Text = gintIni店舗.ToString
                            lblTenpoNM.Text = fncGetNM_MyTable(gdtbTENPO, gintIni店舗)
                        End If
                    Case KeyCtrl.仕入先
                        mctrlKey(intI).Text = gudt項目(intI).strNewSet
                        lblSiireNM.Text = ""
                        lblSOUGAKU.Text = ""
                    Case KeyCtrl.ブランド
                        mctrlKey(intI).Text = gudt項目(intI).strNewSet
                        lblBlandNM.Text = ""
                    Case KeyCtrl.担当者
                        ' The handler defaults to the login handler and its name, not to
                        ' strNewSet.
                        mctrlKey(intI).Text = glngIni担当者.ToString
                        lblTantoNM.Text = fncGetNM_MyTable(gdtbTANTO, glngIni担当者)
                    ' For both dates, a strNewSet that converts to 0 leaves the field empty; any
                    ' other value fills in today's date as yyyy/MM/dd.
                    Case KeyCtrl.処理日付, KeyCtrl.伝票日付
                        '処理日,伝票日付 本日設定の否
                        If 0 = fncCheck_CInt(gudt項目(intI).strNewSet) Then
                            mctrlKey(intI).Text = ""
                        Else
                            mctrlKey(intI).Text = Format(Today, "yyyy/MM/dd")
                        End If
                    Case KeyCtrl.掛率
                        ' A global rate of 0 falls back to the configured default text. Otherwise
                        ' the rate is shown with two decimals: 0.6 becomes 0.60 and 65 becomes
                        ' 65.00.
                        If 0 = gdec掛率 Then
                            mctrlKey(intI).Text = gudt項目(intI).strNewSet
                        Else
                            mctrlKey(intI).Text = gdec掛率.ToString("##0.00")
                        End If
                    Case Else
                        mctrlKey(intI).Text = gudt項目(intI).strNewSet

                End Select
            End If
        Next
        mblnChk_Cancel = False

    End Sub

    ''' <summary>
    ''' Gives focus to the first key control in KeyCtrl order whose intFocus is positive; if that
    ''' control is disabled, the supplier field gets focus instead. When no item is marked, the
    ''' category combo gets focus.
    ''' </summary>
    Private Sub subSetFocus_KeyControl()

        ' Held True while focus moves so that the Validated handler of the control being left
        ' skips its warning. It is cleared on both exit paths.
        mblnChk_Cancel = True
        For intI As Integer = KeyCtrl.区分 To KeyCtrl.発注伝番

            If gudt項目(intI).intFocus > 0 Then
                If mctrlKey(intI).Enabled Then
                    mctrlKey(intI).Focus()
                Else
                    mctrlKey(KeyCtrl.仕入先).Focus()
                End If
                mblnChk_Cancel = False
                Exit Sub
            End If

        Next

        mctrlKey(KeyCtrl.区分).Focus()
        mblnChk_Cancel = False

    End Sub

    ''' <summary>ヘッダチェック</summary>
    ''' <remarks>画面項目の各キーが設定されているかのチェック</remarks>
    Private Function fncCheck_HeddaKeyValue() As Boolean

        Dim strMSG As String = ""
        Dim intERRSET As Integer

        ' Checks for required input from the store through the order slip number. The first empty
        ' required field sets its message and leaves the loop, so intERRSET still points at that
        ' field when it is focused below.
        For intERRSET = KeyCtrl.店舗 To KeyCtrl.発注伝番

            ' 備考 is excluded here and 掛率 is accepted empty by its Case. Any other unlisted empty
            ' item ends the scan without a message, so the items after it are not checked.
            If intERRSET <> KeyCtrl.備考 AndAlso
               mctrlKey(intERRSET).Text = "" Then
                Select Case intERRSET
                    Case KeyCtrl.店舗
                        strMSG = "店舗番号の入力がありません"
                        Exit For
                    Case KeyCtrl.仕入先
                        strMSG = "仕入先の入力がありません"
                        Exit For
                    Case KeyCtrl.ブランド
                        strMSG = "ブランドの入力がありません"
                        Exit For
                    Case KeyCtrl.担当者
                        strMSG = "担当者の入力がありません"
                        Exit For
                    Case KeyCtrl.処理日付
                        strMSG = "処理日の入力がありません"
                        Exit For
                    Case KeyCtrl.伝票日付
                        strMSG = "伝票日付の入力がありません"
                        Exit For
                    Case KeyCtrl.伝票番号
                        strMSG = "伝票番号の入力がありません"
                        Exit For
                    Case KeyCtrl.備考, KeyCtrl.掛率
                        '入力なし可
                    Case Else
                        Exit For
                End Select
            End If
        Next

        '↑ 入力漏れがある時
        If strMSG <> "" Then
            MessageBox.Show(strMSG, "確認", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            mctrlKey(intERRSET).Focus()
            Return False
        End If

        '↓ D12 デフォルト項目は、登録データなしの可能性あり
        If "未登録" = fncGetNM_MyTable(gdtbTENPO, CInt(txtTenpo.Text)) Then
            strMSG = "店舗番号の登録がありません"
            intERRSET = KeyCtrl.店舗

        End If

        If strMSG = "" Then
            If "未登録" = fncGetNM_MyTable(gdtbSIIRE, CInt(txtSiire.Text)) Then
                strMSG = "仕入先の登録がありません"
                intERRSET = KeyCtrl.仕入先

            End If
        End If

        ' When gintJan1Type is 1, a supplier code above 999, such as 1000, is refused. This check
        ' runs even when an earlier message is set, and it then replaces that message and its
        ' target field.
        If 1 = gintJan1Type AndAlso Val(txtSiire.Text) > 999 Then
            strMSG = "仕入先は ３桁 までです"
            intERRSET = KeyCtrl.仕入先
        End If

        If strMSG = "" Then
            If "未登録" = fncGetNM_MyTable(gdtbMAKER,
                                           CInt(txtBland.Text)) Then
                strMSG = "ブランドの登録がありません"
                intERRSET = KeyCtrl.ブランド
            End If
        End If

        If strMSG = "" Then
            If "未登録" = fncGetNM_MyTable(gdtbTANTO,
                                           CInt(txtTanto.Text)) Then
                strMSG = "担当者番号の登録がありません"
                intERRSET = KeyCtrl.担当者
            End If
        End If

        If strMSG <> "" Then
            MessageBox.Show(strMSG, "確認", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            mctrlKey(intERRSET).Focus()
            Return False
        End If


        ' A slip number that converts to 0 fails silently, with no message and no focus change.
        If CInt(mctrlKey(KeyCtrl.伝票番号).Text.Trim) = 0 Then
            Return False
        End If

        Return True


    End Function

#Region "-- アクティブでないものが赤に -- "

    '***************************************************************************
    '* 非実行中の赤に対しての処理
    '***************************************************************************
    Private Function fncCheckHeddaRed(ByVal lbl As Label) As Boolean

        ' Returns False when any of the store, supplier or brand name labels, other than the one
        ' passed in, has a red background. The colour of the label passed in is ignored.
        If lbl.Name <> "lblTenpoNM" And
           lblTenpoNM.BackColor = Color.Red Then Return False

        If lbl.Name <> "lblSiireNM" And
           lblSiireNM.BackColor = Color.Red Then Return False

        If lbl.Name <> "lblBlandNM" And
           lblBlandNM.BackColor = Color.Red Then Return False

        Return True

    End Function

#End Region

#End Region

#Region "***** メッセージ表示 *****"

    '***************************************************************************
    '* ヘッダー部にフォーカスが来ている時のイベント
    '***************************************************************************
    Private Sub HeddaControl_GotFocus(ByVal sender As Object, ByVal e As EventArgs) _
    Handles txtDenp.GotFocus _
          , txtTenpo.GotFocus _
          , txtDDate.GotFocus _
          , txtSDate.GotFocus _
          , txtSiire.GotFocus _
          , txtBland.GotFocus _
          , txtTanto.GotFocus _
          , txt掛率.GotFocus _
          , chkItaku.GotFocus _
          , chkPrint.GotFocus _
          , txtBiko.GotFocus _
          , txtH_Denp.GotFocus _
          , cboKUBUN.GotFocus


        ' gblnFlgGuidMsg残す keeps the current guidance message for exactly one focus change, and is
        ' cleared so that the next focus shows the item's message again.
        If gblnFlgGuidMsg残す Then
            gblnFlgGuidMsg残す = False
            Exit Sub
        End If
        ' Each header control's Tag must hold its KeyCtrl index as text that CInt accepts. That
        ' index selects the guidance text strMemo1 in gudt項目.
        Dim intFncNo As Integer = CInt(CType(sender, Control).Tag)
        CntFP.mcntFPstrMsg = gudt項目(intFncNo).strMemo1
        CntFP.cntsubFP_Disp(5)
        ' Only an exact CheckBox type is tinted orange; the Is comparison does not match derived
        ' classes. chk_Leave restores the colour when focus leaves.
        If CType(sender, Control).GetType Is GetType(CheckBox) Then
            CType(sender, Control).BackColor = Color.Orange
        End If

    End Sub

    '****************************************************************************************
    '*　チェックボックスのカラーを元に戻す
    '****************************************************************************************
    Private Sub chk_Leave(sender As Object, e As EventArgs) _
   Handles chkItaku.Leave _
         , chkPrint.Leave
        ' Undoes the orange highlight set on focus by HeddaControl_GotFocus.
        CType(sender, Control).BackColor = Color.Transparent
    End Sub

#End Region

#Region "  -- Fokus 移りに対しての処理 (with ダブルクリック)-- "

    '***************************************************************************
    '* 1_大項目　1_店舗の テキストボックスのキー押下時イベント
    '***************************************************************************
    Private Sub txtTenpo_KeyDown(sender As Object, e As KeyEventArgs) _
      Handles txtTenpo.KeyDown


        ' Home opens the master search. Any result above -1, including 0, is taken as the chosen
        ' code; otherwise the name is re-read from the code already in the box.
        If e.KeyCode = Keys.Home Then

            Const cTENPO As Integer = 3
            Dim lngCD As Long = fnc検索ByMasterGet(cTENPO, lblTenpoNM)

            If -1 < lngCD Then

                txtTenpo.Text = lngCD.ToString

            Else

                lblTenpoNM.Text = fncGetNM_MyTable(gdtbTENPO, fncCheck_CInt(txtTenpo.Text))

            End If

        End If

        ' The repaint runs for every key, not only for Home.
        lblTenpoNM.Refresh()

    End Sub

    '***************************************************************************
    '* 1_大項目 1_店舗の テキストボックスのダブルクリック時イベント
    '***************************************************************************
    Private Sub txtTenpo_DoubleClick(sender As Object, e As EventArgs) _
        Handles txtTenpo.DoubleClick _
                , lblTenpoCD.Click


        ' Also bound to the code label's Click, so clicking the caption opens the search too; a
        ' disabled field ignores both. A chosen code moves focus on to the supplier field,
        ' otherwise focus stays on the store field.
        Const cTENPO As Integer = 3
        Dim lngCD As Long
        If Not txtTenpo.Enabled Then Exit Sub

        lngCD = fnc検索ByMasterGet(cTENPO, lblTenpoNM)

        If -1 < lngCD Then

            txtTenpo.Text = lngCD.ToString

            txtSiire.Focus()

        Else

            lblTenpoNM.Text = fncGetNM_MyTable(gdtbTENPO, fncCheck_CInt(txtTenpo.Text))

            txtTenpo.Focus()

        End If

        lblTenpoNM.Refresh()

    End Sub

    '***************************************************************************
    '* 1_大項目 1_仕入先の テキストボックスのキー押下時イベント
    '***************************************************************************
    Private Sub txtSiire_KeyDown(sender As Object, e As KeyEventArgs) _
      Handles txtSiire.KeyDown

        If e.KeyCode = Keys.Home Then

            Const cSIIRE As Integer = 8
            Dim lngCD As Long = fnc検索ByMasterGet(cSIIRE, lblSiireNM)

            If -1 < lngCD Then
                txtSiire.Text = lngCD.ToString
            End If

            ' Supplier details are reloaded after Home even when the search is cancelled, so the
            ' labels and tax globals match whatever code is in the box.
            If Not fncGetSiireInfo(fncCheck_CInt(txtSiire.Text)) Then
                lblSiireNM.Text = "未登録"
                lblSOUGAKU.Text = ""
            End If

        End If

    End Sub

    '***************************************************************************
    '* 1_大項目　1_仕入先の テキストボックスのダブルクリック時イベント
    '***************************************************************************
    Private Sub txtSiire_DoubleClick(sender As Object, e As EventArgs) _
        Handles txtSiire.DoubleClick _
                , lblSiireCD.Click


        Const cSIIRE As Integer = 8
        Dim lngCD As Long
        ' A disabled field ignores both the double-click and the caption click.
        If Not txtSiire.Enabled Then Exit Sub

        lngCD = fnc検索ByMasterGet(cSIIRE, lblSiireNM)

        If -1 < lngCD Then
            txtSiire.Text = lngCD.ToString
        End If

        ' Focus moves on to the brand field only when the supplier is found; otherwise it returns
        ' to the supplier field with 未登録 shown.
        If Not fncGetSiireInfo(fncCheck_CInt(txtSiire.Text)) Then
            lblSiireNM.Text = "未登録"
            lblSOUGAKU.Text = ""
            txtSiire.Focus()

        Else
            txtBland.Focus()


        End If


    End Sub

    '***************************************************************************
    '* ３_大項目　1_ブランドの テキストボックスのキー押下時イベント
    '***************************************************************************
    Private Sub txtBland_KeyDown(sender As Object, e As KeyEventArgs) _
            Handles txtBland.KeyDown

        ' Same pattern as the store field, except that the repaint happens only when Home was
        ' pressed.
        If e.KeyCode = Keys.Home Then

            Const c商品ブランド As Integer = 9
            Dim lngCD As Long = fnc検索ByMasterGet(c商品ブランド, lblBlandNM)

            If -1 < lngCD Then
                txtBland.Text = lngCD.ToString
            Else
                lblBlandNM.Text = fncGetNM_MyTable(gdtbMAKER,
                                                   fncCheck_CInt(txtBland.Text))
            End If

            lblBlandNM.Refresh()

        End If

    End Sub

    '***************************************************************************
    '* ３_大項目　1_ブランドの テキストボックスのダブルクリック時イベント
    '***************************************************************************
    Private Sub txtBland_DoubleClick(sender As Object, e As EventArgs) _
        Handles txtBland.DoubleClick _
                    , lblBlandCD.Click

        Const c商品ブランド As Integer = 9
        Dim lngCD As Long
        ' A disabled field ignores both the double-click and the caption click.
        If Not txtBland.Enabled Then Exit Sub

        lngCD = fnc検索ByMasterGet(c商品ブランド, lblBlandNM)

        ' A chosen brand moves focus to the remarks field; a cancelled search re-reads the name
        ' and keeps focus here.
        If -1 < lngCD Then
            txtBland.Text = lngCD.ToString
            txtBiko.Focus()

        Else
            lblBlandNM.Text = fncGetNM_MyTable(gdtbMAKER,
                                               fncCheck_CInt(txtBland.Text))
            txtBland.Focus()

        End If

        lblBlandNM.Refresh()

    End Sub

    '***************************************************************************
    '* 5_大項目　1_担当者のテキストボックスのキー押下時イベント
    '***************************************************************************
    Private Sub txtTanto_KeyDown(sender As Object, e As KeyEventArgs) _
            Handles txtTanto.KeyDown

        ' Same pattern as the brand field, using the handler master gdtbTANTO.
        If e.KeyCode = Keys.Home Then

            Const c担当者 As Integer = 14
            Dim lngCD As Long = fnc検索ByMasterGet(c担当者, lblTantoNM)

            If -1 < lngCD Then
                txtTanto.Text = lngCD.ToString
            Else
                lblTantoNM.Text = fncGetNM_MyTable(gdtbTANTO,
                                                   fncCheck_CInt(txtTanto.Text))
            End If

            lblTantoNM.Refresh()
        End If

    End Sub

    '***************************************************************************
    '* 5_大項目　1_担当者のテキストボックスのダブルクリック時イベント
    '***************************************************************************
    Private Sub txtTanto_DoubleClick(sender As Object, e As EventArgs) _
        Handles txtTanto.DoubleClick _
                   , lblTantoCD.Click


        Const c担当者 As Integer = 14
        Dim lngCD As Long

        ' A disabled field ignores both the double-click and the caption click.
        If Not txtTanto.Enabled Then Exit Sub

        lngCD = fnc検索ByMasterGet(c担当者, lblTantoNM)

        ' A chosen handler moves focus to the rate field; a cancelled search re-reads the name and
        ' keeps focus here.
        If -1 < lngCD Then
            txtTanto.Text = lngCD.ToString
            txt掛率.Focus()
        Else
            lblTantoNM.Text = fncGetNM_MyTable(gdtbTANTO,
                                               fncCheck_CInt(txtTanto.Text))
            txtTanto.Focus()
        End If

        lblTantoNM.Refresh()

    End Sub
#End Region

#Region "  -- TEMPコンボでのFocus移り時 -- "


    Private Sub cboTenpo_DropDown(sender As Object, e As EventArgs) _
Handles cboTenpo.DropDown

        ' While the list is open the combo widens by the name label's width, and DropDownClosed
        ' subtracts the same amount. The two handlers must stay paired, or the combo's width
        ' drifts each time the list opens.
        cboTenpo.Width += lblTenpoNM.Width

    End Sub

    Private Sub cboTenpo_DropDownClosed(sender As Object, e As System.EventArgs) _
    Handles cboTenpo.DropDownClosed
        cboTenpo.Width -= lblTenpoNM.Width
        ' Focus moves to the supplier field whenever the list closes, whether or not an item was
        ' chosen.
        txtSiire.Focus()
    End Sub

    Private Sub cboTenpo_SelectionChangeCommitted(sender As Object, e As System.EventArgs) _
    Handles cboTenpo.SelectionChangeCommitted
        ' SelectedIndex is used as the row index into gdtbTENPO, so the combo items must be in the
        ' same order as the table rows.
        txtTenpo.Text = gdtbTENPO.Rows(cboTenpo.SelectedIndex).Item("CD").ToString
        lblTenpoNM.Text = gdtbTENPO.Rows(cboTenpo.SelectedIndex).Item("NM").ToString
        txtSiire.Focus()
    End Sub

    Private Sub cboSiire_DropDown(sender As Object, e As EventArgs) _
Handles cboSiire.DropDown



        cboSiire.Width += lblSiireNM.Width

    End Sub

    Private Sub cboSiire_DropDownClosed(sender As Object, e As System.EventArgs) _
    Handles cboSiire.DropDownClosed
        ' Restores the width added in cboSiire_DropDown, then moves focus to the brand field
        ' whenever the list closes.
        cboSiire.Width -= lblSiireNM.Width
        txtBland.Focus()
    End Sub

    Private Sub cboSiire_SelectionChangeCommitted(sender As Object, e As System.EventArgs) _
    Handles cboSiire.SelectionChangeCommitted
        '* Master
        txtSiire.Text = gdtbSIIRE.Rows(cboSiire.SelectedIndex).Item("CD").ToString
        ' The name taken from the table is replaced by fncGetSiireInfo when the supplier is found,
        ' or by 未登録 when it is not. Focus is left for DropDownClosed to move.
        lblSiireNM.Text = gdtbSIIRE.Rows(cboSiire.SelectedIndex).Item("NM").ToString

        If Not fncGetSiireInfo(fncCheck_CInt(txtSiire.Text)) Then
            lblSiireNM.Text = "未登録"
            lblSOUGAKU.Text = ""
        End If

    End Sub

    Private Sub cboBland_DropDown(sender As Object, e As EventArgs) _
Handles cboBland.DropDown
        cboBland.Width += lblBlandNM.Width

    End Sub

    Private Sub cboBland_DropDownClosed(sender As Object, e As System.EventArgs) _
    Handles cboBland.DropDownClosed
        ' Restores the width added in cboBland_DropDown, then moves focus to the remarks field.
        cboBland.Width -= lblBlandNM.Width
        txtBiko.Focus()
    End Sub

    Private Sub cboBland_SelectionChangeCommitted(sender As Object, e As System.EventArgs) _
    Handles cboBland.SelectionChangeCommitted
        '* Master
        txtBland.Text = gdtbMAKER.Rows(cboBland.SelectedIndex).Item("CD").ToString
        ' Uses the same index-to-row mapping as the store combo, here over gdtbMAKER.
        lblBlandNM.Text = gdtbMAKER.Rows(cboBland.SelectedIndex).Item("NM").ToString

        txtBiko.Focus()
    End Sub

#End Region


End Class

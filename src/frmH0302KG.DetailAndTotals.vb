' Validates and prices the detail rows of an entry form, keeps the grid in step with each row's
' DetailModel, and turns the rows into the totals shown on the form and stored in the shared
' gudtGoukei. Each row keeps paired unit prices (decDKIN/decDKINS and decUKIN/decUKINS) plus the
' entered value decDKINN. The tax category intTAXKUBN decides which member of each pair is derived
' from the other, through fncGet税込額 or fncGet税抜額. An item number entered for a new row may first
' be matched against order data through a picker dialog; otherwise CheckHinban and the department
' lookup set the row's department and tax category. subDisp_MrsGrid writes models into row columns
' and recomputes quantities, subTotal_Mrs sums the non-deleted rows, and subTotal_ALL adds the tax
' box to give the grand total.
Partial Public Class frmH0302KG
    Inherits System.Windows.Forms.Form

    'ADD 2012.11.02 START
    'ADD 2012.11.02 END

    Private Sub cboTanto_DropDown(sender As Object, e As EventArgs) Handles cboTanto.DropDown
        '担当者コンボボックスの幅をドロップダウン時に広げる
        With cboTanto
            ' Widens the combo by the name label's width while the list is open, for example 120 +
            ' 200 gives 320. The matching subtraction on DropDownClosed restores 120, so the two
            ' handlers must stay paired.
            .Width = .Width + lblTantoNM.Width
        End With
    End Sub

    Private Sub cboTanto_DropDownClosed(sender As Object, e As EventArgs) Handles cboTanto.DropDownClosed
        '担当者コンボボックスの幅をもとに戻す
        With cboTanto
            ' Subtracts the label width rather than restoring a saved width, so any other width
            ' change made while the list is open carries over.
            .Width = .Width - lblTantoNM.Width
        End With
        ' Input moves on to the rate box on every close, whether or not a selection was committed.
        txt掛率.Focus()
    End Sub

    'ADD-START 2018/11/19
    Private Sub cboTanto_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cboTanto.SelectionChangeCommitted
        ' SelectedIndex is used directly as a row index into gdtbTANTO, so the combo items must be
        ' in the same order as that table's rows. CD goes to the code box and NM to the name
        ' label.
        txtTanto.Text = gdtbTANTO.Rows(cboTanto.SelectedIndex)("CD").ToString
        lblTantoNM.Text = gdtbTANTO.Rows(cboTanto.SelectedIndex)("NM").ToString

        '幅はドロップダウンを閉じた時にもとに戻す
        txt掛率.Focus()
    End Sub
    'ADD-END   2018/11/19

    '***** イベント *****

    Private Sub txtSDate_DoubleClick(sender As Object, e As EventArgs) Handles txtSDate.DoubleClick
        ' subShowCalendar is given the text box itself, and focus moves to the next date box only
        ' when it returns True.
        If (subShowCalendar(sender, Me)) Then
            txtDDate.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Clicking the caption opens the same calendar for txtSDate, so the label acts as a second
    ''' trigger.
    ''' </summary>
    Private Sub lblSDate_Click(sender As Object, e As EventArgs) Handles lblSDate.Click
        If (subShowCalendar(txtSDate, Me)) Then
            txtDDate.Focus()
        End If
    End Sub

    Private Sub txtSDate_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSDate.KeyDown
        ' Home is the keyboard route to the calendar; every other key is left to the box.
        If (e.KeyCode = Keys.Home) Then
            If (subShowCalendar(sender, Me)) Then
                txtDDate.Focus()
            End If
        End If
    End Sub

    Private Sub txtDDate_DoubleClick(sender As Object, e As EventArgs) Handles txtDDate.DoubleClick
        ' Same pattern for the second date, except that a chosen date moves focus on to txtDenp.
        If (subShowCalendar(sender, Me)) Then
            txtDenp.Focus()
        End If
    End Sub

    Private Sub lblDDate_Click(sender As Object, e As EventArgs) Handles lblDDate.Click
        If (subShowCalendar(txtDDate, Me)) Then
            txtDenp.Focus()
        End If
    End Sub

    Private Sub txtDDate_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDDate.KeyDown
        If (e.KeyCode = Keys.Home) Then
            If (subShowCalendar(sender, Me)) Then
                txtDenp.Focus()
            End If
        End If
    End Sub

    '***** メソッド *****
    Private Sub mrsMeisai_CellContentClick(sender As Object, e As GrapeCity.Win.MultiRow.CellEventArgs) Handles mrsMeisai.CellContentClick
        ' A negative row index, as reported for header cells, is ignored.
        If e.RowIndex < 0 Then
            Return
        End If
        ' In delete mode the grid is read-only here, so the delete check cannot be toggled.
        If genmMode = 処理Mode.削除 Then
            Return
        End If

        Select Case e.CellName
            Case ColumnNameHelper.chkDelete

                '行削除チェックOn/Off

                'グリッドの現在の行オブジェクトを取得
                Dim rowGrid As GrapeCity.Win.MultiRow.Row = mrsMeisai.Rows(e.RowIndex)
                'その行のDataSource
                Dim rowView = TryCast(rowGrid.DataBoundItem, DataRowView)
                If rowView Is Nothing Then
                    Return
                End If
                ' The delete flag is held twice: as a Boolean in the bound row column and as 0/1
                ' in the model's intchkDelete. Both are flipped together so they never disagree.
                Dim data = DirectCast(rowView.Row(ColumnNameHelper.DetailModel), DetailModel)

                If CBool(rowView.Row(ColumnNameHelper.chkDelete)) Then
                    rowView.Row(ColumnNameHelper.chkDelete) = False
                    data.Main.intchkDelete = 0
                Else
                    rowView.Row(ColumnNameHelper.chkDelete) = True
                    data.Main.intchkDelete = 1
                End If

                ' Totals are recalculated at once because subTotal_Mrs skips every row whose
                ' chkDelete column is True.
                subTotal_Mrs() '削除行の集計

        End Select
    End Sub

    Private Sub mrsMeisai_CellEnter(sender As Object, e As GrapeCity.Win.MultiRow.CellEventArgs) Handles mrsMeisai.CellEnter
        ' Cleared on every cell entry, before the column-specific message is chosen.
        mblnFlgMrsNG = False
        Select Case mrsMeisai.CurrentCell.Name
            Case ColumnNameHelper.chkDelete
                If genmMode = 処理Mode.新規 Then
                    ' In new mode a checked row is simply not registered, while in other modes it
                    ' is deleted, hence the two wordings.
                    CntFP.mcntFPstrMsg = "この行を取り消す（登録しない）場合、チェックして下さい"
                Else
                    CntFP.mcntFPstrMsg = "この行を削除する場合、チェックして下さい"
                End If
        End Select
        ' Called on every cell entry, not only for the chkDelete column.
        CntFP.cntsubFP_Disp(5)
    End Sub

    ''' <summary>
    ''' Locks or unlocks the item number and size inputs of a row together.
    ''' </summary>
    Private Sub EnableMRow(data As DetailModel, blnEnable As Boolean)
        data.HinbanEnabled = blnEnable
        data.SizeEnabled = blnEnable
    End Sub

    '-- 品番入力後処理 --
    ' 戻り
    '     0            正常
    '     1            発注データから明細を選択
    '    -1            エラー
    Public Function fncCell_HINBAN(strHINBAN As String, ByRef data As DetailModel) As Integer
        ' Returns -1 for full-width characters or an unknown department, and 1 when an order line
        ' was picked into DetailControl1. It returns 0 otherwise, including when CheckHinban does
        ' not report the item as found.
        Dim strMsg As String = ""
        '全角文字チェック
        If fncCheck_2ByteStr(strHINBAN) Then
            strMsg = "全角文字は使用出来ません。"
            MessageBox.Show(strMsg, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return -1
        End If
        ' Order data is searched only for new entries. DontSearch skips the search once, since it
        ' is reset to False on the path that follows.
        If genmMode = 処理Mode.新規 AndAlso Not data.DontSearch Then
            'ADD-START 2016/12/26
            Dim Hacy As New clsHACY.ClsHACY
            Hacy.mcnnMate = gobjCommDB.mcnnMate
            Hacy.mobjcommDB = gobjCommDB
            Hacy.mintKaisya = gintIni会社

            '発注データに品番があるか
            Hacy.mudtKey.intTENPO = fncCheck_CInt(txtTenpo.Text)
            ' The search key comes from the shop and supplier boxes, with intKUBN fixed at 1.
            Hacy.mudtKey.intKUBN = 1
            Hacy.mudtKey.intSIIRE = fncCheck_CInt(txtSiire.Text)
            If Hacy.FncFindHinban(strHINBAN) Then
                Dim dt = CreateDataTable()
                ' Each order record is mapped with ToMeisai and loaded into a fresh table from
                ' CreateDataTable.
                Dim objHacyu = Hacy.mudtM.Select(AddressOf ToMeisai)

                If fncToMeisaiFromObjHacy(objHacyu, dt) > 0 Then
                    ' A positive value in txtH_Denp narrows the candidates to that line number; 0
                    ' or text that does not convert keeps them all.
                    Dim LINENO = fncCheck_CInt(txtH_Denp.Text)

                    ' The query is lazy, so Count and the dialog's DataSource each enumerate dt
                    ' again.
                    Dim hacyuData = From mrow In dt.AsEnumerable
                                Select DirectCast(mrow(ColumnNameHelper.DetailModel), DetailModel)

                    If LINENO > 0 Then
                        hacyuData = hacyuData.Where(Function(md) md.Main.intLINNO = LINENO)
                    End If

                    If hacyuData.Count > 0 Then
                        Dim 選んだデータ As DetailModel = Nothing
                        Dim dlg = New frmDENP
                        dlg.Tenpo = Hacy.mudtKey.intTENPO
                        dlg.Siire = Hacy.mudtKey.intSIIRE
                        dlg.Hinban = strHINBAN
                        dlg.DataSource = hacyuData

                        ' SelectedData is read before Dispose. Cancel leaves the choice Nothing,
                        ' so the code falls through to the normal item check.
                        If dlg.ShowDialog() = DialogResult.OK Then
                            選んだデータ = dlg.SelectedData
                        End If
                        dlg.Dispose()

                        If 選んだデータ IsNot Nothing Then
                            選んだデータ.IsCalled = True
                            ' The picked order line is marked as loaded and locked, takes the
                            ' IsNew flag of the row being edited, and replaces the edited model in
                            ' DetailControl1.
                            EnableMRow(選んだデータ, False)
                            選んだデータ.IsNew = data.IsNew
                            DetailControl1.Data = 選んだデータ
                            Return 1

                        End If
                    End If

                End If
            End If
            'ADD-END 2016/12/26
        End If
        ' Reached when no order line was picked or the search was skipped. The one-shot flag is
        ' cleared here.
        data.DontSearch = False

        data.Main.strHINBAN = strHINBAN

        'ADD-START 2018/05/30
        Dim intMode As Integer
        ' Only a result of 1 goes on to the department and tax checks; every other result just
        ' re-enables the department input and returns 0.
        intMode = CheckHinban(strHINBAN, data.Main)
        'ADD-END   2018/05/30

        '品番存在有無
        '1:存在 -1:なし 0:エラーあり
        '-- 入力チェック --
        If intMode = 1 Then
            '部門の税区分を適用する
            If data.Main.intTAXKUBN = 9 Then
                ' Category 9 takes the department's mintSIRTAX. The shared gobjBumon buffer is
                ' redimensioned to one cleared slot before the lookup.
                ReDim gobjBumon.mudtBUMON(0)
                gobjBumon.mudtBUMON(0).mintKAISYA = gintIni会社
                gobjBumon.mudtBUMON(0).mintCD = data.Main.intBUMON
                If gobjBumon.fnc部門_get Then
                    data.Main.intTAXKUBN = gobjBumon.mudtBUMON(0).mintSIRTAX
                Else
                    strMsg = "該当の部門コードの登録がありません。"
                    MessageBox.Show(strMsg, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return -1
                End If
            End If
            ' When lblSOUGAKU shows any text, every category other than 2 becomes 1. And evaluates
            ' both sides, not short-circuiting.
            If lblSOUGAKU.Text.Trim <> "" And data.Main.intTAXKUBN <> 2 Then '税込
                data.Main.intTAXKUBN = 1
            End If

            '-- 品種 --
            '部門、品種存在チェック
            '(フォーカス・キャンセル時のエラーチェックなし)
            If fncCell_ITEM(data.Main.intBUMON, data.Main) <> 0 Then
                ' A department rejected by fncCell_ITEM is reset to 0, and BumonEnabled then lets
                ' the user enter another.
                data.Main.intBUMON = 0
            End If
            'ADD-START 2018/11/27
            data.BumonEnabled = True
        Else
            'ADD-END   2018/11/27
            data.BumonEnabled = True
        End If
        Return 0
    End Function

    '-- 部門後処理 --
    Public Function fncCell_ITEM(intBUMON As Integer, ByRef main As clsSITZ.ClsSITZ.Data_M) As Integer

        Dim strMsg As String = ""
        Dim intSIRTAX As Integer
        Dim intDate As Integer

        ' Starts at -1 and becomes 0 only once the department is found and passes the consignment
        ' check. Any message collected later sets it back to -1.
        fncCell_ITEM = -1

        '日付取得
        intDate = fncCheck_CInt(txtSDate.Text)

        ' ReDim without Preserve discards whatever gobjBumon held, so only this one department is
        ' looked up.
        ReDim gobjBumon.mudtBUMON(0)
        gobjBumon.mudtBUMON(0).mintKAISYA = gintIni会社
        gobjBumon.mudtBUMON(0).mintCD = intBUMON
        If gobjBumon.fnc部門_get Then
            ' chkItaku and the department's mintIKUBN must agree: checked rejects 0 and unchecked
            ' rejects 1. Values other than 0 and 1 pass either way.
            If chkItaku.Checked = True Then
                If gobjBumon.mudtBUMON(0).mintIKUBN = 0 Then
                    strMsg = "委託商品ではありません。 登録出来ません。"
                End If
            Else
                If gobjBumon.mudtBUMON(0).mintIKUBN = 1 Then
                    strMsg = "委託商品です。 登録出来ません。"
                End If
            End If

            If strMsg = "" Then
                main.intBUMON = intBUMON
                fncCell_ITEM = 0
                '名称,税区分
                main.strNAME = gobjBumon.mudtBUMON(0).mstrNM

                '総額表示の時は非課税以外を税区分1とする
                If lblSOUGAKU.Text.Trim <> "" And gobjBumon.mudtBUMON(0).mintSIRTAX <> 2 Then '税込
                    ' With lblSOUGAKU showing text, a department mintSIRTAX of 0 becomes 1 while 2
                    ' stays 2. Without that text the department value is used unchanged.
                    intSIRTAX = 1
                Else
                    intSIRTAX = gobjBumon.mudtBUMON(0).mintSIRTAX
                End If
                ' Both fields get the same value, so later pricing in subCell_DKIN and
                ' subCell_UKIN follows this category.
                main.intSIRTAX = intSIRTAX
                main.intTAXKUBN = intSIRTAX

                '単価計自動再計算
                Select Case main.intSIRTAX
                    ' Category 0 derives the S fields from the plain ones with fncGet税込額, 1
                    ' derives the plain fields from the S fields with fncGet税抜額, and 2 copies the
                    ' S fields across unchanged.
                    Case 0
                        main.decDKINS = fncGet税込額(main.decDKIN, gint端数処理, intBUMON, intDate)
                        main.decUKINS = fncGet税込額(main.decUKIN, gint端数処理, intBUMON, intDate)
                    Case 1
                        main.decDKIN = fncGet税抜額(main.decDKINS, gint端数処理, intBUMON, intDate)
                        main.decUKIN = fncGet税抜額(main.decUKINS, gint端数処理, intBUMON, intDate)
                    Case 2
                        '非課税
                        main.decDKIN = main.decDKINS
                        main.decUKIN = main.decUKINS
                    Case Else   '-1
                        '税区分データエラー
                        strMsg = "税区分データが不正です。  SIRTAX = " & main.intSIRTAX.ToString
                End Select
            End If
        Else
            '部門データなし
            strMsg = gstrMsg部門未登録
        End If

        ' With mblnChk_Cancel True the message is suppressed, but the result is still -1.
        If strMsg <> "" Then
            If mblnChk_Cancel = False Then
                MessageBox.Show(strMsg, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
            fncCell_ITEM = -1
        End If
    End Function

    '-- 単価計 --
    ' フォーカス  : フォーカス時呼び出し
    ' キャンセル  : チェックせず
    Public Sub subCell_DKIN(decDKINN As Decimal, ByRef main As clsSITZ.ClsSITZ.Data_M)
        Dim intDATE As Integer
        intDATE = fncCheck_CInt(txtSDate.Text)

        ' decDKINN is the entered unit price. Category 0 stores it in decDKIN and derives
        ' decDKINS, while 1 stores it in decDKINS and derives decDKIN.
        Select Case main.intTAXKUBN
            Case 0  '税込
                ' An unchanged value exits early, which also skips storing decDKINN at the end.
                If main.decDKIN = decDKINN Then
                    Exit Sub
                End If
                main.decDKIN = decDKINN
                main.decDKINS = fncGet税込額(main.decDKIN, gint端数処理, main.intBUMON, intDATE)

            Case 1  '税抜
                If main.decDKINS = decDKINN Then
                    Exit Sub
                End If

                main.decDKINS = decDKINN
                main.decDKIN = fncGet税抜額(main.decDKINS, gint端数処理, main.intBUMON, intDATE)

            Case 2 '非課税
                main.decDKINS = decDKINN
                main.decDKIN = decDKINN

            Case Else '税区分無し
                Dim strMSG1 As String
                strMSG1 = "税区分データが不正です。  TAXKUBN = " & main.intTAXKUBN.ToString
                MessageBox.Show(strMSG1, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Select
        ' Also reached for category 2 and after the invalid-category message, so the entered value
        ' is always kept in those cases.
        main.decDKINN = decDKINN
    End Sub

    '-- 売上単価 --
    Public Sub subCell_UKIN(decUKINN As Decimal, ByRef main As clsSITZ.ClsSITZ.Data_M)

        Dim decD掛 As Decimal
        Dim intDATE As Integer
        Dim decTmp As Decimal
        Dim dlgRes As DialogResult

        ' The rate text is a percentage, so 60 gives 0.6. Blank or non-numeric text counts as 0.
        decD掛 = fncCheck_CDec(txt掛率.Text) / 100
        '日付取得
        intDATE = fncCheck_CInt(txtSDate.Text)

        Select Case main.intTAXKUBN
            Case 0, 1   '税込、税抜
                ' Rewrites the price when it changed or when decUKINS is still 0. A zero decUKINS
                ' is filled silently; otherwise the recomputed figure replaces it only when the
                ' gap is 10 or more and the user agrees.
                If main.decUKIN <> decUKINN OrElse main.decUKINS = 0 Then
                    main.decUKIN = decUKINN
                    If main.decUKINS = 0 Then
                        main.decUKINS = fncGet税込額(main.decUKIN, gint端数処理, main.intBUMON, intDATE)
                    Else
                        decTmp = fncGet税込額(main.decUKIN, gint端数処理, main.intBUMON, intDATE)
                        ' For example, a stored 1100 against a recomputed 1080 differs by 20 and
                        ' asks, while 1095 differs by 5 and keeps 1100.
                        If Math.Abs(main.decUKINS - decTmp) >= 10 Then
                            dlgRes = MessageBox.Show("税込額を再計算しますか。", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                            If dlgRes = Windows.Forms.DialogResult.Yes Then
                                main.decUKINS = decTmp
                            End If
                        End If
                    End If
                End If


                ' For both categories the cost side is recomputed on every call from decUKIN times
                ' the rate. For example, 1000 at a rate of 60 gives decDKIN 600, and decDKINS is
                ' derived from that.
                main.decDKIN = main.decUKIN * decD掛
                main.decDKINS = fncGet税込額(main.decDKIN, gint端数処理, main.intBUMON, intDATE)

            Case 2  '非課税
                main.decUKINS = decUKINN
                main.decUKIN = decUKINN

                'ADD-START 2008.10.08
                main.decDKINS = decUKINN * decD掛
                ' Category 2 applies the rate to both cost fields with no tax conversion.
                main.decDKIN = decUKINN * decD掛
                'ADD-END   2008.10.08

            Case Else   '税区分無し
                Dim strMSG1 As String
                strMSG1 = "税区分データが不正です。  TAXKUBN = " & main.intTAXKUBN.ToString
                MessageBox.Show(strMSG1, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Select
    End Sub

    '-- 売上単価計 --
    'フォーカス   :フォーカス時呼び出し
    'キャンセル   :キャンセル時呼び出し
    Public Sub subCell_UKINS(decUKINN As Decimal, ByRef main As clsSITZ.ClsSITZ.Data_M)

        Dim decD掛 As Decimal

        Dim strMSG As String
        Dim intDATE As Integer
        Dim dlgRes As DialogResult
        Dim decTmp As Decimal

        decD掛 = fncCheck_CDec(txt掛率.Text) / 100
        '日付取得
        intDATE = fncCheck_CInt(txtSDate.Text)

        Select Case main.intTAXKUBN
            Case 0, 1   '税込、税抜
                ' Mirrors subCell_UKIN but works from the S field, deriving decUKIN with fncGet税抜額
                ' under the same 10-unit confirmation. For categories 0 and 1 the cost fields are
                ' left as they are.
                If main.decUKINS <> decUKINN OrElse main.decUKIN = 0 Then
                    main.decUKINS = decUKINN
                    If main.decUKIN = 0 Then
                        main.decUKIN = fncGet税抜額(main.decUKINS, gint端数処理, main.intBUMON, intDATE)
                    Else
                        decTmp = fncGet税抜額(main.decUKINS, gint端数処理, main.intBUMON, intDATE)
                        If Math.Abs(main.decUKIN - decTmp) >= 10 Then
                            dlgRes = MessageBox.Show("税抜額を再計算しますか。", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                            If dlgRes = Windows.Forms.DialogResult.Yes Then
                                main.decUKIN = decTmp
                            End If
                        End If
                    End If
                End If

            Case 2  '非課税
                main.decUKINS = decUKINN
                main.decUKIN = decUKINN

                'ADD-START 2008.10.08
                main.decDKINS = decUKINN * decD掛
                main.decDKIN = decUKINN * decD掛
                'ADD-END   2008.10.08

            Case Else   '税区分無し
                strMSG = "税区分データが不正です。  TAXKUBN = " & main.intTAXKUBN.ToString
                MessageBox.Show(strMSG, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Select
    End Sub

    '-- MRsGrid表示 --
    Private Sub subDisp_MrsGrid()
        Dim newRow As DataRow
        ' Refreshes each row's columns from its model, then marks the model as loaded and locks
        ' its item number and size.
        For Each rowMeisai In DataSource.AsEnumerable

            Dim data As DetailModel

            subDisp_MrsGrid(rowMeisai)

            data = DirectCast(rowMeisai(ColumnNameHelper.DetailModel), DetailModel)
            data.IsCalled = True
            ' After the loop this holds the intMGyo of the last row in table order.
            gintLastMGYO = data.Main.intMGyo 'UPD 2009.08.02 'UPD 2008.10.06
            EnableMRow(data, False)
        Next

        ' The grid is bound only after every row has been filled.
        mrsMeisai.DataSource = DataSource

        ' Delete mode gets no blank entry line.
        If genmMode = 処理Mode.削除 Then Return

        ' NewRow creates a row with the table's schema without adding it, so the entry line in
        ' DetailControl1 stays outside the grid until it is added elsewhere.
        newRow = DataSource.NewRow
        newRow(ColumnNameHelper.DetailModel) = New DetailModel()
        newRow(ColumnNameHelper.IsNew) = True
        DetailControl1.Row = newRow
    End Sub

    Public Function subDisp_MrsGrid(r As DataRow) As Integer
        Dim data = DirectCast(r(ColumnNameHelper.DetailModel), DetailModel)
        Dim main = data.Main

        r(ColumnNameHelper.HINBAN) = main.strHINBAN '品番
        r(ColumnNameHelper.BUMON) = main.intBUMON   '部門
        r(ColumnNameHelper.BUMON_NM) = main.strNAME   '部門名
        '日本語のカラー名も表示
        Dim strCOLOR_NM As String
        ' gblnColorNameType chooses between the stored color name and a code-plus-name looked up
        ' in gdtbColor.
        If gblnColorNameType Then
            r(ColumnNameHelper.COLOR) = main.strCOLONAME
        Else
            strCOLOR_NM = fncGetNM_MyTable(gdtbColor, main.intCOLONO)
            If strCOLOR_NM = "未登録" Then
                strCOLOR_NM = " "
            End If
            ' Code 5 with name X gives "   5: X". An unregistered color becomes " ", which Trim
            ' empties, giving "   5: ".
            r(ColumnNameHelper.COLOR) = main.intCOLONO.ToString.PadLeft(4) & ": " & strCOLOR_NM.Trim  'ADD 2014/04/06
        End If
        '
        r(ColumnNameHelper.SIZE) = main.intSIZEPAT   'サイズパターン
        r(ColumnNameHelper.UKINS) = main.decUKINS   '売上単価
        r(ColumnNameHelper.UKIN) = main.decUKIN   '売上単価

        'ADD-START 2009.07.29        'qty合計クリア
        main.decKOSU = 0
        'ADD-END 2009.07.29
        For Each i In SubGyoIndex()
            Dim cell = data(i)
            ' A slot with no size name (or, in number mode, a size number below 1) has both
            ' quantities forced to 0, so counts on unused sizes never reach the total.
            If (gblnSizeNameType) Then
                If String.IsNullOrWhiteSpace(cell.strSIZE_NM) Then
                    cell.decKOSU = 0
                    cell.decH_KOSU = 0
                End If
            Else
                If cell.intSIZENO < 1 Then
                    cell.decKOSU = 0
                    cell.decH_KOSU = 0
                End If
            End If

            r(ColumnNameHelper.SIZE_NM(i)) = cell.strSIZE_NM   'サイズ項目名
            r(ColumnNameHelper.SIZE_KOSU(i)) = cell.decKOSU  'サイズqty
            r(ColumnNameHelper.SIZE_HKOSU(i)) = cell.decH_KOSU  'サイズqty
            ' decKOSU was zeroed above, so the row quantity is rebuilt from the slots on each call
            ' rather than added to.
            main.decKOSU += cell.decKOSU  'qty計
        Next

        ' Stores the recomputed quantity back in the model; the remaining columns read the same
        ' main value.
        data.Main = main '最後に設定
        r(ColumnNameHelper.DKIN) = main.decDKINN
        ' The row total uses the entered unit price: 1200 × 3 gives 3600.
        r(ColumnNameHelper.DKEI) = main.decDKINN * main.decKOSU   '単価合計

        r(ColumnNameHelper.KOSU) = main.decKOSU    'qty計
        r(ColumnNameHelper.KISETU) = main.intKISETU
        r(ColumnNameHelper.TAG) = main.intLABELNO
    End Function

    Public Sub subTotal_Mrs(Optional blnDsp As Boolean = True)
        Dim decT数量 As Decimal
        Dim decT売上額 As Decimal
        Dim decT売上額K As Decimal
        Dim decUKEI As Decimal
        Dim decUKEIK As Decimal
        Dim decTAXKOMI As Decimal

        Dim decTmp As Decimal

        Dim decD売上額 As Decimal
        Dim decD売上額K As Decimal
        Dim decDKEIN As Decimal

        Dim decU売上額 As Decimal
        Dim decU売上額K As Decimal
        Dim decUKEIN As Decimal
        Dim intDate As Integer

        Dim decTAXKOMI1 As Decimal

        Dim decCalcTax As Decimal

        ' The tax date here comes from txtDDate, while the row pricing methods use txtSDate.
        intDate = fncCheck_CInt(txtDDate.Text)


        subClearT(gudtGoukei)   'ADD 2009.08.01
        ' The totals are cleared first, so with no DataSource gudtGoukei stays cleared while the
        ' labels keep their old text.
        If DataSource Is Nothing Then Return

        For Each rowMeisai In DataSource.AsEnumerable
            If CBool(rowMeisai(ColumnNameHelper.chkDelete)) Then
                Continue For
            End If
            Dim data = DirectCast(rowMeisai(ColumnNameHelper.DetailModel), DetailModel)
            Dim main = data.Main

            '単価計金額
            decD売上額 = main.decDKIN * main.decKOSU
            decD売上額K = main.decDKINS * main.decKOSU  '税込み
            decDKEIN = main.decDKINN * main.decKOSU  '入力単価

            '売上単価計
            decU売上額 = main.decUKIN * main.decKOSU
            decU売上額K = main.decUKINS * main.decKOSU
            decUKEIN = main.decUKINN * main.decKOSU

            '数量=qty数*入数
            decT数量 = decT数量 + main.decKOSU

            '単価計金額
            decT売上額 = decT売上額 + decD売上額
            decT売上額K = decT売上額K + decD売上額K
            decTAXKOMI = decTAXKOMI + decDKEIN
            '売上単価計金額
            decUKEI = decUKEI + decU売上額
            decUKEIK = decUKEIK + decU売上額K
            decTAXKOMI1 = decTAXKOMI1 + decUKEIN


            ' Plain-field amounts are grouped by category. Rows with any other category still
            ' count toward the overall sums but fall in no group.
            Select Case main.intTAXKUBN
                Case 0
                    gudtGoukei.decSZEI_TAISYO_D += decD売上額
                    gudtGoukei.decSZEI_TAISYO_U += decU売上額
                Case 1
                    gudtGoukei.decUZEI_TAISYO_D += decD売上額
                    gudtGoukei.decUZEI_TAISYO_U += decU売上額
                Case 2
                    gudtGoukei.decHZEI_TAISYO_D += decD売上額
                    gudtGoukei.decHZEI_TAISYO_U += decU売上額
            End Select
        Next

        ' Tax is computed once on the whole category-0 group rather than per row: the fncGet税込額
        ' result minus the group sum. It is forced to 0 unless gintTAXKUBN is 1.
        decTmp = fncGet税込額(gudtGoukei.decSZEI_TAISYO_D, gintTAXCOMP, 0, intDate)
        decCalcTax = decTmp - gudtGoukei.decSZEI_TAISYO_D
        If gintTAXKUBN <> 1 Then decCalcTax = 0

        If blnDsp Then
            With Me
                If gbln数量少数桁 Then
                    .lblTkosu.Text = Format(decT数量, "#,##0.00")
                Else
                    .lblTkosu.Text = Format(decT数量, "#,##0")
                End If
                .lblTDkei.Text = Format(decTAXKOMI, "#,##0")   '単価計

                .lblTUkei.Text = Format(decTAXKOMI1, "#,##0")   '売上単価計
                ' txtTAX is overwritten only when the computed tax changes, so a typed tax
                ' survives recalculations that leave the computed value the same. mdecOldTax is
                ' updated even when nothing is displayed.
                If mdecOldTax <> decCalcTax Then
                    .txtTAX.Text = Format(decCalcTax, "#,##0")
                End If
            End With
        End If
        mdecOldTax = decCalcTax

        gudtGoukei.lngTANTO = fncCheck_CLng(txtTanto.Text)
        gudtGoukei.decTKOSU = decT数量
        gudtGoukei.decTDKEI = decT売上額
        gudtGoukei.decTDKEIS = decT売上額K
        gudtGoukei.decTDKEIN = decTAXKOMI
        gudtGoukei.decTUKEI = decUKEI
        gudtGoukei.decTUKEIS = decUKEIK
        gudtGoukei.decTUKEIN = decTAXKOMI1
        gudtGoukei.decNEBIKI = 0
        gudtGoukei.decSORYO = 0
        ' The stored tax is read back from the text box, so a manually entered amount takes
        ' precedence over decCalcTax.
        gudtGoukei.decTAXKIN = fncCheck_CLng(txtTAX.Text)
        ' The K totals copy the D totals here, as discount and shipping are fixed at 0.
        gudtGoukei.decTKKEI = gudtGoukei.decTDKEI
        gudtGoukei.decTKKEIS = gudtGoukei.decTDKEIS
        gudtGoukei.decTKKEIN = gudtGoukei.decTDKEIN
        gudtGoukei.decSZEI_TAISYO_K = gudtGoukei.decSZEI_TAISYO_D
        gudtGoukei.decTPKEIN = 0

        gudtGoukei.decTAXKKIN = gudtGoukei.decTAXKIN

        ' subTotal_ALL reads lblTDkei and txtTAX, which are refreshed above only when blnDsp is
        ' True.
        subTotal_ALL()

        ' The after-entry rate is the unit total as a percentage of the sales-price total; for
        ' example, 6000 against 10000 shows 60.00. A zero sales total leaves the box unchanged,
        ' avoiding division by zero.
        If decTAXKOMI1 <> 0 Then
            '入力後掛率表示
            txt入力後掛率.Text = (decTAXKOMI * 100 / decTAXKOMI1).ToString("00.00")
        End If
    End Sub

    Private Sub subTotal_ALL()
        Dim intTAX As Integer
        Dim intTDkei As Integer
        Dim intGoukei As Integer

        intTDkei = 0
        intTAX = 0
        'ADD START 2010/03/02 金額が表示されていない時は0を設定
        With Me
            ' Blank boxes are set to "0" so they display a number. The sum is taken from the
            ' displayed text, not from gudtGoukei.
            If .lblTDkei.Text = "" Then .lblTDkei.Text = "0"
            If .txtTAX.Text = "" Then .txtTAX.Text = "0"
            intTDkei = fncCheck_CInt(.lblTDkei.Text)
            intTAX = fncCheck_CInt(.txtTAX.Text)

            intGoukei = intTDkei + intTAX
            ' In new mode the grand total box is refreshed only when gblnUse is True, but mint総合計額
            ' is always updated.
            If gblnUse Or genmMode <> 処理Mode.新規 Then   'UPD 2010/03/21
                .txtGoukei.Text = Format(intGoukei, "#,##0")    '総合計
            End If
        End With
        mint総合計額 = intGoukei
    End Sub

    '--- 2007.10.03    ADD ---↓

    Private Sub sub表示_合計項目(ByVal mudtT As clsSITZ.ClsSITZ.Data_T)
        Dim decGK As Decimal

        ' Adds shipping and subtracts discount, whereas subTotal_ALL adds only tax. The two agree
        ' after subTotal_Mrs because it sets both of those to 0.
        decGK = mudtT.decTDKEIN + mudtT.decTAXKIN + mudtT.decSORYO - mudtT.decNEBIKI  '総合計

        'データ再表示の時もテキスト入力風に入力可能にしたいためテキストボックスで表示
        With Me
            If gbln数量少数桁 Then
                .lblTkosu.Text = Format(mudtT.decTKOSU, "#,##0.00")
            Else
                .lblTkosu.Text = Format(mudtT.decTKOSU, "#,##0")
            End If
            .lblTDkei.Text = Format(mudtT.decTDKEIN, "#,##0")       '単価計
            .lblTUkei.Text = Format(mudtT.decTUKEIN, "#,##0")       '売上単価計
            .txtGoukei.Text = Format(decGK, "#,##0")
            .txtTAX.Text = Format(mudtT.decTAXKIN, "#,##0")         '消費税額
        End With

    End Sub

End Class

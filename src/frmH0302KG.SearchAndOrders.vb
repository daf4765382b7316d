' Loads an existing purchase slip or an order slip into this entry form and its detail grid, and
' wraps the modal lookup dialogs used to pick slips and master codes. The slip-lookup dialog does
' one of two things. In edit and delete modes it fills the key of the shared object gobjSITZ. In
' new mode it returns an order number and a processing date, which fncGet_1発注伝票 uses to read the
' order into gobjHACY. subDisp_1発注伝票 then turns that order into grid rows through
' fncToMeisaiFromObjHacy. Both display routines replace DataSource with a fresh table, fill the
' header from the first detail line (index 1) and lock the key fields.
Partial Public Class frmH0302KG
    Inherits System.Windows.Forms.Form

    '   XML テンプレート取得用の構造体
    Public Structure XmlData
        ''' <summary>
        ''' Every member is a plain string holding the text of one template item; the structure has
        ''' no behaviour of its own.
        ''' </summary>
        Public Xml名称 As String
        Public XmlTitle As String
        Public XmlMyPrinter As String

        Public Xml区分 As String
        Public Xml委託仕入 As String
        Public Xml伝票印刷 As String
        Public Xml店舗 As String
        Public Xml仕入先 As String
        Public Xmlブランド As String
        Public Xml備考 As String

        Public Xml担当者 As String
        Public Xml掛率 As String
        Public Xml処理日付 As String
        Public Xml伝票日付 As String
        Public Xml伝票番号 As String
        Public Xml発注伝番 As String

    End Structure

#Region "画面表示"
    ''' <summary>
    ''' 画面表示_1仕入伝票
    ''' </summary>
    ''' <remarks>
    ''' 1仕入伝票を、画面に表示する
    ''' </remarks>
    Private Sub sub表示_1仕入伝票()

        ' Expects gobjSITZ to be loaded already under the key set by fnc検索_FrmDENP_GET, since
        ' every value shown here is read from it.
        Dim strMSG As String = ""

        ' 初期化
        Me.DataSource = Me.CreateDataTable()
        ' 1仕入伝票をデータテーブルに格納
        gintReadMax = gobjSITZ.mintM_Raed_Max
        ' The grid is rebuilt from scratch, so the returned count is the number of detail rows.
        ' Zero means the slip has no lines this form can show, and the routine stops before
        ' touching any header control.
        Dim count As Integer = fncToMeisaiFromObjSITZ(gobjSITZ, Me.DataSource)
        If count < 1 Then
            strMSG = " この仕入伝票入力で登録されたデータではありません。 処理を中止します。"
            MessageBox.Show(strMSG, "確認",
                                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        With Me
            ' The integer flags convert to Boolean, so any nonzero value checks the box.
            .chkItaku.Checked = gobjSITZ.mudtT.intITAK
            .chkPrint.Checked = gobjSITZ.mudtT.intDENPR
            .txtBiko.Text = gobjSITZ.mudtT.strMEMO

            ' The "0000/00/00" format inserts slashes into an eight-digit yyyyMMdd number, giving
            ' yyyy/MM/dd.
            .txtSDate.Text = Format(gobjSITZ.mudtKey.intS_DATE, "0000/00/00")
            .txtDDate.Text = Format(gobjSITZ.mudtKey.intDDATE, "0000/00/00")

            '   担当者
            .txtTanto.Text = gobjSITZ.mudtM(1).lngTANTO.ToString
            .lblTantoNM.Text = fncGetNM_MyTable(gdtbTANTO, gobjSITZ.mudtM(1).lngTANTO)
            ' The lookup's "未登録" result is highlighted in red so an unknown code stands out.
            If Me.lblTantoNM.Text = "未登録" Then
                Me.lblTantoNM.BackColor = Color.Red
            End If

            '   仕入先
            .txtSiire.Text = gobjSITZ.mudtKey.intSIIRE.ToString
            ' fncGetSiireInfo returns False when the supplier cannot be found. Only then is the
            ' name label forced to "未登録" and marked red.
            If fncGetSiireInfo(gobjSITZ.mudtKey.intSIIRE) = False Then
                Me.lblSiireNM.Text = "未登録"
                Me.lblSiireNM.BackColor = Color.Red
            End If
            .txtBland.Text = gobjSITZ.mudtM(1).intMAKER.ToString
            .lblBlandNM.Text = fncGetNM_MyTable(gdtbMAKER, gobjSITZ.mudtM(1).intMAKER)
        End With
        ' カーソル移動可・不可
        subDisp_MrsGrid()

        ' 合計項目を表示する
        Call sub表示_合計項目(gobjSITZ.mudtT)
        ' The False argument is passed here, while the order display passes True.
        Call subTotal_Mrs(False)
        ' The key fields of an existing slip are locked so the slip cannot be moved to another
        ' type, store, supplier or processing date while it is edited or deleted.
        With Me
            .cboKUBUN.Enabled = False
            .txtTenpo.Enabled = False : .cboTenpo.Enabled = False
            .txtSiire.Enabled = False : .cboSiire.Enabled = False
            .txtSDate.Enabled = False
            .txtBland.Enabled = False : .cboBland.Enabled = False
            .chkItaku.Enabled = False
        End With

        Call sub処理区分Fkey設定(genmMode)

        Me.lblTDkei.ForeColor = Color.Black
        Me.lblTDkei.Refresh()

        ' In edit mode focus goes straight to the detail grid. In delete mode the remaining key
        ' fields are also locked and focus moves to the F12 key, so the only action left is
        ' confirming the deletion.
        If genmMode = 処理Mode.変更 Then
            Me.DetailControl1.Focus()
        ElseIf genmMode = 処理Mode.削除 Then

            Me.txtDDate.Enabled = False
            Me.txtDenp.Enabled = False

            CntFP.mcntFPstrMsg = " F12実行で、この伝票を削除します。"
            CntFP.cntsubFP_Disp(5)
            CntFP.cntsubFP_Focus(F12_実行)
        End If

    End Sub
#End Region

#Region "検索 BY 伝票呼出画面"
    '''============================================================================
    ''' <summary>
    ''' 検索_FrmDENP_GET
    ''' </summary>
    ''' <param name="genmMode">[in ]処理Mode</param>
    ''' <returns>True:検索呼出成功</returns>
    ''' <remarks></remarks>
    '''============================================================================
    Private Function fnc検索_FrmDENP_GET( _
                                        ByVal genmMode As 処理Mode, _
                                        ByRef intS_DATE As Integer _
                                        ) As Boolean

        ' Stays False when the dialog is cancelled; the result turns True only after the dialog's
        ' out flag is set and its values are copied.
        fnc検索_FrmDENP_GET = False        ' 初期値セット

        '   F4 検索
        ' F4　検索処理:変更・削除時の初期処理
        ' [処理名]   仕入伝票
        Dim intKUBN As Integer

        ' Maps the combo index to the stored type code. Indexes 0 and 1 give 1 and 2; index 2
        ' gives 3+8=11 and index 3 gives 12. The reverse mapping after the dialog undoes this, so
        ' 11 gives 11-9=2.
        intKUBN = cboKUBUN.SelectedIndex + 1
        If intKUBN > 2 Then
            intKUBN = intKUBN + 8
        End If
        With mobjDENP_Get
            .mcnnMate = gobjCommDB.mcnnMate
            .gintInMode = 1
            ' The genmMode parameter shadows the form's field of the same name inside this
            ' function. The dialog number it selects depends only on whether the mode is new.
            .gintInDenpNo = IIf(genmMode = 処理Mode.新規, 33, 37)
            .gintInIKaisya = gintIni会社
            .gintIn区分 = intKUBN
            ' Date, person and slip-number conditions are cleared, so the dialog is opened
            ' filtered only by company, type, store and supplier as typed.
            .gintIn処理日付 = Nothing
            .gintIn伝票日付 = Nothing
            .gintIn店舗 = fncCheck_CInt(txtTenpo.Text)
            .glngIn担当者 = Nothing
            .gintIn伝票番号 = Nothing
            .gintIn仕入先 = fncCheck_CInt(txtSiire.Text)
        End With
        mobjDENP_Get.ShowDialog()
        Me.Refresh()

        If mobjDENP_Get.gblnOutFlag = True Then
            With mobjDENP_Get
                cboKUBUN.SelectedIndex = If(.gintOut区分 > 2, .gintOut区分 - 9, .gintOut区分 - 1)
                Me.txtTenpo.Text = .gintOut店舗.ToString
                Me.txtSiire.Text = .gintOut仕入先.ToString
                ' New mode needs only the order to copy from: its number goes to txtH_Denp and its
                ' processing date goes back through the ByRef intS_DATE. Edit and delete modes
                ' instead set the full key of gobjSITZ, so the later read can find exactly this
                ' slip, sequence number included.
                If genmMode = 処理Mode.新規 Then
                    '新規の場合は、処理日付と発注伝番をセット
                    Me.txtH_Denp.Text = .gintOut伝票番号.ToString
                    intS_DATE = .gintOut処理日付
                Else
                    Me.txtDenp.Text = .gintOut伝票番号.ToString
                    Me.txtSDate.Text = Format(.gintOut処理日付, "0000/00/00")
                    Me.txtDDate.Text = Format(.gintOut伝票日付, "0000/00/00")

                    gobjSITZ.mintKaisya = gintIni会社 ' INSERT UPDATE用
                    ' キーセット
                    gobjSITZ.mudtKey.intKAISYA = gintIni会社
                    gobjSITZ.mudtKey.intS_DATE = .gintOut処理日付
                    gobjSITZ.mudtKey.intTENPO = .gintOut店舗
                    gobjSITZ.mudtKey.intKUBN = .gintOut区分
                    gobjSITZ.mudtKey.intSIIRE = .gintOut仕入先
                    gobjSITZ.mudtKey.intDDATE = .gintOut伝票日付
                    gobjSITZ.mudtKey.intDENP = .gintOut伝票番号
                    gobjSITZ.mudtKey.intSEQ = .gintOut連番
                End If
            End With
            fnc検索_FrmDENP_GET = True
        End If

    End Function
#End Region

#Region "検索 By FrmMT2_SYOHN_GET"
#End Region

#Region "検索 且つ myTableへTextBoxテキストセット"
    ''' <summary>
    ''' 検索ByMasterGet
    ''' </summary>
    ''' <param name="intMaster">[in ]マスターNo</param>
    ''' <param name="lblNM">[out]表示したKey等の名称ラベルコントロール</param>
    ''' <returns>検索Keyを返す</returns>
    ''' <remarks></remarks>
    Private Function fnc検索ByMasterGet(ByVal intMaster As Integer,
                                Optional ByVal lblNM As Label = Nothing) As Long
        ' -1 is returned when the dialog is cancelled, so callers can tell a cancel from a
        ' selected code.
        fnc検索ByMasterGet = -1

        ' フォームパラメータセット
        With gFrmMs_Get
            ' Both condition ranges are reset first because gFrmMs_Get is a shared instance and
            ' would otherwise keep the conditions of the previous call.
            .mblnInCond1_Flag = False : .mstrInCond1_Name = "" : .mlngInCond1_From = Nothing : .mlngInCond1_To = Nothing
            .mblnInCond2_Flag = False : .mstrInCond2_Name = "" : .mlngInCond2_From = Nothing : .mlngInCond2_To = Nothing

            ' フォームパラメータセット
            If intMaster < 0 Then
                .mintInMaster = (intMaster * -1)
            Else
                .mintInMaster = intMaster
            End If
            .mintInKaisya = gintIni会社

            Select Case .mintInMaster
                Case 003
                    ' ・条件FROM〜TO
                    .mblnInCond1_Flag = True : .mstrInCond1_Name = "店舗:" : .mlngInCond1_From = 0 : .mlngInCond1_To = 999
                Case 005
                    .mblnInCond1_Flag = True : .mstrInCond1_Name = "分類:" : .mlngInCond1_From = 0 : .mlngInCond1_To = 9999

                Case 008
                    .mblnInCond1_Flag = True : .mstrInCond1_Name = "仕入先:" : .mlngInCond1_From = 1 : .mlngInCond1_To = 999999

                ' Codes 131, 133 and 138 all open master 13, with sub-numbers 0, 3 and 8. Only 131
                ' also limits the first condition to 100–199. Its Cond1 flag stays False, so the
                ' dialog height is not changed.
                Case 131
                    .mintInMaster = 013
                    .mintInMasterSub = 0
                    .mlngInCond1_From = 100 : .mlngInCond1_To = 199

                    .mlngInCond2_From = 0 : .mlngInCond2_To = 0

                Case 133
                    .mintInMaster = 013
                    .mintInMasterSub = 3

                Case 138
                    .mintInMaster = 013
                    .mintInMasterSub = 8                    ' 納品場所
            End Select

            ' ********************************************
            ' *  FORM 画面中央に表示 縦サイズ設定（デフォルト高さ）
            ' ********************************************
            If .mblnInCond1_Flag = True Then
                .Height = 500
                If .mblnInCond2_Flag = True Then
                    .Height = 525
                End If
            End If
        End With

        ' Add 02.11.07 ｷｬﾝｾﾙ時のフォーカス移動なしﾌﾗｸﾞ
        mblnChk_Cancel = True
        gFrmMs_Get.ShowDialog()
        mblnChk_Cancel = False

        With gFrmMs_Get
            If .mblnOutFlag = True Then
                ' The switch is on the original, possibly negative number, not the remapped one.
                ' For 5, 133, 136 and 138 focus stays where it is; every other master moves focus
                ' to the next control.
                Select Case intMaster
                    Case -014
                        CntHP.mcntHP_NAME(8) = .mlngOutCD.ToString
                        Call subTANTO_Get(True)
                    Case 005, 133, 136, 138
                    Case Else
                        Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                End Select

                fnc検索ByMasterGet = .mlngOutCD
                ' 20081020　分類
                If lblNM Is Nothing = False Then
                    lblNM.Text = .mstrOutNM.TrimEnd
                End If
            End If
        End With
    End Function
#End Region

#Region "１伝票番号に対する伝票件数を返します"
    ''' <summary>
    ''' １伝票番号に対する伝票件数を返します
    ''' </summary>
    ''' <param name="blnFullKey">フルキーセットの場合True </param>
    ''' <returns>伝票件数</returns>
    ''' <remarks></remarks>
    Private Function fncGetDenpCount(ByVal blnFullKey As Boolean) As Integer
        ' Uses the same combo-to-type mapping as the slip lookup, e.g. index 3 gives 12.
        Dim intKUBN As Integer = cboKUBUN.SelectedIndex + 1
        Dim intDDATE As Integer = fncCheck_CInt(txtDDate.Text)
        If intKUBN > 2 Then intKUBN = intKUBN + 8

        '   伝票検索キーセット
        gobjSITZ.mintKaisya = gintIni会社 ' INSERT UPDATE用

        With gobjSITZ.mudtKey
            ' KAISYA
            .intKAISYA = gintIni会社
            ' 処理日付
            .intS_DATE = Nothing
            .intTENPO = fncCheck_CInt(txtTenpo.Text)
            .intKUBN = intKUBN
            .intSIIRE = fncCheck_CInt(txtSiire.Text)

            ' 伝票日付
            .intDDATE = IIf(blnFullKey, intDDATE, 0)
            .intDENP = fncCheck_CInt(txtDenp.Text)
        End With
        ' Besides returning the count, the call updates the read-count field of gobjSITZ, per the
        ' existing comment. Callers therefore depend on this side effect.
        fncGetDenpCount = gobjSITZ.FncSITZ_Check_SEQ() ' 検索mintM_Raed_Maxセット

    End Function

    ''' <summary>
    ''' 発注伝票をデータテーブルにセットし、仕入先情報を表示（SELECT I/F 初期化）
    ''' </summary>
    ''' <param name="intS_DATE">処理日付（検索キー）</param>
    ''' <remarks></remarks>
    Private Function fncGet_1発注伝票(ByVal intS_DATE As Integer) As Boolean
        Dim strMSG As String = ""
        fncGet_1発注伝票 = False

        Dim intTENPO As Integer = fncCheck_CInt(txtTenpo.Text)
        Dim intSIIRE As Integer = fncCheck_CInt(txtSiire.Text)

        gobjHACY.mintKaisya = gintIni会社 ' INSERT UPDATE用
        ' キーセット
        With gobjHACY.mudtKey
            .intKAISYA = gintIni会社
            .intS_DATE = intS_DATE       ' 処理日付
            ' A processing date of 0 means it was not picked from the lookup. In that case store
            ' and supplier are zeroed too, so the order is searched by its number alone, and the
            ' duplicate check below is needed.
            .intTENPO = IIf(intS_DATE = Nothing, 0, intTENPO)
            ' Only order slips of type 1 are read, whatever type is selected on screen.
            .intKUBN = 1                        '' キーセット時は、発注_発注伝票区分に限定する
            .intSIIRE = IIf(intS_DATE = Nothing, 0, intSIIRE)
            .intDENP = fncCheck_CInt(txtH_Denp.Text)      ' 発注伝票番号
        End With
        ' 発注データ・明細データをオブジェクトに格納
        fncGet_1発注伝票 = gobjHACY.FncHACYU_DATA_Get(0)
        ' When the read itself fails, False is returned without any message; the checks below run
        ' only after a successful read.
        If fncGet_1発注伝票 = True Then
            ' 同じ発注伝票番号を確認
            If intS_DATE = Nothing Then
                '   同一発注伝票番号が複数あることのチェック
                If Me.fncCheck同一発注日(gobjHACY) = False Then
                    strMSG = "この発注伝票番号は複数あります。" & vbCrLf & _
                            "    検索で選択して下さい。"
                    MessageBox.Show(strMSG, "確認", _
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return False
                End If
            End If
            ' 発注伝票データの存在チェック
            If gobjHACY.mintM_Raed_Max <= Nothing Then
                strMSG = "この発注伝票はありません。" & vbCrLf & _
                    "    処理を中止します"
                MessageBox.Show(strMSG, "確認", _
                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If
        End If

    End Function

    ''' <summary>
    ''' 1発注伝票を、画面に表示する
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub subDisp_1発注伝票()
        Dim count As Integer
        Dim strMSG As String = ""

        ' 初期化
        Me.DataSource = Me.CreateDataTable()

        gintReadMax = gobjHACY.mintM_Raed_Max
        ' Each projected item carries one detail line, its line-group number as the grouping
        ' value, and the common order key, so the converter can build one grid row per group.
        Dim objHacyu = _
            From datM In gobjHACY.mudtM _
            Select New Hacyu With {.Grup = datM.intMGYO, .M = datM, .K = gobjHACY.mudtKey}

        '   発注伝票をデータテーブルに格納
        count = Me.fncToMeisaiFromObjHacy(objHacyu, Me.DataSource)
        If count < 1 Then
            strMSG = " この仕入伝票入力で登録されたデータではありません。 処理を中止します。"
            MessageBox.Show(strMSG, "確認", _
                                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ''' ************************************************************************************************** '''


        If fncGetSiireInfo(gobjHACY.mudtKey.intSIIRE) = False Then
            strMSG = "仕入先情報 なし"
            MessageBox.Show(strMSG, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.lblSiireNM.Text = "未登録"
            Me.lblSiireNM.BackColor = Color.Red
        End If

        With Me
            .chkItaku.Checked = gobjHACY.mudtM(1).intITAK
            .txtTenpo.Text = gobjHACY.mudtKey.intTENPO.ToString
            .lblTenpoNM.Text = fncGetNM_MyTable(gdtbTENPO, fncCheck_CInt(txtTenpo.Text))

            '   担当者
            .lblTantoNM.Text = fncGetNM_MyTable(gdtbTANTO, gobjHACY.mudtM(1).lngTANTO)
            .txtTanto.Text = gobjHACY.mudtM(1).lngTANTO.ToString
            .txtH_Denp.Text = gobjHACY.mudtKey.intDENP.ToString
            .txtSiire.Text = gobjHACY.mudtKey.intSIIRE.ToString
            .txtBiko.Text = gobjHACY.mudtM(1).strMEMO1
            .txtBland.Text = gobjHACY.mudtM(1).intMAKER.ToString
            .lblBlandNM.Text = fncGetNM_MyTable(gdtbMAKER, gobjHACY.mudtM(1).intMAKER)
        End With
        ' カーソル移動可・不可
        subDisp_MrsGrid()

        '   合計項目をセット
        Call subTotal_Mrs(True)
        Call sub処理区分Fkey設定(genmMode)

        ' Order-derived fields are locked so the copied order cannot be exchanged. Focus goes to
        ' the processing date, which the new slip still needs.
        With Me
            .cboKUBUN.Enabled = False
            .txtH_Denp.Enabled = False
            .txtTenpo.Enabled = False
            .cboTenpo.Enabled = False
            .txtSiire.Enabled = False
            .cboSiire.Enabled = False
            .txtBland.Enabled = False
            .cboBland.Enabled = False
            .chkItaku.Enabled = False
        End With
        Me.txtSDate.Focus()

    End Sub

#Region "発注数量計=2の時は、最初の発注データは１行表示"
    ''' <summary>
    ''' 発注数量計=2の時は、未利用同一発注データであること
    ''' </summary>
    ''' <param name="objHacyDenp"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function fncCheck同一発注日(ByVal objHacyDenp As clsHACY.ClsHACY) As Boolean
        fncCheck同一発注日 = False

        ' The line count from the earlier read is captured before the count query below runs.
        Dim intHACY_M_CNT As Integer = objHacyDenp.mintM_Raed_Max

        gobjHACY.mintKaisya = gintIni会社 ' INSERT UPDATE用
        ' キーセット
        With gobjHACY.mudtKey
            .intKAISYA = gintIni会社
            .intS_DATE = objHacyDenp.mudtKey.intS_DATE      ' 処理日付
            .intTENPO = objHacyDenp.mudtKey.intTENPO
            .intKUBN = 1                        '' キーセット時は、発注_発注伝票区分に限定する
            .intSIIRE = objHacyDenp.mudtKey.intSIIRE
            .intDENP = objHacyDenp.mudtKey.intDENP     ' 発注伝票番号
        End With
        '   発注伝票の件数取得
        Dim intResultCount As Integer = gobjHACY.FncHACYU_Check(False)
        ' True only when both counts match. For example, if 6 lines were read by number but the
        ' full key finds 4, the number belongs to more than one slip.
        If intHACY_M_CNT = intResultCount Then fncCheck同一発注日 = True
    End Function
#End Region

    ''' <summary>
    ''' 発注伝票ヘッダーオブジェクトをデータセットのDataTableにセットします
    ''' </summary>
    ''' <param name="objHACY">[in]発注伝票オブジェクト</param>
    ''' <param name="dt">[i/o]データソース（DataTable) </param>
    ''' <returns>セットした行数</returns>
    ''' <remarks></remarks>
    Private Function fncToMeisaiFromObjHacy(ByVal objHACY As IEnumerable(Of Hacyu), ByVal dt As DataTable) As Integer
        ' Key　ケースで分ける
        Dim CntRow As Integer = 0

        ' Element 0 is skipped because detail lines are addressed from index 1, as mudtM(1)
        ' elsewhere shows. Lines sharing a group number become one grid row, built from the
        ' group's first line.
        For Each hg As IGrouping(Of Long, Hacyu) In objHACY.Skip(1).GroupBy(Function(h) h.Grup)
            Dim meis As New DetailModel()

            Dim Key = hg.First.K
            Dim m = hg.First.M

            ' Only groups whose first size pattern is 700 or more produce a row; the others are
            ' dropped. The pattern is stored with 700 removed, so 703 becomes 3.
            Select Case m.intSIZEPAT - 700
                Case Is >= 0
                    ' Rows are numbered 1, 2, 3 in the order the groups appear.
                    CntRow += 1
                    m.intLine = CntRow
                    m.intSIZEPAT -= 700

                    Dim mt As New clsSITZ.ClsSITZ.Data_M
                    mt.intBGYO = 0
                    mt.lngTANTO = m.lngTANTO
                    mt.intMAKER = m.intMAKER
                    mt.intBUMON = m.intBUMON

                    mt.lngJAN = 0
                    mt.intTOKUBAI = m.intTOKUBAI
                    mt.intHAHOU = m.intHAHOU
                    mt.intITAK = m.intITAK
                    mt.intTAXKUBN = m.intTAXKUBN

                    ' The quantity is cleared here, so the amounts computed from it next start
                    ' without the ordered quantity. Ordered quantities are kept per size slot in
                    ' the loop below.
                    mt.decKOSU = Nothing
                    mt.decDKIN = m.decDKIN '売単価 
                    mt.decDKINS = m.decDKINS '1.05の売単価 税抜きの為、ある場合は横引する際変換する
                    mt.decUKIN = m.decUKIN ' 売上額
                    mt.decUKINS = m.decUKINS ' 売上額１.05
                    mt.decDKEI = mt.decDKIN * mt.decKOSU '売上額
                    mt.decDKEIS = mt.decDKINS * mt.decKOSU   '売上額１.05
                    mt.decDKEIN = mt.decDKINN * mt.decKOSU   '売上額
                    mt.decUKEI = mt.decUKIN * mt.decKOSU    '売上額１.05
                    mt.decUKEIS = mt.decUKINS * mt.decKOSU    '売上額１.05
                    mt.decUKEIN = mt.decUKINN * mt.decKOSU    '売上額１.05
                    mt.intZKOSIN = 0
                    mt.strHINBAN = m.strHINBAN
                    mt.intCOLONO = m.intCOLONO
                    mt.intSIZENO = m.intSIZENO
                    mt.intKISETU = m.intKISETU

                    mt.decKKEI = mt.decDKEI     ' INにて13-1-1.仕入計を再計算
                    mt.decKKEIS = mt.decDKEIS   ' INにて13-1-1.仕入計（税抜）を再計算
                    ' Tax type 0 copies the plain price fields into the N fields, and type 1
                    ' copies the S fields. Any other type sets only decKKEIN, from decKKEI.
                    If mt.intTAXKUBN = 0 Then
                        mt.decDKINN = mt.decDKIN
                        mt.decUKINN = mt.decUKIN
                        mt.decKKEIN = mt.decKKEI
                    ElseIf mt.intTAXKUBN = 1 Then
                        mt.decDKINN = mt.decDKINS
                        mt.decUKINN = mt.decUKINS
                        mt.decKKEIN = mt.decKKEIS

                    Else
                        mt.decKKEIN = mt.decKKEI
                    End If
                    mt.decPKEIN = Nothing
                    mt.intNDATE = m.intNDATE
                    ' 発注_発注データ
                    mt.intHSDate = Key.intS_DATE
                    mt.intHDenp = Key.intDENP
                    mt.intHGyo = 0
                    mt.intMGyo = m.intMGYO
                    mt.strCOLONAME = m.strCOLONAME
                    mt.strSIZENAME = m.strSIZENAME
                    mt.intSIZEPAT = m.intSIZEPAT
                    mt.intHTenpo = Key.intTENPO
                    mt.intHSiire = Key.intSIIRE

                    mt.intHSIDate = m.intSIDATE
                    mt.intHSIKosu = m.decSIKOSU
                    mt.intHSIDenp = m.intSIDENP
                    mt.intHSIENDDate = m.intSIENDDATE
                    mt.intSIENDDATE = m.intSIENDDATE

                    mt.intNDATE1 = m.intNDATE1
                    ' 2014/01/16 原価
                    mt.intGENKA = m.intGENKA
                    mt.intPRES = m.intPRES

                    mt.intLABELNO = m.intLABELNO
                    ' A positive label number marks the line with intHINKUBN2 = -1.
                    If mt.intLABELNO > 0 Then
                        mt.intHINKUBN2 = -1 ' 登録済み（STSAi)
                    End If


                    mt.intchkDelete = 0         ' 削除チェック
                    mt.intSIRTAX = mt.intTAXKUBN

                    ' 商品情報にセット
                    gobjSYOHN.mintKaisya = gintIni会社
                    gobjSYOHN.mintTenpo = Key.intTENPO
                    gobjSYOHN.mlngCd = m.lngJAN


                    mt.strNAME = If(gobjSYOHN.fncSyohn_Check_NoDelete(), gobjSYOHN.mstrSyohn_Name,
                                 fncGetNM_MyTable(gdtbBUMON, m.intBUMON))

                    meis.Main = mt
                    ' RefreshSizes runs after Main is assigned, so the size slots filled below
                    ' match this row's size pattern.
                    meis.RefreshSizes()

                    '   sz及びDB.intMPOS位置にセット(一旦初期サイズへ）
                    For Each hacyItem As Hacyu In hg
                        Dim m2 = hacyItem.M
                        m2.intSIZEPAT -= 700
                        Dim M2Pos = m2.intMPOS
                        ' Only positions 1 to 10 map to a size slot. Lines with any other position
                        ' are skipped silently.
                        If 0 < M2Pos AndAlso M2Pos <= 10 Then
                            With meis(M2Pos)
                                .lngJAN = 0
                                .intGYO = 0                         ' 行ではなくKEY
                                .intCOLONO = m2.intCOLONO
                                .decKOSU = m2.decKOSU
                                .intSIENDDATE = m2.intSIENDDATE
                                .intHDATE = 0
                                .decNowSIIRE = m2.decSIKOSU
                                .intSIDATE = m2.intSIDATE
                                .decSIKOSU = m2.decSIKOSU
                                .intSIDENP = m2.intSIDENP
                                ' The order line number and ordered quantity are stored with the
                                ' slot, next to the purchase fields copied from the order.
                                .intH_Gyo = m2.intGYO
                                .decH_KOSU = m2.decKOSU

                                .intSIZEPAT = m2.intSIZEPAT
                                .intMPOS = M2Pos
                            End With
                        End If
                    Next
                    Dim newRow As DataRow = dt.NewRow
                    newRow(ColumnNameHelper.DetailModel) = meis
                    dt.Rows.Add(newRow)
            End Select

        Next hg
        ' The table is created empty by the caller, so its row count equals the number of rows
        ' added here.
        Return dt.Rows.Count
    End Function


#End Region

End Class

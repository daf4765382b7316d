' Moves purchase slip data in both directions between the ClsSITZ record object (gobjSITZ, with
' its key in mudtKey and its lines in mudtM) and the grid's DataTable, where each row holds one
' DetailModel with a Main line and up to ten size slots. Loading groups record lines by slip line
' number into grid rows and fills in names, tag data and previous amounts. Saving flattens each
' used slot back into a Data_M, resolves its JAN code, links it to order data through gobjHACY,
' and replaces gobjSITZ.mudtM only after every line succeeds. Both directions keep index 0 of
' mudtM as an empty placeholder and shift the size pattern by 700. Helpers look up a product by
' part number in Oracle, check rows for missing labels or forbidden characters, and load one slip
' by its key.
Imports NnsTextBox.NnsTextBox
Imports clsSITZ
Imports Oracle.DataAccess.Client

Partial Public Class frmH0302KG
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the row count of dt after adding, including rows dt already held, or -1 as soon as a
    ''' line's MPOS lies outside 1..10; rows added before that point stay in dt. For example, a
    ''' placeholder plus lines with MGYO 1, 1, 2 gives two grid rows, so an empty dt returns 2.
    ''' </summary>
    Private Function fncToMeisaiFromObjSITZ(objSITZ As clsSITZ.ClsSITZ, dt As DataTable) As Integer
        Dim vrLine As Integer = 0
        ' Element 0 of mudtM is an empty placeholder, so data starts at index 1. Lines sharing a
        ' slip line number (MGYO) become one grid row with up to ten size slots.
        For Each grp In objSITZ.mudtM.Skip(1).GroupBy(Function(x) x.intMGyo)

            Dim mrs = New DetailModel
            ' The first line of each group acts as the grid row's Main; name, prices, label data
            ' and the end date for the whole row are set on it.
            Dim row = grp.First
            vrLine += 1
            row.intLine = vrLine
            ' Records store the size pattern with an offset of 700, and the grid works without it,
            ' so 705 becomes 5 here; SetSitzField2 adds the 700 back on save.
            row.intSIZEPAT -= 700
            mrs.Main = row
            mrs.RefreshSizes()

            gobjSYOHN.mintKaisya = gintIni会社
            gobjSYOHN.mintTenpo = objSITZ.mudtKey.intTENPO
            gobjSYOHN.mlngCd = row.lngJAN

            ' Uses the product master name when the JAN is found there; otherwise the department
            ' name from gdtbBUMON stands in as the row name.
            If gobjSYOHN.fncSyohn_Check_NoDelete = True Then
                row.strNAME = gobjSYOHN.mstrSyohn_Name
            Else
                row.strNAME = fncGetNM_MyTable(gdtbBUMON, row.intBUMON)
            End If
            ' Keeps the loaded unit cost and unit price as per-unit old values; on save they are
            ' multiplied by the old quantity to get the previous totals.
            row.decZDKEI_Old = row.decDKIN
            row.decZUKEI_Old = row.decUKIN

            For Each grw In grp
                grw.intSIZEPAT -= 700

                ' Only positive end dates are copied, so the last grouped line with one decides
                ' the row's end date.
                If 0 < grw.intSIENDDATE Then
                    row.intSIENDDATE = grw.intSIENDDATE
                End If

                ' Builds the tag key from the slip key plus this line's GYO and MGYO, so the tag
                ' lookup is done once per record line.
                With gobjTag
                    .mintKAISYA = objSITZ.mudtKey.intKAISYA
                    ' 年月処理
                    .mintS_DATE = objSITZ.mudtKey.intS_DATE
                    .mintTENPO = objSITZ.mudtKey.intTENPO
                    .mintDENPNO = 36                                    '** DENPNO　仮決め
                    .mintKUBN = objSITZ.mudtKey.intKUBN
                    .mintSIIRE = objSITZ.mudtKey.intSIIRE
                    .mintDENP = objSITZ.mudtKey.intDENP
                    .mintSEQ = objSITZ.mudtKey.intSEQ
                    .mintGYO = grw.intGYO
                    .mintMGYO = grw.intMGyo
                End With

                ' When the tag check passes, the label number and list price go onto Main; a later
                ' line in the group overwrites an earlier one.
                If gobjTag.FncTAG_KOSU_Check = True Then
                    row.intLABELNO = gobjTag.mintLABELNO
                    row.decTEIKA = gobjTag.mdecTEIKA
                End If

                ' MPOS selects the size slot 1 to 10; any other value aborts the whole load.
                Dim intSubGyo As Integer = grw.intMPOS
                If 0 < intSubGyo AndAlso intSubGyo <= 10 Then
                    With mrs(intSubGyo)
                        .lngJAN = grw.lngJAN
                        .intJAN_Flag = 1
                        .intGYO = grw.intGYO
                        .intCOLONO = grw.intCOLONO
                        .decKOSU = grw.decKOSU
                        .intSIENDDATE = grw.intSIENDDATE
                        ' Takes the date from gobjTag as the check above left it, whether or not
                        ' that check succeeded.
                        .intHDATE = gobjTag.mintHDATE
                        .decNowSIIRE = grw.decKOSU                      ' 仕入時の更新用
                        .intSIDATE = 0                                  ' 仕入時の書き込みのため
                        .decSIKOSU = 0                                  ' 仕入時の書き込みのため
                        .intSIDENP = 0                                  ' 仕入時の書き込みのため
                        .intH_Gyo = 0
                        .decH_KOSU = 0
                        .intSIZEPAT = grw.intSIZEPAT
                        .intMPOS = intSubGyo
                    End With
                Else
                    Return -1
                End If
            Next

            ' Reassigned after the inner loop so Main carries the end date, label number and list
            ' price set inside it.
            mrs.Main = row

            ' The whole DetailModel is kept in one column, so later code reads and changes it
            ' through DirectCast on that column.
            Dim dtrw = dt.NewRow
            dtrw(ColumnNameHelper.DetailModel) = mrs
            dt.Rows.Add(dtrw)

        Next

        Return dt.Rows.Count
    End Function

    '|-ｸﾞﾘｯﾄﾞ形式伝票情報を変換（画面項目 --> 仕入ワーク）========================================
    Private Function fncMake仕入Data(ByVal enmMode As 処理Mode) As Integer
        ' Builds the slip key and totals from the header controls, then converts the grid lines;
        ' returns 0 on success or -1 when a line gets no JAN.
        Dim intKBN As Integer

        ' Combo index is 0-based and the slip category 1-based.
        intKBN = cboKUBUN.SelectedIndex + 1

        ' Totals are recalculated from the grid before header values are copied into gudtGoukei.
        Call subTotal_Mrs(True)

        gudtGoukei.intITAK = IIf(chkItaku.Checked = True, 1, 0)
        gudtGoukei.intDENPR = IIf(chkPrint.Checked = True, 1, 0)
        ' For a new slip the payment-related totals start at 0; other modes keep their loaded
        ' values.
        If genmMode = 処理Mode.新規 Then
            gudtGoukei.decSKEI = 0
            gudtGoukei.lngTEGATA = 0
            gudtGoukei.intTEDATE = 0
            gudtGoukei.decTESURYO = 0
            gudtGoukei.lngZAN = 0
        End If
        ' Concatenating with an empty string turns Nothing into an empty memo.
        gudtGoukei.strMEMO = "" & txtBiko.Text

        ' Categories 1 and 2 stay as they are; 3 becomes 11 and 4 becomes 12.
        If 2 < intKBN Then          ' 発注
            intKBN += 8
        End If
        With gobjSITZ
            ' Only date, store, category, supplier, delivery date and slip number are set here;
            ' the other key fields keep their current values.
            .mudtKey.intS_DATE = fncCheck_CInt(txtSDate.Text)
            .mudtKey.intTENPO = fncCheck_CInt(txtTenpo.Text)
            .mudtKey.intKUBN = intKBN
            .mudtKey.intSIIRE = fncCheck_CInt(txtSiire.Text)
            .mudtKey.intDDATE = fncCheck_CInt(txtDDate.Text)
            .mudtKey.intDENP = fncCheck_CInt(txtDenp.Text)

        End With

        Return fncToObjSITZfromMeisai()
    End Function

    ''' <summary>
    ''' Rebuilds gobjSITZ.mudtM from the grid: one Data_M per size slot that has a quantity or an
    ''' existing line number, numbered 1, 2, 3 in grid order.
    ''' </summary>
    Private Function fncToObjSITZfromMeisai() As Integer
        Dim intGyo As Integer = 0
        Dim udt As clsSITZ.ClsSITZ.Data_M

        Dim intMGyo As Integer = 0
        Dim udtList = New List(Of clsSITZ.ClsSITZ.Data_M)
        ' Placeholder at index 0, matching the Skip(1) in the load direction; mintM_udt_Max
        ' therefore ends as the index of the last real line.
        udtList.Add(New clsSITZ.ClsSITZ.Data_M)

        For Each dw As DataRow In DataSource.AsEnumerable
            Dim dataMrs = DirectCast(dw(ColumnNameHelper.DetailModel), DetailModel)

            ' A new slip renumbers MGYO 1, 2, 3 over rows not marked deleted; in other modes only
            ' rows without an MGYO get the next number after gintLastMGYO, which stays raised, so
            ' a second call finds them already numbered.
            If (genmMode = 処理Mode.新規) Then
                If (dataMrs.Main.intchkDelete = 0) Then
                    intMGyo = intMGyo + 1
                    dataMrs.Main.intMGyo = intMGyo
                End If
            Else

                If (dataMrs.Main.intMGyo = 0) Then

                    gintLastMGYO = gintLastMGYO + 1
                    dataMrs.Main.intMGyo = gintLastMGYO
                End If

            End If


            For Each idx As Integer In SubGyoIndex()

                ' A slot that held a line when loaded (GYO not 0) is written even when its
                ' quantity is now 0, so that line is updated rather than dropped.
                If dataMrs(idx).decKOSU <> 0 OrElse dataMrs(idx).intGYO <> 0 Then
                    intGyo += 1

                    ' Order matters: SetSitzField1 sets the quantity and totals that
                    ' SetUpdateHacyuInfo and SetSitzField2 then read.
                    udt = New clsSITZ.ClsSITZ.Data_M

                    '仕入の情報オブジェクト(ClsSITZ.Data_M)にセット
                    SetSitzField1(intGyo, dataMrs.Main, dataMrs(idx), udt)

                    '仕入の情報オブジェクト(ClsSITZ.Data_M)の受発注情報セクションに発注の情報をセット
                    SetUpdateHacyuInfo(dataMrs.Main, dataMrs(idx), udt)

                    SetSitzField2(dataMrs.Main, dataMrs(idx), idx, udt)

                    udt.strNAME = TrimCrLf(dataMrs.Main.strNAME)

                    udt.intLABELNO = dataMrs.Main.intLABELNO
                    udt.intHINKUBN1 = 0
                    udt.intHINKUBN2 = 0
                    udt.intGENKA = dataMrs.Main.decDKIN
                    udt.intPRES = 0
                    ' Overrides the list price SetSitzField1 copied from Main.
                    udt.decTEIKA = dataMrs.Main.decUKINS
                    udt.intHINBAN_Flag = 0
                    udt.intJAN_Flag = 0
                    udt.lngJAN = dataMrs(idx).lngJAN

                    ' A missing JAN is looked up in turn: an identical line already built in this
                    ' save (flag 1), then the store's data (flag left 0 and set below), and only
                    ' then a newly numbered code (flag 2).
                    If udt.lngJAN = 0 Then          ' JANCODE無し
                        udt.lngJAN = fncGetJanCheckSameDataSITZ(udt, udtList)

                        If udt.lngJAN < 1 Then
                            udt.lngJAN = fncGetSameDataJAN(udt, fncCheck_CInt(txtTenpo.Text))
                            If udt.lngJAN < 1 Then
                                ' Setting 1 numbers new codes from the supplier code; any other
                                ' setting passes 0.
                                If gintJan1Type = 1 Then
                                    udt.lngJAN = fncGetNewJAN(fncCheck_CInt(txtSiire.Text))
                                Else
                                    udt.lngJAN = fncGetNewJAN(0)
                                End If
                                udt.intJAN_Flag = 2             ' 新規自動採番
                            End If
                        Else
                            udt.intJAN_Flag = 1                 ' マスター参照
                        End If
                    End If

                    ' One line without a JAN aborts the whole conversion; gobjSITZ.mudtM keeps its
                    ' previous lines because it is replaced only after the loop.
                    If udt.lngJAN = 0 Then
                        Return -1
                    End If

                    If udt.intJAN_Flag = 0 Then
                        udt.intJAN_Flag = fncGetJAN_Flag(gobjSITZ.mudtKey.intTENPO, udt.lngJAN)
                    End If

                    ' Names are cut to byte lengths for storage: brand 20 bytes here, colour and
                    ' size 10 bytes in SetSitzField2.
                    udt.strHINKUBNNM = fncTrimByteSize(Me.lblBlandNM.Text, 20)
                    udt.strKISETUNM = fncGetNM_MyTable(gdtb季節, udt.intKISETU)
                    udt.strBUMONNM = fncGetNM_MyTable(gdtbBUMON, udt.intBUMON)

                    ' Tag quantity and price mirror the line; the tag flag becomes 2 only with a
                    ' positive quantity and a label number, and is cleared again below for
                    ' deletions.
                    udt.decTAGKOSU = udt.decKOSU
                    udt.decTAGTEIKA = udt.decTEIKA
                    udt.intTAG_Flag = 0
                    udt.intSIRTAX = dataMrs.Main.intTAXKUBN
                    udt.intNDATE = dataMrs.Main.intNDATE

                    If 0 < udt.decTAGKOSU And 0 < udt.intLABELNO Then
                        udt.intTAG_Flag = 2
                    End If
                    ' GYO 0 marks a line new to this slip, so it has no previous values. Otherwise
                    ' the previous quantity is the quantity when loaded, and previous totals are
                    ' the per-unit old values times it: old unit cost 500 and quantity 3 give
                    ' 1500.
                    If udt.intGYO = 0 Then
                        ' JANCODE変更　仕入旧データの更新
                        udt.intZKOSIN = 0
                        udt.lngJan_Old = 0
                        udt.decZKOSU_Old = 0
                        udt.decZDKEI_Old = 0
                        udt.decZUKEI_Old = 0
                    Else
                        udt.lngJan_Old = udt.lngJAN
                        udt.decZKOSU_Old = dataMrs(idx).decNowSIIRE
                        udt.decZDKEI_Old = (dataMrs.Main.decZDKEI_Old * udt.decZKOSU_Old)
                        udt.decZUKEI_Old = (dataMrs.Main.decZUKEI_Old * udt.decZKOSU_Old)
                    End If

                    udt.intALL_DKIN_Chg = 0
                    If genmMode = 処理Mode.削除 Or udt.intchkDelete = 1 Then
                        udt.intTAG_Flag = 0
                    End If

                    udtList.Add(udt)
                End If
            Next
        Next

        ' Replaces the record lines only once every slot has converted.
        gobjSITZ.mudtM = udtList.ToArray
        gobjSITZ.mintM_udt_Max = udtList.Count - 1


        Return 0
    End Function

    ''' <summary>
    ''' Copies header codes from the text boxes and prices from Main, and computes each of the six
    ''' totals as unit value times quantity: DKIN 800 and quantity 3 give DKEI 2400.
    ''' </summary>
    Private Sub SetSitzField1(intLine As Integer, main As clsSITZ.ClsSITZ.Data_M, msub As MrsSub, ByRef udtM As clsSITZ.ClsSITZ.Data_M)

        udtM.intLine = intLine
        udtM.intMKUBN = 0
        udtM.intGYO = msub.intGYO
        udtM.intBGYO = 0
        udtM.lngTANTO = fncCheck_CInt(txtTanto.Text)
        udtM.intMAKER = fncCheck_CInt(txtBland.Text)
        udtM.intBUMON = main.intBUMON
        udtM.intTOKUBAI = main.intTOKUBAI
        udtM.intHAHOU = main.intHAHOU
        udtM.intITAK = IIf(chkItaku.Checked = True, 1, 0)
        udtM.intTAXKUBN = main.intTAXKUBN
        udtM.decKOSU = msub.decKOSU
        udtM.decTEIKA = main.decTEIKA
        udtM.decDKIN = main.decDKIN
        udtM.decDKINS = main.decDKINS
        udtM.decDKINN = main.decDKINN
        udtM.decUKIN = main.decUKIN
        udtM.decUKINS = main.decUKINS
        udtM.decUKINN = main.decUKINN
        udtM.decDKEI = udtM.decDKIN * udtM.decKOSU
        udtM.decDKEIS = udtM.decDKINS * udtM.decKOSU
        udtM.decDKEIN = udtM.decDKINN * udtM.decKOSU
        udtM.decUKEI = udtM.decUKIN * udtM.decKOSU
        udtM.decUKEIS = udtM.decUKINS * udtM.decKOSU
        udtM.decUKEIN = udtM.decUKINN * udtM.decKOSU
        udtM.intchkDelete = main.intchkDelete

    End Sub

    ''' <summary>
    ''' Fills the order link for one line. The quantity already bought against the order is the
    ''' slot's quantity when loaded.
    ''' </summary>
    Private Sub SetUpdateHacyuInfo(main As clsSITZ.ClsSITZ.Data_M, msub As MrsSub, ByRef udtM As clsSITZ.ClsSITZ.Data_M)
        Dim intHourishiireKosu As Integer = CInt(msub.decNowSIIRE)
        udtM.intHSDate = main.intHSDate
        udtM.intHTenpo = gobjSITZ.mudtKey.intTENPO
        udtM.intHSiire = gobjSITZ.mudtKey.intSIIRE
        udtM.intHDenp = main.intHDenp
        udtM.intHGyo = msub.intH_Gyo
        ' Without both an order slip and an order line, the link is cleared.
        If udtM.intHDenp = 0 Or udtM.intHGyo = 0 Then
            udtM.intHDenp = 0
        Else

            ' New slip: bought so far = this quantity + the earlier bought quantity. With 10
            ' ordered, 4 earlier and 6 now, the remaining 6 is covered, so the order line gets
            ' this slip's date as its end date.
            If genmMode = 処理Mode.新規 Then
                udtM.intHSIDate = gobjSITZ.mudtKey.intS_DATE
                udtM.intHSIKosu = CInt(udtM.decKOSU) + intHourishiireKosu
                udtM.intHSIDenp = fncCheck_CInt(txtDenp.Text)
                Dim decZansu As Decimal = msub.decH_KOSU - intHourishiireKosu
                If decZansu <= udtM.decKOSU Then
                    udtM.intHSIENDDate = udtM.intHSIDate
                End If
            Else
                udtM.intHSIDate = 0
                udtM.intHSIDenp = 0

                ' Edit or delete: re-reads the order line by date, slip, store, supplier, category
                ' 1 and line number, and keeps the link only if a line comes back with the same
                ' JAN.
                gobjHACY.mintKaisya = gintIni会社
                gobjHACY.mudtKey.intKAISYA = gintIni会社
                gobjHACY.mudtKey.intS_DATE = udtM.intHSDate
                gobjHACY.mudtKey.intDENP = udtM.intHDenp
                gobjHACY.mudtKey.intTENPO = udtM.intHTenpo
                gobjHACY.mudtKey.intKUBN = 1
                gobjHACY.mudtKey.intSIIRE = udtM.intHSiire
                If gobjHACY.FncHACYU_DATA_Get(udtM.intHGyo) = True AndAlso 0 < gobjHACY.mintM_Raed_Max AndAlso gobjHACY.mudtM(1).lngJAN = msub.lngJAN Then
                    '修正 or 削除 
                    If udtM.intchkDelete = 1 Or genmMode = 処理Mode.削除 Then
                        ' The order's stored bought quantity includes this slip's earlier amount,
                        ' which is taken out; when not deleting, the new quantity is added back.
                        ' Stored 10, earlier 4, now 6 gives 12.
                        udtM.intHSIKosu = gobjHACY.mudtM(1).decSIKOSU - intHourishiireKosu
                    Else
                        udtM.intHSIKosu = gobjHACY.mudtM(1).decSIKOSU - intHourishiireKosu + udtM.decKOSU
                    End If

                    ' The order line closes on this slip's date once the bought quantity reaches
                    ' the ordered quantity; otherwise its end date is reset to 0.
                    If gobjHACY.mudtM(1).decKOSU <= udtM.intHSIKosu Then
                        udtM.intHSIENDDate = gobjSITZ.mudtKey.intS_DATE
                    Else
                        udtM.intHSIENDDate = 0
                    End If
                Else
                    udtM.intHDenp = 0
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies part number, colour, size and season, and sets the KKEI totals from the DKEI totals,
    ''' so it must run after SetSitzField1.
    ''' </summary>
    Private Sub SetSitzField2(main As clsSITZ.ClsSITZ.Data_M, msub As MrsSub, intSubGyo As Integer, ByRef udtM As clsSITZ.ClsSITZ.Data_M)
        Dim ws As String = ""
        Dim intLen As Integer = 10

        udtM.strHINBAN = main.strHINBAN
        udtM.strHINBAN = TrimCrLf(udtM.strHINBAN)
        udtM.intCOLONO = main.intCOLONO
        udtM.intSIZENO = msub.intSIZENO
        udtM.intKISETU = main.intKISETU

        udtM.decKKEI = udtM.decDKEI
        udtM.decKKEIS = udtM.decDKEIS
        udtM.decKKEIN = udtM.decDKEIN
        udtM.decPKEIN = 0

        udtM.intMGyo = main.intMGyo

        ws = main.strCOLONAME
        ws = TrimCrLf(ws)
        udtM.strCOLONAME = fncTrimByteSize(ws, intLen)

        ws = msub.strSIZE_NM
        ws = TrimCrLf(ws)
        udtM.strSIZENAME = fncTrimByteSize(ws, intLen)

        ' Restores the 700 offset removed when the slip was loaded.
        udtM.intSIZEPAT = main.intSIZEPAT + 700

        udtM.intMPOS = intSubGyo

    End Sub

    ''' <summary>
    ''' Returns the JAN of the first non-deleted line in lst with the same part number, colour, size
    ''' and four prices, or -1 when none matches. The two global flags choose whether colour and
    ''' size are compared by name or by number.
    ''' </summary>
    Private Function fncGetJanCheckSameDataSITZ(udtM As clsSITZ.ClsSITZ.Data_M, lst As List(Of clsSITZ.ClsSITZ.Data_M)) As Long
        For Each x In lst

            Dim blnColorEqual As Boolean = False
            If gblnColorNameType Then
                If x.strCOLONAME = udtM.strCOLONAME Then
                    blnColorEqual = True
                End If
            Else
                If x.intCOLONO = udtM.intCOLONO Then
                    blnColorEqual = True
                End If
            End If

            Dim blnSizeEqual As Boolean = False
            If gblnSizeNameType Then
                If x.strSIZENAME = udtM.strSIZENAME Then
                    blnSizeEqual = True
                End If
            Else
                If x.intSIZENO = udtM.intSIZENO Then
                    blnSizeEqual = True
                End If
            End If

            If x.strHINBAN = udtM.strHINBAN AndAlso
                blnColorEqual AndAlso
                blnSizeEqual AndAlso
                x.decUKIN = udtM.decUKIN AndAlso
                x.decUKINS = udtM.decUKINS AndAlso
                x.decDKIN = udtM.decDKIN AndAlso
                x.decDKINS = udtM.decDKINS AndAlso
                x.intchkDelete = 0 Then
                Return x.lngJAN
            End If
        Next

        Return -1

    End Function


    '|-品番が有れば入力されている内容を取得するメソッド
    Public Function CheckHinban(ByVal strHinban As String, ByRef main As clsSITZ.ClsSITZ.Data_M) As Integer
        '返り値 0:品番が一件もヒットしなかった
        '       1:品番がヒットした
        '      -1:エラー
        '------------------------------
        '||_描画がキレイでは無い
        '||_非表示項目にても処理を行っている（多孔とクロス検索後）
        CheckHinban = 0
        ' Returns 1 and fills main when a product matches the part number, brand and supplier, 0
        ' when none does, and -1 on a database error.
        Dim cmdCheck As New OracleCommand
        Dim dr As OracleDataReader = Nothing
        Dim strSQL As String = ""
        Dim decKAKE As Decimal
        '外税対応
        Dim intDATE As Integer

        ' Blank or non-numeric rate text counts as 0. A rate of 60 gives 0.6.
        decKAKE = fncCheck_CDec(txt掛率.Text) / 100
        intDATE = fncCheck_CInt(txtSDate.Text)

        strSQL = " select "
        strSQL += "   NVL(A.CD      ,0  ) as JAN   "
        strSQL += "  ,NVL(A.NM      ,' ') as NM    "
        strSQL += "  ,NVL(A.BUMON   ,0  ) as BUMON "
        strSQL += "  ,NVL(A.SIRTAX  ,0  ) as SIRTAX"
        strSQL += "  ,NVL(A.DKIN    ,0  ) as DKIN  "
        strSQL += "  ,NVL(A.DKINS   ,0  ) as DKINS "
        strSQL += "  ,NVL(A.UKIN    ,0  ) as UKIN  "
        strSQL += "  ,NVL(A.UKINS   ,0  ) as UKINS "
        strSQL += "  ,NVL(A.TEIKA   ,0  ) as TEIKA "
        strSQL += "  ,NVL(A.COLONO  ,0  ) as COLONO"
        strSQL += "  ,NVL(A.COLOR   ,' ') as COLOR"
        strSQL += " from SYOHN A "
        strSQL += " where "
        ' The company code is written into the SQL text; the other values are passed as bound
        ' parameters by name.
        strSQL += "       A.KAISYA  = " & gintIni会社
        strSQL += "   and A.DELDATE = 0 "
        ' With store lock 0 the entered store's products are searched; otherwise only products
        ' stored under store 0.
        If gintSyohnTenpoLock = 0 Then
            strSQL += "   and A.TENPO   = :TENPO"
        Else
            strSQL += "   and A.TENPO   = 0"
        End If
        strSQL += "   and A.HINBAN = :HINBAN"
        strSQL += "   and A.MAKER = :MAKER"
        strSQL += "   and A.SIIRE = :SIIRE"
        ' ROWNUM = 1 takes a single matching row, so duplicate part numbers give no error.
        strSQL += "   and ROWNUM = 1"

        Try
            With cmdCheck
                .CommandText = strSQL
                .Connection = gobjCommDB.mcnnMate
                .BindByName = True
                If gintSyohnTenpoLock = 0 Then
                    .Parameters.Add("TENPO", txtTenpo.Text)
                End If
                .Parameters.Add("HINBAN", strHinban)
                .Parameters.Add("MAKER", txtBland.Text)
                .Parameters.Add("SIIRE", txtSiire.Text)
            End With

            dr = cmdCheck.ExecuteReader

            ' With no row, main keeps its values and the result stays 0.
            If dr.Read Then
                CheckHinban = 1

                '新規データに表示するデータの格納を行うよう！
                main.intBUMON = dr("BUMON") '部門
                main.intTAXKUBN = dr("SIRTAX") '消費税区分
                main.strNAME = dr("NM").ToString '品名
                main.decDKIN = CDec(dr("DKIN")) '利益
                main.decDKINS = CDec(dr("DKINS")) '利益
                main.decUKIN = CDec(dr("UKIN")) '利益
                main.decUKINS = CDec(dr("UKINS")) '利益
                main.decTEIKA = CDec(dr("TEIKA")) '定価
                '後で使用する場合は仕入UDTへ格納するよう！
                '-ｶﾗｰ情報
                main.intCOLONO = CInt(dr("COLONO"))
                main.strCOLONAME = dr("COLOR").ToString
            End If

            '掛率が0以上なら
            If decKAKE > 0 Then
                ' Applies even when no row was found, using the price main already had. Price
                ' 10000 at rate 60 gives cost 6000, and the tax-inclusive cost comes from
                ' fncGet税込額 with the rounding setting, department and slip date.
                main.decDKIN = main.decUKIN * decKAKE
                main.decDKINS = fncGet税込額(main.decDKIN, gint端数処理, main.intBUMON, intDATE)
            End If

        Catch oExcept As Exception
            '例外発生時にログ出力を行う
            gobjCommDB.psbログ出力ERR(gstrPGMID, strSQL, Nothing)
            '戻り値を「エラー」にする
            CheckHinban = -1
        Finally
            ' The reader is closed and the command disposed on every path; the shared connection
            ' is left open.
            If dr IsNot Nothing Then
                dr.Close()
            End If
            cmdCheck.Dispose()
        End Try

    End Function
    ''' <summary>
    ''' Returns the 1-based grid position of the first row that is not deleted, has a positive
    ''' quantity and no label number, or 0 when every row passes.
    ''' </summary>
    Private Function CheckTagValue() As Integer

        Dim i = 0
        For Each dw As DataRow In DataSource.AsEnumerable
            i += 1
            Dim drTemp = DirectCast(dw(ColumnNameHelper.DetailModel), DetailModel)
            If drTemp.Main.intLABELNO = 0 AndAlso 0 < drTemp.Main.decKOSU AndAlso 0 = drTemp.Main.intchkDelete Then
                Return i
            End If
        Next

        Return 0
    End Function

    '|-ベタ打ちのコンマを検知するメソッド
    Private Function CheckErrChar() As Integer

        ' Comma and apostrophe are rejected in part number, name and colour.
        Dim fs() As Char = {","c, "'"c}
        Dim intCnt As Integer = 0
        Dim strMsgChar As String
        For Each dw As DataRow In DataSource.AsEnumerable
            intCnt = intCnt + 1
            Dim drTemp = DirectCast(dw(ColumnNameHelper.DetailModel), DetailModel)
            ' Trimming changes the stored DetailModel values themselves, so the saved text is
            ' trimmed too; Trim also turns Nothing into an empty string before IndexOfAny.
            drTemp.Main.strHINBAN = Trim(drTemp.Main.strHINBAN)
            drTemp.Main.strNAME = Trim(drTemp.Main.strNAME)
            drTemp.Main.strCOLONAME = Trim(drTemp.Main.strCOLONAME)

            If drTemp.Main.strHINBAN.IndexOfAny(fs) > -1 Then
                strMsgChar = intCnt.ToString & "行目の［ 品番 ］に使用出来ない文字（ , や ' ）が含まれています。　処理を中止します。"
                MessageBox.Show(strMsgChar, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ' Returns the 1-based row number of the first bad row after showing the message,
                ' or 0 when all rows pass.
                Return intCnt
            End If
            If drTemp.Main.strNAME.IndexOfAny(fs) > -1 Then
                strMsgChar = intCnt.ToString & "行目の［ 部門名称 ］に使用出来ない文字（ , や ' ）が含まれています。　処理を中止します。"
                MessageBox.Show(strMsgChar, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return intCnt
            End If

            If drTemp.Main.strCOLONAME.IndexOfAny(fs) > -1 Then
                strMsgChar = intCnt.ToString & "行目の［ カラー ］に使用出来ない文字（ , や ' ）が含まれています。　処理を中止します。"
                MessageBox.Show(strMsgChar, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return intCnt
            End If

        Next

        Return 0

    End Function

    ''' <summary>
    ''' Exactly one matching slip is required: a negative count, 0 or more than 1 shows a message
    ''' and returns False.
    ''' </summary>
    Private Function fncGet_1仕入伝票(blnFullKey As Boolean) As Boolean

        Dim strMsg As String = ""
        Dim intCnt As Integer
        Dim blnRtn As Boolean = False

        intCnt = fncGetDenpCount(blnFullKey)

        If intCnt < 0 Then                                  'エラー
            strMsg = "伝票番号のチェック エラー。"
        End If
        If intCnt = 0 Then                                  '無し
            strMsg = "この仕入伝票はありません。"
        End If
        If intCnt > 1 Then                                  '複数
            strMsg = "この仕入伝票は複数あります。" &
               "  F11 検索 で選択して下さい。"
        End If

        If strMsg <> "" Then                                'メッセージ表示
            strMsg = strMsg & vbNewLine &
                     "     処理を中止します"
            MessageBox.Show(strMsg, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        ' The slip's sequence is read first, and its data only if that succeeds.
        blnRtn = gobjSITZ.FncSITZ_SEQ_Get()
        If blnRtn = True Then
            blnRtn = gobjSITZ.FncSITZ_DATA_Get()
        End If
        Return blnRtn


    End Function

End Class

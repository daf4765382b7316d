' Runs the startup, shutdown, function-key and processing-mode handling for a slip entry form with
' a header panel, a function-key panel and a detail grid. Load sets up screen settings, the header
' and the key fields. Shown pushes the function-key flags to the panel and then loads the master
' lists, label layouts and operator in subInitDB. The mblnFkeyUse flags are shared state: a change
' reaches the panel only when subFkey_Function runs afterwards. F6, F7 and F8 switch genmMode
' between new, change and delete, and sub処理区分画面設定 recolours the form to match.
Imports H0302KG.modH0302MF_Get

Partial Public Class frmH0302KG
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Function-key enable flags indexed by key number; subFkey_Function copies elements 1 to 24,
    ''' so element 0 is not read there.
    ''' </summary>
    Private mblnFkeyUse(24) As Boolean

    Private mctrlKey(14) As Control     'キーコントロール

    Private mint総合計額 As Integer = 0   'プリントクラスで参照させる
    ''' <summary>
    ''' When True, the F12 handler returns at once; it is reset to False at the end of F12 and in
    ''' sub画面初期化.
    ''' </summary>
    Private mblnDoubleAction As Boolean = False
    ''' <summary>
    ''' Set in Load when gintSYS_TYPE is 1. It moves the label folder to the client share path,
    ''' skips the printer check and disables F17.
    ''' </summary>
    Private mblnModeASP As Boolean = False

    Private mstrNextFocus As String = ""

    ''' <summary>
    ''' Every other constructor chains here through MyClass.New, so InitializeComponent always runs
    ''' before any field is used.
    ''' </summary>
    Sub New()

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

        cboKUBUN.FlatStyle = FlatStyle.Popup

    End Sub
    ''' <summary>
    ''' The string argument is not stored.
    ''' </summary>
    Sub New(ByVal strArg As String)
        MyClass.New()
    End Sub
    ''' <summary>
    ''' Reuses the caller's database object; Load creates a new one only when none was given.
    ''' </summary>
    Sub New(ByVal objCommDB As clsCommDB.mclsCommDB)
        MyClass.New()
        gobjCommDB = objCommDB
    End Sub
    Sub New(ByVal objCommDB As clsCommDB.mclsCommDB, ByVal strArg As String)
        MyClass.New()
        gobjCommDB = objCommDB
    End Sub

    ''' <summary>
    ''' Order matters: the database object and its starting connection state must exist before any
    ''' step that may use the connection, and the key panel is initialised with True here so the
    ''' field re-enabling and F-key flag setup are left to subInitDB.
    ''' </summary>
    Private Sub frmH0302KG_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        If gobjCommDB Is Nothing Then
            gobjCommDB = New clsCommDB.mclsCommDB
        End If
        ' Records the connection state before this form uses it, so FormClosed closes the
        ' connection only if it started closed and leaves a caller's open connection open.
        mIniCnnState = gobjCommDB.mcnnMate.State

        '起動モードセット
        genmMode = 処理Mode.新規

        ' End stops the whole application, not just this form, when startup fails.
        If fncStartMain() = False Then
            End
        End If

        subXml_画面定義_Read()
        subInit_HeadPanel()

        'F-Key設定
        subInit_FuncPanel(mblnFkeyUse)

        subSet_MrsPropaty()

        ' A non-zero setting lets the user type the total instead of leaving it read-only.
        If gintIni合計検証 <> 0 Then
            txtGoukei.ReadOnly = False
        End If

        '画面初期化（キーパネルの初期化含む）
        sub画面初期化(True)

        ' Must be set before Shown calls subInitDB, because that path reads it for the label path,
        ' the printer check and the F17 flag.
        mblnModeASP = False
        If gobjCommDB.gintSYS_TYPE = 1 Then mblnModeASP = True
    End Sub

    ''' <summary>
    ''' Master loading is deferred to Shown so the form and its wait message are already visible
    ''' while data loads.
    ''' </summary>
    Private Sub frmH0302KG_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        '終了したらFunctionキー設定
        Call subFkey_Function()

        CntHP.mcntHP_Disp()
        Me.Refresh()

        subInitDB()
    End Sub

    Private Sub frmH0302KG_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        gobjCommDB.Xml初期設定.Xml担当者 = glngIni担当者.ToString
        gobjCommDB.Xml初期設定.Xml担当Level = Format$(gintIni担当Level, "0")
        gobjCommDB.Xml初期設定.XmlCSV_WRITE_PATHLast = gstrIniCSV_WRITE_PATHLast
        gobjCommDB.psb共通終了()

        If mIniCnnState = ConnectionState.Closed Then
            gobjCommDB.mcnnMate.Close()
        End If

    End Sub

    ''' <summary>
    ''' Loads master data and prepares the screen for the first slip. Any error message from
    ''' fncInitDB closes the form before anything else loads.
    ''' </summary>
    Private Sub subInitDB()
        Dim intType As Integer
        Dim strErrMsg As String
        Dim strFile As String

        strFile = Application.StartupPath & "\Label"

        CntFP.mcntFPstrMsg = " 初期情報を取得中・・・  しばらくお待ち下さい"
        CntFP.cntsubFP_Disp(5)
        CntFP.Refresh()

        strErrMsg = fncInitDB()

        If strErrMsg <> "" Then
            MessageBox.Show(strErrMsg, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.Close()
            Exit Sub
        End If

        ' With this setting the supplier code is limited to three digits, up to 999.
        If gintJan1Type = 1 Then
            txtSiire.MaxLength = 3
            txtSiire.NnsMaxValue = 999
        End If
        subMF_Index_Get_Tenpo(cboTenpo)
        subMF_Index_Get_Siire(cboSiire)
        subMF_Index_Get_Tanto(cboTanto)
        subMF_Index_Get_Bumon(Nothing)
        subMF_Index_Get_Maker(cboBland)

        intType = 3
        subMF_Index_Get_その他名(gdtb季節, intType, Nothing)
        ' The colour list is fetched only when gblnColorNameType is False; when True the grid
        ' header is relabelled instead.
        If gblnColorNameType = False Then
            intType = 8
            subMF_Index_Get_その他名(gdtbColor, intType, Nothing)
        End If

        'サイズ名称の取得
        With gobjSName
            ' The size-name range 700 to 799 and the company must be set on gobjSName before
            ' either fetch method is called.
            .mintKaisya = gintIni会社
            .mintFromMain = 700
            .mintToMain = 799
        End With
        If gblnSizeNameType = True Then
            gobjSName.fncGetPaternSize_New(gdtbSIZE, 1)
        Else
            gobjSName.fncGetPaternSize(gdtbSIZE)
        End If
        If mblnModeASP = True Then
            strFile = "\\tsclient\c\MATE\Label"
        End If
        ' The list is cleared first so repeated loads do not add duplicate layouts.
        glstLayOut.Clear()
        SetLayoutFiles(strFile, glstLayOut)

        If mblnModeASP = False Then
            lblPrinter.Text = fncCheckPrinter(mXml画面定義.XmlMyPrinter.Trim)
        End If

        ' The first call checks whatever code the header already holds. The header is then set to
        ' the saved operator, and the check repeats until the header holds a positive code. Each
        ' failed check opens the -14 search inside subTANTO_Get.
        Call subTANTO_Get(False)
        CntHP.mcntHP_NAME(8) = glngIni担当者.ToString
        Do While CLng(CntHP.mcntHP_NAME(8)) <= 0
            Call subTANTO_Get(False)
        Loop
        CntHP.mcntHP_Disp()
        If gblnColorNameType = True Then
            mrsMeisai.ColumnHeaders(0).Cells(1).Value = "カラー"
        End If


        Call sub画面初期化(False)

        pnlKey.Enabled = True

        ' 99999 means no fixed store. A fixed store is written in and its store controls are
        ' locked. Otherwise the default store is filled in and stays editable.
        If gintIni処理店舗 <> 99999 Then
            txtTenpo.Text = gintIni処理店舗.ToString
            txtTenpo.Enabled = False
            lblTenpoNM.Text = fncGetNM_MyTable(gdtbTENPO, gintIni処理店舗)
            cboTenpo.Enabled = False
            lblTenpoCD.Enabled = False
        Else
            txtTenpo.Text = gintIni店舗.ToString
            lblTenpoNM.Text = fncGetNM_MyTable(gdtbTENPO, gintIni店舗)
        End If
        If gdec掛率 <> 0 Then
            ' Two decimals are always shown, for example 0.5 becomes "0.50".
            txt掛率.Text = gdec掛率.ToString("#0.00")
        End If
        cboKUBUN.Focus()
        mblnChk_Cancel = False
        Me.Refresh()

    End Sub

    ''' <summary>
    ''' Copies flags 1 to 24 into the panel and redraws it in display mode 1, which is also the mode
    ''' KeyUp restores after Shift.
    ''' </summary>
    Private Sub subFkey_Function()
        Dim I As Integer

        For I = 1 To 24
            CntFP.mcntFPintF_FUNC(I) = mblnFkeyUse(I)
        Next

        CntFP.cntsubFP_Disp(1)

    End Sub
    ''' <summary>
    ''' With True, the key controls are reinitialised and the rest keeps current enablement. With
    ''' False, header controls are re-enabled, the F-key flags are reset for a new slip, and the
    ''' detail data and previous tax are cleared.
    ''' </summary>
    Private Sub sub画面初期化(ByVal blnKeyInit As Boolean)
        mblnDoubleAction = False
        ' While this is True, subTANTO_Get skips the operator check and only redraws the header;
        ' it is cleared again at the end.
        mblnChk_Cancel = True
        Call subInit_KeyControl(blnKeyInit)
        With Me
            .lblTkosu.Text = "0"
            .txtGoukei.Text = "0"
            .lblTDkei.Text = "0"
            .lblTUkei.Text = "0"
            .txtTAX.Text = "0"
            .txtTAX.Enabled() = False
        End With

        Call sub処理区分画面設定(genmMode)

        If blnKeyInit = False Then
            With Me
                If .pnlKey.Enabled = False Then .pnlKey.Enabled = True
                ' Store controls are re-enabled only when no store is fixed, matching the lock
                ' applied in subInitDB.
                If gintIni処理店舗 = 99999 Then
                    If .txtTenpo.Enabled = False Then .txtTenpo.Enabled = True
                    If .cboTenpo.Enabled = False Then .cboTenpo.Enabled = True
                End If
                If .cboKUBUN.Enabled = False Then .cboKUBUN.Enabled = True
                If .txtSiire.Enabled = False Then .txtSiire.Enabled = True
                If .cboSiire.Enabled = False Then .cboSiire.Enabled = True
                If .chkItaku.Enabled = False Then .chkItaku.Enabled = True
                If .txtBland.Enabled = False Then .txtBland.Enabled = True
                If .cboBland.Enabled = False Then .cboBland.Enabled = True
                If .txtSDate.Enabled = False Then .txtSDate.Enabled = True
                If .txtDDate.Enabled = False Then .txtDDate.Enabled = True
                If .txtDenp.Enabled = False Then .txtDenp.Enabled = True

                .lblTenpoNM.BackColor = Color.FromArgb(192, 255, 255)
                .lblSiireNM.BackColor = Color.FromArgb(192, 255, 255)
                .lblBlandNM.BackColor = Color.FromArgb(192, 255, 255)
                .lblTantoNM.BackColor = Color.FromArgb(192, 255, 255)
            End With

            mblnFkeyUse(F1_終了) = True
            mblnFkeyUse(F3_初期化) = True
            mblnFkeyUse(F6_クリア) = True
            mblnFkeyUse(F7_変更) = True
            mblnFkeyUse(F8_削除) = True
            mblnFkeyUse(F9_印刷) = True
            mblnFkeyUse(F11_検索) = True
            ' F12 starts disabled here.
            mblnFkeyUse(F12_実行) = False
            mblnFkeyUse(F13_送信) = True
            mblnFkeyUse(F17_設定) = If(mblnModeASP = True, False, True)
            mblnFkeyUse(F5_直前) = False
            Call subFkey_Function()

            If DataSource IsNot Nothing Then
                DataSource.Clear()
            End If

            DetailControl1.Row = Nothing
            DetailControl1.Hinban = String.Empty
            DetailControl1.Kisetu = 0
            DetailControl1.TagNo = 0
            mdecOldTax = 0
        End If

        ' When gblnUse is False the total label is drawn in white; the F12 handler sets it back to
        ' black before running.
        If gblnUse = False Then
            lblTDkei.ForeColor = Color.White
            lblTDkei.Refresh()
        End If
        mstrNextFocus = ""
        mblnChk_Cancel = False


    End Sub

    ''' <summary>
    ''' Shift switches the panel to display mode 2 until KeyUp restores mode 1. The arrow keys move
    ''' focus between fields except in the controls excluded below.
    ''' </summary>
    Private Sub frmH0302KG_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        Select Case e.KeyCode
            Case Keys.ShiftKey
                Call CntFP.cntsubFP_Disp(2)
            Case Keys.F1 To Keys.F24
                ' Keys.F1 is 112, so subtracting 111 gives the panel key number, for example F12
                ' (123) becomes 12.
                Call CntFP.cntFkey_Down_Chk(CInt(e.KeyCode) - 111)
            Case Keys.Up
                ' In the grid, the kind combo box and the detail control, Up is left to the
                ' control itself.
                If Me.ActiveControl Is mrsMeisai Then
                ElseIf Me.ActiveControl Is cboKUBUN Then
                ElseIf Me.ActiveControl Is DetailControl1 Then
                Else
                    ' The flag is True only while the backward focus move runs and is cleared
                    ' right after.
                    mblnFlgUpKey = True
                    Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
                End If
                mblnFlgUpKey = False
            Case Keys.Down
                If Me.ActiveControl Is mrsMeisai Then
                ElseIf Me.ActiveControl Is cboKUBUN Then
                ElseIf Me.ActiveControl Is txtDenp Then
                ElseIf Me.ActiveControl Is DetailControl1 Then
                Else
                    Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                End If
            Case Keys.PageUp
            Case Keys.PageDown
        End Select

    End Sub

    Private Sub frmH0302KG_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
        Select Case e.KeyCode
            Case Keys.ShiftKey
                Call CntFP.cntsubFP_Disp(1)
        End Select
    End Sub

    ''' <summary>
    ''' For F1, F3 and F13 the text box exit check is switched off and the cancel flag set, so
    ''' leaving the current field for these keys skips validation. A False argument restores the
    ''' check.
    ''' </summary>
    Private Sub CntFP_cntFkey_Mouse(e As Boolean, intI As Integer) Handles CntFP.cntFkey_Mouse
        If e = False Then
            mblnChk_Cancel = False
            NnsTextBox.NnsTextBox.NnsExitCheckSh = True
            mblnAction実行 = False
        Else
            If (intI = F1_終了) Or (intI = F3_初期化) Or (intI = F13_送信) Then
                NnsTextBox.NnsTextBox.NnsExitCheckSh = False
                mblnChk_Cancel = True
                If (intI = F12_実行) Then
                    mblnAction実行 = True
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs the action for a panel key number; most branches end by returning focus to the key
    ''' fields.
    ''' </summary>
    Private Sub CntFP_cntFkey_Down(e As Integer) Handles CntFP.cntFkey_Down
        Select Case e
            Case F1_終了
                Call Me.Close()
            Case F3_初期化
                Call sub画面初期化(False)
                CntFP.mcntFPstrMsg = ""
                CntFP.cntsubFP_Disp(5)
                Call subSetFocus_KeyControl()

            Case F5_直前

            Case F6_クリア

                ' Clears the key fields and returns to new mode without the full reset that F3
                ' does.
                Call subInit_KeyControl(True)
                genmMode = 処理Mode.新規
                Call sub処理区分画面設定(genmMode)

                mblnFkeyUse(F11_検索) = True
                Call subFkey_Function()

                txtDenp.Text = ""

                Call subSetFocus_KeyControl()

            Case F7_変更
                Dim objPW As FrmPassWard.frmPassW

                objPW = Nothing
                ' The password dialog appears only when the setting is positive. When the setting
                ' is 0, OrElse short-circuits, so objPW, still Nothing, is never read.
                If 0 < gintIni伝票変更Pass Then
                    objPW = New FrmPassWard.frmPassW
                    objPW.ShowDialog()
                End If

                If gintIni伝票変更Pass = 0 OrElse objPW.DialogResult = System.Windows.Forms.DialogResult.Yes Then
                    genmMode = 処理Mode.変更
                    Call sub処理区分画面設定(genmMode)

                    mblnFkeyUse(F11_検索) = True
                    Call subFkey_Function()

                    Call subSetFocus_KeyControl()
                End If

            Case F8_削除
                Dim objPW As FrmPassWard.frmPassW

                objPW = Nothing
                If 0 < gintIni伝票削除Pass Then
                    objPW = New FrmPassWard.frmPassW
                    objPW.ShowDialog()
                End If
                If gintIni伝票削除Pass = 0 OrElse objPW.DialogResult = System.Windows.Forms.DialogResult.Yes Then
                    genmMode = 処理Mode.削除
                    Call sub処理区分画面設定(genmMode)

                    mblnFkeyUse(F11_検索) = True
                    Call subFkey_Function()

                    Call subSetFocus_KeyControl()
                End If

            Case F9_印刷
                Dim intJUBUN As Integer
                Dim strSQL As String
                intJUBUN = cboKUBUN.SelectedIndex + 1
                If 2 < intJUBUN Then intJUBUN = intJUBUN + 8

                ' New mode prints from the entered store. Change and delete modes print the
                ' displayed slip and need at least one grid row.
                If genmMode = 処理Mode.新規 Then
                    strSQL = fncMakePrintSQL(fncCheck_CInt(txtTenpo.Text))
                Else
                    If mrsMeisai.RowCount < 1 Then
                        Dim strMsg As String
                        strMsg = "印刷する伝票データを検索、選択し、 表示してから行います。"
                        MessageBox.Show(strMsg, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub
                    End If
                    strSQL = fncMakeNowSQL()
                End If

                Me.Cursor = Cursors.WaitCursor

                ' The print flag is updated only after a successful print in new mode.
                If fncPrint(CntFP, strSQL) = True And genmMode = 処理Mode.新規 Then
                    Me.Refresh()
                    fncUpdatePrintFlg(CntFP)
                End If

                Me.Refresh()
                Me.Cursor = Cursors.Default
                ' The progress bar is reset and the message cleared whatever the print result.
                CntFP.mcntFPintPbar(0) = 0
                CntFP.cntsubFP_Disp(6)

                CntFP.mcntFPstrMsg = ""
                CntFP.cntsubFP_Disp(5)
                Call subSetFocus_KeyControl()

            Case F11_検索
                Dim intNo As Integer

                '入力データの検索【F11:検索】
                If fnc検索_FrmDENP_GET(genmMode, intNo) Then
                    If genmMode = 処理Mode.新規 Then
                        If fncGet_1発注伝票(intNo) Then
                            Call subDisp_1発注伝票()
                        End If
                    Else
                        If gobjSITZ.FncSITZ_DATA_Get Then
                            Call sub表示_1仕入伝票()
                        End If
                    End If
                End If

            Case F12_実行
                gobjCommDB.psbログ出力(gstrPGMID & " 実行DoubleAction=" & mblnDoubleAction.ToString)
                If mblnDoubleAction = True Then Exit Sub
                mblnAction実行 = True
                'EXに戻す時に一度フォーカスを移す
                CntFP.Focus()
                lblTDkei.ForeColor = Color.Black
                lblTDkei.Refresh()
                ' Only a True result clears the slip number in new mode and resets the screen.
                ' Both flags are reset whatever the result.
                Select Case fnc実行処理(genmMode)
                    Case True
                        If genmMode = 処理Mode.新規 Then
                            txtDenp.Text = ""
                            txtDenp.Refresh()
                        End If
                        '画面クリア
                        Call sub画面初期化(False)
                        gblnFlgGuidMsg残す = True
                        Call subSetFocus_KeyControl()
                End Select
                mblnDoubleAction = False
                mblnAction実行 = False

            Case F13_送信
                mblnChk_Cancel = False
                Call fnc検索ByMasterGet(-14, Nothing)
                CntFP.cntsubFP_Disp(1)
                Call subSetFocus_KeyControl()

            Case F17_設定

                ' When the settings dialog returns Yes, the current item layout is saved first,
                ' then re-read and re-applied, and the key panel is reinitialised.
                Dim objforSetting As New frmH0302KG_設定
                objforSetting.ShowDialog()

                If objforSetting.DialogResult = System.Windows.Forms.DialogResult.Yes Then
                    subSaveMyXML()
                    Call subXml_画面定義_Read()
                    subXml_to_項目Data()

                    Call sub画面項目セット処理()
                    Call sub画面初期化(True)

                End If

                objforSetting = Nothing

                CntFP.cntsubFP_Disp(1)
                Call subSetFocus_KeyControl()
        End Select

    End Sub
    ''' <summary>
    ''' Writes each key item's setting, one line per item, into the screen definition and serialises
    ''' it over the per-user XML file in the system default encoding.
    ''' </summary>
    Private Sub subSaveMyXML()
        Dim strMyXML As String
        Dim sw As System.IO.StreamWriter
        Dim se As System.Xml.Serialization.XmlSerializer

        strMyXML = gstrAPL_PATH & C_FILE_MyXML
        sw = New System.IO.StreamWriter(strMyXML, False, System.Text.Encoding.Default)
        se = New System.Xml.Serialization.XmlSerializer(GetType(XmlData))

        With mXml画面定義
            .Xml区分 = fncMake1Line(gudt項目(KeyCtrl.区分))
            .Xml委託仕入 = fncMake1Line(gudt項目(KeyCtrl.委託仕入))
            .Xml伝票印刷 = fncMake1Line(gudt項目(KeyCtrl.伝票印刷))
            .Xml店舗 = fncMake1Line(gudt項目(KeyCtrl.店舗))
            .Xml仕入先 = fncMake1Line(gudt項目(KeyCtrl.仕入先))

            .Xmlブランド = fncMake1Line(gudt項目(KeyCtrl.ブランド))
            .Xml備考 = fncMake1Line(gudt項目(KeyCtrl.備考))
            .Xml担当者 = fncMake1Line(gudt項目(KeyCtrl.担当者))
            .Xml掛率 = fncMake1Line(gudt項目(KeyCtrl.掛率))
            .Xml処理日付 = fncMake1Line(gudt項目(KeyCtrl.処理日付))
            .Xml伝票日付 = fncMake1Line(gudt項目(KeyCtrl.伝票日付))

            .Xml伝票番号 = fncMake1Line(gudt項目(KeyCtrl.伝票番号))
            .Xml発注伝番 = fncMake1Line(gudt項目(KeyCtrl.発注伝番))

        End With


        '個別設定の保存
        Call se.Serialize(sw, mXml画面定義)
        sw.Close()

    End Sub


    ''' <summary>
    ''' Applies the colours, mode label and grid editability for a mode. In new mode txtH_Denp is
    ''' editable only while the first kind is selected.
    ''' </summary>
    Private Sub sub処理区分画面設定(ByVal enmMode As 処理Mode)
        Select Case enmMode
            Case 処理Mode.新規
                '初期画面イメージ
                Me.BackColor = gcolB新規
                pnlKey.BackColor = gcolB新規
                pnlTAIL.BackColor = gcolB新規
                lbl処理区分.Text = gstr新規処理
                lbl処理区分.ForeColor = gcolF新規
                lbl処理区分.Text = gstr新規処理
                mrsMeisai.ReadOnly = False

                txtH_Denp.Enabled = If(cboKUBUN.SelectedIndex = 0, True, False)

            Case 処理Mode.変更
                'DB検索イメージ
                Me.BackColor = gcolB変更
                pnlKey.BackColor = gcolB変更
                pnlTAIL.BackColor = gcolB変更
                lbl処理区分.Text = gstr新規処理
                lbl処理区分.ForeColor = gcolF変更
                lbl処理区分.Text = gstr変更処理
                mrsMeisai.ReadOnly = False
                txtH_Denp.Enabled = False
                ' In change mode the print box is checked only when its default setting is on and
                ' the box is visible.
                chkPrint.Checked = gudt項目(KeyCtrl.伝票印刷).strNewSet And chkPrint.Visible

            Case 処理Mode.削除
                '削除データイメージ
                Me.BackColor = gcolB削除
                pnlKey.BackColor = gcolB削除
                pnlTAIL.BackColor = gcolB削除
                lbl処理区分.Text = gstr新規処理
                lbl処理区分.ForeColor = gcolF削除
                lbl処理区分.Text = gstr削除処理
                ' The grid is read-only in delete mode so displayed rows cannot be edited before
                ' deletion.
                mrsMeisai.ReadOnly = True
                txtH_Denp.Enabled = False


        End Select
    End Sub

    ''' <summary>
    ''' Sets the key flags for a mode and pushes them to the panel. New mode enables F3 and F12.
    ''' Change and delete modes also enable F9.
    ''' </summary>
    Private Sub sub処理区分Fkey設定(ByVal enmMode As 処理Mode)
        Select Case enmMode
            Case 処理Mode.新規
                mblnFkeyUse(F1_終了) = False
                mblnFkeyUse(F3_初期化) = True

                mblnFkeyUse(F5_直前) = False
                mblnFkeyUse(F6_クリア) = False
                mblnFkeyUse(F7_変更) = False
                mblnFkeyUse(F8_削除) = False
                mblnFkeyUse(F9_印刷) = False
                mblnFkeyUse(F11_検索) = False
                mblnFkeyUse(F12_実行) = True
                mblnFkeyUse(F13_送信) = False
                mblnFkeyUse(F17_設定) = False
            Case 処理Mode.変更, 処理Mode.削除
                mblnFkeyUse(F1_終了) = False
                mblnFkeyUse(F3_初期化) = True
                mblnFkeyUse(F5_直前) = False
                mblnFkeyUse(F6_クリア) = False
                mblnFkeyUse(F7_変更) = False
                mblnFkeyUse(F8_削除) = False
                mblnFkeyUse(F9_印刷) = True
                mblnFkeyUse(F11_検索) = False
                mblnFkeyUse(F12_実行) = True
                mblnFkeyUse(F13_送信) = False
                mblnFkeyUse(F17_設定) = False
        End Select

        Call subFkey_Function()

    End Sub

    ''' <summary>
    ''' Checks the operator code in the header. With blnCheck True, an operator that has a password
    ''' must enter it. Failures leave mblnERR_On True and open the -14 search. Only subTANTO_OK
    ''' clears the flag.
    ''' </summary>
    Private Sub subTANTO_Get(ByVal blnCheck As Boolean)

        '担当者情報のセット
        mblnERR_On = True
        If mblnChk_Cancel = False Then
            Dim blnRtn As Boolean
            Dim lngCnt As Long

            ' The header text is converted to a number here, so the code must be numeric.
            lngCnt = CntHP.mcntHP_NAME(8)
            gobjTanto.mintKAISYA = gintIni会社
            gobjTanto.mlngCD = lngCnt
            blnRtn = gobjTanto.fncTANTO_Check()

            If blnRtn = True Then
                If blnCheck = False Then
                    subTANTO_OK(lngCnt)
                Else
                    ' A stored password of 0 means the operator has none, and the code is accepted
                    ' without the dialog.
                    If gobjTanto.mintPassWord = 0 Then
                        subTANTO_OK(lngCnt)
                    Else
                        gobjPassWord.ShowDialog()
                        If gobjTanto.mintPassWord = gobjPassWord.mintPassWord Then
                            subTANTO_OK(lngCnt)
                        Else
                            Dim strMsg As String
                            strMsg = "パスワードが違います。担当者入力できません"
                            MessageBox.Show(strMsg, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            mblnERR_On = True
                            Call fnc検索ByMasterGet(-14, Nothing)
                        End If
                    End If
                End If
            Else
                CntHP.mcntHP_NAME(9) = "担当者未登録"
                mblnERR_On = True
                Call fnc検索ByMasterGet(-14, Nothing)
            End If
        End If

        CntHP.mcntHP_Disp()
        mblnChk_Cancel = False

    End Sub

    ''' <summary>
    ''' Makes the checked operator current. For example, 42 is shown as "00042". The code and level
    ''' are written back to the XML settings when the form closes.
    ''' </summary>
    Private Sub subTANTO_OK(ByVal lngTANTO As Long)
        '担当者情報のセット
        CntHP.mcntHP_NAME(8) = Format$(lngTANTO, "00000")
        CntHP.mcntHP_NAME(9) = gobjTanto.mstrTANTO_Name
        glngIni担当者 = lngTANTO
        gintIni担当Level = gobjTanto.mintLevel
        mblnERR_On = False

    End Sub

End Class

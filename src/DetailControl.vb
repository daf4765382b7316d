' A data-entry panel for one detail line: it binds to a DataRow that carries a DetailModel, copies
' the model into text boxes, and writes edits back as each field validates. Most Validating
' handlers either update the model directly or pass the entered value to the parent frmH0302KG
' form, then call ShowData, which redraws every field and asks the parent to refresh its grid and
' totals. A line stays new until a product code and an item code both resolve, and then RowAdded
' is raised. Home or double-click on a code field raises MasterGet, and arrow keys move focus
' across two fixed rows of boxes.
Imports System.ComponentModel

Public Class DetailControl

#Region "変数"
    ''' <summary>
    ''' The bound grid row, or Nothing when no line is selected; the model is read from its
    ''' DetailModel column.
    ''' </summary>
    Private _row As DataRow
    ''' <summary>
    ''' The model being edited, shared with SizePattern; every handler reads and writes it through
    ''' its Main record.
    ''' </summary>
    Private _data As DetailModel
#End Region

#Region "プロパティ"
    Public Property Row As DataRow
        Get
            Return Me._row
        End Get
        Set(value As DataRow)
            ' A row disables the whole control and gets a fresh model marked new, so later
            ' handlers never see a Nothing model.
            Me._row = value
            If Me._row IsNot Nothing Then
                Me.Enabled = True
                Me._data = DirectCast(Me._row(ColumnNameHelper.DetailModel), DetailModel)
                Me._data.IsNew = CBool(Me._row(ColumnNameHelper.IsNew))
            Else
                Me.Enabled = False
                Me._data = New DetailModel()
                Me._data.IsNew = True
            End If

            ' A new line takes its season and tag values from what is still in the boxes, so they
            ' carry over from the previous line.
            If Me._data.IsNew Then
                Me._data.Main.intKISETU = Me.Kisetu
                Me._data.Main.intLABELNO = Me.TagNo
            End If

            ' In the designer the child controls and parent form are not usable, so binding stops
            ' here.
            If Me.DesignMode Then Return

            Me.SizePattern.Data = Me._data
            Me.ShowData()
        End Set
    End Property

    ''' <summary>
    ''' Unlike Row, this setter does not change IsNew; it stores the model back into the row's
    ''' DetailModel column so the grid and this control share the same object.
    ''' </summary>
    Public Property Data As DetailModel
        Get
            Return Me._data
        End Get
        Set(value As DetailModel)
            Me._data = value
            If Me._row IsNot Nothing Then
                Me._row(ColumnNameHelper.DetailModel) = Me._data
            End If

            If Me.DesignMode Then Return

            Me.SizePattern.Data = Me._data
            Me.ShowData()

        End Set
    End Property

    ''' <summary>
    ''' Nothing when the control is hosted by any other form; every handler that needs the parent
    ''' returns early in that case.
    ''' </summary>
    Private ReadOnly Property FrmMain As frmH0302KG
        Get
            Return TryCast(Me.ParentForm, frmH0302KG)
        End Get
    End Property

#End Region

#Region "イベント"
    ''' <summary>
    ''' Raised when a line stops being new, after its product and item codes have resolved.
    ''' </summary>
    Public Event RowAdded(sender As Object, e As EventArgs)

    Public Event FooterMessage(sender As Object, e As FooterMessageEventArgs)

    ''' <summary>
    ''' A handler is expected to set ReturnCode; any value above -1 is taken as the chosen code.
    ''' </summary>
    Public Event MasterGet(sender As Object, e As MasterGetEventArgs)
#End Region

#Region "コンストラクタ"
    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        Me.firstLine = New List(Of TextBox)
        Me.secondLine = New List(Of TextBox)
        ' The order of each list is the left-to-right order used by MoveCell for Right and Left
        ' keys.
        Me.firstLine.Add(Me.txtHinban)
        Me.firstLine.Add(Me.txtColor)
        Me.firstLine.Add(Me.txtCOLONo)
        Me.firstLine.Add(Me.txtTeika)
        Me.firstLine.Add(Me.txtUkin)
        Me.firstLine.Add(Me.txtDkin)
        Me.firstLine.Add(Me.txtKisetu)
        ' The second row includes the ten quantity boxes inside SizePattern, so arrow keys cross
        ' into and out of it.
        Me.secondLine.Add(Me.txtBumon)
        Me.secondLine.Add(Me.txtBumonNm)
        Me.secondLine.Add(Me.txtSize)
        Me.secondLine.Add(Me.SizePattern.SizeControl1.txtKosu)
        Me.secondLine.Add(Me.SizePattern.SizeControl2.txtKosu)
        Me.secondLine.Add(Me.SizePattern.SizeControl3.txtKosu)
        Me.secondLine.Add(Me.SizePattern.SizeControl4.txtKosu)
        Me.secondLine.Add(Me.SizePattern.SizeControl5.txtKosu)
        Me.secondLine.Add(Me.SizePattern.SizeControl6.txtKosu)
        Me.secondLine.Add(Me.SizePattern.SizeControl7.txtKosu)
        Me.secondLine.Add(Me.SizePattern.SizeControl8.txtKosu)
        Me.secondLine.Add(Me.SizePattern.SizeControl9.txtKosu)
        Me.secondLine.Add(Me.SizePattern.SizeControl10.txtKosu)
        Me.secondLine.Add(Me.txtUkins)
        Me.secondLine.Add(Me.txtTag)

        ' MoveCell is attached to every box in both rows, including txtHinban, which also has its
        ' own KeyDown handler.
        For Each tbox In Me.firstLine
            AddHandler tbox.KeyDown, AddressOf Me.MoveCell
        Next
        For Each txt In Me.secondLine
            AddHandler txt.KeyDown, AddressOf Me.MoveCell
        Next

        ' Quantity edits inside SizePattern come back here as a total and are written to the
        ' model.
        AddHandler Me.SizePattern.KosuChanged, AddressOf Me.SizePatternKosuChanged
    End Sub
#End Region

#Region "フィールド・プロパティ設定"

#Region "プロパティ値"
    Public Property Hinban As String
        Get
            Return Me.txtHinban.Text.Trim()
        End Get
        Set(value As String)
            Me.txtHinban.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Numeric getters trim the text and go through the shared conversion helpers; numeric setters
    ''' write plain text, and money setters format with "#,0", so 12345 shows as "12,345".
    ''' </summary>
    Public Property Bumon As Integer
        Get
            Return modMyTool.fncCheck_CInt(Me.txtBumon.Text.Trim)
        End Get
        Set(value As Integer)
            Me.txtBumon.Text = value.ToString()
        End Set
    End Property

    Public Property BumonNm As String
        Get
            Return Me.txtBumonNm.Text.Trim
        End Get
        Set(value As String)
            Me.txtBumonNm.Text = value
        End Set
    End Property

    Public Property Color As String
        Get
            Return Me.txtColor.Text.Trim
        End Get
        Set(value As String)
            Me.txtColor.Text = value
        End Set
    End Property

    Public Property ColoNo As Integer
        Get
            Return modMyTool.fncCheck_CInt(Me.txtCOLONo.Text.Trim)
        End Get
        Set(value As Integer)
            Me.txtCOLONo.Text = value.ToString
        End Set
    End Property

    Public Property ColorNm As String
        Get
            Return Me.txtColorNm.Text.Trim
        End Get
        Set(value As String)
            Me.txtColorNm.Text = value
        End Set
    End Property

    Public Property SizePat As Integer
        Get
            Return modMyTool.fncCheck_CInt(Me.txtSize.Text.Trim)
        End Get
        Set(value As Integer)
            Me.txtSize.Text = value.ToString
        End Set
    End Property

    Public Property Kosu As Decimal
        Get
            Return modMyTool.fncCheck_CDec(Me.txtKosu.Text.Trim)
        End Get
        Set(value As Decimal)
            Me.txtKosu.Text = value.ToString("#,0")
        End Set
    End Property

    Public Property Teika As Decimal
        Get
            Return modMyTool.fncCheck_CDec(Me.txtTeika.Text.Trim)
        End Get
        Set(value As Decimal)
            Me.txtTeika.Text = value.ToString("#,0")
        End Set
    End Property

    Public Property Ukin As Decimal
        Get
            Return modMyTool.fncCheck_CDec(Me.txtUkin.Text.Trim)
        End Get
        Set(value As Decimal)
            Me.txtUkin.Text = value.ToString("#,0")
        End Set
    End Property

    Public Property Ukins As Decimal
        Get
            Return modMyTool.fncCheck_CDec(Me.txtUkins.Text.Trim)
        End Get
        Set(value As Decimal)
            Me.txtUkins.Text = value.ToString("#,0")
        End Set
    End Property

    Public Property Dkin As Decimal
        Get
            Return modMyTool.fncCheck_CDec(Me.txtDkin.Text.Trim)
        End Get
        Set(value As Decimal)
            Me.txtDkin.Text = value.ToString("#,0")
        End Set
    End Property

    Public Property Dkei As Decimal
        Get
            Return modMyTool.fncCheck_CDec(Me.txtDkei.Text.Trim)
        End Get
        Set(value As Decimal)
            Me.txtDkei.Text = value.ToString("#,0")
        End Set
    End Property

    Public Property Kisetu As Integer
        Get
            Return modMyTool.fncCheck_CInt(Me.txtKisetu.Text.Trim)
        End Get
        Set(value As Integer)
            Me.txtKisetu.Text = value.ToString
        End Set
    End Property

    Public Property TagNo As Integer
        Get
            Return modMyTool.fncCheck_CInt(Me.txtTag.Text.Trim)
        End Get
        Set(value As Integer)
            Me.txtTag.Text = value.ToString
        End Set
    End Property
#End Region

#Region "表示処理"
    ''' <summary>
    ''' Redraws every field from the model, sets which boxes are usable, and pushes the row to the
    ''' parent grid; every Validating handler ends here after changing the model.
    ''' </summary>
    Private Sub ShowData()
        With Me._data
            ' The effective cost and sale prices depend on the tax type: with intTAXKUBN = 0 the
            ' tax-exclusive values are used, otherwise the tax-inclusive ones.
            If .Main.intTAXKUBN = 0 Then
                .Main.decDKINN = .Main.decDKIN
                .Main.decUKINN = .Main.decUKIN
            Else
                .Main.decDKINN = .Main.decDKINS
                .Main.decUKINN = .Main.decUKINS
            End If

            ' For a new line the product code, season and tag boxes keep what the user typed
            ' rather than being overwritten from the empty model.
            If Not Me._data.IsNew Then
                Me.Hinban = .Main.strHINBAN
            End If
            Me.Bumon = .Main.intBUMON
            Me.BumonNm = .Main.strNAME
            ' The global colour mode chooses between a free-text colour box and a colour code plus
            ' name pair; only one set is shown and enabled.
            If gblnColorNameType Then
                Me.Color = .Main.strCOLONAME
            Else
                Me.ColoNo = .Main.intCOLONO
                Me.ColorNm = .Main.strCOLONAME
            End If
            Me.SizePat = .Main.intSIZEPAT
            ' The list price box is made read-only on every redraw, so MoveCell's Right and Left
            ' traversal always skips it.
            Me.txtTeika.TabStop = False
            Me.txtTeika.ReadOnly = True
            Me.Teika = .Main.decTEIKA
            Me.Dkin = .Main.decDKINN
            Me.Ukin = .Main.decUKIN
            Me.Ukins = .Main.decUKINS
            If Not Me._data.IsNew Then
                Me.Kisetu = .Main.intKISETU
                Me.TagNo = .Main.intLABELNO
            End If

            ' Which boxes are enabled is decided by flags on the model, not by this control.
            Me.txtHinban.Enabled = Me._data.HinbanEnabled
            Me.txtBumon.Enabled = Me._data.BumonEnabled
            Me.txtBumonNm.Enabled = Me._data.BumonNmEnabled
            If gblnColorNameType Then
                Me.txtColor.Enabled = Me._data.ColorEnabled
                Me.txtColor.Visible = True
                Me.txtCOLONo.Enabled = False
                Me.txtCOLONo.Visible = False
                Me.txtColorNm.Enabled = False
                Me.txtColorNm.Visible = False
            Else
                Me.txtColor.Enabled = False
                Me.txtColor.Visible = False
                Me.txtCOLONo.Enabled = Me._data.ColorEnabled
                Me.txtCOLONo.Visible = True
                Me.txtColorNm.Enabled = True
                Me.txtColorNm.Visible = True
            End If
            Me.txtSize.Enabled = Me._data.SizeEnabled
            Me.txtKisetu.Enabled = Me._data.KisetuEnabled

            ' Without the parent form the method stops here, so the quantity and cost total below
            ' are not refreshed.
            Dim parent = Me.FrmMain
            If parent Is Nothing Then
                Return
            End If

            ' The grid and totals are only updated for a bound row, not for the placeholder model
            ' used when Row is Nothing.
            If Me._row IsNot Nothing Then
                parent.subDisp_MrsGrid(Me._row)
                parent.subTotal_Mrs(True)
            End If

            Me.Kosu = Me._data.Main.decKOSU
            ' The cost total is effective unit cost times quantity, for example 1,200 × 3 = 3,600,
            ' shown as "3,600".
            Me.Dkei = Me._data.Main.decDKINN * Me._data.Main.decKOSU
        End With
    End Sub
#End Region
#End Region

#Region "イベント処理"
#Region "品番"
    ''' <summary>
    ''' The lookup only runs while focus is still inside DetailControl1 on the parent form. An empty
    ''' box restores the stored code, an unchanged code does nothing, and otherwise the parent's
    ''' result code decides the branch.
    ''' </summary>
    Private Sub txtHinban_Validating(sender As Object, e As CancelEventArgs) Handles txtHinban.Validating
        Dim parent = Me.FrmMain()

        If parent Is Nothing Then
            Return
        End If

        ' 品番一覧から選択した場合は品番以外のセルも同時に関数呼出し
        If Not Object.ReferenceEquals(parent.ActiveControl, parent.DetailControl1) Then
            Return
        End If

        If Not String.IsNullOrEmpty(Me.Hinban) Then
            If Me._data.Main.strHINBAN = Me.Hinban Then
                Return
            End If

            ' The parent resolves the code into the model; 0 and 1 are success paths, and any
            ' other value rejects the entry.
            Select Case parent.fncCell_HINBAN(Me.Hinban, Me._data)
                Case 0
                    Me.ShowData()
                    ' If focus has moved into a disabled item code box, it is sent on to the item
                    ' name box instead.
                    If Me.ActiveControl IsNot Nothing AndAlso Object.ReferenceEquals(Me.ActiveControl, Me.txtBumon) AndAlso Not Me.txtBumon.Enabled Then Me.txtBumonNm.Focus()

                    ' On result 0 the line stays new while the item code still needs input or is
                    ' not positive; it is added only when an item code is already fixed.
                    If Me.txtBumon.Enabled Then
                        Return
                    ElseIf Me.Bumon <= 0 Then
                        Return
                    End If
                    Me._data.IsNew = False
                    RaiseEvent RowAdded(Me, New EventArgs)
                ' Result 1 adds the line at once, without the item code check.
                Case 1
                    Me._data.IsNew = False
                    RaiseEvent RowAdded(Me, New EventArgs)
                ' When mblnChk_Cancel is set, a bad code is left in place and focus is allowed to
                ' leave; otherwise focus is held and mblnFlgMrsNG is set for the error list.
                Case Else
                    If mblnChk_Cancel Then
                        Return
                    End If
                    e.Cancel = True
                    'ｴﾗｰ時にMLCLICKでｴﾗｰ一覧表示
                    mblnFlgMrsNG = True
            End Select
        Else
            Me.Hinban = Me._data.Main.strHINBAN
            Me.ShowData()
        End If
    End Sub

    ''' <summary>
    ''' Insert sets DontSearch on the model before sending Tab, so the flag is already set when
    ''' focus leaves and txtHinban_Validating runs.
    ''' </summary>
    Private Sub txtHinban_KeyDown(sender As Object, e As KeyEventArgs) Handles txtHinban.KeyDown
        If e.KeyCode = Keys.Insert Then
            e.Handled = True
            Me._data.DontSearch = True
            SendKeys.Send("{TAB}")
        End If
    End Sub
#End Region

#Region "部門"
    ''' <summary>
    ''' A zero code on a new line is skipped. An unchanged positive code only needs to finalise the
    ''' line, and any other code goes to the parent for lookup.
    ''' </summary>
    Private Sub txtBumon_Validating(sender As Object, e As CancelEventArgs) Handles txtBumon.Validating
        Dim parent = Me.FrmMain()
        If parent Is Nothing Then Return

        If Me._data.IsNew AndAlso Me.Bumon = 0 Then Return
        ' With a product code present the line stops being new; with no product code it stays new
        ' even though the item code is valid.
        If Me._data.Main.intBUMON = Me.Bumon AndAlso Me.Bumon > 0 Then
            If Not String.IsNullOrEmpty(Me._data.Main.strHINBAN) Then
                ' 品番のみの未登録品番場合は新規行のままにする
                Me._data.IsNew = False
                RaiseEvent RowAdded(Me, New EventArgs)
            End If
        ElseIf parent.fncCell_ITEM(Me.Bumon, Me._data.Main) = 0 Then
            Me.ShowData()
            ' 商品品名称参照のため値が取れた場合は品番のみ修正の未登録品番場合は新規行のままにする
            If Not String.IsNullOrEmpty(Me._data.Main.strHINBAN) Then
                Me._data.IsNew = False
                RaiseEvent RowAdded(Me, New EventArgs)
            End If
        Else
            ' Same rejection rule as the product code: no focus hold when mblnChk_Cancel is set.
            If mblnChk_Cancel Then
                Return
            End If
            e.Cancel = True
            'ｴﾗｰ時にMLCLICKでｴﾗｰ一覧表示
            mblnFlgMrsNG = True
        End If
    End Sub
#End Region

#Region "商品品名称"
    ''' <summary>
    ''' Free-text fields are copied into the model only when they differ, which avoids a redraw and
    ''' grid refresh on every focus change.
    ''' </summary>
    Private Sub txtBumonNm_Validating(sender As Object, e As CancelEventArgs) Handles txtBumonNm.Validating
        If Me._data.Main.strNAME = Me.BumonNm Then Return

        Me._data.Main.strNAME = Me.BumonNm
        Me.ShowData()
    End Sub
#End Region

#Region "色、カラーコード"
    Private Sub txtColor_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtColor.Validating
        If Me._data.Main.strCOLONAME = Me.Color Then Return

        Me._data.Main.strCOLONAME = Me.Color
        Me.ShowData()

    End Sub

    ''' <summary>
    ''' Colour codes are checked against gdtbColor; 0 clears both the code and the name, and a
    ''' lookup result of "未登録" rejects the code.
    ''' </summary>
    Private Sub txtCOLONo_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtCOLONo.Validating
        If Me._data.Main.intCOLONO = Me.ColoNo Then Return

        ' The name is looked up before checking for 0, but it is only used for a nonzero code.
        Dim strNm = modH0302MF_Get.fncGetNM_MyTable(gdtbColor, Me.ColoNo)
        If Me.ColoNo = 0 Then
            Me._data.Main.intCOLONO = Me.ColoNo
            Me._data.Main.strCOLONAME = String.Empty
            Me.ColorNm = String.Empty
            Me.ShowData()
        Else
            If Not strNm = "未登録" Then
                Me._data.Main.intCOLONO = Me.ColoNo
                Me._data.Main.strCOLONAME = strNm

                Me.ColorNm = strNm
                Me.ShowData()
            Else
                ' cancelとかの解除せず、読み直し無し
                If mblnChk_Cancel Then
                    Return
                End If
                e.Cancel = True
                'ｴﾗｰ時にMLCLICKでｴﾗｰ一覧表示
                mblnFlgMrsNG = True
            End If
        End If
    End Sub
#End Region

#Region "サイズ、数量"
    ''' <summary>
    ''' A zero pattern on a new line is skipped, and an unchanged positive pattern needs no work.
    ''' </summary>
    Private Sub txtSize_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtSize.Validating
        If Me._data.IsNew AndAlso Me.SizePat = 0 Then
            Return
        End If
        If Me._data.Main.intSIZEPAT = Me.SizePat AndAlso Me.SizePat > 0 Then
            Return
        End If

        If modH0302MF_Get.gdtbSIZE IsNot Nothing Then
            ' The size table is keyed by the pattern number plus 700, so pattern 5 is found under
            ' key 705.
            Dim row = modH0302MF_Get.gdtbSIZE.Rows.Find(Me.SizePat + 700)
            If row IsNot Nothing Then
                ' A new pattern resets the quantity to 0 and rebuilds the size list in the model
                ' before the redraw.
                Me._data.Main.decKOSU = 0
                Me._data.Main.intSIZEPAT = Me.SizePat
                Me._data.RefreshSizes()
                Me.ShowData()
                Return
            End If
        End If
        ' When the table is missing or the key is not found, the entry is rejected with a message
        ' unless mblnChk_Cancel is set.
        If mblnChk_Cancel = False Then
            MessageBox.Show("このサイズパターンは登録されていません。", "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            e.Cancel = True
            'ｴﾗｰ時にMLCLICKでｴﾗｰ一覧表示
            mblnFlgMrsNG = True
        End If
    End Sub

    ''' <summary>
    ''' SizePattern reports the total quantity; storing it and redrawing updates Kosu and the cost
    ''' total.
    ''' </summary>
    Private Sub SizePatternKosuChanged(sender As Object, e As KosuChangedEventArgs)
        Me._data.Main.decKOSU = e.Kosu
        Me.ShowData()
    End Sub
#End Region

#Region "定価"
    Private Sub txtTeika_Validating(sender As Object, e As CancelEventArgs) Handles txtTeika.Validating
        If Me._data.Main.decTEIKA = Me.Teika Then Return

        Me._data.Main.decTEIKA = Me.Teika
        Me.ShowData()
    End Sub
#End Region

#Region "原単価"
    ''' <summary>
    ''' Price fields do not compare with the old value: every validation passes the entered price
    ''' and the Main record to the parent, then redraws.
    ''' </summary>
    Private Sub txtDkin_Validating(sender As Object, e As CancelEventArgs) Handles txtDkin.Validating
        Dim parent = Me.FrmMain()

        If parent Is Nothing Then
            Return
        End If

        parent.subCell_DKIN(Me.Dkin, Me._data.Main)

        Me.ShowData()
    End Sub
#End Region

#Region "売単価"
    Private Sub txtUkin_Validating(sender As Object, e As CancelEventArgs) Handles txtUkin.Validating
        Dim parent = Me.FrmMain()

        If parent Is Nothing Then
            Return
        End If

        parent.subCell_UKIN(Me.Ukin, Me._data.Main)

        Me.ShowData()

    End Sub
#End Region

#Region "売単価（税込）"
    Private Sub txtUkins_Validating(sender As Object, e As CancelEventArgs) Handles txtUkins.Validating
        Dim parent = Me.FrmMain()

        If parent Is Nothing Then
            Return
        End If

        parent.subCell_UKINS(Me.Ukins, Me._data.Main)

        Me.ShowData()
    End Sub
#End Region

#Region "季節、TAG"
    ''' <summary>
    ''' A season code is stored only if gdtb季節 knows it. An unknown code leaves the model unchanged,
    ''' and the redraw then puts the stored value back on an existing line.
    ''' </summary>
    Private Sub txtKisetu_Validating(sender As Object, e As CancelEventArgs) Handles txtKisetu.Validating
        If Me._data.Main.intKISETU = Me.Kisetu Then Return
        Dim strNm = modH0302MF_Get.fncGetNM_MyTable(modH0302MF_Get.gdtb季節, Me.Kisetu)
        If strNm = "未登録" Then

        Else
            Me._data.Main.intKISETU = Me.Kisetu
        End If
        Me.ShowData()
    End Sub

    ''' <summary>
    ''' Tag code 0 is always accepted; a positive code must match one entry of glstLayOut.
    ''' </summary>
    Private Sub txtTag_Validating(sender As Object, e As CancelEventArgs) Handles txtTag.Validating
        If Me._data.Main.intLABELNO = Me.TagNo Then Return

        If Me.TagNo = 0 Then
            Me._data.Main.intLABELNO = Me.TagNo
            Me.ShowData()
        ElseIf Me._data.Main.intHINKUBN2 = -1 AndAlso Me.TagNo = 0 Then
            Me._data.Main.intLABELNO = Me.TagNo
            Me.ShowData()
        Else
            ' Each entry is trimmed and read with Val, so an entry of " 12 " matches tag code 12.
            For Each str As String In glstLayOut
                If 0 < Me.TagNo AndAlso Me.TagNo = CInt(Val(Trim(str))) Then
                    Me._data.Main.intLABELNO = Me.TagNo
                    Me.ShowData()
                    Return
                End If
            Next

            ' An unmatched code shows a message and holds focus unless mblnChk_Cancel is set.
            If mblnChk_Cancel = False Then
                MessageBox.Show("このラベルコードは登録にありません。", "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                e.Cancel = True
                'ｴﾗｰ時にMLCLICKでｴﾗｰ一覧表示
                mblnFlgMrsNG = True
            End If
        End If
    End Sub
#End Region
#End Region

#Region "ステータスメッセージ表示"
    ''' <summary>
    ''' Routes a hint to whoever hosts the control, which decides where the footer text is shown.
    ''' </summary>
    Private Sub RaiseFooterMessageEvent(message As String)
        RaiseEvent FooterMessage(Me, New FooterMessageEventArgs(message))

    End Sub

    ''' <summary>
    ''' On entering any field the error flag is cleared, the text is selected so typing replaces it,
    ''' and a hint for that field is raised.
    ''' </summary>
    Private Sub ctrl_Enter(sender As Object, e As EventArgs) Handles txtHinban.Enter, txtBumon.Enter, txtBumonNm.Enter, txtColor.Enter, txtCOLONo.Enter, txtSize.Enter, txtKisetu.Enter, txtTeika.Enter, txtUkin.Enter, txtDkin.Enter, txtUkins.Enter, txtTag.Enter, SizePattern.Enter
        mblnFlgMrsNG = False
        Dim txtClickTemp = TryCast(sender, TextBox)
        If txtClickTemp IsNot Nothing Then
            txtClickTemp.SelectAll()
        End If

        Select Case True
            Case sender Is Me.txtHinban
                RaiseFooterMessageEvent("品番コードを入力して下さい。 ")
            Case sender Is Me.txtBumon
                RaiseFooterMessageEvent("部門コードを入力して下さい。 Homeｷｰ 又は ﾀﾞﾌﾞﾙｸﾘｯｸ で部門一覧")
            Case sender Is Me.txtBumonNm
                RaiseFooterMessageEvent("商品名称を入力して下さい。")
            Case sender Is Me.txtColor
                RaiseFooterMessageEvent("カラー名称を入力して下さい。")
            Case sender Is Me.txtCOLONo
                RaiseFooterMessageEvent("カラーコードを入力して下さい。")
            Case sender Is Me.txtSize
                If gblnSizeNameType Then
                    RaiseFooterMessageEvent("ｻｲｽﾞﾊﾟﾀｰﾝ ｺｰﾄﾞを入力して下さい。")
                Else
                    RaiseFooterMessageEvent("ｻｲｽﾞﾊﾟﾀｰﾝ ｺｰﾄﾞを入力して下さい。Homeｷｰ 又は ﾀﾞﾌﾞﾙｸﾘｯｸ でサイズ一覧")
                End If
            Case sender Is Me.SizePattern
                RaiseFooterMessageEvent("数量を入力してください")
                ' When the chosen pattern has no sizes, focus skips past the quantity grid to the
                ' next control.
                If Not SizePattern.HasSize Then
                    Me.SelectNextControl(Me.SizePattern, True, True, True, True)
                End If
            Case sender Is Me.txtTeika
                RaiseFooterMessageEvent("定価を確認、入力してください")
            Case sender Is Me.txtUkin
                RaiseFooterMessageEvent("税抜の売単価を確認、入力してください")
            Case sender Is Me.txtDkin
                RaiseFooterMessageEvent("原単価を確認、入力してください")
            Case sender Is Me.txtUkins
                RaiseFooterMessageEvent("税込の売単価を確認、入力してください")
            Case sender Is Me.txtKisetu
                RaiseFooterMessageEvent("季節コードを確認、入力してください")
            Case sender Is Me.txtTag
                RaiseFooterMessageEvent("ラベル種別コードを確認、入力してください")
        End Select
    End Sub
#End Region

#Region "マスタ参照"
    ''' <summary>
    ''' Raises MasterGet with the lookup type and returns the code the handler left in the event
    ''' arguments.
    ''' </summary>
    Private Function RaiseMasterGetEvent(type As MasterGetType) As Long
        Dim e As New MasterGetEventArgs(type)
        RaiseEvent MasterGet(Me, e)
        Return e.ReturnCode
    End Function

    ''' <summary>
    ''' Returns -1 only for a box that has no lookup; for every other box it returns 0, even when
    ''' the lookup was cancelled or skipped.
    ''' </summary>
    Private Function ProcMasterGet(sender As Object) As Integer
        Select Case True
            Case sender Is Me.txtBumon
                Dim code = Me.RaiseMasterGetEvent(MasterGetType.Bumon)
                ' A chosen code is written to the box and focus moves on, so the box's Validating
                ' handler checks the value.
                If -1 < code Then
                    Me.Bumon = CInt(code)
                    Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
                End If
            Case sender Is Me.txtCOLONo
                Dim code = Me.RaiseMasterGetEvent(MasterGetType.Color)
                If -1 < code Then
                    Me.ColoNo = CInt(code)
                    Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
                End If
            Case sender Is Me.txtSize
                If gblnSizeNameType = False Then
                    Dim code = Me.RaiseMasterGetEvent(MasterGetType.SizePattern)
                    If -1 < code Then
                        Me.SizePat = CInt(code)
                        Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
                    End If
                End If
            Case sender Is Me.txtKisetu
                Dim code = Me.RaiseMasterGetEvent(MasterGetType.Kisetu)
                If -1 < code Then
                    Me.Kisetu = CInt(code)
                    Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
                End If

            ' For the tag the code is written but focus stays, so it is only checked when the user
            ' leaves the box.
            Case sender Is Me.txtTag
                Dim code = Me.RaiseMasterGetEvent(MasterGetType.TagNo)
                If -1 < code Then
                    Me.TagNo = CInt(code)
                End If
            ' For a size box in size-name mode the function still returns 0, so Home is consumed
            ' without a lookup.
            Case Else
                Return -1
        End Select
        Return 0
    End Function
#End Region

#Region "操作"
    ''' <summary>
    ''' Home opens the lookup for the five code fields and swallows the key when the field has a
    ''' lookup.
    ''' </summary>
    Private Sub ctrl_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBumon.KeyDown, txtCOLONo.KeyDown, txtSize.KeyDown, txtKisetu.KeyDown, txtTag.KeyDown
        If e.KeyCode = Keys.Home Then
            If Me.ProcMasterGet(sender) = 0 Then e.Handled = True
        End If
    End Sub

    '' 内側のコントロールの場合：次のコントロール、 カーソルが端にある 
    '' 端のコントロールの場合：その隣、内側の中で有効なもの 
    '' 下端：下は直下がなくても下 
    Private firstLine As List(Of TextBox)
    Private secondLine As List(Of TextBox)
    ''' <summary>
    ''' Arrow-key navigation between the two rows of boxes. Up and Down use fixed pairs of boxes,
    ''' while Right and Left move within the current row, but only when the caret is already at the
    ''' end or the start of the text.
    ''' </summary>
    Private Sub MoveCell(sender As Object, e As KeyEventArgs)
        Dim currentBox = TryCast(sender, TextBox)
        ' Boxes outside both lists get no arrow handling.
        Dim boxes = If(firstLine.Contains(currentBox), firstLine, If(secondLine.Contains(currentBox), secondLine, Nothing))
        If boxes Is Nothing Then
            Return
        End If
        ' Down and Up only handle the listed boxes; from any other box the key keeps its normal
        ' behaviour.
        If e.KeyCode = Keys.Down Then
            Select Case True
                Case currentBox Is Me.txtHinban
                    If Me.txtBumon.Enabled Then
                        Me.txtBumon.Focus()
                        e.Handled = True
                    ElseIf Me.txtBumonNm.Enabled Then
                        Me.txtBumonNm.Focus()
                        e.Handled = True
                    End If
                Case currentBox Is Me.txtColor Or currentBox Is Me.txtCOLONo
                    txtSize.Focus()
                    e.Handled = True
                Case currentBox Is Me.txtUkin
                    txtUkins.Focus()
                    e.Handled = True
                Case currentBox Is Me.txtKisetu
                    txtTag.Focus()
                    e.Handled = True
            End Select

        ElseIf e.KeyCode = Keys.Up Then
            Select Case True
                Case currentBox Is Me.txtBumon Or currentBox Is Me.txtBumonNm
                    Me.txtHinban.Focus()
                    e.Handled = True
                Case currentBox Is Me.txtSize
                    If Me.txtColor.Enabled Then
                        Me.txtColor.Focus()
                        e.Handled = True
                    ElseIf Me.txtCOLONo.Enabled Then
                        Me.txtCOLONo.Focus()
                        e.Handled = True
                    End If
                Case currentBox Is Me.txtUkins
                    Me.txtUkin.Focus()
                    e.Handled = True
                Case currentBox Is Me.txtTag
                    txtKisetu.Focus()
                    e.Handled = True
            End Select
        ElseIf e.KeyCode = Keys.Right AndAlso currentBox.SelectionStart = currentBox.Text.Length Then

            ' The boxes after the current one are tried in order, skipping disabled and read-only
            ' ones. For example, Right from txtColor in colour-name mode skips the disabled code
            ' box and read-only list price and lands on txtUkin.
            For Each tb In boxes.SkipWhile(Function(t) Not t Is currentBox).Skip(1)
                If tb.Enabled AndAlso Not (tb.ReadOnly) Then
                    tb.Focus()
                    e.Handled = True
                    Return
                End If
            Next
        ElseIf e.KeyCode = Keys.Left AndAlso currentBox.SelectionStart = 0 AndAlso currentBox.SelectionLength = 0 Then

            ' Left requires no selection as well as the caret at 0, and tries the earlier boxes
            ' nearest first.
            For Each tb In boxes.TakeWhile(Function(t) Not t Is currentBox).Reverse
                If tb.Enabled AndAlso Not (tb.ReadOnly) Then
                    tb.Focus()
                    e.Handled = True
                    Return
                End If
            Next

        End If
    End Sub

    ''' <summary>
    ''' Double-click opens the same lookup as Home; the return value is not needed here.
    ''' </summary>
    Private Sub ctrl_DoubleClick(sender As Object, e As EventArgs) Handles txtBumon.DoubleClick, txtCOLONo.DoubleClick, txtSize.DoubleClick, txtKisetu.DoubleClick, txtTag.DoubleClick
        Me.ProcMasterGet(sender)
    End Sub

#End Region


End Class

''' <summary>
''' Carries the footer text from DetailControl to its host; the message is set once in the
''' constructor and read-only after that.
''' </summary>
Public Class FooterMessageEventArgs
    Inherits EventArgs
    Private _message As String

    Public ReadOnly Property Message As String
        Get
            Return _message
        End Get
    End Property

    Public Sub New(message As String)
        _message = message
    End Sub
End Class

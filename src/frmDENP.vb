' Shows a list of slips in a MultiRow grid and lets the user pick one. The caller fills Tenpo,
' Siire, Hinban and DataSource before showing the form. OnShown sets up the F1 and F12 keys on the
' function-key panel, then copies each DetailModel into a DataTable row and binds the table to the
' grid. F12 or the row's select button stores that row's model in SelectedData and closes with OK.
' F1 closes with Cancel.
Imports GrapeCity.Win.MultiRow

Public Class frmDENP

    ' キー押し下げ処理
    Const C_終了 As Integer = 1
    Const C_選択 As Integer = 12

    ''' <summary>
    ''' The getter turns the label text back into an Integer, so it only reads back a value that the
    ''' setter wrote.
    ''' </summary>
    Public Property Tenpo As Integer
        Get
            Return lblTENPO.Text
        End Get
        Set(value As Integer)
            lblTENPO.Text = value.ToString()
            lblTENPONM.Text = fncGetNM_MyTable(gdtbTENPO, value)
        End Set
    End Property

    Public Property Siire As Integer
        Get
            Return lblSiire.Text
        End Get
        Set(value As Integer)
            lblSiire.Text = value.ToString()
            lblSiireNM.Text = fncGetNM_MyTable(gdtbSIIRE, value)
        End Set
    End Property

    Public Property Hinban As String
        Get
            Return lblHinban.Text
        End Get
        Set(value As String)
            lblHinban.Text = value
        End Set
    End Property


    ''' <summary>
    ''' Read only in OnShown, so it must be set before the form is shown.
    ''' </summary>
    Public Property DataSource As IEnumerable(Of DetailModel)
        Get
            Return _DataSource
        End Get
        Set(value As IEnumerable(Of DetailModel))
            _DataSource = value
        End Set
    End Property
    Dim _DataSource As IEnumerable(Of DetailModel)
    Private _selectedData As DetailModel
    ''' <summary>
    ''' 選択された１伝票を取得する
    ''' </summary>
    ''' <returns></returns>
    Public ReadOnly Property SelectedData As DetailModel
        Get
            Return _selectedData
        End Get
    End Property

    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
        lblVer.Text = "Ver " + Me.ProductVersion
        ' InitializeComponent() 呼び出しの後で初期化を追加します。

        Me.Text = "  "
        ' Without this, function keys pressed while the grid has focus would not reach the form's
        ' OnKeyDown override.
        Me.KeyPreview = True '機能キーを画面で受ける場合

        Me.StartPosition = FormStartPosition.CenterScreen
        Me.MaximizeBox = False  ' 拡大ボタン使用不可
        Me.MinimizeBox = False  ' 縮小ボタン使用不可
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        With MrsDENP
            .ScrollBars = ScrollBars.Vertical
        End With
        MyBase.OnLoad(e)
    End Sub

    Protected Overrides Sub OnShown(ByVal e As System.EventArgs)


        '起動時CntFP_Init処理
        CntFP.mcntFP_Init() 'マクロ無し
        '画面項目の書き換え
        'パネルの項目を初期化してからスタートする
        CntFP.mcntFPintF_FUNC(0) = True
        ' The index matches what OnKeyDown passes for the key, so C_終了 = 1 is F1 and C_選択 = 12 is
        ' F12.
        CntFP.mcntFPintF_FUNC(C_終了) = True
        CntFP.mcntFPstrL_NAME(C_終了) = "F1"
        CntFP.mcntFPstrB_NAME(C_終了) = "戻る"
        CntFP.mcntFPcolBColor(C_終了) = Color.LightCoral
        CntFP.mcntFPcolFColor(C_終了) = Color.Black

        CntFP.mcntFPintF_FUNC(C_選択) = True
        CntFP.mcntFPstrL_NAME(C_選択) = "F12"
        CntFP.mcntFPstrB_NAME(C_選択) = "選択"
        CntFP.mcntFPcolBColor(C_選択) = Color.WhiteSmoke
        CntFP.mcntFPcolFColor(C_選択) = Color.DarkGreen

        Me.CntFP.cntsubFP_Disp(1)

        ' If no data source was set, the grid stays unbound and empty.
        If DataSource IsNot Nothing Then

            Dim dt = CreateDataTable()

            For Each dtl In DataSource
                Dim dr = dt.NewRow()
                dr(ColumnNameHelper.DetailModel) = dtl
                dr(ColumnNameHelper.SDATE) = dtl.Main.intHSDate
                dr(ColumnNameHelper.DENP) = dtl.Main.intHDenp
                dr(ColumnNameHelper.BUMON) = dtl.Main.intBUMON
                If gblnColorNameType Then
                    dr(ColumnNameHelper.COLOR) = dtl.Main.strCOLONAME
                Else
                    Dim strColor = fncGetNM_MyTable(gdtbColor, dtl.Main.intCOLONO)

                    ' The placeholder name is swapped for a blank, and Trim then empties it. For
                    ' example, colour number 5 with no name gives "   5: ", while a name "RED "
                    ' gives "   5: RED".
                    If strColor = "未登録" Then
                        strColor = " "
                    End If

                    dr(ColumnNameHelper.COLOR) = $"{dtl.Main.intCOLONO.ToString().PadLeft(4)}: {strColor.Trim()}"
                End If

                For Each gyoIndex As Integer In SubGyoIndex()

                    Dim SubData = dtl(gyoIndex)
                    ' gblnSizeNameType decides whether an empty size is judged by a blank name or
                    ' by a size number below 1. The change is written into the DetailModel object
                    ' itself.
                    If gblnSizeNameType Then
                        If String.IsNullOrWhiteSpace(SubData.strSIZE_NM) Then
                            SubData.decKOSU = 0
                        End If
                    Else
                        If SubData.intSIZENO < 1 Then
                            SubData.decKOSU = 0
                        End If
                    End If
                    dr(ColumnNameHelper.SIZE_NM(gyoIndex)) = SubData.strSIZE_NM
                    dr(ColumnNameHelper.SIZE_KOSU(gyoIndex)) = SubData.decH_KOSU

                Next

                dr(ColumnNameHelper.UKIN) = dtl.Main.decUKINN
                dr(ColumnNameHelper.DKIN) = dtl.Main.decDKINN

                dt.Rows.Add(dr)
            Next

            ' Binding to a DataTable is what makes each grid row's DataBoundItem a DataRowView,
            ' which SelectCommand relies on.
            MrsDENP.DataSource = dt
        End If

        MyBase.OnShown(e)
    End Sub

    Private Function CreateDataTable() As DataTable
        Dim dt As New DataTable

        dt.Columns.Add(ColumnNameHelper.SDATE, GetType(Integer)).DefaultValue = 0
        dt.Columns.Add(ColumnNameHelper.DENP, GetType(Integer)).DefaultValue = 0
        dt.Columns.Add(ColumnNameHelper.BUMON, GetType(Integer)).DefaultValue = 0
        dt.Columns.Add(ColumnNameHelper.COLOR, GetType(String)).DefaultValue = String.Empty

        ' Adds a name column and a count column for each index from SubGyoIndex. OnShown fills
        ' them using the same indexes.
        For Each SzGyo In SubGyoIndex()
            dt.Columns.Add(ColumnNameHelper.SIZE_NM(SzGyo), GetType(String)).DefaultValue = String.Empty
            dt.Columns.Add(ColumnNameHelper.SIZE_KOSU(SzGyo), GetType(Integer)).DefaultValue = 0
        Next

        dt.Columns.Add(ColumnNameHelper.UKIN, GetType(Decimal)).DefaultValue = 0
        dt.Columns.Add(ColumnNameHelper.DKIN, GetType(Decimal)).DefaultValue = 0

        ' Holds the DetailModel object itself, so a selection hands back the caller's object
        ' rather than the values shown on screen.
        dt.Columns.Add(ColumnNameHelper.DetailModel, GetType(DetailModel))

        Return dt
    End Function


    <System.Diagnostics.CodeAnalysis.SuppressMessage("", "IDE1006")>
    Protected Overrides Sub OnKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs)
        'ファンクションキー押し下げ処理
        If e.KeyCode >= Keys.F1 And e.KeyCode <= Keys.F24 Then
            ' Turns the key into a 1-based number: F1 gives 1 and F12 gives 12.
            Me.CntFP.cntFkey_Down_Chk(e.KeyCode - Keys.F1 + 1)
        Else
            MyBase.OnKeyDown(e)
        End If

    End Sub

    Private Sub CntFP_cntFkey_Down(ByVal e As System.Int32) Handles CntFP.cntFkey_Down
        Select Case e
            Case C_終了
                ExitCommand()
            Case C_選択
                ' SelectCommand reads CurrentRow without checking it, so F12 does nothing when no
                ' row is current.
                If MrsDENP.CurrentRow IsNot Nothing Then
                    SelectCommand()
                End If
        End Select
        e = 0 '初期化

    End Sub

    Private Sub MrsDENP_CellContentClick(sender As Object, e As CellEventArgs) Handles MrsDENP.CellContentClick

        ' Only clicks on button cells count, and among them only the cell named btnSELECT selects.
        If TypeOf MrsDENP.CurrentCell Is ButtonCell Then

            Select Case e.CellName

                Case "btnSELECT"
                    SelectCommand()

            End Select

        End If

    End Sub


    Private Sub ExitCommand()
        ' SelectedData is set only in SelectCommand, so after a cancel it holds nothing unless a
        ' selection was made earlier.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub SelectCommand()
        Dim view = DirectCast(MrsDENP.CurrentRow.DataBoundItem, DataRowView)
        ' The row is found through the grid's current row, not through the clicked cell's event
        ' arguments.
        _selectedData = DirectCast(view.Row(ColumnNameHelper.DetailModel), DetailModel)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub


End Class

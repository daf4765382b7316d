' Stand-in for the outside master-search dialog library (FrmMs_Get): lists code and name of one master
' of a company (store, department, supplier, brand, staff, or one kind of the other names), narrowed by a
' code range and by name, and hands back the row picked. The program keeps one instance (gFrmMs_Get) and
' shows it again and again, so the list is made afresh each time the dialog becomes visible.
Imports Oracle.DataAccess.Client

Public Class frmMs_Get
    Inherits Form

    Private Const C_FONT As String = "ＭＳ ゴシック"

    ''' <summary>Set by the program when it opens the connection at start.</summary>
    Public mcnnMate As OracleConnection

    ' ---- inputs ----
    Public mintInKaisya As Integer
    ''' <summary>3 店舗, 5 分類, 8 仕入先, 9 ブランド, 13 その他名称 (kind in mintInMasterSub), 14 担当者.</summary>
    Public mintInMaster As Integer
    Public mintInMasterSub As Integer
    ''' <summary>Condition 1 is a range on the code; it applies when the flag is set or the range is not 0..0.</summary>
    Public mblnInCond1_Flag As Boolean
    Public mstrInCond1_Name As String
    Public mlngInCond1_From As Long
    Public mlngInCond1_To As Long
    ''' <summary>Condition 2: no caller gives it a range (only 0..0 = all), so it narrows nothing.</summary>
    Public mblnInCond2_Flag As Boolean
    Public mstrInCond2_Name As String
    Public mlngInCond2_From As Long
    Public mlngInCond2_To As Long

    ' ---- outputs ----
    Public mblnOutFlag As Boolean
    Public mlngOutCD As Long
    Public mstrOutNM As String

    Private ReadOnly mtxtName As TextBox
    Private ReadOnly mlblCond As Label
    Private ReadOnly mdgvList As DataGridView
    Private ReadOnly mbtnOK As Button
    Private ReadOnly mbtnCancel As Button
    Private mdtvList As DataView

    Public Sub New()
        Me.SuspendLayout()
        Me.Font = New Font(C_FONT, 11.25F)
        Me.Text = "マスター検索"
        Me.ClientSize = New Size(440, 440)
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False

        mdgvList = New DataGridView With {
            .Name = "dgvList", .Dock = DockStyle.Fill, .ReadOnly = True, .AutoGenerateColumns = False,
            .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .AllowUserToResizeRows = False,
            .MultiSelect = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect,
            .RowHeadersVisible = False, .TabIndex = 0}
        mdgvList.Columns.Add(New DataGridViewTextBoxColumn With {
            .Name = "CD", .DataPropertyName = "CD", .HeaderText = "コード", .Width = 100})
        mdgvList.Columns.Add(New DataGridViewTextBoxColumn With {
            .Name = "NM", .DataPropertyName = "NM", .HeaderText = "名称",
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill})
        AddHandler mdgvList.CellDoubleClick, Sub(s, e) If e.RowIndex >= 0 Then subOK()

        Dim pnlTop As New Panel With {.Dock = DockStyle.Top, .Height = 60}
        Dim lblName As New Label With {.Text = "名称", .Location = New Point(8, 10), .AutoSize = True}
        mtxtName = New TextBox With {.Name = "txtName", .Location = New Point(60, 6), .Width = 300, .TabIndex = 1}
        AddHandler mtxtName.TextChanged, Sub(s, e) subFilter()
        mlblCond = New Label With {.Location = New Point(8, 36), .AutoSize = True}
        pnlTop.Controls.AddRange(New Control() {lblName, mtxtName, mlblCond})

        Dim pnlBottom As New Panel With {.Dock = DockStyle.Bottom, .Height = 44}
        mbtnOK = New Button With {.Text = "選択", .Location = New Point(224, 8), .Size = New Size(96, 28), .TabIndex = 2}
        mbtnCancel = New Button With {.Text = "取消", .Location = New Point(332, 8), .Size = New Size(96, 28), .TabIndex = 3}
        AddHandler mbtnOK.Click, Sub(s, e) subOK()
        AddHandler mbtnCancel.Click, Sub(s, e) subCancel()
        pnlBottom.Controls.AddRange(New Control() {mbtnOK, mbtnCancel})

        ' The grid goes in first so that it fills what the two docked panels leave.
        Me.Controls.Add(mdgvList)
        Me.Controls.Add(pnlTop)
        Me.Controls.Add(pnlBottom)
        Me.ResumeLayout(False)
    End Sub

    Protected Overrides Sub OnVisibleChanged(ByVal e As EventArgs)
        MyBase.OnVisibleChanged(e)
        If Me.Visible Then
            mblnOutFlag = False
            subLoad()
            mdgvList.Focus()
        End If
    End Sub

    ''' <summary>Reads code and name of the master named by mintInMaster into the list.</summary>
    Private Sub subLoad()
        Dim strTable As String = ""
        Dim strTitle As String = ""
        Select Case mintInMaster
            Case 3 : strTable = "TENPO" : strTitle = "店舗"
            Case 5 : strTable = "BUMON" : strTitle = "分類"
            Case 8 : strTable = "SIIRE" : strTitle = "仕入先"
            Case 9 : strTable = "MAKER" : strTitle = "ブランド"
            Case 14 : strTable = "TANTO" : strTitle = "担当者"
            Case 13
                strTable = "SONOTA"
                Select Case mintInMasterSub
                    Case 3 : strTitle = "季節"
                    Case 8 : strTitle = "カラー"
                    Case Else : strTitle = "その他名称"
                End Select
        End Select
        Me.Text = strTitle & "検索"

        Dim blnRange As Boolean = mblnInCond1_Flag OrElse mlngInCond1_From <> 0 OrElse mlngInCond1_To <> 0
        mlblCond.Text = If(mblnInCond1_Flag,
                           mstrInCond1_Name & " " & mlngInCond1_From.ToString & " 〜 " & mlngInCond1_To.ToString, "")

        Dim dtb As New DataTable
        If strTable = "" Then
            dtb.Columns.Add("CD", GetType(Long))
            dtb.Columns.Add("NM", GetType(String))
        Else
            Dim cmd As New OracleCommand
            cmd.Connection = mcnnMate
            cmd.BindByName = True
            Dim strSQL As String = "select CD, NM from " & strTable & " where KAISYA = :KAISYA"
            cmd.Parameters.Add("KAISYA", mintInKaisya)
            If strTable = "SONOTA" Then
                strSQL &= " and SYUBETU = :SYUBETU"
                cmd.Parameters.Add("SYUBETU", mintInMasterSub)
            End If
            If blnRange Then
                strSQL &= " and CD between :CD_FROM and :CD_TO"
                cmd.Parameters.Add("CD_FROM", mlngInCond1_From)
                cmd.Parameters.Add("CD_TO", mlngInCond1_To)
            End If
            cmd.CommandText = strSQL & " order by CD"
            Dim da As New OracleDataAdapter(cmd)
            da.Fill(dtb)
        End If

        mdtvList = New DataView(dtb)
        mtxtName.Text = ""
        mdgvList.DataSource = mdtvList
        subFilter()
    End Sub

    ''' <summary>Keeps the rows whose name holds the text of the name box.</summary>
    Private Sub subFilter()
        If mdtvList Is Nothing Then Return
        Dim strFind As String = mtxtName.Text.Trim
        If strFind = "" Then
            mdtvList.RowFilter = ""
        Else
            Dim sb As New System.Text.StringBuilder
            For Each c As Char In strFind
                Select Case c
                    Case "["c, "]"c, "*"c, "%"c : sb.Append("[").Append(c).Append("]")
                    Case "'"c : sb.Append("''")
                    Case Else : sb.Append(c)
                End Select
            Next
            mdtvList.RowFilter = "NM LIKE '%" & sb.ToString & "%'"
        End If
        If mdgvList.Rows.Count > 0 Then
            mdgvList.CurrentCell = mdgvList.Rows(0).Cells(0)
        End If
    End Sub

    ''' <summary>Picks the current row (Enter, double-click, 選択): code and name out, dialog closed with OK.</summary>
    Public Sub subOK()
        If mdgvList.CurrentRow Is Nothing Then Return
        Dim drv As DataRowView = TryCast(mdgvList.CurrentRow.DataBoundItem, DataRowView)
        If drv Is Nothing Then Return
        mlngOutCD = CLng(drv("CD"))
        mstrOutNM = CStr(drv("NM"))
        mblnOutFlag = True
        subClose(DialogResult.OK)
    End Sub

    Private Sub subCancel()
        mblnOutFlag = False
        subClose(DialogResult.Cancel)
    End Sub

    Private Sub subClose(ByVal enmResult As DialogResult)
        Me.DialogResult = enmResult
        If Not Me.Modal Then Me.Hide()
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        Select Case keyData
            Case Keys.Enter
                If Not TypeOf Me.ActiveControl Is Button Then
                    subOK()
                    Return True
                End If
            Case Keys.Escape
                subCancel()
                Return True
        End Select
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

End Class

' Stand-in for the outside size-pattern picker library (FrmSizePatern): lists the size patterns of the
' company (SIZEPTN, CD = pattern + 700) with their size names and hands back the pattern number picked.
' The program keeps one instance (gFrmSizePatern), so the list is made afresh each time it becomes visible.
Imports Oracle.DataAccess.Client

Public Class frmSizePatern
    Inherits Form

    Private Const C_FONT As String = "ＭＳ ゴシック"
    Private Const C_PATERN_BASE As Integer = 700

    ''' <summary>Set by the program when it opens the connection at start.</summary>
    Public mcnnMate As OracleConnection
    ''' <summary>Company whose patterns are listed; set by the program at start (the caller sets only mintInMode).</summary>
    Public mintKaisya As Integer

    ' ---- input ----
    ''' <summary>Set to 0 by the caller; no other mode is used.</summary>
    Public mintInMode As Integer

    ' ---- outputs ----
    Public mblnOutFlag As Boolean
    ''' <summary>The pattern number (SIZEPTN.CD - 700).</summary>
    Public mlngOutCD As Long

    Private ReadOnly mdgvList As DataGridView
    Private ReadOnly mbtnOK As Button
    Private ReadOnly mbtnCancel As Button

    Public Sub New()
        Me.SuspendLayout()
        Me.Font = New Font(C_FONT, 11.25F)
        Me.Text = "サイズパターン選択"
        Me.ClientSize = New Size(640, 400)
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
            .Name = "PTN", .DataPropertyName = "PTN", .HeaderText = "パターン", .Width = 80})
        mdgvList.Columns.Add(New DataGridViewTextBoxColumn With {
            .Name = "NM", .DataPropertyName = "NM", .HeaderText = "名称", .Width = 180})
        mdgvList.Columns.Add(New DataGridViewTextBoxColumn With {
            .Name = "SIZES", .DataPropertyName = "SIZES", .HeaderText = "サイズ",
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill})
        AddHandler mdgvList.CellDoubleClick, Sub(s, e) If e.RowIndex >= 0 Then subOK()

        Dim pnlBottom As New Panel With {.Dock = DockStyle.Bottom, .Height = 44}
        mbtnOK = New Button With {.Text = "選択", .Location = New Point(424, 8), .Size = New Size(96, 28), .TabIndex = 1}
        mbtnCancel = New Button With {.Text = "取消", .Location = New Point(532, 8), .Size = New Size(96, 28), .TabIndex = 2}
        AddHandler mbtnOK.Click, Sub(s, e) subOK()
        AddHandler mbtnCancel.Click, Sub(s, e) subCancel()
        pnlBottom.Controls.AddRange(New Control() {mbtnOK, mbtnCancel})

        Me.Controls.Add(mdgvList)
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

    ''' <summary>Reads the company's size patterns; the size names NM_1..NM_10 are shown joined.</summary>
    Private Sub subLoad()
        Dim cmd As New OracleCommand
        cmd.Connection = mcnnMate
        cmd.BindByName = True
        cmd.CommandText = "select CD, NM, NM_1, NM_2, NM_3, NM_4, NM_5, NM_6, NM_7, NM_8, NM_9, NM_10" &
                          " from SIZEPTN where KAISYA = :KAISYA order by CD"
        cmd.Parameters.Add("KAISYA", mintKaisya)
        Dim dtb As New DataTable
        Dim da As New OracleDataAdapter(cmd)
        da.Fill(dtb)

        dtb.Columns.Add("PTN", GetType(Long))
        dtb.Columns.Add("SIZES", GetType(String))
        For Each dr As DataRow In dtb.Rows
            dr("PTN") = CLng(dr("CD")) - C_PATERN_BASE
            Dim lstNM As New List(Of String)
            For i As Integer = 1 To 10
                Dim strNM As String = If(IsDBNull(dr("NM_" & i)), "", CStr(dr("NM_" & i)).Trim)
                If strNM <> "" Then lstNM.Add(strNM)
            Next
            dr("SIZES") = String.Join(" ", lstNM)
        Next

        mdgvList.DataSource = dtb
        If mdgvList.Rows.Count > 0 Then
            mdgvList.CurrentCell = mdgvList.Rows(0).Cells(0)
        End If
    End Sub

    ''' <summary>Picks the current row (Enter, double-click, 選択): pattern number out, dialog closed with OK.</summary>
    Public Sub subOK()
        If mdgvList.CurrentRow Is Nothing Then Return
        Dim drv As DataRowView = TryCast(mdgvList.CurrentRow.DataBoundItem, DataRowView)
        If drv Is Nothing Then Return
        mlngOutCD = CLng(drv("PTN"))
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

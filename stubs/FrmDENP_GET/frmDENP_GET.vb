' Stand-in for the outside slip-search dialog library (FrmDENP_GET): lists the order slips (HACY, KUBN 1,
' one row per order key) or the purchase slips (SITZ_T) of a company that match the given conditions, and
' hands back the key of the slip picked. The program keeps one instance (mobjDENP_Get), so the list is made
' afresh each time the dialog becomes visible.
Imports Oracle.DataAccess.Client

Public Class frmDENP_GET
    Inherits Form

    Private Const C_FONT As String = "ＭＳ ゴシック"
    Private Const C_DENPNO_HACY As Integer = 33      ' order slips
    Private Const C_KUBN_HACY As Integer = 1

    ''' <summary>The connection; the caller sets it before each show.</summary>
    Public mcnnMate As OracleConnection

    ' ---- inputs (0 or Nothing: any) ----
    ''' <summary>Set to 1 by the caller; no other mode is used.</summary>
    Public gintInMode As Integer
    ''' <summary>33: order slips (HACY); otherwise (37): purchase slips (SITZ_T).</summary>
    Public gintInDenpNo As Integer
    Public gintInIKaisya As Integer
    ''' <summary>Slip kind (SITZ_T.KUBN); purchase slips only.</summary>
    Public gintIn区分 As Integer
    Public gintIn処理日付 As Integer
    Public gintIn伝票日付 As Integer
    Public gintIn店舗 As Integer
    Public glngIn担当者 As Long
    Public gintIn伝票番号 As Integer
    Public gintIn仕入先 As Integer

    ' ---- outputs ----
    Public gblnOutFlag As Boolean
    ''' <summary>The slip's KUBN (1 for orders; 1, 2, 11 or 12 for purchase slips).</summary>
    Public gintOut区分 As Integer
    Public gintOut店舗 As Integer
    Public gintOut仕入先 As Integer
    Public gintOut伝票番号 As Integer
    ''' <summary>S_DATE.</summary>
    Public gintOut処理日付 As Integer
    ''' <summary>DDATE (for orders S_DATE).</summary>
    Public gintOut伝票日付 As Integer
    ''' <summary>SITZ_T.SEQ (0 for orders).</summary>
    Public gintOut連番 As Integer

    Private ReadOnly mdgvList As DataGridView
    Private ReadOnly mbtnOK As Button
    Private ReadOnly mbtnCancel As Button

    Public Sub New()
        Me.SuspendLayout()
        Me.Font = New Font(C_FONT, 11.25F)
        Me.Text = "伝票検索"
        Me.ClientSize = New Size(760, 440)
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
        subAddColumn("S_DATE", "処理日付", 110, "0000/00/00")
        subAddColumn("KUBN", "区分", 60, "00")
        subAddColumn("TENPO", "店舗", 70, "")
        subAddColumn("SIIRE", "仕入先", 90, "")
        subAddColumn("DENP", "伝票番号", 100, "")
        subAddColumn("DDATE", "伝票日付", 110, "0000/00/00")
        subAddColumn("GYOSU", "件数", 70, "#,0")
        subAddColumn("KOSU", "数量", 100, "#,0.##")
        AddHandler mdgvList.CellDoubleClick, Sub(s, e) If e.RowIndex >= 0 Then subOK()

        Dim pnlBottom As New Panel With {.Dock = DockStyle.Bottom, .Height = 44}
        mbtnOK = New Button With {.Text = "選択", .Location = New Point(544, 8), .Size = New Size(96, 28), .TabIndex = 1}
        mbtnCancel = New Button With {.Text = "取消", .Location = New Point(652, 8), .Size = New Size(96, 28), .TabIndex = 2}
        AddHandler mbtnOK.Click, Sub(s, e) subOK()
        AddHandler mbtnCancel.Click, Sub(s, e) subCancel()
        pnlBottom.Controls.AddRange(New Control() {mbtnOK, mbtnCancel})

        Me.Controls.Add(mdgvList)
        Me.Controls.Add(pnlBottom)
        Me.ResumeLayout(False)
    End Sub

    Private Sub subAddColumn(ByVal strName As String, ByVal strHeader As String, ByVal intWidth As Integer,
                             ByVal strFormat As String)
        Dim col As New DataGridViewTextBoxColumn With {
            .Name = strName, .DataPropertyName = strName, .HeaderText = strHeader, .Width = intWidth}
        col.DefaultCellStyle.Format = strFormat
        col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        mdgvList.Columns.Add(col)
    End Sub

    Protected Overrides Sub OnVisibleChanged(ByVal e As EventArgs)
        MyBase.OnVisibleChanged(e)
        If Me.Visible Then
            gblnOutFlag = False
            subLoad()
            mdgvList.Focus()
        End If
    End Sub

    ''' <summary>Reads the slips that match the inputs, newest processing date first.</summary>
    Private Sub subLoad()
        Dim blnHACY As Boolean = (gintInDenpNo = C_DENPNO_HACY)
        Dim cmd As New OracleCommand
        cmd.Connection = mcnnMate
        cmd.BindByName = True
        Dim strSQL As String
        If blnHACY Then
            Me.Text = "発注伝票検索"
            strSQL = "select KUBN, S_DATE, TENPO, SIIRE, DENP, S_DATE as DDATE, 0 as SEQ," &
                     " count(*) as GYOSU, sum(KOSU) as KOSU" &
                     " from HACY where KAISYA = :KAISYA and KUBN = :KUBN"
            cmd.Parameters.Add("KAISYA", gintInIKaisya)
            cmd.Parameters.Add("KUBN", C_KUBN_HACY)
            strSQL &= fncCond(cmd, "S_DATE", "S_DATE", gintIn処理日付)
            strSQL &= fncCond(cmd, "S_DATE", "DDATE", gintIn伝票日付)
            strSQL &= fncCond(cmd, "TENPO", "TENPO", gintIn店舗)
            strSQL &= fncCond(cmd, "TANTO", "TANTO", glngIn担当者)
            strSQL &= fncCond(cmd, "DENP", "DENP", gintIn伝票番号)
            strSQL &= fncCond(cmd, "SIIRE", "SIIRE", gintIn仕入先)
            strSQL &= " group by KUBN, S_DATE, TENPO, SIIRE, DENP" &
                      " order by S_DATE desc, TENPO, SIIRE, DENP desc"
        Else
            Me.Text = "仕入伝票検索"
            strSQL = "select T.KUBN, T.S_DATE, T.TENPO, T.SIIRE, T.DENP, T.DDATE, T.SEQ," &
                     " (select count(*) from SITZ_M M where M.KAISYA = T.KAISYA and M.SEQ = T.SEQ) as GYOSU," &
                     " T.TKOSU as KOSU" &
                     " from SITZ_T T where T.KAISYA = :KAISYA"
            cmd.Parameters.Add("KAISYA", gintInIKaisya)
            strSQL &= fncCond(cmd, "T.KUBN", "KUBN", gintIn区分)
            strSQL &= fncCond(cmd, "T.S_DATE", "S_DATE", gintIn処理日付)
            strSQL &= fncCond(cmd, "T.DDATE", "DDATE", gintIn伝票日付)
            strSQL &= fncCond(cmd, "T.TENPO", "TENPO", gintIn店舗)
            strSQL &= fncCond(cmd, "T.TANTO", "TANTO", glngIn担当者)
            strSQL &= fncCond(cmd, "T.DENP", "DENP", gintIn伝票番号)
            strSQL &= fncCond(cmd, "T.SIIRE", "SIIRE", gintIn仕入先)
            strSQL &= " order by T.S_DATE desc, T.TENPO, T.SIIRE, T.DENP desc, T.SEQ desc"
        End If
        cmd.CommandText = strSQL
        Dim dtb As New DataTable
        Dim da As New OracleDataAdapter(cmd)
        da.Fill(dtb)

        mdgvList.DataSource = dtb
        If mdgvList.Rows.Count > 0 Then
            mdgvList.CurrentCell = mdgvList.Rows(0).Cells(0)
        End If
    End Sub

    ''' <summary>An equality condition on a column, or nothing when the value is 0 (any).</summary>
    Private Function fncCond(ByVal cmd As OracleCommand, ByVal strColumn As String, ByVal strBind As String,
                             ByVal lngValue As Long) As String
        If lngValue = 0 Then Return ""
        cmd.Parameters.Add(strBind, lngValue)
        Return " and " & strColumn & " = :" & strBind
    End Function

    ''' <summary>Picks the current row (Enter, double-click, 選択): the slip's key out, dialog closed with OK.</summary>
    Public Sub subOK()
        If mdgvList.CurrentRow Is Nothing Then Return
        Dim drv As DataRowView = TryCast(mdgvList.CurrentRow.DataBoundItem, DataRowView)
        If drv Is Nothing Then Return
        gintOut区分 = CInt(drv("KUBN"))
        gintOut店舗 = CInt(drv("TENPO"))
        gintOut仕入先 = CInt(drv("SIIRE"))
        gintOut伝票番号 = CInt(drv("DENP"))
        gintOut処理日付 = CInt(drv("S_DATE"))
        gintOut伝票日付 = CInt(drv("DDATE"))
        gintOut連番 = CInt(drv("SEQ"))
        gblnOutFlag = True
        subClose(DialogResult.OK)
    End Sub

    Private Sub subCancel()
        gblnOutFlag = False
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

''' <summary>
''' 画面設定: 画面項目 2～14（gudt項目）の名称・レベル・初期化・TAB順・TABSTOP・フォーカス・初期値・ガイドを編集します。
''' 保存は DialogResult.Yes（XML への保存は呼び出し元）、取消は Cancel
''' </summary>
Public Class frmH0302KG_設定
    Inherits Form

    ''' <summary>
    ''' The grid's column order is fixed by the constructor loop. btnYes_Click reads cells 0 to 7 by
    ''' position, so a column added or moved there must be matched in that handler.
    ''' </summary>
    Friend WithEvents dgv項目 As New DataGridView With {
        .Dock = DockStyle.Top, .Height = 380, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False,
        .RowHeadersVisible = False, .Font = New Font("ＭＳ ゴシック", 10.0!)}
    Friend WithEvents btnYes As New Button With {.Text = "保存", .Location = New Point(560, 390), .Size = New Size(100, 32)}
    Friend WithEvents btnCancel As New Button With {.Text = "取消", .Location = New Point(670, 390), .Size = New Size(100, 32)}

    Public Sub New()
        Me.Text = "画面設定"
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.ClientSize = New Size(780, 430)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        ' With CancelButton set, pressing Esc clicks btnCancel and returns Cancel.
        Me.CancelButton = btnCancel
        For Each strCol As String In {"項目名", "レベル", "初期化", "TAB順", "TABSTOP", "フォーカス", "初期値", "ガイド"}
            dgv項目.Columns.Add(strCol, strCol)
        Next
        ' Adds one row per header item, from 区分 (2) through 発注伝番 (14), so there are 13 rows. Row
        ' index = item index − 2. btnYes_Click depends on this mapping, so rows are never added or
        ' removed (both are disabled on the grid).
        For intI As Integer = KeyCtrl.区分 To KeyCtrl.発注伝番
            With gudt項目(intI)
                dgv項目.Rows.Add(.strName, .intLevel, .intInit, .intIndex, .intTabStop, .intFocus, .strNewSet, .strMemo1)
            End With
        Next
        dgv項目.AutoResizeColumns()
        Me.Controls.AddRange({dgv項目, btnYes, btnCancel})
    End Sub

    Private Sub btnYes_Click(sender As Object, e As EventArgs) Handles btnYes.Click
        ' EndEdit commits a cell that is still being edited. Without it, the value typed into the
        ' current cell would not yet be in Value when it is read below.
        dgv項目.EndEdit()
        For intI As Integer = KeyCtrl.区分 To KeyCtrl.発注伝番
            ' Reverses the row mapping. For example, 店舗 (5) is read from row 5 − 2 = 3.
            Dim cells = dgv項目.Rows(intI - KeyCtrl.区分).Cells
            With gudt項目(intI)
                ' "" & Value turns an empty (Nothing) cell into "" before it is stored or
                ' converted. strName is stored untrimmed, while strNewSet and strMemo1 are
                ' trimmed. strMemo2 has no column and keeps its value.
                .strName = "" & cells(0).Value
                .intLevel = fncCheck_CInt("" & cells(1).Value)
                .intInit = fncCheck_CInt("" & cells(2).Value)
                .intIndex = fncCheck_CInt("" & cells(3).Value)
                .intTabStop = fncCheck_CInt("" & cells(4).Value)
                .intFocus = fncCheck_CInt("" & cells(5).Value)
                .strNewSet = ("" & cells(6).Value).Trim
                .strMemo1 = ("" & cells(7).Value).Trim
            End With
        Next
        ' gudt項目 is already updated in memory at this point. Setting DialogResult closes the modal
        ' form, and the caller decides whether to save.
        Me.DialogResult = DialogResult.Yes
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' gudt項目 is written only in btnYes_Click, so on this path the items keep their values from
        ' before the dialog.
        Me.DialogResult = DialogResult.Cancel
    End Sub
End Class

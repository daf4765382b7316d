''' <summary>
''' ラベル一覧: Label フォルダのレイアウト（glstLayOut）から選びます。選んだラベル番号は gintOutLabel、取消は 0
''' </summary>
Public Class frmLabelList
    Inherits Form

    ''' <summary>
    ''' The caller reads this after the dialog closes. It is reset to 0 in OnLoad on every show, so
    ''' 0 means nothing was chosen.
    ''' </summary>
    Public gintOutLabel As Integer
    Friend WithEvents lstLabel As New ListBox With {.Dock = DockStyle.Fill, .Font = New Font("ＭＳ ゴシック", 12.0!)}

    Public Sub New()
        Me.Text = "ラベル一覧"
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.ClientSize = New Size(300, 320)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        ' KeyPreview sends Enter and Esc to OnKeyDown even while the list box has focus.
        Me.KeyPreview = True
        Me.Controls.Add(lstLabel)
    End Sub

    Protected Overrides Sub OnLoad(e As EventArgs)
        gintOutLabel = 0
        lstLabel.Items.Clear()
        lstLabel.Items.AddRange(glstLayOut.ToArray)
        ' Preselecting the first entry lets Enter pick it at once. With an empty list,
        ' SelectedItem stays Nothing, so subSelect returns without closing the form.
        If lstLabel.Items.Count > 0 Then lstLabel.SelectedIndex = 0
        MyBase.OnLoad(e)
    End Sub

    Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.Enter
                subSelect()
            Case Keys.Escape
                Me.DialogResult = DialogResult.Cancel
        End Select
        MyBase.OnKeyDown(e)
    End Sub

    Private Sub lstLabel_DoubleClick(sender As Object, e As EventArgs) Handles lstLabel.DoubleClick
        subSelect()
    End Sub

    ''' <summary>選択中のレイアウト名（"  5.mllay"）のラベル番号を返して閉じます</summary>
    Public Sub subSelect()
        If lstLabel.SelectedItem Is Nothing Then Return
        ' Trim removes the leading pad, and Val reads the leading number. For example, "  5.mllay"
        ' becomes "5.mllay", Val returns 5, and gintOutLabel = 5.
        gintOutLabel = CInt(Val(Trim(lstLabel.SelectedItem.ToString)))
        Me.DialogResult = DialogResult.OK
    End Sub
End Class

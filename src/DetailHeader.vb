''' <summary>
''' 明細入力（DetailControl）の項目名。項目の位置は DetailControl の入力欄に合わせます
''' </summary>
Public Class DetailHeader
    Inherits UserControl

    ''' <summary>
    ''' Builds the header in two 33-pixel tiers. The size-quantity heading is 66 high, so it covers
    ''' both tiers from x 214 to 684. Both tiers end at the same right edge, 896 + 45 = 941.
    ''' </summary>
    Public Sub New()
        '名称, 左, 上, 幅, 高さ
        Dim aryItem(,) As Object = {
            {"品番", 0, 0, 128, 33}, {"カラー", 128, 0, 86, 33}, {"サイズ別 数量", 214, 0, 470, 66},
            {"定価", 684, 0, 57, 33}, {"売単価", 741, 0, 73, 33}, {"原単価", 814, 0, 82, 33}, {"季節", 896, 0, 45, 33},
            {"部門", 0, 33, 45, 33}, {"品名", 45, 33, 124, 33}, {"ｻｲｽﾞ", 169, 33, 45, 33},
            {"数量", 684, 33, 57, 33}, {"税込売価", 741, 33, 73, 33}, {"原価計", 814, 33, 82, 33}, {"ﾗﾍﾞﾙ", 896, 33, 45, 33}}
        ' GetUpperBound(0) is the last row index, 13 for the 14 entries, so every entry becomes
        ' one label.
        For intI As Integer = 0 To aryItem.GetUpperBound(0)
            ' Labels are added in table order at fixed pixel positions; no anchoring is set, so
            ' they do not move when the control resizes.
            Me.Controls.Add(New Label With {
                .Text = CStr(aryItem(intI, 0)),
                .Location = New Point(CInt(aryItem(intI, 1)), CInt(aryItem(intI, 2))),
                .Size = New Size(CInt(aryItem(intI, 3)), CInt(aryItem(intI, 4))),
                .TextAlign = ContentAlignment.MiddleCenter,
                .BorderStyle = BorderStyle.FixedSingle,
                .BackColor = Color.FromArgb(0, 0, 128),
                .ForeColor = Color.White,
                .Font = New Font("ＭＳ ゴシック", 9.75!)})
        Next
    End Sub
End Class

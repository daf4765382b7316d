' Stand-in for the outside cntHaedPanel library: the header panel at the top of the main form. It
' shows the title, program id and version, then store, terminal and staff, from mcntHP_NAME(0..9).

Public Class cntHeadPanel
    Inherits UserControl

    Private Const C_FONT As String = "ＭＳ ゴシック"
    Private Const C_ITEMS As Integer = 10

    ''' <summary>
    ''' 0 title, 1 program id, 2 version, 3/4 store label and number, 5/6 terminal label and number,
    ''' 7/8/9 staff label, code and name. Shown by mcntHP_Disp.
    ''' </summary>
    Public mcntHP_NAME(C_ITEMS - 1) As String

    Private ReadOnly mlblItem(C_ITEMS - 1) As Label

    Public Sub New()
        Me.SuspendLayout()
        ' Bounds are x, y, width, height inside the 1012 x 96 panel. The bottom left corner stays
        ' free for the mode and printer labels the form lays over it.
        Dim intBounds(,) As Integer = {
            {4, 8, 640, 36},
            {780, 8, 100, 18},
            {880, 8, 126, 18},
            {300, 66, 80, 20},
            {380, 66, 60, 20},
            {450, 66, 80, 20},
            {530, 66, 40, 20},
            {590, 66, 64, 20},
            {654, 66, 60, 20},
            {720, 66, 286, 20}}
        For i As Integer = 0 To C_ITEMS - 1
            mlblItem(i) = New Label With {
                .Font = New Font(C_FONT, If(i = 0, 20.25F, 11.25F)),
                .TextAlign = If(i = 2, ContentAlignment.MiddleRight, ContentAlignment.MiddleLeft),
                .AutoEllipsis = True}
            mlblItem(i).SetBounds(intBounds(i, 0), intBounds(i, 1), intBounds(i, 2), intBounds(i, 3))
            Me.Controls.Add(mlblItem(i))
        Next
        Me.ResumeLayout(False)
        mcntHP_Init()
    End Sub

    ''' <summary>Clears the ten items.</summary>
    Public Sub mcntHP_Init()
        mcntHP_NAME = New String(C_ITEMS - 1) {}
        For i As Integer = 0 To C_ITEMS - 1
            mcntHP_NAME(i) = ""
        Next
    End Sub

    ''' <summary>Shows the items in their places.</summary>
    Public Sub mcntHP_Disp()
        For i As Integer = 0 To C_ITEMS - 1
            mlblItem(i).Text = If(i < mcntHP_NAME.Length, mcntHP_NAME(i), "")
        Next
    End Sub

End Class

' Stand-in for the outside cntFkeyPanel86 library: the function-key panel of the slip search form.
' Twelve key buttons show slots 1-12 (or 13-24); a key or a click on a button raises cntFkey_Down
' for a slot that is switched on.

Public Class cntFkeyPanel86
    Inherits UserControl

    Private Const C_FONT As String = "ＭＳ ゴシック"
    Private Const C_KEYS As Integer = 12

    Public Event cntFkey_Down(ByVal e As Int32)

    ' Slots 0 to 24; slot n is key Fn.
    Public mcntFPintF_FUNC(24) As Boolean
    Public mcntFPstrL_NAME(24) As String
    Public mcntFPstrB_NAME(24) As String
    Public mcntFPcolBColor(24) As Color
    Public mcntFPcolFColor(24) As Color

    Private ReadOnly mlblKey(C_KEYS - 1) As Label
    Private ReadOnly mbtnKey(C_KEYS - 1) As Button
    ''' <summary>0 while slots 1-12 are shown, 12 while slots 13-24 are shown.</summary>
    Private mintOffset As Integer = 0

    Public Sub New()
        Me.SuspendLayout()
        For i As Integer = 0 To C_KEYS - 1
            mlblKey(i) = New Label With {
                .Font = New Font(C_FONT, 9.0F),
                .TextAlign = ContentAlignment.MiddleCenter}
            mbtnKey(i) = New Button With {
                .Font = New Font(C_FONT, 11.25F),
                .TabStop = False,
                .Tag = i + 1,
                .UseVisualStyleBackColor = False}
            AddHandler mbtnKey(i).Click, AddressOf btnKey_Click
            Me.Controls.Add(mlblKey(i))
            Me.Controls.Add(mbtnKey(i))
        Next
        Me.ResumeLayout(False)
        mcntFP_Init()
    End Sub

    ''' <summary>Clears every slot.</summary>
    Public Sub mcntFP_Init()
        mcntFPintF_FUNC = New Boolean(24) {}
        mcntFPstrL_NAME = New String(24) {}
        mcntFPstrB_NAME = New String(24) {}
        mcntFPcolBColor = New Color(24) {}
        mcntFPcolFColor = New Color(24) {}
        For i As Integer = 0 To 24
            mcntFPstrL_NAME(i) = ""
            mcntFPstrB_NAME(i) = ""
        Next
        mintOffset = 0
    End Sub

    ''' <summary>1: keys F1-F12, 2: keys F13-F24.</summary>
    Public Sub cntsubFP_Disp(ByVal intMode As Integer)
        If intMode <> 1 AndAlso intMode <> 2 Then Return
        mintOffset = If(intMode = 2, C_KEYS, 0)
        For i As Integer = 0 To C_KEYS - 1
            Dim intSlot As Integer = i + 1 + mintOffset
            Dim strL As String = mcntFPstrL_NAME(intSlot)
            If String.IsNullOrEmpty(strL) Then strL = "F" & (i + 1).ToString
            mlblKey(i).Text = strL
            With mbtnKey(i)
                .Text = mcntFPstrB_NAME(intSlot)
                .BackColor = If(mcntFPcolBColor(intSlot).IsEmpty, SystemColors.Control, mcntFPcolBColor(intSlot))
                .ForeColor = If(mcntFPcolFColor(intSlot).IsEmpty, SystemColors.ControlText, mcntFPcolFColor(intSlot))
                .Enabled = mcntFPintF_FUNC(intSlot)
            End With
        Next
    End Sub

    ''' <summary>Key n pressed; raises cntFkey_Down only for a slot that is switched on.</summary>
    Public Sub cntFkey_Down_Chk(ByVal intNo As Integer)
        If mintOffset > 0 AndAlso intNo >= 1 AndAlso intNo <= C_KEYS Then intNo += mintOffset
        If intNo < 0 OrElse intNo > 24 Then Return
        If Not mcntFPintF_FUNC(intNo) Then Return
        RaiseEvent cntFkey_Down(intNo)
    End Sub

    Private Sub btnKey_Click(ByVal sender As Object, ByVal e As EventArgs)
        cntFkey_Down_Chk(CInt(CType(sender, Button).Tag))
    End Sub

    Protected Overrides Sub OnLayout(ByVal e As LayoutEventArgs)
        MyBase.OnLayout(e)
        If mbtnKey(0) Is Nothing Then Return
        Const cMargin As Integer = 4
        Const cGap As Integer = 2
        Const cGroupGap As Integer = 10
        Const cLblH As Integer = 16
        Dim intW As Integer = Me.ClientSize.Width
        Dim intH As Integer = Me.ClientSize.Height
        ' Twelve keys in three groups of four, the name above each button.
        Dim intKeyW As Integer = Math.Max((intW - 2 * cMargin - 2 * cGroupGap - (C_KEYS - 1) * cGap) \ C_KEYS, 10)
        Dim intBtnY As Integer = cMargin + cLblH
        Dim intBtnH As Integer = Math.Max(intH - intBtnY - cMargin, 10)
        Dim intX As Integer = cMargin
        For i As Integer = 0 To C_KEYS - 1
            If i > 0 AndAlso i Mod 4 = 0 Then intX += cGroupGap
            mlblKey(i).SetBounds(intX, cMargin, intKeyW, cLblH)
            mbtnKey(i).SetBounds(intX, intBtnY, intKeyW, intBtnH)
            intX += intKeyW + cGap
        Next
    End Sub

End Class

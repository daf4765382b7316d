' Stand-in for the outside cntFkeyPanel library: the function-key panel at the bottom of the main
' form. It holds a message line, a progress bar and twelve key buttons that show slots 1-12, or
' slots 13-24 while Shift is held.

Public Class cntFkeyPanel
    Inherits UserControl

    Private Const C_FONT As String = "ＭＳ ゴシック"
    Private Const C_KEYS As Integer = 12

    ''' <summary>Raised for a key whose slot is switched on (mcntFPintF_FUNC).</summary>
    Public Event cntFkey_Down(ByVal e As Integer)
    ''' <summary>Raised with True when the mouse goes down on a key and False when it comes up.</summary>
    Public Event cntFkey_Mouse(ByVal e As Boolean, ByVal intI As Integer)

    ' Slots 0 to 24; slot n is key Fn, slots 13-24 are the keys with Shift.
    Public mcntFPintF_FUNC(24) As Boolean
    Public mcntFPstrL_NAME(24) As String
    Public mcntFPstrB_NAME(24) As String
    Public mcntFPcolBColor(24) As Color
    Public mcntFPcolFColor(24) As Color
    ''' <summary>(0) is the progress bar value in percent, shown by cntsubFP_Disp(6).</summary>
    Public mcntFPintPbar(24) As Integer
    ''' <summary>Message line, shown by cntsubFP_Disp(5).</summary>
    Public mcntFPstrMsg As String = ""

    Private ReadOnly mlblMsg As Label
    Private ReadOnly mpbrBar As ProgressBar
    Private ReadOnly mlblKey(C_KEYS - 1) As Label
    Private ReadOnly mbtnKey(C_KEYS - 1) As FkeyButton
    ''' <summary>0 while slots 1-12 are shown, 12 while slots 13-24 are shown.</summary>
    Private mintOffset As Integer = 0

    Public Sub New()
        Me.SuspendLayout()
        mlblMsg = New Label With {
            .Font = New Font(C_FONT, 12.0F),
            .BorderStyle = BorderStyle.Fixed3D,
            .BackColor = SystemColors.Window,
            .TextAlign = ContentAlignment.MiddleLeft,
            .AutoEllipsis = True}
        mpbrBar = New ProgressBar With {.Minimum = 0, .Maximum = 100, .Visible = False}
        Me.Controls.Add(mlblMsg)
        Me.Controls.Add(mpbrBar)
        For i As Integer = 0 To C_KEYS - 1
            mlblKey(i) = New Label With {
                .Font = New Font(C_FONT, 9.0F),
                .TextAlign = ContentAlignment.MiddleCenter}
            mbtnKey(i) = New FkeyButton(Me, i + 1) With {
                .Font = New Font(C_FONT, 11.25F),
                .TabStop = False,
                .UseVisualStyleBackColor = False}
            Me.Controls.Add(mlblKey(i))
            Me.Controls.Add(mbtnKey(i))
        Next
        Me.ResumeLayout(False)
        mcntFP_Init()
    End Sub

    ''' <summary>Clears every slot and the message.</summary>
    Public Sub mcntFP_Init()
        mcntFPintF_FUNC = New Boolean(24) {}
        mcntFPstrL_NAME = New String(24) {}
        mcntFPstrB_NAME = New String(24) {}
        mcntFPcolBColor = New Color(24) {}
        mcntFPcolFColor = New Color(24) {}
        mcntFPintPbar = New Integer(24) {}
        For i As Integer = 0 To 24
            mcntFPstrL_NAME(i) = ""
            mcntFPstrB_NAME(i) = ""
        Next
        mcntFPstrMsg = ""
        mintOffset = 0
    End Sub

    ''' <summary>
    ''' 1: keys F1-F12, 2: keys F13-F24 (Shift held), 5: the message line, 6: the progress bar.
    ''' </summary>
    Public Sub cntsubFP_Disp(ByVal intMode As Integer)
        Select Case intMode
            Case 1, 2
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
            Case 5
                mlblMsg.Text = mcntFPstrMsg
            Case 6
                Dim intValue As Integer = mcntFPintPbar(0)
                If intValue > 0 Then
                    mpbrBar.Value = Math.Min(intValue, mpbrBar.Maximum)
                    mpbrBar.Visible = True
                Else
                    mpbrBar.Value = 0
                    mpbrBar.Visible = False
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Key n pressed (1-24). While the Shift row is shown, keys 1-12 stand for slots 13-24.
    ''' Raises cntFkey_Down only for a slot that is switched on.
    ''' </summary>
    Public Sub cntFkey_Down_Chk(ByVal intNo As Integer)
        If mintOffset > 0 AndAlso intNo >= 1 AndAlso intNo <= C_KEYS Then intNo += mintOffset
        If intNo < 0 OrElse intNo > 24 Then Return
        If Not mcntFPintF_FUNC(intNo) Then Return
        RaiseEvent cntFkey_Down(intNo)
    End Sub

    ''' <summary>Puts focus on the button of slot n.</summary>
    Public Sub cntsubFP_Focus(ByVal intNo As Integer)
        If intNo < 1 OrElse intNo > 24 Then Return
        mbtnKey((intNo - 1) Mod C_KEYS).Focus()
    End Sub

    Protected Overrides Sub OnLayout(ByVal e As LayoutEventArgs)
        MyBase.OnLayout(e)
        If mlblMsg Is Nothing Then Return
        Dim intW As Integer = Me.ClientSize.Width
        Dim intH As Integer = Me.ClientSize.Height
        Const cMargin As Integer = 4
        Const cGap As Integer = 2
        Const cGroupGap As Integer = 12
        Const cBarW As Integer = 200
        Const cMsgH As Integer = 24
        Const cLblH As Integer = 16

        mpbrBar.SetBounds(intW - cMargin - cBarW, cMargin, cBarW, cMsgH)
        mlblMsg.SetBounds(cMargin, cMargin, Math.Max(intW - 3 * cMargin - cBarW, 10), cMsgH)

        ' Twelve keys in three groups of four.
        Dim intKeyW As Integer = Math.Max((intW - 2 * cMargin - 2 * cGroupGap - (C_KEYS - 1) * cGap) \ C_KEYS, 10)
        Dim intLblY As Integer = cMargin + cMsgH + 2
        Dim intBtnY As Integer = intLblY + cLblH
        Dim intBtnH As Integer = Math.Max(intH - intBtnY - cMargin, 10)
        Dim intX As Integer = cMargin
        For i As Integer = 0 To C_KEYS - 1
            If i > 0 AndAlso i Mod 4 = 0 Then intX += cGroupGap
            mlblKey(i).SetBounds(intX, intLblY, intKeyW, cLblH)
            mbtnKey(i).SetBounds(intX, intBtnY, intKeyW, intBtnH)
            intX += intKeyW + cGap
        Next
    End Sub

    ''' <summary>Slot of key button n (1-12) in the row now shown.</summary>
    Private Function fncSlot(ByVal intKey As Integer) As Integer
        Return intKey + mintOffset
    End Function

    Private Sub subMouse(ByVal blnDown As Boolean, ByVal intSlot As Integer)
        RaiseEvent cntFkey_Mouse(blnDown, intSlot)
    End Sub

    ''' <summary>
    ''' One key button. cntFkey_Mouse(True) goes out before the button takes focus, so the form can
    ''' switch off the exit checks of the box being left; cntFkey_Mouse(False) follows the click.
    ''' </summary>
    Private Class FkeyButton
        Inherits Button

        Private Const WM_LBUTTONDOWN As Integer = &H201
        Private Const WM_LBUTTONUP As Integer = &H202
        Private Const WM_LBUTTONDBLCLK As Integer = &H203

        Private ReadOnly mobjPanel As cntFkeyPanel
        Private ReadOnly mintKey As Integer
        Private mblnDown As Boolean = False
        ''' <summary>Slot the mouse went down on; the up event reports the same slot.</summary>
        Private mintDownSlot As Integer

        Public Sub New(ByVal objPanel As cntFkeyPanel, ByVal intKey As Integer)
            mobjPanel = objPanel
            mintKey = intKey
        End Sub

        Protected Overrides Sub WndProc(ByRef m As Message)
            Select Case m.Msg
                Case WM_LBUTTONDOWN, WM_LBUTTONDBLCLK
                    If Me.Enabled AndAlso Not mblnDown Then
                        mblnDown = True
                        mintDownSlot = mobjPanel.fncSlot(mintKey)
                        mobjPanel.subMouse(True, mintDownSlot)
                    End If
                    MyBase.WndProc(m)
                Case WM_LBUTTONUP
                    MyBase.WndProc(m)
                    If mblnDown Then
                        mblnDown = False
                        mobjPanel.subMouse(False, mintDownSlot)
                    End If
                Case Else
                    MyBase.WndProc(m)
            End Select
        End Sub

        ' Enter on a focused key presses it (cntsubFP_Focus(12) then Enter runs F12). Mono does not
        ' do this for a button by itself.
        Protected Overrides Function IsInputKey(ByVal keyData As Keys) As Boolean
            If keyData = Keys.Enter Then Return True
            Return MyBase.IsInputKey(keyData)
        End Function

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.Handled OrElse e.KeyData <> Keys.Enter Then Return
            e.Handled = True
            e.SuppressKeyPress = True
            Me.PerformClick()
        End Sub

        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            MyBase.OnClick(e)
            mobjPanel.cntFkey_Down_Chk(mintKey)
        End Sub
    End Class

End Class

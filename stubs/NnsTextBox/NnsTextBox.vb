' Stand-in for the outside NnsTextBox library: a TextBox with numeric and date input modes, a range
' check when focus leaves, a display format, a byte limit and Enter to the next field.
Imports System.Globalization

''' <summary>
''' Imported by the program (Imports NnsTextBox.ClsProperty) but none of its members are used.
''' </summary>
Public Class ClsProperty
End Class

Public Class NnsTextBox
    Inherits TextBox

    Public Enum CHAR_MODE
        None
        FullChar
        全角
    End Enum

    Public Enum USE_MODE
        Normal
        Number
        Numeric
        Regular
        Years
        全て
        全角
    End Enum

    ''' <summary>
    ''' Shared switch for the exit check of every box. The main form turns it off while the mouse is
    ''' down on a function key that must work with a half-filled field (F1, F3, F13).
    ''' </summary>
    Public Shared Property NnsExitCheckSh As Boolean = True

    Public Property NnsCharMode As CHAR_MODE = CHAR_MODE.None
    ''' <summary>Digits allowed after the decimal point in the numeric modes.</summary>
    Public Property NnsDecimal As Integer = 0
    Public Property NnsDefault As String = ""
    ''' <summary>Result of the last exit check: True when the value was not valid or out of range.</summary>
    Public Property NnsErrValue As Boolean = False
    Public Property NnsExitCheck As Boolean = True
    ''' <summary>Format applied to a valid value when focus leaves (numeric and date modes).</summary>
    Public Property NnsFormat As String = ""
    ''' <summary>Maximum length in Shift_JIS bytes.</summary>
    Public Property NnsMaxByte As Integer = 32767
    Public Property NnsMaxValue As Decimal = Decimal.MaxValue
    Public Property NnsMinValue As Decimal = Decimal.MinValue
    Public Property NnsMode As USE_MODE = USE_MODE.Normal
    Public Property NnsMsg As String = ""
    ''' <summary>Enter moves focus to the next control.</summary>
    Public Property NnsNextFocus As Boolean = True
    ''' <summary>When not empty, only these characters can be typed.</summary>
    Public Property NnsOnlyChar As String = ""
    ''' <summary>The whole text is selected when the box is entered.</summary>
    Public Property NnsSelAll As Boolean = True
    ''' <summary>A minus sign is allowed in the numeric modes.</summary>
    Public Property Nnsﾏｲﾅｽ As Boolean = False

    Private Shared ReadOnly mencSJIS As System.Text.Encoding = fncGetSJIS()

    Private Shared Function fncGetSJIS() As System.Text.Encoding
        Try
            Return System.Text.Encoding.GetEncoding(932)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>Shift_JIS byte count; without the code page, full-width characters count 2.</summary>
    Private Shared Function fncByteCount(ByVal strText As String) As Integer
        If mencSJIS IsNot Nothing Then Return mencSJIS.GetByteCount(strText)
        Dim intCnt As Integer = 0
        For Each c As Char In strText
            Dim intCode As Integer = AscW(c)
            If intCode < &H80 OrElse (intCode >= &HFF61 AndAlso intCode <= &HFF9F) Then
                intCnt += 1
            Else
                intCnt += 2
            End If
        Next
        Return intCnt
    End Function

    Private Function fncIsNumMode() As Boolean
        Return NnsMode = USE_MODE.Number OrElse NnsMode = USE_MODE.Numeric OrElse NnsMode = USE_MODE.Years
    End Function

    Protected Overrides Sub OnEnter(ByVal e As EventArgs)
        MyBase.OnEnter(e)
        If NnsSelAll Then Me.SelectAll()
    End Sub

    Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
        ' The program's own KeyDown handlers run first. The box moves on only when they left the
        ' key alone and focus is still here.
        MyBase.OnKeyDown(e)
        If e.Handled OrElse e.KeyCode <> Keys.Enter OrElse Not NnsNextFocus Then Return
        If e.Control OrElse e.Alt OrElse Not Me.Focused Then Return
        Dim ctlTop As Control = Me.FindForm()
        If ctlTop Is Nothing Then ctlTop = Me.Parent
        If ctlTop Is Nothing Then Return
        ctlTop.SelectNextControl(Me, Not e.Shift, True, True, True)
        e.Handled = True
        e.SuppressKeyPress = True
    End Sub

    Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
        MyBase.OnKeyPress(e)
        If e.Handled OrElse Me.ReadOnly Then Return
        Dim ch As Char = e.KeyChar
        If Char.IsControl(ch) Then Return

        If NnsOnlyChar <> "" AndAlso NnsOnlyChar.IndexOf(ch) < 0 Then
            e.Handled = True
            Return
        End If

        ' The text as it is without the selection, which the key replaces.
        Dim intStart As Integer = Math.Min(Me.SelectionStart, Me.TextLength)
        Dim intLen As Integer = Math.Min(Me.SelectionLength, Me.TextLength - intStart)
        Dim strRest As String = Me.Text.Remove(intStart, intLen)

        Dim blnOK As Boolean = True
        Select Case NnsMode
            Case USE_MODE.Number, USE_MODE.Numeric
                If ch >= "0"c AndAlso ch <= "9"c Then
                ElseIf ch = "."c Then
                    blnOK = NnsDecimal > 0 AndAlso strRest.IndexOf("."c) < 0
                ElseIf ch = "-"c Then
                    blnOK = Nnsﾏｲﾅｽ AndAlso intStart = 0 AndAlso strRest.IndexOf("-"c) < 0
                Else
                    blnOK = False
                End If
            Case USE_MODE.Years
                blnOK = (ch >= "0"c AndAlso ch <= "9"c) OrElse ch = "/"c
        End Select

        If blnOK AndAlso NnsMaxByte > 0 AndAlso fncByteCount(strRest & ch) > NnsMaxByte Then
            blnOK = False
        End If
        If Not blnOK Then e.Handled = True
    End Sub

    Protected Overrides Sub OnLeave(ByVal e As EventArgs)
        subExitCheck()
        MyBase.OnLeave(e)
    End Sub

    ''' <summary>
    ''' On leaving a numeric or date box: checks the value and its range (when both the box's and the
    ''' shared exit check are on) and puts a valid value into NnsFormat.
    ''' </summary>
    Private Sub subExitCheck()
        If Me.IsDisposed OrElse Me.ReadOnly OrElse Not fncIsNumMode() Then Return

        Dim strText As String = Me.Text.Trim
        Dim blnCheck As Boolean = NnsExitCheck AndAlso NnsExitCheckSh
        If strText = "" Then
            If blnCheck Then NnsErrValue = False
            Return
        End If

        Dim decValue As Decimal
        Dim blnOK As Boolean
        If NnsMode = USE_MODE.Years Then
            blnOK = fncParseDate(strText, decValue)
        Else
            blnOK = fncParseNumber(strText, decValue)
        End If

        If blnCheck Then
            NnsErrValue = (Not blnOK) OrElse decValue < NnsMinValue OrElse decValue > NnsMaxValue
        End If

        If blnOK Then
            Dim strFormat As String = NnsFormat
            If strFormat = "" AndAlso NnsMode = USE_MODE.Years Then strFormat = "0000/00/00"
            If strFormat <> "" Then
                Dim strNew As String = decValue.ToString(strFormat, CultureInfo.InvariantCulture)
                If strNew <> Me.Text Then Me.Text = strNew
            End If
        End If
    End Sub

    Private Function fncParseNumber(ByVal strText As String, ByRef decValue As Decimal) As Boolean
        If Not Decimal.TryParse(strText, NumberStyles.Number, CultureInfo.InvariantCulture, decValue) Then
            Return False
        End If
        If decValue < 0 AndAlso Not Nnsﾏｲﾅｽ Then Return False
        Dim intDot As Integer = strText.IndexOf("."c)
        If intDot >= 0 AndAlso strText.Length - intDot - 1 > Math.Max(NnsDecimal, 0) Then Return False
        Return True
    End Function

    ''' <summary>Reads yyyy/M/d or yyyyMMdd into the number yyyyMMdd, checking that the date exists.</summary>
    Private Shared Function fncParseDate(ByVal strText As String, ByRef decValue As Decimal) As Boolean
        Dim strParts() As String
        If strText.Length = 8 AndAlso strText.IndexOf("/"c) < 0 Then
            strParts = New String() {strText.Substring(0, 4), strText.Substring(4, 2), strText.Substring(6, 2)}
        Else
            strParts = strText.Split("/"c)
            If strParts.Length <> 3 Then Return False
        End If
        Dim intYMD(2) As Integer
        For i As Integer = 0 To 2
            If strParts(i) = "" Then Return False
            For Each c As Char In strParts(i)
                If c < "0"c OrElse c > "9"c Then Return False
            Next
            If strParts(i).Length > If(i = 0, 4, 2) Then Return False
            intYMD(i) = CInt(strParts(i))
        Next
        If intYMD(0) < 1 OrElse intYMD(1) < 1 OrElse intYMD(1) > 12 Then Return False
        If intYMD(2) < 1 OrElse intYMD(2) > DateTime.DaysInMonth(intYMD(0), intYMD(1)) Then Return False
        decValue = intYMD(0) * 10000 + intYMD(1) * 100 + intYMD(2)
        Return True
    End Function

End Class

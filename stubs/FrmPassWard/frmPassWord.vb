' Stand-in for the outside password dialog library (FrmPassWard), form frmPassWord: asks for a staff
' member's numeric password. On OK mintPassWord holds the typed number (0 when blank or not a number);
' each show starts from 0 with an empty box, so a cancel leaves 0. The program keeps one instance
' (gobjPassWord) and compares mintPassWord with the staff record's password.

Public Class frmPassWord
    Inherits Form

    Private Const C_FONT As String = "ＭＳ ゴシック"

    ''' <summary>The number typed, set on OK.</summary>
    Public mintPassWord As Integer

    Public txtPassWord As TextBox
    Private ReadOnly mbtnOK As Button
    Private ReadOnly mbtnCancel As Button

    Public Sub New()
        Me.SuspendLayout()
        Me.Font = New Font(C_FONT, 11.25F)
        Me.Text = "担当者パスワード"
        Me.ClientSize = New Size(320, 120)
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False

        Dim lblPassWord As New Label With {.Text = "パスワード（数字）を入力してください", .Location = New Point(12, 12), .AutoSize = True}
        txtPassWord = New TextBox With {
            .Name = "txtPassWord", .Location = New Point(12, 40), .Width = 296, .PasswordChar = "*"c,
            .ImeMode = ImeMode.Disable, .TabIndex = 0}
        mbtnOK = New Button With {.Text = "OK", .Location = New Point(104, 80), .Size = New Size(96, 28), .TabIndex = 1}
        mbtnCancel = New Button With {.Text = "取消", .Location = New Point(212, 80), .Size = New Size(96, 28), .TabIndex = 2}
        AddHandler mbtnOK.Click, Sub(s, e) subOK()
        AddHandler mbtnCancel.Click, Sub(s, e) subCancel()
        Me.Controls.AddRange(New Control() {lblPassWord, txtPassWord, mbtnOK, mbtnCancel})
        Me.ResumeLayout(False)
    End Sub

    Protected Overrides Sub OnVisibleChanged(ByVal e As EventArgs)
        MyBase.OnVisibleChanged(e)
        If Me.Visible Then
            mintPassWord = 0
            txtPassWord.Text = ""
            txtPassWord.Focus()
        End If
    End Sub

    ''' <summary>OK (Enter): the typed number into mintPassWord (0 when blank or not a number).</summary>
    Public Sub subOK()
        Dim intPassWord As Integer
        If Not Integer.TryParse(txtPassWord.Text.Trim, intPassWord) Then intPassWord = 0
        mintPassWord = intPassWord
        subClose(DialogResult.OK)
    End Sub

    Private Sub subCancel()
        mintPassWord = 0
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

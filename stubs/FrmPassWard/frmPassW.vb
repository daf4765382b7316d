' Stand-in for the outside password dialog library (FrmPassWard), form frmPassW: asks for the password
' before a slip is changed or deleted. DialogResult is Yes when the typed text equals the common settings'
' XmlPassWord, otherwise No.

Public Class frmPassW
    Inherits Form

    Private Const C_FONT As String = "ＭＳ ゴシック"

    Public txtPassWord As TextBox
    Private ReadOnly mbtnOK As Button
    Private ReadOnly mbtnCancel As Button

    Public Sub New()
        Me.SuspendLayout()
        Me.Font = New Font(C_FONT, 11.25F)
        Me.Text = "パスワード確認"
        Me.ClientSize = New Size(320, 120)
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False

        Dim lblPassWord As New Label With {.Text = "パスワードを入力してください", .Location = New Point(12, 12), .AutoSize = True}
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
            txtPassWord.Text = ""
            txtPassWord.Focus()
        End If
    End Sub

    ''' <summary>OK (Enter): Yes when the text equals the common settings' password, otherwise No.</summary>
    Public Sub subOK()
        Dim objCommDB As New clsCommDB.mclsCommDB
        If txtPassWord.Text = objCommDB.Xml初期設定.XmlPassWord Then
            subClose(DialogResult.Yes)
        Else
            subClose(DialogResult.No)
        End If
    End Sub

    Private Sub subCancel()
        subClose(DialogResult.No)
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

' Stand-in for the outside password dialog library (FrmPassWard): the dialog both of its forms share, a
' password box with OK and 取消. Enter is OK, Escape is 取消; each show starts with an empty box.

Public MustInherit Class PassWordForm
    Inherits Form

    Private Const C_FONT As String = "ＭＳ ゴシック"

    Public txtPassWord As TextBox

    Protected Sub New(ByVal strTitle As String, ByVal strPrompt As String)
        Me.SuspendLayout()
        Me.Font = New Font(C_FONT, 11.25F)
        Me.Text = strTitle
        Me.ClientSize = New Size(320, 120)
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False

        Dim lblPassWord As New Label With {.Text = strPrompt, .Location = New Point(12, 12), .AutoSize = True}
        txtPassWord = New TextBox With {
            .Name = "txtPassWord", .Location = New Point(12, 40), .Width = 296, .PasswordChar = "*"c,
            .ImeMode = ImeMode.Disable, .TabIndex = 0}
        Dim btnOK As New Button With {.Text = "OK", .Location = New Point(104, 80), .Size = New Size(96, 28), .TabIndex = 1}
        Dim btnCancel As New Button With {.Text = "取消", .Location = New Point(212, 80), .Size = New Size(96, 28), .TabIndex = 2}
        AddHandler btnOK.Click, Sub(s, e) subOK()
        AddHandler btnCancel.Click, Sub(s, e) subCancel()
        Me.Controls.AddRange(New Control() {lblPassWord, txtPassWord, btnOK, btnCancel})
        Me.ResumeLayout(False)
    End Sub

    ''' <summary>OK (Enter).</summary>
    Public MustOverride Sub subOK()

    Protected MustOverride Sub subCancel()

    Protected Overrides Sub OnVisibleChanged(ByVal e As EventArgs)
        MyBase.OnVisibleChanged(e)
        If Me.Visible Then
            txtPassWord.Text = ""
            txtPassWord.Focus()
        End If
    End Sub

    Protected Sub subClose(ByVal enmResult As DialogResult)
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

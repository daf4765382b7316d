' Stand-in for the outside password dialog library (FrmPassWard), form frmPassWord: asks for a staff
' member's numeric password. On OK mintPassWord holds the typed number (0 when blank or not a number);
' each show starts from 0 with an empty box, so a cancel leaves 0. The program keeps one instance
' (gobjPassWord) and compares mintPassWord with the staff record's password.

Public Class frmPassWord
    Inherits PassWordForm

    ''' <summary>The number typed, set on OK.</summary>
    Public mintPassWord As Integer

    Public Sub New()
        MyBase.New("担当者パスワード", "パスワード（数字）を入力してください")
    End Sub

    Protected Overrides Sub OnVisibleChanged(ByVal e As EventArgs)
        If Me.Visible Then mintPassWord = 0
        MyBase.OnVisibleChanged(e)
    End Sub

    ''' <summary>OK (Enter): the typed number into mintPassWord (0 when blank or not a number).</summary>
    Public Overrides Sub subOK()
        Dim intPassWord As Integer
        If Not Integer.TryParse(txtPassWord.Text.Trim, intPassWord) Then intPassWord = 0
        mintPassWord = intPassWord
        subClose(DialogResult.OK)
    End Sub

    Protected Overrides Sub subCancel()
        mintPassWord = 0
        subClose(DialogResult.Cancel)
    End Sub

End Class

' Stand-in for the outside password dialog library (FrmPassWard), form frmPassW: asks for the password
' before a slip is changed or deleted. DialogResult is Yes when the typed text equals the common settings'
' XmlPassWord, otherwise No.

Public Class frmPassW
    Inherits PassWordForm

    Public Sub New()
        MyBase.New("パスワード確認", "パスワードを入力してください")
    End Sub

    ''' <summary>OK (Enter): Yes when the text equals the common settings' password, otherwise No.</summary>
    Public Overrides Sub subOK()
        Dim objCommDB As New clsCommDB.mclsCommDB
        If txtPassWord.Text = objCommDB.Xml初期設定.XmlPassWord Then
            subClose(DialogResult.Yes)
        Else
            subClose(DialogResult.No)
        End If
    End Sub

    Protected Overrides Sub subCancel()
        subClose(DialogResult.No)
    End Sub

End Class

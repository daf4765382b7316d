' Partial class whose constructor does nothing but call InitializeComponent.
Partial Public Class Temp_FrmDENP_Get_通常

    Public Sub New()
        InitializeComponent()
    End Sub

End Class

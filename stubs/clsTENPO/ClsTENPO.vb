' Stand-in for the outside store-master library (clsTENPO): the program uses only the name of the
' store-code column of its store table (gdtbTENPO).
Public Class ClsTENPO

    ''' <summary>Column name of the store code in the store table.</summary>
    Public Const Name_mintTenpoNO As String = "CD"

End Class

Public Class DetailModel
    Public Property IsCalled As Boolean
    Public Property IsNew As Boolean
    Public Property DontSearch As Boolean

    Public Property BumonEnabled As Boolean = True
    Public Property HinbanEnabled As Boolean = True
    Public Property BumonNmEnabled As Boolean = True
    Public Property ColorEnabled As Boolean = True
    Public Property SizeEnabled As Boolean = True
    Public Property KisetuEnabled As Boolean = True

    Friend Main As ClsSITZ.ClsSITZ.Data_M
    Private _subSizes As New List(Of MrsSub)
    Public Event SizesRefreshed(sender As Object, e As EventArgs)

    ''' <summary>
    ''' Creates one MrsSub per index that SubGyoIndex returns, so the list length matches the
    ''' indices later used through the default property.
    ''' </summary>
    Public Sub New()
        For Each i In SubGyoIndex()
            _subSizes.Add(New MrsSub)
        Next
    End Sub

    Public Sub RefreshSizes()
        ' Without the size table loaded, nothing changes and SizesRefreshed is not raised.
        If gdtbSIZE Is Nothing Then
            Exit Sub
        End If
        ' Main must be set first; the key adds 700 to the size pattern, so pattern 3 finds row
        ' 703.
        Dim row = gdtbSIZE.Rows.Find(Main.intSIZEPAT + 700)

        If row Is Nothing Then
            For Each sub1 In _subSizes
                sub1.intSIZENO = 0
                sub1.strSIZE_NM = String.Empty
                sub1.decKOSU = 0
            Next
        Else
            ' Index i reads columns VALUE1_i and NM_i, so i = 2 fills Me(2) from VALUE1_2 and
            ' NM_2.
            For Each i In SubGyoIndex()
                Me(i).intSIZENO = row("VALUE1_" & i)
                Me(i).strSIZE_NM = row("NM_" & i).ToString
                Me(i).decKOSU = 0
            Next
        End If

        RaiseEvent SizesRefreshed(Me, New EventArgs)
    End Sub

    ''' <summary>
    ''' Indexes are 1-based: index 1 maps to list position 0.
    ''' </summary>
    Friend Default Property SubSizes(index As Integer) As MrsSub
        Get
            Return _subSizes(index - 1)
        End Get
        Set(value As MrsSub)
            _subSizes(index - 1) = value
        End Set
    End Property

End Class

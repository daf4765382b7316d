''' <summary>
''' Supplies fixed name strings through shared read-only properties. No state is kept, and no call
''' order is needed. Each plain property returns text equal to its own name. The three indexed size
''' properties instead build a name from the index, padded to at least two digits.
''' </summary>
Public Class ColumnNameHelper

    Public Shared ReadOnly Property HINBAN As String
        Get
            Return "HINBAN"
        End Get
    End Property

    Public Shared ReadOnly Property COLOR As String
        Get
            Return "COLOR"
        End Get
    End Property

    Public Shared ReadOnly Property BUMON As String
        Get
            Return "BUMON"
        End Get
    End Property

    Public Shared ReadOnly Property BUMON_NM As String
        Get
            Return "BUMON_NM"
        End Get
    End Property

    Public Shared ReadOnly Property SIZE As String
        Get
            Return "SIZE"
        End Get
    End Property

    ''' <summary>
    ''' The {0:00} format pads the index to at least two digits but never truncates it. So 3 gives
    ''' SIZE03_NM, 12 gives SIZE12_NM and 123 gives SIZE123_NM, and no range check is made.
    ''' </summary>
    Public Shared ReadOnly Property SIZE_NM(index As Integer) As String
        Get
            Return String.Format("SIZE{0:00}_NM", index)
        End Get
    End Property

    ''' <summary>
    ''' Uses the same padding as SIZE_NM, so index 7 yields SIZE07_KOSU.
    ''' </summary>
    Public Shared ReadOnly Property SIZE_KOSU(index As Integer) As String
        Get
            Return String.Format("SIZE{0:00}_KOSU", index)
        End Get
    End Property

    ''' <summary>
    ''' Index 5 yields SIZE05_HKOSU, so the three indexed names for one index share the SIZEnn
    ''' prefix and differ only in suffix.
    ''' </summary>
    Public Shared ReadOnly Property SIZE_HKOSU(index As Integer) As String
        Get
            Return String.Format("SIZE{0:00}_HKOSU", index)
        End Get
    End Property

    ''' <summary>
    ''' The square brackets here and below only escape the identifier. Callers still write
    ''' ColumnNameHelper.TEIKA, and the returned text has no brackets.
    ''' </summary>
    Public Shared ReadOnly Property [TEIKA] As String
        Get
            Return "TEIKA"
        End Get
    End Property

    Public Shared ReadOnly Property [KOSU] As String
        Get
            Return "KOSU"
        End Get
    End Property

    Public Shared ReadOnly Property UKIN As String
        Get
            Return "UKIN"
        End Get
    End Property

    Public Shared ReadOnly Property UKINS As String
        Get
            Return "UKINS"
        End Get
    End Property

    Public Shared ReadOnly Property DKIN As String
        Get
            Return "DKIN"
        End Get
    End Property

    Public Shared ReadOnly Property DKEI As String
        Get
            Return "DKEI"
        End Get
    End Property

    Public Shared ReadOnly Property KISETU As String
        Get
            Return "KISETU"
        End Get
    End Property

    Public Shared ReadOnly Property [TAG] As String
        Get
            Return "TAG"
        End Get
    End Property

    Public Shared ReadOnly Property [chkDelete] As String
        Get
            Return "chkDelete"
        End Get
    End Property

    Public Shared ReadOnly Property [DetailModel] As String
        Get
            Return "DetailModel"
        End Get
    End Property

    Public Shared ReadOnly Property [IsNew] As String
        Get
            Return "IsNew"
        End Get
    End Property

    Public Shared ReadOnly Property [SDATE] As String
        Get
            Return "SDATE"
        End Get
    End Property

    Public Shared ReadOnly Property [DENP] As String
        Get
            Return "DENP"
        End Get
    End Property

End Class

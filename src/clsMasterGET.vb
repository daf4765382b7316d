''' <summary>
''' Defines the kinds of master lookup, an iterator over a size-pattern control's numbered
''' SizeControl children, and event arguments that carry a lookup request whose kind is fixed when
''' it is created.
''' </summary>
Public Enum MasterGetType
    Bumon
    Color
    SizePattern
    Kisetu
    TagNo
End Enum

Partial Public Class SizePatternControl
    Inherits UserControl

    Private Iterator Function GetSizeControls() As IEnumerable(Of SizeControl)
        For Each i In modMyTool.SubGyoIndex()
            ' Index 3 looks up the child named "SizeControl3"; a missing name or a control of
            ' another type gives Nothing from TryCast and is skipped.
            Dim ctl As SizeControl = TryCast(Me.Controls(String.Format("SizeControl{0}", i)), SizeControl)
            If ctl IsNot Nothing Then
                Yield ctl
            End If
        Next
    End Function
End Class

''' <summary>
''' ReturnCode starts at -1, meaning nothing was chosen; the handler sets it to the chosen code.
''' </summary>
Public Class MasterGetEventArgs
    Inherits EventArgs
    ''' <summary>
    ''' Set only by the constructor, since Type has no setter.
    ''' </summary>
    Private _type As MasterGetType

    Public ReadOnly Property Type As MasterGetType
        Get
            Return _type
        End Get
    End Property

    Public Property ReturnCode As Long = -1

    Public Sub New(type As MasterGetType)
        _type = type
    End Sub
End Class

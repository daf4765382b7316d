Public Enum MasterGetType
    Bumon
    Color
    SizePattern
    Kisetu
    TagNo
End Enum

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Public Class SizePatternControl
    Inherits UserControl

    ''' <summary>
    ''' Lazy: lookups rerun on every enumeration.
    ''' </summary>
    Private Iterator Function GetSizeControls() As IEnumerable(Of SizeControl)
        For Each i In modMyTool.SubGyoIndex()
            ' Absent names or non-SizeControl controls give Nothing and are skipped, so
            ' numbering gaps never throw.
            Dim ctl As SizeControl = TryCast(Me.Controls(String.Format("SizeControl{0}", i)), SizeControl)
            If ctl IsNot Nothing Then
                Yield ctl
            End If
        Next
    End Function
End Class

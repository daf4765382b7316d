''' <summary>
''' Lays out the SizeControl children named SizeControl plus an index from SubGyoIndex and binds
''' each to the matching entry of a DetailModel. It redraws whenever the model raises
''' SizesRefreshed, sets HasSize when any child is editable, and re-raises child KosuChanged events
''' as one total.
''' </summary>
Public Class SizePatternControl
    Public Property HasSize As Boolean
    Private ReadOnly Property FrmMain As H0302KG.frmH0302KG
        Get
            Return TryCast(ParentForm, H0302KG.frmH0302KG)
        End Get
    End Property

    Public Event KosuChanged(sender As Object, e As KosuChangedEventArgs)
    Private _data As DetailModel

    Public Property Data As DetailModel
        Get
            Return _data
        End Get
        Set(value As DetailModel)
            ' Detaching from the previous model stops its refreshes from redrawing this control.
            If _data IsNot Nothing Then
                RemoveHandler _data.SizesRefreshed, AddressOf Data_SizesRefreshed
            End If
            _data = value
            If _data Is Nothing Then
                Me.Enabled = False
            Else
                Me.Enabled = True
                AddHandler _data.SizesRefreshed, AddressOf Data_SizesRefreshed
                ShowData()
            End If
        End Set
    End Property

    Private Sub Data_SizesRefreshed(sender As Object, e As EventArgs)
        ShowData()
    End Sub
    Private Sub ShowData()
        Dim hasSz = False
        ' Indices with no matching child are skipped.
        For Each i In SubGyoIndex()
            Dim sc = TryCast(Me.Controls($"SizeControl{i}"), SizeControl)
            If sc IsNot Nothing Then
                sc.Data = _data(i)
                ' HasSize is true if at least one child accepted its row as editable.
                hasSz = hasSz Or sc.TabStop
            End If
        Next
        HasSize = hasSz
    End Sub

    Public Sub New()
        InitializeComponent()
        ' Children are wired once here, so they must exist after InitializeComponent; children
        ' added later raise nothing upward.
        For Each sc In SizeControls()
            AddHandler sc.KosuChanged, AddressOf SizeKosuChanged
        Next
    End Sub

    Private Sub SizeKosuChanged(sender As Object, e As KosuChangedEventArgs)
        ' The event carries the sum over all children, not the changed value: quantities 3, 0 and
        ' 5 give 8.
        RaiseEvent KosuChanged(Me, New KosuChangedEventArgs(SizeControls().Sum(Function(c) c.Kosu)))
    End Sub

    Public Iterator Function SizeControls() As IEnumerable(Of SizeControl)
        For Each i In SubGyoIndex()
            Dim sc = TryCast(Me.Controls($"SizeControl{i}"), SizeControl)
            If sc IsNot Nothing Then
                Yield sc
            End If
        Next
    End Function

End Class

' Stand-in for the outside multi-row grid library: the grid control. GcMultiRow is a plain
' DataGridView inside a UserControl. Setting Template makes one column per template row cell that has
' a DataField (a ButtonCell becomes a button column, a CheckBoxCell a check box column), bound to the
' DataSource by that DataField. Its events carry the row index and the template cell's Name.

Public Enum ClipboardCopyMode
    [Default]
End Enum

Public Enum ViewMode
    Developer
    ListBox
End Enum

Public Enum EditMode
    EditOnKeystrokeOrF2
    EditOnKeystrokeOrShortcutKey
End Enum

Public Enum SelectionActions
    MoveToNextCell
End Enum

Public Enum MultiRowElementStates
    None
End Enum

Public Class CellEventArgs
    Inherits EventArgs
    Public Sub New(ByVal rowIndex As Integer, ByVal cellName As String)
        Me.RowIndex = rowIndex
        Me.CellName = cellName
    End Sub
    Public ReadOnly Property RowIndex As Integer
    Public ReadOnly Property CellName As String
End Class

' CellIndex is the index of the cell in the template's Row.Cells.
Public Structure CellPosition
    Public Sub New(ByVal rowIndex As Integer, ByVal cellIndex As Integer)
        Me.RowIndex = rowIndex
        Me.CellIndex = cellIndex
    End Sub
    Public ReadOnly Property RowIndex As Integer
    Public ReadOnly Property CellIndex As Integer
End Structure

' Keys bound to grid actions; GcMultiRow looks a key up before the grid handles it.
Public Class ShortcutKeyManager
    Friend ReadOnly mdicActions As New Dictionary(Of Keys, SelectionActions)

    Public Sub Register(ByVal action As SelectionActions, ByVal key As Keys)
        mdicActions(key) = action
    End Sub
End Class

Public Class RowCollection
    Private ReadOnly mgcmOwner As GcMultiRow

    Friend Sub New(ByVal owner As GcMultiRow)
        mgcmOwner = owner
    End Sub

    Default Public ReadOnly Property Item(ByVal index As Integer) As Row
        Get
            Return New Row(mgcmOwner.mdgvGrid.Rows(index))
        End Get
    End Property

    ' The index of the last data row, or -1 when there is none.
    Public Function GetLastRow(ByVal states As MultiRowElementStates) As Integer
        Return mgcmOwner.RowCount - 1
    End Function
End Class

Public Class GcMultiRow
    Inherits UserControl
    Implements System.ComponentModel.ISupportInitialize

    Friend WithEvents mdgvGrid As GridView
    Private mtmpTemplate As Template
    Private mblnReadOnly As Boolean
    Private mblnAllowClipboard As Boolean = True
    Private menmViewMode As ViewMode
    ' The column being entered while CellEnter runs, so CurrentCell names it there.
    Private mintEnterColumn As Integer = -1

    Public Event CellEnter As EventHandler(Of CellEventArgs)
    Public Event CellContentClick As EventHandler(Of CellEventArgs)
    Public Event CellDoubleClick As EventHandler(Of CellEventArgs)

    Public Sub New()
        mdgvGrid = New GridView(Me)
        mdgvGrid.Dock = DockStyle.Fill
        mdgvGrid.AutoGenerateColumns = False
        Me.Controls.Add(mdgvGrid)
        Me.Rows = New RowCollection(Me)
    End Sub

    ' The inner grid; keys registered in ShortcutKeyManager are taken before the grid sees them.
    Friend Class GridView
        Inherits DataGridView
        Private ReadOnly mgcmOwner As GcMultiRow

        Public Sub New(ByVal owner As GcMultiRow)
            mgcmOwner = owner
        End Sub

        Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
            If mgcmOwner.fncDoShortcut(keyData) Then Return True
            Return MyBase.ProcessCmdKey(msg, keyData)
        End Function
    End Class

#Region "Settings"
    Public ReadOnly Property Rows As RowCollection
    Public ReadOnly Property ShortcutKeyManager As New ShortcutKeyManager
    ''' <summary>
    ''' AllowUserToZoom is only stored in this stub and changes nothing on the inner grid, while in
    ''' MultiRow it lets the user zoom the grid with Ctrl and the mouse wheel.
    ''' </summary>
    Public Property AllowUserToZoom As Boolean = True
    Public Property ClipboardCopyMode As ClipboardCopyMode
    ''' <summary>
    ''' EditMode is only stored here and never reaches the inner grid, so editing starts as the
    ''' DataGridView default (EditOnKeystrokeOrF2) decides, while in MultiRow this setting chooses
    ''' which keys begin editing a cell.
    ''' </summary>
    Public Property EditMode As EditMode

    Public Property Template As Template
        Get
            Return mtmpTemplate
        End Get
        Set(ByVal value As Template)
            If mtmpTemplate IsNot Nothing Then
                For Each hc In fncHeaderCells(mtmpTemplate)
                    RemoveHandler hc.ValueChanged, AddressOf subHeaderCell_ValueChanged
                Next
            End If
            mtmpTemplate = value
            If mtmpTemplate IsNot Nothing Then
                For Each hc In fncHeaderCells(mtmpTemplate)
                    AddHandler hc.ValueChanged, AddressOf subHeaderCell_ValueChanged
                Next
            End If
            subBuildColumns()
        End Set
    End Property

    Public Property DataSource As Object
        Get
            Return mdgvGrid.DataSource
        End Get
        Set(ByVal value As Object)
            mdgvGrid.DataSource = value
        End Set
    End Property

    Public Property [ReadOnly] As Boolean
        Get
            Return mblnReadOnly
        End Get
        Set(ByVal value As Boolean)
            mblnReadOnly = value
            subApplyReadOnly()
        End Set
    End Property

    Public Property AllowUserToAddRows As Boolean
        Get
            Return mdgvGrid.AllowUserToAddRows
        End Get
        Set(ByVal value As Boolean)
            mdgvGrid.AllowUserToAddRows = value
        End Set
    End Property

    Public Property AllowUserToDeleteRows As Boolean
        Get
            Return mdgvGrid.AllowUserToDeleteRows
        End Get
        Set(ByVal value As Boolean)
            mdgvGrid.AllowUserToDeleteRows = value
        End Set
    End Property

    Public Property AllowUserToResize As Boolean
        Get
            Return mdgvGrid.AllowUserToResizeColumns
        End Get
        Set(ByVal value As Boolean)
            mdgvGrid.AllowUserToResizeColumns = value
            mdgvGrid.AllowUserToResizeRows = value
        End Set
    End Property

    Public Property AllowClipboard As Boolean
        Get
            Return mblnAllowClipboard
        End Get
        Set(ByVal value As Boolean)
            mblnAllowClipboard = value
            mdgvGrid.ClipboardCopyMode = If(value, DataGridViewClipboardCopyMode.EnableWithAutoHeaderText, DataGridViewClipboardCopyMode.Disable)
        End Set
    End Property

    Public Property MultiSelect As Boolean
        Get
            Return mdgvGrid.MultiSelect
        End Get
        Set(ByVal value As Boolean)
            mdgvGrid.MultiSelect = value
        End Set
    End Property

    Public Property ScrollBars As ScrollBars
        Get
            Return mdgvGrid.ScrollBars
        End Get
        Set(ByVal value As ScrollBars)
            mdgvGrid.ScrollBars = value
        End Set
    End Property

    ' ListBox selects whole rows; Developer selects single cells.
    Public Property ViewMode As ViewMode
        Get
            Return menmViewMode
        End Get
        Set(ByVal value As ViewMode)
            menmViewMode = value
            mdgvGrid.SelectionMode = If(value = ViewMode.ListBox, DataGridViewSelectionMode.FullRowSelect, DataGridViewSelectionMode.CellSelect)
        End Set
    End Property

    ' The header sections of the template (its first one gives the column captions).
    Public ReadOnly Property ColumnHeaders As List(Of ColumnHeaderSection)
        Get
            If mtmpTemplate Is Nothing Then Return New List(Of ColumnHeaderSection)
            Return mtmpTemplate.ColumnHeaders
        End Get
    End Property
#End Region

#Region "Rows and the current cell"
    ' Data rows only: the grid's new-row line is not counted.
    Public ReadOnly Property RowCount As Integer
        Get
            Dim intCount As Integer = mdgvGrid.RowCount
            If intCount > 0 AndAlso mdgvGrid.Rows(intCount - 1).IsNewRow Then intCount -= 1
            Return intCount
        End Get
    End Property

    Public ReadOnly Property CurrentRow As Row
        Get
            If mdgvGrid.CurrentRow Is Nothing Then Return Nothing
            Return New Row(mdgvGrid.CurrentRow)
        End Get
    End Property

    ' The template cell of the current column (its Name and type tell which cell it is).
    Public ReadOnly Property CurrentCell As Cell
        Get
            Dim intCol As Integer = mintEnterColumn
            If intCol < 0 AndAlso mdgvGrid.CurrentCell IsNot Nothing Then intCol = mdgvGrid.CurrentCell.ColumnIndex
            If intCol < 0 Then Return Nothing
            Return DirectCast(mdgvGrid.Columns(intCol).Tag, Cell)
        End Get
    End Property

    Public Property CurrentCellPosition As CellPosition
        Get
            If mdgvGrid.CurrentCell Is Nothing Then Return New CellPosition(-1, -1)
            Return New CellPosition(mdgvGrid.CurrentCell.RowIndex, fncCellIndex(mdgvGrid.CurrentCell.ColumnIndex))
        End Get
        Set(ByVal value As CellPosition)
            mdgvGrid.CurrentCell = mdgvGrid(fncColumnIndex(value.CellIndex), value.RowIndex)
        End Set
    End Property

    ' Scrolls the given row to the top of the grid.
    Public Property FirstDisplayedCellPosition As CellPosition
        Get
            Return New CellPosition(mdgvGrid.FirstDisplayedScrollingRowIndex, fncCellIndex(mdgvGrid.FirstDisplayedScrollingColumnIndex))
        End Get
        Set(ByVal value As CellPosition)
            ' Only RowIndex is used and the CellIndex of the value is ignored in this stub, unlike
            ' MultiRow, where setting this property also brings the given cell to the first
            ' displayed position.
            mdgvGrid.FirstDisplayedScrollingRowIndex = value.RowIndex
        End Set
    End Property

    Private Function fncCellIndex(ByVal intColumn As Integer) As Integer
        If intColumn < 0 OrElse mtmpTemplate Is Nothing Then Return -1
        Return mtmpTemplate.Row.Cells.IndexOf(DirectCast(mdgvGrid.Columns(intColumn).Tag, Cell))
    End Function

    ' The column of a template cell index; a cell without a column gives the first column.
    Private Function fncColumnIndex(ByVal intCellIndex As Integer) As Integer
        If mtmpTemplate IsNot Nothing AndAlso intCellIndex >= 0 AndAlso intCellIndex < mtmpTemplate.Row.Cells.Count Then
            For Each col As DataGridViewColumn In mdgvGrid.Columns
                If col.Tag Is mtmpTemplate.Row.Cells(intCellIndex) Then Return col.Index
            Next
        End If
        Return 0
    End Function
#End Region

#Region "Columns from the template"
    Private Shared Function fncHeaderCells(ByVal tmp As Template) As List(Of Cell)
        Return tmp.ColumnHeaders.SelectMany(Function(sec) sec.Cells).ToList()
    End Function

    Private Sub subBuildColumns()
        mdgvGrid.Columns.Clear()
        If mtmpTemplate Is Nothing Then Return

        Dim secHeader As ColumnHeaderSection = mtmpTemplate.ColumnHeaders.FirstOrDefault()
        mdgvGrid.ColumnHeadersVisible = secHeader IsNot Nothing AndAlso secHeader.Visible
        Dim rhcHeader As RowHeaderCell = mtmpTemplate.Row.Cells.OfType(Of RowHeaderCell).FirstOrDefault()
        mdgvGrid.RowHeadersVisible = rhcHeader IsNot Nothing
        If rhcHeader IsNot Nothing Then mdgvGrid.RowHeadersWidth = Math.Max(rhcHeader.Size.Width, 4)
        subSetStyle(mtmpTemplate.AlternatingRowsDefaultCellStyle, mdgvGrid.AlternatingRowsDefaultCellStyle)

        ' Cells in reading order of the template: line by line, left to right.
        Dim lstCells = mtmpTemplate.Row.Cells.Where(Function(c) c.DataField <> "" OrElse TypeOf c Is ButtonCell) _
                                             .OrderBy(Function(c) c.Location.Y).ThenBy(Function(c) c.Location.X).ToList()
        If lstCells.Count > 0 Then mdgvGrid.RowTemplate.Height = lstCells.Min(Function(c) c.Size.Height)

        For Each cell In lstCells
            Dim col As DataGridViewColumn
            If TypeOf cell Is CheckBoxCell Then
                col = New DataGridViewCheckBoxColumn()
            ElseIf TypeOf cell Is ButtonCell Then
                Dim colButton As New DataGridViewButtonColumn()
                colButton.Text = CStr(cell.Value)
                colButton.UseColumnTextForButtonValue = True
                colButton.FlatStyle = DirectCast(cell, ButtonCell).FlatStyle
                col = colButton
            Else
                col = New DataGridViewTextBoxColumn()
            End If
            col.Name = cell.Name
            col.DataPropertyName = cell.DataField
            col.Width = Math.Max(cell.Size.Width, 5)
            col.Tag = cell
            subSetStyle(cell.Style, col.DefaultCellStyle)
            mdgvGrid.Columns.Add(col)
        Next
        subSetHeaderTexts()
        subApplyReadOnly()
    End Sub

    ' A column's caption is the header cell at the same X and width (the nearest line of them),
    ' else the cell's Name.
    Private Sub subSetHeaderTexts()
        If mtmpTemplate Is Nothing Then Return
        Dim lstHeaders = fncHeaderCells(mtmpTemplate)
        For Each col As DataGridViewColumn In mdgvGrid.Columns
            Dim cell = DirectCast(col.Tag, Cell)
            Dim hc = lstHeaders.Where(Function(h) h.Location.X = cell.Location.X AndAlso h.Size.Width = cell.Size.Width) _
                               .OrderBy(Function(h) Math.Abs(h.Location.Y - cell.Location.Y)).FirstOrDefault()
            Dim strText As String = If(hc Is Nothing, "", CStr(hc.Value))
            col.HeaderText = If(strText = "", cell.Name, strText)
        Next
    End Sub

    Private Sub subHeaderCell_ValueChanged(ByVal sender As Object, ByVal e As EventArgs)
        subSetHeaderTexts()
    End Sub

    ' Label cells and cells marked ReadOnly stay read-only; the rest follow the grid's ReadOnly.
    Private Sub subApplyReadOnly()
        mdgvGrid.ReadOnly = mblnReadOnly
        If mblnReadOnly Then Return
        For Each col As DataGridViewColumn In mdgvGrid.Columns
            Dim cell = DirectCast(col.Tag, Cell)
            col.ReadOnly = cell.ReadOnly OrElse TypeOf cell Is LabelCell
        Next
    End Sub

    ' Colours, format and alignment reach the grid; the template's fonts are left out, as Mono draws
    ' no text for a font too tall for the template's row height.
    Private Shared Sub subSetStyle(ByVal st As CellStyle, ByVal dst As DataGridViewCellStyle)
        If st Is Nothing Then Return
        dst.BackColor = st.BackColor
        If st.BackColor.IsEmpty AndAlso st.BackgroundGradientEffect IsNot Nothing AndAlso st.BackgroundGradientEffect.Colors.Length > 0 Then
            dst.BackColor = st.BackgroundGradientEffect.Colors(0)
        End If
        dst.ForeColor = st.ForeColor
        dst.SelectionBackColor = st.SelectionBackColor
        dst.SelectionForeColor = st.SelectionForeColor
        dst.Format = If(st.Format, "")
        dst.Alignment = CType(st.TextAlign, DataGridViewContentAlignment)
    End Sub
#End Region

#Region "Keys and events"
    ' MoveToNextCell: the next column whose cell is a tab stop, on to the next row after the last.
    Private Function fncDoShortcut(ByVal keyData As Keys) As Boolean
        Dim enmAction As SelectionActions
        If Not ShortcutKeyManager.mdicActions.TryGetValue(keyData, enmAction) Then Return False
        If mdgvGrid.CurrentCell Is Nothing Then Return True
        mdgvGrid.EndEdit()
        Dim intRow As Integer = mdgvGrid.CurrentCell.RowIndex
        Dim intCol As Integer = mdgvGrid.CurrentCell.ColumnIndex
        Do
            intCol += 1
            If intCol >= mdgvGrid.ColumnCount Then
                intCol = 0
                intRow += 1
            End If
            If intRow >= mdgvGrid.RowCount Then Return True
        Loop Until DirectCast(mdgvGrid.Columns(intCol).Tag, Cell).TabStop
        mdgvGrid.CurrentCell = mdgvGrid(intCol, intRow)
        Return True
    End Function

    Private Function fncCellName(ByVal intColumn As Integer) As String
        If intColumn < 0 Then Return ""
        Return mdgvGrid.Columns(intColumn).Name
    End Function

    Private Sub mdgvGrid_CellEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles mdgvGrid.CellEnter
        mintEnterColumn = e.ColumnIndex
        Try
            RaiseEvent CellEnter(Me, New CellEventArgs(e.RowIndex, fncCellName(e.ColumnIndex)))
        Finally
            mintEnterColumn = -1
        End Try
    End Sub

    Private Sub mdgvGrid_CellContentClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles mdgvGrid.CellContentClick
        RaiseEvent CellContentClick(Me, New CellEventArgs(e.RowIndex, fncCellName(e.ColumnIndex)))
    End Sub

    Private Sub mdgvGrid_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles mdgvGrid.CellDoubleClick
        RaiseEvent CellDoubleClick(Me, New CellEventArgs(e.RowIndex, fncCellName(e.ColumnIndex)))
    End Sub

    Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        DirectCast(mdgvGrid, System.ComponentModel.ISupportInitialize).BeginInit()
    End Sub

    Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        DirectCast(mdgvGrid, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub
#End Region
End Class

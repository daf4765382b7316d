' Stand-in for the outside multi-row grid library: the template side. A Template holds one Row of
' cells (with their DataField bindings) and the column header sections above it; the designers fill
' them. Style, border and most cell settings are only held, not drawn.

#Region "Enums (only the values the designers and the code use)"
Public Enum LineStyle
    Thin
    Dotted
End Enum

' The values equal System.Windows.Forms.DataGridViewContentAlignment, so GcMultiRow can hand them on.
Public Enum MultiRowContentAlignment
    MiddleLeft = 16
    MiddleCenter = 32
    MiddleRight = 64
End Enum

Public Enum TextEffect
    Flat
End Enum

Public Enum TextAdjustment
    DistributeJustified
End Enum

Public Enum MultiRowTextImageRelation
    ImageBeforeText
    TextBeforeImage
End Enum

Public Enum MultiRowTriState
    [True] = 1
    [False] = 2
End Enum

Public Enum HoverDirection
    None
End Enum

Public Enum MultiRowSelectionMode
    None
    Free
    CellSelect
End Enum

Public Enum ResizeMode
    None
End Enum

Public Enum ImeSentenceMode
    None
    NoControl
End Enum

Public Enum CellButtonVisibility
    Always
    ShowForCurrentCell
End Enum

Public Enum GradientStyle
    Vertical
End Enum

Public Enum GradientDirection
    Forward
End Enum
#End Region

#Region "Lines, borders and styles (held only)"
Public Class Line
    Public Sub New(ByVal style As LineStyle, ByVal color As Color)
        Me.Style = style
        Me.Color = color
    End Sub
    Public ReadOnly Property Style As LineStyle
    Public ReadOnly Property Color As Color
End Class

Public Class Border
    Public Property Outline As Line
    Public Property Left As Line
    Public Property Right As Line
    Public Property Top As Line
    Public Property Bottom As Line
End Class

Public Class GradientEffect
    Public Sub New(ByVal colors As Color(), ByVal style As GradientStyle, ByVal direction As GradientDirection)
        Me.Colors = colors
        Me.Style = style
        Me.Direction = direction
    End Sub
    Public ReadOnly Property Colors As Color()
    Public ReadOnly Property Style As GradientStyle
    Public ReadOnly Property Direction As GradientDirection
End Class

Public Class CellStyle
    Public Property BackColor As Color
    Public Property ForeColor As Color
    Public Property DisabledForeColor As Color
    Public Property SelectionBackColor As Color
    Public Property SelectionForeColor As Color
    Public Property Border As Border
    Public Property Font As Font
    Public Property Format As String
    Public Property ImageAlign As MultiRowContentAlignment
    Public Property TextAlign As MultiRowContentAlignment
    Public Property ImeMode As ImeMode
    Public Property ImeSentenceMode As ImeSentenceMode
    Public Property Multiline As MultiRowTriState
    Public Property WordWrap As MultiRowTriState
    Public Property UseCompatibleTextRendering As MultiRowTriState
    Public Property TextAngle As Single
    Public Property TextIndent As Integer
    Public Property TextEffect As TextEffect
    Public Property TextImageRelation As MultiRowTextImageRelation
    Public Property TextAdjustment As TextAdjustment
    Public Property GradientStyle As GradientStyle
    Public Property GradientDirection As GradientDirection
    Public Property BackgroundGradientEffect As GradientEffect
End Class
#End Region

#Region "Cells"
' A cell of the template. GcMultiRow makes one grid column from each row cell that has a DataField
' (and from each ButtonCell); CurrentCell hands back the template cell of the current column.
Public Class Cell
    Private mobjValue As Object

    ' Raised when Value changes, so a grid can show a new header caption.
    Friend Event ValueChanged As EventHandler

    Public Property Name As String = ""
    Public Property Location As Point
    Public Property Size As Size
    Public Property Style As CellStyle
    Public Property TabIndex As Integer
    Public Property TabStop As Boolean = True
    Public Property [ReadOnly] As Boolean
    Public Property DataField As String = ""

    Public Property Value As Object
        Get
            Return mobjValue
        End Get
        Set(ByVal value As Object)
            mobjValue = value
            RaiseEvent ValueChanged(Me, EventArgs.Empty)
        End Set
    End Property
End Class

Public Class TextBoxCell
    Inherits Cell
    Public Property HighlightText As Boolean
End Class

Public Class LabelCell
    Inherits Cell
End Class

Public Class NumericUpDownCell
    Inherits Cell
    Public Property Increment As Decimal = 1D
    Public Property Maximum As Decimal = 100D
    Public Property Minimum As Decimal
    Public Property InterceptArrowKeys As Boolean = True
    Public Property ShowSpinButton As CellButtonVisibility
    Public Property ShowSpinButtonInEditState As Boolean
    Public Property ThousandsSeparator As Boolean
    Public Property HighlightText As Boolean
End Class

Public Class CheckBoxCell
    Inherits Cell
    Public Property Text As String = ""
End Class

Public Class ButtonCell
    Inherits Cell
    Public Property FlatStyle As FlatStyle = FlatStyle.Standard
End Class

Public Class RowHeaderCell
    Inherits Cell
    Public Property ShowIndicator As Boolean = True
    Public Property ValueFormat As String = ""
End Class

Public Class ColumnHeaderCell
    Inherits Cell
    Public Property FlatStyle As FlatStyle = FlatStyle.Standard
    Public Property HoverDirection As HoverDirection
    Public Property ResizeMode As ResizeMode
    Public Property SelectionMode As MultiRowSelectionMode
End Class
#End Region

#Region "Row, header section, template"
' In a Template, the row layout (Cells, Height, Width, Border). Handed out by GcMultiRow.Rows(i),
' a shown data row whose DataBoundItem is the bound item (a DataRowView for a DataTable).
Public Class Row
    Private ReadOnly mdgvRow As DataGridViewRow

    Public Sub New()
    End Sub

    Friend Sub New(ByVal dgvRow As DataGridViewRow)
        mdgvRow = dgvRow
    End Sub

    Public ReadOnly Property Cells As New List(Of Cell)
    Public Property Border As Border
    Public Property Height As Integer
    Public Property Width As Integer

    Public ReadOnly Property DataBoundItem As Object
        Get
            If mdgvRow Is Nothing Then Return Nothing
            Return mdgvRow.DataBoundItem
        End Get
    End Property
End Class

Public Class ColumnHeaderSection
    Public ReadOnly Property Cells As New List(Of Cell)
    Public Property Name As String = ""
    Public Property Height As Integer
    Public Property Width As Integer
    Public Property Visible As Boolean = True
End Class

Public Class Template
    Inherits System.ComponentModel.Component

    Public ReadOnly Property Row As New Row()
    Public ReadOnly Property ColumnHeaders As New List(Of ColumnHeaderSection)
    Public Property Height As Integer
    Public Property Width As Integer
    Public Property AlternatingRowsDefaultCellStyle As CellStyle
End Class
#End Region

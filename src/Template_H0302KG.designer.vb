<System.ComponentModel.ToolboxItem(True)>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Template_H0302KG
    Inherits GrapeCity.Win.MultiRow.Template

    Public Sub New()
        InitializeComponent()
    End Sub

    'Template overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the (Template) Designer.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents HINBAN As GrapeCity.Win.MultiRow.TextBoxCell
    Friend WithEvents COLOR As GrapeCity.Win.MultiRow.TextBoxCell
    Friend WithEvents SIZE01_NM As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents SIZE02_NM As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents SIZE03_NM As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents SIZE04_NM As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents SIZE05_NM As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents SIZE06_NM As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents SIZE07_NM As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents SIZE08_NM As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents SIZE09_NM As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents SIZE10_NM As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents TEIKA As GrapeCity.Win.MultiRow.NumericUpDownCell
    Friend WithEvents UKIN As GrapeCity.Win.MultiRow.NumericUpDownCell
    Friend WithEvents DKIN As GrapeCity.Win.MultiRow.NumericUpDownCell
    Friend WithEvents KISETU As GrapeCity.Win.MultiRow.NumericUpDownCell
    Friend WithEvents chkDelete As GrapeCity.Win.MultiRow.CheckBoxCell
    Friend WithEvents BUMON As GrapeCity.Win.MultiRow.NumericUpDownCell
    Friend WithEvents BUMON_NM As GrapeCity.Win.MultiRow.TextBoxCell
    Friend WithEvents SIZE As GrapeCity.Win.MultiRow.NumericUpDownCell
    Friend WithEvents KOSU As GrapeCity.Win.MultiRow.NumericUpDownCell
    Friend WithEvents UKINS As GrapeCity.Win.MultiRow.NumericUpDownCell
    Friend WithEvents DKEI As GrapeCity.Win.MultiRow.NumericUpDownCell
    Friend WithEvents TAG As GrapeCity.Win.MultiRow.NumericUpDownCell
    Friend WithEvents RowHeaderCell1 As GrapeCity.Win.MultiRow.RowHeaderCell
    Friend WithEvents ColumnHeaderSection1 As GrapeCity.Win.MultiRow.ColumnHeaderSection
    Friend WithEvents ColumnHeaderCell1 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents ColumnHeaderCell2 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents ColumnHeaderCell3 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents ColumnHeaderCell4 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents ColumnHeaderCell5 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents ColumnHeaderCell6 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents ColumnHeaderCell7 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents ColumnHeaderCell8 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents ColumnHeaderCell9 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents ColumnHeaderCell10 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents ColumnHeaderCell11 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents ColumnHeaderCell12 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents ColumnHeaderCell13 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents ColumnHeaderCell14 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents ColumnHeaderCell15 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents ColumnHeaderCell16 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents LabelCell2 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents LabelCell1 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents LabelCell3 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents LabelCell4 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents LabelCell5 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents LabelCell6 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents LabelCell7 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents LabelCell8 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents LabelCell9 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents LabelCell10 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents LabelCell11 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents LabelCell12 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents LabelCell13 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents LabelCell14 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents LabelCell15 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents LabelCell16 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents LabelCell17 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents LabelCell18 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents LabelCell19 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents LabelCell20 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents LabelCell21 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents LabelCell22 As GrapeCity.Win.MultiRow.LabelCell
End Class

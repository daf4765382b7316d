<System.ComponentModel.ToolboxItem(True)>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Temp_FrmDENP_Get_通常
    Inherits GrapeCity.Win.MultiRow.Template

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'コンポーネント デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャはコンポーネント デザイナで必要です。
    'コンポーネント デザイナを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim border1 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim cellStyle1 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim border2 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim cellStyle2 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim border3 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim cellStyle3 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim border4 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim cellStyle4 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim border5 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim cellStyle5 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim border6 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim cellStyle6 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim border7 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim cellStyle7 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim border8 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim cellStyle8 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim border9 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim cellStyle9 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim border10 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim cellStyle10 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim border11 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim cellStyle11 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim border12 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim cellStyle12 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim border13 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim cellStyle13 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim border14 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim cellStyle14 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim border15 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim cellStyle15 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim border16 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim cellStyle16 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim border17 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim cellStyle17 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim border18 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim cellStyle18 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim border19 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim cellStyle19 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim border20 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim cellStyle20 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim border21 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim cellStyle21 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim border22 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim cellStyle22 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim border23 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim cellStyle23 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim border24 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim cellStyle24 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim border25 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim cellStyle25 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim border26 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim cellStyle26 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim border27 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim cellStyle27 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim border28 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim cellStyle28 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim border29 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim cellStyle29 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim border30 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim cellStyle30 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim border31 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim cellStyle31 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim border32 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim cellStyle32 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim border33 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim cellStyle33 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim border34 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim cellStyle34 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim border35 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim cellStyle35 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim border36 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim cellStyle36 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim border37 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim cellStyle37 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim border38 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim cellStyle38 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim border39 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim cellStyle39 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim border40 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim cellStyle40 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim border41 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim cellStyle41 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim border42 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim cellStyle42 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim border43 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim alternatingRowsDefaultCellStyle1 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Me.ColumnHeaderSection1 = New GrapeCity.Win.MultiRow.ColumnHeaderSection()
        Me.ColumnHeaderCell2 = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.ColumnHeaderCell031 = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.ColumnHeaderCell7 = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.ColumnHeaderCell8 = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.ColumnHeaderCell101 = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.ColumnHeaderCell121 = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.ColumnHeaderCell122 = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.ColumnHeaderCell13 = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.ColumnHeaderCell1 = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.ColumnHeaderCell3 = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.ColumnHeaderCell4 = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.ColumnHeaderCell5 = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.ColumnHeaderCell6 = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.ColumnHeaderCell9 = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.SDATE = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.btnSELECT = New GrapeCity.Win.MultiRow.ButtonCell()
        Me.DENP = New GrapeCity.Win.MultiRow.NumericUpDownCell()
        Me.RowHeaderCell1 = New GrapeCity.Win.MultiRow.RowHeaderCell()
        Me.BUMON = New GrapeCity.Win.MultiRow.NumericUpDownCell()
        Me.COLOR = New GrapeCity.Win.MultiRow.TextBoxCell()
        Me.SIZE01_NM = New GrapeCity.Win.MultiRow.LabelCell()
        Me.SIZE02_NM = New GrapeCity.Win.MultiRow.LabelCell()
        Me.SIZE03_NM = New GrapeCity.Win.MultiRow.LabelCell()
        Me.SIZE04_NM = New GrapeCity.Win.MultiRow.LabelCell()
        Me.SIZE05_NM = New GrapeCity.Win.MultiRow.LabelCell()
        Me.SIZE06_NM = New GrapeCity.Win.MultiRow.LabelCell()
        Me.SIZE07_NM = New GrapeCity.Win.MultiRow.LabelCell()
        Me.SIZE08_NM = New GrapeCity.Win.MultiRow.LabelCell()
        Me.SIZE09_NM = New GrapeCity.Win.MultiRow.LabelCell()
        Me.SIZE10_NM = New GrapeCity.Win.MultiRow.LabelCell()
        Me.UKIN = New GrapeCity.Win.MultiRow.NumericUpDownCell()
        Me.DKIN = New GrapeCity.Win.MultiRow.NumericUpDownCell()
        Me.LabelCell3 = New GrapeCity.Win.MultiRow.LabelCell()
        Me.LabelCell1 = New GrapeCity.Win.MultiRow.LabelCell()
        Me.LabelCell2 = New GrapeCity.Win.MultiRow.LabelCell()
        Me.LabelCell4 = New GrapeCity.Win.MultiRow.LabelCell()
        Me.LabelCell5 = New GrapeCity.Win.MultiRow.LabelCell()
        Me.LabelCell6 = New GrapeCity.Win.MultiRow.LabelCell()
        Me.LabelCell7 = New GrapeCity.Win.MultiRow.LabelCell()
        Me.LabelCell8 = New GrapeCity.Win.MultiRow.LabelCell()
        Me.LabelCell9 = New GrapeCity.Win.MultiRow.LabelCell()
        Me.LabelCell10 = New GrapeCity.Win.MultiRow.LabelCell()
        border1.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        Me.Row.Border = border1
        Me.Row.Cells.Add(Me.SDATE)
        Me.Row.Cells.Add(Me.btnSELECT)
        Me.Row.Cells.Add(Me.DENP)
        Me.Row.Cells.Add(Me.RowHeaderCell1)
        Me.Row.Cells.Add(Me.BUMON)
        Me.Row.Cells.Add(Me.COLOR)
        Me.Row.Cells.Add(Me.SIZE01_NM)
        Me.Row.Cells.Add(Me.SIZE02_NM)
        Me.Row.Cells.Add(Me.SIZE03_NM)
        Me.Row.Cells.Add(Me.SIZE04_NM)
        Me.Row.Cells.Add(Me.SIZE05_NM)
        Me.Row.Cells.Add(Me.SIZE06_NM)
        Me.Row.Cells.Add(Me.SIZE07_NM)
        Me.Row.Cells.Add(Me.SIZE08_NM)
        Me.Row.Cells.Add(Me.SIZE09_NM)
        Me.Row.Cells.Add(Me.SIZE10_NM)
        Me.Row.Cells.Add(Me.UKIN)
        Me.Row.Cells.Add(Me.DKIN)
        Me.Row.Cells.Add(Me.LabelCell3)
        Me.Row.Cells.Add(Me.LabelCell1)
        Me.Row.Cells.Add(Me.LabelCell2)
        Me.Row.Cells.Add(Me.LabelCell4)
        Me.Row.Cells.Add(Me.LabelCell5)
        Me.Row.Cells.Add(Me.LabelCell6)
        Me.Row.Cells.Add(Me.LabelCell7)
        Me.Row.Cells.Add(Me.LabelCell8)
        Me.Row.Cells.Add(Me.LabelCell9)
        Me.Row.Cells.Add(Me.LabelCell10)
        Me.Row.Height = 38
        Me.Row.Width = 766
        Me.ColumnHeaderSection1.Cells.Add(Me.ColumnHeaderCell2)
        Me.ColumnHeaderSection1.Cells.Add(Me.ColumnHeaderCell031)
        Me.ColumnHeaderSection1.Cells.Add(Me.ColumnHeaderCell7)
        Me.ColumnHeaderSection1.Cells.Add(Me.ColumnHeaderCell8)
        Me.ColumnHeaderSection1.Cells.Add(Me.ColumnHeaderCell101)
        Me.ColumnHeaderSection1.Cells.Add(Me.ColumnHeaderCell121)
        Me.ColumnHeaderSection1.Cells.Add(Me.ColumnHeaderCell122)
        Me.ColumnHeaderSection1.Cells.Add(Me.ColumnHeaderCell13)
        Me.ColumnHeaderSection1.Cells.Add(Me.ColumnHeaderCell1)
        Me.ColumnHeaderSection1.Cells.Add(Me.ColumnHeaderCell3)
        Me.ColumnHeaderSection1.Cells.Add(Me.ColumnHeaderCell4)
        Me.ColumnHeaderSection1.Cells.Add(Me.ColumnHeaderCell5)
        Me.ColumnHeaderSection1.Cells.Add(Me.ColumnHeaderCell6)
        Me.ColumnHeaderSection1.Cells.Add(Me.ColumnHeaderCell9)
        Me.ColumnHeaderSection1.Height = 44
        Me.ColumnHeaderSection1.Name = "ColumnHeaderSection1"
        Me.ColumnHeaderSection1.Width = 766
        Me.ColumnHeaderCell2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ColumnHeaderCell2.HoverDirection = GrapeCity.Win.MultiRow.HoverDirection.None
        Me.ColumnHeaderCell2.Location = New System.Drawing.Point(42, 0)
        Me.ColumnHeaderCell2.Name = "ColumnHeaderCell2"
        Me.ColumnHeaderCell2.SelectionMode = GrapeCity.Win.MultiRow.MultiRowSelectionMode.None
        Me.ColumnHeaderCell2.Size = New System.Drawing.Size(90, 22)
        cellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        cellStyle1.Border = border2
        cellStyle1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        cellStyle1.ForeColor = System.Drawing.SystemColors.Info
        cellStyle1.ImageAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        cellStyle1.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        cellStyle1.TextAngle = 0!
        cellStyle1.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        cellStyle1.TextImageRelation = GrapeCity.Win.MultiRow.MultiRowTextImageRelation.ImageBeforeText
        cellStyle1.TextIndent = 0
        cellStyle1.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.[False]
        Me.ColumnHeaderCell2.Style = cellStyle1
        Me.ColumnHeaderCell2.TabIndex = 0
        Me.ColumnHeaderCell2.Value = "発注日付"
        Me.ColumnHeaderCell031.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ColumnHeaderCell031.HoverDirection = GrapeCity.Win.MultiRow.HoverDirection.None
        Me.ColumnHeaderCell031.Location = New System.Drawing.Point(492, 0)
        Me.ColumnHeaderCell031.Name = "ColumnHeaderCell031"
        Me.ColumnHeaderCell031.SelectionMode = GrapeCity.Win.MultiRow.MultiRowSelectionMode.None
        Me.ColumnHeaderCell031.Size = New System.Drawing.Size(0, 22)
        cellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        cellStyle2.Border = border3
        cellStyle2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        cellStyle2.ForeColor = System.Drawing.SystemColors.Info
        cellStyle2.ImageAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        cellStyle2.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        cellStyle2.TextAngle = 0!
        cellStyle2.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        cellStyle2.TextImageRelation = GrapeCity.Win.MultiRow.MultiRowTextImageRelation.ImageBeforeText
        cellStyle2.TextIndent = 0
        cellStyle2.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.[False]
        Me.ColumnHeaderCell031.Style = cellStyle2
        Me.ColumnHeaderCell031.TabIndex = 1
        Me.ColumnHeaderCell031.Value = "店舗"
        Me.ColumnHeaderCell7.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ColumnHeaderCell7.HoverDirection = GrapeCity.Win.MultiRow.HoverDirection.None
        Me.ColumnHeaderCell7.Location = New System.Drawing.Point(725, 0)
        Me.ColumnHeaderCell7.Name = "ColumnHeaderCell7"
        Me.ColumnHeaderCell7.SelectionMode = GrapeCity.Win.MultiRow.MultiRowSelectionMode.None
        Me.ColumnHeaderCell7.Size = New System.Drawing.Size(41, 44)
        cellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        cellStyle3.Border = border4
        cellStyle3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        cellStyle3.ForeColor = System.Drawing.SystemColors.Info
        cellStyle3.ImageAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        cellStyle3.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        cellStyle3.TextAngle = 0!
        cellStyle3.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        cellStyle3.TextImageRelation = GrapeCity.Win.MultiRow.MultiRowTextImageRelation.ImageBeforeText
        cellStyle3.TextIndent = 0
        cellStyle3.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.[False]
        Me.ColumnHeaderCell7.Style = cellStyle3
        Me.ColumnHeaderCell7.TabIndex = 0
        Me.ColumnHeaderCell7.Value = "選択"
        Me.ColumnHeaderCell8.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ColumnHeaderCell8.Location = New System.Drawing.Point(42, 22)
        Me.ColumnHeaderCell8.Name = "ColumnHeaderCell8"
        Me.ColumnHeaderCell8.SelectionMode = GrapeCity.Win.MultiRow.MultiRowSelectionMode.None
        Me.ColumnHeaderCell8.Size = New System.Drawing.Size(90, 22)
        cellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        cellStyle4.Border = border5
        cellStyle4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        cellStyle4.ForeColor = System.Drawing.SystemColors.Info
        cellStyle4.ImageAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        cellStyle4.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        cellStyle4.TextAngle = 0!
        cellStyle4.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        cellStyle4.TextImageRelation = GrapeCity.Win.MultiRow.MultiRowTextImageRelation.ImageBeforeText
        cellStyle4.TextIndent = 0
        cellStyle4.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.[False]
        Me.ColumnHeaderCell8.Style = cellStyle4
        Me.ColumnHeaderCell8.TabIndex = 0
        Me.ColumnHeaderCell8.Value = "伝票番号"
        Me.ColumnHeaderCell101.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ColumnHeaderCell101.HoverDirection = GrapeCity.Win.MultiRow.HoverDirection.None
        Me.ColumnHeaderCell101.Location = New System.Drawing.Point(492, 22)
        Me.ColumnHeaderCell101.Name = "ColumnHeaderCell101"
        Me.ColumnHeaderCell101.SelectionMode = GrapeCity.Win.MultiRow.MultiRowSelectionMode.None
        Me.ColumnHeaderCell101.Size = New System.Drawing.Size(0, 22)
        cellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        cellStyle5.Border = border6
        cellStyle5.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        cellStyle5.ForeColor = System.Drawing.SystemColors.Info
        cellStyle5.ImageAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        cellStyle5.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        cellStyle5.TextAngle = 0!
        cellStyle5.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        cellStyle5.TextImageRelation = GrapeCity.Win.MultiRow.MultiRowTextImageRelation.ImageBeforeText
        cellStyle5.TextIndent = 0
        cellStyle5.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.[False]
        Me.ColumnHeaderCell101.Style = cellStyle5
        Me.ColumnHeaderCell101.TabIndex = 2
        Me.ColumnHeaderCell101.Value = "店舗"
        Me.ColumnHeaderCell121.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ColumnHeaderCell121.HoverDirection = GrapeCity.Win.MultiRow.HoverDirection.None
        Me.ColumnHeaderCell121.Location = New System.Drawing.Point(704, 22)
        Me.ColumnHeaderCell121.Name = "ColumnHeaderCell121"
        Me.ColumnHeaderCell121.SelectionMode = GrapeCity.Win.MultiRow.MultiRowSelectionMode.None
        Me.ColumnHeaderCell121.Size = New System.Drawing.Size(0, 22)
        cellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        cellStyle6.Border = border7
        cellStyle6.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        cellStyle6.ForeColor = System.Drawing.SystemColors.Info
        cellStyle6.ImageAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        cellStyle6.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        cellStyle6.TextAngle = 0!
        cellStyle6.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        cellStyle6.TextImageRelation = GrapeCity.Win.MultiRow.MultiRowTextImageRelation.ImageBeforeText
        cellStyle6.TextIndent = 0
        cellStyle6.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.[False]
        Me.ColumnHeaderCell121.Style = cellStyle6
        Me.ColumnHeaderCell121.TabIndex = 3
        Me.ColumnHeaderCell121.Value = "店舗"
        Me.ColumnHeaderCell122.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ColumnHeaderCell122.HoverDirection = GrapeCity.Win.MultiRow.HoverDirection.None
        Me.ColumnHeaderCell122.Location = New System.Drawing.Point(745, 22)
        Me.ColumnHeaderCell122.Name = "ColumnHeaderCell122"
        Me.ColumnHeaderCell122.SelectionMode = GrapeCity.Win.MultiRow.MultiRowSelectionMode.None
        Me.ColumnHeaderCell122.Size = New System.Drawing.Size(0, 22)
        cellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        cellStyle7.Border = border8
        cellStyle7.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        cellStyle7.ForeColor = System.Drawing.SystemColors.Info
        cellStyle7.ImageAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        cellStyle7.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        cellStyle7.TextAngle = 0!
        cellStyle7.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        cellStyle7.TextImageRelation = GrapeCity.Win.MultiRow.MultiRowTextImageRelation.ImageBeforeText
        cellStyle7.TextIndent = 0
        cellStyle7.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.[False]
        Me.ColumnHeaderCell122.Style = cellStyle7
        Me.ColumnHeaderCell122.TabIndex = 4
        Me.ColumnHeaderCell122.Value = "店舗"
        Me.ColumnHeaderCell13.HoverDirection = GrapeCity.Win.MultiRow.HoverDirection.None
        Me.ColumnHeaderCell13.Location = New System.Drawing.Point(0, 0)
        Me.ColumnHeaderCell13.Name = "ColumnHeaderCell13"
        Me.ColumnHeaderCell13.ResizeMode = GrapeCity.Win.MultiRow.ResizeMode.None
        Me.ColumnHeaderCell13.SelectionMode = GrapeCity.Win.MultiRow.MultiRowSelectionMode.None
        Me.ColumnHeaderCell13.Size = New System.Drawing.Size(42, 44)
        cellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        cellStyle8.Border = border9
        cellStyle8.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        cellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        cellStyle8.ImageAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        cellStyle8.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        cellStyle8.TextAngle = 0!
        cellStyle8.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        cellStyle8.TextImageRelation = GrapeCity.Win.MultiRow.MultiRowTextImageRelation.ImageBeforeText
        cellStyle8.TextIndent = 0
        cellStyle8.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.[False]
        Me.ColumnHeaderCell13.Style = cellStyle8
        Me.ColumnHeaderCell13.TabIndex = 0
        Me.ColumnHeaderCell1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ColumnHeaderCell1.Location = New System.Drawing.Point(132, 0)
        Me.ColumnHeaderCell1.Name = "ColumnHeaderCell1"
        Me.ColumnHeaderCell1.SelectionMode = GrapeCity.Win.MultiRow.MultiRowSelectionMode.None
        Me.ColumnHeaderCell1.Size = New System.Drawing.Size(85, 22)
        cellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        cellStyle9.Border = border10
        cellStyle9.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        cellStyle9.ForeColor = System.Drawing.SystemColors.Info
        cellStyle9.ImageAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        cellStyle9.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        cellStyle9.TextAngle = 0!
        cellStyle9.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        cellStyle9.TextImageRelation = GrapeCity.Win.MultiRow.MultiRowTextImageRelation.ImageBeforeText
        cellStyle9.TextIndent = 0
        cellStyle9.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.[False]
        Me.ColumnHeaderCell1.Style = cellStyle9
        Me.ColumnHeaderCell1.TabIndex = 5
        Me.ColumnHeaderCell1.Value = "部門"
        Me.ColumnHeaderCell3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ColumnHeaderCell3.Location = New System.Drawing.Point(132, 22)
        Me.ColumnHeaderCell3.Name = "ColumnHeaderCell3"
        Me.ColumnHeaderCell3.SelectionMode = GrapeCity.Win.MultiRow.MultiRowSelectionMode.None
        Me.ColumnHeaderCell3.Size = New System.Drawing.Size(85, 22)
        cellStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        cellStyle10.Border = border11
        cellStyle10.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        cellStyle10.ForeColor = System.Drawing.SystemColors.Info
        cellStyle10.ImageAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        cellStyle10.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        cellStyle10.TextAngle = 0!
        cellStyle10.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        cellStyle10.TextImageRelation = GrapeCity.Win.MultiRow.MultiRowTextImageRelation.ImageBeforeText
        cellStyle10.TextIndent = 0
        cellStyle10.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.[False]
        Me.ColumnHeaderCell3.Style = cellStyle10
        Me.ColumnHeaderCell3.TabIndex = 6
        Me.ColumnHeaderCell3.Value = "カラー"
        Me.ColumnHeaderCell4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ColumnHeaderCell4.Location = New System.Drawing.Point(217, 0)
        Me.ColumnHeaderCell4.Name = "ColumnHeaderCell4"
        Me.ColumnHeaderCell4.SelectionMode = GrapeCity.Win.MultiRow.MultiRowSelectionMode.None
        Me.ColumnHeaderCell4.Size = New System.Drawing.Size(440, 22)
        cellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        cellStyle11.Border = border12
        cellStyle11.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        cellStyle11.ForeColor = System.Drawing.SystemColors.Info
        cellStyle11.ImageAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        cellStyle11.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        cellStyle11.TextAngle = 0!
        cellStyle11.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        cellStyle11.TextImageRelation = GrapeCity.Win.MultiRow.MultiRowTextImageRelation.ImageBeforeText
        cellStyle11.TextIndent = 0
        cellStyle11.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.[False]
        Me.ColumnHeaderCell4.Style = cellStyle11
        Me.ColumnHeaderCell4.TabIndex = 7
        Me.ColumnHeaderCell4.Value = "サイズ　　名　称"
        Me.ColumnHeaderCell5.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ColumnHeaderCell5.Location = New System.Drawing.Point(217, 22)
        Me.ColumnHeaderCell5.Name = "ColumnHeaderCell5"
        Me.ColumnHeaderCell5.SelectionMode = GrapeCity.Win.MultiRow.MultiRowSelectionMode.None
        Me.ColumnHeaderCell5.Size = New System.Drawing.Size(440, 22)
        cellStyle12.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        cellStyle12.Border = border13
        cellStyle12.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        cellStyle12.ForeColor = System.Drawing.SystemColors.Info
        cellStyle12.ImageAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        cellStyle12.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        cellStyle12.TextAngle = 0!
        cellStyle12.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        cellStyle12.TextImageRelation = GrapeCity.Win.MultiRow.MultiRowTextImageRelation.ImageBeforeText
        cellStyle12.TextIndent = 0
        cellStyle12.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.[False]
        Me.ColumnHeaderCell5.Style = cellStyle12
        Me.ColumnHeaderCell5.TabIndex = 8
        Me.ColumnHeaderCell5.Value = "サイズ　　数　量"
        Me.ColumnHeaderCell6.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ColumnHeaderCell6.Location = New System.Drawing.Point(657, 0)
        Me.ColumnHeaderCell6.Name = "ColumnHeaderCell6"
        Me.ColumnHeaderCell6.SelectionMode = GrapeCity.Win.MultiRow.MultiRowSelectionMode.None
        Me.ColumnHeaderCell6.Size = New System.Drawing.Size(68, 22)
        cellStyle13.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        cellStyle13.Border = border14
        cellStyle13.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        cellStyle13.ForeColor = System.Drawing.SystemColors.Info
        cellStyle13.ImageAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        cellStyle13.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        cellStyle13.TextAngle = 0!
        cellStyle13.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        cellStyle13.TextImageRelation = GrapeCity.Win.MultiRow.MultiRowTextImageRelation.ImageBeforeText
        cellStyle13.TextIndent = 0
        cellStyle13.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.[False]
        Me.ColumnHeaderCell6.Style = cellStyle13
        Me.ColumnHeaderCell6.TabIndex = 9
        Me.ColumnHeaderCell6.Value = "上代"
        Me.ColumnHeaderCell9.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ColumnHeaderCell9.Location = New System.Drawing.Point(657, 22)
        Me.ColumnHeaderCell9.Name = "ColumnHeaderCell9"
        Me.ColumnHeaderCell9.SelectionMode = GrapeCity.Win.MultiRow.MultiRowSelectionMode.None
        Me.ColumnHeaderCell9.Size = New System.Drawing.Size(68, 22)
        cellStyle14.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        cellStyle14.Border = border15
        cellStyle14.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        cellStyle14.ForeColor = System.Drawing.SystemColors.Info
        cellStyle14.ImageAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        cellStyle14.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        cellStyle14.TextAngle = 0!
        cellStyle14.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        cellStyle14.TextImageRelation = GrapeCity.Win.MultiRow.MultiRowTextImageRelation.ImageBeforeText
        cellStyle14.TextIndent = 0
        cellStyle14.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.[False]
        Me.ColumnHeaderCell9.Style = cellStyle14
        Me.ColumnHeaderCell9.TabIndex = 10
        Me.ColumnHeaderCell9.Value = "下代"
        Me.SDATE.DataField = "SDATE"
        Me.SDATE.Location = New System.Drawing.Point(42, 0)
        Me.SDATE.Name = "SDATE"
        Me.SDATE.ReadOnly = True
        Me.SDATE.Size = New System.Drawing.Size(90, 19)
        cellStyle15.BackColor = System.Drawing.SystemColors.Window
        border16.Bottom = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        border16.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        border16.Right = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        border16.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        cellStyle15.Border = border16
        cellStyle15.DisabledForeColor = System.Drawing.SystemColors.GrayText
        cellStyle15.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        cellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        cellStyle15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        cellStyle15.ImeSentenceMode = GrapeCity.Win.MultiRow.ImeSentenceMode.None
        cellStyle15.Multiline = GrapeCity.Win.MultiRow.MultiRowTriState.[False]
        cellStyle15.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        cellStyle15.TextAngle = 0!
        cellStyle15.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        cellStyle15.TextIndent = 0
        cellStyle15.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.SDATE.Style = cellStyle15
        Me.SDATE.TabIndex = 0
        Me.btnSELECT.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.btnSELECT.Location = New System.Drawing.Point(725, 0)
        Me.btnSELECT.Name = "btnSELECT"
        Me.btnSELECT.Size = New System.Drawing.Size(41, 38)
        cellStyle16.BackColor = System.Drawing.SystemColors.Window
        border17.Bottom = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        border17.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        border17.Right = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        border17.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        cellStyle16.Border = border17
        cellStyle16.DisabledForeColor = System.Drawing.SystemColors.GrayText
        cellStyle16.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        cellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        cellStyle16.ImageAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        cellStyle16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        cellStyle16.ImeSentenceMode = GrapeCity.Win.MultiRow.ImeSentenceMode.None
        cellStyle16.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        cellStyle16.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        cellStyle16.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        cellStyle16.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        cellStyle16.TextImageRelation = GrapeCity.Win.MultiRow.MultiRowTextImageRelation.ImageBeforeText
        cellStyle16.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.btnSELECT.Style = cellStyle16
        Me.btnSELECT.TabIndex = 0
        Me.btnSELECT.Value = "選択"
        Me.DENP.DataField = "DENP"
        Me.DENP.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DENP.InterceptArrowKeys = False
        Me.DENP.Location = New System.Drawing.Point(42, 19)
        Me.DENP.Name = "DENP"
        Me.DENP.ReadOnly = True
        Me.DENP.ShowSpinButton = GrapeCity.Win.MultiRow.CellButtonVisibility.Always
        Me.DENP.ShowSpinButtonInEditState = False
        Me.DENP.Size = New System.Drawing.Size(90, 19)
        cellStyle17.BackColor = System.Drawing.SystemColors.Window
        border18.Bottom = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        border18.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        border18.Right = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        border18.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        cellStyle17.Border = border18
        cellStyle17.DisabledForeColor = System.Drawing.SystemColors.GrayText
        cellStyle17.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        cellStyle17.ForeColor = System.Drawing.SystemColors.WindowText
        cellStyle17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        cellStyle17.ImeSentenceMode = GrapeCity.Win.MultiRow.ImeSentenceMode.None
        cellStyle17.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        cellStyle17.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        Me.DENP.Style = cellStyle17
        Me.DENP.TabIndex = 0
        Me.DENP.Value = 12345678.0R
        Me.RowHeaderCell1.Location = New System.Drawing.Point(0, 0)
        Me.RowHeaderCell1.Name = "RowHeaderCell1"
        Me.RowHeaderCell1.ShowIndicator = False
        Me.RowHeaderCell1.Size = New System.Drawing.Size(42, 38)
        cellStyle18.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        cellStyle18.Border = border19
        cellStyle18.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        cellStyle18.ForeColor = System.Drawing.SystemColors.ControlText
        cellStyle18.ImageAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        cellStyle18.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        cellStyle18.TextAngle = 0!
        cellStyle18.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        cellStyle18.TextImageRelation = GrapeCity.Win.MultiRow.MultiRowTextImageRelation.ImageBeforeText
        cellStyle18.TextIndent = 0
        cellStyle18.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.[False]
        Me.RowHeaderCell1.Style = cellStyle18
        Me.RowHeaderCell1.TabIndex = 0
        Me.RowHeaderCell1.ValueFormat = "%1%"
        Me.BUMON.DataField = "BUMON"
        Me.BUMON.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.BUMON.InterceptArrowKeys = False
        Me.BUMON.Location = New System.Drawing.Point(132, 0)
        Me.BUMON.Name = "BUMON"
        Me.BUMON.ReadOnly = True
        Me.BUMON.ShowSpinButton = GrapeCity.Win.MultiRow.CellButtonVisibility.Always
        Me.BUMON.ShowSpinButtonInEditState = False
        Me.BUMON.Size = New System.Drawing.Size(85, 19)
        cellStyle19.BackColor = System.Drawing.SystemColors.Window
        border20.Bottom = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        border20.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        border20.Right = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        border20.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        cellStyle19.Border = border20
        cellStyle19.DisabledForeColor = System.Drawing.SystemColors.GrayText
        cellStyle19.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        cellStyle19.ForeColor = System.Drawing.SystemColors.WindowText
        cellStyle19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        cellStyle19.ImeSentenceMode = GrapeCity.Win.MultiRow.ImeSentenceMode.None
        cellStyle19.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        cellStyle19.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        Me.BUMON.Style = cellStyle19
        Me.BUMON.TabIndex = 1
        Me.COLOR.DataField = "COLOR"
        Me.COLOR.Location = New System.Drawing.Point(132, 19)
        Me.COLOR.Name = "COLOR"
        Me.COLOR.ReadOnly = True
        Me.COLOR.Size = New System.Drawing.Size(85, 19)
        cellStyle20.BackColor = System.Drawing.SystemColors.Window
        border21.Bottom = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        border21.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        border21.Right = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        border21.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        cellStyle20.Border = border21
        cellStyle20.DisabledForeColor = System.Drawing.SystemColors.GrayText
        cellStyle20.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        cellStyle20.ForeColor = System.Drawing.SystemColors.WindowText
        cellStyle20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        cellStyle20.ImeSentenceMode = GrapeCity.Win.MultiRow.ImeSentenceMode.None
        cellStyle20.Multiline = GrapeCity.Win.MultiRow.MultiRowTriState.[False]
        cellStyle20.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        cellStyle20.TextAngle = 0!
        cellStyle20.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        cellStyle20.TextIndent = 0
        cellStyle20.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.COLOR.Style = cellStyle20
        Me.COLOR.TabIndex = 2
        Me.SIZE01_NM.DataField = "SIZE01_NM"
        Me.SIZE01_NM.Location = New System.Drawing.Point(217, 0)
        Me.SIZE01_NM.Name = "SIZE01_NM"
        Me.SIZE01_NM.Size = New System.Drawing.Size(44, 19)
        cellStyle21.BackColor = System.Drawing.SystemColors.Window
        border22.Bottom = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        border22.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        border22.Right = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        border22.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        cellStyle21.Border = border22
        cellStyle21.DisabledForeColor = System.Drawing.SystemColors.GrayText
        cellStyle21.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        cellStyle21.ForeColor = System.Drawing.SystemColors.WindowText
        cellStyle21.ImageAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        cellStyle21.ImeMode = System.Windows.Forms.ImeMode.NoControl
        cellStyle21.ImeSentenceMode = GrapeCity.Win.MultiRow.ImeSentenceMode.None
        cellStyle21.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        cellStyle21.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        cellStyle21.TextImageRelation = GrapeCity.Win.MultiRow.MultiRowTextImageRelation.ImageBeforeText
        cellStyle21.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.[False]
        Me.SIZE01_NM.Style = cellStyle21
        Me.SIZE01_NM.TabIndex = 4
        Me.SIZE01_NM.Value = ""
        Me.SIZE02_NM.DataField = "SIZE02_NM"
        Me.SIZE02_NM.Location = New System.Drawing.Point(261, 0)
        Me.SIZE02_NM.Name = "SIZE02_NM"
        Me.SIZE02_NM.Size = New System.Drawing.Size(44, 19)
        cellStyle22.BackColor = System.Drawing.SystemColors.Window
        border23.Bottom = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        border23.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        border23.Right = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        border23.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        cellStyle22.Border = border23
        cellStyle22.DisabledForeColor = System.Drawing.SystemColors.GrayText
        cellStyle22.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        cellStyle22.ForeColor = System.Drawing.SystemColors.WindowText
        cellStyle22.ImageAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        cellStyle22.ImeMode = System.Windows.Forms.ImeMode.NoControl
        cellStyle22.ImeSentenceMode = GrapeCity.Win.MultiRow.ImeSentenceMode.None
        cellStyle22.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        cellStyle22.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        cellStyle22.TextImageRelation = GrapeCity.Win.MultiRow.MultiRowTextImageRelation.ImageBeforeText
        cellStyle22.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.[False]
        Me.SIZE02_NM.Style = cellStyle22
        Me.SIZE02_NM.TabIndex = 6
        Me.SIZE02_NM.Value = ""
        Me.SIZE03_NM.DataField = "SIZE03_NM"
        Me.SIZE03_NM.Location = New System.Drawing.Point(305, 0)
        Me.SIZE03_NM.Name = "SIZE03_NM"
        Me.SIZE03_NM.Size = New System.Drawing.Size(44, 19)
        cellStyle23.BackColor = System.Drawing.SystemColors.Window
        border24.Bottom = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        border24.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        border24.Right = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        border24.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        cellStyle23.Border = border24
        cellStyle23.DisabledForeColor = System.Drawing.SystemColors.GrayText
        cellStyle23.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        cellStyle23.ForeColor = System.Drawing.SystemColors.WindowText
        cellStyle23.ImageAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        cellStyle23.ImeMode = System.Windows.Forms.ImeMode.NoControl
        cellStyle23.ImeSentenceMode = GrapeCity.Win.MultiRow.ImeSentenceMode.None
        cellStyle23.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        cellStyle23.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        cellStyle23.TextImageRelation = GrapeCity.Win.MultiRow.MultiRowTextImageRelation.ImageBeforeText
        cellStyle23.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.[False]
        Me.SIZE03_NM.Style = cellStyle23
        Me.SIZE03_NM.TabIndex = 8
        Me.SIZE03_NM.Value = ""
        Me.SIZE04_NM.DataField = "SIZE04_NM"
        Me.SIZE04_NM.Location = New System.Drawing.Point(349, 0)
        Me.SIZE04_NM.Name = "SIZE04_NM"
        Me.SIZE04_NM.Size = New System.Drawing.Size(44, 19)
        cellStyle24.BackColor = System.Drawing.SystemColors.Window
        border25.Bottom = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        border25.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        border25.Right = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        border25.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        cellStyle24.Border = border25
        cellStyle24.DisabledForeColor = System.Drawing.SystemColors.GrayText
        cellStyle24.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        cellStyle24.ForeColor = System.Drawing.SystemColors.WindowText
        cellStyle24.ImageAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        cellStyle24.ImeMode = System.Windows.Forms.ImeMode.NoControl
        cellStyle24.ImeSentenceMode = GrapeCity.Win.MultiRow.ImeSentenceMode.None
        cellStyle24.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        cellStyle24.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        cellStyle24.TextImageRelation = GrapeCity.Win.MultiRow.MultiRowTextImageRelation.ImageBeforeText
        cellStyle24.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.[False]
        Me.SIZE04_NM.Style = cellStyle24
        Me.SIZE04_NM.TabIndex = 10
        Me.SIZE04_NM.Value = ""
        Me.SIZE05_NM.DataField = "SIZE05_NM"
        Me.SIZE05_NM.Location = New System.Drawing.Point(393, 0)
        Me.SIZE05_NM.Name = "SIZE05_NM"
        Me.SIZE05_NM.Size = New System.Drawing.Size(44, 19)
        cellStyle25.BackColor = System.Drawing.SystemColors.Window
        border26.Bottom = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        border26.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        border26.Right = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        border26.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        cellStyle25.Border = border26
        cellStyle25.DisabledForeColor = System.Drawing.SystemColors.GrayText
        cellStyle25.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        cellStyle25.ForeColor = System.Drawing.SystemColors.WindowText
        cellStyle25.ImageAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        cellStyle25.ImeMode = System.Windows.Forms.ImeMode.NoControl
        cellStyle25.ImeSentenceMode = GrapeCity.Win.MultiRow.ImeSentenceMode.None
        cellStyle25.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        cellStyle25.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        cellStyle25.TextImageRelation = GrapeCity.Win.MultiRow.MultiRowTextImageRelation.ImageBeforeText
        cellStyle25.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.[False]
        Me.SIZE05_NM.Style = cellStyle25
        Me.SIZE05_NM.TabIndex = 12
        Me.SIZE05_NM.Value = ""
        Me.SIZE06_NM.DataField = "SIZE06_NM"
        Me.SIZE06_NM.Location = New System.Drawing.Point(437, 0)
        Me.SIZE06_NM.Name = "SIZE06_NM"
        Me.SIZE06_NM.Size = New System.Drawing.Size(44, 19)
        cellStyle26.BackColor = System.Drawing.SystemColors.Window
        border27.Bottom = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        border27.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        border27.Right = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        border27.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        cellStyle26.Border = border27
        cellStyle26.DisabledForeColor = System.Drawing.SystemColors.GrayText
        cellStyle26.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        cellStyle26.ForeColor = System.Drawing.SystemColors.WindowText
        cellStyle26.ImageAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        cellStyle26.ImeMode = System.Windows.Forms.ImeMode.NoControl
        cellStyle26.ImeSentenceMode = GrapeCity.Win.MultiRow.ImeSentenceMode.None
        cellStyle26.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        cellStyle26.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        cellStyle26.TextImageRelation = GrapeCity.Win.MultiRow.MultiRowTextImageRelation.ImageBeforeText
        cellStyle26.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.[False]
        Me.SIZE06_NM.Style = cellStyle26
        Me.SIZE06_NM.TabIndex = 14
        Me.SIZE06_NM.Value = ""
        Me.SIZE07_NM.DataField = "SIZE07_NM"
        Me.SIZE07_NM.Location = New System.Drawing.Point(481, 0)
        Me.SIZE07_NM.Name = "SIZE07_NM"
        Me.SIZE07_NM.Size = New System.Drawing.Size(44, 19)
        cellStyle27.BackColor = System.Drawing.SystemColors.Window
        border28.Bottom = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        border28.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        border28.Right = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        border28.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        cellStyle27.Border = border28
        cellStyle27.DisabledForeColor = System.Drawing.SystemColors.GrayText
        cellStyle27.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        cellStyle27.ForeColor = System.Drawing.SystemColors.WindowText
        cellStyle27.ImageAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        cellStyle27.ImeMode = System.Windows.Forms.ImeMode.NoControl
        cellStyle27.ImeSentenceMode = GrapeCity.Win.MultiRow.ImeSentenceMode.None
        cellStyle27.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        cellStyle27.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        cellStyle27.TextImageRelation = GrapeCity.Win.MultiRow.MultiRowTextImageRelation.ImageBeforeText
        cellStyle27.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.[False]
        Me.SIZE07_NM.Style = cellStyle27
        Me.SIZE07_NM.TabIndex = 16
        Me.SIZE07_NM.Value = ""
        Me.SIZE08_NM.DataField = "SIZE08_NM"
        Me.SIZE08_NM.Location = New System.Drawing.Point(525, 0)
        Me.SIZE08_NM.Name = "SIZE08_NM"
        Me.SIZE08_NM.Size = New System.Drawing.Size(44, 19)
        cellStyle28.BackColor = System.Drawing.SystemColors.Window
        border29.Bottom = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        border29.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        border29.Right = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        border29.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        cellStyle28.Border = border29
        cellStyle28.DisabledForeColor = System.Drawing.SystemColors.GrayText
        cellStyle28.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        cellStyle28.ForeColor = System.Drawing.SystemColors.WindowText
        cellStyle28.ImageAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        cellStyle28.ImeMode = System.Windows.Forms.ImeMode.NoControl
        cellStyle28.ImeSentenceMode = GrapeCity.Win.MultiRow.ImeSentenceMode.None
        cellStyle28.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        cellStyle28.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        cellStyle28.TextImageRelation = GrapeCity.Win.MultiRow.MultiRowTextImageRelation.ImageBeforeText
        cellStyle28.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.[False]
        Me.SIZE08_NM.Style = cellStyle28
        Me.SIZE08_NM.TabIndex = 18
        Me.SIZE08_NM.Value = ""
        Me.SIZE09_NM.DataField = "SIZE09_NM"
        Me.SIZE09_NM.Location = New System.Drawing.Point(569, 0)
        Me.SIZE09_NM.Name = "SIZE09_NM"
        Me.SIZE09_NM.Size = New System.Drawing.Size(44, 19)
        cellStyle29.BackColor = System.Drawing.SystemColors.Window
        border30.Bottom = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        border30.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        border30.Right = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        border30.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        cellStyle29.Border = border30
        cellStyle29.DisabledForeColor = System.Drawing.SystemColors.GrayText
        cellStyle29.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        cellStyle29.ForeColor = System.Drawing.SystemColors.WindowText
        cellStyle29.ImageAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        cellStyle29.ImeMode = System.Windows.Forms.ImeMode.NoControl
        cellStyle29.ImeSentenceMode = GrapeCity.Win.MultiRow.ImeSentenceMode.None
        cellStyle29.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        cellStyle29.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        cellStyle29.TextImageRelation = GrapeCity.Win.MultiRow.MultiRowTextImageRelation.ImageBeforeText
        cellStyle29.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.[False]
        Me.SIZE09_NM.Style = cellStyle29
        Me.SIZE09_NM.TabIndex = 20
        Me.SIZE09_NM.Value = ""
        Me.SIZE10_NM.DataField = "SIZE10_NM"
        Me.SIZE10_NM.Location = New System.Drawing.Point(613, 0)
        Me.SIZE10_NM.Name = "SIZE10_NM"
        Me.SIZE10_NM.Size = New System.Drawing.Size(44, 19)
        cellStyle30.BackColor = System.Drawing.SystemColors.Window
        border31.Bottom = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        border31.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        border31.Right = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        border31.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        cellStyle30.Border = border31
        cellStyle30.DisabledForeColor = System.Drawing.SystemColors.GrayText
        cellStyle30.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        cellStyle30.ForeColor = System.Drawing.SystemColors.WindowText
        cellStyle30.ImageAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        cellStyle30.ImeMode = System.Windows.Forms.ImeMode.NoControl
        cellStyle30.ImeSentenceMode = GrapeCity.Win.MultiRow.ImeSentenceMode.None
        cellStyle30.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        cellStyle30.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        cellStyle30.TextImageRelation = GrapeCity.Win.MultiRow.MultiRowTextImageRelation.ImageBeforeText
        cellStyle30.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.[False]
        Me.SIZE10_NM.Style = cellStyle30
        Me.SIZE10_NM.TabIndex = 22
        Me.SIZE10_NM.Value = ""
        Me.UKIN.DataField = "UKIN"
        Me.UKIN.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.UKIN.InterceptArrowKeys = False
        Me.UKIN.Location = New System.Drawing.Point(657, 0)
        Me.UKIN.Name = "UKIN"
        Me.UKIN.ReadOnly = True
        Me.UKIN.ShowSpinButton = GrapeCity.Win.MultiRow.CellButtonVisibility.Always
        Me.UKIN.ShowSpinButtonInEditState = False
        Me.UKIN.Size = New System.Drawing.Size(68, 19)
        cellStyle31.BackColor = System.Drawing.SystemColors.Window
        border32.Bottom = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        border32.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        border32.Right = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        border32.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        cellStyle31.Border = border32
        cellStyle31.DisabledForeColor = System.Drawing.SystemColors.GrayText
        cellStyle31.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        cellStyle31.ForeColor = System.Drawing.SystemColors.WindowText
        cellStyle31.Format = ""
        cellStyle31.ImeMode = System.Windows.Forms.ImeMode.NoControl
        cellStyle31.ImeSentenceMode = GrapeCity.Win.MultiRow.ImeSentenceMode.None
        cellStyle31.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        cellStyle31.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        Me.UKIN.Style = cellStyle31
        Me.UKIN.TabIndex = 23
        Me.UKIN.ThousandsSeparator = True
        Me.DKIN.DataField = "DKIN"
        Me.DKIN.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DKIN.InterceptArrowKeys = False
        Me.DKIN.Location = New System.Drawing.Point(657, 19)
        Me.DKIN.Name = "DKIN"
        Me.DKIN.ReadOnly = True
        Me.DKIN.ShowSpinButton = GrapeCity.Win.MultiRow.CellButtonVisibility.Always
        Me.DKIN.ShowSpinButtonInEditState = False
        Me.DKIN.Size = New System.Drawing.Size(68, 19)
        cellStyle32.BackColor = System.Drawing.SystemColors.Window
        border33.Bottom = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        border33.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        border33.Right = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        border33.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        cellStyle32.Border = border33
        cellStyle32.DisabledForeColor = System.Drawing.SystemColors.GrayText
        cellStyle32.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        cellStyle32.ForeColor = System.Drawing.SystemColors.WindowText
        cellStyle32.Format = ""
        cellStyle32.ImeMode = System.Windows.Forms.ImeMode.NoControl
        cellStyle32.ImeSentenceMode = GrapeCity.Win.MultiRow.ImeSentenceMode.None
        cellStyle32.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        cellStyle32.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        Me.DKIN.Style = cellStyle32
        Me.DKIN.TabIndex = 24
        Me.DKIN.ThousandsSeparator = True
        Me.LabelCell3.DataField = "SIZE01_KOSU"
        Me.LabelCell3.Location = New System.Drawing.Point(217, 19)
        Me.LabelCell3.Name = "LabelCell3"
        Me.LabelCell3.Size = New System.Drawing.Size(44, 19)
        border34.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        cellStyle33.Border = border34
        cellStyle33.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        cellStyle33.Format = "#,#"
        cellStyle33.ImeMode = System.Windows.Forms.ImeMode.Off
        cellStyle33.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        cellStyle33.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        Me.LabelCell3.Style = cellStyle33
        Me.LabelCell3.TabIndex = 25
        Me.LabelCell1.DataField = "SIZE02_KOSU"
        Me.LabelCell1.Location = New System.Drawing.Point(261, 19)
        Me.LabelCell1.Name = "LabelCell1"
        Me.LabelCell1.Size = New System.Drawing.Size(44, 19)
        border35.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        cellStyle34.Border = border35
        cellStyle34.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        cellStyle34.Format = "#,#"
        cellStyle34.ImeMode = System.Windows.Forms.ImeMode.Off
        cellStyle34.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        cellStyle34.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        Me.LabelCell1.Style = cellStyle34
        Me.LabelCell1.TabIndex = 26
        Me.LabelCell2.DataField = "SIZE03_KOSU"
        Me.LabelCell2.Location = New System.Drawing.Point(305, 19)
        Me.LabelCell2.Name = "LabelCell2"
        Me.LabelCell2.Size = New System.Drawing.Size(44, 19)
        border36.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        cellStyle35.Border = border36
        cellStyle35.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        cellStyle35.Format = "#,#"
        cellStyle35.ImeMode = System.Windows.Forms.ImeMode.Off
        cellStyle35.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        cellStyle35.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        Me.LabelCell2.Style = cellStyle35
        Me.LabelCell2.TabIndex = 27
        Me.LabelCell4.DataField = "SIZE04_KOSU"
        Me.LabelCell4.Location = New System.Drawing.Point(349, 19)
        Me.LabelCell4.Name = "LabelCell4"
        Me.LabelCell4.Size = New System.Drawing.Size(44, 19)
        border37.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        cellStyle36.Border = border37
        cellStyle36.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        cellStyle36.Format = "#,#"
        cellStyle36.ImeMode = System.Windows.Forms.ImeMode.Off
        cellStyle36.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        cellStyle36.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        Me.LabelCell4.Style = cellStyle36
        Me.LabelCell4.TabIndex = 28
        Me.LabelCell5.DataField = "SIZE05_KOSU"
        Me.LabelCell5.Location = New System.Drawing.Point(393, 19)
        Me.LabelCell5.Name = "LabelCell5"
        Me.LabelCell5.Size = New System.Drawing.Size(44, 19)
        border38.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        cellStyle37.Border = border38
        cellStyle37.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        cellStyle37.Format = "#,#"
        cellStyle37.ImeMode = System.Windows.Forms.ImeMode.Off
        cellStyle37.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        cellStyle37.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        Me.LabelCell5.Style = cellStyle37
        Me.LabelCell5.TabIndex = 29
        Me.LabelCell6.DataField = "SIZE06_KOSU"
        Me.LabelCell6.Location = New System.Drawing.Point(437, 19)
        Me.LabelCell6.Name = "LabelCell6"
        Me.LabelCell6.Size = New System.Drawing.Size(44, 19)
        border39.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        cellStyle38.Border = border39
        cellStyle38.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        cellStyle38.Format = "#,#"
        cellStyle38.ImeMode = System.Windows.Forms.ImeMode.Off
        cellStyle38.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        cellStyle38.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        Me.LabelCell6.Style = cellStyle38
        Me.LabelCell6.TabIndex = 30
        Me.LabelCell7.DataField = "SIZE07_KOSU"
        Me.LabelCell7.Location = New System.Drawing.Point(481, 19)
        Me.LabelCell7.Name = "LabelCell7"
        Me.LabelCell7.Size = New System.Drawing.Size(44, 19)
        border40.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        cellStyle39.Border = border40
        cellStyle39.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        cellStyle39.Format = "#,#"
        cellStyle39.ImeMode = System.Windows.Forms.ImeMode.Off
        cellStyle39.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        cellStyle39.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        Me.LabelCell7.Style = cellStyle39
        Me.LabelCell7.TabIndex = 31
        Me.LabelCell8.DataField = "SIZE08_KOSU"
        Me.LabelCell8.Location = New System.Drawing.Point(525, 19)
        Me.LabelCell8.Name = "LabelCell8"
        Me.LabelCell8.Size = New System.Drawing.Size(44, 19)
        border41.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        cellStyle40.Border = border41
        cellStyle40.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        cellStyle40.Format = "#,#"
        cellStyle40.ImeMode = System.Windows.Forms.ImeMode.Off
        cellStyle40.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        cellStyle40.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        Me.LabelCell8.Style = cellStyle40
        Me.LabelCell8.TabIndex = 32
        Me.LabelCell9.DataField = "SIZE09_KOSU"
        Me.LabelCell9.Location = New System.Drawing.Point(569, 19)
        Me.LabelCell9.Name = "LabelCell9"
        Me.LabelCell9.Size = New System.Drawing.Size(44, 19)
        border42.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        cellStyle41.Border = border42
        cellStyle41.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        cellStyle41.Format = "#,#"
        cellStyle41.ImeMode = System.Windows.Forms.ImeMode.Off
        cellStyle41.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        cellStyle41.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        Me.LabelCell9.Style = cellStyle41
        Me.LabelCell9.TabIndex = 33
        Me.LabelCell10.DataField = "SIZE10_KOSU"
        Me.LabelCell10.Location = New System.Drawing.Point(613, 19)
        Me.LabelCell10.Name = "LabelCell10"
        Me.LabelCell10.Size = New System.Drawing.Size(44, 19)
        border43.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        cellStyle42.Border = border43
        cellStyle42.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!)
        cellStyle42.Format = "#,#"
        cellStyle42.ImeMode = System.Windows.Forms.ImeMode.Off
        cellStyle42.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        cellStyle42.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        Me.LabelCell10.Style = cellStyle42
        Me.LabelCell10.TabIndex = 34
        alternatingRowsDefaultCellStyle1.BackgroundGradientEffect = New GrapeCity.Win.MultiRow.GradientEffect(New System.Drawing.Color() {System.Drawing.Color.LightCyan}, GrapeCity.Win.MultiRow.GradientStyle.Vertical, GrapeCity.Win.MultiRow.GradientDirection.Forward)
        alternatingRowsDefaultCellStyle1.GradientDirection = GrapeCity.Win.MultiRow.GradientDirection.Forward
        alternatingRowsDefaultCellStyle1.GradientStyle = GrapeCity.Win.MultiRow.GradientStyle.Vertical
        Me.AlternatingRowsDefaultCellStyle = alternatingRowsDefaultCellStyle1
        Me.ColumnHeaders.AddRange(New GrapeCity.Win.MultiRow.ColumnHeaderSection() {Me.ColumnHeaderSection1})
        Me.Height = 82
        Me.Width = 766
    End Sub
    Friend WithEvents SDATE As GrapeCity.Win.MultiRow.TextBoxCell
    Friend WithEvents btnSELECT As GrapeCity.Win.MultiRow.ButtonCell
    Friend WithEvents DENP As GrapeCity.Win.MultiRow.NumericUpDownCell
    Friend WithEvents RowHeaderCell1 As GrapeCity.Win.MultiRow.RowHeaderCell
    Friend WithEvents ColumnHeaderSection1 As GrapeCity.Win.MultiRow.ColumnHeaderSection
    Friend WithEvents ColumnHeaderCell2 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents ColumnHeaderCell7 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents ColumnHeaderCell8 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents ColumnHeaderCell13 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents ColumnHeaderCell031 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents ColumnHeaderCell101 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents ColumnHeaderCell121 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents ColumnHeaderCell122 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents BUMON As GrapeCity.Win.MultiRow.NumericUpDownCell
    Friend WithEvents ColumnHeaderCell1 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents COLOR As GrapeCity.Win.MultiRow.TextBoxCell
    Friend WithEvents ColumnHeaderCell3 As GrapeCity.Win.MultiRow.ColumnHeaderCell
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
    Friend WithEvents ColumnHeaderCell4 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents ColumnHeaderCell5 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents UKIN As GrapeCity.Win.MultiRow.NumericUpDownCell
    Friend WithEvents DKIN As GrapeCity.Win.MultiRow.NumericUpDownCell
    Friend WithEvents ColumnHeaderCell6 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents ColumnHeaderCell9 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents LabelCell3 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents LabelCell1 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents LabelCell2 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents LabelCell4 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents LabelCell5 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents LabelCell6 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents LabelCell7 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents LabelCell8 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents LabelCell9 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents LabelCell10 As GrapeCity.Win.MultiRow.LabelCell

End Class

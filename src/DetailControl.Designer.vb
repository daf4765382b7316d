<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class DetailControl
    Inherits System.Windows.Forms.UserControl

    'UserControl はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.txtKosu = New NnsTextBox.NnsTextBox()
        Me.txtUkins = New NnsTextBox.NnsTextBox()
        Me.txtDkei = New NnsTextBox.NnsTextBox()
        Me.txtDkin = New NnsTextBox.NnsTextBox()
        Me.txtUkin = New NnsTextBox.NnsTextBox()
        Me.txtTeika = New NnsTextBox.NnsTextBox()
        Me.txtSize = New NnsTextBox.NnsTextBox()
        Me.txtBumon = New NnsTextBox.NnsTextBox()
        Me.txtTag = New NnsTextBox.NnsTextBox()
        Me.txtKisetu = New NnsTextBox.NnsTextBox()
        Me.txtCOLONo = New NnsTextBox.NnsTextBox()
        Me.txtBumonNm = New NnsTextBox.NnsTextBox()
        Me.txtHinban = New NnsTextBox.NnsTextBox()
        Me.txtColor = New NnsTextBox.NnsTextBox()
        Me.txtColorNm = New NnsTextBox.NnsTextBox()
        Me.SizePattern = New H0302KG.SizePatternControl()
        Me.SuspendLayout()
        '
        'txtKosu
        '
        Me.txtKosu.BackColor = System.Drawing.SystemColors.Window
        Me.txtKosu.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.txtKosu.Location = New System.Drawing.Point(684, 22)
        Me.txtKosu.Margin = New System.Windows.Forms.Padding(0)
        Me.txtKosu.MaxLength = 8
        Me.txtKosu.Name = "txtKosu"
        Me.txtKosu.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全角
        Me.txtKosu.NnsDecimal = 0
        Me.txtKosu.NnsDefault = "0"
        Me.txtKosu.NnsErrValue = False
        Me.txtKosu.NnsExitCheck = False
        Me.txtKosu.NnsFormat = "#,##0"
        Me.txtKosu.NnsMaxByte = 6
        Me.txtKosu.NnsMaxValue = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.txtKosu.NnsMinValue = New Decimal(New Integer() {999999, 0, 0, -2147483648})
        Me.txtKosu.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.全て
        Me.txtKosu.NnsMsg = ""
        Me.txtKosu.NnsNextFocus = True
        Me.txtKosu.NnsOnlyChar = ""
        Me.txtKosu.NnsSelAll = True
        Me.txtKosu.Nnsﾏｲﾅｽ = False
        Me.txtKosu.ReadOnly = True
        Me.txtKosu.Size = New System.Drawing.Size(57, 22)
        Me.txtKosu.TabIndex = 7
        Me.txtKosu.TabStop = False
        Me.txtKosu.Text = "0"
        Me.txtKosu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtUkins
        '
        Me.txtUkins.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.txtUkins.Location = New System.Drawing.Point(741, 22)
        Me.txtUkins.Margin = New System.Windows.Forms.Padding(0)
        Me.txtUkins.MaxLength = 8
        Me.txtUkins.Name = "txtUkins"
        Me.txtUkins.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全角
        Me.txtUkins.NnsDecimal = 0
        Me.txtUkins.NnsDefault = "0"
        Me.txtUkins.NnsErrValue = False
        Me.txtUkins.NnsExitCheck = True
        Me.txtUkins.NnsFormat = "#,##0"
        Me.txtUkins.NnsMaxByte = 8
        Me.txtUkins.NnsMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txtUkins.NnsMinValue = New Decimal(New Integer() {99999999, 0, 0, -2147483648})
        Me.txtUkins.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.全て
        Me.txtUkins.NnsMsg = ""
        Me.txtUkins.NnsNextFocus = True
        Me.txtUkins.NnsOnlyChar = ""
        Me.txtUkins.NnsSelAll = True
        Me.txtUkins.Nnsﾏｲﾅｽ = False
        Me.txtUkins.Size = New System.Drawing.Size(73, 22)
        Me.txtUkins.TabIndex = 8
        Me.txtUkins.Text = "0"
        Me.txtUkins.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDkei
        '
        Me.txtDkei.BackColor = System.Drawing.SystemColors.Window
        Me.txtDkei.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.txtDkei.Location = New System.Drawing.Point(814, 22)
        Me.txtDkei.Margin = New System.Windows.Forms.Padding(0)
        Me.txtDkei.MaxLength = 8
        Me.txtDkei.Name = "txtDkei"
        Me.txtDkei.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全角
        Me.txtDkei.NnsDecimal = 0
        Me.txtDkei.NnsDefault = "0"
        Me.txtDkei.NnsErrValue = False
        Me.txtDkei.NnsExitCheck = False
        Me.txtDkei.NnsFormat = "#,##0"
        Me.txtDkei.NnsMaxByte = 8
        Me.txtDkei.NnsMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txtDkei.NnsMinValue = New Decimal(New Integer() {99999999, 0, 0, -2147483648})
        Me.txtDkei.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.全て
        Me.txtDkei.NnsMsg = ""
        Me.txtDkei.NnsNextFocus = True
        Me.txtDkei.NnsOnlyChar = ""
        Me.txtDkei.NnsSelAll = True
        Me.txtDkei.Nnsﾏｲﾅｽ = False
        Me.txtDkei.ReadOnly = True
        Me.txtDkei.Size = New System.Drawing.Size(82, 22)
        Me.txtDkei.TabIndex = 10
        Me.txtDkei.TabStop = False
        Me.txtDkei.Text = "0"
        Me.txtDkei.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDkin
        '
        Me.txtDkin.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.txtDkin.Location = New System.Drawing.Point(814, 0)
        Me.txtDkin.Margin = New System.Windows.Forms.Padding(0)
        Me.txtDkin.MaxLength = 8
        Me.txtDkin.Name = "txtDkin"
        Me.txtDkin.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全角
        Me.txtDkin.NnsDecimal = 0
        Me.txtDkin.NnsDefault = "0"
        Me.txtDkin.NnsErrValue = False
        Me.txtDkin.NnsExitCheck = True
        Me.txtDkin.NnsFormat = "#,##0"
        Me.txtDkin.NnsMaxByte = 8
        Me.txtDkin.NnsMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txtDkin.NnsMinValue = New Decimal(New Integer() {99999999, 0, 0, -2147483648})
        Me.txtDkin.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.全て
        Me.txtDkin.NnsMsg = ""
        Me.txtDkin.NnsNextFocus = True
        Me.txtDkin.NnsOnlyChar = ""
        Me.txtDkin.NnsSelAll = True
        Me.txtDkin.Nnsﾏｲﾅｽ = False
        Me.txtDkin.Size = New System.Drawing.Size(82, 22)
        Me.txtDkin.TabIndex = 9
        Me.txtDkin.Text = "0"
        Me.txtDkin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtUkin
        '
        Me.txtUkin.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.txtUkin.Location = New System.Drawing.Point(741, 0)
        Me.txtUkin.Margin = New System.Windows.Forms.Padding(0)
        Me.txtUkin.MaxLength = 8
        Me.txtUkin.Name = "txtUkin"
        Me.txtUkin.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全角
        Me.txtUkin.NnsDecimal = 0
        Me.txtUkin.NnsDefault = "0"
        Me.txtUkin.NnsErrValue = False
        Me.txtUkin.NnsExitCheck = True
        Me.txtUkin.NnsFormat = "#,##0"
        Me.txtUkin.NnsMaxByte = 8
        Me.txtUkin.NnsMaxValue = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.txtUkin.NnsMinValue = New Decimal(New Integer() {99999999, 0, 0, -2147483648})
        Me.txtUkin.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.全て
        Me.txtUkin.NnsMsg = ""
        Me.txtUkin.NnsNextFocus = True
        Me.txtUkin.NnsOnlyChar = ""
        Me.txtUkin.NnsSelAll = True
        Me.txtUkin.Nnsﾏｲﾅｽ = False
        Me.txtUkin.Size = New System.Drawing.Size(73, 22)
        Me.txtUkin.TabIndex = 7
        Me.txtUkin.Text = "0"
        Me.txtUkin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTeika
        '
        Me.txtTeika.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.txtTeika.Location = New System.Drawing.Point(684, 0)
        Me.txtTeika.Margin = New System.Windows.Forms.Padding(0)
        Me.txtTeika.MaxLength = 8
        Me.txtTeika.Name = "txtTeika"
        Me.txtTeika.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全角
        Me.txtTeika.NnsDecimal = 0
        Me.txtTeika.NnsDefault = "0"
        Me.txtTeika.NnsErrValue = False
        Me.txtTeika.NnsExitCheck = True
        Me.txtTeika.NnsFormat = "#,##0"
        Me.txtTeika.NnsMaxByte = 6
        Me.txtTeika.NnsMaxValue = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.txtTeika.NnsMinValue = New Decimal(New Integer() {999999, 0, 0, -2147483648})
        Me.txtTeika.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.全て
        Me.txtTeika.NnsMsg = ""
        Me.txtTeika.NnsNextFocus = True
        Me.txtTeika.NnsOnlyChar = ""
        Me.txtTeika.NnsSelAll = True
        Me.txtTeika.Nnsﾏｲﾅｽ = False
        Me.txtTeika.Size = New System.Drawing.Size(57, 22)
        Me.txtTeika.TabIndex = 6
        Me.txtTeika.Text = "0"
        Me.txtTeika.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSize
        '
        Me.txtSize.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.txtSize.Location = New System.Drawing.Point(169, 22)
        Me.txtSize.Margin = New System.Windows.Forms.Padding(0)
        Me.txtSize.MaxLength = 2
        Me.txtSize.Name = "txtSize"
        Me.txtSize.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全角
        Me.txtSize.NnsDecimal = 0
        Me.txtSize.NnsDefault = "0"
        Me.txtSize.NnsErrValue = False
        Me.txtSize.NnsExitCheck = True
        Me.txtSize.NnsFormat = "0"
        Me.txtSize.NnsMaxByte = 2
        Me.txtSize.NnsMaxValue = New Decimal(New Integer() {99, 0, 0, 0})
        Me.txtSize.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtSize.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.全て
        Me.txtSize.NnsMsg = ""
        Me.txtSize.NnsNextFocus = True
        Me.txtSize.NnsOnlyChar = ""
        Me.txtSize.NnsSelAll = True
        Me.txtSize.Nnsﾏｲﾅｽ = False
        Me.txtSize.Size = New System.Drawing.Size(45, 22)
        Me.txtSize.TabIndex = 4
        Me.txtSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBumon
        '
        Me.txtBumon.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.txtBumon.Location = New System.Drawing.Point(0, 22)
        Me.txtBumon.Margin = New System.Windows.Forms.Padding(0)
        Me.txtBumon.MaxLength = 4
        Me.txtBumon.Name = "txtBumon"
        Me.txtBumon.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全角
        Me.txtBumon.NnsDecimal = 0
        Me.txtBumon.NnsDefault = "0"
        Me.txtBumon.NnsErrValue = False
        Me.txtBumon.NnsExitCheck = True
        Me.txtBumon.NnsFormat = "0"
        Me.txtBumon.NnsMaxByte = 4
        Me.txtBumon.NnsMaxValue = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txtBumon.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtBumon.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.全て
        Me.txtBumon.NnsMsg = ""
        Me.txtBumon.NnsNextFocus = True
        Me.txtBumon.NnsOnlyChar = ""
        Me.txtBumon.NnsSelAll = True
        Me.txtBumon.Nnsﾏｲﾅｽ = False
        Me.txtBumon.Size = New System.Drawing.Size(45, 22)
        Me.txtBumon.TabIndex = 1
        Me.txtBumon.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTag
        '
        Me.txtTag.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.txtTag.Location = New System.Drawing.Point(896, 22)
        Me.txtTag.Margin = New System.Windows.Forms.Padding(0)
        Me.txtTag.MaxLength = 4
        Me.txtTag.Name = "txtTag"
        Me.txtTag.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全角
        Me.txtTag.NnsDecimal = 0
        Me.txtTag.NnsDefault = "0"
        Me.txtTag.NnsErrValue = False
        Me.txtTag.NnsExitCheck = True
        Me.txtTag.NnsFormat = "0"
        Me.txtTag.NnsMaxByte = 4
        Me.txtTag.NnsMaxValue = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txtTag.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtTag.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.全て
        Me.txtTag.NnsMsg = ""
        Me.txtTag.NnsNextFocus = True
        Me.txtTag.NnsOnlyChar = ""
        Me.txtTag.NnsSelAll = True
        Me.txtTag.Nnsﾏｲﾅｽ = False
        Me.txtTag.Size = New System.Drawing.Size(45, 22)
        Me.txtTag.TabIndex = 12
        Me.txtTag.Text = "0"
        Me.txtTag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtKisetu
        '
        Me.txtKisetu.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.txtKisetu.Location = New System.Drawing.Point(896, 0)
        Me.txtKisetu.Margin = New System.Windows.Forms.Padding(0)
        Me.txtKisetu.MaxLength = 4
        Me.txtKisetu.Name = "txtKisetu"
        Me.txtKisetu.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全角
        Me.txtKisetu.NnsDecimal = 0
        Me.txtKisetu.NnsDefault = "0"
        Me.txtKisetu.NnsErrValue = False
        Me.txtKisetu.NnsExitCheck = True
        Me.txtKisetu.NnsFormat = "0"
        Me.txtKisetu.NnsMaxByte = 4
        Me.txtKisetu.NnsMaxValue = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txtKisetu.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtKisetu.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.全て
        Me.txtKisetu.NnsMsg = ""
        Me.txtKisetu.NnsNextFocus = True
        Me.txtKisetu.NnsOnlyChar = ""
        Me.txtKisetu.NnsSelAll = True
        Me.txtKisetu.Nnsﾏｲﾅｽ = False
        Me.txtKisetu.Size = New System.Drawing.Size(45, 22)
        Me.txtKisetu.TabIndex = 11
        Me.txtKisetu.Text = "0"
        Me.txtKisetu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCOLONo
        '
        Me.txtCOLONo.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.txtCOLONo.Location = New System.Drawing.Point(128, 0)
        Me.txtCOLONo.Margin = New System.Windows.Forms.Padding(0)
        Me.txtCOLONo.MaxLength = 4
        Me.txtCOLONo.Name = "txtCOLONo"
        Me.txtCOLONo.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全角
        Me.txtCOLONo.NnsDecimal = 0
        Me.txtCOLONo.NnsDefault = "0"
        Me.txtCOLONo.NnsErrValue = False
        Me.txtCOLONo.NnsExitCheck = True
        Me.txtCOLONo.NnsFormat = "0"
        Me.txtCOLONo.NnsMaxByte = 4
        Me.txtCOLONo.NnsMaxValue = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txtCOLONo.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtCOLONo.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.全て
        Me.txtCOLONo.NnsMsg = ""
        Me.txtCOLONo.NnsNextFocus = True
        Me.txtCOLONo.NnsOnlyChar = ""
        Me.txtCOLONo.NnsSelAll = True
        Me.txtCOLONo.Nnsﾏｲﾅｽ = False
        Me.txtCOLONo.Size = New System.Drawing.Size(41, 22)
        Me.txtCOLONo.TabIndex = 3
        Me.txtCOLONo.Text = "12"
        Me.txtCOLONo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBumonNm
        '
        Me.txtBumonNm.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtBumonNm.Location = New System.Drawing.Point(45, 22)
        Me.txtBumonNm.Margin = New System.Windows.Forms.Padding(0)
        Me.txtBumonNm.MaxLength = 60
        Me.txtBumonNm.Name = "txtBumonNm"
        Me.txtBumonNm.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全角
        Me.txtBumonNm.NnsDecimal = 0
        Me.txtBumonNm.NnsDefault = "0"
        Me.txtBumonNm.NnsErrValue = False
        Me.txtBumonNm.NnsExitCheck = True
        Me.txtBumonNm.NnsFormat = "0"
        Me.txtBumonNm.NnsMaxByte = 60
        Me.txtBumonNm.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.txtBumonNm.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtBumonNm.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.全角
        Me.txtBumonNm.NnsMsg = ""
        Me.txtBumonNm.NnsNextFocus = True
        Me.txtBumonNm.NnsOnlyChar = ""
        Me.txtBumonNm.NnsSelAll = True
        Me.txtBumonNm.Nnsﾏｲﾅｽ = False
        Me.txtBumonNm.Size = New System.Drawing.Size(124, 22)
        Me.txtBumonNm.TabIndex = 2
        '
        'txtHinban
        '
        Me.txtHinban.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.txtHinban.Location = New System.Drawing.Point(0, 0)
        Me.txtHinban.Margin = New System.Windows.Forms.Padding(0)
        Me.txtHinban.MaxLength = 15
        Me.txtHinban.Name = "txtHinban"
        Me.txtHinban.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全角
        Me.txtHinban.NnsDecimal = 0
        Me.txtHinban.NnsDefault = "0"
        Me.txtHinban.NnsErrValue = False
        Me.txtHinban.NnsExitCheck = True
        Me.txtHinban.NnsFormat = "0"
        Me.txtHinban.NnsMaxByte = 15
        Me.txtHinban.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.txtHinban.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtHinban.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.全角
        Me.txtHinban.NnsMsg = ""
        Me.txtHinban.NnsNextFocus = True
        Me.txtHinban.NnsOnlyChar = ""
        Me.txtHinban.NnsSelAll = True
        Me.txtHinban.Nnsﾏｲﾅｽ = False
        Me.txtHinban.Size = New System.Drawing.Size(128, 22)
        Me.txtHinban.TabIndex = 0
        '
        'txtColor
        '
        Me.txtColor.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.txtColor.Location = New System.Drawing.Point(128, 0)
        Me.txtColor.Margin = New System.Windows.Forms.Padding(0)
        Me.txtColor.MaxLength = 10
        Me.txtColor.Name = "txtColor"
        Me.txtColor.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全角
        Me.txtColor.NnsDecimal = 0
        Me.txtColor.NnsDefault = ""
        Me.txtColor.NnsErrValue = False
        Me.txtColor.NnsExitCheck = True
        Me.txtColor.NnsFormat = "0"
        Me.txtColor.NnsMaxByte = 10
        Me.txtColor.NnsMaxValue = New Decimal(New Integer() {99, 0, 0, 0})
        Me.txtColor.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtColor.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.全角
        Me.txtColor.NnsMsg = ""
        Me.txtColor.NnsNextFocus = True
        Me.txtColor.NnsOnlyChar = ""
        Me.txtColor.NnsSelAll = True
        Me.txtColor.Nnsﾏｲﾅｽ = False
        Me.txtColor.Size = New System.Drawing.Size(86, 22)
        Me.txtColor.TabIndex = 3
        Me.txtColor.Text = " "
        '
        'txtColorNm
        '
        Me.txtColorNm.BackColor = System.Drawing.SystemColors.Window
        Me.txtColorNm.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.txtColorNm.Location = New System.Drawing.Point(169, 0)
        Me.txtColorNm.Margin = New System.Windows.Forms.Padding(0)
        Me.txtColorNm.MaxLength = 10
        Me.txtColorNm.Name = "txtColorNm"
        Me.txtColorNm.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.全角
        Me.txtColorNm.NnsDecimal = 0
        Me.txtColorNm.NnsDefault = ""
        Me.txtColorNm.NnsErrValue = False
        Me.txtColorNm.NnsExitCheck = True
        Me.txtColorNm.NnsFormat = "0"
        Me.txtColorNm.NnsMaxByte = 10
        Me.txtColorNm.NnsMaxValue = New Decimal(New Integer() {99, 0, 0, 0})
        Me.txtColorNm.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtColorNm.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.全角
        Me.txtColorNm.NnsMsg = ""
        Me.txtColorNm.NnsNextFocus = True
        Me.txtColorNm.NnsOnlyChar = ""
        Me.txtColorNm.NnsSelAll = True
        Me.txtColorNm.Nnsﾏｲﾅｽ = False
        Me.txtColorNm.ReadOnly = True
        Me.txtColorNm.Size = New System.Drawing.Size(45, 22)
        Me.txtColorNm.TabIndex = 3
        Me.txtColorNm.TabStop = False
        Me.txtColorNm.Text = " "
        '
        'SizePattern
        '
        Me.SizePattern.Data = Nothing
        Me.SizePattern.HasSize = False
        Me.SizePattern.Location = New System.Drawing.Point(214, 0)
        Me.SizePattern.Margin = New System.Windows.Forms.Padding(0)
        Me.SizePattern.Name = "SizePattern"
        Me.SizePattern.Size = New System.Drawing.Size(470, 66)
        Me.SizePattern.TabIndex = 5
        '
        'DetailControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.txtColor)
        Me.Controls.Add(Me.txtColorNm)
        Me.Controls.Add(Me.txtKosu)
        Me.Controls.Add(Me.txtUkins)
        Me.Controls.Add(Me.txtDkei)
        Me.Controls.Add(Me.txtDkin)
        Me.Controls.Add(Me.txtUkin)
        Me.Controls.Add(Me.txtTeika)
        Me.Controls.Add(Me.SizePattern)
        Me.Controls.Add(Me.txtSize)
        Me.Controls.Add(Me.txtBumon)
        Me.Controls.Add(Me.txtTag)
        Me.Controls.Add(Me.txtKisetu)
        Me.Controls.Add(Me.txtCOLONo)
        Me.Controls.Add(Me.txtBumonNm)
        Me.Controls.Add(Me.txtHinban)
        Me.Name = "DetailControl"
        Me.Size = New System.Drawing.Size(941, 66)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtCOLONo As NnsTextBox.NnsTextBox
    Friend WithEvents txtColorNm As NnsTextBox.NnsTextBox
    Private WithEvents txtKosu As NnsTextBox.NnsTextBox
    Private WithEvents txtUkins As NnsTextBox.NnsTextBox
    Private WithEvents txtDkei As NnsTextBox.NnsTextBox
    Private WithEvents txtDkin As NnsTextBox.NnsTextBox
    Private WithEvents txtUkin As NnsTextBox.NnsTextBox
    Private WithEvents txtTeika As NnsTextBox.NnsTextBox
    Private WithEvents SizePattern As H0302KG.SizePatternControl
    Private WithEvents txtSize As NnsTextBox.NnsTextBox
    Private WithEvents txtBumon As NnsTextBox.NnsTextBox
    Private WithEvents txtTag As NnsTextBox.NnsTextBox
    Private WithEvents txtKisetu As NnsTextBox.NnsTextBox
    Private WithEvents txtBumonNm As NnsTextBox.NnsTextBox
    Private WithEvents txtHinban As NnsTextBox.NnsTextBox
    Private WithEvents txtColor As NnsTextBox.NnsTextBox

End Class

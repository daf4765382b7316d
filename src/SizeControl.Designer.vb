<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SizeControl
    Inherits System.Windows.Forms.UserControl

    'UserControl はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtKosu = New NnsTextBox.NnsTextBox()
        Me.txtNm = New NnsTextBox.NnsTextBox()
        Me.txtHKosu = New NnsTextBox.NnsTextBox()
        Me.SuspendLayout()
        '
        'txtKosu
        '
        Me.txtKosu.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.txtKosu.Location = New System.Drawing.Point(0, 22)
        Me.txtKosu.Margin = New System.Windows.Forms.Padding(0)
        Me.txtKosu.MaxLength = 5
        Me.txtKosu.Name = "txtKosu"
        Me.txtKosu.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.FullChar
        Me.txtKosu.NnsDecimal = 0
        Me.txtKosu.NnsDefault = ""
        Me.txtKosu.NnsErrValue = False
        Me.txtKosu.NnsExitCheck = True
        Me.txtKosu.NnsFormat = "#,#"
        Me.txtKosu.NnsMaxByte = 5
        Me.txtKosu.NnsMaxValue = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txtKosu.NnsMinValue = New Decimal(New Integer() {9999, 0, 0, -2147483648})
        Me.txtKosu.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.Numeric
        Me.txtKosu.NnsMsg = ""
        Me.txtKosu.NnsNextFocus = True
        Me.txtKosu.NnsOnlyChar = ""
        Me.txtKosu.NnsSelAll = True
        Me.txtKosu.Nnsﾏｲﾅｽ = False
        Me.txtKosu.Size = New System.Drawing.Size(47, 22)
        Me.txtKosu.TabIndex = 0
        Me.txtKosu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtNm
        '
        Me.txtNm.BackColor = System.Drawing.SystemColors.Window
        Me.txtNm.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.txtNm.Location = New System.Drawing.Point(0, 0)
        Me.txtNm.Margin = New System.Windows.Forms.Padding(0)
        Me.txtNm.MaxLength = 5
        Me.txtNm.Name = "txtNm"
        Me.txtNm.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.FullChar
        Me.txtNm.NnsDecimal = 0
        Me.txtNm.NnsDefault = ""
        Me.txtNm.NnsErrValue = False
        Me.txtNm.NnsExitCheck = False
        Me.txtNm.NnsFormat = "#,#"
        Me.txtNm.NnsMaxByte = 5
        Me.txtNm.NnsMaxValue = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txtNm.NnsMinValue = New Decimal(New Integer() {9999, 0, 0, -2147483648})
        Me.txtNm.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.Regular
        Me.txtNm.NnsMsg = ""
        Me.txtNm.NnsNextFocus = False
        Me.txtNm.NnsOnlyChar = ""
        Me.txtNm.NnsSelAll = True
        Me.txtNm.Nnsﾏｲﾅｽ = False
        Me.txtNm.ReadOnly = True
        Me.txtNm.Size = New System.Drawing.Size(47, 22)
        Me.txtNm.TabIndex = 0
        Me.txtNm.TabStop = False
        Me.txtNm.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHKosu
        '
        Me.txtHKosu.BackColor = System.Drawing.SystemColors.Window
        Me.txtHKosu.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!)
        Me.txtHKosu.Location = New System.Drawing.Point(0, 44)
        Me.txtHKosu.Margin = New System.Windows.Forms.Padding(0)
        Me.txtHKosu.MaxLength = 5
        Me.txtHKosu.Name = "txtHKosu"
        Me.txtHKosu.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.FullChar
        Me.txtHKosu.NnsDecimal = 0
        Me.txtHKosu.NnsDefault = ""
        Me.txtHKosu.NnsErrValue = False
        Me.txtHKosu.NnsExitCheck = True
        Me.txtHKosu.NnsFormat = "#,#"
        Me.txtHKosu.NnsMaxByte = 5
        Me.txtHKosu.NnsMaxValue = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txtHKosu.NnsMinValue = New Decimal(New Integer() {9999, 0, 0, -2147483648})
        Me.txtHKosu.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.Numeric
        Me.txtHKosu.NnsMsg = ""
        Me.txtHKosu.NnsNextFocus = True
        Me.txtHKosu.NnsOnlyChar = ""
        Me.txtHKosu.NnsSelAll = True
        Me.txtHKosu.Nnsﾏｲﾅｽ = False
        Me.txtHKosu.ReadOnly = True
        Me.txtHKosu.Size = New System.Drawing.Size(47, 22)
        Me.txtHKosu.TabIndex = 3
        Me.txtHKosu.TabStop = False
        Me.txtHKosu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SizeControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.txtNm)
        Me.Controls.Add(Me.txtHKosu)
        Me.Controls.Add(Me.txtKosu)
        Me.Name = "SizeControl"
        Me.Size = New System.Drawing.Size(47, 66)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Private WithEvents txtNm As NnsTextBox.NnsTextBox
    Friend WithEvents txtKosu As NnsTextBox.NnsTextBox
    Friend WithEvents txtHKosu As NnsTextBox.NnsTextBox
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SizePatternControl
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
        Me.SizeControl10 = New H0302KG.SizeControl()
        Me.SizeControl9 = New H0302KG.SizeControl()
        Me.SizeControl8 = New H0302KG.SizeControl()
        Me.SizeControl7 = New H0302KG.SizeControl()
        Me.SizeControl6 = New H0302KG.SizeControl()
        Me.SizeControl5 = New H0302KG.SizeControl()
        Me.SizeControl4 = New H0302KG.SizeControl()
        Me.SizeControl3 = New H0302KG.SizeControl()
        Me.SizeControl2 = New H0302KG.SizeControl()
        Me.SizeControl1 = New H0302KG.SizeControl()
        Me.SuspendLayout()
        '
        'SizeControl10
        '
        Me.SizeControl10.BackColor = System.Drawing.SystemColors.Window
        Me.SizeControl10.Kosu = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SizeControl10.Location = New System.Drawing.Point(423, 0)
        Me.SizeControl10.Margin = New System.Windows.Forms.Padding(0)
        Me.SizeControl10.Name = "SizeControl10"
        Me.SizeControl10.Nm = ""
        Me.SizeControl10.Size = New System.Drawing.Size(47, 66)
        Me.SizeControl10.TabIndex = 9
        '
        'SizeControl9
        '
        Me.SizeControl9.BackColor = System.Drawing.SystemColors.Window
        Me.SizeControl9.Kosu = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SizeControl9.Location = New System.Drawing.Point(376, 0)
        Me.SizeControl9.Margin = New System.Windows.Forms.Padding(0)
        Me.SizeControl9.Name = "SizeControl9"
        Me.SizeControl9.Nm = ""
        Me.SizeControl9.Size = New System.Drawing.Size(47, 66)
        Me.SizeControl9.TabIndex = 8
        '
        'SizeControl8
        '
        Me.SizeControl8.BackColor = System.Drawing.SystemColors.Window
        Me.SizeControl8.Kosu = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SizeControl8.Location = New System.Drawing.Point(329, 0)
        Me.SizeControl8.Margin = New System.Windows.Forms.Padding(0)
        Me.SizeControl8.Name = "SizeControl8"
        Me.SizeControl8.Nm = ""
        Me.SizeControl8.Size = New System.Drawing.Size(47, 66)
        Me.SizeControl8.TabIndex = 7
        '
        'SizeControl7
        '
        Me.SizeControl7.BackColor = System.Drawing.SystemColors.Window
        Me.SizeControl7.Kosu = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SizeControl7.Location = New System.Drawing.Point(282, 0)
        Me.SizeControl7.Margin = New System.Windows.Forms.Padding(0)
        Me.SizeControl7.Name = "SizeControl7"
        Me.SizeControl7.Nm = ""
        Me.SizeControl7.Size = New System.Drawing.Size(47, 66)
        Me.SizeControl7.TabIndex = 6
        '
        'SizeControl6
        '
        Me.SizeControl6.BackColor = System.Drawing.SystemColors.Window
        Me.SizeControl6.Kosu = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SizeControl6.Location = New System.Drawing.Point(235, 0)
        Me.SizeControl6.Margin = New System.Windows.Forms.Padding(0)
        Me.SizeControl6.Name = "SizeControl6"
        Me.SizeControl6.Nm = ""
        Me.SizeControl6.Size = New System.Drawing.Size(47, 66)
        Me.SizeControl6.TabIndex = 5
        '
        'SizeControl5
        '
        Me.SizeControl5.BackColor = System.Drawing.SystemColors.Window
        Me.SizeControl5.Kosu = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SizeControl5.Location = New System.Drawing.Point(188, 0)
        Me.SizeControl5.Margin = New System.Windows.Forms.Padding(0)
        Me.SizeControl5.Name = "SizeControl5"
        Me.SizeControl5.Nm = ""
        Me.SizeControl5.Size = New System.Drawing.Size(47, 66)
        Me.SizeControl5.TabIndex = 4
        '
        'SizeControl4
        '
        Me.SizeControl4.BackColor = System.Drawing.SystemColors.Window
        Me.SizeControl4.Kosu = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SizeControl4.Location = New System.Drawing.Point(141, 0)
        Me.SizeControl4.Margin = New System.Windows.Forms.Padding(0)
        Me.SizeControl4.Name = "SizeControl4"
        Me.SizeControl4.Nm = ""
        Me.SizeControl4.Size = New System.Drawing.Size(47, 66)
        Me.SizeControl4.TabIndex = 3
        '
        'SizeControl3
        '
        Me.SizeControl3.BackColor = System.Drawing.SystemColors.Window
        Me.SizeControl3.Kosu = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SizeControl3.Location = New System.Drawing.Point(94, 0)
        Me.SizeControl3.Margin = New System.Windows.Forms.Padding(0)
        Me.SizeControl3.Name = "SizeControl3"
        Me.SizeControl3.Nm = ""
        Me.SizeControl3.Size = New System.Drawing.Size(47, 66)
        Me.SizeControl3.TabIndex = 2
        '
        'SizeControl2
        '
        Me.SizeControl2.BackColor = System.Drawing.SystemColors.Window
        Me.SizeControl2.Kosu = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SizeControl2.Location = New System.Drawing.Point(47, 0)
        Me.SizeControl2.Margin = New System.Windows.Forms.Padding(0)
        Me.SizeControl2.Name = "SizeControl2"
        Me.SizeControl2.Nm = ""
        Me.SizeControl2.Size = New System.Drawing.Size(47, 66)
        Me.SizeControl2.TabIndex = 1
        '
        'SizeControl1
        '
        Me.SizeControl1.Kosu = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SizeControl1.Location = New System.Drawing.Point(0, 0)
        Me.SizeControl1.Margin = New System.Windows.Forms.Padding(0)
        Me.SizeControl1.Name = "SizeControl1"
        Me.SizeControl1.Nm = ""
        Me.SizeControl1.Size = New System.Drawing.Size(47, 66)
        Me.SizeControl1.TabIndex = 0
        '
        'SizePatternControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.SizeControl10)
        Me.Controls.Add(Me.SizeControl9)
        Me.Controls.Add(Me.SizeControl8)
        Me.Controls.Add(Me.SizeControl7)
        Me.Controls.Add(Me.SizeControl6)
        Me.Controls.Add(Me.SizeControl5)
        Me.Controls.Add(Me.SizeControl4)
        Me.Controls.Add(Me.SizeControl3)
        Me.Controls.Add(Me.SizeControl2)
        Me.Controls.Add(Me.SizeControl1)
        Me.Name = "SizePatternControl"
        Me.Size = New System.Drawing.Size(470, 66)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents SizeControl1 As SizeControl
    Friend WithEvents SizeControl2 As SizeControl
    Friend WithEvents SizeControl3 As SizeControl
    Friend WithEvents SizeControl4 As SizeControl
    Friend WithEvents SizeControl5 As SizeControl
    Friend WithEvents SizeControl6 As SizeControl
    Friend WithEvents SizeControl7 As SizeControl
    Friend WithEvents SizeControl8 As SizeControl
    Friend WithEvents SizeControl9 As SizeControl
    Friend WithEvents SizeControl10 As SizeControl
End Class

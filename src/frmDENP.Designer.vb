<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDENP
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        lblTITLE = New Label()
        lblTENPO = New Label()
        CntFP = New cntFkeyPanel86.cntFkeyPanel86()
        lblVer = New Label()
        lblSiire = New Label()
        lblHinban = New Label()
        Label3 = New Label()
        Label4 = New Label()
        Label5 = New Label()
        lblTENPONM = New Label()
        lblSiireNM = New Label()
        MrsDENP = New GrapeCity.Win.MultiRow.GcMultiRow()
        Temp_FrmDENP_Get_通常2 = New Temp_FrmDENP_Get_通常()
        CType(MrsDENP, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' lblTITLE
        ' 
        lblTITLE.BackColor = Color.Blue
        lblTITLE.Font = New Font("ＭＳ Ｐゴシック", 15.75F, FontStyle.Bold Or FontStyle.Italic, GraphicsUnit.Point, CByte(128))
        lblTITLE.ForeColor = Color.FloralWhite
        lblTITLE.Location = New Point(5, 4)
        lblTITLE.Name = "lblTITLE"
        lblTITLE.Size = New Size(788, 28)
        lblTITLE.TabIndex = 78
        lblTITLE.Text = "発注明細伝票選択"
        lblTITLE.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' lblTENPO
        ' 
        lblTENPO.AllowDrop = True
        lblTENPO.AutoEllipsis = True
        lblTENPO.BackColor = SystemColors.Window
        lblTENPO.BorderStyle = BorderStyle.Fixed3D
        lblTENPO.Font = New Font("ＭＳ ゴシック", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        lblTENPO.Location = New Point(87, 35)
        lblTENPO.Margin = New Padding(3, 0, 0, 0)
        lblTENPO.Name = "lblTENPO"
        lblTENPO.Size = New Size(72, 20)
        lblTENPO.TabIndex = 55
        lblTENPO.Text = "123"
        lblTENPO.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' CntFP
        ' 
        CntFP.Location = New Point(2, 610)
        CntFP.Name = "CntFP"
        CntFP.Size = New Size(794, 92)
        CntFP.TabIndex = 1
        CntFP.TabStop = False
        ' 
        ' lblVer
        ' 
        lblVer.BackColor = Color.Blue
        lblVer.ForeColor = Color.White
        lblVer.Location = New Point(670, 9)
        lblVer.Name = "lblVer"
        lblVer.Size = New Size(118, 22)
        lblVer.TabIndex = 97
        lblVer.Text = "Label8"
        lblVer.TextAlign = ContentAlignment.BottomRight
        ' 
        ' lblSiire
        ' 
        lblSiire.AllowDrop = True
        lblSiire.AutoEllipsis = True
        lblSiire.BackColor = SystemColors.Window
        lblSiire.BorderStyle = BorderStyle.Fixed3D
        lblSiire.Font = New Font("ＭＳ ゴシック", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        lblSiire.Location = New Point(87, 55)
        lblSiire.Margin = New Padding(3, 0, 0, 0)
        lblSiire.Name = "lblSiire"
        lblSiire.Size = New Size(72, 20)
        lblSiire.TabIndex = 55
        lblSiire.Text = "123456"
        lblSiire.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' lblHinban
        ' 
        lblHinban.AllowDrop = True
        lblHinban.AutoEllipsis = True
        lblHinban.BackColor = SystemColors.Window
        lblHinban.BorderStyle = BorderStyle.Fixed3D
        lblHinban.Font = New Font("ＭＳ ゴシック", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        lblHinban.Location = New Point(87, 75)
        lblHinban.Name = "lblHinban"
        lblHinban.Size = New Size(150, 20)
        lblHinban.TabIndex = 55
        lblHinban.Text = "1234567890"
        lblHinban.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' Label3
        ' 
        Label3.BackColor = Color.Silver
        Label3.BorderStyle = BorderStyle.Fixed3D
        Label3.Font = New Font("ＭＳ ゴシック", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Label3.ImageAlign = ContentAlignment.MiddleRight
        Label3.Location = New Point(5, 35)
        Label3.Margin = New Padding(3, 3, 3, 0)
        Label3.Name = "Label3"
        Label3.Size = New Size(84, 20)
        Label3.TabIndex = 53
        Label3.Text = "店舗 :"
        Label3.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' Label4
        ' 
        Label4.BackColor = Color.Silver
        Label4.BorderStyle = BorderStyle.Fixed3D
        Label4.Font = New Font("ＭＳ ゴシック", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Label4.ImageAlign = ContentAlignment.MiddleRight
        Label4.Location = New Point(5, 55)
        Label4.Name = "Label4"
        Label4.Size = New Size(84, 20)
        Label4.TabIndex = 57
        Label4.Text = "仕入先 :"
        Label4.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' Label5
        ' 
        Label5.AllowDrop = True
        Label5.BackColor = Color.Silver
        Label5.BorderStyle = BorderStyle.Fixed3D
        Label5.Font = New Font("ＭＳ ゴシック", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        Label5.Location = New Point(5, 75)
        Label5.Name = "Label5"
        Label5.Size = New Size(84, 20)
        Label5.TabIndex = 105
        Label5.Text = "品番 :"
        Label5.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' lblTENPONM
        ' 
        lblTENPONM.AllowDrop = True
        lblTENPONM.AutoEllipsis = True
        lblTENPONM.BackColor = Color.FromArgb(CByte(192), CByte(255), CByte(255))
        lblTENPONM.BorderStyle = BorderStyle.Fixed3D
        lblTENPONM.Font = New Font("ＭＳ ゴシック", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        lblTENPONM.Location = New Point(159, 35)
        lblTENPONM.Margin = New Padding(0, 0, 3, 0)
        lblTENPONM.Name = "lblTENPONM"
        lblTENPONM.Size = New Size(300, 20)
        lblTENPONM.TabIndex = 55
        lblTENPONM.Text = "1234567890"
        lblTENPONM.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' lblSiireNM
        ' 
        lblSiireNM.AllowDrop = True
        lblSiireNM.AutoEllipsis = True
        lblSiireNM.BackColor = Color.FromArgb(CByte(192), CByte(255), CByte(255))
        lblSiireNM.BorderStyle = BorderStyle.Fixed3D
        lblSiireNM.Font = New Font("ＭＳ ゴシック", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(128))
        lblSiireNM.Location = New Point(159, 55)
        lblSiireNM.Margin = New Padding(0, 0, 3, 0)
        lblSiireNM.Name = "lblSiireNM"
        lblSiireNM.Size = New Size(300, 20)
        lblSiireNM.TabIndex = 55
        lblSiireNM.Text = "1234567890"
        lblSiireNM.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' MrsDENP
        ' 
        MrsDENP.AllowClipboard = False
        MrsDENP.AllowUserToAddRows = False
        MrsDENP.AllowUserToDeleteRows = False
        MrsDENP.AllowUserToResize = False
        MrsDENP.AllowUserToZoom = False
        MrsDENP.ClipboardCopyMode = GrapeCity.Win.MultiRow.ClipboardCopyMode.[Default]
        MrsDENP.Location = New Point(5, 98)
        MrsDENP.MultiSelect = False
        MrsDENP.Name = "MrsDENP"
        MrsDENP.ScrollBars = ScrollBars.Vertical
        MrsDENP.Size = New Size(788, 515)
        MrsDENP.TabIndex = 0
        MrsDENP.Template = Temp_FrmDENP_Get_通常2
        MrsDENP.Text = "GcMultiRow1"
        MrsDENP.ViewMode = GrapeCity.Win.MultiRow.ViewMode.Developer
        ' 
        ' frmDENP
        ' 
        AutoScaleDimensions = New SizeF(6F, 12F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(798, 700)
        ControlBox = False
        Controls.Add(Label3)
        Controls.Add(Label5)
        Controls.Add(lblVer)
        Controls.Add(Label4)
        Controls.Add(MrsDENP)
        Controls.Add(lblHinban)
        Controls.Add(CntFP)
        Controls.Add(lblSiireNM)
        Controls.Add(lblSiire)
        Controls.Add(lblTENPONM)
        Controls.Add(lblTENPO)
        Controls.Add(lblTITLE)
        KeyPreview = True
        Name = "frmDENP"
        SizeGripStyle = SizeGripStyle.Hide
        StartPosition = FormStartPosition.CenterScreen
        Text = "　"
        CType(MrsDENP, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
    End Sub

    Friend WithEvents lblTITLE As Label
    Friend WithEvents CntFP As cntFkeyPanel86.cntFkeyPanel86
    Friend WithEvents lblTENPO As Label
    Friend WithEvents MrsDENP As GrapeCity.Win.MultiRow.GcMultiRow
    Friend WithEvents Temp_FrmDENP_Get_通常2 As Temp_FrmDENP_Get_通常
    Friend WithEvents lblVer As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents lblHinban As Label
    Friend WithEvents lblSiire As Label
    Friend WithEvents lblTENPONM As Label
    Friend WithEvents lblSiireNM As Label
End Class

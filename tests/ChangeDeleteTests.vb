Imports H0302KG

''' <summary>A saved slip is loaded in change mode (F7) or delete mode (F8) and F12 updates or deletes it.</summary>
Public Class ChangeDeleteTests

    Private Shared Function T(ui As Ui, name As String) As NnsTextBox.NnsTextBox
        Return ui.C(Of NnsTextBox.NnsTextBox)(name)
    End Function

    ''' <summary>A box of the detail control.</summary>
    Private Shared Function D(ui As Ui, name As String) As TextBox
        Return CType(ui.C(Of DetailControl)("DetailControl1").Controls.Find(name, True)(0), TextBox)
    End Function

    ''' <summary>The quantity box of size n of the detail line.</summary>
    Private Shared Function Qty(ui As Ui, n As Integer) As TextBox
        Return CType(ui.C(Of Control)("SizeControl" & n).Controls("txtKosu"), TextBox)
    End Function

    ''' <summary>The grid inside mrsMeisai.</summary>
    Private Shared Function Grid(ui As Ui) As DataGridView
        Return CType(ui.C(Of Control)("mrsMeisai").Controls(0), DataGridView)
    End Function

    Private Shared Function Cell(ui As Ui, row As Integer, name As String) As String
        Return Convert.ToString(Grid(ui).Rows(row).Cells(name).Value)
    End Function

    Private Shared Function Mode(ui As Ui) As String
        Return ui.C(Of Label)("lbl処理区分").Text
    End Function

    ''' <summary>Types one detail line (size quantities by slot, 0 skipped) and leaves it for the grid.</summary>
    Private Shared Sub AddLine(ui As Ui, hinban As String, bumon As String, pattern As String, qtys As Integer())
        ui.Type(D(ui, "txtHinban"), hinban)
        ui.Type(D(ui, "txtBumon"), bumon)
        ui.Type(D(ui, "txtSize"), pattern)
        For i = 0 To qtys.Length - 1
            If qtys(i) <> 0 Then ui.Type(Qty(ui, i + 1), qtys(i).ToString)
        Next
        ui.Type(D(ui, "txtTag"), "1")
        ui.C(Of Control)("mrsMeisai").Focus()
        Ui.Pump(100)
    End Sub

    ''' <summary>
    ''' Saves slip 1 of store 1, supplier 1, brand 1 in new mode: TS-1001 (S 2, M 3) and the unknown item XX-1
    ''' of department 2 (L 4), both size pattern 1 with label 1.
    ''' </summary>
    Private Shared Sub SaveSlip(ui As Ui)
        ui.Type(T(ui, "txtSiire"), "1")
        ui.Type(T(ui, "txtBland"), "1")
        ui.Key(T(ui, "txtDenp"), Keys.Enter)
        ui.Handlers(GetType(frmDENP)) = Sub(f) f.DialogResult = DialogResult.Cancel   ' not from the order
        AddLine(ui, "TS-1001", "1", "1", {2, 3})
        ui.C(Of DetailControl)("DetailControl1").Focus()
        AddLine(ui, "XX-1", "2", "1", {0, 0, 4})
        ui.Press(12)
        Assert.Equal("9.00", Ui.Scalar("select TKOSU from SITZ_T where DENP = 1"))
        ui.Messages.Clear()
    End Sub

    ''' <summary>The header keys of slip 1 and its number with Enter (change or delete mode).</summary>
    Private Shared Sub EnterSlipNumber(ui As Ui, denp As String)
        ui.Type(T(ui, "txtSiire"), "1")
        ui.Type(T(ui, "txtBland"), "1")
        T(ui, "txtDenp").Text = denp
        ui.Key(T(ui, "txtDenp"), Keys.Enter)
    End Sub

    ''' <summary>Double-clicks a grid line into the detail control.</summary>
    Private Shared Sub EditLine(ui As Ui, row As Integer)
        Ui.Raise(Grid(ui), "OnCellDoubleClick", New DataGridViewCellEventArgs(0, row))
        Ui.Pump(50)
    End Sub

    <Fact>
    Public Sub F7_F11PicksSavedSlip_ShowsIt_ChangedQuantityF12UpdatesDatabase()
        Using ui As New Ui
            SaveSlip(ui)
            Dim passwordAsked = 0
            ui.Handlers(GetType(FrmPassWard.frmPassW)) = Sub(f) passwordAsked += 1
            ui.Press(7)
            Assert.Equal(0, passwordAsked)
            Assert.Equal("変更入力", Mode(ui))

            Dim listNo = 0, listRows = 0
            ui.Handlers(GetType(FrmDENP_GET.frmDENP_GET)) =
                Sub(f)
                    Dim dlg = CType(f, FrmDENP_GET.frmDENP_GET)
                    listNo = dlg.gintInDenpNo
                    listRows = CType(f.Controls.Find("dgvList", True)(0), DataGridView).Rows.Count
                    dlg.subOK()
                End Sub
            ui.Press(11)
            Assert.Equal(37, listNo)
            Assert.Equal(1, listRows)

            ' Header, one grid row per slip line with its saved name (the department's, for a product), sizes and label number, and the totals.
            Assert.Equal("1", T(ui, "txtDenp").Text)
            Assert.Equal("1", T(ui, "txtSiire").Text)
            Assert.Equal("ヤマダブランド", ui.C(Of Label)("lblBlandNM").Text)
            Assert.False(T(ui, "txtSiire").Enabled)
            Assert.Equal(2, Grid(ui).Rows.Count)
            Assert.Equal("メンズ衣料", Cell(ui, 0, "BUMON_NM"))
            Assert.Equal("2|3|0", Cell(ui, 0, "LabelCell3") & "|" & Cell(ui, 0, "LabelCell5") & "|" & Cell(ui, 0, "LabelCell7"))
            Assert.Equal("1", Cell(ui, 0, "TAG"))
            Assert.Equal("XX-1", Cell(ui, 1, "HINBAN"))
            Assert.Equal("レディース衣料", Cell(ui, 1, "BUMON_NM"))
            Assert.Equal("4", Cell(ui, 1, "LabelCell7"))
            Assert.Equal("9", ui.C(Of Label)("lblTkosu").Text)
            Assert.Equal("7,500", ui.C(Of Label)("lblTDkei").Text)

            ' Size M of the first line from 3 to 5.
            EditLine(ui, 0)
            ui.Type(Qty(ui, 2), "5")
            ui.C(Of Control)("mrsMeisai").Focus()
            Ui.Pump(100)
            ui.Press(12)
            Assert.Equal("　変更登録処理　を実行してもいよろしいですか？　", ui.Messages.Single)
            ' The product's line keeps the tax-included cost of the rate 60% cost 1,500 (not the product's 1,320).
            Assert.Equal("5.00 1650.00", Ui.Scalar("select concat_ws(' ', KOSU, DKINS) from SITZ_M where SEQ = 1 and GYO = 2"))
            Assert.Equal("11.00", Ui.Scalar("select TKOSU from SITZ_T where SEQ = 1"))
            Assert.Equal("5.00", Ui.Scalar("select KOSU from TAG where SEQ = 1 and GYO = 2"))
        End Using
    End Sub

    <Fact>
    Public Sub F7F8_PasswordSetting_WrongPasswordStaysInMode_1234Switches()
        Using ui As New Ui(Sub(s)
                               s.Xml伝票変更Pass = "1"
                               s.Xml伝票削除Pass = "1"
                           End Sub)
            Dim password = "9999"
            ui.Handlers(GetType(FrmPassWard.frmPassW)) =
                Sub(f)
                    Dim dlg = CType(f, FrmPassWard.frmPassW)
                    dlg.txtPassWord.Text = password
                    dlg.subOK()
                End Sub
            ui.Press(7)
            Assert.Equal("新規入力", Mode(ui))
            ui.Press(8)
            Assert.Equal("新規入力", Mode(ui))
            password = "1234"
            ui.Press(7)
            Assert.Equal("変更入力", Mode(ui))
            password = "1"
            ui.Press(8)
            Assert.Equal("変更入力", Mode(ui))
            password = "1234"
            ui.Press(8)
            Assert.Equal("削除入力", Mode(ui))
        End Using
    End Sub

    <Fact>
    Public Sub SlipNumberEnter_UnknownSaysNoSlip_KnownLoads_TickedLineDeletedAndAddedLineSaved()
        Using ui As New Ui
            SaveSlip(ui)
            ui.Press(7)
            EnterSlipNumber(ui, "2")
            Assert.Equal("この仕入伝票はありません。" & vbNewLine & "     処理を中止します", ui.Messages.Single)
            Assert.Equal(0, Grid(ui).Rows.Count)

            EnterSlipNumber(ui, "1")
            Assert.Equal(2, Grid(ui).Rows.Count)
            ' Tick XX-1 for deletion: out of the totals.
            Dim dgv = Grid(ui)
            Ui.Raise(dgv, "OnCellContentClick", New DataGridViewCellEventArgs(dgv.Columns(ColumnNameHelper.chkDelete).Index, 1))
            Assert.Equal("5", ui.C(Of Label)("lblTkosu").Text)
            ' A new line in the detail control joins the grid.
            ui.C(Of DetailControl)("DetailControl1").Focus()
            AddLine(ui, "ZZ-9", "3", "3", {6})
            Assert.Equal(3, Grid(ui).Rows.Count)
            Assert.Equal("11", ui.C(Of Label)("lblTkosu").Text)

            ui.Press(12)
            Assert.Equal("0", Ui.Scalar("select count(*) from SITZ_M where SEQ = 1 and HINBAN = 'XX-1'"))
            Assert.Equal("0", Ui.Scalar("select count(*) from TAG where SEQ = 1 and GYO = 3"))
            Assert.Equal("6.00 3 703 1", Ui.Scalar("select concat(KOSU, ' ', MGYO, ' ', SIZEPAT, ' ', LABELNO) from SITZ_M where SEQ = 1 and HINBAN = 'ZZ-9'"))
            Assert.Equal("3", Ui.Scalar("select count(*) from SITZ_M where SEQ = 1"))
            Assert.Equal("11.00", Ui.Scalar("select TKOSU from SITZ_T where SEQ = 1"))

            ' Loaded again, the slip shows the two kept lines.
            ui.Press(7)
            EnterSlipNumber(ui, "1")
            Assert.Equal("TS-1001|ZZ-9", Cell(ui, 0, "HINBAN") & "|" & Cell(ui, 1, "HINBAN"))
        End Using
    End Sub

    <Fact>
    Public Sub F8_SlipFromOrder_F12DeletesIt_OrderLinesAreOpenAgain()
        Using ui As New Ui
            ' A purchase of all of order 1001 closes its lines.
            T(ui, "txtH_Denp").Text = "1001"
            ui.Key(T(ui, "txtH_Denp"), Keys.Enter)
            T(ui, "txtDenp").Text = ""
            ui.Key(T(ui, "txtDenp"), Keys.Enter)
            ui.Answers.Enqueue(DialogResult.No)     ' no label number: go on without
            ui.Press(12)
            Assert.Equal("5", Ui.Scalar("select count(*) from HACY where DENP = 1001 and SIKOSU = KOSU and SIENDDATE > 0"))
            ui.Messages.Clear()

            ui.Press(8)
            Assert.Equal("削除入力", Mode(ui))
            ui.Handlers(GetType(FrmDENP_GET.frmDENP_GET)) = Sub(f) CType(f, FrmDENP_GET.frmDENP_GET).subOK()
            ui.Press(11)
            Assert.Equal(2, Grid(ui).Rows.Count)
            Assert.False(T(ui, "txtDenp").Enabled)
            ui.Press(12)
            Assert.Equal("　削除処理　を実行してもいよろしいですか？　", ui.Messages.Single)
            Assert.Equal("0", Ui.Scalar("select (select count(*) from SITZ_T) + (select count(*) from SITZ_M)"))
            Assert.Equal("5", Ui.Scalar("select count(*) from HACY where DENP = 1001 and SIKOSU = 0 and SIENDDATE = 0 and SIDENP = 0"))
        End Using
    End Sub
End Class

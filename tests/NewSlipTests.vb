Imports System.IO
Imports H0302KG

''' <summary>A new purchase slip: header, detail lines, grid, save with F12.</summary>
Public Class NewSlipTests

    Private Shared Function T(ui As Ui, name As String) As NnsTextBox.NnsTextBox
        Return ui.C(Of NnsTextBox.NnsTextBox)(name)
    End Function

    Private Shared Function L(ui As Ui, name As String) As String
        Return ui.C(Of Label)(name).Text
    End Function

    ''' <summary>A box of the detail control.</summary>
    Private Shared Function D(ui As Ui, name As String) As TextBox
        Return CType(ui.C(Of DetailControl)("DetailControl1").Controls.Find(name, True)(0), TextBox)
    End Function

    ''' <summary>The quantity box of size n of the detail line.</summary>
    Private Shared Function Qty(ui As Ui, n As Integer) As TextBox
        Return CType(ui.C(Of Control)("SizeControl" & n).Controls("txtKosu"), TextBox)
    End Function

    ''' <summary>Picks the row with code cd in the master search when it opens.</summary>
    Private Shared Sub PickInSearch(ui As Ui, cd As Long)
        ui.Handlers(GetType(FrmMs_Get.frmMs_Get)) =
            Sub(f)
                Dim dgv = CType(f.Controls.Find("dgvList", True)(0), DataGridView)
                Dim row = dgv.Rows.Cast(Of DataGridViewRow).First(Function(r) CLng(r.Cells("CD").Value) = cd)
                dgv.CurrentCell = row.Cells(0)
                CType(f, FrmMs_Get.frmMs_Get).subOK()
            End Sub
    End Sub

    ''' <summary>Supplier and brand typed, slip number left blank and Enter pressed.</summary>
    Private Shared Sub Header(ui As Ui, siire As String, bland As String)
        ui.Type(T(ui, "txtSiire"), siire)
        ui.Type(T(ui, "txtBland"), bland)
        ui.Key(T(ui, "txtDenp"), Keys.Enter)
    End Sub

    <Fact>
    Public Sub Header_CodesShowNames_SearchAndCalendarFillBoxes_SlipNumberEnterOpensDetail()
        Using ui As New Ui
            ui.Type(T(ui, "txtSiire"), "9")
            Assert.Equal("未登録", L(ui, "lblSiireNM"))
            ' A double-click on the supplier and Home in the brand box open the master search; the
            ' picked code and its name are filled in.
            PickInSearch(ui, 1)
            Ui.Raise(T(ui, "txtSiire"), "OnDoubleClick", EventArgs.Empty)
            Ui.Pump(100)
            Assert.Equal("1", T(ui, "txtSiire").Text)
            Assert.Equal("山田衣料株式会社", L(ui, "lblSiireNM"))
            Assert.True(T(ui, "txtBland").Focused)
            PickInSearch(ui, 2)
            ui.Key(T(ui, "txtBland"), Keys.Home)
            Assert.Equal("2", T(ui, "txtBland").Text)
            Assert.Equal("サクラスタイル", L(ui, "lblBlandNM"))

            ui.Type(T(ui, "txtTanto"), "3")
            Assert.Equal("高橋 健太", L(ui, "lblTantoNM"))

            ' Home in the purchase date opens the calendar; the picked day is written and focus moves on.
            ui.Handlers(GetType(Form)) =
                Sub(f)
                    CType(f.Controls(0), MonthCalendar).SetDate(New Date(2024, 4, 10))
                    f.DialogResult = DialogResult.OK
                End Sub
            ui.Key(T(ui, "txtSDate"), Keys.Home)
            Assert.Equal("2024/04/10", T(ui, "txtSDate").Text)
            Assert.True(T(ui, "txtDDate").Focused)

            ' Enter on a blank slip number takes the next number, locks the key fields and opens the detail.
            ui.Key(T(ui, "txtDenp"), Keys.Enter)
            Assert.Equal("1", T(ui, "txtDenp").Text)
            Assert.Empty(ui.Messages)
            Assert.False(T(ui, "txtSiire").Enabled)
            Assert.False(T(ui, "txtBland").Enabled)
            Assert.True(ui.Fkey().mcntFPintF_FUNC(12))
            Assert.True(ui.C(Of DetailControl)("DetailControl1").ContainsFocus)
        End Using
    End Sub

    <Fact>
    Public Sub Header_DateUpToLockDate_IsRefusedWithItsMessage()
        Using ui As New Ui
            ' The sample lock date is 20200101; the date itself is refused too.
            ui.Type(T(ui, "txtSDate"), "2020/01/01")
            Assert.Equal("仕入ロック日 2020/01/01 以前は入力出来ません", ui.Messages.Single)
            Assert.True(T(ui, "txtSDate").Focused)
            ui.Type(T(ui, "txtSDate"), "2020/01/02")
            ui.Type(T(ui, "txtDDate"), "2019/12/31")
            Assert.Equal(2, ui.Messages.Count)
            Assert.Equal(ui.Messages(0), ui.Messages(1))
            Assert.True(T(ui, "txtDDate").Focused)
        End Using
    End Sub

    <Fact>
    Public Sub SlipNumberEnter_MissingOrUnknownHeaderItem_ShowsItsMessageAndFocusesIt()
        Using ui As New Ui
            ui.Type(T(ui, "txtBland"), "1")
            ui.Key(T(ui, "txtDenp"), Keys.Enter)
            Assert.Equal("仕入先の入力がありません", ui.Messages.Single)
            Assert.True(T(ui, "txtSiire").Focused)

            ui.Type(T(ui, "txtSiire"), "1")
            ui.Type(T(ui, "txtBland"), "7")
            ui.Key(T(ui, "txtDenp"), Keys.Enter)
            Assert.Equal("ブランドの登録がありません", ui.Messages.Last)
            Assert.True(T(ui, "txtBland").Focused)
            Assert.True(T(ui, "txtSiire").Enabled)
        End Using
    End Sub

    ''' <summary>Counts the order choices (frmDENP) that open and closes each one without a pick.</summary>
    Private Shared Function CountOrderChoices(ui As Ui) As Func(Of Integer)
        Dim opened = 0
        ui.Handlers(GetType(frmDENP)) = Sub(f)
                                            opened += 1
                                            f.DialogResult = DialogResult.Cancel
                                        End Sub
        Return Function() opened
    End Function

    ''' <summary>Ends the line being typed: focus leaves the detail for the grid.</summary>
    Private Shared Sub EndLine(ui As Ui)
        ui.C(Of Control)("mrsMeisai").Focus()
        Ui.Pump(50)
    End Sub

    ''' <summary>The inner grid of mrsMeisai, for its cell events.</summary>
    Private Shared Function Grid(ui As Ui) As DataGridView
        Return ui.C(Of GrapeCity.Win.MultiRow.GcMultiRow)("mrsMeisai").Controls.OfType(Of DataGridView).Single
    End Function

    Private Shared Function Totals(ui As Ui) As String
        Return String.Join(" ", L(ui, "lblTkosu"), L(ui, "lblTDkei"), L(ui, "lblTUkei"), T(ui, "txtTAX").Text, T(ui, "txtGoukei").Text)
    End Function

    <Fact>
    Public Sub Detail_FoundAndNewItem_FillGridAndTotals_DoubleClickEdits_DeleteTickLeavesTotals()
        Using ui As New Ui
            Header(ui, "1", "1")
            Dim orderChoices = CountOrderChoices(ui)

            ' Line 1: an item of the product table. It is also on an open order, so the order choice opens
            ' first; closing it without a pick falls back to the product, with no error logged. The cost is
            ' retail x rate 60%, and the department fills the name.
            Dim logErrors = Function() Directory.CreateDirectory(Path.Combine(Ui.Folder, "LOG")).GetFiles.Sum(
                                Function(f) File.ReadLines(f.FullName).Count(Function(line) line.Contains(" ERR ")))
            Dim errorsBefore = logErrors()
            ui.Type(D(ui, "txtHinban"), "TS-1001")
            Assert.Equal(1, orderChoices())
            Assert.Equal({"1", "メンズ衣料", "1", "白", "2,500", "2,750", "1,500"},
                         {D(ui, "txtBumon").Text, D(ui, "txtBumonNm").Text, D(ui, "txtCOLONo").Text,
                          D(ui, "txtColorNm").Text, D(ui, "txtUkin").Text, D(ui, "txtUkins").Text, D(ui, "txtDkin").Text})
            Assert.Equal(errorsBefore, logErrors())
            ui.Type(D(ui, "txtBumon"), "1")
            ui.Type(D(ui, "txtSize"), "1")
            Assert.Equal("M", CType(ui.C(Of Control)("SizeControl2").Controls("txtNm"), TextBox).Text)
            ui.Type(Qty(ui, 1), "2")
            ui.Type(Qty(ui, 2), "3")
            ' Label codes are the label layouts 1, 2 and 3.
            ui.Type(D(ui, "txtTag"), "9")
            Assert.Equal("このラベルコードは登録にありません。", ui.Messages.Single)
            ui.Type(D(ui, "txtTag"), "1")
            Assert.Equal("5 7,500 12,500 0 7,500", Totals(ui))
            EndLine(ui)

            ' Line 2: an item not in this store's product table, typed in full. Insert in the item box
            ' skips the order search although the item is on order 1001.
            Dim hinban = D(ui, "txtHinban")
            hinban.Focus()
            hinban.Text = "SK-4001"
            ui.Key(hinban, Keys.Insert)
            ui.Type(hinban, "SK-4001")
            Assert.Equal(1, orderChoices())
            ui.Type(D(ui, "txtBumon"), "2")
            Assert.Equal("レディース衣料", D(ui, "txtBumonNm").Text)
            ui.Type(D(ui, "txtBumonNm"), "スカート 赤")
            ui.Type(D(ui, "txtCOLONo"), "3")
            Assert.Equal("赤", D(ui, "txtColorNm").Text)
            ui.Type(D(ui, "txtSize"), "3")
            ui.Type(Qty(ui, 1), "4")
            ui.Type(D(ui, "txtUkin"), "4000")
            Assert.Equal({"4,400", "2,400"}, {D(ui, "txtUkins").Text, D(ui, "txtDkin").Text})
            ui.Type(D(ui, "txtTag"), "2")
            EndLine(ui)

            Dim dt = CType(ui.C(Of GrapeCity.Win.MultiRow.GcMultiRow)("mrsMeisai").DataSource, DataTable)
            Assert.Equal(2, dt.Rows.Count)
            Assert.Equal({"SK-4001", "スカート 赤", "9600", "2"},
                         {CStr(dt.Rows(1)("HINBAN")), CStr(dt.Rows(1)("BUMON_NM")), CInt(dt.Rows(1)("DKEI")).ToString, CStr(dt.Rows(1)("TAG"))})
            ' Quantity, cost, retail, tax (none for this supplier) and grand total.
            Assert.Equal("9 17,100 28,500 0 17,100", Totals(ui))

            ' A double-click on line 1 brings it back into the detail; a changed quantity follows into the totals.
            Ui.Raise(Grid(ui), "OnCellDoubleClick", New DataGridViewCellEventArgs(0, 0))
            Assert.Equal("TS-1001", D(ui, "txtHinban").Text)
            Assert.Equal("2", Qty(ui, 1).Text)
            ui.Type(Qty(ui, 1), "1")
            Assert.Equal("8 15,600 26,000 0 15,600", Totals(ui))

            ' The delete tick takes line 2 out of the totals, and a second click puts it back.
            Dim colDelete = Grid(ui).Columns("chkDelete").Index
            Ui.Raise(Grid(ui), "OnCellContentClick", New DataGridViewCellEventArgs(colDelete, 1))
            Assert.Equal("4 6,000 10,000 0 6,000", Totals(ui))
            Ui.Raise(Grid(ui), "OnCellContentClick", New DataGridViewCellEventArgs(colDelete, 1))
            Assert.Equal("8 15,600 26,000 0 15,600", Totals(ui))
        End Using
    End Sub

    <Fact>
    Public Sub Detail_ListPriceShownAndKept_BlankRateCountsAsZero()
        Using ui As New Ui
            ui.Type(T(ui, "txt掛率"), "")
            Header(ui, "1", "1")
            CountOrderChoices(ui)
            ' The product's list price shows in its read-only box and stays when the box is left.
            ui.Type(D(ui, "txtHinban"), "TS-1001")
            ui.Type(D(ui, "txtTeika"), D(ui, "txtTeika").Text)
            Assert.Equal("2,500", D(ui, "txtTeika").Text)
            ' No rate: the product's cost stays, and a new retail price gives cost 0.
            Assert.Equal("1,200", D(ui, "txtDkin").Text)
            ui.Type(D(ui, "txtUkin"), "3000")
            ui.Type(D(ui, "txtUkins"), "3300")
            Assert.Equal({"3,000", "3,300", "0"}, {D(ui, "txtUkin").Text, D(ui, "txtUkins").Text, D(ui, "txtDkin").Text})
        End Using
    End Sub

    <Fact>
    Public Sub Totals_SupplierTaxedOnTheSlip_AddTaxToTheGrandTotal()
        Using ui As New Ui
            ' Supplier 3 takes tax on the slip total: 10% of the cost total, rounded down.
            Header(ui, "3", "1")
            ui.Type(D(ui, "txtHinban"), "NW-5001")
            ui.Type(D(ui, "txtBumon"), "1")
            ui.Type(D(ui, "txtSize"), "3")
            ui.Type(Qty(ui, 1), "3")
            ui.Type(D(ui, "txtUkin"), "1005")
            Assert.Equal("3 1,809 3,015 180 1,989", Totals(ui))
        End Using
    End Sub

    <Fact>
    Public Sub F12_SavesSlipAndLines_ShowsStatusMessage_AndGivesAFreshScreen()
        Using ui As New Ui
            Header(ui, "1", "1")
            CountOrderChoices(ui)
            ' Line 1: a product at its master prices (cost typed back to 1,200), two sizes: its item
            ' codes come from the product table.
            ui.Type(D(ui, "txtHinban"), "TS-1001")
            ui.Type(D(ui, "txtBumon"), "1")
            ui.Type(D(ui, "txtSize"), "1")
            ui.Type(Qty(ui, 1), "1")
            ui.Type(Qty(ui, 2), "2")
            ui.Type(D(ui, "txtDkin"), "1200")
            ui.Type(D(ui, "txtTag"), "1")
            EndLine(ui)
            ' Line 2: a new item gets a new item code.
            ui.Type(D(ui, "txtHinban"), "NW-5001")
            ui.Type(D(ui, "txtBumon"), "2")
            ui.Type(D(ui, "txtSize"), "3")
            ui.Type(Qty(ui, 1), "1")
            ui.Type(D(ui, "txtUkin"), "1000")
            ui.Type(D(ui, "txtTag"), "3")
            EndLine(ui)
            Assert.Equal("4 4,200 8,500 0 4,200", Totals(ui))

            ui.Press(12)
            Assert.Equal("　新規登録処理　を実行してもいよろしいですか？　", ui.Messages.Single)
            Assert.Equal("伝票番号 :   1 を新規登録しました。", ui.Fkey().mcntFPstrMsg)

            Assert.Equal("1 1 1 1 4.00 4200.00 0.00", Ui.Scalar("select concat_ws(' ', count(*), max(DENP), max(TENPO), max(SIIRE), max(TKOSU), max(TDKEIN), max(TAXKIN)) from SITZ_T"))
            Assert.Equal("TS-1001 1 2000001000014 1 1|TS-1001 2 2000001000021 2 1|NW-5001 1 2000000001 1 3",
                         Ui.Scalar("select group_concat(concat_ws(' ', HINBAN, SIZENO, JAN, cast(KOSU as signed), LABELNO) order by GYO separator '|') from SITZ_M"))
            Assert.Equal("1", Ui.Scalar("select count(*) from SYOHN where CD = 2000000001 and HINBAN = 'NW-5001'"))

            ' A fresh screen for the next slip.
            Assert.Equal("", T(ui, "txtDenp").Text)
            Assert.Equal("", T(ui, "txtSiire").Text)
            Assert.True(T(ui, "txtSiire").Enabled)
            Assert.Equal(0, ui.C(Of GrapeCity.Win.MultiRow.GcMultiRow)("mrsMeisai").RowCount)
            Assert.Equal("0 0 0 0 0", Totals(ui))
            Assert.False(ui.Fkey().mcntFPintF_FUNC(12))
        End Using
    End Sub

    <Fact>
    Public Sub F12_WithoutLines_OrWithCommaInItem_IsRefusedWithItsMessage()
        Using ui As New Ui
            Header(ui, "1", "1")
            ui.Press(12)
            Assert.Equal("データが完全に入力されていません。 処理を中止します。", ui.Messages.Single)

            ui.Type(D(ui, "txtHinban"), "AB,1")
            ui.Type(D(ui, "txtBumon"), "1")
            ui.Type(D(ui, "txtSize"), "3")
            ui.Type(Qty(ui, 1), "1")
            EndLine(ui)
            ' The missing label asks first; No goes on to the character check.
            ui.Answers.Enqueue(DialogResult.No)
            ui.Press(12)
            Assert.Equal({"1行目のタグ番号の入力がありません。 中止しますか？",
                          "1行目の［ 品番 ］に使用出来ない文字（ , や ' ）が含まれています。　処理を中止します。"}, ui.Messages.Skip(1))
            Assert.Equal("0", Ui.Scalar("select count(*) from SITZ_T"))
            Assert.Equal(1, ui.C(Of GrapeCity.Win.MultiRow.GcMultiRow)("mrsMeisai").RowCount)
        End Using
    End Sub

End Class

Imports GrapeCity.Win.MultiRow
Imports H0302KG

''' <summary>An order slip (HACY) taken into a new purchase slip, and the order lines updated on save.</summary>
Public Class OrderTests

    ''' <summary>
    ''' Returns the DataTable bound to mrsMeisai, or Nothing before any rows are bound, which is why
    ''' the checks further down test for Nothing before counting rows.
    ''' </summary>
    Private Shared Function Grid(ByVal ui As Ui) As DataTable
        Return CType(ui.C(Of GcMultiRow)("mrsMeisai").DataSource, DataTable)
    End Function

    ''' <summary>
    ''' Packs each HACY line of order slip denp into GYO:SIKOSU:SIDATE:SIDENP:SIENDDATE, ordered by
    ''' GYO and joined with commas; SIKOSU is cast to a whole number, so 6 reads as 6 rather than
    ''' with decimals.
    ''' </summary>
    Private Shared Function Hacy(ByVal denp As Integer) As String
        Return CStr(Ui.Scalar("select group_concat(concat_ws(':', GYO, cast(SIKOSU as signed), SIDATE, SIDENP, SIENDDATE) order by GYO)" &
                              " from HACY where DENP = " & denp))
    End Function

    ''' <summary>Dates and slip number, then Enter on the slip number (opens detail entry).</summary>
    Private Shared Sub DatesAndSlip(ByVal ui As Ui)
        ' Both dates are later than the sample lock date, so no lock message appears, and 20240501
        ' is the date the save later writes into SIDATE and SIENDDATE.
        ui.Type(ui.C(Of Control)("txtSDate"), "2024/05/01")
        ui.Type(ui.C(Of Control)("txtDDate"), "2024/05/01")
        Dim dn = ui.C(Of Control)("txtDenp")
        ' Slip number 5001 is typed rather than left blank, so the saved slip carries that number.
        ui.Type(dn, "5001")
        ui.Key(dn, Keys.Enter)
    End Sub

    ''' <summary>A header typed by hand (store 1 is preset, staff 1 is the logged-in staff), no order number.</summary>
    Private Shared Sub HandHeader(ByVal ui As Ui)
        ui.Type(ui.C(Of Control)("txtSiire"), "1")
        ui.Type(ui.C(Of Control)("txtBland"), "1")
        DatesAndSlip(ui)
        ' Every test that starts with this header therefore starts with an empty message list, so
        ' later message counts include only what the test itself caused.
        Assert.Empty(ui.Messages)
    End Sub

    ''' <summary>
    ''' Searches the children of SizeControl n at any depth; txtKosu is the quantity typed, txtHKosu
    ''' the ordered quantity. Indexing (0) throws if the box is not found.
    ''' </summary>
    Private Shared Function Kosu(ByVal ui As Ui, ByVal n As Integer, Optional ByVal box As String = "txtKosu") As Control
        Return ui.C(Of Control)("SizeControl" & n).Controls.Find(box, True)(0)
    End Function

    <Fact>
    Public Sub OrderNumberEnter_LoadsOrder_SaveWritesPurchasedQuantitiesAndClosesFullLines()
        Using ui As New Ui
            ' txtH_Denp is the order number box; Enter on it loads the whole order.
            Dim hd = ui.C(Of Control)("txtH_Denp")
            ui.Type(hd, "1001")
            ui.Key(hd, Keys.Enter)

            ' Header from the order, key fields locked, the order's two lines with their ordered sizes.
            Assert.Equal("1", ui.C(Of Control)("txtTenpo").Text)
            Assert.Equal("本店", ui.C(Of Label)("lblTenpoNM").Text)
            Assert.Equal("1", ui.C(Of Control)("txtSiire").Text)
            Assert.Equal("山田衣料株式会社", ui.C(Of Label)("lblSiireNM").Text)
            Assert.Equal("ヤマダブランド", ui.C(Of Label)("lblBlandNM").Text)
            Assert.Equal("1", ui.C(Of Control)("txtTanto").Text)
            Assert.Equal("佐藤 一郎", ui.C(Of Label)("lblTantoNM").Text)
            Assert.Equal("春物 初回発注", ui.C(Of Control)("txtBiko").Text)
            Assert.False(hd.Enabled)
            Assert.False(ui.C(Of Control)("txtSiire").Enabled)
            Assert.Same(ui.C(Of Control)("txtSDate"), ui.Form.ActiveControl)
            Dim dt = Grid(ui)
            Assert.Equal({"TS-1001", "SK-4001"}, dt.AsEnumerable.Select(Function(r) CStr(r("HINBAN"))))
            Assert.Equal({"S", "M", "L"}, {dt.Rows(0)("SIZE01_NM"), dt.Rows(0)("SIZE02_NM"), dt.Rows(0)("SIZE03_NM")})
            Assert.Equal({5, 10, 5}, {dt.Rows(0)("SIZE01_KOSU"), dt.Rows(0)("SIZE02_KOSU"), dt.Rows(0)("SIZE03_KOSU")})
            ' SIZE02_HKOSU keeps the ordered 10 even after SIZE02_KOSU is lowered, and it is the
            ' cap that later entries are checked against.
            Assert.Equal(10, dt.Rows(0)("SIZE02_HKOSU"))
            Assert.Equal(27D, dt.AsEnumerable.Sum(Function(r) CDec(r("KOSU"))))
            Assert.Empty(ui.Messages)

            ' After the order loads, the dates and slip number still have to be entered before the
            ' detail can be edited.
            DatesAndSlip(ui)
            ' Only 6 of the 10 in size M arrive: double-click the first line and lower its quantity.
            Ui.Raise(ui.C(Of GcMultiRow)("mrsMeisai").Controls(0), "OnCellDoubleClick", New DataGridViewCellEventArgs(0, 0))
            Ui.Pump(50)
            Assert.False(ui.C(Of Control)("txtHinban").Enabled)
            ui.Type(Kosu(ui, 2), "6")
            Assert.Equal(6, dt.Rows(0)("SIZE02_KOSU"))

            ' The queued No answers the missing label question, so the save goes on without tags.
            ui.Answers.Enqueue(DialogResult.No)     ' no label code: carry on without tags
            ui.Press(12)
            Assert.Equal("　新規登録処理　を実行してもいよろしいですか？　", ui.Messages.Last)
            Assert.Equal("伝票番号 :   5001 を新規登録しました。", ui.Fkey().mcntFPstrMsg)
            Assert.Equal(0, Grid(ui).Rows.Count)

            ' GYO:SIKOSU:SIDATE:SIDENP:SIENDDATE -- line 2 (M) is still open, the rest are closed on the slip's date.
            Assert.Equal("1:5:20240501:5001:20240501,2:6:20240501:5001:0,3:5:20240501:5001:20240501," &
                         "4:3:20240501:5001:20240501,5:4:20240501:5001:20240501", Hacy(1001))
            ' The trace for 1001: S 5, L 5 and SK-4001's 3 and 4 were received in full, so those
            ' lines close on 20240501. M got 6 of 10, so its end date stays 0. Order 1002 was not
            ' touched, so its lines have no received quantity and no end date.
            Assert.Equal("0", Ui.Scalar("select count(*) from HACY where DENP = 1002 and (SIKOSU <> 0 or SIENDDATE <> 0)"))
            ' All five lines from order 1001 (three sizes plus two) keep the order's number and
            ' its date 20240401.
            Assert.Equal("5", Ui.Scalar("select count(*) from SITZ_M where HDENP = 1001 and HSDATE = 20240401"))
        End Using
    End Sub

    <Fact>
    Public Sub F11_ListsTheStoresOrders_PickLoadsThatOrder()
        Using ui As New Ui
            Dim listed As New List(Of Integer)
            ' F11 opens the order list; the handler records every listed slip number, then selects
            ' 1002 and confirms it.
            ui.Handlers(GetType(FrmDENP_GET.frmDENP_GET)) =
                Sub(f)
                    Dim dlg = CType(f, FrmDENP_GET.frmDENP_GET)
                    Dim dgv = CType(dlg.Controls.Find("dgvList", True)(0), DataGridView)
                    For Each r As DataGridViewRow In dgv.Rows
                        listed.Add(CInt(r.Cells("DENP").Value))
                    Next
                    dgv.CurrentCell = dgv.Rows.Cast(Of DataGridViewRow).First(Function(r) CInt(r.Cells("DENP").Value) = 1002).Cells(0)
                    dlg.subOK()
                End Sub
            ui.Press(11)
            ' Waits until the loaded order has put rows into the grid, giving up after 5000 ms.
            Ui.Pump(Function() Grid(ui) IsNot Nothing AndAlso Grid(ui).Rows.Count > 0, 5000)

            Assert.Equal(33, mobjDENP_Get.gintInDenpNo)
            ' The list is sorted before the check, so the dialog's row order does not matter; only
            ' this store's two orders are listed.
            Assert.Equal({1001, 1002}, listed.OrderBy(Function(x) x))
            Assert.Equal("1002", ui.C(Of Control)("txtH_Denp").Text)
            Assert.Equal("サクラスタイル", ui.C(Of Label)("lblBlandNM").Text)
            Assert.Equal("春物 追加発注", ui.C(Of Control)("txtBiko").Text)
            Assert.Equal({"PK-3001", "JK-7001"}, Grid(ui).AsEnumerable.Select(Function(r) CStr(r("HINBAN"))))
            Assert.Equal({4, 4, 2}, {Grid(ui).Rows(0)("SIZE02_KOSU"), Grid(ui).Rows(0)("SIZE03_KOSU"), Grid(ui).Rows(0)("SIZE04_KOSU")})
            Assert.Empty(ui.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub ItemNumberWithOpenOrderLines_PickFillsLineLocksItemAndSize_CapsQuantity()
        Using ui As New Ui
            HandHeader(ui)
            Dim offered As DataTable = Nothing
            ui.Handlers(GetType(frmDENP)) =
                Sub(f)
                    ' The handler waits until the choice grid has data and a current row, keeps
                    ' the offered table, then presses F12 on the dialog's own key panel to take
                    ' the current row.
                    Dim mrs = CType(f.Controls.Find("MrsDENP", True)(0), GcMultiRow)
                    Ui.Pump(Function() mrs.DataSource IsNot Nothing AndAlso mrs.CurrentRow IsNot Nothing, 5000)
                    offered = CType(mrs.DataSource, DataTable)
                    CType(f.Controls.Find("CntFP", True)(0), cntFkeyPanel86.cntFkeyPanel86).cntFkey_Down_Chk(12)
                End Sub
            ui.Type(ui.C(Of Control)("txtHinban"), "TS-1001")

            ' The choice offered order 1001's TS-1001 line with its ordered sizes.
            Assert.NotNull(offered)
            Assert.Equal(1, offered.Rows.Count)
            Assert.Equal(1001, offered.Rows(0)("DENP"))
            Assert.Equal(10, offered.Rows(0)("SIZE02_KOSU"))

            ' The picked line is in the grid and the detail control: item and size locked, quantities ordered.
            Dim dt = Grid(ui)
            Assert.Equal(1, dt.Rows.Count)
            Assert.Equal("TS-1001", dt.Rows(0)("HINBAN"))
            ' 5 + 10 + 5 from the ordered S, M and L.
            Assert.Equal(20D, CDec(dt.Rows(0)("KOSU")))
            Assert.False(ui.C(Of Control)("txtHinban").Enabled)
            Assert.False(ui.C(Of Control)("txtSize").Enabled)
            Assert.Equal("1", ui.C(Of Control)("txtSize").Text)
            Assert.Equal({"5", "10", "5"}, {Kosu(ui, 1).Text, Kosu(ui, 2).Text, Kosu(ui, 3).Text})
            Assert.Equal("10", Kosu(ui, 2, "txtHKosu").Text)

            ' More than ordered is refused; less is taken.
            ui.Type(Kosu(ui, 2), "12")
            Assert.Equal("発注数以下の数量を入力してください。", ui.Messages.Last)
            Assert.Equal(10, dt.Rows(0)("SIZE02_KOSU"))
            ui.Type(Kosu(ui, 2), "7")
            Assert.Equal(7, dt.Rows(0)("SIZE02_KOSU"))
            Assert.Equal(1, ui.Messages.Count)
        End Using
    End Sub

    <Fact>
    Public Sub ItemNumberWithInsert_SkipsTheOrderChoice()
        Using ui As New Ui
            HandHeader(ui)
            Dim opened = 0
            ui.Handlers(GetType(frmDENP)) = Sub(f)
                                                opened += 1
                                                f.DialogResult = DialogResult.Cancel
                                            End Sub
            Dim hb = ui.C(Of TextBox)("txtHinban")
            hb.Focus()
            hb.Text = "TS-1001"
            ' Insert is pressed before the item is typed, and the pump lets that key be handled
            ' first.
            ui.Key(hb, Keys.Insert)
            Ui.Pump(200)
            ui.Type(hb, "TS-1001")

            Assert.Equal(0, opened)
            ' The product master's line: item still editable, no ordered quantities.
            Assert.True(hb.Enabled)
            Assert.Equal("1", ui.C(Of Control)("txtBumon").Text)
            ' A blank ordered quantity shows the line came from the product master, not from an
            ' order.
            Assert.Equal("", Kosu(ui, 2, "txtHKosu").Text)
        End Using
    End Sub

    <Fact>
    Public Sub UnknownOrAmbiguousOrderNumber_ShowsMessageAndLoadsNothing()
        Using ui As New Ui
            Dim hd = ui.C(Of Control)("txtH_Denp")
            ui.Type(hd, "9999")
            ui.Key(hd, Keys.Enter)
            Assert.Equal("この発注伝票はありません。" & vbCrLf & "    処理を中止します", ui.Messages.Single)
            ' The box stays enabled after a failed lookup, so another number can be typed.
            Assert.True(hd.Enabled)
            Assert.True(Grid(ui) Is Nothing OrElse Grid(ui).Rows.Count = 0)

            ' Order number 1001 also on another date: the number alone is not enough.
            Ui.Scalar("insert into HACY (KAISYA, S_DATE, TENPO, KUBN, SIIRE, DENP, GYO, MGYO, MPOS, HINBAN, SIZEPAT, KOSU)" &
                      " values (1, 20240410, 1, 1, 1, 1001, 1, 1, 1, 'TS-1001', 701, 1)")
            ' The row inserted above shares number 1001 but has date 20240410, while the existing
            ' order has 20240401, so the number matches two orders and nothing is loaded.
            ui.Type(hd, "1001")
            ui.Key(hd, Keys.Enter)
            Assert.Equal("この発注伝票番号は複数あります。" & vbCrLf & "    検索で選択して下さい。", ui.Messages.Last)
            Assert.True(Grid(ui) Is Nothing OrElse Grid(ui).Rows.Count = 0)
        End Using
    End Sub
End Class

Imports System.IO
Imports System.Xml.Serialization
Imports H0302KG

''' <summary>Staff change (F13), screen settings (F17) and the screen keys (F3, F6, F1, Shift, Enter, arrows).</summary>
Public Class ScreenTests

    ''' <summary>The master search picks the row of a code.</summary>
    Private Shared Sub PickCode(ByVal f As Form, ByVal cd As Integer)
        ' Finds the list grid anywhere in the search form, selects the row whose CD matches and
        ' confirms. First throws if the code is not listed, which fails the test.
        Dim dgv = CType(f.Controls.Find("dgvList", True)(0), DataGridView)
        dgv.CurrentCell = dgv.Rows.Cast(Of DataGridViewRow).First(Function(r) CInt(r.Cells("CD").Value) = cd).Cells(0)
        CType(f, FrmMs_Get.frmMs_Get).subOK()
    End Sub

    Private Shared Sub EnterPassword(ByVal f As Form, ByVal text As String)
        ' Fills the password box and confirms as the OK button would; whether the password is
        ' accepted is decided by the main form.
        Dim pw = CType(f, FrmPassWard.frmPassWord)
        pw.txtPassWord.Text = text
        pw.subOK()
    End Sub

    Private Shared Function Header(ByVal ui As Ui) As cntHaedPanel.cntHeadPanel
        ' Index 8 of the header's names holds the staff code and index 9 the staff name, as the
        ' tests below check.
        Return ui.C(Of cntHaedPanel.cntHeadPanel)("CntHP")
    End Function

    ''' <summary>The deepest focused control.</summary>
    Private Shared Function Focused(ByVal ui As Ui) As String
        ' A form's ActiveControl stops at a user control or other container, so the loop descends
        ' until a container has no active child. The result is null when nothing has focus.
        Dim c As Control = ui.Form.ActiveControl
        Do While TypeOf c Is ContainerControl AndAlso CType(c, ContainerControl).ActiveControl IsNot Nothing
            c = CType(c, ContainerControl).ActiveControl
        Loop
        Return c?.Name
    End Function

    <Fact>
    Public Sub F13_StaffWithPassword_RightPasswordChangesTheHeader_F1SavesTheStaff()
        Using ui As New Ui
            ' Counts password prompts to show that the picked staff was asked exactly once.
            Dim passwords = 0
            ui.Handlers(GetType(FrmMs_Get.frmMs_Get)) = Sub(f) PickCode(f, 2)
            ui.Handlers(GetType(FrmPassWard.frmPassWord)) = Sub(f)
                                                                 passwords += 1
                                                                 EnterPassword(f, "1234")
                                                             End Sub
            ' F13 opens the staff search; the handlers pick staff 2 and type the matching
            ' password, so no message appears.
            ui.Press(13)
            Assert.Equal(1, passwords)
            Assert.Empty(ui.Messages)
            Assert.Equal("00002", Header(ui).mcntHP_NAME(8))
            Assert.Equal("鈴木 花子", Header(ui).mcntHP_NAME(9))

            ' F1 closes; the common settings then hold the staff and their level.
            ui.Press(1)
            ' F1 closes the form, and closing writes the staff and level into the common settings
            ' file, which the test reads back.
            Assert.True(ui.Form.IsDisposed)
            Dim settings As clsCommDB.clsXml初期設定
            Using sr As New StreamReader(Ui.SettingsFile)
                settings = CType(New XmlSerializer(GetType(clsCommDB.clsXml初期設定)).Deserialize(sr), clsCommDB.clsXml初期設定)
            End Using
            Assert.Equal("2", settings.Xml担当者)
            Assert.Equal("5", settings.Xml担当Level)
        End Using
    End Sub

    <Fact>
    Public Sub F13_WrongPassword_ShowsTheMessageAndSearchesAgain()
        Using ui As New Ui
            ' Each opening of the staff search takes the next code: 2 first, then 3 after the
            ' rejected password. A third opening would find the queue empty and throw.
            Dim picks As New Queue(Of Integer)({2, 3})
            Dim passwords = 0
            ui.Handlers(GetType(FrmMs_Get.frmMs_Get)) = Sub(f) PickCode(f, picks.Dequeue)
            ui.Handlers(GetType(FrmPassWard.frmPassWord)) = Sub(f)
                                                                 passwords += 1
                                                                 EnterPassword(f, "9999")
                                                             End Sub
            ui.Press(13)
            ' Exactly one message appears: the wrong password given for staff 2.
            Assert.Equal("パスワードが違います。担当者入力できません", ui.Messages.Single)
            Assert.Empty(picks)                          ' the search opened again
            Assert.Equal(1, passwords)                   ' staff 3 has no password
            Assert.Equal("00003", Header(ui).mcntHP_NAME(8))
            Assert.Equal("高橋 健太", Header(ui).mcntHP_NAME(9))
            ' The choice of staff 3 also reaches the global staff value, which holds a Long.
            Assert.Equal(3L, glngIni担当者)
        End Using
    End Sub

    ''' <summary>Runs a test on the screen XML beside the program and puts the file back afterwards.</summary>
    Private Shared Sub WithScreenXml(ByVal test As Action(Of String))
        Dim xml = Path.Combine(Ui.Folder, "INI", "H0302KG_仕入入力.xml")
        ' Keeps the raw bytes so the file is restored exactly, even when the test throws.
        Dim saved = File.ReadAllBytes(xml)
        Try
            test(xml)
        Finally
            File.WriteAllBytes(xml, saved)
        End Try
    End Sub

    ''' <summary>Edits the supplier row (item 6) of the settings dialog and presses a button.</summary>
    Private Shared Sub EditSupplier(ByVal f As Form, ByVal name As String, ByVal init As String, ByVal button As String)
        Dim dgv = f.Controls.OfType(Of DataGridView).Single
        ' Item 6 sits at grid row 4 because the grid starts at item 2; column 0 holds the name and
        ' column 6 the default value.
        dgv.Rows(6 - 2).Cells(0).Value = name
        dgv.Rows(6 - 2).Cells(6).Value = init
        ' The button is found by its caption; Single fails if no button, or more than one, carries
        ' it.
        f.Controls.OfType(Of Button).Single(Function(b) b.Text = button).PerformClick()
    End Sub

    <Fact>
    Public Sub F17_Yes_SavesNameAndDefaultToTheXml_LabelAndF3ShowThem()
        WithScreenXml(
            Sub(xml)
                Using ui As New Ui
                    ' Renames the supplier item, gives it the default 3, then presses the save
                    ' button.
                    ui.Handlers(GetType(frmH0302KG_設定)) = Sub(f) EditSupplier(f, "取引先", "3", "保存")
                    ui.Press(17)
                    Assert.Equal("取引先", ui.C(Of Label)("lblSiireCD").Text)
                    ' The supplier entry is stored as one comma-separated value, with field 0
                    ' holding the name and field 6 the default, which is trimmed before comparing.
                    Dim line = XDocument.Load(xml).Root.Element("Xml仕入先").Value.Split(","c)
                    Assert.Equal("取引先", line(0))
                    Assert.Equal("3", line(6).Trim)

                    Dim siire = ui.C(Of Control)("txtSiire")
                    ' F3 replaces the typed 1 with the new default 3.
                    ui.Type(siire, "1")
                    ui.Press(3)
                    Assert.Equal("3", siire.Text)
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub F17_Cancel_ChangesNothing()
        WithScreenXml(
            Sub(xml)
                ' Captured here so the test can show that cancelling leaves the file unchanged
                ' byte for byte.
                Dim before = File.ReadAllBytes(xml)
                Using ui As New Ui
                    ui.Handlers(GetType(frmH0302KG_設定)) = Sub(f) EditSupplier(f, "取引先", "3", "取消")
                    ui.Press(17)
                    Assert.Equal("仕入先", ui.C(Of Label)("lblSiireCD").Text)
                    ' The in-memory item keeps the old name too, not only the label.
                    Assert.Equal("仕入先", gudt項目(6).strName)
                    Assert.Equal(before, File.ReadAllBytes(xml))
                    ui.Press(3)
                    ' With no saved default, F3 leaves the supplier empty.
                    Assert.Equal("", ui.C(Of Control)("txtSiire").Text)
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub ScreenKeys_F3ClearsAndUnlocks_F6ReturnsToNewEntry_ShiftShowsF13ToF24()
        Using ui As New Ui
            Dim siire = ui.C(Of Control)("txtSiire")
            ' With the supplier, brand and remark filled, Enter on the slip number moves into
            ' detail entry and disables the header boxes.
            ui.Type(siire, "1")
            ui.Type(ui.C(Of Control)("txtBland"), "1")
            ui.Type(ui.C(Of Control)("txtBiko"), "初回分")
            ui.Key(ui.C(Of Control)("txtDenp"), Keys.Enter)
            Assert.False(siire.Enabled)                  ' header locked for detail entry

            ' F3 clears the header, including the supplier name label and the remark, and
            ' re-enables it.
            ui.Press(3)
            Assert.True(siire.Enabled)
            Assert.Equal("", siire.Text)
            Assert.Equal("", ui.C(Of Label)("lblSiireNM").Text)
            Assert.Equal("", ui.C(Of Control)("txtBiko").Text)

            ' F7 switches to change mode and F6 returns to new entry; both the label and the
            ' global mode reflect the change.
            ui.Press(7)
            Assert.Equal("変更入力", ui.C(Of Label)("lbl処理区分").Text)
            ui.Press(6)
            Assert.Equal("新規入力", ui.C(Of Label)("lbl処理区分").Text)
            Assert.Equal(処理Mode.新規, genmMode)

            ' Shift: the keys show F13-F24 and key 1 is F13 (staff search); releasing it shows F1-F12 again.
            Dim buttons = ui.Fkey().Controls.OfType(Of Button).ToList
            ' Shift is raised on the form itself; buttons 0 and 4 then carry the F13 and F17
            ' captions.
            Ui.Raise(ui.Form, "OnKeyDown", New KeyEventArgs(Keys.ShiftKey))
            Assert.Equal("担当者", buttons(0).Text)
            Assert.Equal("設定", buttons(4).Text)
            Dim searches = 0
            ' Registered before pressing, so the staff search opened by the shifted key 1 is
            ' answered with staff 1.
            ui.Handlers(GetType(FrmMs_Get.frmMs_Get)) = Sub(f)
                                                            searches += 1
                                                            PickCode(f, 1)
                                                        End Sub
            ui.Press(1)
            Assert.Equal(1, searches)
            ' Unshifted, key 1 closes the form, as the F13 test shows; the form still being open
            ' here means the press was routed to F13.
            Assert.False(ui.Form.IsDisposed)
            Ui.Raise(ui.Form, "OnKeyUp", New KeyEventArgs(Keys.ShiftKey))
            Assert.Equal("終了", buttons(0).Text)
        End Using
    End Sub

    <Fact>
    Public Sub EnterAndArrows_MoveBetweenHeaderAndDetailFields()
        Using ui As New Ui
            ' These raise arrows on the form rather than on a control, to test the form-level key
            ' handling.
            Dim down = Sub() Ui.Raise(ui.Form, "OnKeyDown", New KeyEventArgs(Keys.Down))
            Dim up = Sub() Ui.Raise(ui.Form, "OnKeyDown", New KeyEventArgs(Keys.Up))

            ' Header: Enter on the slip type, Down and Up through the tab order; Down on the slip number stays.
            ui.Key(ui.C(Of Control)("cboKUBUN"), Keys.Enter)
            ' Enter on the slip type moves focus to the slip number search box.
            Assert.Equal("txtH_Denp", Focused(ui))
            ui.C(Of Control)("txtTenpo").Focus()
            down()
            Assert.Equal("txtSiire", Focused(ui))
            up()
            Assert.Equal("txtTenpo", Focused(ui))
            ui.C(Of Control)("txtDenp").Focus()
            down()
            ' Down on the last header field keeps focus there instead of leaving the header.
            Assert.Equal("txtDenp", Focused(ui))

            ' Detail: Down/Up between the two rows, Right/Left skip hidden (colour name) and read-only (list price) boxes.
            ui.Type(ui.C(Of Control)("txtSiire"), "1")
            ui.Type(ui.C(Of Control)("txtBland"), "1")
            ui.Key(ui.C(Of Control)("txtDenp"), Keys.Enter)
            Assert.Equal("txtHinban", Focused(ui))
            down()                                       ' the form leaves the detail control its own arrows
            Assert.Equal("txtHinban", Focused(ui))
            ' Arrows raised on the detail boxes themselves move focus between the two rows.
            ui.Key(ui.C(Of Control)("txtHinban"), Keys.Down)
            Assert.Equal("txtBumon", Focused(ui))
            ui.Key(ui.C(Of Control)("txtBumon"), Keys.Up)
            Assert.Equal("txtHinban", Focused(ui))
            ui.Key(ui.C(Of Control)("txtHinban"), Keys.Right)
            Assert.Equal("txtCOLONo", Focused(ui))
            Dim colono = ui.C(Of TextBox)("txtCOLONo")      ' shows 0: Right moves on only with the caret at the end
            ' Checks both ends of the caret: at position 0 focus must stay, then at the text
            ' length it must move on.
            colono.Select(0, 0)
            ui.Key(colono, Keys.Right)
            Assert.Equal("txtCOLONo", Focused(ui))
            colono.Select(colono.Text.Length, 0)
            ui.Key(colono, Keys.Right)
            Assert.Equal("txtUkin", Focused(ui))
            Dim ukin = ui.C(Of TextBox)("txtUkin")
            ukin.Select(0, 0)
            ' Left with the caret at the start goes back the same way, skipping the same boxes to
            ' reach the colour number.
            ui.Key(ukin, Keys.Left)
            Assert.Equal("txtCOLONo", Focused(ui))
        End Using
    End Sub
End Class

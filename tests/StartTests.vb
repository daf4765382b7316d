Imports H0302KG

''' <summary>The program starts on the database and opens in new-entry mode.</summary>
Public Class StartTests

    <Fact>
    Public Sub Start_ShowsStoreStaffCombosAndKeys()
        Using ui As New Ui
            ' With no setup, the form opens in new-entry mode on store 1 with staff 1 in the
            ' header, and its lists are filled from the seeded test database.
            Assert.Equal("新規入力", ui.C(Of Label)("lbl処理区分").Text)
            Assert.Equal("1", ui.C(Of NnsTextBox.NnsTextBox)("txtTenpo").Text)
            Assert.Equal("本店", ui.C(Of Label)("lblTenpoNM").Text)
            Dim hp = ui.C(Of cntHaedPanel.cntHeadPanel)("CntHP")
            Assert.Equal("1", hp.mcntHP_NAME(8))
            Assert.Equal("佐藤 一郎", hp.mcntHP_NAME(9))
            ' The counts reflect the rows the test database is loaded with: three stores, five
            ' suppliers and three staff.
            Assert.Equal(3, ui.C(Of ComboBox)("cboTenpo").Items.Count)
            Assert.Equal(5, ui.C(Of ComboBox)("cboSiire").Items.Count)
            Assert.Equal(3, ui.C(Of ComboBox)("cboTanto").Items.Count)
            Assert.Equal(3, glstLayOut.Count)
            Assert.Equal("H0302KG-PDF", ui.C(Of Label)("lblPrinter").Text)
            Assert.Equal("実行", ui.Fkey().mcntFPstrB_NAME(12))
            Assert.True(ui.Fkey().mcntFPintF_FUNC(7))
        End Using
    End Sub

    <Fact>
    Public Sub Start_WithProcessingStore_ShowsThatStoreLocked_AlsoAfterF3()
        ' The setup runs before the settings file is written, so the form starts with store 2 as
        ' its processing store.
        Using ui As New Ui(Sub(s) s.Xml処理店舗 = "2")
            Dim tenpo = ui.C(Of NnsTextBox.NnsTextBox)("txtTenpo")
            Assert.Equal({"2", "駅前店"}, {tenpo.Text, ui.C(Of Label)("lblTenpoNM").Text})
            Assert.False(tenpo.Enabled)
            ' F3 clears the header but keeps the processing store and its name.
            ui.Press(3)
            Assert.Equal({"2", "駅前店"}, {tenpo.Text, ui.C(Of Label)("lblTenpoNM").Text})
        End Using
    End Sub

    <Fact>
    Public Sub Start_WithoutDatabase_ShowsTheErrorAndCloses()
        ' The test expects nothing to answer on this port; the harness's startup wait also ends
        ' once the form is disposed.
        Using ui As New Ui(Sub(s) s.XmlDB_PORT = "3399")
            ' After the error the form may close or only hide, so either one ends the wait;
            ' otherwise it times out after twenty seconds.
            Ui.Pump(Function() ui.Form.IsDisposed OrElse Not ui.Form.Visible)
            Assert.StartsWith("データベースに接続できません。", ui.Messages.Single)
        End Using
    End Sub
End Class

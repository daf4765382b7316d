Imports System.IO
Imports H0302KG

''' <summary>F9 prints the store's unprinted slips (new mode) or the slip shown (change mode) on the PDF printer.</summary>
Public Class PrintTests

    ''' <summary>Where the CUPS PDF printer puts its files.</summary>
    Private Shared ReadOnly PdfFolder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "PDF")

    ''' <summary>A slip as ClsSITZ writes it: one SITZ_T row, and one SITZ_M row per size of a TS-1001 (white) line.</summary>
    Private Shared Sub AddSlip(ByVal seq As Integer, ByVal tenpo As Integer, ByVal denp As Integer, ByVal kosu() As Integer)
        ' The header totals follow the detail rows: for counts {2, 3} the total is 5, giving cost
        ' totals of 6000, retail totals of 12500 and tax of 600. These match the per-size sums the
        ' loop writes below.
        Dim total = kosu.Sum
        Dim sql As New Text.StringBuilder
        sql.AppendLine($"insert into SITZ_T (KAISYA, S_DATE, TENPO, KUBN, SIIRE, DDATE, DENP, SEQ, TANTO, TKOSU, TDKEI, TDKEIN, TUKEI, TUKEIN, TAXKIN, PGMID)" &
                       $" values (1, 20240410, {tenpo}, 1, 1, 20240410, {denp}, {seq}, 1, {total}, {total * 1200}, {total * 1200}, {total * 2500}, {total * 2500}, {total * 120}, 'H0302KG');")
        ' There are only three sizes, so kosu may hold at most three counts; a fourth count would
        ' index past this array and throw.
        Dim sizes = {"S", "M", "L"}
        ' Each count becomes its own line, numbered from 1, with a JAN code that steps by 7 per
        ' size. For example, the first two sizes get 2000001000014 and then 2000001000021.
        For i = 0 To kosu.Length - 1
            sql.AppendLine($"insert into SITZ_M (KAISYA, SEQ, GYO, MGYO, MPOS, JAN, HINBAN, NM, TANTO, MAKER, BUMON, COLONO, COLONAME," &
                           $" SIZENO, SIZENAME, SIZEPAT, KISETU, KOSU, TEIKA, DKIN, DKINS, DKINN, UKIN, UKINS, UKINN, DKEI, DKEIS, DKEIN, UKEI, UKEIS, UKEIN)" &
                           $" values (1, {seq}, {i + 1}, 1, {i + 1}, {2000001000014 + 7 * i}, 'TS-1001', 'Tシャツ 白', 1, 1, 1, 1, '白'," &
                           $" {i + 1}, '{sizes(i)}', 701, 1, {kosu(i)}, 2500, 1200, 1320, 1200, 2500, 2750, 2500," &
                           $" {kosu(i) * 1200}, {kosu(i) * 1320}, {kosu(i) * 1200}, {kosu(i) * 2500}, {kosu(i) * 2750}, {kosu(i) * 2500});")
        Next
        ' All the inserts go to the mariadb client in one batch; nothing is selected, so the
        ' returned value is ignored.
        Ui.Scalar(sql.ToString)
    End Sub

    ''' <summary>
    ''' Returns PRTFLG as the text the client prints, which the tests compare with "1" after a
    ''' new-mode print and "0" otherwise. The slip number alone picks the row, so each test gives
    ''' its slips distinct numbers.
    ''' </summary>
    Private Shared Function PrtFlg(ByVal denp As Integer) As String
        Return Ui.Scalar($"select PRTFLG from SITZ_T where KAISYA = 1 and DENP = {denp}")
    End Function

    ''' <summary>The PDFs the printer has written so far.</summary>
    Private Shared Function PdfNames() As String()
        ' A missing folder yields an empty list, so every PDF written later counts as new.
        Return If(Directory.Exists(PdfFolder), Directory.GetFiles(PdfFolder, "*.pdf"), {})
    End Function

    ''' <summary>Waits for the printer's next finished PDF (one not in before) and returns its number of pages.</summary>
    Private Shared Function PdfPages(ByVal before As String()) As Integer
        Dim pdf As String = Nothing
        ' Polls for up to 30 seconds; if no finished PDF appears, Pump throws a TimeoutException
        ' and the test fails.
        Ui.Pump(Function()
                    ' Takes the oldest file not listed in before, so PDFs left by earlier presses
                    ' or runs are ignored.
                    Dim f = If(Directory.Exists(PdfFolder), New DirectoryInfo(PdfFolder).GetFiles("*.pdf").
                               Where(Function(x) Not before.Contains(x.FullName)).OrderBy(Function(x) x.LastWriteTime).FirstOrDefault, Nothing)
                    If f Is Nothing Then Return False
                    ' ISO-8859-1 maps each byte to exactly one character, so the binary PDF reads
                    ' without decoding errors and its text markers stay matchable.
                    pdf = File.ReadAllText(f.FullName, Text.Encoding.GetEncoding(28591))
                    ' A file still being written lacks its closing %%EOF marker, so the loop keeps
                    ' waiting until the printer has finished it.
                    Return pdf.TrimEnd.EndsWith("%%EOF")
                End Function, 30000)
        ' Counts page objects; the lookahead skips the /Pages tree node, which would otherwise add
        ' one to the count.
        Return Text.RegularExpressions.Regex.Matches(pdf, "/Type\s*/Page(?!s)").Count
    End Function

    <Fact>
    Public Sub F9_NewMode_PrintsTheStoresUnprintedSlipsMarksThemAndThenHasNoneLeft()
        Using ui As New Ui
            ' Store 1 gets two slips and store 2 gets one; the form opens on store 1, so only 9001
            ' and 9002 belong to this print.
            AddSlip(1, 1, 9001, {2, 3})
            AddSlip(2, 1, 9002, {1})
            AddSlip(3, 2, 9003, {4})
            ' Taken before F9 so that the page count reads only the PDF this press produces.
            Dim before = PdfNames()

            ui.Press(9)
            Assert.Empty(ui.Messages)
            Assert.Equal("1", PrtFlg(9001))
            Assert.Equal("1", PrtFlg(9002))
            Assert.Equal("0", PrtFlg(9003))          ' another store's slip is not printed
            Assert.Equal(2, PdfPages(before))            ' one page a slip

            ' With both slips now marked, a second F9 finds nothing and shows the single no-slips
            ' message.
            ui.Press(9)
            Assert.Equal("印刷する伝票がありません。", ui.Messages.Single)
        End Using
    End Sub

    <Fact>
    Public Sub F9_ChangeMode_AsksForASlip_ThenPrintsTheSlipShownWithoutMarkingIt()
        Using ui As New Ui
            AddSlip(1, 1, 9001, {2, 3})
            AddSlip(2, 1, 9002, {1})
            ' F7 switches to change mode, where F9 needs a slip on screen and so at first only
            ' shows a message.
            ui.Press(7)
            ui.Press(9)
            Assert.Equal("印刷する伝票データを検索、選択し、 表示してから行います。", ui.Messages.Single)

            ' The handler is registered before F11 opens the slip search; it selects the row of
            ' slip 9002 and confirms as the OK button would.
            ui.Handlers(GetType(FrmDENP_GET.frmDENP_GET)) =
                Sub(f)
                    Dim dgv = CType(f.Controls.Find("dgvList", True)(0), DataGridView)
                    dgv.CurrentCell = dgv.Rows.Cast(Of DataGridViewRow).First(Function(r) CInt(r.Cells("DENP").Value) = 9002).Cells(0)
                    CType(f, FrmDENP_GET.frmDENP_GET).subOK()
                End Sub
            ui.Press(11)
            Assert.Equal("9002", ui.C(Of Control)("txtDenp").Text)
            Dim before = PdfNames()
            ui.Press(9)
            ' Still exactly one message, so the print itself raised no message box.
            Assert.Single(ui.Messages)
            Assert.Equal("0", PrtFlg(9002))          ' change mode prints without marking
            Assert.Equal("0", PrtFlg(9001))
            Assert.Equal(1, PdfPages(before))
        End Using
    End Sub
End Class

' 票務控制表 (cheque control), opened from the main window's 票務控制表_bt, on cheques put in 營運成本明細表.
' Each test gives its cheques their own cashing subject (兌現科目) and picks it in 兌現科目_cb, so it sees only its rows.
Imports System.IO
Imports System.Reflection

''' <summary>
''' Drives the cheque control screen end to end: each test first calls Company, which starts the
''' server, logs in only when the main window is not yet visible, seeds the shared accounts,
''' customer and supplier once, saves the current error count and adds the test's own cashing
''' subject. Cheque inserts rows straight into 營運成本明細表, Show opens the screen and sets its filters,
''' and the test reads controls through Run and the table through Server.Scalar. Done, in each
''' Finally, must come after Company, because it compares the error list against the count Company
''' saved.
''' </summary>
Public Class ChequeTests
    ''' <summary>
    ''' First day of the current month; due dates are offsets from it, so M.AddDays(9) is the 10th
    ''' and M.AddMonths(-1).AddDays(26) the 27th of last month.
    ''' </summary>
    Private Shared ReadOnly M As Date = New Date(Date.Today.Year, Date.Today.Month, 1)
    ''' <summary>
    ''' Shared because xUnit builds a new instance for each test, so an instance flag would reseed
    ''' the fixed rows every time.
    ''' </summary>
    Private Shared accounts As Boolean
    ''' <summary>
    ''' n is the Errors count taken in Company, so Done checks only what this test's handlers added.
    ''' </summary>
    Private f As 票務控制表, n As Integer

    ' Logs in (for 公司編號), adds the cheque accounts once and a cashing subject for this test.
    Private Function Company(cash As String) As String
        Server.Start()
        n = Errors.Count
        If Not Run(Function() My.MyProject.Forms.ZENLATO.Visible) Then Login()
        If Not accounts Then
            Server.Exec("INSERT INTO 會計科目 (會計科目, 編號, 統制科目, 停用) VALUES (N'應收票據', N'TCK-AR', 0, 0), (N'應付票據', N'TCK-AP', 0, 0)")
            Server.Exec("INSERT INTO 客戶資料表 (編號, 簡稱) VALUES (N'CCK1', N'甲客戶')")
            Server.Exec("INSERT INTO 供應商資料表 (編號, 簡稱) VALUES (N'FCK1', N'乙供應商')")
            Server.Exec("INSERT INTO 倉儲明細表 (資料流水號, 客戶編號, 供應商編號) VALUES (N'TCK1', N'CCK1', N'FI00000000'), (N'TCK2', N'CI00000000', N'FCK1')")
            accounts = True
        End If
        ' The cashing subject becomes an account whose name and 編號 are both the given text, the
        ' text Show later picks in 兌現科目_cb.
        If cash <> "" Then Server.Exec("INSERT INTO 會計科目 (會計科目, 編號, 統制科目, 停用) VALUES (@p0, @p0, 0, 0)", cash)
        Return Run(Function() 公司編號)
    End Function

    ' A cheque: 流水號 no (項次 1, 支票號碼 no), received (收票) on 應收票據 or issued (開票) on 應付票據.
    Private Sub Cheque(co As String, no As String, received As Boolean, status As String, due As Date, cash As String, Optional amount As Double = 1000, Optional party As String = "CCK1", Optional issued As Date = Nothing)
        ' An unset issued date is Nothing, so 開收票日 falls back to the due date, which also fills
        ' 作帳日期, 出納日期, 到期日 and 預定兌現日.
        Dim d = due.ToString("yyyy/MM/dd"), i = If(issued = Nothing, d, issued.ToString("yyyy/MM/dd"))
        ' A received cheque puts the amount in 支票數 and 0 in 零用金 and an issued one the reverse,
        ' which is why cash entries read "subject 0 amount date" or "subject amount 0 date"; party
        ' lands in 倉儲單號 and 託收已付日 starts empty.
        Server.Exec("INSERT INTO 營運成本明細表 (流水號, 項次, 會計科目, 用途, 金額, 備註, 收款, 會計, 出納, 現金, 備用金, 公帳, 支票, 作帳日期, 出納日期, 零用金, 支票數, 公司編號, 倉儲單號, 支票號碼, 狀態, 到期日, 預定兌現日, 開收票日, 託收已付日, 兌現科目, 付款銀行, 開票人, 登錄人, 發票人帳號) " &
                    "VALUES (@p0, N'1', @p1, N'貨款', 0, N'', 0, 1, 1, 0, 0, 0, 0, @p2, @p2, @p3, @p4, @p5, @p6, @p0, @p7, @p2, @p2, @p8, N'', @p9, N'台銀', N'王', N'admin', N'0123')",
                    no, If(received, "TCK-AR", "TCK-AP"), d, If(received, 0, amount), If(received, amount, 0), co, party, status, i, cash)
    End Sub

    ' Opens the screen from the main window and picks 區分, the cashing subject and 票況 as a user does.
    Private Sub Show(cash As String, status As String, Optional received As Boolean = True)
        f = Open(Of 票務控制表)(Function(m) m.票務控制表_bt)
        Run(Sub()
                f.區分_cb.SelectedItem = If(received, "應收票據", "應付票據")
                f.兌現科目_cb.SelectedItem = cash
                f.票況_cb.SelectedItem = status
            End Sub)
    End Sub

    Private Function Listed() As String
        ' Joins the 支票號碼 cells in grid order, so the assertions check the order as well as which
        ' rows are listed.
        Return Run(Function() String.Join(",", f.票務清單_dgv.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("支票號碼").Value)))
    End Function

    Private Sub ClickRow(i As Integer)
        ' Calls the protected OnCellClick through reflection so CellClick fires as for a user's
        ' click on column 2 of row i; a grid has no PerformClick.
        Run(Sub() GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.票務清單_dgv, {New DataGridViewCellEventArgs(2, i)}))
    End Sub

    Private Sub Click(c As Control)
        ' Goes through the control's own OnClick rather than setting a property, so the same
        ' handlers run as for a mouse click.
        Run(Sub() c.GetType().GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty}))
    End Sub

    Private Function Status(no As String) As String
        ' Skips the 轉現 row, which shares the cheque's 流水號, and gives Nothing when no cheque row
        ' exists.
        Return CStr(Server.Scalar("SELECT 狀態 FROM 營運成本明細表 WHERE 流水號 = @p0 AND 狀態 <> N'轉現'", no))
    End Function

    ' The cash entry (狀態 轉現) that 託收/已付 write for a cheque: "會計科目 零用金 支票數 託收已付日".
    Private Function CashEntry(no As String) As String
        ' Nothing when there is no cash entry, so tests can assert none was written; otherwise one
        ' query per column joined by spaces, e.g. the subject, 0, 1800 and the picked date for a
        ' received cheque of 1800.
        If CInt(Server.Scalar("SELECT COUNT(*) FROM 營運成本明細表 WHERE 流水號 = @p0 AND 狀態 = N'轉現'", no)) = 0 Then Return Nothing
        Return String.Join(" ", {"會計科目", "零用金", "支票數", "託收已付日"}.Select(Function(c) Server.Scalar("SELECT " & c & " FROM 營運成本明細表 WHERE 流水號 = @p0 AND 狀態 = N'轉現'", no)))
    End Function

    ' Asserts the handlers threw nothing and closes the screen.
    Private Sub Done()
        ' Errors is read inside Run, and the screen is closed before the assertion so a failing
        ' test still leaves no form open.
        Dim thrown = Run(Function() Errors.Skip(n).ToList())
        If f IsNot Nothing Then Close(f)
        Assert.Empty(thrown)
    End Sub

    <Fact>
    Public Sub ListsTheMonthMovesByMonthAndDateOption()
        ' Due dates: A on the 10th, B on the 28th, C on last month's 27th, D on last month's 10th;
        ' only A has an earlier issue date, last month's 15th.
        Dim co = Company("甲存01")
        Cheque(co, "CK1-A", True, "收票", M.AddDays(9), "甲存01", 1000, issued:=M.AddMonths(-1).AddDays(14))
        Cheque(co, "CK1-B", True, "收票", M.AddDays(27), "甲存01", 500)
        Cheque(co, "CK1-C", True, "收票", M.AddMonths(-1).AddDays(26), "甲存01", 200)
        Cheque(co, "CK1-D", True, "收票", M.AddMonths(-1).AddDays(9), "甲存01")
        Try
            Show("甲存01", "收票")
            ' The opening period takes in last month's 27th but not this month's 28th, so C and A
            ' are listed in due order while B and D are not.
            Assert.Equal("CK1-C,CK1-A", Listed())
            ' 1,200 is C's 200 plus A's 1000, shown with a thousands separator.
            Assert.Equal("1,200", Run(Function() f.收票總和_tb.Text))
            Run(Sub() f.上個月_bt.PerformClick())
            Assert.Equal("CK1-D", Listed())
            Run(Sub() f.下個月_bt.PerformClick())
            Assert.Equal("CK1-C,CK1-A", Listed())
            Click(f.一般月_ch)
            ' The plain calendar month holds A (10th) and B (28th) and ends on the month's last
            ' day.
            Assert.Equal("CK1-A,CK1-B", Listed())
            Assert.Equal(M.AddMonths(1).AddDays(-1), Run(Function() f.結束日期_dtp.Value.Date))
            ' Clicking the box that is already checked keeps the month.
            Click(f.一般月_ch)
            Assert.Equal("CK1-A,CK1-B", Listed())
            Run(Sub() f.日期選項_cb.SelectedItem = "開收票日")
            ' Filtering by issue date drops A, whose issue date lies in last month, leaving B,
            ' issued on its due date.
            Assert.Equal("CK1-B", Listed())
        Finally
            Done()
        End Try
    End Sub

    <Fact>
    Public Sub FiltersByStatusAndCashingSubject()
        Dim co = Company("甲存02")
        ' A second subject with its own cheque, CK2-C, so switching 兌現科目_cb must change the list.
        Company("甲存03")
        Cheque(co, "CK2-A", True, "收票", M.AddDays(4), "甲存02")
        Cheque(co, "CK2-B", True, "託收", M.AddDays(4), "甲存02")
        Cheque(co, "CK2-C", True, "收票", M.AddDays(4), "甲存03")
        Try
            Show("甲存02", "收票")
            Assert.Equal("CK2-A", Listed())
            Run(Sub() f.票況_cb.SelectedItem = "託收")
            Assert.Equal("CK2-B", Listed())
            Run(Sub()
                    f.兌現科目_cb.SelectedItem = "甲存03"
                    f.票況_cb.SelectedItem = "收票"
                End Sub)
            Assert.Equal("CK2-C", Listed())
        Finally
            Done()
        End Try
    End Sub

    <Fact>
    Public Sub OpeningAChequeShowsItsCustomerOrSupplier()
        Dim co = Company("甲存04")
        Cheque(co, "CK3-A", True, "收票", M.AddDays(4), "甲存04", 1500)
        Cheque(co, "CK3-B", False, "開票", M.AddDays(4), "甲存04", party:="FCK1")
        Try
            Show("甲存04", "收票")
            ClickRow(0)
            ' The name comes from party CCK1, and 1500 matches what Cheque stored in 支票數 for a
            ' received cheque.
            Assert.Equal("甲客戶 CK3-A 1500 收票", Run(Function() f.客供名稱_tb.Text & " " & f.支票號碼_tb.Text & " " & f.收票金額_nud.Value & " " & f.狀態_tb.Text))
            Run(Sub()
                    f.區分_cb.SelectedItem = "應付票據"
                    f.票況_cb.SelectedItem = "開票"
                End Sub)
            ClickRow(0)
            Assert.Equal("乙供應商 CK3-B", Run(Function() f.客供名稱_tb.Text & " " & f.支票號碼_tb.Text))
        Finally
            Done()
        End Try
    End Sub

    <Fact>
    Public Sub CollectingAReceivedChequeWritesItsCashEntry()
        Dim co = Company("D-CK05")
        Cheque(co, "CK5", True, "收票", M.AddDays(4), "D-CK05", 1800)
        Try
            Show("D-CK05", "收票")
            ClickRow(0)
            Run(Sub() f.託收已付日_dtp.Value = M.AddDays(6))
            Run(Sub() f.託收_bt.PerformClick())
            Assert.Equal("託收", Status("CK5"))
            ' The cash entry carries the subject, 0, the cheque's 1800 and the date set in
            ' 託收已付日_dtp.
            Assert.Equal("D-CK05 0 1800 " & M.AddDays(6).ToString("yyyy/MM/dd"), CashEntry("CK5"))
            Assert.Equal("託收", Run(Function() f.狀態_tb.Text))
        Finally
            Done()
        End Try
    End Sub

    <Fact>
    Public Sub PayingAnIssuedChequeWritesItsCashEntry()
        Dim co = Company("E-CK06")
        Cheque(co, "CK6", False, "開票", M.AddDays(4), "E-CK06", 700)
        Try
            Show("E-CK06", "開票", False)
            ClickRow(0)
            Run(Sub() f.託收已付日_dtp.Value = M.AddDays(5))
            Run(Sub() f.已付_bt.PerformClick())
            Assert.Equal("已付", Status("CK6"))
            ' An issued cheque's cash entry holds its 700 in 零用金 instead.
            Assert.Equal("E-CK06 700 0 " & M.AddDays(5).ToString("yyyy/MM/dd"), CashEntry("CK6"))
        Finally
            Done()
        End Try
    End Sub

    <Fact>
    Public Sub BouncingAChequeAndCancellingIt()
        Dim co = Company("甲存07")
        Cheque(co, "CK7", True, "收票", M.AddDays(4), "甲存07")
        Try
            Show("甲存07", "收票")
            ClickRow(0)
            Run(Sub() f.退票_撤票_bt.PerformClick())
            Assert.Equal("退票", Status("CK7"))
            Assert.Equal("退票", Run(Function() f.狀態_tb.Text))
            Run(Sub() f.退票_撤票取消_bt.PerformClick())
            Assert.Equal("收票", Status("CK7"))
        Finally
            Done()
        End Try
    End Sub

    <Fact>
    Public Sub BatchCollectsTheCheckedRows()
        Dim co = Company("D-CK08")
        Cheque(co, "CK8-A", True, "收票", M.AddDays(1), "D-CK08")
        Cheque(co, "CK8-B", True, "收票", M.AddDays(2), "D-CK08", 300)
        Cheque(co, "CK8-C", True, "收票", M.AddDays(3), "D-CK08")
        Try
            Show("D-CK08", "收票")
            ClickRow(0)
            ' One 0 or 1 per grid row from the 選擇 column, in row order.
            Dim checks = Function() Run(Function() String.Join("", f.票務清單_dgv.Rows.Cast(Of DataGridViewRow).Select(Function(r) If(CBool(r.Cells("選擇").Value), "1", "0"))))
            Run(Sub() f.批量操作_ch.Checked = True)
            Run(Sub() f.全部取消_bt.PerformClick())
            Assert.Equal("000", checks())
            Run(Sub() f.全部選擇_bt.PerformClick())
            Assert.Equal("111", checks())
            ' In batch mode clicking row 2 unchecks CK8-C, so the collect below changes only CK8-A
            ' and CK8-B.
            ClickRow(2)
            Run(Sub() f.託收_bt.PerformClick())
            Assert.Equal("託收 託收 收票", Status("CK8-A") & " " & Status("CK8-B") & " " & Status("CK8-C"))
            Assert.StartsWith("D-CK08 0 300 ", CashEntry("CK8-B"))
            Assert.Null(CashEntry("CK8-C"))
        Finally
            Done()
        End Try
    End Sub

    <Fact>
    Public Sub WithoutStatusListsEveryStatusAndDisablesTheActions()
        Dim co = Company("甲存09")
        Cheque(co, "CK9-A", True, "收票", M.AddDays(4), "甲存09")
        Cheque(co, "CK9-B", True, "退票", M.AddDays(5), "甲存09")
        Try
            Show("甲存09", "收票")
            Run(Sub() f.不計票況_bt.PerformClick())
            Assert.Equal("CK9-A,CK9-B", Listed())
            ' 票況 is left empty, and 託收, 已付 and 退票/撤票 are all disabled.
            Assert.Equal(" False False False", Run(Function() f.票況_cb.Text & " " & f.託收_bt.Enabled & " " & f.已付_bt.Enabled & " " & f.退票_撤票_bt.Enabled))
        Finally
            Done()
        End Try
    End Sub

    <Fact>
    Public Sub ExportsTheListToExcel()
        Dim co = Company("甲存10")
        Cheque(co, "CK10-A", True, "收票", M.AddDays(4), "甲存10", 1000)
        Cheque(co, "CK10-B", True, "收票", M.AddDays(5), "甲存10", 2500)
        Try
            Show("甲存10", "收票")
            Assert.True(TipShows(f.ToolTip1, f.列印成EXCEL_bt))
            Assert.Equal("列印成EXCEL", Run(Function() f.ToolTip1.GetToolTip(f.列印成EXCEL_bt)))
            Run(Sub() f.列印成EXCEL_bt.PerformClick())
            Pump(200)
            Assert.Equal("列印完成。", LastMessage())
            Dim dir = Environment.GetEnvironmentVariable("EXCEL_STANDIN_DIR")
            ' The newest .xlsx in that directory by write time is taken as this export.
            Dim file = Directory.GetFiles(dir, "*.xlsx").OrderBy(Function(p) IO.File.GetLastWriteTimeUtc(p)).Last()
            Using wb As New ClosedXML.Excel.XLWorkbook(file)
                Dim s = wb.Worksheet(1)
                Assert.Equal("收票票據銀行作業明細表", s.Cell(2, 1).GetString())
                ' Rows 7 and 8 hold the two cheques in due order, with the number in column 6, the
                ' amount in 7 and the drawer in 5; row 9 has the count and a SUM over G7:G8.
                Assert.Equal("CK10-A CK10-B 2500 王", s.Cell(7, 6).GetString() & " " & s.Cell(8, 6).GetString() & " " & s.Cell(8, 7).GetString() & " " & s.Cell(8, 5).GetString())
                Assert.Equal("共 2張 SUM(G7:G8)", s.Cell(9, 5).GetString() & " " & s.Cell(9, 7).FormulaA1)
            End Using
        Finally
            Done()
        End Try
    End Sub
    <Fact>
    Public Sub EachStatusEnablesItsActions()
        Dim co = Company("甲存11")
        Cheque(co, "CK11-A", True, "收票", M.AddDays(4), "甲存11")
        Cheque(co, "CK11-B", False, "開票", M.AddDays(4), "甲存11")
        Cheque(co, "CK11-C", True, "退票", M.AddDays(4), "甲存11")
        Try
            Show("甲存11", "開票", False)
            ' Picks a status and reads the Enabled flags of 託收, 已付 and 退票/撤票 in that order; only
            ' the filter changes and no row is clicked.
            Dim actions = Function(status As String) Run(Function()
                                                             f.票況_cb.SelectedItem = status
                                                             Return $"{f.託收_bt.Enabled} {f.已付_bt.Enabled} {f.退票_撤票_bt.Enabled}"
                                                         End Function)
            Assert.Equal("False True True", actions("開票"))
            Assert.Equal("True False True", actions("收票"))
            Assert.Equal("False False True", actions("託收"))
            Assert.Equal("False False False", actions("退票"))
        Finally
            Done()
        End Try
    End Sub

    <Fact>
    Public Sub UndoingAPaymentRemovesItsCashEntry()
        Dim co = Company("E-CK12")
        ' Two rows with one 流水號: the paid cheque and its 轉現 cash entry, as 已付 writes them.
        Cheque(co, "CK12", False, "已付", M.AddDays(4), "E-CK12", 900)
        Cheque(co, "CK12", False, "轉現", M.AddDays(4), "E-CK12", 900)
        Try
            Show("E-CK12", "已付", False)
            Assert.True(Run(Function() f.退票_撤票_bt.Enabled))
            ClickRow(0)
            Run(Sub() f.退票_撤票_bt.PerformClick())
            ' Undoing a payment sends the cheque back to 開票 and deletes the 轉現 row.
            Assert.Equal("開票", Status("CK12"))
            Assert.Null(CashEntry("CK12"))
        Finally
            Done()
        End Try
    End Sub

    <Fact>
    Public Sub CollectingWithoutAConversionSubjectIsRefused()
        Dim co = Company("甲存13")
        Cheque(co, "CK13", True, "收票", M.AddDays(4), "甲存13")
        Try
            Show("甲存13", "收票")
            ClickRow(0)
            Run(Sub() f.託收_bt.PerformClick())
            Assert.Equal("沒有選擇轉換科目。", LastMessage())
            Assert.Equal("收票", Status("CK13"))
            Assert.Null(CashEntry("CK13"))
        Finally
            Done()
        End Try
    End Sub

    <Fact>
    Public Sub BouncingWithoutAChosenChequeIsRefused()
        Dim co = Company("甲存14")
        Cheque(co, "CK14", True, "收票", M.AddDays(4), "甲存14")
        Try
            Show("甲存14", "收票")
            ' No row was clicked, so there is no chosen cheque and the status stays 收票.
            Run(Sub() f.退票_撤票_bt.PerformClick())
            Assert.Equal("做撤退票之前需要先選擇狀態。", LastMessage())
            Assert.Equal("收票", Status("CK14"))
        Finally
            Done()
        End Try
    End Sub
End Class

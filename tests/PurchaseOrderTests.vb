' 採購單申請 (purchase orders) as the main window opens it, and the picker 下拉清單_1.
Imports System.IO
Imports System.Reflection
Imports ClosedXML.Excel

''' <summary>
''' Suppliers, a payment method and materials are seeded once in the Shared constructor; each test
''' adds its own order through Order, numbered WD-20260105-901 to -907 so tests stay apart.
''' </summary>
Public Class PurchaseOrderTests
    Implements IDisposable

    Public Sub New()
        ' Errors collects what the screen's handlers throw; clearing it per test lets each closing
        ' Assert.Empty(Errors) see only that test's failures.
        Errors.Clear()
    End Sub

    ' Closes the screen as the user does.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' The list is copied before closing, since each Close removes a form from
        ' Application.OpenForms.
        For Each f In Run(Function() Application.OpenForms.OfType(Of 採購單申請)().ToList())
            Close(f)
        Next
    End Sub

    Shared Sub New()
        ' A Shared constructor runs once, before the first test of the class, so these rows are
        ' inserted a single time.
        Server.Start()
        ' Both suppliers point to payment code PO1, whose name 月結30天 the screen shows on choosing
        ' one.
        Server.Exec("INSERT INTO MJ付款方式 (編號, 付款方式) VALUES (N'PO1', N'月結30天')")
        For Each s In {({"FPO0000001", "採購甲有限公司", "PO甲商"}), ({"FPO0000002", "採購乙有限公司", "PO乙商"})}
            Server.Exec("INSERT INTO 供應商資料表 (編號, 名稱, 簡稱, 公司電話1, 公司電話2, 傳真1, 地址1, 郵遞區號1, 地址2, 郵遞區號2, 統一編號, 付款方式, 停用)
                         VALUES (@p0, @p1, @p2, N'02-1111', N'02-2222', N'02-3333', N'甲路1號', N'100', N'乙路2號', N'200', N'11223344', N'PO1', 0)", s(0), s(1), s(2))
        Next
        ' Each array is 料號, 頁碼, 品名 and the supplier selling it; page P9 holds BO-M1 and BO-M2 of 甲
        ' and BO-M4 of 乙, which the page filter test tells apart.
        For Each m In {({"BO-M1", "P9-1", "PO螺絲", "FPO0000001"}), ({"BO-M2", "P9-2", "PO螺帽", "FPO0000001"}), ({"BO-M3", "P8-1", "PO墊片", "FPO0000001"}),
                       ({"BO-M4", "P9-3", "PO墊圈", "FPO0000002"}), ({"BO-A1", "P7-1", "PO新料", "FPO0000001"})}
            Server.Exec("INSERT INTO 物料資料庫 (料號, 頁碼, 品名, 成本, 售價, 件數, 尺寸, 材質, 圖片編碼, 備註, 停用) VALUES (@p0, @p1, @p2, @p3, 0, 1, N'', N'', N'', N'', 0)",
                        m(0), m(1), m(2), If(m(0) = "BO-A1", 0, 12))
            Server.Exec("INSERT INTO 供應商銷售物料明細 (廠商編號, 料號, 成本, 售價, 選擇) VALUES (@p0, @p1, 12, 0, 0)", m(3), m(0))
        Next
    End Sub

    ' An order of supplier 甲 for the logged-in company, lines (serial, 料號, 數量, 單價, 入庫日期) put straight into 倉儲明細表.
    Private Shared Sub Order(no As String, ParamArray lines()() As Object)
        ' Logs in first when the main window is hidden, before 公司編號 is read for the rows.
        If Not Run(Function() My.MyProject.Forms.ZENLATO.Visible) Then Login()
        For Each l In lines
            ' A line is serial, 料號, quantity (into 入庫), price (into 金額) and 入庫日期, an empty date
            ' meaning not yet received; the rate is always 1.
            Server.Exec("INSERT INTO 倉儲明細表 (資料流水號, 單據編號, 供應商編號, 料號, 金額, 匯率, 入庫, 出庫, 狀態, 採購下單, 入庫日期, 出庫日期, 備註, 倉儲作業, 客戶編號, 售價, 公司編號, 倉名編號, 交期)
                         VALUES (@p0, @p1, N'FPO0000001', @p2, @p3, 1, @p4, 0, N'採購入庫', N'2026/01/05', @p5, N'', N'', N'', N'', 0, @p6, N'', N'2026/01/20')", l(0), no, l(1), l(3), l(2), l(4), 公司編號)
        Next
    End Sub

    ' The screen opened by the administrator (who holds the cost right CC60) or by another account.
    Private Shared Function OpenScreen(Optional account As String = "admin", Optional password As String = "1234") As 採購單申請
        ' Compares the session's user name with the name stored for the account and logs in only
        ' when they differ, so consecutive tests under one account skip the login.
        If Run(Function() 全域變數.gUserName) <> CStr(Server.Scalar("SELECT 姓名 FROM 使用者權限管理表 WHERE 帳號 = @p0", account)) Then Login(account, password)
        Dim f = Open(Of 採購單申請)(Function(m) m.採購單申請_bt)
        Pump(300)
        Return f
    End Function

    ' Raises a control's event as a click or key press of the user would (OnCellClick, OnKeyDown, …).
    Private Shared Sub Raise(c As Control, method As String, e As EventArgs)
        ' Looking the method up by its exact parameter type picks the right overload, e.g.
        ' OnKeyDown(KeyEventArgs).
        c.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
    End Sub

    Private Shared Function RowOf(g As DataGridView, column As String, value As String) As Integer
        Dim all = g.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(column).Value)).ToList()
        ' On failure the message lists every value in the column.
        Assert.True(all.Contains(value), value & " not listed: " & String.Join(", ", all))
        ' The list is built in row order, so the first match's index is the row's index.
        Return all.IndexOf(value)
    End Function

    Private Shared Sub ShowOrder(f As 採購單申請, no As String)
        Run(Sub() Raise(f.彙總_dgv, "OnCellClick", New DataGridViewCellEventArgs(0, RowOf(f.彙總_dgv, "單據編號", no))))
    End Sub

    ' Acts on the first visible window that fits, once the program has opened it (modal windows block the click that opens them).
    Private Shared Sub WhenShown(fits As Func(Of Form, Boolean), act As Action(Of Form))
        ' A Windows Forms timer ticks on the UI thread and keeps ticking inside a modal dialog's
        ' message loop, so it can reach a dialog that the click opening it is still waiting on.
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               Dim w = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.Visible AndAlso fits(x))
                               ' Nothing fits yet: the timer keeps polling every 50 ms.
                               If w Is Nothing Then Return
                               ' Stopped before act runs, as act may itself open or close a modal
                               ' window and must not be repeated by a later tick.
                               t.Stop()
                               act(w)
                           End Sub
        t.Start()
    End Sub

    Private Shared Function NewestWorkbook() As XLWorkbook
        ' The newest .xlsx in the directory named by EXCEL_STANDIN_DIR is the one the last print
        ' wrote; Last throws when there is none.
        Dim dir = New DirectoryInfo(Environment.GetEnvironmentVariable("EXCEL_STANDIN_DIR"))
        Return New XLWorkbook(dir.GetFiles("*.xlsx").OrderBy(Function(x) x.LastWriteTimeUtc).Last().FullName)
    End Function

    Private Shared Function Number(sql As String, ParamArray values() As Object) As Integer
        Return CInt(Server.Scalar(sql, values))
    End Function

    <Fact>
    Public Sub ChoosesSupplierDirectlyAfterTypingKeyword()
        Dim f = OpenScreen()
        Run(Sub()
                ' Typing the keyword narrows the supplier combo to the short names containing it,
                ' here only PO甲商.
                f.供應商關鍵字_tb.Text = "PO甲"
                Assert.Equal({"PO甲商"}, f.供應商_cb.Items.Cast(Of Object).Select(Function(x) CStr(x)))
                ' Choosing the supplier fills its number, full name and payment method name.
                f.供應商_cb.SelectedIndex = 0
                Assert.Equal("FPO0000001", f.供應商編號_cb.Text)
                Assert.Equal("採購甲有限公司", f.供應商_tb.Text)
                Assert.Equal("月結30天", f.付款方式_tb.Text)
            End Sub)
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub SupplierWithoutPhonesOrAddressesLoads()
        ' The phones, fax and addresses are left out of the insert, so their boxes must load as
        ' empty without an error.
        Server.Exec("INSERT INTO 供應商資料表 (編號, 名稱, 簡稱, 付款方式, 停用) VALUES (N'FPO0000003', N'採購丙有限公司', N'丙商無電話', N'PO1', 0)")
        Dim f = OpenScreen()
        Run(Sub()
                f.供應商關鍵字_tb.Text = "丙商無電話"
                f.供應商_cb.SelectedIndex = 0
                Assert.Equal("採購丙有限公司", f.供應商_tb.Text)
                Assert.Equal("", f.傳真1_tb.Text)
            End Sub)
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub ChoosesSupplierThroughKeywordPicker()
        Dim f = OpenScreen()
        Dim listed As String() = Nothing
        Run(Sub()
                ' The first window is the plain keyword prompt, matched by its exact type Form;
                ' "PO" matches both seeded suppliers.
                WhenShown(Function(w) w.GetType() Is GetType(Form), Sub(w)
                                                                         w.Controls.OfType(Of TextBox)().First().Text = "PO"
                                                                         w.Controls.OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick()
                                                                     End Sub)
                ' The second is the picker: its list is captured before 乙 is chosen and confirmed.
                WhenShown(Function(w) TypeOf w Is 下拉清單_1, Sub(w)
                                                             Dim p = DirectCast(w, 下拉清單_1)
                                                             listed = p.清單_lb.Items.Cast(Of Object).Select(Function(x) CStr(x)).ToArray()
                                                             p.清單_lb.SelectedItem = "PO乙商"
                                                             p.確認_bt.PerformClick()
                                                         End Sub)
                ' This click waits until both dialogs close; the two handlers above run from their
                ' timers meanwhile.
                f.關鍵字查詢_bt.PerformClick()
                ' Sorted ordinally so the check doesn't depend on the picker's order.
                Assert.Equal({"PO乙商", "PO甲商"}, listed.OrderBy(Function(x) x, StringComparer.Ordinal))
                Assert.Equal("FPO0000002", f.供應商編號_cb.Text)
                Assert.Equal("採購乙有限公司", f.供應商_tb.Text)
            End Sub)
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub FiltersMaterialsBySupplierPageAndKeyword()
        Dim f = OpenScreen()
        ' Only BO- rows are kept, so materials seeded by other test classes don't change the
        ' arrays.
        Dim 料號 = Function() f.物料檔案_dgv.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("料號").Value)).Where(Function(x) x.StartsWith("BO-")).ToArray()
        Run(Sub()
                f.指定廠商_ch.Checked = True
                f.供應商_cb.SelectedIndex = f.供應商_cb.Items.IndexOf("PO甲商")
                ' With supplier 甲 and page P9 the list holds BO-M2 then BO-M1; BO-M4 is on P9 but
                ' sold by 乙, and BO-M3 is on P8.
                f.頁碼_cb.Text = "P9"
                Assert.Equal({"BO-M2", "BO-M1"}, 料號())
                f.物料關鍵字_tb.Text = "螺帽"
                ' The keyword filter runs on Enter, raised here through OnKeyDown.
                Raise(f.物料關鍵字_tb, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                Assert.Equal({"BO-M2"}, 料號())
            End Sub)
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub AddsMaterialLinesToNewOrderAndSetsZeroCost()
        Dim f = OpenScreen()
        Dim no As String = Nothing
        Run(Sub()
                ' 新增_bt starts a new order; its number comes with the first line added.
                f.新增_bt.PerformClick()
                f.供應商_cb.SelectedIndex = f.供應商_cb.Items.IndexOf("PO甲商")
                Raise(f.物料檔案_dgv, "OnCellClick", New DataGridViewCellEventArgs(0, RowOf(f.物料檔案_dgv, "料號", "BO-A1")))
                ' The amount becomes BO-A1's cost in 物料資料庫, which was 0 (see the check on 成本
                ' below).
                f.採購金額_nud.Value = 25
                f.申請數_nud.Value = 3
                f.新增物料_bt.PerformClick()
                no = f.單據編號_tb.Text
                ' A double-click adds BO-M2 to the same order at quantity 1, as the later check on
                ' 入庫 shows.
                Raise(f.物料檔案_dgv, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, RowOf(f.物料檔案_dgv, "料號", "BO-M2")))
                Assert.Equal(no, f.單據編號_tb.Text)
                Assert.Equal(2, f.明細_dgv.Rows.Count)
                Assert.Contains(no, f.彙總_dgv.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("單據編號").Value)))
            End Sub)
        Assert.Equal("資料新增完畢 。", LastMessage())
        Assert.Matches("^WD-" & Today.ToString("yyyyMMdd") & "-\d{3}$", no)
        Assert.Equal(25.0, CDbl(Server.Scalar("SELECT 成本 FROM 物料資料庫 WHERE 料號 = N'BO-A1'")))
        ' The line holds the quantity 3 in 入庫, the price 25 and an empty 入庫日期.
        Assert.Equal(3, Number("SELECT 入庫 FROM 倉儲明細表 WHERE 單據編號 = @p0 AND 料號 = N'BO-A1' AND 金額 = 25 AND 入庫日期 = N''", no))
        Assert.Equal(1, Number("SELECT 入庫 FROM 倉儲明細表 WHERE 單據編號 = @p0 AND 料號 = N'BO-M2'", no))
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub ChangesExchangeRateOfEveryLine()
        ' Two lines: 2 at 10.0 and 4 at 5.0, neither received.
        Order("WD-20260105-901", {"WD90000011", "BO-M1", 2, 10.0, ""}, {"WD90000012", "BO-M2", 4, 5.0, ""})
        Dim f = OpenScreen()
        ShowOrder(f, "WD-20260105-901")
        Run(Sub()
                ' The administrator sees the rate button, the amount box and grid column 8.
                Assert.True(f.修改匯率_bt.Visible AndAlso f.採購金額_nud.Visible AndAlso f.明細_dgv.Columns(8).Visible)
                f.匯率_nud.Value = 30.5D
                f.修改匯率_bt.PerformClick()
                ' Each line's 台幣總價 is quantity × price × rate: 2 × 10 × 30.5 = 610 and 4 × 5 ×
                ' 30.5 = 610, 1220 in all.
                Assert.Equal(2 * 10 * 30.5 + 4 * 5 * 30.5, CDbl(f.明細_dgv.Rows.Cast(Of DataGridViewRow).Sum(Function(r) CDbl(r.Cells("台幣總價").Value))))
            End Sub)
        Assert.Equal("資料修改，存檔完畢 。", LastMessage())
        ' Both lines of the order now carry the new rate.
        Assert.Equal(2, Number("SELECT COUNT(*) FROM 倉儲明細表 WHERE 單據編號 = N'WD-20260105-901' AND 匯率 = 30.5"))
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub CostsAreHiddenFromUserWithoutCostRight()
        AddUser("採購員", "po_nocost", "pw", Enumerable.Range(0, 權限數量).ToArray()) ' every right but CC60
        Dim f = OpenScreen("po_nocost", "pw")
        Run(Sub()
                ' Without the cost right, the rate and amount controls and the total box are
                ' hidden.
                Assert.False(f.修改匯率_bt.Visible OrElse f.匯率_nud.Visible OrElse f.採購金額_nud.Visible OrElse f.總金額_tb.Visible)
                Assert.False(f.物料檔案_dgv.Columns(3).Visible)
            End Sub)
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub SavesLinesNotYetReceivedAndSkipsReceivedOnes()
        ' The second line was received on 2026/01/10, so the save must leave it alone.
        Order("WD-20260105-902", {"WD90000021", "BO-M1", 2, 10.0, ""}, {"WD90000022", "BO-M2", 4, 5.0, "2026/01/10"})
        Dim f = OpenScreen()
        ShowOrder(f, "WD-20260105-902")
        Run(Sub()
                ' Every row is edited, the received one included, to show that only the open one
                ' is written.
                For Each r As DataGridViewRow In f.明細_dgv.Rows
                    r.Cells("數量").Value = 7
                    r.Cells("單價").Value = 8.5
                    r.Cells("備註").Value = "加急"
                Next
                f.供應商交期_dtp.Value = New Date(2026, 2, 1)
                f.修改存檔_bt.PerformClick()
            End Sub)
        ' Two messages in order: one reporting one received line left unchanged, then the save.
        Assert.Equal({"共有 1筆資料已入庫，沒有變更。", "資料修改，存檔完畢 。"}, Messages.Skip(Messages.Count - 2))
        ' The open line takes the new quantity, price, remark and due date, the date written as
        ' yyyy/MM/dd.
        Assert.Equal(1, Number("SELECT COUNT(*) FROM 倉儲明細表 WHERE 資料流水號 = N'WD90000021' AND 入庫 = 7 AND 金額 = 8.5 AND 備註 = N'加急' AND 交期 = N'2026/02/01'"))
        ' The received line keeps 4 at 5 and an empty remark.
        Assert.Equal(1, Number("SELECT COUNT(*) FROM 倉儲明細表 WHERE 資料流水號 = N'WD90000022' AND 入庫 = 4 AND 金額 = 5 AND 備註 = N''"))
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub CopiesOrderUnderNewNumber()
        Order("WD-20260105-903", {"WD90000031", "BO-M1", 2, 10.0, ""}, {"WD90000032", "BO-M3", 6, 3.0, ""})
        Dim f = OpenScreen()
        ShowOrder(f, "WD-20260105-903")
        Dim no = Run(Function()
                         ' Copying gives the shown order a new number, read back from the box.
                         f.單據複製_bt.PerformClick()
                         Return f.單據編號_tb.Text
                     End Function)
        Assert.Equal("單據複製完畢 。", LastMessage())
        ' The copy's number keeps the source's date part 20260105 rather than today's.
        Assert.Matches("^WD-20260105-\d{3}$", no)
        Assert.NotEqual("WD-20260105-903", no)
        ' Both lines are copied with their quantities and prices and an empty 入庫日期.
        Assert.Equal(2, Number("SELECT COUNT(*) FROM 倉儲明細表 WHERE 單據編號 = @p0 AND 入庫日期 = N'' AND ((料號 = N'BO-M1' AND 入庫 = 2 AND 金額 = 10) OR (料號 = N'BO-M3' AND 入庫 = 6 AND 金額 = 3))", no))
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub DeletesLineNotYetReceivedOnly()
        Order("WD-20260105-904", {"WD90000041", "BO-M1", 2, 10.0, ""}, {"WD90000042", "BO-M2", 4, 5.0, "2026/01/10"})
        Dim f = OpenScreen()
        ShowOrder(f, "WD-20260105-904")
        Run(Sub()
                ' Clicks column 3 of the received line; deleting it is refused.
                Raise(f.明細_dgv, "OnCellClick", New DataGridViewCellEventArgs(3, RowOf(f.明細_dgv, "資料流水號", "WD90000042")))
                f.刪除採購單中選中的物料_bt.PerformClick()
                Assert.Equal("已入庫的資料不可刪除 。", LastMessage())
                Raise(f.明細_dgv, "OnCellClick", New DataGridViewCellEventArgs(3, RowOf(f.明細_dgv, "資料流水號", "WD90000041")))
                ' Answers supplies OK to the confirmation the next delete asks for.
                Answers.Enqueue(DialogResult.OK)
                f.刪除採購單中選中的物料_bt.PerformClick()
                Assert.Equal(1, f.明細_dgv.Rows.Count)
            End Sub)
        Assert.Equal("確定要刪除該筆資料?", LastMessage())
        ' Only the received line remains in the table.
        Assert.Equal("WD90000042", Server.Scalar("SELECT 資料流水號 FROM 倉儲明細表 WHERE 單據編號 = N'WD-20260105-904'"))
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub SwitchesBetweenOpenAndFullyReceivedOrders()
        ' The only line is received, so the whole order counts as fully received.
        Order("WD-20260105-905", {"WD90000051", "BO-M1", 2, 10.0, "2026/01/10"})
        Dim f = OpenScreen()
        Dim listed = Function() f.彙總_dgv.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("單據編號").Value)).ToList()
        Run(Sub()
                Assert.DoesNotContain("WD-20260105-905", listed())
                f.已完全入庫的單據_rb.PerformClick()
                Assert.Contains("WD-20260105-905", listed())
                ' The add button stays enabled in the received list.
                Assert.True(f.新增物料_bt.Enabled)
                f.未完全入庫的單據_rb.PerformClick()
                Assert.DoesNotContain("WD-20260105-905", listed())
            End Sub)
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub PrintsOrderToProtectedSheet()
        Order("WD-20260105-906", {"WD90000061", "BO-M1", 2, 10.0, ""}, {"WD90000062", "BO-M2", 4, 5.0, ""})
        Dim f = OpenScreen()
        ShowOrder(f, "WD-20260105-906")
        Run(Sub() f.列印採購單_bt.PerformClick())
        Assert.Equal("列印完成。", LastMessage())
        Using b = NewestWorkbook()
            Dim s = b.Worksheets.First()
            ' The printed sheet is protected.
            Assert.True(s.IsProtected)
            Assert.Equal("WD-20260105-906", s.Cell("C4").GetString())
            Assert.Equal("採購甲有限公司", s.Cell("B7").GetString())
            ' Row 9 holds the second postcode label and the supplier's 郵遞區號2, 200.
            Assert.Equal("郵號2 : ", s.Cell("A9").GetString())
            Assert.Equal("200", s.Cell("B9").GetString())
            ' Lines start on row 12, one row each; with two lines row 13's amount is F*G*H and row
            ' 14 sums rows 12 to 13.
            Assert.Equal({"BO-M1", "BO-M2"}, {s.Cell("B12").GetString(), s.Cell("B13").GetString()})
            Assert.Equal("F13*G13*H13", s.Cell("I13").FormulaA1)
            Assert.Equal("SUM(I12:I13)", s.Cell("I14").FormulaA1)
            ' J15 holds the logged-in user's name.
            Assert.Equal("系統管理員", s.Cell("J15").GetString())
        End Using
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub PrintsLabelsThroughLabelScreen()
        Order("WD-20260105-907", {"WD90000071", "BO-M3", 2, 10.0, ""})
        Dim f = OpenScreen()
        ShowOrder(f, "WD-20260105-907")
        Run(Sub()
                ' Button11 of the label dialog starts the print; the handler is set before the
                ' click that opens the dialog.
                WhenShown(Function(w) TypeOf w Is 列印_產品標籤介面, Sub(w) DirectCast(w, 列印_產品標籤介面).Button11.PerformClick())
                f.列印產品標籤_bt.PerformClick()
            End Sub)
        Assert.Equal("列印完成。", LastMessage())
        Using b = NewestWorkbook()
            ' The label sheet is named after the material, BO-M3; C4 holds the quantity 2.
            Dim s = b.Worksheet("BO-M3")
            Assert.Equal({"採購訂貨單-入庫", "WD-20260105-907", "BO-M3", "2"}, {s.Cell("A2").GetString(), s.Cell("B3").GetString(), s.Cell("B4").GetString(), s.Cell("C4").GetString()})
            Assert.Equal("PO墊片", s.Cell("B14").GetString())
        End Using
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub EmptyInputsGetTheScreensMessages()
        Dim f = OpenScreen()
        Dim said As New List(Of String)
        Run(Sub()
                ' A fresh order without a number makes the label print refuse.
                f.新增_bt.PerformClick()
                f.列印產品標籤_bt.PerformClick()
                said.Add(LastMessage())
                f.申請數_nud.Value = 1
                ' The add checks material, supplier, quantity, amount and rate in that order; each
                ' following step supplies only the input the previous message asked for.
                f.新增物料_bt.PerformClick()
                said.Add(LastMessage())
                Raise(f.物料檔案_dgv, "OnCellClick", New DataGridViewCellEventArgs(0, RowOf(f.物料檔案_dgv, "料號", "BO-M1")))
                f.新增物料_bt.PerformClick()
                said.Add(LastMessage())
                f.供應商_cb.SelectedIndex = f.供應商_cb.Items.IndexOf("PO甲商")
                f.申請數_nud.Value = 0
                f.新增物料_bt.PerformClick()
                said.Add(LastMessage())
                ' BO-M1 costs 12, so the amount is zeroed here to reach the amount message; the
                ' rate is zeroed last.
                f.採購金額_nud.Value = 0
                f.新增物料_bt.PerformClick()
                said.Add(LastMessage())
                f.匯率_nud.Value = 0
                f.新增物料_bt.PerformClick()
                said.Add(LastMessage())
            End Sub)
        Assert.Equal({"沒有選擇要列印的單號 。", "料號沒有選擇!!", "供應商沒有選擇!!", "數量不可為零!!", "採購金額沒有數值，請主管先新增完才可以加入採購單!!", "匯率不可為零!!"}, said)
        ' None of the refused adds gave the order a number.
        Assert.Equal("", Run(Function() f.單據編號_tb.Text))
        Assert.Empty(Errors)
    End Sub
End Class

' 維修單申請 (repair orders), opened from the main window's 維修單申請_bt, on rows each test puts in.
Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports ClosedXML.Excel

''' <summary>
''' Each test inserts rows keyed by its own tag (R1, W1, …), so tests in the class don't share
''' customers or materials.
''' </summary>
Public Class RepairOrderTests
    ''' <summary>
    ''' Counter for the stock rows' serials: Interlocked.Increment yields 1, 2, … and
    ''' ToString("00000000") makes ST00000001, ST00000002.
    ''' </summary>
    Private Shared Serial As Integer

    ''' <summary>Logs in if needed; the main window's company (公司編號).</summary>
    Private Shared Function Company() As String
        If Not Run(Function() My.MyProject.Forms.ZENLATO.Visible) Then Login()
        ' The company is found by the name shown in the main window's company combo.
        Return Server.Scalar("SELECT 公司編號 FROM MJ公司基本資料 WHERE 公司名 = @p0", Run(Function() My.MyProject.Forms.ZENLATO.公司名稱_cb.Text))
    End Function

    ''' <summary>Customer 客{key} (CU-{key}), material M-{key} named 品{key} on the page, and 10 of it in stock in the warehouse.</summary>
    Private Shared Sub Rows(key As String, Optional page As String = "P", Optional warehouse As String = "N01")
        Dim c = Company()
        Server.Exec("INSERT INTO MJ付款方式 (編號, 付款方式) VALUES (@p0, N'月結')", "PAY" & key)
        ' The customer combo lists the short name 客{key}; the company box shows the store name
        ' 店{key}.
        Server.Exec("INSERT INTO 客戶資料表 (編號, 店名, 簡稱, 送貨地址, 聯絡人, 電話, 統編, 付款方式) VALUES (@p0, @p1, @p2, N'台中市修理路5號', N'王先生', N'04-5555', N'11223344', @p3)",
                    "CU-" & key, "店" & key, "客" & key, "PAY" & key)
        ' Price 150 and cost 0; size 10x10 and material 鐵 appear on the printed order.
        Server.Exec("INSERT INTO 物料資料庫 (料號, 頁碼, 品名, 尺寸, 材質, 成本, 售價, 停用) VALUES (@p0, @p1, @p2, N'10x10', N'鐵', 0, 150, 0)", "M-" & key, page, "品" & key)
        ' One receipt of 10 into the warehouse with nothing issued, so 10 can be issued, under the
        ' session's company.
        Server.Exec("INSERT INTO 倉儲明細表 (資料流水號, 單據編號, 供應商編號, 料號, 金額, 匯率, 入庫, 出庫, 狀態, 入庫日期, 出庫日期, 倉儲作業, 公司編號, 倉名編號) VALUES (@p0, @p1, N'FI00000000', @p2, 100, 1, 10, 0, N'採購入庫', N'2026/01/01', N'', N'Y', @p3, @p4)",
                    "ST" & Interlocked.Increment(Serial).ToString("00000000"), "PO-" & key, "M-" & key, c, warehouse)
    End Sub

    Private Shared Function Screen() As 維修單申請
        Dim f = Open(Of 維修單申請)(Function(m) m.維修單申請_bt)
        ' Extra time after Open's own pause for the grids to fill.
        Pump(300)
        Return f
    End Function

    ''' <summary>Closes the screen; its handlers must have thrown nothing.</summary>
    Private Shared Sub Done(f As Form)
        Close(f)
        ' Checked after closing, so errors raised while the screen closes count too.
        Assert.Empty(Errors)
    End Sub

    ''' <summary>Clicks a grid cell as the user does (the grid raises CellClick).</summary>
    Private Shared Sub ClickCell(grid As DataGridView, column As String, value As String)
        Dim row = grid.Rows.Cast(Of DataGridViewRow)().First(Function(r) r.Cells(column).Value.ToString() = value)
        ' Column 0 and the row's index go to the protected OnCellClick through reflection, which
        ' raises CellClick.
        grid.GetType().GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(0, row.Index)})
    End Sub

    Private Shared Function Has(grid As DataGridView, column As String, value As String) As Boolean
        ' Compares each row's cell text, so every row needs a value in the column.
        Return grid.Rows.Cast(Of DataGridViewRow)().Any(Function(r) r.Cells(column).Value.ToString() = value)
    End Function

    ''' <summary>Chooses the customer, picks material M-{key} from the stock list and adds qty of it to the order.</summary>
    Private Shared Sub AddLine(f As 維修單申請, key As String, customer As String, qty As Integer)
        Run(Sub()
                ' The customer is reselected only when another name shows, so a second line for
                ' the same customer keeps the current selection.
                If f.客戶_cb.Text <> customer Then f.客戶_cb.SelectedIndex = f.客戶_cb.Items.IndexOf(customer)
                ' Typing the item name narrows the stock list so M-{key} is listed for the click.
                f.物料關鍵字_tb.Text = "品" & key
                ClickCell(f.庫存_dgv, "料號", "M-" & key)
                f.申請數_nud.Value = qty
                f.新增物料到維修單_bt.PerformClick()
            End Sub)
    End Sub

    ''' <summary>An order line of customer CU-{key} put in directly: serial (below the program's WD serials), order, material, 出庫日期.</summary>
    Private Shared Sub OrderLine(serial As String, order As String, key As String, issued As String)
        ' The line issues 1 of the item (出庫 1, 狀態 維修出庫); issued goes to 出庫日期, an empty value
        ' meaning not yet issued.
        Server.Exec("INSERT INTO 倉儲明細表 (資料流水號, 單據編號, 供應商編號, 料號, 金額, 匯率, 入庫, 出庫, 狀態, 採購下單, 入庫日期, 出庫日期, 倉儲作業, 客戶編號, 公司編號, 倉名編號, 交期) VALUES (@p0, @p1, N'FI00000000', @p2, 100, 1, 0, 1, N'維修出庫', N'2026/02/01', N'', @p3, N'', @p4, @p5, N'N01', N'2026/02/10')",
                    serial, order, "M-" & key, issued, "CU-" & key, Company())
    End Sub

    ''' <summary>Acts on dialog T as soon as the program shows it (modally: from a timer on the UI thread).</summary>
    Private Shared Sub WhenShown(Of T As Form)(act As Action(Of T))
        Run(Sub()
                ' Created inside Run, so the timer belongs to the UI thread and ticks while the
                ' dialog's modal loop runs.
                Dim timer As New System.Windows.Forms.Timer With {.Interval = 50}
                AddHandler timer.Tick, Sub()
                                           Dim d = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible)
                                           If d Is Nothing Then Return
                                           ' Disposed at the first match, so act runs once.
                                           timer.Dispose()
                                           act(d)
                                       End Sub
                timer.Start()
            End Sub)
    End Sub

    Private Shared Function Count(sql As String, ParamArray values() As Object) As Integer
        ' sql is the text after FROM, e.g. "倉儲明細表 WHERE 單據編號 = @p0".
        Return CInt(Server.Scalar("SELECT COUNT(*) FROM " & sql, values))
    End Function

    Private Shared Function Items(grid As DataGridView, prefix As String) As String()
        ' An empty prefix keeps every 料號.
        Return grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells("料號").Value.ToString()).Where(Function(x) x.StartsWith(prefix)).ToArray()
    End Function

    ''' <summary>The workbook the Excel stand-in wrote last.</summary>
    Private Shared Function LastBook() As XLWorkbook
        ' Falls back to the temp folder when EXCEL_STANDIN_DIR is unset; Last throws when no
        ' workbook exists.
        Dim d = If(Environment.GetEnvironmentVariable("EXCEL_STANDIN_DIR"), Path.GetTempPath())
        Return New XLWorkbook(New DirectoryInfo(d).GetFiles("*.xlsx").OrderBy(Function(x) x.LastWriteTimeUtc).Last().FullName)
    End Function

    ''' <summary>A screen opens inside the main window; after it closes, another opens by its menu item and the program runs on.</summary>
    <Fact>
    Public Sub MainWindowPlaceOpensScreenInsideIt()
        ' Makes sure the session is logged in before the screen opens.
        Company()
        Dim f = Screen()
        Dim main As ZENLATO.ZENLATO = Nothing
        Run(Sub()
                main = f.MdiParent
                Assert.Same(main, Application.OpenForms.OfType(Of ZENLATO.ZENLATO)().First())
                ' While a screen is open inside the main window, the window's flow panel is
                ' hidden.
                Assert.False(main.流程空間_p.Visible)
            End Sub)
        Done(f)
        Run(Sub()
                ' Closing the screen shows the flow panel again.
                Assert.True(main.流程空間_p.Visible)
                main.系統通用變數管理_tsm.PerformClick()
            End Sub)
        Pump(300)
        ' Single requires exactly one open 系統通用變數管理.
        Done(Run(Function() Application.OpenForms.OfType(Of 系統通用變數管理)().Single()))
        Run(Sub() Assert.True(main.Visible AndAlso main.流程空間_p.Visible))
    End Sub

    <Fact>
    Public Sub RegularCustomerOrderGetsNumberAndLine()
        Rows("R1")
        Dim f = Screen()
        AddLine(f, "R1", "客R1", 2)
        Run(Sub()
                ' The first added line gives the order a number WD-<today>-nnn.
                Assert.Matches("^WD-" & Today.ToString("yyyyMMdd") & "-\d{3}$", f.單據編號_tb.Text)
                Assert.Equal("店R1", f.客戶公司_tb.Text)
                Assert.Equal("M-R1", f.明細_dgv.Rows.Cast(Of DataGridViewRow)().Single().Cells("料號").Value)
                ' The line is written as an issue (出庫 2, 狀態 維修出庫) for customer CU-R1.
                Assert.Equal(2, Server.Scalar("SELECT 出庫 FROM 倉儲明細表 WHERE 單據編號 = @p0 AND 狀態 = N'維修出庫' AND 客戶編號 = N'CU-R1'", f.單據編號_tb.Text))
                Assert.True(Has(f.彙總_dgv, "單據編號", f.單據編號_tb.Text))
            End Sub)
        Assert.Equal("資料新增完畢 。", LastMessage())
        Done(f)
    End Sub
    <Fact>
    Public Sub CustomerWithoutContactOrTaxIdLoads()
        Rows("N1")
        ' Contact and tax id are set NULL, and the contact box must load as empty.
        Server.Exec("UPDATE 客戶資料表 SET 聯絡人 = NULL, 統編 = NULL WHERE 編號 = N'CU-N1'")
        Dim f = Screen()
        Run(Sub()
                f.客戶_cb.SelectedIndex = f.客戶_cb.Items.IndexOf("客N1")
                Assert.Equal("店N1", f.客戶公司_tb.Text)
                Assert.Equal("", f.聯絡人_tb.Text)
            End Sub)
        Done(f)
    End Sub

    <Fact>
    Public Sub WalkInOrderGetsRetailRecord()
        Rows("W1")
        Dim f = Screen()
        Run(Sub()
                ' 零售客戶 is the walk-in entry; the typed name and phone go with the order.
                f.客戶_cb.SelectedIndex = f.客戶_cb.Items.IndexOf("零售客戶")
                f.客戶公司_tb.Text = "路人甲"
                f.電話_tb.Text = "0912-000000"
            End Sub)
        AddLine(f, "W1", "零售客戶", 1)
        Dim no = Run(Function() f.單據編號_tb.Text)
        ' The walk-in's name is stored in 零售客戶記錄表 under the order number, with a serial starting
        ' with B.
        Assert.Equal("路人甲", Server.Scalar("SELECT 客戶名稱 FROM 零售客戶記錄表 WHERE 出貨單號 = @p0 AND 零售流水號 LIKE N'B%'", no))
        ' Choosing the order again fills the customer from its retail record.
        Run(Sub()
                ' A fresh order clears the boxes before the order is chosen again from the list.
                f.開新維修單_bt.PerformClick()
                ClickCell(f.彙總_dgv, "單據編號", no)
                Assert.Equal("路人甲", f.客戶公司_tb.Text)
                Assert.Equal(1, f.明細_dgv.Rows.Count)
            End Sub)
        Done(f)
    End Sub

    <Fact>
    Public Sub StockListFollowsWarehousePageAndKeyword()
        Company()
        ' A second warehouse, N77, named 維修倉.
        Server.Exec("INSERT INTO 倉儲分區控制表 (倉級, 倉名編號, 倉名) VALUES (N'1', N'N77', N'維修倉')")
        Rows("F1", "F1")
        Rows("F2", "F2")
        ' F1 and F2 stock lies in N01 on pages F1 and F2; F3 shares page F1 but lies in N77.
        Rows("F3", "F1", "N77")
        Dim f = Screen()
        Run(Sub()
                ' By default only N01 stock is listed, so M-F3 is absent.
                Assert.Equal({"M-F1", "M-F2"}, Items(f.庫存_dgv, "M-F"))
                f.指定倉處_cb.SelectedIndex = f.指定倉處_cb.Items.IndexOf("維修倉")
                ' Choosing the warehouse by name fills its number.
                Assert.Equal("N77", f.倉庫編號_tb.Text)
                Assert.Equal({"M-F3"}, Items(f.庫存_dgv, "M-F"))
                f.指定倉處_cb.SelectedIndex = f.指定倉處_cb.Items.IndexOf("總倉")
                ' Back in 總倉, page F2 leaves only M-F2.
                f.頁碼_cb.SelectedIndex = f.頁碼_cb.Items.IndexOf("F2")
                Assert.Equal({"M-F2"}, Items(f.庫存_dgv, "M-F"))
                ' SelectedIndex -1 clears the page filter so the keyword alone narrows the list.
                f.頁碼_cb.SelectedIndex = -1
                f.物料關鍵字_tb.Text = "品F1"
                Assert.Equal({"M-F1"}, Items(f.庫存_dgv, "M-F"))
            End Sub)
        Done(f)
    End Sub

    <Fact>
    Public Sub SaveWritesEditedRemarkAndDueDate()
        Rows("S1")
        Dim f = Screen()
        AddLine(f, "S1", "客S1", 1)
        Run(Sub()
                f.客戶交期_dtp.Value = New Date(2026, 3, 4)
                ' The remark is edited in the grid and the due date in the picker; the save writes
                ' both to the line, the date as 2026/03/04.
                f.明細_dgv.Rows(0).Cells("備註").Value = "換零件"
                f.修改存檔_bt.PerformClick()
            End Sub)
        Assert.Equal("資料修改，存檔完畢 。", LastMessage())
        Assert.Equal(1, Count("倉儲明細表 WHERE 料號 = N'M-S1' AND 狀態 = N'維修出庫' AND 備註 = N'換零件' AND 交期 = N'2026/03/04'"))
        Done(f)
    End Sub

    <Fact>
    Public Sub DeleteRemovesSelectedLineAndWithTheLastTheRetailRecord()
        Rows("D1")
        Rows("D2")
        Dim f = Screen()
        Run(Sub() f.客戶_cb.SelectedIndex = f.客戶_cb.Items.IndexOf("零售客戶"))
        ' Two lines on one walk-in order, which has one retail record.
        AddLine(f, "D1", "零售客戶", 1)
        AddLine(f, "D2", "零售客戶", 1)
        Dim no = Run(Function() f.單據編號_tb.Text)
        Run(Sub()
                ClickCell(f.明細_dgv, "料號", "M-D1")
                f.刪除採購單中選中的物料_bt.PerformClick()
                ' The deleted line leaves the grid at once.
                Assert.Equal({"M-D2"}, Items(f.明細_dgv, ""))
            End Sub)
        Assert.Equal("確定要刪除該筆資料?", LastMessage())
        ' With a line left, the retail record stays.
        Assert.Equal(1, Count("零售客戶記錄表 WHERE 出貨單號 = @p0", no))
        Run(Sub()
                ClickCell(f.明細_dgv, "料號", "M-D2")
                f.刪除採購單中選中的物料_bt.PerformClick()
            End Sub)
        ' Deleting the last line removes both its row and the order's retail record.
        Assert.Equal(0, Count("倉儲明細表 WHERE 單據編號 = @p0", no))
        Assert.Equal(0, Count("零售客戶記錄表 WHERE 出貨單號 = @p0", no))
        Done(f)
    End Sub

    <Fact>
    Public Sub DeleteRefusesNoSelectionAndIssuedLine()
        Rows("X1")
        ' One line of WD-X1 not issued, one issued on 2026/02/05.
        OrderLine("SX00000001", "WD-X1", "X1", "")
        OrderLine("SX00000002", "WD-X1", "X1", "2026/02/05")
        Dim f = Screen()
        Run(Sub()
                ' Nothing is selected yet, so the delete asks for a selection.
                f.刪除採購單中選中的物料_bt.PerformClick()
                Assert.Equal("沒有選擇要刪除的料號 。", LastMessage())
                ClickCell(f.彙總_dgv, "單據編號", "WD-X1")
                ClickCell(f.明細_dgv, "資料流水號", "SX00000002")
                f.刪除採購單中選中的物料_bt.PerformClick()
            End Sub)
        Assert.Equal("已入庫的資料不可刪除 。", LastMessage())
        ' Both lines are still in the table.
        Assert.Equal(2, Count("倉儲明細表 WHERE 單據編號 = N'WD-X1'"))
        Done(f)
    End Sub

    <Fact>
    Public Sub RefreshReloadsCustomersOrdersAndStock()
        Company()
        Dim f = Screen()
        ' Rows added after the screen loaded, so its lists lack them until the refresh.
        Rows("U1")
        OrderLine("SU00000001", "WD-U1", "U1", "")
        Run(Sub()
                Assert.False(f.客戶_cb.Items.Contains("客U1"))
                f.重新整理_bt.PerformClick()
                Assert.True(f.客戶_cb.Items.Contains("客U1"))
                Assert.True(Has(f.彙總_dgv, "單據編號", "WD-U1"))
                Assert.True(Has(f.庫存_dgv, "料號", "M-U1"))
            End Sub)
        Done(f)
    End Sub

    <Fact>
    Public Sub IssuedOrdersListApartAndReadOnly()
        Rows("I1")
        ' An issued line, so its order appears only under 已出庫的維修單_rb.
        OrderLine("SI00000001", "WD-I1", "I1", "2026/02/02")
        Dim f = Screen()
        Run(Sub()
                Assert.False(Has(f.彙總_dgv, "單據編號", "WD-I1"))
                f.已出庫的維修單_rb.PerformClick()
                Assert.True(Has(f.彙總_dgv, "單據編號", "WD-I1"))
                ' In the issued list the add, save and delete buttons are disabled; switching back
                ' enables them.
                Assert.False(f.新增物料到維修單_bt.Enabled OrElse f.修改存檔_bt.Enabled OrElse f.刪除採購單中選中的物料_bt.Enabled)
                f.未出庫的維修單_rb.PerformClick()
                Assert.False(Has(f.彙總_dgv, "單據編號", "WD-I1"))
                Assert.True(f.新增物料到維修單_bt.Enabled AndAlso f.修改存檔_bt.Enabled AndAlso f.刪除採購單中選中的物料_bt.Enabled)
            End Sub)
        Done(f)
    End Sub

    <Fact>
    Public Sub PrintRepairOrderWritesWorkbook()
        Rows("P1")
        Dim f = Screen()
        AddLine(f, "P1", "客P1", 3)
        Dim no = Run(Function() f.單據編號_tb.Text)
        Run(Sub()
                ' The order is cleared and chosen again from the list before printing.
                f.開新維修單_bt.PerformClick()
                ClickCell(f.彙總_dgv, "單據編號", no)
                f.列印維修單_bt.PerformClick()
            End Sub)
        Assert.Equal("列印完成。", LastMessage())
        Using b = LastBook()
            Dim s = b.Worksheet(1)
            ' A3 title, B4 store, F4 order number; the line is row 9 (number 1, name, size,
            ' material, quantity 3) and A10 marks the end.
            Assert.Equal({"維修單", "店P1", no, "1", "品P1", "10x10", "鐵", "3", "(以下空白)"},
                         {"A3", "B4", "F4", "A9", "B9", "C9", "D9", "E9", "A10"}.Select(Function(a) s.Cell(a).GetString()).ToArray())
        End Using
        ' Printing clears the choice: a second print asks for an order.
        Run(Sub() f.列印維修單_bt.PerformClick())
        Assert.Equal("請選擇維修單。", LastMessage())
        Done(f)
    End Sub

    <Fact>
    Public Sub PrintLabelsWritesSheetPerItemAndLabelPerPiece()
        Rows("L1")
        Dim f = Screen()
        ' Before any order exists, printing labels is refused.
        Run(Sub() f.列印產品標籤_bt.PerformClick())
        Assert.Equal("沒有選擇要列印的單號 。", LastMessage())
        AddLine(f, "L1", "客L1", 2)
        Dim no = Run(Function() f.單據編號_tb.Text)
        Dim reachable As Boolean
        WhenShown(Of 列印_產品標籤介面)(Sub(d)
                                      ' Records whether the print button lies inside the dialog's
                                      ' client area, where a user can click it.
                                      reachable = d.ClientRectangle.Contains(d.Button11.Bounds)
                                      d.Button11.PerformClick()
                                  End Sub)
        ' The handler was set up before this click, since the dialog blocks it.
        Run(Sub() f.列印產品標籤_bt.PerformClick())
        Assert.True(reachable)
        Assert.Equal("列印完成。", LastMessage())
        Using b = LastBook()
            Dim s = b.Worksheets.Single()
            Assert.Equal("M-L1", s.Name)
            ' Quantity 2 gives two labels: the order number shows at B3 and again at B11, and B19,
            ' where a third would go, is empty.
            Assert.Equal({"維修申請單-出庫", no, "M-L1", "2", "品L1", no, ""},
                         {"A2", "B3", "B4", "C4", "B6", "B11", "B19"}.Select(Function(a) s.Cell(a).GetString()).ToArray())
            Assert.True(s.Cell("A1").IsMerged())
        End Using
        ' The dialog stays for the next print (closed, not disposed): one label per item, after the two per piece above, is laid out on rows 1-7.
        WhenShown(Of 列印_產品標籤介面)(Sub(d)
                                      ' Unchecking CheckBox1 prints one label per item instead of
                                      ' one per piece.
                                      d.CheckBox1.Checked = False
                                      d.Button11.PerformClick()
                                  End Sub)
        Run(Sub() f.列印產品標籤_bt.PerformClick())
        Using b = LastBook()
            Dim s = b.Worksheets.Single()
            ' B11 is now empty, as the single label ends before it.
            Assert.Equal({"M-L1", "品L1", ""}, {"B4", "B6", "B11"}.Select(Function(a) s.Cell(a).GetString()).ToArray())
            Assert.True(s.Cell("A1").IsMerged() AndAlso s.Cell("A2").IsMerged() AndAlso Not s.Cell("A17").IsMerged())
        End Using
        ' A second line of the same item: its sheet keeps Excel's default name, as two sheets can't share one.
        AddLine(f, "L1", "客L1", 1)
        WhenShown(Of 列印_產品標籤介面)(Sub(d) d.Button11.PerformClick())
        Run(Sub() f.列印產品標籤_bt.PerformClick())
        Assert.Equal("列印完成。", LastMessage())
        Using b = LastBook()
            ' The two lines of M-L1 give two sheets, one of them named M-L1.
            Assert.Equal(2, b.Worksheets.Count)
            Assert.Contains(b.Worksheets, Function(s) s.Name = "M-L1")
        End Using
        ' Mono's finalizer of an undisposed dialog crashes the test run at its end, so it is disposed here.
        Run(Sub() My.MyProject.Forms.列印_產品標籤介面.Dispose())
        Done(f)
    End Sub

    <Fact>
    Public Sub ButtonsShowTheirTooltipOnHover()
        Company()
        Dim f = Screen()
        For Each b In {f.修改存檔_bt, f.列印產品標籤_bt, f.列印維修單_bt, f.刪除採購單中選中的物料_bt, f.新增物料到維修單_bt, f.重新整理_bt, f.開新維修單_bt}
            ' Each button must show a tip on hover, and its tip text is the button's own text.
            Assert.True(TipShows(f.ToolTip1, b), b.Name)
            Assert.Equal(b.Text, Run(Function() f.ToolTip1.GetToolTip(b)))
        Next
        Done(f)
    End Sub

    <Fact>
    Public Sub AddAsksForMaterialCustomerQuantityAndCapsAtStock()
        Rows("C1")
        Dim f = Screen()
        Run(Sub()
                ' The checks run in order: material, then customer, then quantity; each step
                ' supplies the input the previous message asked for.
                f.新增物料到維修單_bt.PerformClick()
                Assert.Equal("料號沒有選擇", LastMessage())
                ClickCell(f.庫存_dgv, "料號", "M-C1")
                f.新增物料到維修單_bt.PerformClick()
                Assert.Equal("客戶沒有選擇", LastMessage())
                f.客戶_cb.SelectedIndex = f.客戶_cb.Items.IndexOf("客C1")
                f.新增物料到維修單_bt.PerformClick()
                Assert.Equal("數量不可為零", LastMessage())
                ' 11 is above the 10 in stock, so the value is refused at once and reset to 0.
                f.申請數_nud.Value = 11
                Assert.Equal("可申請數只剩下 10 ，不可大於可申請數。", LastMessage())
                Assert.Equal(0D, f.申請數_nud.Value)
            End Sub)
        ' A stock shown with a thousands separator caps at its whole figure.
        Server.Exec("UPDATE 倉儲明細表 SET 入庫 = 1200 WHERE 料號 = N'M-C1'")
        Run(Sub()
                f.重新整理_bt.PerformClick()
                ClickCell(f.庫存_dgv, "料號", "M-C1")
                ' With 1200 in stock the box shows 1,200.
                Assert.Equal("1,200", f.可出庫_tb.Text)
                f.申請數_nud.Value = 50
                ' 50 is below the 1200 in stock and is kept.
                Assert.Equal(50D, f.申請數_nud.Value)
            End Sub)
        ' None of the attempts added a line.
        Assert.Equal(0, Count("倉儲明細表 WHERE 料號 = N'M-C1' AND 狀態 = N'維修出庫'"))
        Done(f)
    End Sub
End Class

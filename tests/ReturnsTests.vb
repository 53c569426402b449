' Returns (採購退賀清單 for purchase returns, 銷售退貨清單 for sales returns) and the shipping-order print
' 列印_出貨單, driven from the main window (or, for 列印_出貨單, opened as its caller does) on rows in 倉儲明細表.
Imports System.IO
Imports System.Reflection
Imports ClosedXML.Excel

Public Class ReturnsTests
    ''' <summary>Logs in unless the main window is up: the rows take the company (全域變數.公司編號) it chose.</summary>
    Private Shared Sub SignIn()
        ' When the main window is already visible, the earlier login is reused. Otherwise
        ' Program.Login must return a window. On failure, the collected Messages are joined with "
        ' | " so the assertion shows what the login screens said.
        If Not Run(Function() My.MyProject.Forms.ZENLATO.Visible) Then Assert.True(Program.Login() IsNot Nothing, String.Join(" | ", Messages))
    End Sub

    Private Shared Sub Part(no As String, name As String)
        ' Only the number and name vary. Cost is 0 and 售價 is 120 for every part, which is what the
        ' shipping total at (23, 9) is built from.
        Server.Exec("INSERT INTO 物料資料庫 (料號, 頁碼, 品名, 尺寸, 材質, 成本, 售價) VALUES (@p0, N'P9', @p1, N'10mm', N'鋼', 0, 120)", no, name)
    End Sub

    ''' <summary>A line of 倉儲明細表: 入庫 &lt; 0 on 採購入庫 is a purchase return, 出庫 &lt; 0 on 銷售出庫 a sales return.</summary>
    Private Shared Sub Line(id As String, doc As String, part As String, inQty As Integer, outQty As Integer, state As String, supplier As String, customer As String)
        ' Every row gets 金額 2.5, 匯率 30, 售價 120, warehouse N01 and order OR-1. The company comes
        ' from 全域變數.公司編號, so call this after SignIn. The sign of inQty or outQty picks return
        ' versus normal movement.
        Server.Exec("INSERT INTO 倉儲明細表 (資料流水號, 單據編號, 供應商編號, 料號, 金額, 匯率, 入庫, 出庫, 狀態, 採購下單, 交期, 備註, 客戶編號, 售價, 公司編號, 倉名編號, 業務比例, 司機比例, 訂單流水號) " &
                    "VALUES (@p0, @p1, @p2, @p3, 2.5, 30, @p4, @p5, @p6, N'2026/01/05', N'2026/01/10', N'備註', @p7, 120, @p8, N'N01', 0, 0, N'OR-1')",
                    id, doc, supplier, part, inQty, outQty, state, customer, 全域變數.公司編號)
    End Sub

    Private Shared Sub Customer(no As String, name As String, payment As String)
        ' 簡稱 reuses the customer number (@p0). The contact 陳先生 and the 付款方式 code are what the
        ' forms read back.
        Server.Exec("INSERT INTO 客戶資料表 (編號, 店名, 簡稱, 聯絡人, 手機, 電話, 傳真, 統編, 店面地址郵遞區號, 店面地址, 送貨地址, 付款方式) " &
                    "VALUES (@p0, @p1, @p0, N'陳先生', N'0911', N'02-5', N'02-6', N'22222222', N'100', N'台北', N'新北', @p2)", no, name, payment)
    End Sub

    Private Shared Sub Retail(no As String, name As String, doc As String)
        ' Walk-in details are keyed by 出貨單號 and company, not by customer number. The lines of such
        ' a document carry customer CI00000000, and this row supplies the name, phone 03-1 and
        ' delivery address 新竹送 the screens show.
        Server.Exec("INSERT INTO 零售客戶記錄表 (零售流水號, 客戶名稱, 統一編號, 郵遞區號, 店面地址, 送貨地址, 手機, 電話, 傳真, 出貨單號, 公司編號) " &
                    "VALUES (@p0, @p1, N'', N'300', N'新竹', N'新竹送', N'0922', N'03-1', N'', @p2, @p3)", no, name, doc, 全域變數.公司編號)
    End Sub

    ''' <summary>Clicks a grid's row as the user does (the grid's CellClick).</summary>
    Private Shared Sub ClickRow(g As DataGridView, column As String, key As String)
        ' First throws when no row carries the key, so a document missing from the list fails the
        ' test here.
        Dim r = g.Rows.Cast(Of DataGridViewRow)().First(Function(x) CStr(x.Cells(column).Value) = key)
        ' OnCellClick is protected, so it is reached through reflection to run the form's
        ' CellClick handler. The column is always 0, and CurrentCell is left unchanged.
        GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(g, {New DataGridViewCellEventArgs(0, r.Index)})
    End Sub

    ''' <summary>Clicks 執行列印 on the modal label dialog once it shows (call inside Run, before the click that opens it).</summary>
    Private Shared Sub PrintLabelsWhenShown()
        ' A Windows Forms timer ticks on the UI message loop, so it keeps firing inside the modal
        ' dialog's own loop. That is why it must be started before the click, because ShowDialog
        ' blocks until the dialog closes.
        Dim t As New System.Windows.Forms.Timer() With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim d = Application.OpenForms.OfType(Of 列印_產品標籤介面)().FirstOrDefault()
                               ' Keep polling until the dialog exists and is shown. Stopping the
                               ' timer before the click keeps a later tick from pressing the
                               ' button a second time while printing runs.
                               If d Is Nothing OrElse Not d.Visible Then Return
                               t.Stop()
                               d.Button11.PerformClick()
                           End Sub
        t.Start()
    End Sub

    ''' <summary>The newest workbook the Excel stand-in wrote.</summary>
    Private Shared Function Newest() As XLWorkbook
        ' Newest write time wins. Ties go to the longer name, then to the larger name, so
        ' "b10.xlsx" beats "b9.xlsx" written in the same instant. Last throws when the folder
        ' holds no .xlsx file.
        Dim f = New DirectoryInfo(Environment.GetEnvironmentVariable("EXCEL_STANDIN_DIR")).GetFiles("*.xlsx").
            OrderBy(Function(x) x.LastWriteTimeUtc).ThenBy(Function(x) x.Name.Length).ThenBy(Function(x) x.Name).Last()
        Return New XLWorkbook(f.FullName)
    End Function

    <Fact>
    Public Sub PurchaseReturnShowsLinesAndSupplierAndPrintsSlip()
        SignIn()
        ' The supplier's 付款方式 is the code PM-RT1. This row lets the form show its text 月結30天.
        Server.Exec("INSERT INTO MJ付款方式 (編號, 付款方式) VALUES (N'PM-RT1', N'月結30天')")
        Server.Exec("INSERT INTO 供應商資料表 (編號, 名稱, 簡稱, 公司電話1, 公司電話2, 傳真1, 地址1, 郵遞區號1, 地址2, 郵遞區號2, 統一編號, 付款方式, 停用) " &
                    "VALUES (N'FR-RT1', N'退貨供應商', N'退商', N'02-1', N'02-2', N'02-3', N'台北', N'100', N'新北', N'220', N'11111111', N'PM-RT1', 0)")
        Part("KT-P1", "軸承") : Part("KT-P2", "齒輪")
        ' PRT-DOC1 has two negative 入庫 lines, so it is a purchase return. PO-DOC1 is an ordinary
        ' receipt of +5 and must stay off the return list.
        Line("PRT-1", "PRT-DOC1", "KT-P1", -4, 0, "採購入庫", "FR-RT1", "")
        Line("PRT-2", "PRT-DOC1", "KT-P2", -1, 0, "採購入庫", "FR-RT1", "")
        Line("PRT-3", "PO-DOC1", "KT-P1", 5, 0, "採購入庫", "FR-RT1", "")
        Dim f = Open(Of 採購退賀清單)(Function(m) m.採購退貨清單_bt)
        Pump(500)
        Run(Sub()
                Dim docs = f.彙總_dgv.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("單據編號").Value)).ToList()
                Assert.Contains("PRT-DOC1", docs)
                Assert.DoesNotContain("PO-DOC1", docs)
                ClickRow(f.彙總_dgv, "單據編號", "PRT-DOC1")
                Assert.Equal("退貨供應商", f.供應商_tb.Text)
                Assert.Equal("月結30天", f.付款方式_tb.Text)
                ' The two rows are KT-P1 at -4 and KT-P2 at -1. The +5 receipt of the same part on
                ' another document is not pulled in.
                Assert.Equal(2, f.明細_dgv.Rows.Count)
                f.列印退貨單_bt.PerformClick()
            End Sub)
        Assert.Equal("列印完成。", LastMessage())
        Dim s = Newest().Worksheet(1)
        Assert.Equal("PRT-DOC1", s.Cell(4, 3).GetString())
        Assert.Equal("退貨供應商", s.Cell(7, 2).GetString())
        ' Items start at row 12 with signed quantities. With two items on rows 12–13, the total in
        ' row 14 sums I12:I13.
        Assert.Equal("KT-P1", s.Cell(12, 2).GetString())
        Assert.Equal(-4, s.Cell(12, 6).GetDouble())
        Assert.Equal("F12*G12*H12", s.Cell(12, 9).FormulaA1)
        Assert.Equal("SUM(I12:I13)", s.Cell(14, 9).FormulaA1)
        Assert.Empty(Errors)
        Close(f)
    End Sub

    <Fact>
    Public Sub PurchaseReturnPrintsLabels()
        SignIn()
        Part("KT-P3", "墊片")
        Line("PRT-4", "PRT-DOC2", "KT-P3", -3, 0, "採購入庫", "FI00000000", "")
        Dim f = Open(Of 採購退賀清單)(Function(m) m.採購退貨清單_bt)
        Pump(500)
        ' With no document picked, label printing stops at a message and opens no dialog.
        Run(Sub() f.列印產品標籤_bt.PerformClick())
        Assert.Equal("沒有選擇要列印的單號 。", LastMessage())
        Run(Sub()
                ClickRow(f.彙總_dgv, "單據編號", "PRT-DOC2")
                PrintLabelsWhenShown()
                f.列印產品標籤_bt.PerformClick()
            End Sub)
        ' Each part gets its own sheet, named after the part number.
        Dim s = Newest().Worksheet("KT-P3")
        Assert.Equal("採購退貨單-退庫", s.Cell(2, 1).GetString())
        Assert.Equal("PRT-DOC2", s.Cell(3, 2).GetString())
        ' The label shows the quantity without its sign: 入庫 -3 appears as "3".
        Assert.Equal("3", s.Cell(4, 3).GetString())
        ' For a quantity of 3, row 17 holds content while row 25 stays empty. For a quantity of 2
        ' in SalesReturnPrintsLabels, row 17 is empty too.
        Assert.False(s.Cell(17, 1).IsEmpty())
        Assert.True(s.Cell(25, 1).IsEmpty())
        Assert.Empty(Errors)
        Close(f)
    End Sub

    <Fact>
    Public Sub SalesReturnsOfRegularAndWalkInCustomersShowAndPrint()
        SignIn()
        Server.Exec("INSERT INTO MJ付款方式 (編號, 付款方式) VALUES (N'PM-RT2', N'現金')")
        Customer("CU-RT1", "退貨客戶行", "PM-RT2")
        Part("KT-S1", "螺帽")
        ' One return belongs to a regular customer (CU-RT1). The other belongs to a walk-in
        ' (CI00000000), whose details come from the 零售客戶記錄表 row for SRT-DOC2.
        Line("SRT-1", "SRT-DOC1", "KT-S1", 0, -2, "銷售出庫", "FI00000000", "CU-RT1")
        Line("SRT-2", "SRT-DOC2", "KT-S1", 0, -1, "銷售出庫", "FI00000000", "CI00000000")
        Retail("B80000001", "王小明", "SRT-DOC2")
        Dim f = Open(Of 銷售退貨清單)(Function(m) m.銷售退貨清單_bt)
        Pump(300)
        ' Printing before any document is clicked only raises the selection message.
        Run(Sub() f.列印退貨單_bt.PerformClick())
        Assert.Equal("請選擇維修單。", LastMessage())
        Run(Sub()
                ClickRow(f.彙總_dgv, "單據編號", "SRT-DOC2")
                Assert.Equal("王小明", f.客戶公司_tb.Text)
                Assert.Equal("新竹送", f.送貨地址_tb.Text)
                ' Clicking a regular customer's document replaces the walk-in details shown a
                ' moment before.
                ClickRow(f.彙總_dgv, "單據編號", "SRT-DOC1")
                Assert.Equal("退貨客戶行", f.客戶公司_tb.Text)
                Assert.Equal("現金", f.付款方式_tb.Text)
                Assert.Equal(1, f.明細_dgv.Rows.Count)
                f.列印退貨單_bt.PerformClick()
            End Sub)
        Assert.Equal("列印完成。", LastMessage())
        Dim s = Newest().Worksheet(1)
        Assert.Equal("退貨客戶行", s.Cell(4, 2).GetString())
        Assert.Equal("SRT-DOC1", s.Cell(4, 6).GetString())
        Assert.Equal("螺帽", s.Cell(9, 2).GetString())
        Assert.Equal(-2, s.Cell(9, 5).GetDouble())
        ' The single item occupies row 9, so the blank-below marker lands in the next row.
        Assert.Equal("(以下空白)", s.Cell(10, 1).GetString())
        Assert.Empty(Errors)
        Close(f)
        ' After the return list closes, the main window's 流程空間_p panel is visible.
        Assert.True(Run(Function() My.MyProject.Forms.ZENLATO.流程空間_p.Visible))
    End Sub

    <Fact>
    Public Sub SalesReturnPrintsLabels()
        ' This test does not sign in, and the form is opened before its rows exist. The
        ' context-menu refresh at 159 is what brings SRT-DOC3 into the list.
        Dim f = Open(Of 銷售退貨清單)(Function(m) m.銷售退貨清單_bt)
        Part("KT-S2", "華司")
        Line("SRT-3", "SRT-DOC3", "KT-S2", 0, -2, "銷售出庫", "FI00000000", "CI00000000")
        Run(Sub()
                f.ContextMenuStrip.Items("重新整理ToolStripMenuItem").PerformClick()
                ClickRow(f.彙總_dgv, "單據編號", "SRT-DOC3")
                PrintLabelsWhenShown()
                f.列印產品標籤_bt.PerformClick()
            End Sub)
        Dim s = Newest().Worksheet("KT-S2")
        Assert.Equal("銷售退貨單-退庫", s.Cell(2, 1).GetString())
        Assert.Equal("2", s.Cell(4, 3).GetString())
        Assert.True(s.Cell(17, 1).IsEmpty())
        Assert.Empty(Errors)
        Close(f)
    End Sub

    ''' <summary>Opens 列印_出貨單 as its caller (出貨單申請) does: document number in 列印用SQL, then Show.</summary>
    Private Shared Function OpenShippingPrint(doc As String) As 列印_出貨單
        Dim f = Run(Function()
                        全域變數.列印用SQL = doc
                        ' This is the VB default instance. After printing disposes it (211), the
                        ' next access through My.MyProject.Forms creates a fresh one.
                        My.MyProject.Forms.列印_出貨單.Show()
                        Return My.MyProject.Forms.列印_出貨單
                    End Function)
        Pump(500)
        Return f
    End Function

    <Fact>
    Public Sub ShippingOrderLoadsSavesLayoutAndPrints()
        SignIn()
        ' PM-X has no MJ付款方式 row in this test.
        Customer("CU-SH1", "出貨客戶", "PM-X")
        Part("KH-P1", "法蘭") : Part("KH-P2", "墊圈")
        Line("SH-1", "SH-DOC1", "KH-P1", 0, 5, "銷售出庫", "FI00000000", "CU-SH1")
        Line("SH-2", "SH-DOC1", "KH-P2", 0, 3, "銷售出庫", "FI00000000", "CU-SH1")
        Dim f = OpenShippingPrint("SH-DOC1")
        Run(Sub()
                Assert.Equal(2, f.出貨明細_dgv.Rows.Count)
                Assert.Equal("出貨客戶", f.客戶公司_tb.Text)
                Assert.Equal("陳先生", f.客戶聯絡人_tb.Text)
                Assert.Equal(16.5D, f.N2_nud.Value)
                ' 設定存檔_bt writes A_nud into column A of 出貨單套表欄位設定, which is read back at 200.
                f.A_nud.Value = 9
                f.設定存檔_bt.PerformClick()
            End Sub)
        Assert.Equal("修改完成。", LastMessage())
        Assert.Equal(9.0, CDbl(Server.Scalar("SELECT A FROM 出貨單套表欄位設定")))
        Run(Sub() f.列印_bt.PerformClick())
        Assert.Equal("列印完成。", LastMessage())
        Dim s = Newest().Worksheet(1)
        Assert.Equal("出貨客戶", s.Cell(5, 3).GetString())
        Assert.Equal("SH-DOC1", s.Cell(5, 9).GetString())
        Assert.Equal("1", s.Cell(12, 1).GetString())
        Assert.Equal("法蘭", s.Cell(12, 3).GetString())
        Assert.Equal("E12 * G12", s.Cell(12, 9).FormulaA1)
        ' The total is 5 + 3 = 8 units at 售價 120 each, which gives 960.
        Assert.Equal("960", s.Cell(23, 9).GetString())
        ' Two items fill rows 12–13, so the full-width marker goes in row 14, column B.
        Assert.Equal("（以下空白）", s.Cell(14, 2).GetString())
        ' Printing also closes and disposes the form.
        Assert.True(Run(Function() f.IsDisposed))
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub WalkInShippingOrderOfThreePagesPrintsEveryItemOnce()
        SignIn()
        Part("KH-P3", "鉚釘")
        ' There are 21 lines of one unit each, at 10 items per page, so ceiling(21 / 10) = 3 pages
        ' (checked at 227).
        For i = 1 To 21
            Line("SH-W" & i, "SH-DOC2", "KH-P3", 0, 1, "銷售出庫", "FI00000000", "CI00000000")
        Next
        Retail("B80000002", "林小姐", "SH-DOC2")
        Dim f = OpenShippingPrint("SH-DOC2")
        Run(Sub()
                Assert.Equal("林小姐", f.客戶聯絡人_tb.Text)
                Assert.Equal("03-1", f.電話_tb.Text)
                Assert.Equal("3", f.幾頁_tb.Text)
                f.列印_bt.PerformClick()
            End Sub)
        Dim s = Newest().Worksheet(1)
        ' Page 1 holds items 1–10 in rows 12–21, and row 22 gets no marker. Each later page is
        ' offset by 27 rows: items 11–20 are in rows 39–48, item 21 is in row 66, and the marker
        ' is in row 67.
        Assert.Equal("10", s.Cell(21, 1).GetString())
        Assert.True(s.Cell(22, 2).IsEmpty())
        Assert.Equal("11", s.Cell(12 + 27, 1).GetString())
        Assert.Equal("20", s.Cell(21 + 27, 1).GetString())
        Assert.Equal("21", s.Cell(12 + 54, 1).GetString())
        Assert.Equal("（以下空白）", s.Cell(13 + 54, 2).GetString())
        Assert.Empty(Errors)
    End Sub
End Class

' 零售客戶記錄表, 倉儲分區控制表 and 營運成本收支_決算表 from the main window.
Public Class MiscScreensTests
    Implements IDisposable
    ''' <summary>
    ''' Set by the first OpenStatement so the accounts and the year 2019 are inserted once per test
    ''' run; it is Shared because xUnit builds a new instance of the class for every test.
    ''' </summary>
    Private Shared chart As Boolean

    Public Sub New()
        ' Runs before every test, since xUnit constructs the class once per test method.
        Server.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' OpenZones(True) leaves the session on the account wdm; the name, not the account, is
        ' compared, and Login() logs in again with admin and 1234.
        If 全域變數.gUserName = "王大明" Then Login() ' later tests work as the administrator
    End Sub

    ''' <summary>A user's click on a grid row whose column col holds value.</summary>
    Private Shared Sub ClickRow(g As DataGridView, col As String, value As String)
        ' First throws when no row holds the value, and every row's cell in col must hold a value
        ' for ToString to succeed.
        Dim r = g.Rows.Cast(Of DataGridViewRow)().First(Function(x) x.Cells(col).Value.ToString() = value)
        ' OnCellClick is protected, so it is reached by reflection; invoking it with column 0 and
        ' the row's index raises CellClick as a mouse click would, without the row needing to be
        ' on screen.
        GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(g, {New DataGridViewCellEventArgs(0, r.Index)})
    End Sub

    <Fact>
    Public Sub RetailRecordsListEditSaveRefresh()
        ' The row goes into the table before the screen opens, so it is in the list the screen
        ' loads.
        Server.Exec("INSERT INTO 零售客戶記錄表 (零售流水號, 客戶名稱, 電話, 送貨地址) VALUES (@p0, @p1, @p2, @p3)", "B90000001", "王小姐", "02-1111", "台中市一路1號")
        Dim f = Open(Of 零售客戶記錄表)(Function(m) m.零售客戶記錄表_bt)
        Run(Sub()
                ' Clicking the row fills the customer, address and phone boxes from it; the phone
                ' is then changed and saved.
                ClickRow(f.零售清單_tb, "零售流水號", "B90000001")
                Assert.Equal("王小姐", f.客戶_tb.Text)
                Assert.Equal("台中市一路1號", f.送貨地址_tb.Text)
                f.電話_tb.Text = "02-2222"
                f.修改存檔_bt.PerformClick()
            End Sub)
        Assert.Equal("資料存檔完畢 。", LastMessage())
        ' The database check proves the save reached the table, not just the text box.
        Assert.Equal("02-2222", Server.Scalar("SELECT 電話 FROM 零售客戶記錄表 WHERE 零售流水號 = @p0", "B90000001"))
        ' Inserted while the screen is open, so the list lacks it until reloaded.
        Server.Exec("INSERT INTO 零售客戶記錄表 (零售流水號, 客戶名稱) VALUES (@p0, @p1)", "B90000002", "李先生")
        ' The first item of the form's context menu reloads the list; the assertion on the next
        ' line depends on it.
        Run(Sub() f.ContextMenuStrip.Items(0).PerformClick())
        Run(Sub() Assert.Contains("B90000002", f.零售清單_tb.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells("零售流水號").Value.ToString())))
        Close(f)
    End Sub

    ''' <summary>Logs in as 王大明 (the one name the zone screen gives edit rights) or as the administrator, and opens the zones.</summary>
    Private Shared Function OpenZones(asWang As Boolean) As 倉儲分區控制表
        If asWang Then
            ' The account is added only when missing, so repeated calls in one run don't insert it
            ' twice.
            If CInt(Server.Scalar("SELECT COUNT(*) FROM 使用者權限管理表 WHERE 帳號 = @p0", "wdm")) = 0 Then
                ' Enumerable.Range(0, 權限數量 + 1) yields 0 through 權限數量, e.g. 0, 1, 2, 3 when 權限數量
                ' is 3, so this account holds one right more than the Range(0, 權限數量) accounts.
                AddUser("王大明", "wdm", "5678", Enumerable.Range(0, 權限數量 + 1).ToArray())
            End If
            Login("wdm", "5678")
        Else
            Login()
        End If
        Dim f = Open(Of 倉儲分區控制表)(Function(m) m.倉儲分區控制表_bt)
        ' Gives the screen time to fill its grid and boxes before the test reads them.
        Pump(200)
        Return f
    End Function

    <Fact>
    Public Sub ZoneEditRightsFollowUserName()
        Dim f = OpenZones(False)
        ' The administrator gets neither button, while the account wdm gets both below.
        Run(Sub() Assert.False(f.修改_bt.Enabled OrElse f.刪除_bt.Enabled))
        Close(f)
        f = OpenZones(True)
        Run(Sub() Assert.True(f.修改_bt.Enabled AndAlso f.刪除_bt.Enabled))
        Close(f)
    End Sub

    <Fact>
    Public Sub ZonesListedAndAddedWithNextNumber()
        ' Takes the highest 倉名編號 and parses all but its first character, e.g. "N05" gives 5, so
        ' the next zone is expected as "N06".
        Dim last = CInt(CStr(Server.Scalar("SELECT TOP 1 倉名編號 FROM 倉儲分區控制表 ORDER BY 倉名編號 DESC")).Substring(1))
        Dim f = OpenZones(False)
        Run(Sub()
                Assert.Contains("總倉", f.倉編清單_dgv.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells("倉名").Value.ToString()))
                f.倉級_cb.Text = "2"
                f.倉名_tb.Text = "測試倉"
                f.新增_bt.PerformClick()
            End Sub)
        Assert.Equal("新增完成。", LastMessage())
        ' ToString("00") pads to two digits: a last number of 5 gives "N06".
        Assert.Equal("N" & (last + 1).ToString("00"), Server.Scalar("SELECT 倉名編號 FROM 倉儲分區控制表 WHERE 倉名 = @p0", "測試倉"))
        Run(Sub()
                ' After the add the number box already offers the following number, last + 2, e.g.
                ' "N07".
                Assert.Equal("N" & (last + 2).ToString("00"), f.倉明編號_tb.Text)
                ' 總倉 is already listed (asserted above), so this add must be refused as a
                ' duplicate.
                f.倉名_tb.Text = "總倉"
                f.新增_bt.PerformClick()
            End Sub)
        Assert.Equal("資料重複。", LastMessage())
        ' The refused add left a single 總倉 row.
        Assert.Equal(1, CInt(Server.Scalar("SELECT COUNT(*) FROM 倉儲分區控制表 WHERE 倉名 = @p0", "總倉")))
        Close(f)
    End Sub

    <Fact>
    Public Sub ZoneAddWithoutLevelIsRefused()
        Dim f = OpenZones(False)
        Run(Sub()
                ' No level is chosen in 倉級_cb, which is what makes the form report missing data
                ' here.
                f.倉名_tb.Text = "無級倉"
                f.新增_bt.PerformClick()
            End Sub)
        Assert.Equal("資料不齊全。", LastMessage())
        Close(f)
    End Sub

    <Fact>
    Public Sub ZoneModified()
        ' Inserted before the screen opens so the list shows M01 for the click below.
        Server.Exec("INSERT INTO 倉儲分區控制表 (倉級, 倉名編號, 倉名) VALUES (@p0, @p1, @p2)", "2", "M01", "舊名倉")
        Dim f = OpenZones(True)
        Run(Sub()
                ' Clicking the row loads it into the edit boxes; the rename is then saved against
                ' code M01.
                ClickRow(f.倉編清單_dgv, "倉名編號", "M01")
                f.倉名_tb.Text = "新名倉"
                f.修改_bt.PerformClick()
            End Sub)
        Assert.Equal("修改完成。", LastMessage())
        Assert.Equal("新名倉", Server.Scalar("SELECT 倉名 FROM 倉儲分區控制表 WHERE 倉名編號 = @p0", "M01"))
        Close(f)
    End Sub

    <Fact>
    Public Sub ZoneDeleted()
        Server.Exec("INSERT INTO 倉儲分區控制表 (倉級, 倉名編號, 倉名) VALUES (@p0, @p1, @p2)", "3", "M02", "刪除倉")
        Dim f = OpenZones(True)
        Run(Sub()
                ' The delete acts on the clicked row, M02.
                ClickRow(f.倉編清單_dgv, "倉名編號", "M02")
                f.刪除_bt.PerformClick()
            End Sub)
        Assert.Equal("刪除完成。", LastMessage())
        Assert.Equal(0, CInt(Server.Scalar("SELECT COUNT(*) FROM 倉儲分區控制表 WHERE 倉名編號 = @p0", "M02")))
        Close(f)
    End Sub

    ''' <summary>A small chart of accounts (income 9101…, offset cost 9102…) and the year 2019; opens the statement.</summary>
    Private Shared Function OpenStatement() As 營運成本收支_決算表
        If Not chart Then
            chart = True
            ' Each array is 編號, 會計科目, 層級, 第一階, 第二階, 抵銷科目; codes nest by prefix (9101, 9101001,
            ' 9101001001) across levels 1 to 3, and only the expense branch has 抵銷科目 True.
            For Each s In {({"9101", "測試收入", "1", "測試收入", "", False}), ({"9101001", "銷貨", "2", "測試收入", "銷貨", False}), ({"9101001001", "門市", "3", "測試收入", "銷貨", False}),
                           ({"9102", "測試費用", "1", "測試費用", "", True}), ({"9102001", "雜費", "2", "測試費用", "雜費", True}), ({"9102001001", "文具", "3", "測試費用", "雜費", True})}
                ' Each array fills @p0 to @p5 through Exec's parameter list; 停用 0 and 顯示 1 are
                ' fixed in the SQL.
                Server.Exec("INSERT INTO 會計科目 (編號, 會計科目, 層級, 第一階, 第二階, 抵銷科目, 停用, 顯示) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, 0, 1)", s)
            Next
            ' Makes 2019 a year the year combo can list.
            Server.Exec("INSERT INTO 年份清單 (年份) VALUES (@p0)", "2019")
        End If
        Return Open(Of 營運成本收支_決算表)(Function(m) m.財務收支決算表_bt)
    End Function

    Private Shared Sub Entry(no As String, day As String, code As String, received As Double, paid As Double)
        ' One payment in two rows: a header in 營運成本控制表 and a single detail line (項次 1) sharing the
        ' number no; received goes to 收款, paid to 金額.
        Server.Exec("INSERT INTO 營運成本控制表 (支付單號, 申請日期, 公司編號) VALUES (@p0, @p1, @p2)", no, day, 全域變數.公司編號)
        Server.Exec("INSERT INTO 營運成本明細表 (流水號, 項次, 會計科目, 收款, 金額, 零用金, 支票數, 公司編號) VALUES (@p0, N'1', @p1, @p2, @p3, 0, 0, @p4)", no, code, received, paid, 全域變數.公司編號)
    End Sub

    <Fact>
    Public Sub StatementOfYearInYearAndMonthGridsWithTotals()
        Dim f = OpenStatement()
        ' Two receipts on the level-3 income account, 1000 in March and 500 in July, so the year
        ' total is 1500.
        Entry("FT-0301", "2019/03/05", "9101001001", 1000, 0)
        Entry("FT-0710", "2019/07/10", "9101001001", 500, 0)
        Run(Sub()
                Assert.Contains("2019", f.ComboBox1.Items.Cast(Of Object).Select(Function(o) o.ToString()))
                f.ComboBox2.Text = "測試收入"
                f.CheckBox1.Checked = True
                ' The year is chosen after the subject and the check box; the grids are read
                ' straight after.
                f.ComboBox1.Text = "2019"
                Dim sales = f.彙總_dgv_1.Rows.Cast(Of DataGridViewRow)().First(Function(r) r.Cells("子細項").Value.ToString() = "門市")
                Assert.Equal(1500.0, CDbl(sales.Cells("細項彙總").Value))
                ' Totals are shown with a thousands separator and a trailing space: 1500 reads
                ' "1,500 ".
                Assert.Equal("1,500 ", f.合計_tb_1.Text)
                Assert.Equal("1,500 ", f.合計_tb_8.Text)
                Assert.Equal("1,000 ", f.合計_tb_25.Text)   ' March: grid 4, boxes 25-32
                Assert.Equal("1,000 ", f.合計_tb_32.Text)
                Assert.Equal("500 ", f.合計_tb_57.Text)     ' July: grid 8, boxes 57-64
                Assert.Equal("0 ", f.合計_tb_41.Text)       ' May
                ' Rows line up across the year and month grids, so the March grid at the same
                ' index holds the March figure, 1000.
                Assert.Equal(1000.0, CDbl(f.彙總_dgv_4.Rows(sales.Index).Cells("彙總").Value))
            End Sub)
        Close(f)
    End Sub

    <Fact>
    Public Sub SubjectDebitOrCreditInSubjectBoxes()
        Dim f = OpenStatement()
        Run(Sub()
                f.ComboBox2.Text = "測試收入"
                f.ComboBox8.Text = "測試費用"
                ' The income subject (抵銷科目 False) shows 借, the expense subject (抵銷科目 True) shows
                ' 貸.
                Assert.Equal("借", f.項_tb_1.Text)
                Assert.Equal("貸", f.項_tb_7.Text)
            End Sub)
        Close(f)
    End Sub

    <Fact>
    Public Sub DefaultTotalsSavedAndReadOnNextOpening()
        Dim f = OpenStatement()
        Run(Sub()
                f.ComboBox3.Text = "測試費用"
                ' The subject of ComboBox3 and CheckBox2 are what 預設合計存檔_bt saves as defaults.
                f.CheckBox2.Checked = True
                f.預設合計存檔_bt.PerformClick()
            End Sub)
        Assert.Equal("存檔完畢。", LastMessage())
        Close(f)
        f = OpenStatement()
        Run(Sub()
                ' The reopened screen reads the saved defaults back, and box 2 shows 貸 for the
                ' expense subject.
                Assert.Equal("測試費用", f.ComboBox3.Text)
                Assert.True(f.CheckBox2.Checked)
                Assert.Equal("貸", f.項_tb_2.Text)
            End Sub)
        Close(f)
    End Sub
End Class

' The materials screen (物料資料庫) as the main window opens it: list filters, add, batch save, delete,
' supplier materials, pictures, Excel export and import.
Imports System.IO
Imports System.Reflection
Imports ClosedXML.Excel

''' <summary>
''' Exercises the materials screen that the main window opens. Rows are written straight into the
''' database with Material, and results are read back with Stored and Server.Scalar. The database is
''' shared and never reset during the run, so each test creates rows under its own keys and assigns
''' the opened screen to f, which Dispose closes. Modal dialogs the program opens (input box,
''' picker, file dialogs) are answered by timers armed through WhenShown before the click that opens
''' them, while message boxes are answered from Answers. Dispose compares Errors with the count
''' taken in the constructor, so any exception a handler threw during the test fails it.
''' </summary>
Public Class MaterialTests
    Implements IDisposable
    ''' <summary>
    ''' Errors keeps growing over the whole run, so only entries added after this count belong to
    ''' this test.
    ''' </summary>
    Private ReadOnly errorsBefore As Integer
    Private f As 物料資料庫

    Public Sub New()
        Server.Start()
        errorsBefore = Errors.Count
    End Sub

    ' Closes the screen. Its handlers must have thrown nothing.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Errors is read on the UI thread, where the ThreadException handler adds to it.
        Dim thrown = Run(Function() Errors.Skip(errorsBefore).ToList())
        ' The screen is closed before the assertion, so a failing check still leaves no screen
        ' open.
        If f IsNot Nothing Then Close(f)
        Assert.Empty(thrown)
    End Sub

    Private Shared Sub Material(key As String, page As String, name As String, Optional off As Boolean = False, Optional picture As String = "")
        ' Cost 10, price 20, count 1 and minimum stock 0 are fixed; @p3 is off and @p4 is picture,
        ' in the order the arguments follow.
        Server.Exec("INSERT INTO 物料資料庫 (料號, 頁碼, 品名, 成本, 售價, 件數, 尺寸, 材質, 圖片編碼, 備註, 停用, 最低庫存量) VALUES (@p0, @p1, @p2, 10, 20, 1, N'', N'', @p4, N'', @p3, 0)", key, page, name, off, picture)
    End Sub

    Private Shared Function Screen() As 物料資料庫
        Run(Sub() PA = "") ' the list filters on the shared keyword PA, which other screens' keyword searches leave set
        Dim s = Open(Of 物料資料庫)(Function(m) m.物料資料庫_bt)
        ' Lets the screen's Shown and timers fill the list before tests read it.
        Pump(800)
        Return s
    End Function

    Private Shared Function Keys(g As DataGridView) As List(Of String)
        ' Every row must carry a 料號 value; a Nothing cell would throw at ToString.
        Return g.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("料號").Value.ToString()).ToList()
    End Function

    Private Shared Function RowOf(f As 物料資料庫, key As String) As Integer
        ' Returns -1 when the key is not in the list, which ClickRow would pass on as the row
        ' index.
        Return Keys(f.物料清單_dgv).IndexOf(key)
    End Function

    Private Shared Function Stored(column As String, key As String) As Object
        Return Server.Scalar("SELECT " & column & " FROM 物料資料庫 WHERE 料號 = @p0", key)
    End Function

    ''' <summary>Raises a protected On… event method as the user's click does (check boxes, grid cells).</summary>
    Private Shared Sub Raise(c As Control, method As String, e As EventArgs)
        ' The overload is looked up by e's runtime type, so a DataGridViewCellEventArgs picks
        ' OnCellClick(DataGridViewCellEventArgs), and invoking it runs the attached handlers as a
        ' real click would.
        c.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
    End Sub

    Private Shared Sub ClickRow(f As 物料資料庫, key As String)
        ' Clicks column 0 of the key's row, which loads that material into the screen's fields.
        Raise(f.物料清單_dgv, "OnCellClick", New DataGridViewCellEventArgs(0, RowOf(f, key)))
    End Sub

    ''' <summary>Once find gives a visible form (a modal dialog the program shows), act answers it.</summary>
    Private Shared Sub WhenShown(find As Func(Of Form), act As Action(Of Form))
        Run(Sub()
                ' Created inside Run, the timer ticks on the UI thread, including inside the modal
                ' loop of the dialog the next click opens; it must be armed before that click,
                ' because ShowDialog keeps the click's Run from returning until the dialog is
                ' answered.
                Dim t As New Timer With {.Interval = 50}
                AddHandler t.Tick, Sub()
                                       Dim d = find()
                                       If d Is Nothing OrElse Not d.Visible Then Return
                                       ' Stopped before act, so a dialog that is still closing is
                                       ' not answered twice.
                                       t.Stop()
                                       act(d)
                                   End Sub
                t.Start()
            End Sub)
    End Sub

    Private Shared Sub AnswerInputBox(text As String)
        ' Matches a form whose type is exactly Form, not a subclass, and which holds a TextBox;
        ' the first TextBox gets the text.
        WhenShown(Function() Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.GetType() Is GetType(Form) AndAlso x.Controls.OfType(Of TextBox).Any()),
                  Sub(d)
                      d.Controls.OfType(Of TextBox).First().Text = text
                      d.DialogResult = DialogResult.OK
                  End Sub)
    End Sub

    Private Shared Sub AnswerFileDialog(dialog As FileDialog, path As String)
        Dim field = Function(n As String) GetType(FileDialog).GetField(n, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog)
        ' FindForm gives Nothing until the combo box sits on a form, and WhenShown treats that as
        ' not shown yet.
        WhenShown(Function() CType(field("fileNameComboBox"), Control).FindForm(),
                  Sub(d)
                      CType(field("fileNameComboBox"), ComboBox).Text = path
                      CType(field("openSaveButton"), Button).PerformClick()
                  End Sub)
    End Sub

    Private Shared Sub AnswerPicker(item As String)
        WhenShown(Function() Application.OpenForms.OfType(Of 下拉清單_1).FirstOrDefault(),
                  Sub(d)
                      ' Selects the entry by value, so item must equal one of the picker's list
                      ' entries.
                      CType(d, 下拉清單_1).清單_lb.SelectedItem = item
                      CType(d, 下拉清單_1).確認_bt.PerformClick()
                  End Sub)
    End Sub

    Private Shared Function NewestWorkbook() As String
        ' Takes the workbook written last in the folder named by EXCEL_STANDIN_DIR, with ties
        ' broken by file name; it throws if the folder holds no .xlsx.
        Return New DirectoryInfo(Environment.GetEnvironmentVariable("EXCEL_STANDIN_DIR")).GetFiles("*.xlsx").OrderBy(Function(x) x.LastWriteTimeUtc).ThenBy(Function(x) x.Name).Last().FullName
    End Function

    <Fact>
    Public Sub ListShowsAllEnabledOrDisabled()
        Material("MT10000001", "801-1", "甲料")
        Material("MT10000002", "802-1", "乙料", off:=True)
        f = Screen()
        Run(Sub()
                ' With no filter, both the enabled and the disabled material must be listed.
                Assert.Subset(Keys(f.物料清單_dgv).ToHashSet(), {"MT10000001", "MT10000002"}.ToHashSet())
                Raise(f.啟用_ch, "OnClick", EventArgs.Empty)
                Assert.Contains("MT10000001", Keys(f.物料清單_dgv))
                Assert.DoesNotContain("MT10000002", Keys(f.物料清單_dgv))
                Raise(f.停用_ch, "OnClick", EventArgs.Empty)
                Assert.DoesNotContain("MT10000001", Keys(f.物料清單_dgv))
                Assert.Contains("MT10000002", Keys(f.物料清單_dgv))
                Raise(f.全部_ch, "OnClick", EventArgs.Empty)
                Assert.Contains("MT10000002", Keys(f.物料清單_dgv))
            End Sub)
    End Sub

    <Fact>
    Public Sub PageAndKeywordFilterTheList()
        Material("MT10000003", "803-1", "丙料")
        Material("MT10000004", "804-1", "丁料特")
        f = Screen()
        ' The assertion demands that MT10000003 be the only row shown, so no other row in the
        ' shared database may fall under page 803.
        Run(Sub() f.頁碼_cb.SelectedItem = "803")
        Assert.Equal({"MT10000003"}, Run(Function() Keys(f.物料清單_dgv)))
        ' Armed before the click, because the keyword input box is modal.
        AnswerInputBox("丁料特")
        Run(Sub() f.關鍵字查詢_bt.PerformClick())
        Assert.Equal({"MT10000004"}, Run(Function() Keys(f.物料清單_dgv)))
        ' An empty keyword widens the list again.
        AnswerInputBox("")
        Run(Sub() f.關鍵字查詢_bt.PerformClick())
        Assert.Contains("MT10000003", Run(Function() Keys(f.物料清單_dgv)))
    End Sub

    <Fact>
    Public Sub AddMaterialTakesNextNumberAndSaves()
        Material("MT10000005", "805-1", "戊料")
        ' Worked example: if the highest key is MT10000005, the last 8 digits 10000005 plus 1 give
        ' PR10000006. ORDER BY DESC runs over every key, so an existing PR key would sort above
        ' the MT keys and be the one counted on.
        Dim last = CStr(Server.Scalar("SELECT TOP 1 料號 FROM 物料資料庫 ORDER BY 料號 DESC"))
        Dim expected = "PR" & Format(CLng(Right(last, 8)) + 1, "00000000")
        f = Screen()
        Run(Sub()
                f.新增物料資料_bt.PerformClick()
                Assert.Equal(expected, f.料號_tb.Text)
                f.頁碼_tb.Text = "805-2"
                f.品名_tb.Text = "新增料"
                f.成本_nud.Value = 5
                f.單筆存檔_bt.PerformClick()
            End Sub)
        ' The first save of a newly numbered material inserts it.
        Assert.Equal("資料新增完畢 。", LastMessage())
        Assert.Equal("新增料", Stored("品名", expected))
        Assert.Equal(5.0, CDbl(Stored("成本", expected)))
        Run(Sub()
                ' Clicking the row loads the stored material, so the next save updates it instead
                ' of inserting.
                ClickRow(f, expected)
                f.品名_tb.Text = "新增料改"
                f.單筆存檔_bt.PerformClick()
            End Sub)
        Assert.Equal("資料存檔完畢 。", LastMessage())
        Assert.Equal("新增料改", Stored("品名", expected))
        Run(Sub()
                ' The apostrophe checks that text containing a quote reaches the database
                ' unchanged.
                f.品名_tb.Text = "O'ring 墊片"
                f.單筆存檔_bt.PerformClick()
            End Sub)
        Assert.Equal("O'ring 墊片", Stored("品名", expected))
    End Sub

    <Fact>
    Public Sub AddWithoutPageIsRefused()
        f = Screen()
        Run(Sub()
                f.新增物料資料_bt.PerformClick()
                f.品名_tb.Text = "無頁碼料"
                f.單筆存檔_bt.PerformClick()
            End Sub)
        Assert.StartsWith("沒有輸入頁碼", LastMessage())
        ' Counting by name confirms the refused save inserted nothing.
        Assert.Equal(0, CInt(Server.Scalar("SELECT COUNT(*) FROM 物料資料庫 WHERE 品名 = N'無頁碼料'")))
    End Sub

    <Fact>
    Public Sub BatchSaveWritesEditedRows()
        Material("MT10000006", "806-1", "己料")
        f = Screen()
        Run(Sub()
                ' Batch mode enables 批量存檔_bt, and a successful batch save disables it again.
                Raise(f.批量修改_ch, "OnClick", EventArgs.Empty)
                Assert.True(f.批量存檔_bt.Enabled)
                f.物料清單_dgv.Rows(RowOf(f, "MT10000006")).Cells("成本").Value = 77
                f.批量存檔_bt.PerformClick()
                Assert.False(f.批量存檔_bt.Enabled)
            End Sub)
        Assert.Equal("修改完成", LastMessage())
        Assert.Equal(77.0, CDbl(Stored("成本", "MT10000006")))
    End Sub

    <Fact>
    Public Sub DeleteAsksAndRemovesMaterial()
        Material("MT10000007", "807-1", "庚料")
        f = Screen()
        Run(Sub() ClickRow(f, "MT10000007"))
        ' Cancel declines the confirmation and the row stays; the second click finds Answers empty
        ' and is answered OK.
        Answers.Enqueue(DialogResult.Cancel)
        Run(Sub() f.刪除物料_bt.PerformClick())
        Assert.NotNull(Stored("料號", "MT10000007"))
        Run(Sub() f.刪除物料_bt.PerformClick())
        Assert.Equal("刪除完成", LastMessage())
        Assert.Null(Stored("料號", "MT10000007"))
        Assert.DoesNotContain("MT10000007", Run(Function() Keys(f.物料清單_dgv)))
    End Sub

    <Fact>
    Public Sub SupplierMaterialIsAssignedSavedAndTakenBack()
        ' The supplier rows below use the payment code MTPAY, so it is inserted first.
        Server.Exec("INSERT INTO MJ付款方式 (編號, 付款方式) VALUES (N'MTPAY', N'月結')")
        Server.Exec("INSERT INTO 供應商資料表 (編號, 名稱, 簡稱, 付款方式, 停用) VALUES (N'SU10000001', N'物料測試供應商', N'物測供', N'MTPAY', 0)")
        Server.Exec("INSERT INTO 供應商資料表 (編號, 名稱, 簡稱, 付款方式, 停用) VALUES (N'SU10000002', N'A 物料他商', N'他商', N'MTPAY', 0)")
        Material("MT10000008", "808-1", "辛料")
        f = Screen()
        ' Adding materials with no supplier chosen is refused.
        Run(Sub() f.資料加入_bt.PerformClick())
        Assert.Equal("請先選擇供應商!!", LastMessage())
        ' Both answers are armed before the click: the keyword goes to the input box, then 物測供 is
        ' picked from the list.
        AnswerInputBox("物測")
        AnswerPicker("物測供")
        Run(Sub() f.廠商關鍵字_bt.PerformClick())
        Assert.Equal("SU10000001", Run(Function() f.供應商編號_cb.Text))
        Assert.Equal("物料測試供應商", Run(Function() f.供應商_tb.Text))
        Dim count = Function() CInt(Server.Scalar("SELECT COUNT(*) FROM 供應商銷售物料明細 WHERE 廠商編號 = N'SU10000001'"))
        Run(Sub()
                ' Ticking 選擇 marks the material that 資料加入_bt copies into the supplier's grid.
                f.物料清單_dgv.Rows(RowOf(f, "MT10000008")).Cells("選擇").Value = True
                f.資料加入_bt.PerformClick()
                Assert.Equal(1, f.廠商有賣_dgv.Rows.Count)
                f.廠商有賣_dgv.Item("成本", 0).Value = 8
                f.存檔_bt.PerformClick()
            End Sub)
        Assert.Equal("存檔完成!!", LastMessage())
        Assert.Equal(8.0, CDbl(Server.Scalar("SELECT 成本 FROM 供應商銷售物料明細 WHERE 廠商編號 = N'SU10000001' AND 料號 = N'MT10000008'")))
        Run(Sub()
                ' Taking the row back empties the grid and also deletes its stored row, which
                ' count() checks.
                f.廠商有賣_dgv.Item("選擇", 0).Value = True
                f.資料退回_bt.PerformClick()
                Assert.Equal(0, f.廠商有賣_dgv.Rows.Count)
            End Sub)
        Assert.Equal(0, count())
    End Sub

    <Fact>
    Public Sub PictureIsStoredChangedDownloadedAndDeleted()
        Material("MT10000009", "809-1", "壬料")
        f = Screen()
        Dim folder = Path.Combine(FTP物理位置, AA(1))
        Directory.CreateDirectory(folder)
        For Each size In {2, 3}
            Using b As New Drawing.Bitmap(size, size)
                b.Save(Path.Combine(folder, "mt-" & size & ".png"), Drawing.Imaging.ImageFormat.Png)
            End Using
        Next
        Dim picture = Function() CType(Server.Scalar("SELECT 圖片 FROM 物料圖庫 WHERE 圖片編碼 = N'MT10000009'"), Byte())
        Run(Sub()
                ClickRow(f, "MT10000009")
                Assert.Equal("MT10000009", f.圖片用料號_tb.Text)
                f.檔案名稱_tb.Text = "mt-2.png"
                f.圖檔入系統_bt.PerformClick()
                Assert.Equal(2, f.物料圖_pb.Image.Width)
            End Sub)
        ' The stored picture must equal the file's bytes exactly.
        Assert.Equal(File.ReadAllBytes(Path.Combine(folder, "mt-2.png")), picture())
        Assert.Equal("MT10000009", Stored("圖片編碼", "MT10000009"))
        Run(Sub()
                ClickRow(f, "MT10000009")
                f.檔案名稱_tb.Text = "mt-3.png"
                f.修改圖片_bt.PerformClick()
            End Sub)
        Assert.Equal("修改完成", LastMessage())
        Assert.Equal(File.ReadAllBytes(Path.Combine(folder, "mt-3.png")), picture())
        ' Ticks in the name keep each run's download file unique.
        Dim saved = Path.Combine(Path.GetTempPath(), "mt-download-" & Date.Now.Ticks & ".jpg")
        ' Armed before the click, because the save dialog is modal.
        AnswerFileDialog(f.SaveFileDialog1, saved)
        Run(Sub() f.下載圖檔_bt.PerformClick())
        Assert.Equal("下載完成", LastMessage())
        Assert.Equal(picture(), File.ReadAllBytes(saved))
        ' Deleting clears the picture row and sets the material's 圖片編碼 to an empty string.
        Run(Sub() f.刪除圖檔_bt.PerformClick())
        Assert.Equal("刪除完成", LastMessage())
        Assert.Null(picture())
        Assert.Equal("", Stored("圖片編碼", "MT10000009"))
    End Sub

    <Fact>
    Public Sub StoringPictureNeedsMaterialWithoutPicture()
        f = Screen()
        ' With no row clicked, no material without a picture is chosen, so storing is refused.
        Run(Sub() f.圖檔入系統_bt.PerformClick())
        Assert.Equal("請先選擇未指定圖片的物料料號", LastMessage())
    End Sub

    <Fact>
    Public Sub ExportWritesListToWorkbook()
        Material("MT10000010", "810-1", "癸料")
        f = Screen()
        Run(Sub() f.導出EXCEL_bt.PerformClick())
        Assert.Equal("列印完成", LastMessage())
        Using wb As New XLWorkbook(NewestWorkbook())
            Dim ws = wb.Worksheet(1)
            ' Row 3 holds the header; data rows are found by searching column 1 for the key.
            Assert.Equal("料號", ws.Cell(3, 1).GetString())
            Dim row = ws.Column(1).CellsUsed().First(Function(c) c.GetString() = "MT10000010").Address.RowNumber
            Assert.Equal("癸料", ws.Cell(row, 3).GetString())
            ' Column 4 holds the cost, 10 as Material wrote it.
            Assert.Equal(10.0, ws.Cell(row, 4).GetDouble())
        End Using
    End Sub

    <Fact>
    Public Sub ImportSavesEditedAndNewRows()
        ' The material carries a picture key, which the import must leave unchanged.
        Material("MT10000011", "811-1", "子料", picture:="MT10000011")
        f = Screen()
        Run(Sub() f.導出EXCEL_bt.PerformClick())
        Dim file = Path.Combine(Path.GetTempPath(), "mt-import-" & Date.Now.Ticks & ".xlsx")
        Using wb As New XLWorkbook(NewestWorkbook())
            Dim ws = wb.Worksheet(1)
            Dim row = ws.Column(1).CellsUsed().First(Function(c) c.GetString() = "MT10000011").Address.RowNumber
            ws.Cell(row, 3).Value = "子料改"
            ' Column 10 is read back as 最低庫存量.
            ws.Cell(row, 10).Value = 4
            ' The appended row has no key in column 1, so the import must give it a new PR number.
            Dim added = ws.LastRowUsed().RowNumber() + 1
            ws.Cell(added, 2).Value = "812-1"
            ws.Cell(added, 3).Value = "匯入新料"
            ws.Cell(added, 4).Value = 3
            wb.SaveAs(file)
        End Using
        AnswerFileDialog(f.OpenFileDialog1, file)
        Run(Sub() f.導入EXCEL_bt.PerformClick())
        Assert.Equal("導入完成", LastMessage())
        Assert.Equal("子料改", Stored("品名", "MT10000011"))
        Assert.Equal(4, CInt(Stored("最低庫存量", "MT10000011")))
        Assert.Equal("MT10000011", Stored("圖片編碼", "MT10000011"))
        ' The new row is found by name, since its key is assigned during the import.
        Dim key = CStr(Server.Scalar("SELECT 料號 FROM 物料資料庫 WHERE 品名 = N'匯入新料'"))
        Assert.StartsWith("PR", key)
        Assert.Equal(3.0, CDbl(Stored("成本", key)))
        Assert.Contains(key, Run(Function() Keys(f.物料清單_dgv)))
    End Sub
End Class

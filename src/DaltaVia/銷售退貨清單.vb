' Shows sales-return documents in a summary grid. Clicking a row copies its header fields into
' display-only controls, loads its item lines into a detail grid and looks up the customer's
' contact details. Data comes through shared query helpers that prepare the module-wide da, dr and
' conn objects; each method here reads through them and then closes conn, so these calls run one
' after another. The return slip is built in a new Excel worksheet: Button3_Click writes the cells
' and records the last item row in N1, then AA formats the sheet using N1, so AA must run after
' the item loop. Label printing passes the document number to a separate dialog through shared
' variables.
Imports Microsoft.Office.Interop
Namespace DaltaVia
''' <summary>
''' Form for browsing sales returns and printing their slip and labels; its own state is the two
''' DataSets, the N1 row marker and the Excel references, alongside shared module variables.
''' </summary>
Public Class 銷售退貨清單
    ''' <summary>
    ''' Holds the summary query result bound to 彙總_dgv; it is reused across refreshes, so it is
    ''' cleared before each Fill.
    ''' </summary>
    Private ReadOnly ds1 As New DataSet
    ''' <summary>
    ''' Same role for 明細_dgv; it is refilled on every summary row click.
    ''' </summary>
    Private ReadOnly ds2 As New DataSet
    ''' <summary>
    ''' Last worksheet row written by the item loop in Button3_Click; AA reads it to place row
    ''' heights, borders and alignment around the item block, so it must be set before AA runs.
    ''' </summary>
    Private N1 As Integer = 0
    ''' <summary>
    ''' Excel objects for the current return slip; each print replaces them with a new Excel
    ''' instance and workbook.
    ''' </summary>
    Private xlApp As Excel.Application
    Private xlBook As Excel.Workbook
    Private xlSheet As Excel.Worksheet

    ''' <summary>
    ''' Reloads the summary grid and lays it out; columns are addressed by position for layout but
    ''' by name for values, so the query must keep both the column order and the names used here.
    ''' </summary>
    Private Sub Set_銷售清單()
        彙總_dgv.DataSource = Nothing
        ' DataSet.Clear removes the rows but keeps the table, so the next Fill adds a fresh set
        ' instead of appending to the previous load.
        ds1.Clear()
        '調整欄寬和列高
        彙總_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        彙總_dgv.ColumnHeadersHeight = 25
        '選取模式
        彙總_dgv.AllowUserToAddRows = False
        彙總_dgv.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableWithoutHeaderText '不複製標頭
        彙總_dgv.MultiSelect = True '可以複選
        '塞值
        SQL_業務系統管理.SQL_銷售退貨清單_彙總()
        ' Relies on the preceding helper call having prepared the shared da adapter; conn is
        ' closed right after the rows are read.
        da.Fill(ds1)
        彙總_dgv.DataSource = ds1.Tables(0)
        conn.Close()
        '欄寬
        彙總_dgv.Columns(0).FillWeight = 150 '單據編號
        彙總_dgv.Columns(1).FillWeight = 90 '狀態 
        彙總_dgv.Columns(2).Visible = False '客戶編號
        彙總_dgv.Columns(3).FillWeight = 100 '客戶
        彙總_dgv.Columns(4).Visible = False '業務編號
        彙總_dgv.Columns(5).FillWeight = 90 '業務
        彙總_dgv.Columns(6).Visible = False '業務比例
        彙總_dgv.Columns(7).Visible = False '司機編號
        彙總_dgv.Columns(8).Visible = False '司機
        彙總_dgv.Columns(9).Visible = False '司機比例
        ' A null ratio cell gives an empty string after ToString; writing "0" there means a later
        ' row click formats a number rather than a blank into the ratio combo boxes.
        For i = 0 To 彙總_dgv.Rows.Count - 1
            If 彙總_dgv.Rows.Item(i).Cells("業務比例").Value.ToString = "" Then
                彙總_dgv.Rows.Item(i).Cells("業務比例").Value = "0"
            End If
            If 彙總_dgv.Rows.Item(i).Cells("司機比例").Value.ToString = "" Then
                彙總_dgv.Rows.Item(i).Cells("司機比例").Value = "0"
            End If
        Next
    End Sub

    ''' <summary>
    ''' Reloads the selected document's item lines into 明細_dgv. EditOnEnter lets a cell be typed
    ''' into as soon as it is entered, and of the visible columns only 單價, 幣別 and 出貨方式 stay
    ''' writable. The final loop rewrites 序號 as 1..n, e.g. 1, 2, 3 for three lines.
    ''' </summary>
    Private Sub Set_單據明細()
        明細_dgv.DataSource = Nothing
        ' Cleared for the same reason as ds1; otherwise each row click would add its items below
        ' the previous document's.
        ds2.Clear()
        '調整欄寬和列高
        明細_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        明細_dgv.ColumnHeadersHeight = 25
        '選取模式
        明細_dgv.AllowUserToAddRows = False
        明細_dgv.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableWithoutHeaderText '不複製標頭
        明細_dgv.MultiSelect = True '可以複選
        '塞值 
        SQL_業務系統管理.SQL_銷售退貨清單_清單()
        da.Fill(ds2)
        明細_dgv.DataSource = ds2.Tables(0)
        ' From here layout refers to columns by index: 6 to 10 get number formats, and 0, 8 to 10,
        ' 14 and 15 are hidden. The formats use thousands separators, with four decimals for the
        ' rate only, e.g. 1234 shows as "1,234" and a rate of 30.5 as "30.5000".
        conn.Close()
        '格式
        明細_dgv.Columns(6).DefaultCellStyle.Format = "#,##0" '數量
        明細_dgv.Columns(7).DefaultCellStyle.Format = "#,##0" '單價
        明細_dgv.Columns(8).DefaultCellStyle.Format = "#,##0.0000" '匯率
        明細_dgv.Columns(9).DefaultCellStyle.Format = "#,##0" '台幣單價
        明細_dgv.Columns(10).DefaultCellStyle.Format = "#,##0" '出貨成本
        '對齊
        明細_dgv.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter '序號
        明細_dgv.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        明細_dgv.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter '項次
        明細_dgv.Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        明細_dgv.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter '數量
        明細_dgv.Columns(6).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        明細_dgv.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter '單價
        明細_dgv.Columns(7).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        明細_dgv.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter '匯率
        明細_dgv.Columns(8).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        明細_dgv.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter '台幣單價
        明細_dgv.Columns(9).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        明細_dgv.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter '出貨成本
        明細_dgv.Columns(10).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        明細_dgv.Columns(12).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter '貨源
        明細_dgv.Columns(12).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        明細_dgv.Columns(13).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter '出貨方式
        明細_dgv.Columns(13).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        '欄寬
        明細_dgv.Columns(0).Visible = False '單據編號
        明細_dgv.Columns(1).FillWeight = 30 '序號
        明細_dgv.Columns(2).FillWeight = 80 '項次
        明細_dgv.Columns(3).FillWeight = 150 '品項
        明細_dgv.Columns(4).FillWeight = 80 '尺寸
        明細_dgv.Columns(5).FillWeight = 80 '材質
        明細_dgv.Columns(6).FillWeight = 50 '數量
        明細_dgv.Columns(7).FillWeight = 50 '單價
        明細_dgv.Columns(8).Visible = False '匯率
        明細_dgv.Columns(9).Visible = False '台幣單價
        明細_dgv.Columns(10).Visible = False '出貨成本
        明細_dgv.Columns(11).FillWeight = 100 '幣別
        明細_dgv.Columns(12).FillWeight = 80 '貨源
        明細_dgv.Columns(13).FillWeight = 50 '出貨方式
        明細_dgv.Columns(14).Visible = False '屬性編號
        明細_dgv.Columns(15).Visible = False '屬性剩餘數量


        '設定編輯模式(直接修改欄位)
        明細_dgv.EditMode = DataGridViewEditMode.EditOnEnter '游標進入儲存格即可編輯內容

        明細_dgv.Columns(1).ReadOnly = True '序號
        明細_dgv.Columns(2).ReadOnly = True '項次
        明細_dgv.Columns(3).ReadOnly = True '品項
        明細_dgv.Columns(4).ReadOnly = True '尺寸
        明細_dgv.Columns(5).ReadOnly = True '材質 
        明細_dgv.Columns(6).ReadOnly = True '數量
        明細_dgv.Columns(8).ReadOnly = True '匯率
        明細_dgv.Columns(9).ReadOnly = True '台幣單價
        明細_dgv.Columns(10).ReadOnly = True '出貨成本
        明細_dgv.Columns(12).ReadOnly = True '貨源

        '開序號
        For i = 0 To 明細_dgv.Rows.Count - 1
            明細_dgv.Item(1, i).Value = i + 1
        Next
    End Sub

    ''' <summary>
    ''' Fills the customer-name and customer-code combo boxes in the same loop, so item i in one
    ''' matches item i in the other; the two SelectedIndexChanged handlers depend on that pairing.
    ''' </summary>
    Private Sub ComboBox2下拉表單資料載入()
        SQL_跨介面共用.SQL_客戶資料表_下拉清單讀取()
        客戶_cb.Items.Clear()
        客戶編號_cb.Items.Clear()
        ' Reads through the shared dr opened by the helper; conn.Close below ends it.
        Do While dr.Read()
            客戶_cb.Items.Add(dr.Item("簡稱"))
            客戶編號_cb.Items.Add(dr.Item("編號"))
        Loop
        conn.Close()
    End Sub

    ''' <summary>
    ''' Both employee combos get the same name list, so salesperson and driver are chosen from one
    ''' pool.
    ''' </summary>
    Private Sub ComboBox6下拉表單資料載入()
        SQL_跨介面共用.SQL_員工名稱下拉清單()
        業務_cb.Items.Clear()
        司機_cb.Items.Clear()
        Do While dr.Read()
            業務_cb.Items.Add(dr.Item("名稱"))
            司機_cb.Items.Add(dr.Item("名稱"))
        Loop
        conn.Close()
    End Sub

    ''' <summary>
    ''' Ratios are stored as text with one decimal, e.g. 5 becomes "5.0" and 1234 becomes "1,234.0";
    ''' the row click formats the grid value the same way so its Text matches a list entry.
    ''' </summary>
    Private Sub ComboBox7下拉表單資料載入()
        SQL_跨介面共用.SQL_傭金比例下拉清單()
        業務比例_cb.Items.Clear()
        司機比例_cb.Items.Clear()
        Do While dr.Read()
            業務比例_cb.Items.Add(Format(dr("比例"), "#,##0.0"))
            司機比例_cb.Items.Add(Format(dr("比例"), "#,##0.0"))
        Loop
        conn.Close()
    End Sub

    ''' <summary>
    ''' Controls that only display the selected document are disabled; 狀態_tb and 客戶編號_cb are hidden
    ''' but still carry values, and 客戶資料 reads 客戶編號_cb.Text.
    ''' </summary>
    Private Sub 銷售退貨清單_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = My.Forms.ZENLATO '繼承母視窗風格
        Me.WindowState = FormWindowState.Maximized '全螢幕
        Me.AutoScroll = True '捲軸啟動 

        單據編號_tb.Enabled = False
        客戶公司_tb.Enabled = False
        統編_tb.Enabled = False
        電話_tb.Enabled = False
        付款方式_tb.Enabled = False
        手機_tb.Enabled = False
        店面地址_tb.Enabled = False
        郵號_tb.Enabled = False
        送貨地址_tb.Enabled = False
        選擇_tb.Enabled = False

        傳真_tb.Enabled = False
        客戶_cb.Enabled = False
        業務比例_cb.Enabled = False
        業務_cb.Enabled = False
        司機_cb.Enabled = False
        司機比例_cb.Enabled = False
        銷售下單_dtp.Enabled = False
        客戶交期_dtp.Enabled = False
        狀態_tb.Visible = False
        客戶編號_cb.Visible = False

        ' The dropdowns are filled before the summary grid, so the combos already hold their lists
        ' when a row is first clicked.
        ComboBox2下拉表單資料載入()
        ComboBox6下拉表單資料載入()
        ComboBox7下拉表單資料載入()
        Set_銷售清單() '彙總清單更新
    End Sub

    ' The main window hid its flow panel when it opened this screen; closing shows it again.
    Private Sub 介面關閉_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        MyModule1.虛擬桌面開啟()
    End Sub

    ''' <summary>
    ''' Copies the clicked summary row into the header controls, then loads its item lines and the
    ''' customer details; 客戶資料 comes last because it reads the 客戶編號_cb.Text set here.
    ''' </summary>
    Private Sub DataGridView2_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 彙總_dgv.CellClick
        ' RowIndex is -1 for a header click, which has no data row.
        If e.RowIndex = -1 Then
            Exit Sub
        End If
        ' The employee and ratio lists are re-queried on each click, so rows added to those tables
        ' appear without a full refresh.
        ComboBox6下拉表單資料載入()
        ComboBox7下拉表單資料載入()
        單據編號_tb.Text = 彙總_dgv.Rows(e.RowIndex).Cells("單據編號").Value.ToString()
        客戶編號_cb.Text = 彙總_dgv.Rows(e.RowIndex).Cells("客戶編號").Value.ToString()
        狀態_tb.Text = 彙總_dgv.Rows(e.RowIndex).Cells("狀態").Value.ToString()
        銷售下單_dtp.Value = CDate(彙總_dgv.Rows(e.RowIndex).Cells("銷售下單").Value.ToString())
        客戶交期_dtp.Value = CDate(彙總_dgv.Rows(e.RowIndex).Cells("客戶交期").Value.ToString())
        業務_cb.Text = 彙總_dgv.Rows(e.RowIndex).Cells("業務").Value.ToString()
        業務比例_cb.Text = Format(彙總_dgv.Rows(e.RowIndex).Cells("業務比例").Value, "#,##0.0")
        司機_cb.Text = 彙總_dgv.Rows(e.RowIndex).Cells("司機").Value.ToString()
        司機比例_cb.Text = Format(彙總_dgv.Rows(e.RowIndex).Cells("司機比例").Value, "#,##0.0")
        列印用SQL = 單據編號_tb.Text
        ' Loads this document's items after its number has been stored in the shared 列印用SQL.
        Set_單據明細()
        客戶資料()
    End Sub

    ''' <summary>
    ''' Puts the clicked line's 資料流水號 into 選擇_tb; header clicks are skipped.
    ''' </summary>
    Private Sub DataGridView3_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 明細_dgv.CellClick
        If e.RowIndex = -1 Then
            Exit Sub
        End If
        選擇_tb.Text = 明細_dgv.Rows(e.RowIndex).Cells("資料流水號").Value.ToString()
    End Sub

    ''' <summary>
    ''' Runs whenever any cell gains focus and recomputes every row: 台幣單價 = 單價 × 匯率 and 出貨成本_台幣 = 單價
    ''' × 匯率 × 數量. For 單價 100, 匯率 30.5 and 數量 2 this gives 3050 and 6100. Renumbering column 1 keeps
    ''' 序號 at 1..n after edits.
    ''' </summary>
    Private Sub DataGridView3_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles 明細_dgv.CellEnter
        For i = 0 To 明細_dgv.Rows.Count - 1
            明細_dgv.Rows.Item(i).Cells("台幣單價").Value = 明細_dgv.Rows.Item(i).Cells("單價").Value * 明細_dgv.Rows.Item(i).Cells("匯率").Value
            明細_dgv.Rows.Item(i).Cells("出貨成本_台幣").Value = 明細_dgv.Rows.Item(i).Cells("單價").Value * 明細_dgv.Rows.Item(i).Cells("匯率").Value * 明細_dgv.Rows.Item(i).Cells("數量").Value
            明細_dgv.Item(1, i).Value = i + 1 '序號
        Next
    End Sub

    ''' <summary>
    ''' Fills the customer contact fields from one of two lookups chosen by 客戶編號_cb.Text; only the
    ''' first row a reader returns is used, and fields keep their previous text when no row comes
    ''' back.
    ''' </summary>
    Private Sub 客戶資料()
        ' Closes any connection still open from an earlier query before the helpers use it again.
        conn.Close()
        ' The code CI00000000 takes the retail path: payment method comes from one query and
        ' contact details from a second.
        If 客戶編號_cb.Text = "CI00000000" Then
            SQL_業務系統管理.SQL_銷售退貨清單_客戶資料_零售一()
            If dr.Read() Then
                付款方式_tb.Text = dr.Item("付款方式")
            End If
            conn.Close()
            SQL_業務系統管理.SQL_銷售退貨清單_客戶資料_零售二()
            If dr.Read() Then
                客戶公司_tb.Text = dr.Item("客戶名稱")
                手機_tb.Text = dr.Item("手機")
                電話_tb.Text = dr.Item("電話")
                傳真_tb.Text = dr.Item("傳真")
                郵號_tb.Text = dr.Item("郵遞區號")
                店面地址_tb.Text = dr.Item("店面地址")
                送貨地址_tb.Text = dr.Item("送貨地址")
                統編_tb.Text = dr.Item("統一編號")
            End If
            conn.Close()
        Else
            ' Any other code uses a single query that also supplies the payment method, with its
            ' own column names (店名, 統編, 店面地址郵遞區號).
            SQL_業務系統管理.SQL_銷售退貨清單_客戶資料_銷售二()
            If dr.Read() Then
                客戶公司_tb.Text = dr.Item("店名")
                手機_tb.Text = dr.Item("手機")
                電話_tb.Text = dr.Item("電話")
                傳真_tb.Text = dr.Item("傳真")
                郵號_tb.Text = dr.Item("店面地址郵遞區號")
                店面地址_tb.Text = dr.Item("店面地址")
                送貨地址_tb.Text = dr.Item("送貨地址")
                統編_tb.Text = dr.Item("統編")
                付款方式_tb.Text = dr.Item("付款方式")
            End If
            conn.Close()
        End If
    End Sub

    ''' <summary>
    ''' Keeps the name and code combos on the same index. Setting the other combo's index raises its
    ''' handler, which sets this combo to the index it already has and also calls 客戶資料, so one
    ''' selection runs the lookup twice.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 客戶_cb.SelectedIndexChanged
        客戶編號_cb.SelectedIndex = 客戶_cb.SelectedIndex '客戶選單 
        客戶資料()
    End Sub

    ''' <summary>
    ''' Mirror of the handler above, driven from the code combo.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 客戶編號_cb.SelectedIndexChanged
        客戶_cb.SelectedIndex = 客戶編號_cb.SelectedIndex '客戶選單 
        客戶資料()
    End Sub

    ''' <summary>
    ''' Builds the return slip in a new Excel workbook: title rows 1 to 3, customer and document
    ''' block in rows 4 to 6, column headings in row 8, one row per item from row 9, then a footer;
    ''' AA formats it last.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles 列印退貨單_bt.Click
        ' Stops when no summary row has been clicked yet, since every value below comes from the
        ' selected document.
        If 單據編號_tb.Text = "" Then
            MsgBox("請選擇維修單。")
            Exit Sub

        Else
            ' CreateObject starts a new Excel instance through late binding; each click opens
            ' another one.
            xlApp = CreateObject("Excel.Application")
            xlBook = xlApp.Workbooks.Add
            xlApp.DisplayAlerts = True
            xlBook.Activate()

            ' The sheet returned here receives all later cell writes.
            xlSheet = NewMethod(xlBook)
            xlSheet.Activate()
            xlApp.Visible = True '顯示EXCEL視窗
            xlApp.Application.WindowState = Excel.XlWindowState.xlMaximized '全螢幕

            ' Row 1 takes the company name from the main form's combo box, row 2 the shared 公司地址
            ' value.
            xlSheet.Cells.Item(1, 1) = My.Forms.ZENLATO.公司名稱_cb.Text
            xlSheet.Cells.Item(2, 1) = 公司地址
            xlSheet.Cells.Item(3, 1) = "銷售退貨單"

            xlSheet.Cells.Item(4, 1) = "客戶"
            xlSheet.Cells.Item(5, 1) = "統編"
            xlSheet.Cells.Item(6, 1) = "地址"
            xlSheet.Cells.Item(4, 2) = 客戶公司_tb.Text
            xlSheet.Cells.Item(5, 2) = 統編_tb.Text
            xlSheet.Cells.Item(6, 2) = 送貨地址_tb.Text

            xlSheet.Cells.Item(4, 5) = "單據編號"
            xlSheet.Cells.Item(5, 5) = "聯絡手機"
            xlSheet.Cells.Item(6, 5) = "聯繫電話"
            xlSheet.Cells.Item(4, 6) = 單據編號_tb.Text
            xlSheet.Cells.Item(5, 6) = 手機_tb.Text
            xlSheet.Cells.Item(6, 6) = 電話_tb.Text

            xlSheet.Cells.Item(8, 1) = "NO"
            xlSheet.Cells.Item(8, 2) = "品名"
            xlSheet.Cells.Item(8, 3) = "尺寸"
            xlSheet.Cells.Item(8, 4) = "材質"
            xlSheet.Cells.Item(8, 5) = "數量"
            xlSheet.Cells.Item(8, 6) = "備註"
            ' Reset so a previous print's value cannot carry over. With 3 item rows the loop
            ' writes rows 9, 10 and 11 and leaves N1 = 11, so "(以下空白)" goes to row 12 and the
            ' sign-off labels to row 14. With no items N1 stays 0 and the footer lands in rows 1
            ' and 3.
            N1 = 0
            For i = 0 To 明細_dgv.Rows.Count - 1

                ' Grid row i goes to sheet row i + 9, directly below the heading row.
                xlSheet.Cells.Item(i + 9, 1) = 明細_dgv.Rows(i).Cells("項次").Value
                xlSheet.Cells.Item(i + 9, 2) = 明細_dgv.Rows(i).Cells("品名").Value
                xlSheet.Cells.Item(i + 9, 3) = 明細_dgv.Rows(i).Cells("尺寸").Value
                xlSheet.Cells.Item(i + 9, 4) = 明細_dgv.Rows(i).Cells("材質").Value
                xlSheet.Cells.Item(i + 9, 5) = 明細_dgv.Rows(i).Cells("數量").Value
                xlSheet.Cells.Item(i + 9, 6) = 明細_dgv.Rows(i).Cells("備註").Value
                N1 = i + 9
            Next
            xlSheet.Cells.Item(N1 + 1, 1) = "(以下空白)"
            xlSheet.Cells.Item(N1 + 3, 1) = "客戶回簽 :"
            xlSheet.Cells.Item(N1 + 3, 5) = "收貨人員 :"


            ' AA must follow the loop because it sizes and borders rows relative to N1.
            Call AA(xlApp, xlSheet)
            ' An empty PrintArea clears any print area set on the sheet.
            xlSheet.PageSetup.PrintArea = ""
            xlApp.Cells.Select()
            xlSheet.Range("B1").Select()
            ' Excel stays open with the slip, minimized.
            xlApp.Application.WindowState = Excel.XlWindowState.xlMinimized '最小化
            CType(xlSheet.Cells, Excel.Range).Select() '全選
            MsgBox("列印完成。")
        End If
    End Sub

    ''' <summary>
    ''' Worksheets.Add inserts a sheet, before the active one by default, and returns it.
    ''' </summary>
    Private Shared Function NewMethod(ByVal xlBook As Microsoft.Office.Interop.Excel.Workbook) As Microsoft.Office.Interop.Excel.Worksheet
        Return xlBook.Worksheets.Add
    End Function

    ''' <summary>
    ''' Formats the slip entirely through Excel's Selection: each block selects a range and then
    ''' changes myExcel.Selection, so every Select must precede the formatting meant for it. The
    ''' item block comes from N1; with N1 = 11, rows 9 to 12 get height 16, row 13 becomes a 5-point
    ''' spacer and row 14, the sign-off row, gets 40.
    ''' </summary>
    Private Sub AA(ByVal myExcel As Excel.Application, ByVal xlSheet As Excel.Worksheet)
        xlSheet.Cells.Select() '全選
        'Normal      
        With myExcel.Selection.Font
            ' The whole sheet gets a base font of size 10 first; rows 1 to 3 are then overridden
            ' with 24, 16 and 14.
            .Name = "微軟正黑體"
            .Size = 10
            .Strikethrough = False
            .Superscript = False
            .Subscript = False
            .OutlineFont = False
            .Shadow = False
            .Underline = Excel.XlUnderlineStyle.xlUnderlineStyleNone
            .ThemeColor = Excel.XlThemeColor.xlThemeColorLight1
            .TintAndShade = 0
            .ThemeFont = Excel.XlThemeFont.xlThemeFontNone
        End With
        '列高        
        xlSheet.Rows("1:1").Select()
        myExcel.Selection.RowHeight = 35
        xlSheet.Rows("2:2").Select()
        myExcel.Selection.RowHeight = 25
        xlSheet.Rows("3:3").Select()
        myExcel.Selection.RowHeight = 20
        'Normal
        xlSheet.Rows("1:1").Select()
        With myExcel.Selection.Font
            .Name = "微軟正黑體"
            .Size = 24
            .Strikethrough = False
            .Superscript = False
            .Subscript = False
            .OutlineFont = False
            .Shadow = False
            .Underline = Excel.XlUnderlineStyle.xlUnderlineStyleNone
            .ThemeColor = Excel.XlThemeColor.xlThemeColorLight1
            .TintAndShade = 0
            .ThemeFont = Excel.XlThemeFont.xlThemeFontNone
        End With
        'Normal
        xlSheet.Rows("2:2").Select()
        With myExcel.Selection.Font
            .Name = "微軟正黑體"
            .Size = 16
            .Strikethrough = False
            .Superscript = False
            .Subscript = False
            .OutlineFont = False
            .Shadow = False
            .Underline = Excel.XlUnderlineStyle.xlUnderlineStyleNone
            .ThemeColor = Excel.XlThemeColor.xlThemeColorLight1
            .TintAndShade = 0
            .ThemeFont = Excel.XlThemeFont.xlThemeFontNone
        End With
        'Normal
        xlSheet.Rows("3:3").Select()
        With myExcel.Selection.Font
            .Name = "微軟正黑體"
            .Size = 14
            .Strikethrough = False
            .Superscript = False
            .Subscript = False
            .OutlineFont = False
            .Shadow = False
            .Underline = Excel.XlUnderlineStyle.xlUnderlineStyleNone
            .ThemeColor = Excel.XlThemeColor.xlThemeColorLight1
            .TintAndShade = 0
            .ThemeFont = Excel.XlThemeFont.xlThemeFontNone
        End With
        '欄寬
        xlSheet.Columns("A:A").Select()
        ' Column widths fit the six slip columns: narrow A for NO, wide B for the item name, wide
        ' F for remarks.
        myExcel.Selection.ColumnWidth = 7
        xlSheet.Columns("B:B").Select()
        myExcel.Selection.ColumnWidth = 35
        xlSheet.Columns("C:C").Select()
        myExcel.Selection.ColumnWidth = 15
        xlSheet.Columns("D:D").Select()
        myExcel.Selection.ColumnWidth = 15
        xlSheet.Columns("E:E").Select()
        myExcel.Selection.ColumnWidth = 9
        xlSheet.Columns("F:F").Select()
        myExcel.Selection.ColumnWidth = 25
        '水平向左        
        xlSheet.Range("B4:B6").Select()
        ' Left-aligns the customer values in B4:B6, next to their labels in column A.
        With myExcel.Selection
            .HorizontalAlignment = Excel.Constants.xlLeft
            .VerticalAlignment = Excel.Constants.xlCenter
            .WrapText = False
            .Orientation = 0
            .AddIndent = False
            .IndentLevel = 0
            .ShrinkToFit = False
            .ReadingOrder = Excel.Constants.xlContext
            .MergeCells = False
        End With
        ' Same for the document values in F4:F6, beside the labels in column E.
        xlSheet.Range("F4:F6").Select()
        With myExcel.Selection
            .HorizontalAlignment = Excel.Constants.xlLeft
            .VerticalAlignment = Excel.Constants.xlCenter
            .WrapText = False
            .Orientation = 0
            .AddIndent = False
            .IndentLevel = 0
            .ShrinkToFit = False
            .ReadingOrder = Excel.Constants.xlContext
            .MergeCells = False
        End With
        '列高 
        xlSheet.Rows("7:7").Select()
        myExcel.Selection.RowHeight = 5
        xlSheet.Rows("8:8").Select()
        myExcel.Selection.RowHeight = 30
        xlSheet.Rows("9:" & N1 + 1).Select()
        myExcel.Selection.RowHeight = 16
        xlSheet.Rows(N1 + 2 & ":" & N1 + 2).Select()
        myExcel.Selection.RowHeight = 5
        xlSheet.Rows(N1 + 3 & ":" & N1 + 3).Select()
        myExcel.Selection.RowHeight = 40
        '合併儲存格 
        xlSheet.Range("A1:F1").Select()
        ' Rows 1 to 3 are each merged across A:F and centred so the title block spans the slip;
        ' MergeCells is set False first and Merge then joins the selection.
        With myExcel.Selection
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .WrapText = False
            .Orientation = 0
            .AddIndent = False
            .IndentLevel = 0
            .ShrinkToFit = False
            .ReadingOrder = Excel.Constants.xlContext
            .MergeCells = False
        End With
        myExcel.Selection.Merge()
        xlSheet.Range("A2:F2").Select()
        With myExcel.Selection
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .WrapText = False
            .Orientation = 0
            .AddIndent = False
            .IndentLevel = 0
            .ShrinkToFit = False
            .ReadingOrder = Excel.Constants.xlContext
            .MergeCells = False
        End With
        myExcel.Selection.Merge()
        xlSheet.Range("A3:F3").Select()
        With myExcel.Selection
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .WrapText = False
            .Orientation = 0
            .AddIndent = False
            .IndentLevel = 0
            .ShrinkToFit = False
            .ReadingOrder = Excel.Constants.xlContext
            .MergeCells = False
        End With
        myExcel.Selection.Merge()


        '邊框外 
        xlSheet.Range("A2:F2").Select()
        ' Row 2 gets only a thin bottom line, under the address; every other border on the range
        ' is cleared.
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlDiagonalDown)
            .LineStyle = Excel.Constants.xlNone
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlDiagonalUp)
            .LineStyle = Excel.Constants.xlNone
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlEdgeLeft)
            .LineStyle = Excel.Constants.xlNone
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlEdgeTop)
            .LineStyle = Excel.Constants.xlNone
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlEdgeBottom)
            .LineStyle = Excel.XlLineStyle.xlContinuous
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = Excel.XlBorderWeight.xlThin
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlEdgeRight)
            .LineStyle = Excel.Constants.xlNone
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlInsideVertical)
            .LineStyle = Excel.Constants.xlNone
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlInsideHorizontal)
            .LineStyle = Excel.Constants.xlNone
        End With
        ' A medium line under row 6 closes the customer block.
        xlSheet.Range("A5:F6").Select()
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlDiagonalDown)
            .LineStyle = Excel.Constants.xlNone
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlDiagonalUp)
            .LineStyle = Excel.Constants.xlNone
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlEdgeLeft)
            .LineStyle = Excel.Constants.xlNone
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlEdgeTop)
            .LineStyle = Excel.Constants.xlNone
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlEdgeBottom)
            .LineStyle = Excel.XlLineStyle.xlContinuous
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = Excel.XlBorderWeight.xlMedium
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlEdgeRight)
            .LineStyle = Excel.Constants.xlNone
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlInsideVertical)
            .LineStyle = Excel.Constants.xlNone
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlInsideHorizontal)
            .LineStyle = Excel.Constants.xlNone
        End With
        ' The row 8 headings get thin lines above and below.
        xlSheet.Range("A8:F8").Select()
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlDiagonalDown)
            .LineStyle = Excel.Constants.xlNone
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlDiagonalUp)
            .LineStyle = Excel.Constants.xlNone
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlEdgeLeft)
            .LineStyle = Excel.Constants.xlNone
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlEdgeTop)
            .LineStyle = Excel.XlLineStyle.xlContinuous
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = Excel.XlBorderWeight.xlThin
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlEdgeBottom)
            .LineStyle = Excel.XlLineStyle.xlContinuous
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = Excel.XlBorderWeight.xlThin
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlEdgeRight)
            .LineStyle = Excel.Constants.xlNone
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlInsideVertical)
            .LineStyle = Excel.Constants.xlNone
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlInsideHorizontal)
            .LineStyle = Excel.Constants.xlNone
        End With


        '邊框內 
        xlSheet.Range("A" & N1 + 1 & ":F" & N1 + 1).Select()
        ' Thin bottom line under row N1 + 1, the "(以下空白)" row, closing the item table.
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlDiagonalDown)
            .LineStyle = Excel.Constants.xlNone
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlDiagonalUp)
            .LineStyle = Excel.Constants.xlNone
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlEdgeLeft)
            .LineStyle = Excel.Constants.xlNone
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlEdgeTop)
            .LineStyle = Excel.Constants.xlNone
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlEdgeBottom)
            .LineStyle = Excel.XlLineStyle.xlContinuous
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = Excel.XlBorderWeight.xlThin
        End With

        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlEdgeRight)
            .LineStyle = Excel.Constants.xlNone
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlInsideVertical)
            .LineStyle = Excel.Constants.xlNone
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlInsideHorizontal)
            .LineStyle = Excel.Constants.xlNone
        End With

        ' Gridlines are turned off on the active window, which shows this sheet because
        ' Button3_Click activated it.
        myExcel.ActiveWindow.DisplayGridlines = False '取消格線

        '水平向左 
        xlSheet.Range("B9:D" & N1).Select()
        ' Item text columns B to D are left-aligned and the quantity column E is centred, for rows
        ' 9 through N1.
        With myExcel.Selection
            .HorizontalAlignment = Excel.Constants.xlLeft
            .VerticalAlignment = Excel.Constants.xlCenter
            .WrapText = False
            .Orientation = 0
            .AddIndent = False
            .IndentLevel = 0
            .ShrinkToFit = False
            .ReadingOrder = Excel.Constants.xlContext
            .MergeCells = False
        End With
        xlSheet.Range("E9:E" & N1).Select()
        With myExcel.Selection
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .WrapText = False
            .Orientation = 0
            .AddIndent = False
            .IndentLevel = 0
            .ShrinkToFit = False
            .ReadingOrder = Excel.Constants.xlContext
            .MergeCells = False
        End With


    End Sub

    ''' <summary>
    ''' Passes the selected document to the label dialog through the shared 列印用SQL and PA values,
    ''' then shows the dialog modally, so this handler waits until it closes.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles 列印產品標籤_bt.Click
        If 單據編號_tb.Text = "" Then
            MsgBox("沒有選擇要列印的單號 。")
            Exit Sub
        End If
        列印用SQL = 單據編號_tb.Text
        PA = "銷售退貨單"
        列印_產品標籤介面.ShowDialog()
    End Sub

    ''' <summary>
    ''' Reloads the three dropdown sources and the summary grid; the detail grid and header fields
    ''' keep the last clicked document until another row is clicked.
    ''' </summary>
    Private Sub 重新整理ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 重新整理ToolStripMenuItem.Click
        ComboBox2下拉表單資料載入()
        ComboBox6下拉表單資料載入()
        ComboBox7下拉表單資料載入()
        Call Set_銷售清單() '刷新彙總清單
    End Sub

    ''' <summary>
    ''' Menu entries reuse the button handlers, including their check for a selected document.
    ''' </summary>
    Private Sub 列印退貨單ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 列印退貨單ToolStripMenuItem.Click
        列印退貨單_bt.PerformClick()
    End Sub

    Private Sub 列印產品標籤ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 列印產品標籤ToolStripMenuItem.Click
        列印產品標籤_bt.PerformClick()
    End Sub
End Class
End Namespace

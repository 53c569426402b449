' Runs a maintenance-request form built on three grids: 庫存_DGV lists stock items with a derived
' available quantity, 彙總_DGV lists documents, and 明細_DGV shows the lines of the document clicked
' in 彙總_DGV. Each grid and combo box is loaded by calling a query routine, then using the shared
' da or dr and closing conn when done. Start-up runs once from a timer tick after Shown: the combo
' lists, the document grid, and then selection of the first warehouse, whose handler loads the
' stock grid. Clicking a stock row fills the selection fields that the request-quantity check
' compares against.
Namespace ZENLATO
Partial Public Class 維修單申請
    Inherits Form

    '宣告副程式
    Private Sub Set_清單()
        庫存_DGV.DataSource = Nothing
        ' The grid is detached from its source before ds is cleared and refilled, so it never
        ' shows the cleared table while the new query loads.
        ds.Clear()
        '表頭高度調整-------
        庫存_DGV.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        庫存_DGV.ColumnHeadersHeight = 40
        '隱藏最後的空白行 
        庫存_DGV.AllowUserToAddRows = False
        庫存_DGV.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        '複選模式
        庫存_DGV.MultiSelect = True
        '帶入預設查詢--------------------------------------------------------------------
        SQL_業務系統管理.SQL_維修單申請清單()
        ' The fill reads the query that SQL_維修單申請清單 set up on the line above, so that call must
        ' come first.
        da.Fill(ds)
        庫存_DGV.DataSource = ds.Tables(0)
        ' Every column setting below is by index and assumes the query returns at least 15 columns
        ' in this order; the per-row loop further down instead looks cells up by column name.
        conn.Close()
        庫存_DGV.Columns(0).FillWeight = 130  '品號
        庫存_DGV.Columns(1).Visible = False  '規格
        庫存_DGV.Columns(2).Visible = False  '品名
        庫存_DGV.Columns(3).FillWeight = 350  '規格
        庫存_DGV.Columns(4).Visible = False  '庫房
        庫存_DGV.Columns(5).Visible = False  '料號
        庫存_DGV.Columns(6).Visible = False  '採購成本-未稅
        庫存_DGV.Columns(7).FillWeight = 85  '庫存 
        庫存_DGV.Columns(8).Visible = False  '庫存成本-台幣
        庫存_DGV.Columns(9).FillWeight = 85 '在途
        庫存_DGV.Columns(10).Visible = False  '在途成本-台幣
        庫存_DGV.Columns(11).FillWeight = 90  '申請在途
        庫存_DGV.Columns(12).Visible = False  '備貨成本-台幣
        庫存_DGV.Columns(13).FillWeight = 90 '申請數量
        庫存_DGV.Columns(14).Visible = False  '品號
        庫存_DGV.Columns(6).DefaultCellStyle.Format = "#,##0"
        庫存_DGV.Columns(7).DefaultCellStyle.Format = "#,##0"
        庫存_DGV.Columns(8).DefaultCellStyle.Format = "#,##0"
        庫存_DGV.Columns(9).DefaultCellStyle.Format = "#,##0"
        庫存_DGV.Columns(10).DefaultCellStyle.Format = "#,##0"
        庫存_DGV.Columns(11).DefaultCellStyle.Format = "#,##0"
        庫存_DGV.Columns(12).DefaultCellStyle.Format = "#,##0"
        庫存_DGV.Columns(13).DefaultCellStyle.Format = "#,##0"
        庫存_DGV.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter  '欄品號內容置中
        庫存_DGV.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter '欄品號標題置中
        庫存_DGV.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter  '欄位置中
        庫存_DGV.Columns(6).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter '欄位置中
        庫存_DGV.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter  '欄位置中
        庫存_DGV.Columns(7).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter '欄位置中
        庫存_DGV.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter  '欄位置中
        庫存_DGV.Columns(8).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter '欄位置中
        庫存_DGV.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter  '欄位置中
        庫存_DGV.Columns(9).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter '欄位置中
        庫存_DGV.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter  '欄位置中
        庫存_DGV.Columns(10).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter '欄位置中
        庫存_DGV.Columns(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter  '欄位置中
        庫存_DGV.Columns(11).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter '欄位置中
        庫存_DGV.Columns(12).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter  '欄位置中
        庫存_DGV.Columns(12).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter '欄位置中
        庫存_DGV.Columns(13).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter  '欄位置中
        庫存_DGV.Columns(13).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter '欄位置中
        庫存_DGV.Columns(0).ReadOnly = True
        庫存_DGV.Columns(3).ReadOnly = True
        庫存_DGV.Columns(4).ReadOnly = True
        庫存_DGV.Columns(5).ReadOnly = True
        庫存_DGV.Columns(6).ReadOnly = True
        庫存_DGV.Columns(7).ReadOnly = True
        庫存_DGV.Columns(8).ReadOnly = True
        庫存_DGV.Columns(9).ReadOnly = True
        庫存_DGV.Columns(10).ReadOnly = True
        庫存_DGV.Columns(11).ReadOnly = True
        庫存_DGV.Columns(12).ReadOnly = True
        庫存_DGV.Columns(13).ReadOnly = True
        庫存_DGV.Columns(7).DefaultCellStyle.BackColor = Color.MistyRose
        庫存_DGV.Columns(8).DefaultCellStyle.BackColor = Color.MistyRose
        庫存_DGV.Columns(9).DefaultCellStyle.BackColor = Color.LightYellow
        庫存_DGV.Columns(10).DefaultCellStyle.BackColor = Color.LightYellow
        庫存_DGV.Columns(11).DefaultCellStyle.BackColor = Color.LightGreen
        庫存_DGV.Columns(12).DefaultCellStyle.BackColor = Color.LightGreen
        ' Empty cells are set to 0 before the sum, because a database null turns into "" through
        ' ToString. Worked example: 庫存 10, 未入庫 empty (so 0), 未出庫 3 gives 可領用 = 10 + 0 - 3 = 7. The
        ' row-painting handler later tints rows whose 可領用 is 0.
        For i = 0 To 庫存_DGV.Rows.Count - 1
            If 庫存_DGV.Rows(i).Cells("未入庫").Value.ToString = "" Then 庫存_DGV.Rows(i).Cells("未入庫").Value = 0
            If 庫存_DGV.Rows(i).Cells("在途成本_台幣").Value.ToString = "" Then 庫存_DGV.Rows(i).Cells("在途成本_台幣").Value = 0
            If 庫存_DGV.Rows(i).Cells("未出庫").Value.ToString = "" Then 庫存_DGV.Rows(i).Cells("未出庫").Value = 0
            If 庫存_DGV.Rows(i).Cells("備貨成本_台幣").Value.ToString = "" Then 庫存_DGV.Rows(i).Cells("備貨成本_台幣").Value = 0
            庫存_DGV.Rows(i).Cells("可領用").Value = 庫存_DGV.Rows(i).Cells("庫存").Value + 庫存_DGV.Rows(i).Cells("未入庫").Value - 庫存_DGV.Rows(i).Cells("未出庫").Value
        Next
        供應商編號_tb.Text = ""
        料號_tb.Text = ""
        可出庫_tb.Text = "0"
        申請數_nud.Value = 0
    End Sub

    ''' <summary>
    ''' Loads the document list into 彙總_DGV using the same shared members as Set_清單, with ds1 in
    ''' place of ds. Clicking a row here drives the customer fields and the detail grid.
    ''' </summary>
    Private Sub Set_維修清單()
        彙總_DGV.DataSource = Nothing
        ds1.Clear()
        '表頭高度調整-------
        彙總_DGV.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        彙總_DGV.ColumnHeadersHeight = 25
        '隱藏最後的空白行 
        彙總_DGV.AllowUserToAddRows = False
        彙總_DGV.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        '複選模式
        彙總_DGV.MultiSelect = True
        '帶入預設查詢--------------------------------------------------------------------
        SQL_業務系統管理.SQL_維修單申請_彙總()
        ' The fill depends on SQL_維修單申請_彙總 having just run.
        da.Fill(ds1)
        彙總_DGV.DataSource = ds1.Tables(0)
        conn.Close()
        彙總_DGV.Columns(0).FillWeight = 150 '單據編號
        彙總_DGV.Columns(1).FillWeight = 90 '單據類別
        彙總_DGV.Columns(2).Visible = False '銷售下單
        彙總_DGV.Columns(3).FillWeight = 100 '客戶交期
        彙總_DGV.Columns(4).FillWeight = 80 '客戶編號
        彙總_DGV.Columns(5).FillWeight = 90 '業務員編號
        彙總_DGV.Columns(6).Visible = False '業務小組編號
        彙總_DGV.Columns(7).Visible = False '司機編號
        彙總_DGV.Columns(8).Visible = False '業務比例
        彙總_DGV.Columns(9).Visible = False '司機比例
        ' The ratio columns are hidden, but their empty values are still replaced with 0 row by
        ' row, using the same rule as the stock grid.
        For i = 0 To 彙總_DGV.Rows.Count - 1
            If 彙總_DGV.Rows(i).Cells("業務比例").Value.ToString = "" Then 彙總_DGV.Rows(i).Cells("業務比例").Value = 0
            If 彙總_DGV.Rows(i).Cells("司機比例").Value.ToString = "" Then 彙總_DGV.Rows(i).Cells("司機比例").Value = 0
        Next
    End Sub
    ''' <summary>
    ''' Loads the lines of the selected document into 明細_DGV. It is reached from a click on 彙總_DGV
    ''' after 列印用SQL has been set to that document number.
    ''' </summary>
    Private Sub Set_單據明細()
        明細_DGV.DataSource = Nothing
        ' ds2 is cleared with the grid detached, so lines from the previously clicked document do
        ' not remain.
        ds2.Clear()
        明細_DGV.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        明細_DGV.ColumnHeadersHeight = 25
        '隱藏最後的空白行 
        明細_DGV.AllowUserToAddRows = False
        明細_DGV.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        '複選模式
        明細_DGV.MultiSelect = True
        '帶入預設查詢--------------------------------------------------------------------
        SQL_業務系統管理.SQL_維修單申請_清單()
        ' The fill depends on SQL_維修單申請_清單 having just run.
        da.Fill(ds2)
        明細_DGV.DataSource = ds2.Tables(0)
        ' With EditOnEnter set below, only columns 7, 11 and 13 are left editable, because neither
        ' ReadOnly nor hidden covers them. Column 0 is hidden, and column 14 is hidden.
        conn.Close()
        明細_DGV.Columns(6).DefaultCellStyle.Format = "#,##0"
        明細_DGV.Columns(7).DefaultCellStyle.Format = "#,##0"
        明細_DGV.Columns(8).DefaultCellStyle.Format = "#,##0.0000"
        明細_DGV.Columns(9).DefaultCellStyle.Format = "#,##0"
        明細_DGV.Columns(10).DefaultCellStyle.Format = "#,##0"
        明細_DGV.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter  '欄位置中
        明細_DGV.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter '欄位置中
        明細_DGV.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter  '供應商編號欄位置中
        明細_DGV.Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter '供應商編號欄位置中
        明細_DGV.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter  '數量欄位置中
        明細_DGV.Columns(6).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter '數量欄位置中
        明細_DGV.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter  '數量欄位置中
        明細_DGV.Columns(7).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter '數量欄位置中
        明細_DGV.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter  '匯率欄位置中
        明細_DGV.Columns(8).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter '匯率欄位置中
        明細_DGV.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter  '台幣單價置中
        明細_DGV.Columns(9).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter '台幣單價置中
        明細_DGV.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter  '歷史售價置中
        明細_DGV.Columns(10).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter '歷史售價置中
        明細_DGV.Columns(12).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter  '計價單位置中
        明細_DGV.Columns(12).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter '計價單位置中
        明細_DGV.Columns(13).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter  '庫存量置中
        明細_DGV.Columns(13).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter '庫存量置中
        明細_DGV.Columns(0).Visible = False  '資料流水號
        明細_DGV.Columns(1).FillWeight = 30 '序號
        明細_DGV.Columns(2).FillWeight = 80 '供應商編號
        明細_DGV.Columns(3).FillWeight = 150  '料號
        明細_DGV.Columns(4).FillWeight = 80  '品名
        明細_DGV.Columns(5).FillWeight = 80  '屬性
        明細_DGV.Columns(6).FillWeight = 50  '申請數
        明細_DGV.Columns(7).FillWeight = 50  '已核准數
        明細_DGV.Columns(8).Visible = False  '匯率
        明細_DGV.Columns(9).Visible = False  '台幣單價
        明細_DGV.Columns(10).Visible = False  '歷史售價
        明細_DGV.Columns(11).FillWeight = 100 '客戶品號
        明細_DGV.Columns(12).FillWeight = 80 '計價單位
        明細_DGV.Columns(13).FillWeight = 50 '庫存量
        明細_DGV.Columns(14).Visible = False '客戶品號
        明細_DGV.EditMode = DataGridViewEditMode.EditOnEnter
        明細_DGV.Columns(1).ReadOnly = True
        明細_DGV.Columns(2).ReadOnly = True
        明細_DGV.Columns(3).ReadOnly = True
        明細_DGV.Columns(4).ReadOnly = True
        明細_DGV.Columns(5).ReadOnly = True
        明細_DGV.Columns(6).ReadOnly = True
        明細_DGV.Columns(8).ReadOnly = True
        明細_DGV.Columns(9).ReadOnly = True
        明細_DGV.Columns(10).ReadOnly = True
        明細_DGV.Columns(12).ReadOnly = True
        ' Column 1 is overwritten with a 1-based row number, so the first line shows 1 and the
        ' third shows 3, whatever the query returned there.
        For i = 0 To 明細_DGV.Rows.Count - 1
            明細_DGV(1, i).Value = i + 1
        Next
    End Sub

    'ComboBox1下拉表單資料載入
    Private Sub ComboBox1下拉表單資料載入()
        ' The warehouse and page lists are built by reading until dr.Read returns False; the list
        ' is cleared first so repeated loads do not duplicate entries.
        SQL_跨介面共用.SQL_物料頁碼清單()
        頁碼_cb.Items.Clear()
        ' Each row read adds one page entry, so an empty result leaves 頁碼_cb with no items.
        Do While dr.Read
            頁碼_cb.Items.Add(dr("頁碼"))
        Loop
        ' conn is closed only after the last row has been read.
        conn.Close()
    End Sub
    'ComboBox2下拉表單資料載入
    Private Sub ComboBox2下拉表單資料載入()
        ' 客戶_cb and 客戶編號_cb are filled in the same loop, so index i in one list is the same
        ' customer as index i in the other; the two SelectedIndexChanged handlers rely on this.
        SQL_跨介面共用.SQL_客戶資料表_下拉清單讀取()
        客戶_cb.Items.Clear()
        客戶編號_cb.Items.Clear()
        ' Both lists receive one item per row, which keeps their counts equal.
        Do While dr.Read
            客戶_cb.Items.Add(dr("簡稱"))
            客戶編號_cb.Items.Add(dr("編號"))
        Loop
        ' Closes conn once all rows are read.
        conn.Close()
    End Sub


    'ComboBox5下拉表單資料載入
    Private Sub ComboBox5下拉表單資料載入()
        '載入倉庫名稱清單-----------
        SQL_跨介面共用.SQL_倉名下拉清單()
        指定倉處_cb.Items.Clear()
        ' Each row adds one warehouse name. The timer tick then selects index 0, so this list
        ' needs at least one entry or that assignment throws.
        Do While dr.Read
            指定倉處_cb.Items.Add(dr("倉名"))
        Loop
        ' Closes conn once all rows are read.
        conn.Close()
    End Sub
    ''' <summary>
    ''' Selecting a warehouse looks up its code and then reloads the stock grid. Selecting index 0
    ''' from the timer tick is what produces the first stock load.
    ''' </summary>
    Private Sub ComboBox5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 指定倉處_cb.SelectedIndexChanged
        ' PA is assigned before the lookup call, and that order is kept.
        PA = 指定倉處_cb.Text
        SQL_跨介面共用.SQL_倉名編號取得()
        ' Only the first row is used. If no row comes back, 倉庫編號_tb keeps whatever value it held
        ' before.
        If dr.Read = True Then
            倉庫編號_tb.Text = dr("倉名編號")
        End If
        ' conn is closed before Set_清單, which runs its own query.
        conn.Close()
        ' The warehouse code is already in 倉庫編號_tb when the stock grid reloads.
        Set_清單()
    End Sub
    ''' <summary>
    ''' Makes the form a maximized child of ZENLATO and sets the initial control state. The fields
    ''' filled from grid clicks are disabled so they change only through those clicks. 依供應商排序_ch
    ''' starts checked, so the row separators group by column 0.
    ''' </summary>
    Private Sub 維修單申請_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MdiParent = ZENLATO
        '顯示最大化
        WindowState = FormWindowState.Maximized
        '自動適應大小
        AutoScroll = True
        依供應商排序_ch.Checked = True
        料號_tb.Enabled = False
        供應商編號_tb.Enabled = False
        可出庫_tb.Enabled = False
        單據編號_tb.Enabled = False
        選擇_tb.Enabled = False
        未出庫的維修單_rb.Checked = True
        加權成本_台幣_tb.Visible = False
        客戶編號_cb.Visible = False
        維修出庫_tb.Visible = False
    End Sub
    ''' <summary>
    ''' Data loading is not done here. Enabling the timer moves it to the first Tick, which comes
    ''' after the form has been shown.
    ''' </summary>
    Private Sub 介面開啟_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        計算分流.Enabled = True
    End Sub

    ''' <summary>
    ''' Runs the start-up loads once and then turns the timer off, so later ticks do nothing.
    ''' </summary>
    Private Sub 計算分流_Tick(sender As Object, e As EventArgs) Handles 計算分流.Tick
        ' The warehouse list has to be loaded before SelectedIndex = 0 below, since that selection
        ' fires the warehouse handler.
        ComboBox5下拉表單資料載入()
        ComboBox1下拉表單資料載入()
        ComboBox2下拉表單資料載入()
        ' The document grid loads before the warehouse selection triggers the stock grid load.
        Set_維修清單()
        指定倉處_cb.SelectedIndex = 0
        計算分流.Enabled = False
    End Sub

    ''' <summary>
    ''' Closing the form calls MyModule1.虛擬桌面開啟.
    ''' </summary>
    Private Sub 介面關閉_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        MyModule1.虛擬桌面開啟()

    End Sub

    '--------------------------------------------------------------------
    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 庫存_dgv.CellClick
        ' RowIndex -1 is the header row, which has no data to copy.
        If e.RowIndex = -1 Then
            Exit Sub
        End If
        供應商編號_tb.Text = 庫存_DGV.Rows(e.RowIndex).Cells("供應商編號").Value.ToString
        料號_tb.Text = 庫存_DGV.Rows(e.RowIndex).Cells("料號").Value.ToString
        加權成本_台幣_tb.Text = 庫存_DGV.Rows(e.RowIndex).Cells("加權成本_台幣").Value.ToString
        歷史售價_tb.Text = 庫存_DGV.Rows(e.RowIndex).Cells("售價").Value.ToString
        可出庫_tb.Text = Format(庫存_DGV.Rows(e.RowIndex).Cells("庫存").Value - 庫存_DGV.Rows(e.RowIndex).Cells("未出庫").Value, "#,##0")
        歷史售價_tb.Text = Format(Val(歷史售價_tb.Text), "#,##0")
    End Sub
    '分組分隔線-------------------
    Private Sub DataGridView1_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles 庫存_dgv.RowPostPaint
        ' A new pen is created on each row paint. The Finally block disposes it, including on the
        ' early Return paths.
        Dim drawPen As Pen
        drawPen = New Pen(Color.Blue, 2)
        Try
        ' The last row has no next row to compare with, so no separator is drawn under it.
        If e.RowIndex = 庫存_DGV.Rows.Count - 1 Then Return
        If 依供應商排序_ch.Checked = True Then
            ' While sorting by supplier, a blue line is drawn under any row whose column 0 differs
            ' from the row below it, which marks the end of each group.
            If 庫存_DGV(0, e.RowIndex).Value.ToString <> 庫存_DGV(0, e.RowIndex + 1).Value.ToString Then
                ' rfY1 holds the line's starting x: the row header width when row headers are
                ' shown, otherwise 0.
                Dim rfY1 As Integer = IIf(庫存_DGV.RowHeadersVisible, 庫存_DGV.RowHeadersWidth, 0)
                ' rfX1 is the bottom pixel row of the current row. For example, Top 100 and Height
                ' 22 give 100 + 22 - 1 = 121.
                Dim rfX1 As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
                ' The end x is the start plus the visible column widths, minus the horizontal
                ' scroll. For example, 40 + 800 - 100 = 740.
                Dim rfColW As Integer = rfY1 + 庫存_DGV.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 庫存_DGV.HorizontalScrollingOffset
                e.Graphics.DrawLine(drawPen, rfY1, rfX1, rfColW, rfX1)
                Return
            End If
        Else
            ' While sorting by product, the group boundary is taken from column 2 instead.
            If 庫存_DGV(2, e.RowIndex).Value.ToString <> 庫存_DGV(2, e.RowIndex + 1).Value.ToString Then
                Dim rfY1 As Integer = IIf(庫存_DGV.RowHeadersVisible, 庫存_DGV.RowHeadersWidth, 0)
                Dim rfX1 As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
                Dim rfColW As Integer = rfY1 + 庫存_DGV.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 庫存_DGV.HorizontalScrollingOffset
                e.Graphics.DrawLine(drawPen, rfY1, rfX1, rfColW, rfX1)
                Return
            End If
        End If
        ' This loop is reached only when no separator was drawn for the painted row. It tints
        ' every row whose 可領用 is 0 in pink.
        For i = 0 To 庫存_DGV.Rows.Count - 1
            If 庫存_DGV.Rows(i).Cells("可領用").Value = 0 Then
                庫存_DGV.Rows(i).DefaultCellStyle.BackColor = Color.LightPink
            End If
        Next
        Finally
            ' Runs on every exit from the Try, including the Returns above.
            drawPen.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Fills the document header fields from the clicked row and then loads that document's lines.
    ''' The customer lists are rebuilt first, which discards any keyword filter that was applied
    ''' through 客戶關鍵字_tb.
    ''' </summary>
    Private Sub DataGridView2_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 彙總_dgv.CellClick
        If e.RowIndex = -1 Then
            Exit Sub
        End If
        ' Reloading here runs a query, so conn is closed again before the next lookup.
        ComboBox2下拉表單資料載入()
        單據編號_tb.Text = 彙總_DGV.Rows(e.RowIndex).Cells("單據編號").Value.ToString
        客戶編號_cb.Text = 彙總_DGV.Rows(e.RowIndex).Cells("客戶編號").Value.ToString
        銷售下單_dtp.Value = 彙總_DGV.Rows(e.RowIndex).Cells("銷售下單").Value.ToString
        客戶交期_dtp.Value = 彙總_DGV.Rows(e.RowIndex).Cells("客戶交期").Value.ToString
        ' For the customer number CI00000000, the address fields come from a separate query. Other
        ' customers keep whatever the combo handlers filled in.
        If 客戶編號_cb.Text = "CI00000000" Then
            SQL_業務系統管理.SQL_維修單申請_客戶資料_零售二()
            ' Only the first returned row is used. With no row, the previous field values stay.
            If dr.Read = True Then
                客戶公司_tb.Text = dr("客戶名稱")
                電話_tb.Text = dr("電話")
                聯絡人_tb.Text = ""
                維修地址_tb.Text = dr("送貨地址")
                統編_tb.Text = dr("統一編號")
            End If
            ' Closes conn after reading the single row.
            conn.Close()

        End If
        列印用SQL = 單據編號_tb.Text
        ' 列印用SQL has already been set to this document number when the detail grid loads.
        Set_單據明細()
        '串明細

    End Sub

    ''' <summary>
    ''' Stores the clicked line's 資料流水號, which is the hidden column 0.
    ''' </summary>
    Private Sub DataGridView3_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 明細_dgv.CellClick
        If e.RowIndex = -1 Then
            Exit Sub
        End If
        選擇_tb.Text = 明細_DGV.Rows(e.RowIndex).Cells("資料流水號").Value.ToString
    End Sub
    ''' <summary>
    ''' Each cell entry recalculates every line: 台幣單價 = 單價 × 匯率, and 出貨成本_台幣 = 單價 × 匯率 × 數量. For
    ''' example, 2 × 30.5 = 61, and × 4 = 244. It also renumbers column 1.
    ''' </summary>
    Private Sub DataGridView3_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles 明細_dgv.CellEnter
        For i = 0 To 明細_DGV.Rows.Count - 1
            明細_DGV.Rows(i).Cells("台幣單價").Value = 明細_DGV.Rows(i).Cells("單價").Value * 明細_DGV.Rows(i).Cells("匯率").Value
            明細_DGV.Rows(i).Cells("出貨成本_台幣").Value = 明細_DGV.Rows(i).Cells("單價").Value * 明細_DGV.Rows(i).Cells("匯率").Value * 明細_DGV.Rows(i).Cells("數量").Value
            明細_DGV(1, i).Value = i + 1
        Next
    End Sub
    '-----------------------------------
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles 依供應商排序_ch.Click
        依供應商排序_ch.Checked = True
        依商品排序_ch.Checked = False
        ' The reload also clears the selected item fields and resets 申請數_nud to 0.
        Set_清單()
    End Sub

    ''' <summary>
    ''' This handler checks 依商品排序_ch, so the separators compare column 2.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles 依商品排序_ch.Click
        依供應商排序_ch.Checked = False
        依商品排序_ch.Checked = True
        Set_清單()
    End Sub

    ''' <summary>
    ''' Every keystroke reruns the keyword query and rebuilds both customer lists in step, so their
    ''' indexes stay aligned.
    ''' </summary>
    Private Sub TextBox5_TextChanged(sender As Object, e As EventArgs) Handles 客戶關鍵字_tb.TextChanged
        ' PA takes the keyword text before the query call.
        PA = 客戶關鍵字_tb.Text
        SQL_業務系統管理.SQL_維修單申請_客戶資料表關鍵字查詢()
        客戶_cb.Items.Clear()
        客戶編號_cb.Items.Clear()
        Do While dr.Read
            客戶_cb.Items.Add(dr("簡稱"))
            客戶編號_cb.Items.Add(dr("編號"))
        Loop
        ' Closes conn after all matching rows are read.
        conn.Close()
    End Sub

    ''' <summary>
    ''' Every text change rebuilds the whole stock grid and resets the selection fields at the end
    ''' of Set_清單.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles 物料關鍵字_tb.TextChanged
        Set_清單()
    End Sub

    ''' <summary>
    ''' Choosing a page rebuilds the stock grid the same way.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 頁碼_cb.SelectedIndexChanged
        Set_清單()
    End Sub

    ''' <summary>
    ''' For customer CI00000000 the fields are blanked. For any other customer they are filled from
    ''' a query. The grid-click path fills CI00000000 from a different query.
    ''' </summary>
    Private Sub 客戶資料()
        ' conn is closed before this method's own query runs.
        conn.Close()
        If 客戶編號_cb.Text = "CI00000000" Then
            客戶公司_tb.Text = ""
            電話_tb.Text = ""
            聯絡人_tb.Text = ""
            維修地址_tb.Text = ""
            統編_tb.Text = ""
        Else
            SQL_業務系統管理.SQL_維修單申請_客戶資料_銷售二()
            ' Only the first returned row is used. ToString turns a null column into an empty
            ' field.
            If dr.Read = True Then
                客戶公司_tb.Text = dr("店名").ToString
                電話_tb.Text = dr("電話").ToString
                聯絡人_tb.Text = dr("聯絡人").ToString
                維修地址_tb.Text = dr("送貨地址").ToString
                統編_tb.Text = dr("統編").ToString
            End If
            conn.Close()
        End If
    End Sub
    ''' <summary>
    ''' Copies the index to the matching number list, which works only because both lists were
    ''' filled in the same order.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 客戶_cb.SelectedIndexChanged
        客戶編號_cb.SelectedIndex = 客戶_cb.SelectedIndex
        客戶資料()
    End Sub

    ''' <summary>
    ''' The reverse sync: the number list drives the name list by the same index.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 客戶編號_cb.SelectedIndexChanged
        客戶_cb.SelectedIndex = 客戶編號_cb.SelectedIndex
        客戶資料()
    End Sub
    ''' <summary>
    ''' Rejects a request larger than the available quantity and resets it to 0. Group separators
    ''' are removed first because Val stops at the first comma, so "1,234" would otherwise read as
    ''' 1. With "1,234" shown, a request of 1300 exceeds 1234 and is rejected.
    ''' </summary>
    Private Sub NumericUpDown1_ValueChanged(sender As Object, e As EventArgs) Handles 申請數_nud.TextChanged
        ' Set_清單 leaves 可出庫_tb at "0", so any positive request is rejected until a stock row has
        ' been clicked.
        If Convert.ToDouble(申請數_nud.Value) > Val(可出庫_tb.Text.Replace(System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberGroupSeparator, "")) Then
            MsgBox("可申請數只剩下 " & 可出庫_tb.Text & " ，不可大於可申請數。")
            申請數_nud.Value = 0
        End If
    End Sub
    ''' <summary>
    ''' Sets DTP (yyyy/MM/dd), DTP1 (yyyyMMdd, no separators) and DTP2 (the customer due date) in
    ''' all three branches. Only the source of DTP and DTP1 changes.
    ''' </summary>
    Private Sub Set_日期格式轉換()
        ' An empty document number counts as a new document.
        If 單據編號_tb.Text = "" Then
            ' For a new document, unless 非當天日期_ch is checked, the document date is today's date
            ' instead of the picker's value.
            If 非當天日期_ch.Checked = False Then
                DTP = Format(Today(), "yyyy/MM/dd") '轉換 yyyy/MM/dd
                DTP1 = Format(Today(), "yyyyMMdd") '轉換 yyyyMMdd
                DTP2 = Format(客戶交期_dtp.Value, "yyyy/MM/dd")
            Else
                ' When 非當天日期_ch is checked, a new document takes its date from 銷售下單_dtp.
                DTP = Format(銷售下單_dtp.Value, "yyyy/MM/dd") '轉換 yyyy/MM/dd
                DTP1 = Format(銷售下單_dtp.Value, "yyyyMMdd") '轉換 yyyyMMdd
                DTP2 = Format(客戶交期_dtp.Value, "yyyy/MM/dd")
            End If
        Else
            ' An existing document keeps the date shown in 銷售下單_dtp, which was filled from the
            ' grid click.
            DTP = Format(銷售下單_dtp.Value, "yyyy/MM/dd") '轉換 yyyy/MM/dd
            DTP1 = Format(銷售下單_dtp.Value, "yyyyMMdd") '轉換 yyyyMMdd
            DTP2 = Format(客戶交期_dtp.Value, "yyyy/MM/dd")
        End If
    End Sub
End Class
End Namespace

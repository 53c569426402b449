' A Windows Forms purchase-order request screen: it lists materials, existing orders and the lines
' of a selected order, and writes new or edited lines to a warehouse detail table. Every database
' step follows the same pattern: call an SQL_ helper, then consume the shared da or dr it leaves
' ready, then close the shared conn. Values are passed to those helpers through shared fields (PA,
' PA1–PA9, NU1–NU5, DTP, DTP2, ESTR), so these must be assigned just before each call. Cost
' columns and controls appear only when 全域變數.CC(60) is True. NT-dollar line totals are recomputed
' in the grid, and their sum is shown in 總金額_tb.
Namespace ZENLATO
Partial Public Class 採購單申請
    Inherits System.Windows.Forms.Form

#Region "副程式"
    ''' <summary>
    ''' Clearing ds before the query matters because da.Fill appends rows to an existing table, so a
    ''' reload would otherwise duplicate the list. Columns are then hidden and styled by position,
    ''' so the column order of both material queries must stay aligned with these indices.
    ''' </summary>
    Private Sub Set_物料清單()
        物料檔案_dgv.DataSource = Nothing
        ds.Clear()
        物料檔案_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        物料檔案_dgv.ColumnHeadersHeight = 25
        物料檔案_dgv.AllowUserToAddRows = False
        物料檔案_dgv.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        物料檔案_dgv.MultiSelect = True
        ' The supplier-filtered query runs only when 指定廠商_ch is ticked and a supplier code is
        ' present. It takes the page, the code and the keyword; in every other case the plain list
        ' query is used.
        If 指定廠商_ch.Checked = False Or 供應商編號_cb.Text = "" Then
            SQL_採購系統管理.SQL_採購單申請_物料清單()
        Else
            SQL_採購系統管理.SQL_採購單申請_物料清單1(頁碼_cb.Text, 供應商編號_cb.Text, 物料關鍵字_tb.Text)
        End If
        ' da is prepared by the SQL_ call just above. Fill must run before the DataSource is
        ' rebound and before any column is touched, because the column indices below only exist
        ' after binding.
        da.Fill(ds)
        物料檔案_dgv.DataSource = ds.Tables(0)
        ' The connection is closed straight after reading, as in every query step of this form.
        conn.Close()
        物料檔案_dgv.Columns(0).Visible = False
        物料檔案_dgv.Columns(1).FillWeight = 10 '分類
        物料檔案_dgv.Columns(2).FillWeight = 20 '名稱
        物料檔案_dgv.Columns(4).Visible = False
        物料檔案_dgv.Columns(5).Visible = False
        物料檔案_dgv.Columns(6).Visible = False
        物料檔案_dgv.Columns(7).Visible = False
        物料檔案_dgv.Columns(8).Visible = False
        物料檔案_dgv.Columns(9).Visible = False
        物料檔案_dgv.Columns(10).Visible = False
        '----------------------------------權限判別----------------------------------
        If 全域變數.CC(60) = True Then
            物料檔案_dgv.Columns(3).FillWeight = 5 '成本
        Else
            物料檔案_dgv.Columns(3).Visible = False
        End If
        '----------------------------------------------------------------------------
        物料檔案_dgv.Columns(3).DefaultCellStyle.Format = "#,##0"
        物料檔案_dgv.Columns(4).DefaultCellStyle.Format = "#,##0"
        物料檔案_dgv.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        物料檔案_dgv.Columns(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        物料檔案_dgv.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        物料檔案_dgv.Columns(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        物料檔案_dgv.Columns(1).ReadOnly = True
        物料檔案_dgv.Columns(2).ReadOnly = True
        物料檔案_dgv.Columns(3).ReadOnly = True
        物料檔案_dgv.Columns(4).ReadOnly = True
        物料檔案_dgv.Columns(5).ReadOnly = True
        物料檔案_dgv.Columns(6).ReadOnly = True
        物料檔案_dgv.Columns(7).ReadOnly = True
        物料檔案_dgv.Columns(8).ReadOnly = True
        物料檔案_dgv.Columns(9).ReadOnly = True
        物料檔案_dgv.Columns(10).ReadOnly = True
        物料檔案_dgv.Columns(0).ReadOnly = True
    End Sub

    ''' <summary>
    ''' Rebinds the order summary grid to ds1 by the same clear-query-fill-close pattern. Column 2
    ''' is hidden but still bound, so the click handler can read values from it by name.
    ''' </summary>
    Private Sub Set_採購清單()
        彙總_dgv.DataSource = Nothing
        ds1.Clear()
        彙總_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        彙總_dgv.ColumnHeadersHeight = 25
        彙總_dgv.AllowUserToAddRows = False
        彙總_dgv.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        彙總_dgv.MultiSelect = True
        SQL_採購系統管理.SQL_採購單申請_單號彙總()
        da.Fill(ds1)
        彙總_dgv.DataSource = ds1.Tables(0)
        conn.Close()
        彙總_dgv.Columns(0).FillWeight = 135 '單據編號
        彙總_dgv.Columns(1).FillWeight = 90 '採購下單
        彙總_dgv.Columns(2).Visible = False
        彙總_dgv.Columns(3).FillWeight = 100 '交期
        彙總_dgv.Columns(4).FillWeight = 90 '總金額
    End Sub
    ''' <summary>
    ''' Loads the detail lines into ds2, numbers column 1 as 1, 2, 3…, unticks every 選擇 flag and
    ''' sums 台幣總價 into 總金額_tb.
    ''' </summary>
    Private Sub Set_單據明細()
        明細_dgv.DataSource = Nothing
        ds2.Clear()
        明細_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        明細_dgv.ColumnHeadersHeight = 25
        明細_dgv.AllowUserToAddRows = False
        明細_dgv.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        明細_dgv.MultiSelect = True
        SQL_採購系統管理.SQL_採購單申請明細()
        da.Fill(ds2)
        明細_dgv.DataSource = ds2.Tables(0)
        conn.Close()
        總金額_tb.Text = "0"
        For i = 0 To 明細_dgv.Rows.Count - 1
            明細_dgv.Item(1, i).Value = i + 1
            總金額_tb.Text = Val(總金額_tb.Text) + 明細_dgv.Rows(i).Cells("台幣總價").Value
            明細_dgv.Rows(i).Cells("選擇").Value = False
        Next
        總金額_tb.Text = Format(Val(總金額_tb.Text), "#,#00")
        明細_dgv.Columns(7).DefaultCellStyle.Format = "#,##0"
        明細_dgv.Columns(8).DefaultCellStyle.Format = "#,##0.00"
        明細_dgv.Columns(9).DefaultCellStyle.Format = "#,##0.00"
        明細_dgv.Columns(10).DefaultCellStyle.Format = "#,##0"
        明細_dgv.Columns(11).DefaultCellStyle.Format = "#,##0"
        明細_dgv.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        明細_dgv.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        明細_dgv.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        明細_dgv.Columns(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        明細_dgv.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        明細_dgv.Columns(7).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        明細_dgv.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        明細_dgv.Columns(8).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        明細_dgv.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        明細_dgv.Columns(9).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        明細_dgv.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        明細_dgv.Columns(10).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        明細_dgv.Columns(13).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        明細_dgv.Columns(13).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        明細_dgv.Columns(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        明細_dgv.Columns(11).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        明細_dgv.Columns(0).Visible = False
        明細_dgv.Columns(1).FillWeight = 50
        明細_dgv.Columns(2).Visible = False
        明細_dgv.Columns(3).FillWeight = 80
        明細_dgv.Columns(4).FillWeight = 200
        明細_dgv.Columns(5).Visible = False
        明細_dgv.Columns(6).Visible = False
        明細_dgv.Columns(7).FillWeight = 60
        明細_dgv.Columns(12).FillWeight = 100
        明細_dgv.Columns(13).FillWeight = 80
        明細_dgv.Columns(14).Visible = False
        明細_dgv.Columns(15).Visible = False
        明細_dgv.Columns(16).Visible = False
        明細_dgv.Columns(17).Visible = False
        明細_dgv.Columns(18).FillWeight = 50
        '----------------------------------權限判別----------------------------------
        If 全域變數.CC(60) = True Then
            明細_dgv.Columns(8).FillWeight = 60
            明細_dgv.Columns(9).FillWeight = 60
            明細_dgv.Columns(10).FillWeight = 60
            明細_dgv.Columns(11).FillWeight = 65
        Else
            明細_dgv.Columns(8).Visible = False
            明細_dgv.Columns(9).Visible = False
            明細_dgv.Columns(10).Visible = False
            明細_dgv.Columns(11).Visible = False
        End If
        '----------------------------------------------------------------------------


        明細_dgv.EditMode = DataGridViewEditMode.EditOnEnter
        明細_dgv.Columns(1).ReadOnly = True
        明細_dgv.Columns(3).ReadOnly = True
        明細_dgv.Columns(4).ReadOnly = True
        明細_dgv.Columns(5).ReadOnly = True
        明細_dgv.Columns(6).ReadOnly = True
        明細_dgv.Columns(9).ReadOnly = True
        明細_dgv.Columns(10).ReadOnly = True
        明細_dgv.Columns(11).ReadOnly = True
        明細_dgv.Columns(13).ReadOnly = True
    End Sub

    ''' <summary>
    ''' Clearing Items before refilling keeps repeated loads from stacking duplicate page numbers.
    ''' </summary>
    Private Sub ComboBox1下拉表單資料載入()
        SQL_跨介面共用.SQL_物料頁碼清單()
        頁碼_cb.Items.Clear()
        While dr.Read
            頁碼_cb.Items.Add(dr.Item("頁碼"))
        End While
        conn.Close()
    End Sub
    ''' <summary>
    ''' Names and codes are added in the same loop, so an index in 供應商_cb always points at the
    ''' matching code in 供應商編號_cb. The two SelectedIndexChanged handlers depend on this pairing.
    ''' </summary>
    Private Sub ComboBox2下拉表單資料載入()
        SQL_跨介面共用.SQL_供應商資料表下拉清單()
        供應商_cb.Items.Clear()
        供應商編號_cb.Items.Clear()
        While dr.Read
            供應商_cb.Items.Add(dr.Item("簡稱"))
            供應商編號_cb.Items.Add(dr.Item("編號"))
        End While
        conn.Close()
    End Sub
#End Region

#Region "按鈕閃現說明"

    ''' <summary>
    ''' Each hover re-assigns the button's tooltip text; SetToolTip replaces whatever text was set
    ''' before.
    ''' </summary>
    Private Sub 關鍵字查詢_bt_MouseEnter(sender As Object, e As EventArgs) Handles 關鍵字查詢_bt.MouseEnter
        ToolTip1.SetToolTip(關鍵字查詢_bt, "關鍵字查詢")
    End Sub
    Private Sub 新增_bt_MouseEnter(sender As Object, e As EventArgs) Handles 新增_bt.MouseEnter
        ToolTip1.SetToolTip(新增_bt, "新增採購單")
    End Sub
    Private Sub 修改存檔_bt_MouseEnter(sender As Object, e As EventArgs) Handles 修改存檔_bt.MouseEnter
        ToolTip1.SetToolTip(修改存檔_bt, "修改存檔")
    End Sub
    Private Sub 刪除採購單中選中的物料_bt_MouseEnter(sender As Object, e As EventArgs) Handles 刪除採購單中選中的物料_bt.MouseEnter
        ToolTip1.SetToolTip(刪除採購單中選中的物料_bt, "刪除採購單中選中的物料")
    End Sub
    Private Sub 列印產品標籤_bt_MouseEnter(sender As Object, e As EventArgs) Handles 列印產品標籤_bt.MouseEnter
        ToolTip1.SetToolTip(列印產品標籤_bt, "列印產品標籤")
    End Sub
    Private Sub 列印採購單_bt_MouseEnter(sender As Object, e As EventArgs) Handles 列印採購單_bt.MouseEnter
        ToolTip1.SetToolTip(列印採購單_bt, "列印採購單")
    End Sub
#End Region

    ''' <summary>
    ''' Attaches the form as a maximised MDI child of ZENLATO. It disables the header text boxes
    ''' that only code fills, and shows or hides the cost labels, inputs and rate button according
    ''' to CC(60).
    ''' </summary>
    Private Sub 採購單申請_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = ZENLATO
        Me.WindowState = FormWindowState.Maximized
        Me.AutoScroll = True
        單據編號_tb.Enabled = False
        料號_tb.Enabled = False
        選擇_tb.Enabled = False
        未完全入庫的單據_rb.Checked = True
        供應商編號_cb.Visible = False '不顯示
        '----------------------------------權限判別----------------------------------
        If 全域變數.CC(60) = True Then
            Label21.Visible = True '成本
            總金額_tb.Visible = True '成本
            Label17.Visible = True '成本
            採購金額_nud.Visible = True '成本
            Label18.Visible = True '成本
            匯率_nud.Visible = True '成本
            修改匯率_bt.Visible = True '成本
        Else
            Label21.Visible = False '成本
            總金額_tb.Visible = False '成本
            Label17.Visible = False '成本
            採購金額_nud.Visible = False '成本
            Label18.Visible = False '成本
            匯率_nud.Visible = False '成本
            修改匯率_bt.Visible = False '成本
        End If
        '----------------------------------------------------------------------------
        Panel1.SendToBack()
    End Sub

    ''' <summary>
    ''' Loading is deferred to the timer so the form is painted before the queries run.
    ''' </summary>
    Private Sub 介面開啟_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        計算分流.Enabled = True
    End Sub
    ''' <summary>
    ''' Combo boxes are filled first, then both grids. The timer is switched off only after all four
    ''' loads, so an exception in any of them leaves it enabled and the tick runs again.
    ''' </summary>
    Private Sub 計算分流_Tick(sender As Object, e As EventArgs) Handles 計算分流.Tick
        ComboBox1下拉表單資料載入()
        ComboBox2下拉表單資料載入()
        Set_採購清單()
        Set_物料清單()
        計算分流.Enabled = False
    End Sub
    Private Sub 介面關閉_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        MyModule1.虛擬桌面開啟()
    End Sub

    ''' <summary>
    ''' A header click has RowIndex -1 and is ignored. Otherwise the row's 料號 and 成本 are copied into
    ''' the header inputs; the string is converted implicitly into the NumericUpDown value.
    ''' </summary>
    Private Sub 物料檔案_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 物料檔案_dgv.CellClick
        If e.RowIndex = -1 Then Exit Sub
        料號_tb.Text = 物料檔案_dgv.Rows(e.RowIndex).Cells("料號").Value.ToString '採購單單頭賦值
        採購金額_nud.Value = 物料檔案_dgv.Rows(e.RowIndex).Cells("成本").Value.ToString
    End Sub

    ''' <summary>
    ''' PerformClick runs 新增物料_bt's Click handlers synchronously, so they see 申請數_nud as 1 before it
    ''' drops back to 0. A double-click therefore adds a one-unit line at the row's cost.
    ''' </summary>
    Private Sub 物料檔案_dgv_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles 物料檔案_dgv.CellDoubleClick
        If e.RowIndex = -1 Then Exit Sub
        料號_tb.Text = 物料檔案_dgv.Rows(e.RowIndex).Cells("料號").Value.ToString '採購單單頭賦值
        採購金額_nud.Value = Convert.ToDecimal(物料檔案_dgv.Rows(e.RowIndex).Cells("成本").Value)
        申請數_nud.Value = 1
        新增物料_bt.PerformClick()
        申請數_nud.Value = 0
    End Sub

    Private Sub DataGridView2_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 彙總_dgv.CellClick
        If e.RowIndex = -1 Then Exit Sub
        ' PA is the shared keyword that 供應商關鍵字_tb's handler sets, and it is reset around this
        ' query so a keyword typed earlier does not carry into it.
        PA = ""
        SQL_跨介面共用.SQL_供應商資料表關鍵字查詢()
        供應商_cb.Items.Clear()
        供應商編號_cb.Items.Clear()
        While dr.Read
            供應商_cb.Items.Add(dr.Item("簡稱"))
            供應商編號_cb.Items.Add(dr.Item("編號"))
        End While
        conn.Close()
        PA = ""
        單據編號_tb.Text = 彙總_dgv.Rows(e.RowIndex).Cells("單據編號").Value.ToString '採購單單頭賦值
        供應商編號_cb.Text = 彙總_dgv.Rows(e.RowIndex).Cells("供應商編號").Value.ToString
        採購下單_dtp.Value = 彙總_dgv.Rows(e.RowIndex).Cells("採購下單").Value.ToString
        供應商交期_dtp.Value = 彙總_dgv.Rows(e.RowIndex).Cells("交期").Value.ToString
        ' Loads the lines only after the order number, supplier code and dates from the clicked
        ' summary row are in the header.
        Set_單據明細()
    End Sub

    ''' <summary>
    ''' Makes 選擇 behave like a single choice: every row is unticked, then the clicked row is ticked
    ''' and its 資料流水號 is stored in 選擇_tb.
    ''' </summary>
    Private Sub DataGridView3_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 明細_dgv.CellClick
        If e.RowIndex = -1 Then Exit Sub
        選擇_tb.Text = 明細_dgv.Rows(e.RowIndex).Cells("資料流水號").Value.ToString
        For i = 0 To 明細_dgv.Rows.Count - 1
            明細_dgv.Rows(i).Cells("選擇").Value = False
        Next
        明細_dgv.Rows(e.RowIndex).Cells("選擇").Value = True
    End Sub

    ''' <summary>
    ''' Runs on every cell entry, so edits to 單價, 匯率 or 數量 are reflected once the user moves to
    ''' another cell. Example: 單價 2.5 × 匯率 30 = 台幣單價 75; × 數量 4 = 台幣總價 300. The rows are renumbered
    ''' and re-totalled with the same text-then-format steps as Set_單據明細.
    ''' </summary>
    Private Sub DataGridView3_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles 明細_dgv.CellEnter
        總金額_tb.Text = "0"
        For i = 0 To 明細_dgv.Rows.Count - 1
            明細_dgv.Rows(i).Cells("台幣單價").Value = 明細_dgv.Rows(i).Cells("單價").Value * 明細_dgv.Rows(i).Cells("匯率").Value
            明細_dgv.Rows(i).Cells("台幣總價").Value = 明細_dgv.Rows(i).Cells("單價").Value * 明細_dgv.Rows(i).Cells("匯率").Value * 明細_dgv.Rows(i).Cells("數量").Value
            明細_dgv.Item(1, i).Value = i + 1
            總金額_tb.Text = Val(總金額_tb.Text) + 明細_dgv.Rows(i).Cells("台幣總價").Value
        Next
        總金額_tb.Text = Format(Val(總金額_tb.Text), "#,#00")
    End Sub

    ''' <summary>
    ''' Despite its name, this is bound to TextChanged, so both typing a page and picking one reload
    ''' the material list.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 頁碼_cb.TextChanged
        Set_物料清單()
    End Sub

    ''' <summary>
    ''' Enter reloads the material list, and SuppressKeyPress keeps the key from reaching the text
    ''' box itself.
    ''' </summary>
    Private Sub 物料關鍵字_tb_KeyDown(sender As Object, e As KeyEventArgs) Handles 物料關鍵字_tb.KeyDown
        If e.KeyCode = Keys.Enter Then
            Set_物料清單()
            e.SuppressKeyPress = True
        End If
    End Sub 'KeyDown事件繫結文字方塊

    ''' <summary>
    ''' Every keystroke re-queries suppliers using the text as keyword in PA, refills both paired
    ''' combos, and then clears PA so later queries that read it start empty.
    ''' </summary>
    Private Sub TextBox5_TextChanged(sender As Object, e As EventArgs) Handles 供應商關鍵字_tb.TextChanged
        PA = 供應商關鍵字_tb.Text
        SQL_跨介面共用.SQL_供應商資料表關鍵字查詢()
        供應商_cb.Items.Clear()
        供應商編號_cb.Items.Clear()
        While dr.Read
            供應商_cb.Items.Add(dr.Item("簡稱"))
            供應商編號_cb.Items.Add(dr.Item("編號"))
        End While
        conn.Close()
        PA = ""
    End Sub

    ''' <summary>
    ''' Fills the supplier header fields from the first record the query returns. If nothing is
    ''' found, the fields keep their previous values. With 指定廠商_ch ticked, the material list is then
    ''' re-filtered to this supplier.
    ''' </summary>
    Private Sub 供應商資料()

        SQL_採購系統管理.SQL_採購單申請_供應商資料表讀取()
        If dr.Read Then
            供應商_tb.Text = dr.Item("名稱").ToString '採購單單頭賦值
            公司電話1_tb.Text = dr.Item("公司電話1").ToString '採購單單頭賦值
            公司電話2_tb.Text = dr.Item("公司電話2").ToString '採購單單頭賦值
            傳真1_tb.Text = dr.Item("傳真1").ToString '採購單單頭賦值
            郵號1_tb.Text = dr.Item("郵遞區號1").ToString '採購單單頭賦值
            地址1_tb.Text = dr.Item("地址1").ToString '採購單單頭賦值
            郵號2_tb.Text = dr.Item("郵遞區號2").ToString '採購單單頭賦值
            地址2_tb.Text = dr.Item("地址2").ToString '採購單單頭賦值
            統編_tb.Text = dr.Item("統一編號").ToString '採購單單頭賦值
            付款方式_tb.Text = dr.Item("付款方式").ToString '採購單單頭賦值
        End If
        conn.Close()
        If 指定廠商_ch.Checked = True Then Set_物料清單()

    End Sub
    ''' <summary>
    ''' Copies the index into the paired code combo before loading supplier data, keeping name and
    ''' code in step.
    ''' </summary>
    Private Sub 供應商_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 供應商_cb.SelectedIndexChanged
        供應商編號_cb.SelectedIndex = 供應商_cb.SelectedIndex
        供應商資料()
    End Sub
    ''' <summary>
    ''' Mirror of the name-combo handler, used when the code changes, for example when the order row
    ''' click sets 供應商編號_cb.Text.
    ''' </summary>
    Private Sub 供應商編號_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 供應商編號_cb.SelectedIndexChanged
        供應商_cb.SelectedIndex = 供應商編號_cb.SelectedIndex
        供應商資料()
    End Sub

    ''' <summary>
    ''' DTP and DTP2 are read by Set_新增明細, and DTP2 by 存檔1, so this must run before those whenever
    ''' either date picker has changed.
    ''' </summary>
    Private Sub Set_日期格式轉換()
        DTP = Format(採購下單_dtp.Value, "yyyy/MM/dd")
        DTP1 = Format(採購下單_dtp.Value, "yyyyMMdd")
        DTP2 = Format(供應商交期_dtp.Value, "yyyy/MM/dd")
    End Sub
    ''' <summary>
    ''' Takes the last eight characters of the newest 資料流水號, adds 1 and zero-pads back to eight
    ''' digits behind "WD". Example: "WD00000123" → 123 → 124 → "WD00000124". With no existing row,
    ''' EDR starts at 0, giving "WD00000001".
    ''' </summary>
    Private Sub Set_自動生成流水號()
        SQL_跨介面共用.SQL_倉儲明細表流水號最後一筆()
        If dr.Read Then
            EDR = Double.Parse(Microsoft.VisualBasic.Right(dr.Item("資料流水號").ToString, 8))
        Else
            EDR = 0
        End If
        conn.Close()
        EDR += 1
        If EDR < 10 Then
            ESTR = "WD0000000" & EDR
        ElseIf EDR > 9 And EDR < 100 Then
            ESTR = "WD000000" & EDR
        ElseIf EDR > 99 And EDR < 1000 Then
            ESTR = "WD00000" & EDR
        ElseIf EDR > 999 And EDR < 10000 Then
            ESTR = "WD0000" & EDR
        ElseIf EDR > 9999 And EDR < 100000 Then
            ESTR = "WD000" & EDR
        ElseIf EDR > 99999 And EDR < 1000000 Then
            ESTR = "WD00" & EDR
        ElseIf EDR > 999999 And EDR < 10000000 Then
            ESTR = "WD0" & EDR
        ElseIf EDR > 9999999 Then
            ESTR = "WD" & EDR
        End If
    End Sub
    ''' <summary>
    ''' Inserts one warehouse detail line for the header's material, using ESTR as its serial.
    ''' Set_自動生成流水號 and Set_日期格式轉換 must therefore run first, or a stale serial or date is written.
    ''' </summary>
    Private Sub Set_新增明細()
        PA1 = 料號_tb.Text
        SQL_跨介面共用.SQL_物料資料庫成本查詢()
        If dr.Read Then
            ' The entered price becomes the material's stored cost only when that cost is still 0;
            ' a non-zero cost is left untouched.
            If dr.Item("成本") = 0 Then
                NU1 = 採購金額_nud.Value
                PA1 = 料號_tb.Text
                SQL_跨介面共用.SQL_物料資料庫成本修改()
                conn.Close()
            Else
                conn.Close()
            End If
        End If
        PA1 = ESTR
        PA2 = 單據編號_tb.Text
        PA3 = 供應商編號_cb.Text
        PA4 = 料號_tb.Text
        NU1 = 採購金額_nud.Value
        NU2 = 匯率_nud.Value
        NU3 = 申請數_nud.Value
        ' The line is created with the requested amount in NU3 and 0 in NU4, under the fixed type
        ' "採購入庫".
        NU4 = 0 '數量()
        PA5 = "採購入庫"
        PA6 = DTP
        PA7 = ""
        NU5 = 0
        PA8 = ""
        PA9 = DTP2
        SQL_跨介面共用.SQL_倉儲明細表新增()
        conn.Close()
        MsgBox("資料新增完畢 。")
        ' Both grids are reloaded so the new line and any updated cost appear at once.
        Set_單據明細()
        Set_物料清單()
    End Sub
    ''' <summary>
    ''' Saves edited price, quantity and note for each detail line, but only for lines whose 入庫日期 is
    ''' still empty. Lines already received are left unchanged and counted.
    ''' </summary>
    Private Sub 存檔1()
        Dim 無庫存數據 As Integer = 0
        For i = 0 To 明細_dgv.Rows.Count - 1
            資料數 = 明細_dgv.Rows.Count
            MyModule1.進度條()
            ' PA1 first carries the serial for the date lookup and is then reused for the note.
            ' The update therefore receives the serial through PA3.
            PA1 = 明細_dgv.Rows(i).Cells("資料流水號").Value
            SQL_跨介面共用.SQL_倉儲明細表_入庫日期讀取()
            If dr.Read Then
                If dr.Item("入庫日期").ToString = "" Then
                    NU1 = 明細_dgv.Rows(i).Cells("單價").Value
                    NU2 = 明細_dgv.Rows(i).Cells("數量").Value
                    PA1 = 明細_dgv.Rows(i).Cells("備註").Value
                    PA2 = DTP2
                    PA3 = 明細_dgv.Rows(i).Cells("資料流水號").Value
                    ' The order date is passed directly as a formatted argument, while the
                    ' delivery date travels through PA2 from DTP2.
                    SQL_跨介面共用.SQL_採購單申請_倉儲明細表修改_入庫(Format(採購下單_dtp.Value, "yyyy/MM/dd"))
                    conn.Close()
                Else
                    conn.Close()
                    無庫存數據 += 1
                End If
            End If
        Next
        ' Resets the shared progress bar on the parent form and the 最終數 counter once the loop
        ' ends.
        ZENLATO.ToolStripProgressBar1.Value = 0
        最終數 = 0
        ' A message appears only when at least one line was skipped because it had already been
        ' received.
        If 無庫存數據 = 0 Then Exit Sub
        MsgBox("共有 " & 無庫存數據 & "筆資料已入庫，沒有變更。")
    End Sub

End Class
End Namespace

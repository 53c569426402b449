' A form that lists document summaries in one grid and, when a summary row is clicked, copies that
' row's fields into the header controls and loads a detail grid that is renumbered, totalled and
' limited to one checked row. Each load calls a helper on SQL_採購系統管理 or SQL_跨介面共用, then reads
' through the shared da or dr and closes the shared conn. The steps must stay in that order
' because each helper sets up what the next read uses. On load the header controls are disabled,
' so they only show values copied from clicked rows.
Namespace DaltaVia
Partial Public Class 採購退貨清單
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Unbinding and clearing ds1 first keeps Fill from adding rows on top of the previous load.
    ''' The column indexes below depend on the column order the helper's query returns.
    ''' </summary>
    Private Sub Set_採購清單()
        彙總_dgv.DataSource = Nothing
        ds1.Clear()


        彙總_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        彙總_dgv.ColumnHeadersHeight = 25
        彙總_dgv.AllowUserToAddRows = False
        彙總_dgv.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableWithoutHeaderText '不選表頭複製
        彙總_dgv.MultiSelect = True

        ' The helper runs first, so that da.Fill reads the summary query it sets up.
        SQL_採購系統管理.SQL_採購退貨清單_單號彙總()
        da.Fill(ds1)
        彙總_dgv.DataSource = ds1.Tables(0)
        conn.Close()
        彙總_dgv.Columns(0).FillWeight = 135
        彙總_dgv.Columns(1).FillWeight = 90
        彙總_dgv.Columns(2).Visible = False
        彙總_dgv.Columns(3).FillWeight = 100
        彙總_dgv.Columns(4).FillWeight = 90



    End Sub

    ''' <summary>
    ''' Same unbind, clear, fill and close pattern as the summary grid, using ds2. Cells are then
    ''' looked up by index or name, so the query's column order and names must match.
    ''' </summary>
    Private Sub Set_單據明細()
        明細_dgv.DataSource = Nothing
        ds2.Clear()
        明細_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        明細_dgv.ColumnHeadersHeight = 25
        明細_dgv.AllowUserToAddRows = False
        明細_dgv.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableWithoutHeaderText '不選表頭複製
        明細_dgv.MultiSelect = True
        SQL_採購系統管理.SQL_採購退貨清單明細()
        da.Fill(ds2)
        明細_dgv.DataSource = ds2.Tables(0)
        conn.Close()

        總金額_tb.Text = "0"
        ' Writes a 1-based sequence into column 1, adds each row's 進貨成本_台幣 to the running total
        ' and unchecks 選擇. The total is formatted only after the loop, because Val stops at the
        ' first comma: Val("1,550") gives 1. For example, costs 1200 and 350 give 1550, shown as
        ' "1,550".
        For i = 0 To 明細_dgv.Rows.Count - 1
            明細_dgv.Item(1, i).Value = i + 1
            總金額_tb.Text = Val(總金額_tb.Text) + 明細_dgv.Rows(i).Cells("進貨成本_台幣").Value
            明細_dgv.Rows(i).Cells("選擇").Value = False
        Next
        總金額_tb.Text = Format(Val(總金額_tb.Text), "#,#00")

        明細_dgv.Columns(6).DefaultCellStyle.Format = "#,##0"
        明細_dgv.Columns(7).DefaultCellStyle.Format = "#,##0.00"
        明細_dgv.Columns(8).DefaultCellStyle.Format = "#,##0.0000"
        明細_dgv.Columns(9).DefaultCellStyle.Format = "#,##0"
        明細_dgv.Columns(10).DefaultCellStyle.Format = "#,##0"

        明細_dgv.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        明細_dgv.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        明細_dgv.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        明細_dgv.Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        明細_dgv.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        明細_dgv.Columns(6).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        明細_dgv.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        明細_dgv.Columns(7).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        明細_dgv.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        明細_dgv.Columns(8).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        明細_dgv.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        明細_dgv.Columns(9).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        明細_dgv.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        明細_dgv.Columns(10).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        明細_dgv.Columns(12).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        明細_dgv.Columns(12).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        明細_dgv.Columns(0).Visible = False '資料流水號
        明細_dgv.Columns(1).FillWeight = 50 '資料序
        明細_dgv.Columns(2).FillWeight = 80 '產品編號
        明細_dgv.Columns(3).FillWeight = 200 '名稱
        明細_dgv.Columns(4).Visible = False '庫別編號
        明細_dgv.Columns(5).Visible = False '庫別
        明細_dgv.Columns(6).FillWeight = 50 '數量
        明細_dgv.Columns(7).FillWeight = 50 '進貨單價_原幣
        明細_dgv.Columns(8).FillWeight = 50 '匯率
        明細_dgv.Columns(9).FillWeight = 50 '台幣單價
        明細_dgv.Columns(10).FillWeight = 65 '小計
        明細_dgv.Columns(11).FillWeight = 100 '備註 
        明細_dgv.Columns(12).FillWeight = 80 '進貨處理日期
        明細_dgv.Columns(13).Visible = False '採購單採購進貨登錄總筆數
        明細_dgv.Columns(14).Visible = False '收料單編號
        明細_dgv.Columns(15).Visible = False '收料單筆數
        明細_dgv.Columns(16).Visible = False '物品入庫單編號
        明細_dgv.Columns(17).FillWeight = 50 '選擇 
        明細_dgv.EditMode = DataGridViewEditMode.EditOnEnter
        明細_dgv.Columns(1).ReadOnly = True
        明細_dgv.Columns(2).ReadOnly = True
        明細_dgv.Columns(3).ReadOnly = True
        明細_dgv.Columns(4).ReadOnly = True
        明細_dgv.Columns(5).ReadOnly = True
        明細_dgv.Columns(8).ReadOnly = True
        明細_dgv.Columns(9).ReadOnly = True
        明細_dgv.Columns(10).ReadOnly = True
        明細_dgv.Columns(12).ReadOnly = True
    End Sub

    ''' <summary>
    ''' Both combo boxes are filled from the same rows in the same order, so index i in one matches
    ''' index i in the other.
    ''' </summary>
    Private Sub ComboBox2下拉表單資料載入()
        SQL_跨介面共用.SQL_供應商資料表下拉清單()
        供應商_cb.Items.Clear()
        供應商編號_cb.Items.Clear()
        ' Reads every row the helper's query returned, then closes the shared connection.
        Do While dr.Read
            供應商_cb.Items.Add(dr("簡稱"))
            供應商編號_cb.Items.Add(dr("編號"))
        Loop
        conn.Close()
    End Sub


    ''' <summary>
    ''' Docks the form as a maximized child of ZENLATO and shows the summary grid and supplier
    ''' lists.
    ''' </summary>
    Private Sub 採購退貨清單_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MdiParent = ZENLATO
        WindowState = System.Windows.Forms.FormWindowState.Maximized

        AutoScroll = True

        供應商_cb.Enabled = False
        供應商編號_cb.Enabled = False
        供應商_tb.Enabled = False
        公司電話2_tb.Enabled = False
        付款方式_tb.Enabled = False
        統編_tb.Enabled = False
        公司電話1_tb.Enabled = False
        傳真1_tb.Enabled = False
        單據編號_tb.Enabled = False
        地址1_tb.Enabled = False
        郵號1_tb.Enabled = False
        地址2_tb.Enabled = False
        郵號2_tb.Enabled = False
        選擇_tb.Enabled = False
        總金額_tb.Enabled = False

        採購下單_dtp.Enabled = False
        供應商交期_dtp.Enabled = False

        ' The summary grid loads and closes conn before the supplier helper runs, so the two reads
        ' never share an open reader.
        Set_採購清單()
        ComboBox2下拉表單資料載入()
    End Sub


    ''' <summary>
    ''' Clicking the header row gives RowIndex -1, which is ignored. Otherwise the header fields are
    ''' filled from the clicked row before the detail grid loads.
    ''' </summary>
    Private Sub DataGridView2_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 彙總_dgv.CellClick
        If e.RowIndex = -1 Then
        Else
            單據編號_tb.Text = 彙總_dgv.Rows(e.RowIndex).Cells("單據編號").Value.ToString
            供應商編號_cb.Text = 彙總_dgv.Rows(e.RowIndex).Cells("供應商編號").Value.ToString
            採購下單_dtp.Value = 彙總_dgv.Rows(e.RowIndex).Cells("採購下單").Value.ToString
            供應商交期_dtp.Value = 彙總_dgv.Rows(e.RowIndex).Cells("交期").Value.ToString
            Set_單據明細()
        End If
    End Sub

    ''' <summary>
    ''' Stores the clicked row's 資料流水號 in 選擇_tb. It then clears every 選擇 checkbox and checks only
    ''' the clicked one, so at most one row is marked at a time.
    ''' </summary>
    Private Sub DataGridView3_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 明細_dgv.CellClick
        If e.RowIndex = -1 Then
        Else
            選擇_tb.Text = 明細_dgv.Rows(e.RowIndex).Cells("資料流水號").Value.ToString

            '設定選擇CHECKBOX
            For i = 0 To 明細_dgv.Rows.Count - 1
                明細_dgv.Rows(i).Cells("選擇").Value = False
            Next
            明細_dgv.Rows(e.RowIndex).Cells("選擇").Value = True
        End If

    End Sub


    ''' <summary>
    ''' Entering any cell recomputes every row from its editable cells. For example, 單價 10, 匯率 30.5
    ''' and 數量 4 give 台幣單價 305 and 進貨成本_台幣 1220. The rows are then renumbered and the total rebuilt
    ''' from "0", so edits to price or quantity show in the total once focus moves.
    ''' </summary>
    Private Sub DataGridView3_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles 明細_dgv.CellEnter
        總金額_tb.Text = "0"
        For i = 0 To 明細_dgv.Rows.Count - 1
            '匯率*單價=台幣單價
            明細_dgv.Rows(i).Cells("台幣單價").Value = 明細_dgv.Rows(i).Cells("單價").Value * 明細_dgv.Rows(i).Cells("匯率").Value
            明細_dgv.Rows(i).Cells("進貨成本_台幣").Value = 明細_dgv.Rows(i).Cells("單價").Value * 明細_dgv.Rows(i).Cells("匯率").Value * 明細_dgv.Rows(i).Cells("數量").Value
            明細_dgv.Item(1, i).Value = i + 1
            總金額_tb.Text = Val(總金額_tb.Text) + 明細_dgv.Rows(i).Cells("進貨成本_台幣").Value
        Next
        總金額_tb.Text = Format(Val(總金額_tb.Text), "#,#00")
    End Sub

End Class
End Namespace

' Shows purchase returns as a summary grid of documents and a detail grid of the selected
' document's lines, with a running total and read-only supplier details. A timer started once the
' form is shown loads the summary and the supplier lists. Clicking a summary row fills the header
' fields and reloads the details. The two supplier combos are filled in parallel and kept on the
' same index. Every query shares the form's adapter, reader and connection; the connection is
' closed after each use.
Namespace ZENLATO
Partial Public Class 採購退賀清單
    Inherits System.Windows.Forms.Form

    Private Sub Set_採購清單()
        彙總_dgv.DataSource = Nothing
        ' Clearing the dataset and unbinding first stops Fill from adding rows to the previous
        ' result.
        Me.ds1.Clear()
        彙總_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        彙總_dgv.ColumnHeadersHeight = 25
        彙總_dgv.AllowUserToAddRows = False
        彙總_dgv.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        彙總_dgv.MultiSelect = True
        ' The query call takes no arguments and must leave the shared adapter ready, because Fill
        ' runs right after it.
        SQL_採購系統管理.SQL_採購退貨清單_單號彙總()
        da.Fill(Me.ds1)
        彙總_dgv.DataSource = ds1.Tables(0)
        ' Column indices below assume the query's column order; column 2 stays loaded but hidden.
        conn.Close()
        彙總_dgv.Columns(0).FillWeight = 135
        彙總_dgv.Columns(1).FillWeight = 90
        彙總_dgv.Columns(2).Visible = False
        彙總_dgv.Columns(3).FillWeight = 100
        彙總_dgv.Columns(4).FillWeight = 90

    End Sub
    Private Sub Set_單據明細()
        明細_dgv.DataSource = Nothing
        ' Same clear-then-fill order as the summary grid, so reopening a document never doubles
        ' its lines.
        Me.ds2.Clear()
        明細_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        明細_dgv.ColumnHeadersHeight = 25
        明細_dgv.AllowUserToAddRows = False
        明細_dgv.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        明細_dgv.MultiSelect = True
        SQL_採購系統管理.SQL_採購退貨清單明細()
        da.Fill(Me.ds2)
        明細_dgv.DataSource = ds2.Tables(0)
        conn.Close()
        總金額_tb.Text = "0"
        ' Renumbers column 1 and clears each row's tick. The running total stays as unformatted
        ' text so Val can read it back; it is formatted only after the loop because Val stops at a
        ' comma. Costs 1200 and 350.5 give 1550.5, shown as "1,551"; no rows shows "00".
        For i = 0 To 明細_dgv.Rows.Count - 1 Step 1
            明細_dgv(1, i).Value = i + 1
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
        明細_dgv.Columns(0).Visible = False
        明細_dgv.Columns(1).FillWeight = 50
        明細_dgv.Columns(2).FillWeight = 80
        明細_dgv.Columns(3).FillWeight = 200
        明細_dgv.Columns(4).Visible = False
        明細_dgv.Columns(5).Visible = False
        明細_dgv.Columns(6).FillWeight = 50
        明細_dgv.Columns(7).FillWeight = 50
        明細_dgv.Columns(8).FillWeight = 50
        明細_dgv.Columns(9).FillWeight = 50
        明細_dgv.Columns(10).FillWeight = 65
        明細_dgv.Columns(11).FillWeight = 100
        明細_dgv.Columns(12).FillWeight = 80
        明細_dgv.Columns(13).Visible = False
        明細_dgv.Columns(14).Visible = False
        明細_dgv.Columns(15).Visible = False
        明細_dgv.Columns(16).Visible = False
        明細_dgv.Columns(17).FillWeight = 50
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
    ''' Items.Clear prevents duplicate entries on a reload. Adding name and number in the same pass
    ''' keeps index i pointing at the same supplier in both combos, which the index handlers rely
    ''' on.
    ''' </summary>
    Private Sub ComboBox2下拉表單資料載入()
        SQL_跨介面共用.SQL_供應商資料表下拉清單()
        供應商_cb.Items.Clear()
        供應商編號_cb.Items.Clear()
        While dr.Read = True
            供應商_cb.Items.Add(dr("簡稱"))
            供應商編號_cb.Items.Add(dr("編號"))
        End While
        conn.Close()
    End Sub
    Private Sub 採購退貨清單_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Every header field is disabled, so it shows data only.
        Me.MdiParent = ZENLATO '設定為MDI從屬視窗
        Me.WindowState = FormWindowState.Maximized  '將子MDI視窗最大化
        Me.AutoScroll = True   '在MDI子視窗內視窗自動產生捲軸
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

    End Sub

    ''' <summary>
    ''' Starting the timer here lets the form appear before the queries run.
    ''' </summary>
    Private Sub 介面開啟_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        計算分流.Enabled = True
    End Sub

    Private Sub 計算分流_Tick(sender As Object, e As EventArgs) Handles 計算分流.Tick
        Call Set_採購清單()
        Call ComboBox2下拉表單資料載入()
        計算分流.Enabled = False
    End Sub

    Private Sub 介面關閉_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        全域變數.MyModule1.虛擬桌面開啟()
    End Sub

    Private Sub DataGridView2_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles 彙總_dgv.CellClick
        ' Row -1 is the header row.
        If e.RowIndex = -1 Then
            Exit Sub
        Else
            單據編號_tb.Text = 彙總_dgv.Rows(e.RowIndex).Cells("單據編號").Value.ToString
            供應商編號_cb.Text = 彙總_dgv.Rows(e.RowIndex).Cells("供應商編號").Value.ToString
            採購下單_dtp.Value = 彙總_dgv.Rows(e.RowIndex).Cells("採購下單").Value.ToString
            供應商交期_dtp.Value = 彙總_dgv.Rows(e.RowIndex).Cells("交期").Value.ToString
            ' If the number text matches a combo item, the index-changed handlers sync the name
            ' combo and load supplier details.
            Call Set_單據明細()
        End If

    End Sub

    Private Sub DataGridView3_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 明細_dgv.CellClick
        If e.RowIndex = -1 Then
            ' The tick column acts as a single choice: all rows are cleared, then only the clicked
            ' row is set. 選擇_tb keeps that row's 資料流水號.
            Exit Sub
        Else
            選擇_tb.Text = 明細_dgv.Rows(e.RowIndex).Cells("資料流水號").Value.ToString
            For i = 0 To 明細_dgv.Rows.Count - 1 Step 1
                明細_dgv.Rows(i).Cells("選擇").Value = False
            Next
            明細_dgv.Rows(e.RowIndex).Cells("選擇").Value = True

        End If
    End Sub

    Private Sub DataGridView3_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles 明細_dgv.CellEnter
        總金額_tb.Text = "0"
        ' Re-derives each row from 單價, 匯率 and 數量 whenever a cell is entered, so edits in the
        ' editable columns (6, 7, 11, 17) show up on the next move. With 單價 2.5, 匯率 30 and 數量 4,
        ' 台幣單價 is 75 and 進貨成本_台幣 is 300.
        For i = 0 To 明細_dgv.Rows.Count - 1 Step 1
            明細_dgv.Rows(i).Cells("台幣單價").Value = 明細_dgv.Rows(i).Cells("單價").Value * 明細_dgv.Rows(i).Cells("匯率").Value
            明細_dgv.Rows(i).Cells("進貨成本_台幣").Value = 明細_dgv.Rows(i).Cells("單價").Value * 明細_dgv.Rows(i).Cells("匯率").Value * 明細_dgv.Rows(i).Cells("數量").Value
            明細_dgv(1, i).Value = i + 1
            總金額_tb.Text = Val(總金額_tb.Text) + 明細_dgv.Rows(i).Cells("進貨成本_台幣").Value
        Next
        總金額_tb.Text = Format(Val(總金額_tb.Text), "#,#00")
    End Sub

    Private Sub 供應商資料()
        SQL_採購系統管理.SQL_採購退貨清單_供應商資料表讀取()
        ' Only the first returned row is used. With no row, the fields keep their previous values.
        If dr.Read() Then
            供應商_tb.Text = dr("名稱")
            公司電話1_tb.Text = dr("公司電話1")
            公司電話2_tb.Text = dr("公司電話2")
            傳真1_tb.Text = dr("傳真1")
            郵號1_tb.Text = dr("郵遞區號1")
            地址1_tb.Text = dr("地址1")
            郵號2_tb.Text = dr("郵遞區號2")
            地址2_tb.Text = dr("地址2")
            統編_tb.Text = dr("統一編號")
            付款方式_tb.Text = dr("付款方式")
        End If
        ' Closed whether or not a row was read.
        conn.Close()
    End Sub

    ''' <summary>
    ''' Mirroring the index makes the other combo's handler fire too. It sets back the same index,
    ''' which raises no further event, so supplier details may load twice but the handlers do not
    ''' loop.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 供應商_cb.SelectedIndexChanged
        供應商編號_cb.SelectedIndex = 供應商_cb.SelectedIndex
        Call 供應商資料()
    End Sub
    Private Sub ComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 供應商編號_cb.SelectedIndexChanged
        供應商_cb.SelectedIndex = 供應商編號_cb.SelectedIndex
        Call 供應商資料()
    End Sub

End Class
End Namespace

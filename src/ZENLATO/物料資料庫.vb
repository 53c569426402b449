' Drives a material-database screen: it loads the material list into two grids, lists materials
' without a picture, fills the page and supplier drop-downs, and shows the materials a chosen
' supplier sells. Every load follows the same order, where a SQL helper prepares the shared
' adapter `da` or reader `dr` on the shared connection `conn`, the result is read, and `conn` is
' closed. Shared fields such as `SQL2` and `PA` are set just before a helper runs and are reset
' afterwards. Loading waits for a one-shot timer that starts once the form is shown.
Namespace ZENLATO
Partial Public Class 物料資料庫
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Unbinds and clears the two material grids before a reload, so new rows replace the old ones
    ''' instead of being added to them. It must run before `Set_DGV1結束`, which refills `ds` and
    ''' `ds3`.
    ''' </summary>
    Private Sub Set_DGV1開始()

        物料清單_dgv.DataSource = Nothing
        ds.Clear()
        物料清單_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        物料清單_dgv.ColumnHeadersHeight = 40
        物料清單_dgv.AllowUserToAddRows = False
        物料清單_dgv.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        物料清單_dgv.MultiSelect = True

        物料清單1_dgv.DataSource = Nothing
        ds3.Clear()
        物料清單1_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        物料清單1_dgv.ColumnHeadersHeight = 40
        物料清單1_dgv.AllowUserToAddRows = False
        物料清單1_dgv.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        物料清單1_dgv.MultiSelect = True
    End Sub

    Private Sub Set_物料清單()
        ' Only the three single-box choices set the status filter. Any other mix of the three
        ' check boxes leaves `SQL2` unchanged.
        If 全部_ch.Checked = True And 啟用_ch.Checked = False And 停用_ch.Checked = False Then
            SQL2 = ""
        ElseIf 全部_ch.Checked = False And 啟用_ch.Checked = True And 停用_ch.Checked = False Then
            SQL2 = " AND 停用 <> '1'"
        ElseIf 全部_ch.Checked = False And 啟用_ch.Checked = False And 停用_ch.Checked = True Then
            SQL2 = " AND 停用 = N'1'"
        End If

        ' Resets the shared counters `NU1` and `NU2` to their starting values before the list is
        ' rebuilt.
        NU1 = -1
        NU2 = 0
        Set_DGV1開始()

        SQL__物料資料庫清單()
        Set_DGV1結束()

        ' Clears the filter after use so that later queries through the same shared field are not
        ' filtered by status.
        SQL2 = ""
    End Sub

    ''' <summary>
    ''' Fills `ds` and `ds3` from the same adapter, so both grids get the query's rows. It then sets
    ''' widths, number formats and alignment on the first grid.
    ''' </summary>
    Private Sub Set_DGV1結束()
        da.Fill(ds)
        物料清單_dgv.DataSource = ds.Tables(0)
        conn.Close()

        da.Fill(ds3)
        物料清單1_dgv.DataSource = ds3.Tables(0)
        conn.Close()

        物料清單_dgv.Columns(0).FillWeight = 8
        物料清單_dgv.Columns(1).FillWeight = 6
        物料清單_dgv.Columns(2).FillWeight = 20
        物料清單_dgv.Columns(3).FillWeight = 5
        物料清單_dgv.Columns(4).FillWeight = 5
        物料清單_dgv.Columns(5).FillWeight = 5
        物料清單_dgv.Columns(6).FillWeight = 10
        物料清單_dgv.Columns(7).FillWeight = 10
        物料清單_dgv.Columns(8).Visible = False
        物料清單_dgv.Columns(9).FillWeight = 10
        物料清單_dgv.Columns(10).FillWeight = 5
        物料清單_dgv.Columns(11).FillWeight = 3
        物料清單_dgv.Columns(12).FillWeight = 3

        物料清單_dgv.EditMode = DataGridViewEditMode.EditOnEnter
        物料清單_dgv.Columns(3).DefaultCellStyle.Format = "#,##0"
        物料清單_dgv.Columns(4).DefaultCellStyle.Format = "#,##0"
        物料清單_dgv.Columns(5).DefaultCellStyle.Format = "#,##0"
        物料清單_dgv.Columns(10).DefaultCellStyle.Format = "#,##0"

        物料清單_dgv.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        物料清單_dgv.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        物料清單_dgv.Columns(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        物料清單_dgv.Columns(5).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        物料清單_dgv.Columns(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        物料清單_dgv.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        物料清單_dgv.Columns(10).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        物料清單_dgv.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        物料清單_dgv.Columns(1).ReadOnly = True
        物料清單_dgv.Columns(2).ReadOnly = True

        物料清單_dgv.Columns(3).ReadOnly = True
        物料清單_dgv.Columns(4).ReadOnly = True
        物料清單_dgv.Columns(5).ReadOnly = True
        物料清單_dgv.Columns(6).ReadOnly = True
        物料清單_dgv.Columns(7).ReadOnly = True
        物料清單_dgv.Columns(8).ReadOnly = True
        物料清單_dgv.Columns(9).ReadOnly = True
        物料清單_dgv.Columns(11).ReadOnly = True
        物料清單_dgv.Columns(0).ReadOnly = True
        物料清單_dgv.Columns(12).ReadOnly = True
        ' Uses the same index `i` on both grids, so it relies on `物料清單1_dgv` having at least as
        ' many rows as `物料清單_dgv`.
        For i = 0 To 物料清單_dgv.Rows.Count - 1
            ' A database null turns into "" through `ToString`, so an empty minimum stock shows as
            ' 0 instead of blank. Each row's "選擇" cell is also set to False.
            If 物料清單_dgv.Rows(i).Cells("最低庫存量").Value.ToString = "" Then
                物料清單_dgv.Rows(i).Cells("最低庫存量").Value = 0
            End If

            If 物料清單1_dgv.Rows(i).Cells("最低庫存量").Value.ToString = "" Then
                物料清單1_dgv.Rows(i).Cells("最低庫存量").Value = 0
            End If
            物料清單_dgv.Item("選擇", i).Value = False
        Next


    End Sub
    ''' <summary>
    ''' Reloads the grid of materials that have no picture assigned, using the same clear, query,
    ''' fill and close order as the main list.
    ''' </summary>
    Private Sub Set_未配置圖片的物料清單()
        無圖料號_dgv.DataSource = Nothing
        ds1.Clear()
        無圖料號_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        無圖料號_dgv.ColumnHeadersHeight = 25
        無圖料號_dgv.AllowUserToAddRows = False
        無圖料號_dgv.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        無圖料號_dgv.MultiSelect = True

        SQL_未配置圖片的物料清單()
        da.Fill(ds1)
        無圖料號_dgv.DataSource = ds1.Tables(0)
        conn.Close()

        無圖料號_dgv.Columns(0).FillWeight = 10
        無圖料號_dgv.Columns(0).ReadOnly = True
    End Sub
    ''' <summary>
    ''' Rebuilds the two grids of items the supplier in `供應商編號_cb.Text` sells. Both grids are filled
    ''' from the same adapter, and only columns 2 and 3 stay editable in the first grid.
    ''' </summary>
    Private Sub Set_廠商有賣的物料清單()
        廠商有賣_dgv.DataSource = Nothing
        ds4.Clear()
        廠商有賣_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        廠商有賣_dgv.ColumnHeadersHeight = 40
        廠商有賣_dgv.AllowUserToAddRows = False
        廠商有賣_dgv.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        廠商有賣_dgv.MultiSelect = True

        廠商有賣1_dgv.DataSource = Nothing
        ds5.Clear()
        廠商有賣1_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        廠商有賣1_dgv.ColumnHeadersHeight = 40
        廠商有賣1_dgv.AllowUserToAddRows = False
        廠商有賣1_dgv.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        廠商有賣_dgv.MultiSelect = True

        SQL_廠商的物料清單(供應商編號_cb.Text)
        da.Fill(ds4)
        廠商有賣_dgv.DataSource = ds4.Tables(0)

        da.Fill(ds5)
        廠商有賣1_dgv.DataSource = ds5.Tables(0)

        廠商有賣_dgv.EditMode = DataGridViewEditMode.EditOnEnter
        廠商有賣_dgv.Columns(0).FillWeight = 50
        廠商有賣_dgv.Columns(2).FillWeight = 30
        廠商有賣_dgv.Columns(3).FillWeight = 30
        廠商有賣_dgv.Columns(4).FillWeight = 15
        廠商有賣_dgv.Columns(5).Visible = False
        廠商有賣_dgv.Columns(2).DefaultCellStyle.Format = "#,##0"
        廠商有賣_dgv.Columns(3).DefaultCellStyle.Format = "#,##0"
        廠商有賣_dgv.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        廠商有賣_dgv.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        廠商有賣_dgv.Columns(0).ReadOnly = True
        廠商有賣_dgv.Columns(1).ReadOnly = True
        廠商有賣_dgv.Columns(4).ReadOnly = True
        ' Nulls in columns 2 and 3 become 0 in both grids, and a null in column 4 becomes False.
        ' Like the main list, this indexes the second grid with the first grid's row index.
        For i = 0 To 廠商有賣_dgv.Rows.Count - 1
            If IsDBNull(廠商有賣_dgv.Item(2, i).Value) Then
                廠商有賣_dgv.Item(2, i).Value = 0
            End If
            If IsDBNull(廠商有賣_dgv.Item(3, i).Value) Then
                廠商有賣_dgv.Item(3, i).Value = 0
            End If
            If IsDBNull(廠商有賣1_dgv.Item(2, i).Value) Then
                廠商有賣1_dgv.Item(2, i).Value = 0
            End If
            If IsDBNull(廠商有賣1_dgv.Item(3, i).Value) Then
                廠商有賣1_dgv.Item(3, i).Value = 0
            End If

            If IsDBNull(廠商有賣_dgv.Item(4, i).Value) Then
                廠商有賣_dgv.Item(4, i).Value = False
            End If

        Next
    End Sub
    ''' <summary>
    ''' Looks up the selected supplier's full name. If no record is found, `供應商_tb` keeps its
    ''' earlier text. The supplier's item grid is then reloaded.
    ''' </summary>
    Private Sub 供應商資料()
        SQL_採購單申請_供應商資料表讀取(供應商編號_cb.Text)
        If dr.Read = True Then
            供應商_tb.Text = dr("名稱")
        End If
        conn.Close()
        Set_廠商有賣的物料清單()
    End Sub
    Private Sub ComboBox1下拉表單資料載入()
        SQL_物料頁碼清單()
        頁碼_cb.Items.Clear()
        頁碼_cb.Items.Add("")
        Do While (dr.Read() = True)
            頁碼_cb.Items.Add(dr("頁碼"))
        Loop
        conn.Close()
    End Sub
    Private Sub ComboBox2下拉表單資料載入()
        SQL_供應商資料表下拉清單()

        供應商_cb.Items.Clear()
        供應商編號_cb.Items.Clear()

        ' Both combo boxes are filled in the same loop, so index i in one always matches index i
        ' in the other. The two `SelectedIndexChanged` handlers rely on this.
        Do While (dr.Read() = True)
            供應商_cb.Items.Add(dr("簡稱"))
            供應商編號_cb.Items.Add(dr("編號"))
        Loop
        conn.Close()
    End Sub

    ''' <summary>
    ''' Copies the index to the other combo box, which raises that box's handler. That handler sets
    ''' this index back to the same value, which raises no further event, so `供應商資料` runs twice for
    ''' one user choice.
    ''' </summary>
    Private Sub 供應商_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 供應商_cb.SelectedIndexChanged
        供應商編號_cb.SelectedIndex = 供應商_cb.SelectedIndex
        供應商資料()
    End Sub
    Private Sub 供應商編號_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 供應商編號_cb.SelectedIndexChanged
        供應商_cb.SelectedIndex = 供應商編號_cb.SelectedIndex
        供應商資料()
    End Sub
    ''' <summary>
    ''' Shows the picture whose code is in the hidden `圖片編碼_tb`. `PA` carries that code into the
    ''' query helper and is cleared afterwards.
    ''' </summary>
    Private Sub 圖片導入()
        物料圖_pb.Image = Nothing

        PA = 圖片編碼_tb.Text
        SQL_物料圖庫_圖片顯示()
        ' Each row replaces the image, so if several rows match, the last one is shown.
        Do While (dr.Read() = True)
            Dim ImageData(-1) As Byte
            ImageData = DirectCast(dr("圖片"), Byte())
            ' The stream is not disposed, because GDI+ needs the stream from `Image.FromStream` to
            ' stay open for as long as the image is used.
            Dim ms As New IO.MemoryStream(ImageData)
            物料圖_pb.Image = System.Drawing.Image.FromStream(ms)
        Loop
        conn.Close()
        物料圖_pb.SizeMode = PictureBoxSizeMode.Zoom
        PA = ""

    End Sub

    ''' <summary>
    ''' Each button's tooltip text is set when the mouse enters the button.
    ''' </summary>
    Private Sub 關鍵字查詢_bt_MouseEnter(sender As Object, e As EventArgs) Handles 關鍵字查詢_bt.MouseEnter
        ToolTip1.SetToolTip(關鍵字查詢_bt, "關鍵字查詢")
    End Sub

    Private Sub 新增物料資料_bt_MouseEnter(sender As Object, e As EventArgs) Handles 新增物料資料_bt.MouseEnter
        ToolTip1.SetToolTip(新增物料資料_bt, "新增物料資料")
    End Sub

    Private Sub 單筆存檔_bt_MouseEnter(sender As Object, e As EventArgs) Handles 單筆存檔_bt.MouseEnter
        ToolTip1.SetToolTip(單筆存檔_bt, "單筆存檔")
    End Sub

    Private Sub 批量存檔_bt_MouseEnter(sender As Object, e As EventArgs) Handles 批量存檔_bt.MouseEnter
        ToolTip1.SetToolTip(批量存檔_bt, "批量存檔")
    End Sub

    Private Sub 導入EXCEL_bt_MouseEnter(sender As Object, e As EventArgs) Handles 導入EXCEL_bt.MouseEnter
        ToolTip1.SetToolTip(導入EXCEL_bt, "導入EXCEL")
    End Sub

    Private Sub 導出EXCEL_bt_MouseEnter(sender As Object, e As EventArgs) Handles 導出EXCEL_bt.MouseEnter
        ToolTip1.SetToolTip(導出EXCEL_bt, "導出EXCEL")
    End Sub
    Private Sub 刪除物料_bt_MouseEnter(sender As Object, e As EventArgs) Handles 刪除物料_bt.MouseEnter
        ToolTip1.SetToolTip(刪除物料_bt, "刪除物料")
    End Sub

    Private Sub 廠商關鍵字_bt_MouseEnter(sender As Object, e As EventArgs) Handles 廠商關鍵字_bt.MouseEnter
        ToolTip1.SetToolTip(廠商關鍵字_bt, "供應商關鍵字")
    End Sub
    Private Sub 資料加入_bt_MouseEnter(sender As Object, e As EventArgs) Handles 資料加入_bt.MouseEnter
        ToolTip1.SetToolTip(資料加入_bt, "資料庫選擇的物料加入到指定供應商的表單中")
    End Sub
    Private Sub 資料退回_bt_MouseEnter(sender As Object, e As EventArgs) Handles 資料退回_bt.MouseEnter
        ToolTip1.SetToolTip(資料退回_bt, "在供應商有販售的物料清單中把選宗的資料去除")
    End Sub

    Private Sub 存檔_bt_MouseEnter(sender As Object, e As EventArgs) Handles 存檔_bt.MouseEnter
        ToolTip1.SetToolTip(存檔_bt, "存檔")
    End Sub

    Private Sub 物料資料庫_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ZENLATO.WindowState = FormWindowState.Maximized
        ' The form opens as a maximised MDI child of ZENLATO, and the parent is maximised too.
        Me.MdiParent = ZENLATO
        Me.WindowState = FormWindowState.Maximized
        Me.AutoScroll = True
        料號_tb.Enabled = False
        批量存檔_bt.Enabled = False
        ' Moves `Panel1` behind the other controls on the form.
        Panel1.SendToBack()
        圖片編碼_tb.Visible = False
        檔名讀取_tb.Visible = False
        下載檔名_tb.Visible = False
        ' The data-delete menu item is enabled only for one specific value of `gUserName`.
        If gUserName = "王大同" Then
            資料刪除ToolStripMenuItem.Enabled = True
        Else
            資料刪除ToolStripMenuItem.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Starting the timer here lets the form appear on screen first. The database loading then
    ''' happens in the timer's first tick.
    ''' </summary>
    Private Sub 介面開啟_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        計算分流.Enabled = True
    End Sub

    ''' <summary>
    ''' Runs the initial loads once and then turns itself off. The supplier drop-downs are filled
    ''' before the supplier item grid, which reads `供應商編號_cb.Text`.
    ''' </summary>
    Private Sub 計算分流_Tick(sender As Object, e As EventArgs) Handles 計算分流.Tick
        ComboBox1下拉表單資料載入()
        Set_物料清單()
        Set_未配置圖片的物料清單()
        ComboBox2下拉表單資料載入()
        Set_廠商有賣的物料清單()
        計算分流.Enabled = False
    End Sub
End Class
End Namespace

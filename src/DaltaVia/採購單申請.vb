' Manages purchase documents and their detail lines. On load it fills the page and supplier
' drop-downs, the document list and the material list; clicking a row then pushes its values into
' the edit fields or loads the next grid. Clicking a document row loads its detail lines into
' 明細_dgv, whose derived prices and total are recomputed whenever a cell is entered. Set_新增明細 reads
' ESTR, DTP and DTP2, so Set_自動生成流水號 and Set_日期格式轉換 must run before it; 存檔1 writes edited lines
' back only where no stock-in date exists. Each database step follows one pattern: set the shared
' PA/NU inputs, call a query helper, read the shared da or dr, then close conn.
Namespace DaltaVia
Partial Public Class 採購單申請
    Inherits System.Windows.Forms.Form

    Friend WithEvents 單據複製_bt As Button
    Friend WithEvents 供應商交期_dtp As DateTimePicker
    Friend WithEvents Label14 As Label
    Friend WithEvents 非當天日期_ch As CheckBox
    Friend WithEvents 列印採購單_bt As Button
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents 列印成EXCELToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 列印產品標籤_bt As Button
    Friend WithEvents 列印產品標籤ToolStripMenuItem As ToolStripMenuItem

    '=========================================================================================================
    '=========================================================================================================
    '物料清單繫結()
    Private Sub Set_物料清單()
        物料檔案_dgv.DataSource = Nothing
        ' Clearing the DataSet before refilling stops Fill from merging the new result into rows
        ' left from the previous load, and the grid is detached first so it is not bound while its
        ' table is emptied.
        ds.Clear()
        物料檔案_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        物料檔案_dgv.ColumnHeadersHeight = 25
        物料檔案_dgv.AllowUserToAddRows = False
        物料檔案_dgv.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        物料檔案_dgv.MultiSelect = True
        ' The helper prepares the shared adapter that the next line fills from, so the two calls
        ' must stay together and in this order.
        SQL_採購系統管理.SQL_採購單申請_物料清單()
        da.Fill(ds)
        物料檔案_dgv.DataSource = ds.Tables(0)
        ' Every column setting below addresses columns by position, so it depends on the column
        ' order of the query result; reordering that select list moves these widths, hidden flags
        ' and read-only flags onto other columns.
        conn.Close()
        物料檔案_dgv.Columns(0).FillWeight = 10
        物料檔案_dgv.Columns(1).Visible = False
        物料檔案_dgv.Columns(2).FillWeight = 20
        物料檔案_dgv.Columns(3).FillWeight = 5
        物料檔案_dgv.Columns(4).Visible = False
        物料檔案_dgv.Columns(5).Visible = False
        物料檔案_dgv.Columns(6).Visible = False
        物料檔案_dgv.Columns(7).Visible = False
        物料檔案_dgv.Columns(8).Visible = False
        物料檔案_dgv.Columns(9).Visible = False
        物料檔案_dgv.Columns(10).Visible = False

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
    '=========================================================================================================
    '採購清單繫結()
    Private Sub Set_採購清單()
        彙總_dgv.DataSource = Nothing
        ' Same clear-then-fill pattern as Set_物料清單, using its own DataSet ds1 so the three grids
        ' do not share tables.
        ds1.Clear()
        彙總_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        彙總_dgv.ColumnHeadersHeight = 25
        彙總_dgv.AllowUserToAddRows = False
        彙總_dgv.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        彙總_dgv.MultiSelect = True
        SQL_採購系統管理.SQL_採購單申請_單號彙總()
        da.Fill(ds1)
        彙總_dgv.DataSource = ds1.Tables(0)
        ' Column 2 of the document list is hidden but still present, which lets the click handler
        ' read values from it by name.
        conn.Close()
        彙總_dgv.Columns(0).FillWeight = 135
        彙總_dgv.Columns(1).FillWeight = 90
        彙總_dgv.Columns(2).Visible = False
        彙總_dgv.Columns(3).FillWeight = 100
        彙總_dgv.Columns(4).FillWeight = 90
    End Sub
    '=========================================================================================================
    '單據明細繫結()
    Private Sub Set_單據明細()
        明細_dgv.DataSource = Nothing
        ' Uses ds2 so reloading the details does not disturb the material or document grids bound
        ' to ds and ds1.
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

        '自動序號
        Dim 總金額 As Double
        總金額_tb.Text = "0"
        ' Numbers the rows from 1 in column 1, adds up 進貨成本_台幣 and clears every 選擇 box. The total
        ' is kept as plain digits during the loop because Val stops at the first comma, and commas
        ' are added only after the loop. For example, line costs 1200 and 350 give 1550, which
        ' shows as "1,550"; a total of 5 shows as "05" under "#,#00".
        For rows As Integer = 0 To 明細_dgv.Rows.Count - 1
            明細_dgv.Item(1, rows).Value = rows + 1
            總金額 = Val(總金額_tb.Text)
            總金額 += 明細_dgv.Rows(rows).Cells("進貨成本_台幣").Value
            總金額_tb.Text = 總金額
            明細_dgv.Rows(rows).Cells("選擇").Value = False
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
    '=========================================================================================================
    '=========================================================================================================
    '頁碼_cb下拉表單資料載入()
    Private Sub ComboBox1下拉表單資料載入()
        ' The helper fills the shared reader dr, which is read to the end and then released by
        ' closing conn.
        SQL_跨介面共用.SQL_物料頁碼清單()
        頁碼_cb.Items.Clear()
        While dr.Read
            頁碼_cb.Items.Add(dr.Item("頁碼"))
        End While
        conn.Close()
    End Sub
    '=========================================================================================================
    '供應商編號_cb與供應商_cb下拉表單資料載入()
    Private Sub ComboBox2下拉表單資料載入()
        SQL_跨介面共用.SQL_供應商資料表下拉清單()
        供應商_cb.Items.Clear()
        供應商編號_cb.Items.Clear()
        ' Both lists are filled from the same rows in the same order, so index i in 供應商_cb and
        ' index i in 供應商編號_cb refer to the same supplier. The two SelectedIndexChanged handlers
        ' rely on this.
        While dr.Read
            供應商_cb.Items.Add(dr.Item("簡稱"))
            供應商編號_cb.Items.Add(dr.Item("編號"))
        End While
        conn.Close()
    End Sub
    '=========================================================================================================
    '=========================================================================================================
    Private Sub 採購單申請_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The form runs as a maximized child of ZENLATO, which also owns the progress bar that 存檔1
        ' resets.
        MdiParent = ZENLATO
        WindowState = FormWindowState.Maximized
        AutoScroll = True
        單據編號_tb.Enabled = False
        料號_tb.Enabled = False
        選擇_tb.Enabled = False
        未完全入庫的單據_rb.Checked = True
        供應商編號_cb.Visible = False
        ' The drop-downs are filled before the grids are bound. 供應商編號_cb stays hidden but is still
        ' populated and kept in step with 供應商_cb.
        ComboBox1下拉表單資料載入()
        ComboBox2下拉表單資料載入()
        Set_採購清單()
        Set_物料清單()
    End Sub
    '=========================================================================================================
    '=========================================================================================================
    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 物料檔案_dgv.CellClick
        ' Header clicks report RowIndex -1, and reading Rows(-1) would throw.
        If e.RowIndex = -1 Then
            Exit Sub
        End If
        料號_tb.Text = 物料檔案_dgv.Rows(e.RowIndex).Cells("料號").Value.ToString
        採購金額_nud.Value = 物料檔案_dgv.Rows(e.RowIndex).Cells("成本").Value.ToString
    End Sub

    ''' <summary>
    ''' Copies the clicked document's number, supplier code and both dates into the edit fields.
    ''' When the code text matches a list item, the combo's selection changes and its handler syncs
    ''' the supplier name and reloads the supplier details.
    ''' </summary>
    Private Sub DataGridView2_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 彙總_dgv.CellClick
        If e.RowIndex = -1 Then
            Exit Sub
        End If
        單據編號_tb.Text = 彙總_dgv.Rows(e.RowIndex).Cells("單據編號").Value.ToString
        供應商編號_cb.Text = 彙總_dgv.Rows(e.RowIndex).Cells("供應商編號").Value.ToString
        採購下單_dtp.Value = 彙總_dgv.Rows(e.RowIndex).Cells("採購下單").Value.ToString
        供應商交期_dtp.Value = 彙總_dgv.Rows(e.RowIndex).Cells("交期").Value.ToString
        ' The details are reloaded only after the header fields are filled from the clicked row.
        Set_單據明細()
    End Sub

    ''' <summary>
    ''' Keeps exactly one detail row checked in 選擇 and puts that row's serial in 選擇_tb.
    ''' </summary>
    Private Sub DataGridView3_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 明細_dgv.CellClick
        If e.RowIndex = -1 Then
            Exit Sub
        End If
        選擇_tb.Text = 明細_dgv.Rows(e.RowIndex).Cells("資料流水號").Value.ToString

        For RW As Integer = 0 To 明細_dgv.Rows.Count - 1
            明細_dgv.Rows(RW).Cells("選擇").Value = False
        Next
        明細_dgv.Rows(e.RowIndex).Cells("選擇").Value = True

    End Sub

    ''' <summary>
    ''' Runs on every cell entry, so edits to 單價, 匯率 or 數量 show up when the user moves to another
    ''' cell. For example, 單價 2.5, 匯率 30 and 數量 100 give 台幣單價 75 and 進貨成本_台幣 7500. The total
    ''' restarts at "0" because the previous formatted value may contain commas that Val would cut
    ''' short.
    ''' </summary>
    Private Sub DataGridView3_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles 明細_dgv.CellEnter
        總金額_tb.Text = "0"
        For rows As Integer = 0 To 明細_dgv.Rows.Count - 1
            明細_dgv.Rows(rows).Cells("台幣單價").Value = 明細_dgv.Rows(rows).Cells("單價").Value * 明細_dgv.Rows(rows).Cells("匯率").Value
            明細_dgv.Rows(rows).Cells("進貨成本_台幣").Value = 明細_dgv.Rows(rows).Cells("單價").Value * 明細_dgv.Rows(rows).Cells("匯率").Value * 明細_dgv.Rows(rows).Cells("數量").Value
            明細_dgv.Item(1, rows).Value = rows + 1
            總金額_tb.Text = Val(總金額_tb.Text) + 明細_dgv.Rows(rows).Cells("進貨成本_台幣").Value
        Next

        總金額_tb.Text = Format(Val(總金額_tb.Text), "#,#00")
    End Sub

    ''' <summary>
    ''' Although named SelectedIndexChanged, this handles TextChanged, so the material list is
    ''' re-queried for every typed or selected change.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 頁碼_cb.TextChanged
        Set_物料清單()
    End Sub

    ''' <summary>
    ''' The material list is re-queried on every keystroke in the keyword box.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles 物料關鍵字_tb.TextChanged
        Set_物料清單()
    End Sub

    '=========================================================================================================
    '供應商資料()
    Private Sub 供應商資料()
        SQL_採購系統管理.SQL_採購單申請_供應商資料表讀取()
        ' Only the first supplier row is used. If no row comes back, the supplier fields keep
        ' their previous values.
        If dr.Read Then
            供應商_tb.Text = dr.Item("名稱").ToString
            公司電話1_tb.Text = dr.Item("公司電話1").ToString
            公司電話2_tb.Text = dr.Item("公司電話2").ToString
            傳真1_tb.Text = dr.Item("傳真1").ToString
            郵號1_tb.Text = dr.Item("郵遞區號1").ToString
            地址1_tb.Text = dr.Item("地址1").ToString
            郵號2_tb.Text = dr.Item("郵遞區號2").ToString
            地址2_tb.Text = dr.Item("地址2").ToString
            統編_tb.Text = dr.Item("統一編號").ToString
            付款方式_tb.Text = dr.Item("付款方式").ToString
        End If
        conn.Close()
    End Sub
    '=========================================================================================================

    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 供應商_cb.SelectedIndexChanged
        供應商編號_cb.SelectedIndex = 供應商_cb.SelectedIndex
        供應商資料()
    End Sub

    ''' <summary>
    ''' Each combo copies its index to the other. The mirrored assignment sets an index the other
    ''' combo already has, so no further event fires and the two handlers do not call each other
    ''' endlessly.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 供應商編號_cb.SelectedIndexChanged
        供應商_cb.SelectedIndex = 供應商編號_cb.SelectedIndex
        供應商資料()
    End Sub
    '=========================================================================================================
    '=========================================================================================================
    Private Sub Set_日期格式轉換()
        ' DTP, DTP1 and DTP2 are shared strings read later by Set_新增明細 and 存檔1, so this must run
        ' after the date pickers are set and before those writes.
        DTP = Format(採購下單_dtp.Value, "yyyy/MM/dd")
        DTP1 = Format(採購下單_dtp.Value, "yyyyMMdd")
        DTP2 = Format(供應商交期_dtp.Value, "yyyy/MM/dd")
    End Sub
    '=========================================================================================================
    '=========================================================================================================
    '重新生成資料流水號()
    ''' <summary>
    ''' Set_新增明細 writes ESTR as the new row's serial. Set_自動生成流水號 must run first, or the previous
    ''' serial (or Nothing) is reused.
    ''' </summary>
    Dim ESTR As String
    ''' <summary>
    ''' Builds the next serial from the latest stored one so new rows continue the sequence.
    ''' </summary>
    Private Sub Set_自動生成流水號()
        SQL_跨介面共用.SQL_倉儲明細表流水號最後一筆()
        If dr.Read() Then
            ' Only the last 8 characters are parsed as the number, so the prefix is ignored. With
            ' no stored row the count starts at 0, and the first serial becomes WD00000001.
            EDR = Double.Parse(Microsoft.VisualBasic.Right(dr.Item("資料流水號").ToString, 8))
        Else
            EDR = 0
        End If
        conn.Close()
        EDR += 1
        ' Pads the number to 8 digits after "WD". For example, a stored serial ending in 00000041
        ' gives EDR 42 and ESTR "WD00000042". From 10000000 upward no zeros are added.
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
    '=========================================================================================================
    '採購單申請寫入倉儲明細()
    Private Sub Set_新增明細()
        ' PA1 first carries the part number for the cost lookup and the cost update, and is then
        ' overwritten with the new serial; this order must be kept.
        PA1 = 料號_tb.Text
        SQL_跨介面共用.SQL_物料資料庫成本查詢()
        If dr.Read Then
            ' A part whose stored cost is 0 takes the amount entered in 採購金額_nud as its cost. A
            ' nonzero cost is left unchanged.
            If dr.Item("成本") = 0 Then
                NU1 = 採購金額_nud.Value
                PA1 = 料號_tb.Text
                SQL_跨介面共用.SQL_物料資料庫成本修改()
                conn.Close()
            Else
                conn.Close()
            End If
        End If
        ' Fills the shared inputs for the insert: the serial, document, supplier, part, amount,
        ' rate and requested quantity, the fixed type "採購入庫", the order date DTP and the due date
        ' DTP2. The remaining slots are fixed at 0 or "".
        PA1 = ESTR
        PA2 = 單據編號_tb.Text
        PA3 = 供應商編號_cb.Text
        PA4 = 料號_tb.Text
        NU1 = 採購金額_nud.Value
        NU2 = 匯率_nud.Value
        NU3 = 申請數_nud.Value
        NU4 = 0
        PA5 = "採購入庫"
        PA6 = DTP
        PA7 = ""
        NU5 = 0
        PA8 = ""
        PA9 = DTP2
        SQL_跨介面共用.SQL_倉儲明細表新增()
        conn.Close()
        MsgBox("資料新增完畢 。")
        ' Reloads both grids so the new line and any changed cost appear at once.
        Set_單據明細()
        Set_物料清單()
    End Sub
    '=========================================================================================================
    '=========================================================================================================
    Private Sub 存檔1()
        ' Counts lines skipped because they already have a stock-in date; this count feeds the
        ' closing message.
        Dim 未完入庫單據 As Integer = 0
        For rw As Integer = 0 To 明細_dgv.Rows.Count - 1
            資料數 = 明細_dgv.Rows.Count
            ' 資料數 is set to the row count before 進度條 is called once per row.
            MyModule1.進度條()
            ' PA1 carries the serial for the date lookup, and is then reused for the remarks in
            ' the update while the serial moves to PA3.
            PA1 = 明細_dgv.Rows(rw).Cells("資料流水號").Value
            SQL_跨介面共用.SQL_倉儲明細表_入庫日期讀取()
            If dr.Read Then
                ' Only lines with an empty stock-in date get their price, quantity, remarks and
                ' due date DTP2 written back. Lines with a date are left unchanged and counted.
                If dr.Item("入庫日期").ToString = "" Then
                    NU1 = 明細_dgv.Rows(rw).Cells("單價").Value
                    NU2 = 明細_dgv.Rows(rw).Cells("數量").Value
                    PA1 = 明細_dgv.Rows(rw).Cells("備註").Value
                    PA2 = DTP2
                    PA3 = 明細_dgv.Rows(rw).Cells("資料流水號").Value
                    SQL_跨介面共用.SQL_採購單申請_倉儲明細表修改_入庫()
                    conn.Close()
                Else
                    conn.Close()
                    未完入庫單據 += 1
                End If
            End If
        Next
        ' Resets the parent's progress bar and 最終數 once the loop ends.
        ZENLATO.ToolStripProgressBar1.Value = 0
        最終數 = 0

        ' The message appears only when at least one line was skipped.
        If 未完入庫單據 = 0 Then
            Exit Sub
        Else
            MsgBox("共有 " & 未完入庫單據 & "筆資料已入庫，沒有變更。")
        End If

    End Sub
    '=========================================================================================================
End Class
End Namespace

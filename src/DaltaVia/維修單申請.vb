' Runs a repair-order request screen with three grids. 庫存_dgv shows a stock list, 彙總_dgv lists
' repair orders, and 明細_dgv shows the lines of the chosen order. Each loader calls a routine from
' the imported SQL modules, then reads the shared da or dr and closes the shared conn, so only one
' query can be open at a time. The shared PA is set before lookups that take no argument. Clicking
' an order fills the header fields and then loads its lines. Changing the warehouse, page, keyword
' or sort option reloads the stock list.
Imports DaltaVia.SQL_Module
Imports DaltaVia.全域變數

Namespace DaltaVia
Partial Public Class 維修單申請
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the stock grid. Columns are set by position, so the layout only holds while the
    ''' query keeps its column order. Hidden columns such as 8 and 10 still get formats, so showing
    ''' them later needs no extra setup.
    ''' </summary>
    Private Sub Set_清單()

        庫存_dgv.DataSource = Nothing
        ' Unbinds the grid and empties the shared ds first, so Fill does not add the new rows to
        ' the old ones.
        ds.Clear()
        庫存_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        庫存_dgv.ColumnHeadersHeight = 40
        庫存_dgv.AllowUserToAddRows = False
        庫存_dgv.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        庫存_dgv.MultiSelect = True

        ' The query routine takes no argument and must prepare da before Fill. conn is closed
        ' right after the grid is bound.
        SQL_業務系統管理.SQL_維修單申請清單()
        da.Fill(ds)
        庫存_dgv.DataSource = ds.Tables(0)
        conn.Close()

        庫存_dgv.Columns(0).FillWeight = 130
        庫存_dgv.Columns(1).Visible = False
        庫存_dgv.Columns(2).Visible = False
        庫存_dgv.Columns(3).FillWeight = 350
        庫存_dgv.Columns(4).Visible = False
        庫存_dgv.Columns(5).Visible = False
        庫存_dgv.Columns(6).Visible = False
        庫存_dgv.Columns(7).FillWeight = 85
        庫存_dgv.Columns(8).Visible = False
        庫存_dgv.Columns(9).FillWeight = 85
        庫存_dgv.Columns(10).Visible = False
        庫存_dgv.Columns(11).FillWeight = 90
        庫存_dgv.Columns(12).Visible = False
        庫存_dgv.Columns(13).FillWeight = 90
        庫存_dgv.Columns(14).Visible = False
        庫存_dgv.Columns(6).DefaultCellStyle.Format = "#,##0"
        庫存_dgv.Columns(7).DefaultCellStyle.Format = "#,##0"
        庫存_dgv.Columns(8).DefaultCellStyle.Format = "#,##0"
        庫存_dgv.Columns(9).DefaultCellStyle.Format = "#,##0"
        庫存_dgv.Columns(10).DefaultCellStyle.Format = "#,##0"
        庫存_dgv.Columns(11).DefaultCellStyle.Format = "#,##0"
        庫存_dgv.Columns(12).DefaultCellStyle.Format = "#,##0"
        庫存_dgv.Columns(13).DefaultCellStyle.Format = "#,##0"

        庫存_dgv.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        庫存_dgv.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        庫存_dgv.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        庫存_dgv.Columns(6).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        庫存_dgv.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        庫存_dgv.Columns(7).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        庫存_dgv.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        庫存_dgv.Columns(8).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        庫存_dgv.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        庫存_dgv.Columns(9).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        庫存_dgv.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        庫存_dgv.Columns(10).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        庫存_dgv.Columns(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        庫存_dgv.Columns(11).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        庫存_dgv.Columns(12).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        庫存_dgv.Columns(12).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        庫存_dgv.Columns(13).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        庫存_dgv.Columns(13).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter


        庫存_dgv.Columns(0).ReadOnly = True
        庫存_dgv.Columns(3).ReadOnly = True
        庫存_dgv.Columns(4).ReadOnly = True
        庫存_dgv.Columns(5).ReadOnly = True
        庫存_dgv.Columns(6).ReadOnly = True
        庫存_dgv.Columns(7).ReadOnly = True
        庫存_dgv.Columns(8).ReadOnly = True
        庫存_dgv.Columns(9).ReadOnly = True
        庫存_dgv.Columns(10).ReadOnly = True
        庫存_dgv.Columns(11).ReadOnly = True
        庫存_dgv.Columns(12).ReadOnly = True
        庫存_dgv.Columns(13).ReadOnly = True

        庫存_dgv.Columns(7).DefaultCellStyle.BackColor = Color.MistyRose
        庫存_dgv.Columns(8).DefaultCellStyle.BackColor = Color.MistyRose
        庫存_dgv.Columns(9).DefaultCellStyle.BackColor = Color.LightYellow
        庫存_dgv.Columns(10).DefaultCellStyle.BackColor = Color.LightYellow
        庫存_dgv.Columns(11).DefaultCellStyle.BackColor = Color.LightGreen
        庫存_dgv.Columns(12).DefaultCellStyle.BackColor = Color.LightGreen

        ' Blank database values give "" from ToString, so they are replaced with 0 before any
        ' arithmetic. 可領用 is then stock plus not yet received minus not yet issued. For example,
        ' 庫存 10, a blank 未入庫 (0) and 未出庫 3 give 7.
        For i = 0 To 庫存_dgv.Rows.Count - 1 Step +1

            If 庫存_dgv.Rows(i).Cells("未入庫").Value.ToString = "" Then
                庫存_dgv.Rows(i).Cells("未入庫").Value = 0
            End If

            If 庫存_dgv.Rows(i).Cells("在途成本_台幣").Value.ToString = "" Then
                庫存_dgv.Rows(i).Cells("在途成本_台幣").Value = 0
            End If

            If 庫存_dgv.Rows(i).Cells("未出庫").Value.ToString = "" Then
                庫存_dgv.Rows(i).Cells("未出庫").Value = 0
            End If

            If 庫存_dgv.Rows(i).Cells("備貨成本_台幣").Value.ToString = "" Then
                庫存_dgv.Rows(i).Cells("備貨成本_台幣").Value = 0
            End If

            庫存_dgv.Rows(i).Cells("可領用").Value = 庫存_dgv.Rows(i).Cells("庫存").Value + 庫存_dgv.Rows(i).Cells("未入庫").Value - 庫存_dgv.Rows(i).Cells("未出庫").Value

        Next

        供應商編號_tb.Text = ""
        料號_tb.Text = ""
        可出庫_tb.Text = "0"
        申請數_nud.Value = 0

    End Sub

    ''' <summary>
    ''' Rebuilds the repair-order summary grid from the shared ds1, using the same clear, fill and
    ''' bind pattern as the stock list. Columns 2 and 6 to 9 stay loaded but hidden, so later code
    ''' can still read them by name.
    ''' </summary>
    Private Sub Set_維修清單()

        彙總_dgv.DataSource = Nothing
        ' Clearing ds1 keeps a reload from adding the rows twice.
        ds1.Clear()
        彙總_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        彙總_dgv.ColumnHeadersHeight = 25
        彙總_dgv.AllowUserToAddRows = False
        彙總_dgv.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        彙總_dgv.MultiSelect = True

        SQL_業務系統管理.SQL_維修單申請_彙總()
        da.Fill(ds1)
        彙總_dgv.DataSource = ds1.Tables(0)
        ' Blank 業務比例 and 司機比例 cells are set to 0, the same as in the stock list.
        conn.Close()

        彙總_dgv.Columns(0).FillWeight = 150
        彙總_dgv.Columns(1).FillWeight = 90
        彙總_dgv.Columns(2).Visible = False
        彙總_dgv.Columns(3).FillWeight = 100
        彙總_dgv.Columns(4).FillWeight = 80
        彙總_dgv.Columns(5).FillWeight = 90
        彙總_dgv.Columns(6).Visible = False
        彙總_dgv.Columns(7).Visible = False
        彙總_dgv.Columns(8).Visible = False
        彙總_dgv.Columns(9).Visible = False


        ' Goes over every loaded order row, so each blank ratio cell is replaced before anything
        ' reads it.
        For i = 0 To 彙總_dgv.Rows.Count - 1 Step +1

            If 彙總_dgv.Rows(i).Cells("業務比例").Value.ToString = "" Then
                彙總_dgv.Rows(i).Cells("業務比例").Value = 0
            End If

            If 彙總_dgv.Rows(i).Cells("司機比例").Value.ToString = "" Then
                彙總_dgv.Rows(i).Cells("司機比例").Value = 0
            End If

        Next

    End Sub

    ''' <summary>
    ''' Loads the lines of the current order into 明細_dgv through ds2. EditOnEnter opens a cell for
    ''' editing as soon as it is entered. Columns 7, 11 and 13 are left editable, and all other
    ''' shown columns are read-only.
    ''' </summary>
    Private Sub Set_單據明細()

        明細_dgv.DataSource = Nothing
        ds2.Clear()
        明細_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        明細_dgv.ColumnHeadersHeight = 25
        明細_dgv.AllowUserToAddRows = False
        明細_dgv.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        明細_dgv.MultiSelect = True

        ' The query has no parameter, so it depends on shared state set before this call, as done
        ' in the order-grid click.
        SQL_業務系統管理.SQL_維修單申請_清單()
        da.Fill(ds2)
        明細_dgv.DataSource = ds2.Tables(0)
        conn.Close()

        明細_dgv.Columns(6).DefaultCellStyle.Format = "#,##0"
        明細_dgv.Columns(7).DefaultCellStyle.Format = "#,##0"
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
        明細_dgv.Columns(13).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        明細_dgv.Columns(13).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        明細_dgv.Columns(0).Visible = False
        明細_dgv.Columns(1).FillWeight = 30
        明細_dgv.Columns(2).FillWeight = 80
        明細_dgv.Columns(3).FillWeight = 150
        明細_dgv.Columns(4).FillWeight = 80
        明細_dgv.Columns(5).FillWeight = 80
        明細_dgv.Columns(6).FillWeight = 50
        明細_dgv.Columns(7).FillWeight = 50
        明細_dgv.Columns(8).Visible = False
        明細_dgv.Columns(9).Visible = False
        明細_dgv.Columns(10).Visible = False
        明細_dgv.Columns(11).FillWeight = 100
        明細_dgv.Columns(12).FillWeight = 80
        明細_dgv.Columns(13).FillWeight = 50
        明細_dgv.Columns(14).Visible = False
        明細_dgv.EditMode = DataGridViewEditMode.EditOnEnter
        明細_dgv.Columns(1).ReadOnly = True
        明細_dgv.Columns(2).ReadOnly = True
        明細_dgv.Columns(3).ReadOnly = True
        明細_dgv.Columns(4).ReadOnly = True
        明細_dgv.Columns(5).ReadOnly = True
        明細_dgv.Columns(6).ReadOnly = True
        明細_dgv.Columns(8).ReadOnly = True
        明細_dgv.Columns(9).ReadOnly = True
        明細_dgv.Columns(10).ReadOnly = True
        明細_dgv.Columns(12).ReadOnly = True


        ' Writes a 1-based row number into column 1 of each line. For example, the third row shows
        ' 3.
        For i = 0 To 明細_dgv.Rows.Count - 1 Step +1

            明細_dgv.Item(1, i).Value = i + 1

        Next

    End Sub

    ''' <summary>
    ''' Fills the page combo from dr, one item per row read. conn is closed when the reader is
    ''' exhausted.
    ''' </summary>
    Private Sub ComboBox1下拉表單資料載入()

        SQL_跨介面共用.SQL_物料頁碼清單()
        頁碼_cb.Items.Clear()
        Do While dr.Read
            頁碼_cb.Items.Add(dr("頁碼"))
        Loop
        conn.Close()

    End Sub

    ''' <summary>
    ''' Loads customer short names and customer numbers in the same loop, so the two combos stay
    ''' aligned item for item by index.
    ''' </summary>
    Private Sub ComboBox2下拉表單資料載入()

        SQL_跨介面共用.SQL_客戶資料表_下拉清單讀取()
        客戶_cb.Items.Clear()
        客戶編號_cb.Items.Clear()

        Do While dr.Read
            客戶_cb.Items.Add(dr("簡稱"))
            客戶編號_cb.Items.Add(dr("編號"))
        Loop
        conn.Close()

    End Sub

    ''' <summary>
    ''' Fills the warehouse combo. Load calls this first, so the combo has items before its index is
    ''' set.
    ''' </summary>
    Private Sub ComboBox5下拉表單資料載入()

        SQL_跨介面共用.SQL_倉名下拉清單()
        指定倉處_cb.Items.Clear()
        Do While dr.Read
            指定倉處_cb.Items.Add(dr("倉名"))
        Loop
        conn.Close()

    End Sub


    ''' <summary>
    ''' Looks up the warehouse number for the chosen name, then reloads the stock list.
    ''' </summary>
    Private Sub ComboBox5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 指定倉處_cb.SelectedIndexChanged

        ' PA must hold the warehouse name before the lookup runs, because the lookup takes no
        ' argument.
        PA = 指定倉處_cb.Text
        SQL_跨介面共用.SQL_倉名編號取得()
        ' If no row matches, 倉庫編號_tb keeps its previous text.
        If dr.Read Then
            倉庫編號_tb.Text = dr("倉名編號")
        End If
        conn.Close()

        ' Setting SelectedIndex in Load raises this handler, which is how the stock list is first
        ' filled.
        Set_清單()

    End Sub

    ''' <summary>
    ''' Sets the form's initial state. The checkbox and radio defaults are set before any list is
    ''' loaded, so RowPostPaint sees a sort option from the first paint.
    ''' </summary>
    Private Sub 維修單申請_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MdiParent = ZENLATO
        WindowState = FormWindowState.Maximized
        ' Fields that the grid clicks fill are disabled so the user cannot type in them. Some
        ' helper fields are hidden but still receive values.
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

        ' The warehouse combo is loaded before its SelectedIndex is set below, because setting
        ' index 0 on an empty combo throws ArgumentOutOfRangeException.
        ComboBox5下拉表單資料載入()
        ComboBox1下拉表單資料載入()
        ComboBox2下拉表單資料載入()
        ' The order summary is loaded here. The stock list comes from the SelectedIndexChanged
        ' event that the next line raises.
        Set_維修清單()
        指定倉處_cb.SelectedIndex = 0

    End Sub

    ' *****************************************************************************************************************
    ' 庫存總表 DataGridView1 ((物料庫存表))
    ' *****************************************************************************************************************

    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 庫存_dgv.CellClick

        ' Row index -1 is the header row, and clicking it sorts the column rather than choosing an
        ' item.
        If e.RowIndex = -1 Then Exit Sub

        供應商編號_tb.Text = 庫存_dgv.Rows(e.RowIndex).Cells("供應商編號").Value.ToString
        料號_tb.Text = 庫存_dgv.Rows(e.RowIndex).Cells("料號").Value.ToString
        加權成本_台幣_tb.Text = 庫存_dgv.Rows(e.RowIndex).Cells("加權成本_台幣").Value.ToString
        歷史售價_tb.Text = 庫存_dgv.Rows(e.RowIndex).Cells("售價").Value.ToString

        可出庫_tb.Text = Format((庫存_dgv.Rows(e.RowIndex).Cells("庫存").Value - 庫存_dgv.Rows(e.RowIndex).Cells("未出庫").Value), "#,##0")   '這裡要+.Value的屬性
        歷史售價_tb.Text = Format(Val(歷史售價_tb.Text), "#,##0")

    End Sub

    ''' <summary>
    ''' Draws a 2-pixel blue line under a row when the group key in the next row differs. The key is
    ''' column 0 when sorting by supplier and column 2 otherwise, which separates groups visually.
    ''' </summary>
    Private Sub DataGridView1_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles 庫存_dgv.RowPostPaint

        ' Using disposes the pen when the handler exits, including through Exit Sub.
        Using drawPen As New System.Drawing.Pen(System.Drawing.Color.Blue, 2.0!)
        ' The last row has no next row to compare with, so it is skipped before any index + 1
        ' lookup.
        Dim 目前的索引 As Integer = 庫存_dgv.Rows.Count - 1

        If e.RowIndex = 目前的索引 Then
            Exit Sub
        Else

            If 依供應商排序_ch.Checked = True Then

                ' Compare with the next row
                If 庫存_dgv(0, e.RowIndex).Value.ToString <> 庫存_dgv(0, e.RowIndex + 1).Value.ToString Then

                    ' The line starts after the row header if one is shown. It ends at the total
                    ' width of the visible columns minus the scroll offset. For example, a header
                    ' of 41, columns totalling 800 and a scroll of 100 give x from 41 to 741.
                    Dim 開始X座標 As Integer = CInt(IIf(庫存_dgv.RowHeadersVisible, 庫存_dgv.RowHeadersWidth, 0))
                    ' Top plus Height minus 1 is the row's bottom pixel, so the line sits on the
                    ' boundary between the two groups.
                    Dim 開始Y座標 As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
                    Dim 結束X座標 As Integer = 開始X座標 + 庫存_dgv.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 庫存_dgv.HorizontalScrollingOffset
                    Dim 結束Y座標 As Integer = 開始Y座標
                    e.Graphics.DrawLine(drawPen, 開始X座標, 開始Y座標, 結束X座標, 結束Y座標)
                    ' After a line is drawn the handler exits, so the colouring loop below runs
                    ' only for rows that neither end a group nor are last.
                    Exit Sub

                End If

            Else

                ' Compare with the next row
                If 庫存_dgv(2, e.RowIndex).Value.ToString <> 庫存_dgv(2, e.RowIndex + 1).Value.ToString Then

                    Dim 開始X座標2 As Integer = CInt(IIf(庫存_dgv.RowHeadersVisible, 庫存_dgv.RowHeadersWidth, 0))
                    Dim 開始Y座標2 As Integer = e.RowBounds.Top + e.RowBounds.Height - 1

                    Dim 結束X座標2 As Integer = 開始X座標2 + 庫存_dgv.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 庫存_dgv.HorizontalScrollingOffset
                    Dim 結束Y座標2 As Integer = 開始Y座標2

                    e.Graphics.DrawLine(drawPen, 開始X座標2, 開始Y座標2, 結束X座標2, 結束Y座標2)
                    Exit Sub

                End If

            End If

        End If


        '扣完重複資料後,將零庫存設定為淡粉紅色
        For j = 0 To 庫存_dgv.Rows.Count - 1 Step +1
            ' Rows whose 可領用 is 0 are painted light pink. This reads the value computed in Set_清單.
            If 庫存_dgv.Rows(j).Cells("可領用").Value = 0 Then
                庫存_dgv.Rows(j).DefaultCellStyle.BackColor = Color.LightPink
            End If
        Next
        End Using

    End Sub


    ' *****************************************************************************************************************
    ' 維修單 彙總 DataGridView2 ((維修單))
    ' *****************************************************************************************************************

    Private Sub DataGridView2_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 彙總_dgv.CellClick

        ' Clicks on the header row are ignored.
        If e.RowIndex = -1 Then Exit Sub

        ' Reloads the full customer lists, which undoes any keyword filter, before the customer
        ' number is set from the order.
        Call ComboBox2下拉表單資料載入()

        單據編號_tb.Text = 彙總_dgv.Rows(e.RowIndex).Cells("單據編號").Value.ToString '單據集中顯示的地方
        客戶編號_cb.Text = 彙總_dgv.Rows(e.RowIndex).Cells("客戶編號").Value.ToString
        銷售下單_dtp.Value = CDate(彙總_dgv.Rows(e.RowIndex).Cells("銷售下單").Value.ToString)
        客戶交期_dtp.Value = CDate(彙總_dgv.Rows(e.RowIndex).Cells("客戶交期").Value.ToString)

        ' Only for this one customer number, the customer name, phone, address and tax number come
        ' from a separate query, and the contact is cleared. For other customers, these text boxes
        ' keep their previous values.
        If 客戶編號_cb.Text = "CI00000000" Then

            SQL_業務系統管理.SQL_維修單申請_客戶資料_零售二()
            If dr.Read Then
                客戶公司_tb.Text = dr("客戶名稱")
                電話_tb.Text = dr("電話")
                聯絡人_tb.Text = ""
                維修地址_tb.Text = dr("送貨地址")
                統編_tb.Text = dr("統一編號")
            End If
            conn.Close()

        End If

        列印用SQL = 單據編號_tb.Text

        ' The document number is stored in the shared 列印用SQL before the line items are loaded.
        Call Set_單據明細()

    End Sub


    ' *****************************************************************************************************************
    ' 維修單明細 DataGridView3 ((維修單明細))
    ' *****************************************************************************************************************

    Private Sub DataGridView3_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 明細_dgv.CellClick

        ' Copies the hidden serial number of the clicked line into 選擇_tb.
        If e.RowIndex = -1 Then Exit Sub
        選擇_tb.Text = 明細_dgv.Rows(e.RowIndex).Cells("資料流水號").Value.ToString

    End Sub

    ''' <summary>
    ''' Recomputes every row whenever any cell is entered, so edits appear once focus moves. 台幣單價 is
    ''' 單價 times 匯率, and 出貨成本_台幣 also multiplies by 數量. For example, 10 × 30.5 gives 305, and with
    ''' 數量 4 the cost is 1220.
    ''' </summary>
    Private Sub DataGridView3_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles 明細_dgv.CellEnter

        Dim i As Integer
        ' Row numbers are rewritten too, keeping column 1 sequential after any change.
        For i = 0 To 明細_dgv.Rows.Count - 1 Step +1
            明細_dgv.Rows(i).Cells("台幣單價").Value = 明細_dgv.Rows(i).Cells("單價").Value * 明細_dgv.Rows(i).Cells("匯率").Value
            明細_dgv.Rows(i).Cells("出貨成本_台幣").Value = 明細_dgv.Rows(i).Cells("單價").Value * 明細_dgv.Rows(i).Cells("匯率").Value * 明細_dgv.Rows(i).Cells("數量").Value
            明細_dgv.Item(1, i).Value = i + 1
        Next

    End Sub

    ' *****************************************************************************************************************
    ' 庫存清單排序方式 CheckBox
    ' *****************************************************************************************************************

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles 依供應商排序_ch.Click

        依供應商排序_ch.Checked = True
        依商品排序_ch.Checked = False
        ' These handlers use Click rather than CheckedChanged. Each forces the two boxes to be
        ' mutually exclusive and then reloads, and RowPostPaint reads the result to choose its
        ' grouping column.
        Call Set_清單()

    End Sub

    ''' <summary>
    ''' Mirror of the supplier option: product sort is checked, supplier sort is cleared, and the
    ''' stock list is reloaded.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles 依商品排序_ch.Click

        依供應商排序_ch.Checked = False
        依商品排序_ch.Checked = True
        Call Set_清單()

    End Sub

    ' ***********************客戶關鍵字查詢 帶出資料**************************************

    Private Sub TextBox5_TextChanged(sender As Object, e As EventArgs) Handles 客戶關鍵字_tb.TextChanged

        ' Each keystroke sets PA to the keyword and reruns the customer query. Both combos are
        ' rebuilt together so their indexes stay paired.
        PA = 客戶關鍵字_tb.Text
        SQL_業務系統管理.SQL_維修單申請_客戶資料表關鍵字查詢()

        客戶_cb.Items.Clear()
        客戶編號_cb.Items.Clear()

        Do While dr.Read
            客戶_cb.Items.Add(dr("簡稱"))
            客戶編號_cb.Items.Add(dr("編號"))
        Loop

        conn.Close()

    End Sub

    ''' <summary>
    ''' Each text change requeries and rebuilds the whole stock list, and also clears the selected
    ''' item fields.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles 物料關鍵字_tb.TextChanged

        Call Set_清單()

    End Sub


    ''' <summary>
    ''' Choosing a page reloads the stock list and resets the selected item fields.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 頁碼_cb.SelectedIndexChanged

        Call Set_清單()

    End Sub


End Class
End Namespace

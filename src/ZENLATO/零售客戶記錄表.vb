' Shows retail customer records in a grid, copies a clicked row into text boxes for editing, and
' saves those edits. A timer enabled on Shown loads the list on its first tick and then disables
' itself, so loading happens once, after the form is displayed. Set_清單 refills the shared DataSet
' through da and binds table 0. The save button and the refresh menu both reload the list through
' that same method.
Namespace ZENLATO
Public Class 零售客戶記錄表
    Private ReadOnly ds As New DataSet
    ''' <summary>
    ''' Rebuilds the list from scratch. Columns are styled by index 0 to 9, so the bound table must
    ''' have at least ten columns.
    ''' </summary>
    Private Sub Set_清單()
        零售清單_tb.DataSource = Nothing
        ' Clearing first keeps the next Fill from adding a second copy of rows already held in ds.
        ds.Clear()
        零售清單_tb.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        零售清單_tb.ColumnHeadersHeight = 40
        零售清單_tb.AllowUserToAddRows = False
        零售清單_tb.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        零售清單_tb.MultiSelect = True
        ' Called just before da.Fill, so the fill reads whatever this call prepares.
        SQL_業務系統管理.SQL_零售客戶記錄表清單()
        da.Fill(ds)
        零售清單_tb.DataSource = ds.Tables(0)
        ' The grid is already bound here, so the shared connection can be closed before the column
        ' styling that follows.
        conn.Close()
        零售清單_tb.Columns(0).FillWeight = 60
        零售清單_tb.Columns(1).FillWeight = 60
        零售清單_tb.Columns(2).FillWeight = 60
        零售清單_tb.Columns(3).FillWeight = 30
        零售清單_tb.Columns(4).FillWeight = 190
        零售清單_tb.Columns(5).FillWeight = 190
        零售清單_tb.Columns(6).FillWeight = 70
        零售清單_tb.Columns(7).FillWeight = 70
        零售清單_tb.Columns(8).FillWeight = 70
        零售清單_tb.Columns(9).FillWeight = 90
        零售清單_tb.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter '字置中
        零售清單_tb.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter   '抬頭置中
        零售清單_tb.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter '字置中
        零售清單_tb.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter   '抬頭置中
        零售清單_tb.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter '字置中
        零售清單_tb.Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter   '抬頭置中
        零售清單_tb.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter '字置中
        零售清單_tb.Columns(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter   '抬頭置中
        零售清單_tb.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter '字置中
        零售清單_tb.Columns(6).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter   '抬頭置中
        零售清單_tb.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter '字置中
        零售清單_tb.Columns(7).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter   '抬頭置中
        零售清單_tb.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter '字置中
        零售清單_tb.Columns(8).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter   '抬頭置中
        零售清單_tb.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter '字置中
        零售清單_tb.Columns(9).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter   '抬頭置中
        零售清單_tb.Columns(0).ReadOnly = True
        零售清單_tb.Columns(1).ReadOnly = True
        零售清單_tb.Columns(2).ReadOnly = True
        零售清單_tb.Columns(3).ReadOnly = True
        零售清單_tb.Columns(4).ReadOnly = True
        零售清單_tb.Columns(5).ReadOnly = True
        零售清單_tb.Columns(6).ReadOnly = True
        零售清單_tb.Columns(7).ReadOnly = True
        零售清單_tb.Columns(8).ReadOnly = True
        零售清單_tb.Columns(9).ReadOnly = True
    End Sub
    Private Sub 零售客戶記錄表_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = My.Forms.ZENLATO
        Me.WindowState = FormWindowState.Maximized
        ' The serial number is filled only from a grid click and cannot be typed, so the record it
        ' names always comes from the list.
        Me.AutoScroll = True
        資料流水號_tb.Enabled = False
    End Sub

    Private Sub 介面開啟_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        計算分流.Enabled = True

    End Sub

    ''' <summary>
    ''' Disabling the timer after the first load keeps later ticks from reloading the grid over and
    ''' over.
    ''' </summary>
    Private Sub 計算分流_Tick(sender As Object, e As EventArgs) Handles 計算分流.Tick
        Call Set_清單()
        計算分流.Enabled = False
    End Sub

    Private Sub 介面關閉_Closed(sender As Object, e As EventArgs) Handles MyBase.Closed
        Call 全域變數.MyModule1.虛擬桌面開啟()
    End Sub

    Private Sub DataGridView3_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 零售清單_tb.CellClick
        ' Clicking a header gives RowIndex -1, and Rows(-1) would throw. The text boxes therefore
        ' keep their previous values.
        If e.RowIndex = -1 Then
            Exit Sub
        Else
            資料流水號_tb.Text = 零售清單_tb.Rows(e.RowIndex).Cells("零售流水號").Value.ToString
            客戶_tb.Text = 零售清單_tb.Rows(e.RowIndex).Cells("客戶名稱").Value.ToString
            電話_tb.Text = 零售清單_tb.Rows(e.RowIndex).Cells("電話").Value.ToString
            手機_tb.Text = 零售清單_tb.Rows(e.RowIndex).Cells("手機").Value.ToString
            傳真_tb.Text = 零售清單_tb.Rows(e.RowIndex).Cells("傳真").Value.ToString
            統編_tb.Text = 零售清單_tb.Rows(e.RowIndex).Cells("統一編號").Value.ToString
            郵號_tb.Text = 零售清單_tb.Rows(e.RowIndex).Cells("郵遞區號").Value.ToString
            店面地址_tb.Text = 零售清單_tb.Rows(e.RowIndex).Cells("店面地址").Value.ToString
            送貨地址_tb.Text = 零售清單_tb.Rows(e.RowIndex).Cells("送貨地址").Value.ToString
        End If
    End Sub


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles 修改存檔_bt.Click
        ' This reads no values itself. Whatever it saves has to come from the text boxes filled in
        ' the CellClick handler.
        Call SQL_業務系統管理.SQL_零售客戶記錄表修改()
        conn.Close()
        ' Reloading clears ds and refetches it, so the grid shows the saved values rather than the
        ' old rows.
        Call Set_清單()
        MsgBox("資料存檔完畢 。")
    End Sub


    Private Sub 重新整理ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 重新整理ToolStripMenuItem.Click
        ' Reloads the list on demand, with the same clear-and-refill steps as the first load.
        Call Set_清單()
    End Sub
End Class
End Namespace

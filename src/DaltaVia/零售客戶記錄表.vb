' Shows retail customer records in a grid on an MDI child form, copies the clicked row into edit
' boxes, and saves edits. Set_清單 reloads the grid: it calls a query routine in SQL_業務系統管理, fills
' ds through the shared da adapter, closes the shared conn, then sizes, aligns and locks the
' columns. Load, the refresh menu item and the save button all end by calling it.
Namespace DaltaVia
Public Class 零售客戶記錄表
    Private ReadOnly ds As New DataSet

    Private Sub Set_清單()
        零售清單_tb.DataSource = Nothing
        ds.Clear()
        零售清單_tb.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        零售清單_tb.ColumnHeadersHeight = 40
        零售清單_tb.AllowUserToAddRows = False
        零售清單_tb.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        零售清單_tb.MultiSelect = True
        Call SQL_業務系統管理.SQL_零售客戶記錄表清單()
        da.Fill(ds)
        零售清單_tb.DataSource = ds.Tables(0)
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
        ' Columns 4 and 5, the widest, are left with default alignment; the rest are centred.
        zz(0)
        zz(1)
        zz(2)
        zz(3)
        zz(6)
        zz(7)
        zz(8)
        zz(9)

        For i As Integer = 0 To 9
            零售清單_tb.Columns(i).ReadOnly = True
        Next
    End Sub

    Private Sub zz(ii As Integer)
        零售清單_tb.Columns(ii).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        零售清單_tb.Columns(ii).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

    End Sub

    Private Sub 零售客戶記錄表_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = ZENLATO
        Me.WindowState = FormWindowState.Maximized
        Me.AutoScroll = True
        資料流水號_tb.Enabled = False
        Call Set_清單()
    End Sub

    Private Sub DataGridView3_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 零售清單_tb.CellClick
        ' A header click gives RowIndex -1, which has no data row to read.
        If e.RowIndex = -1 Then
            Exit Sub
        End If
        資料流水號_tb.Text = 零售清單_tb.Rows(e.RowIndex).Cells("零售流水號").Value.ToString()
        客戶_tb.Text = 零售清單_tb.Rows(e.RowIndex).Cells("客戶名稱").Value.ToString()
        電話_tb.Text = 零售清單_tb.Rows(e.RowIndex).Cells("電話").Value.ToString()
        手機_tb.Text = 零售清單_tb.Rows(e.RowIndex).Cells("手機").Value.ToString()
        傳真_tb.Text = 零售清單_tb.Rows(e.RowIndex).Cells("傳真").Value.ToString()
        統編_tb.Text = 零售清單_tb.Rows(e.RowIndex).Cells("統一編號").Value.ToString()
        郵號_tb.Text = 零售清單_tb.Rows(e.RowIndex).Cells("郵遞區號").Value.ToString()
        店面地址_tb.Text = 零售清單_tb.Rows(e.RowIndex).Cells("店面地址").Value.ToString()
        送貨地址_tb.Text = 零售清單_tb.Rows(e.RowIndex).Cells("送貨地址").Value.ToString()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles 修改存檔_bt.Click
        Call SQL_業務系統管理.SQL_零售客戶記錄表修改()
        ' The grid is reloaded after saving so it shows the stored values.
        conn.Close()
        Call Set_清單()
        MsgBox("資料存檔完畢 。")
    End Sub

    Private Sub 重新整理ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 重新整理ToolStripMenuItem.Click
        Call Set_清單()
    End Sub
End Class
End Namespace

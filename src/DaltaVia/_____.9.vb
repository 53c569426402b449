Namespace DaltaVia
Partial Public Class 維修單申請
    Inherits System.Windows.Forms.Form

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles 列印產品標籤_bt.Click
        If 單據編號_tb.Text = "" Then
            MsgBox("沒有選擇要列印的單號 。")
            Exit Sub
        End If
        列印用SQL = 單據編號_tb.Text
        ' The label dialog gets the order number and its source through these shared values, so
        ' they must be set before it opens.
        PA = "維修申請單"
        My.Forms.列印_產品標籤介面.ShowDialog()
    End Sub

    Private Sub 重新整理ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 重新整理ToolStripMenuItem.Click
        Set_清單()
        Set_維修清單()
        ComboBox2下拉表單資料載入()
    End Sub

    Private Sub 開立新的採購單ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 開立新的維修單ToolStripMenuItem.Click
        切換時格式清空()
        ComboBox1下拉表單資料載入()
        ComboBox2下拉表單資料載入()
        Set_清單()
        Set_維修清單()
        未出庫的維修單_rb.PerformClick()
    End Sub

    Private Sub 新增物料到採購單ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 新增物料到維修單ToolStripMenuItem.Click
        新增物料到維修單_bt.PerformClick()
    End Sub

    Private Sub 刪除採購單中選中的物料ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 刪除採購單中選中的物料ToolStripMenuItem.Click
        PA1 = 選擇_tb.Text
        SQL_倉儲明細表_出庫日期讀取()

        ' An empty ship-out date means the item has not left the warehouse. Only then may it be
        ' deleted. The connection is closed on both branches.
        If dr("出庫日期") = "" Then
            conn.Close()
            If 選擇_tb.Text = "" Then
                MsgBox("沒有選擇要刪除的料號 。")
                Exit Sub
            End If
            Dim result As MsgBoxResult = MsgBox("確定要刪除該筆資料?", MsgBoxStyle.OkCancel)
            If (result = MsgBoxResult.Ok) Then
                PA1 = 選擇_tb.Text
                SQL_倉儲明細表刪除()
                conn.Close()

                ' The grid is reloaded only after this check, so it still holds the rows from
                ' before the deletion. A count of 1 means the item just removed was the last one,
                ' and the customer record goes with it.
                If 明細_dgv.Rows.Count = 1 Then
                    SQL_維修單申請_零售客戶記錄表刪除()
                    conn.Close()
                End If
                選擇_tb.Text = ""
                Set_單據明細()
            End If
        Else
            conn.Close()
            MsgBox("已入庫的資料不可刪除 。")
        End If
    End Sub

    Private Sub 修改存檔ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 修改存檔ToolStripMenuItem.Click
        修改存檔_bt.PerformClick()
    End Sub

    Private Sub 列印單據ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 列印單據ToolStripMenuItem.Click
        列印維修單_bt.PerformClick()
    End Sub

    Private Sub 列印產品標籤ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 列印產品標籤ToolStripMenuItem.Click
        列印產品標籤_bt.PerformClick()
    End Sub

End Class
End Namespace

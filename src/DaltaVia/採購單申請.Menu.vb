' Handles the purchase-order form's menu commands, mostly by forwarding to the matching button
' through PerformClick so that menu and button share one code path. Refresh and new-order reload
' the purchase list, material list and dropdowns, and new-order also blanks the header fields and
' the detail grid. Deleting a line passes the selected item through 全域變數.PA1 to shared SQL
' routines that leave their results in SQL_Module.dr, and the connection is closed before messages
' are shown or details reloaded.
Namespace DaltaVia
Partial Public Class 採購單申請
    Inherits System.Windows.Forms.Form

    Private Sub 重新整理ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 重新整理ToolStripMenuItem.Click
        Set_採購清單()
        Set_物料清單()
        ComboBox2下拉表單資料載入()
    End Sub

    Private Sub 開立新的採購單ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 開立新的採購單ToolStripMenuItem.Click
        ' When 非當天日期_ch is checked, the order date the user picked is kept; otherwise it resets to
        ' today.
        If 非當天日期_ch.Checked = True Then
        Else
            採購下單_dtp.Value = Today
        End If

        單據編號_tb.Text = ""
        總金額_tb.Text = "0"
        選擇_tb.Text = ""
        供應商_tb.Text = ""
        公司電話1_tb.Text = ""
        公司電話2_tb.Text = ""
        傳真1_tb.Text = ""
        郵號1_tb.Text = ""
        地址1_tb.Text = ""
        郵號2_tb.Text = ""
        地址2_tb.Text = ""
        統編_tb.Text = ""
        付款方式_tb.Text = ""
        ComboBox1下拉表單資料載入()
        ComboBox2下拉表單資料載入()
        Set_採購清單()
        Set_物料清單()
        明細_dgv.DataSource = Nothing
        ds2.Clear()
        未完全入庫的單據_rb.PerformClick()
    End Sub

    Private Sub 刪除採購單中選中的物料ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 刪除採購單中選中的物料ToolStripMenuItem.Click
        全域變數.PA1 = 選擇_tb.Text
        SQL_跨介面共用.SQL_倉儲明細表_入庫日期讀取()
        If SQL_Module.dr.Read Then
            ' Only lines whose 入庫日期 is empty (not yet received into stock) may be deleted;
            ' received lines get a refusal message.
            If SQL_Module.dr("入庫日期") = "" Then
                SQL_Module.conn.Close()
                If 選擇_tb.Text = "" Then
                    MsgBox("沒有選擇要刪除了料號 。")
                Else
                    Dim result As MsgBoxResult = MsgBox("確定要刪除該筆資料?", MsgBoxStyle.OkCancel)
                    If result = MsgBoxResult.Ok Then
                        全域變數.PA1 = 選擇_tb.Text
                        SQL_跨介面共用.SQL_倉儲明細表刪除()
                        SQL_Module.conn.Close()
                        選擇_tb.Text = ""
                        Set_單據明細()
                    End If
                End If
            Else
                SQL_Module.conn.Close()
                MsgBox("已入庫的資料不可刪除 。")
            End If
        End If
    End Sub

    Private Sub 新增物料到採購單ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 新增物料到採購單ToolStripMenuItem.Click
        新增物料_bt.PerformClick()
    End Sub

    Private Sub 修改匯率ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 修改匯率ToolStripMenuItem.Click
        修改匯率_bt.PerformClick()
        ' PerformClick runs the button's Click handler synchronously, so this message appears only
        ' after that handler returns.
        MsgBox("資料修改，存檔完畢 。")
    End Sub

    Private Sub 修改存檔ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 修改存檔ToolStripMenuItem.Click
        修改存檔_bt.PerformClick()
        MsgBox("資料修改，存檔完畢 。")
    End Sub

    Private Sub 列印成EXCELToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 列印成EXCELToolStripMenuItem.Click
        列印採購單_bt.PerformClick()
    End Sub

    Private Sub 列印產品標籤ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 列印產品標籤ToolStripMenuItem.Click
        列印產品標籤_bt.PerformClick()
    End Sub

End Class
End Namespace

Namespace DaltaVia
Partial Public Class 維修單申請
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts a new order by clearing the fields, refilling the lists and grids, then clicking the
    ''' unissued-orders option so the add and save actions are enabled.
    ''' </summary>
    Private Sub 開立新的採購單ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 開立新的維修單ToolStripMenuItem.Click
        切換時格式清空()
        ComboBox1下拉表單資料載入()
        ' Reloading both customer lists drops any keyword filter and keeps their indexes paired.
        ComboBox2下拉表單資料載入()
        Set_清單()
        Set_維修清單()
        未出庫的維修單_rb.PerformClick()
    End Sub

    ''' <summary>
    ''' Menu items only forward to the buttons, so each action's logic stays in the button handler.
    ''' </summary>
    Private Sub 新增物料到採購單ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 新增物料到維修單ToolStripMenuItem.Click
        新增物料到維修單_bt.PerformClick()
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

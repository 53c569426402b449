' Wires the form's button and menu clicks: the two print menu items trigger their buttons, refresh
' reloads the list and dropdown, and label printing passes the selected number to a modal dialog.
Namespace DaltaVia
Partial Public Class 採購退貨清單
    Inherits System.Windows.Forms.Form

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles 列印產品標籤_bt.Click

        ' An empty number stops here, before the shared fields are set.
        If 單據編號_tb.Text = "" Then
            MsgBox("沒有選擇要列印的單號 。")
            Exit Sub
        End If
        '選擇 採購退貨單 的類別
        列印用SQL = 單據編號_tb.Text
        PA = "採購退貨單"
        列印_產品標籤介面.ShowDialog()

    End Sub


    Private Sub 重新整理ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 重新整理ToolStripMenuItem.Click
        Set_採購清單()
        ComboBox2下拉表單資料載入()
    End Sub

    Private Sub 列印退貨單ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 列印退貨單ToolStripMenuItem.Click
        列印退貨單_bt.PerformClick()
    End Sub

    Private Sub 列印產品標籤ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 列印產品標籤ToolStripMenuItem.Click
        列印產品標籤_bt.PerformClick()
    End Sub
End Class
End Namespace

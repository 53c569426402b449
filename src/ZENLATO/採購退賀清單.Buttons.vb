' Handles button clicks and hover tooltips on the form: printing labels requires a chosen document
' number and stores it in 列印用SQL with PA before opening the label dialog, while refresh reloads
' the list and dropdown data.
Namespace ZENLATO
Partial Public Class 採購退賀清單
    Inherits System.Windows.Forms.Form


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles 列印產品標籤_bt.Click

        ' An empty document number exits here, so the label dialog never opens without one.
        If 單據編號_tb.Text = "" Then
            MsgBox("沒有選擇要列印的單號 。")
            Exit Sub
        End If

        列印用SQL = 單據編號_tb.Text
        PA = "採購退貨單"
        列印_產品標籤介面.ShowDialog()

    End Sub


    Private Sub 重新整理ToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Set_採購清單()
        ComboBox2下拉表單資料載入()
    End Sub

    Private Sub 刪除採購單中選中的物料_bt_MouseEnter(sender As Object, e As EventArgs)
        ToolTip1.SetToolTip(單號查詢_bt, "單號查詢")
    End Sub

    Private Sub 列印產品標籤_bt_MouseEnter(sender As Object, e As EventArgs)
        ToolTip1.SetToolTip(列印產品標籤_bt, "列印產品標籤")
    End Sub

    Private Sub 列印出貨單_bt_MouseEnter(sender As Object, e As EventArgs) Handles 列印退貨單_bt.MouseEnter
        ToolTip1.SetToolTip(列印退貨單_bt, "列印退貨單")
    End Sub
End Class
End Namespace

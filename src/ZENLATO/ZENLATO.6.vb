Namespace ZENLATO
Partial Public Class ZENLATO
    Inherits System.Windows.Forms.Form

    ' 公司名稱_cb: the chosen company's 公司編號/統編/電話/地址 feed the screens' SQL and prints.
    Private Sub 公司名稱_cb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 公司名稱_cb.SelectedIndexChanged
        PA = 公司名稱_cb.Text
        SQL_跨介面共用.SQL_公司基本資料宣告()
        If dr.Read Then
            公司編號 = dr("公司編號").ToString
            公司統編 = dr("統編").ToString
            公司電話 = dr("電話").ToString
            公司地址 = dr("地址").ToString
        End If
        conn.Close()
        PA = ""
    End Sub

    ' MDI screens: the flow panel hides while one is open; its FormClosed shows the panel again (MyModule1.虛擬桌面開啟).
    ' The parent is set before Show: the screen's Load sets it again, and under Mono a parent first set inside Load
    ' makes a second window whose leftover gets messages after the screen closes.
    Private Sub 開啟畫面(畫面 As Form)
        流程空間_p.Visible = False
        畫面.MdiParent = Me
        畫面.Show()
        畫面.Activate()
    End Sub

    Private Sub 零售客戶記錄表_Click(sender As Object, e As EventArgs) Handles 零售客戶記錄表_bt.Click, 零售客戶記錄表_tsm.Click
        開啟畫面(零售客戶記錄表)
    End Sub

    Private Sub 維修單申請_Click(sender As Object, e As EventArgs) Handles 維修單申請_bt.Click, 維修單申請_tsm.Click
        開啟畫面(維修單申請)
    End Sub

    Private Sub 銷售退貨清單_Click(sender As Object, e As EventArgs) Handles 銷售退貨清單_bt.Click, 銷售退貨清單_tsm.Click
        開啟畫面(銷售退貨清單)
    End Sub

    Private Sub 採購單申請_Click(sender As Object, e As EventArgs) Handles 採購單申請_bt.Click, 採購單申請_tsm.Click
        開啟畫面(採購單申請)
    End Sub

    Private Sub 採購退貨清單_Click(sender As Object, e As EventArgs) Handles 採購退貨清單_bt.Click, 採購退貨清單_tsm.Click
        開啟畫面(採購退賀清單)
    End Sub

    Private Sub 物料資料庫_Click(sender As Object, e As EventArgs) Handles 物料資料庫_bt.Click, 物料資料庫_tsm.Click
        開啟畫面(物料資料庫)
    End Sub

    ' 倉儲分區控制表 and 員工ID卡系統配置設定 set no MdiParent: they open as windows of their own beside the flow panel.

    Private Sub 倉儲分區控制表_Click(sender As Object, e As EventArgs) Handles 倉儲分區控制表_bt.Click, 倉儲分區控制表_tsm.Click
        倉儲分區控制表.Show()
        倉儲分區控制表.Activate()
    End Sub

    Private Sub 財務收支決算表_Click(sender As Object, e As EventArgs) Handles 財務收支決算表_bt.Click, 財務收支決算表_tsm.Click
        開啟畫面(營運成本收支_決算表)
    End Sub

    Private Sub 票務控制表_Click(sender As Object, e As EventArgs) Handles 票務控制表_bt.Click, 票務控制表_tsm.Click
        開啟畫面(票務控制表)
    End Sub

    Private Sub ID卡配置設定_Click(sender As Object, e As EventArgs) Handles ID卡配置設定_bt.Click, ID卡配置設定_tsm.Click
        員工ID卡系統配置設定.Show()
        員工ID卡系統配置設定.Activate()
    End Sub

    Private Sub 系統通用變數管理_Click(sender As Object, e As EventArgs) Handles 系統通用變數管理_bt.Click, 系統通用變數管理_tsm.Click
        開啟畫面(系統通用變數管理)
    End Sub

    Private Sub 系統執行檔版本管理_Click(sender As Object, e As EventArgs) Handles 系統執行檔版本管理_bt.Click, 系統執行檔版本管理_tsm.Click
        開啟畫面(系統執行檔版本管理)
    End Sub
End Class
End Namespace

' Shows the database's system version number on load, and after the modify button runs its update
' it re-reads the number so both controls match the stored value.
Namespace ZENLATO
Public Class 系統執行檔版本管理

    Private Sub 系統執行檔版本管理_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SQL_跨介面共用.SQL_系統版本號驗證()
        ' Only the first row of the shared reader is used; if no row comes back, both controls
        ' keep their previous text.
        If dr.Read Then
            資料庫版本號_lb.Text = CStr("資料庫版本號 : " & dr("系統認證版本號"))
            版本號_tb.Text = dr("系統認證版本號")
        End If
        conn.Close()


    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles 修改_bt.Click
        SQL_資料庫系統管理.SQL_版本號管理修改()
        ' The shared connection is closed between the update and the re-read, so each query
        ' finishes before the next starts.
        conn.Close()

        '顯示資料庫系統版本號
        SQL_跨介面共用.SQL_系統版本號驗證()
        If dr.Read Then
            資料庫版本號_lb.Text = CStr("資料庫版本號 : " & dr("系統認證版本號"))
            版本號_tb.Text = dr("系統認證版本號")
        End If
        conn.Close()

        MsgBox("修改完成")

    End Sub

End Class
End Namespace

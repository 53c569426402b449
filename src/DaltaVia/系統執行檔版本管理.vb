' Form shown maximized inside ZENLATO that displays the database's stored system version number,
' lets the user save a new one and reread it, and browses two FTP folders and a user-picked local
' folder.
Namespace DaltaVia
Public Class 系統執行檔版本管理


    Private Sub 系統執行檔版本管理_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = My.Forms.ZENLATO
        Me.WindowState = FormWindowState.Maximized
        Me.AutoScroll = True
        SQL_系統版本號驗證()
        ' Only the first row of dr is read; with no row, the label and text box keep their earlier
        ' text.
        If dr.Read Then
            資料庫版本號_lb.Text = "資料庫版本號 : " & dr("系統認證版本號")
            版本號_tb.Text = dr("系統認證版本號")
        End If
        conn.Close()


        ' Each FTP path is Target plus an AA entry and a trailing slash.
        Target1 = Target & AA(0) & "/"
        Target2 = Target & AA(1) & "/"

        FTP執行檔_wb.Url = New Uri(Target1)
        FTP原代碼_wb.Url = New Uri(Target2)
        If FolderBrowserDialog1.ShowDialog = DialogResult.OK Then
            本機資料夾_wb.Navigate(FolderBrowserDialog1.SelectedPath)
        End If

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles 修改_bt.Click
        SQL_版本號管理修改()
        conn.Close()
        SQL_系統版本號驗證()
        ' Rereads after saving, so the fields show what the database now holds.
        If dr.Read Then
            資料庫版本號_lb.Text = "資料庫版本號 : " & dr("系統認證版本號")
            版本號_tb.Text = dr("系統認證版本號")
        End If
        conn.Close()
        MsgBox("修改完成")


    End Sub

    Private Sub 介面關閉_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        MyModule1.虛擬桌面開啟()
    End Sub

    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles 讀取資料夾路徑_bt.Click


        If FolderBrowserDialog1.ShowDialog = DialogResult.OK Then
            本機資料夾_wb.Navigate(FolderBrowserDialog1.SelectedPath)
        End If
    End Sub
End Class
End Namespace

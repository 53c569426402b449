Namespace DaltaVia
Public Class 網段
    ' Probes the 正式 (LAN) and 設計 servers named in the settings before the login window reads 登入判斷, each time it
    ' is shown (Shown comes once per window, and a login window loaded again shows this one again).
    Private Sub 網段_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Not Visible Then Return
        Me.Refresh()
        登入判斷 = ConnectTest1(My.Settings.正式伺服器IP)
        If 登入判斷 = False Then
            內外網 = ConnectTest2(My.Settings.設計伺服器IP)
        End If
        FTP關閉 = Not 登入判斷 '在外網時FTP伺服器無法使用
        Me.Close()
    End Sub
End Class
End Namespace

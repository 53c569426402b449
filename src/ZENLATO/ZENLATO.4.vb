' Warns on first display when the connection type is the test server, and closes LoginForm1 when
' this form closes.
Namespace ZENLATO
Partial Public Class ZENLATO
    Inherits Form

    Private Sub LanroVia_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The comparison is an exact string match, so any other connection type shows no warning.
        If 全域變數.g_conn_type = "測試伺服器" Then
            MsgBox("請注意，你現在登入的是測試的伺服器，如果您多次嘗試都無法登入 [雲端伺服器] ，請聯繫系統管理員為您排查!!")
        End If
    End Sub


    Private Sub MDIParentbreak_Unload(sender As Object, e As EventArgs) Handles Me.Closing
        LoginForm1.Close()
    End Sub
End Class
End Namespace

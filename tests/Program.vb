' Drives the program as a user does: the login window of the start, then the main window and its screens.
Public Module Program
    Public Function Login() As ZENLATO.ZENLATO
        Return Login("admin", "1234")
    End Function

    ''' <summary>Logs in through the start form (My.Forms.LoginForm1, as the program starts) and returns the main window.</summary>
    Public Function Login(account As String, password As String) As ZENLATO.ZENLATO
        Return Run(Function()
                       Dim main = My.MyProject.Forms.ZENLATO
                       If main.Visible Then main.Close()
                       Dim f = My.MyProject.Forms.LoginForm1
                       f.Show()
                       f.使用者帳號_cb.Text = account
                       f.密碼_tb.Text = password
                       f.確認_bt.PerformClick()
                       Return If(My.MyProject.Forms.ZENLATO.Visible, My.MyProject.Forms.ZENLATO, Nothing)
                   End Function)
    End Function
End Module

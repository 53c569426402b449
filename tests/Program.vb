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
                       My.MyProject.Forms.網段 = Nothing ' Mono raises no second Shown on a form shown before: 網段 probes and closes there
                       Dim f = My.MyProject.Forms.LoginForm1
                       f.Show()
                       f.使用者帳號_cb.Text = account
                       f.密碼_tb.Text = password
                       f.確認_bt.PerformClick()
                       Return If(My.MyProject.Forms.ZENLATO.Visible, My.MyProject.Forms.ZENLATO, Nothing)
                   End Function)
    End Function
End Module

Public Module Screens
    ''' <summary>Clicks a place of the main window (a flow-panel button) and returns the screen it opened.</summary>
    Public Function Open(Of T As Form)(place As Func(Of ZENLATO.ZENLATO, Button)) As T
        Dim main = Run(Function() My.MyProject.Forms.ZENLATO)
        If Not main.Visible Then main = Login()
        Run(Sub() place(main).PerformClick())
        Pump(300)
        Return Run(Function() Application.OpenForms.OfType(Of T)().First())
    End Function

    ''' <summary>Closes a screen as the user does.</summary>
    Public Sub Close(f As Form)
        Run(Sub() f.Close())
        Pump(100)
    End Sub
End Module

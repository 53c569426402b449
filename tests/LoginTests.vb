' The login window (DaltaVia.LoginForm1) against the SQL Server stand-in: accounts, password, CC flags, the lock,
' and the update offered when the versions differ (download over FTP).
Imports System.Diagnostics
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection

''' <summary>
''' Drives the login window on the UI thread and checks the outcome against database rows and the
''' texts of the message boxes it showed. Each test gets a freshly loaded window from ShowLogin and
''' logs in through Enter, which reports whether the main window opened. Tests that change shared
''' rows or settings (the lock flag, the version number, the FTP address, the main server address)
''' write them back in Finally, so later tests and classes meet the seeded values. The update tests
''' run inside WithNewVersion, and they queue message box answers in Answers before the window is
''' shown. SaveAs is handed to ShowLogin as its before action, so the save dialog opened during Load
''' is already being watched.
''' </summary>
Public Class LoginTests
    Public Sub New()
        ' Server.Start returns at once after its first call, so constructing every test instance
        ' costs only the first one a server start.
        Server.Start()
    End Sub

    ' A new login window (its Load reads the database again); before runs first, e.g. to answer its dialogs.
    Private Shared Function ShowLogin(Optional before As Action(Of LoginForm1) = Nothing) As LoginForm1
        Return Run(Function()
                       ' A main window left visible by an earlier test would make Enter report
                       ' True without any login, so it is closed first.
                       If My.MyProject.Forms.ZENLATO.Visible Then My.MyProject.Forms.ZENLATO.Close()
                       ' Disposing the default instance makes the next
                       ' My.MyProject.Forms.LoginForm1 access build a new window, whose Load reads
                       ' the database again.
                       My.MyProject.Forms.LoginForm1.Dispose()
                       Dim f = My.MyProject.Forms.LoginForm1
                       ' Runs before Show, because Load shows its dialogs synchronously and
                       ' anything meant to answer them must already be armed.
                       If before IsNot Nothing Then before(f)
                       f.Show()
                       Return f
                   End Function)
    End Function

    ' Types an account and password and clicks 確認; True when the main window opened.
    Private Shared Function Enter(f As LoginForm1, account As String, password As String) As Boolean
        Return Run(Function()
                       f.使用者帳號_cb.Text = account
                       f.密碼_tb.Text = password
                       ' PerformClick runs the click handler synchronously inside Run, so the
                       ' Visible check below already sees its result.
                       f.確認_bt.PerformClick()
                       Return My.MyProject.Forms.ZENLATO.Visible
                   End Function)
    End Function

    <Fact>
    Public Sub AdministratorReachesMainWindowWithCompanies()
        Dim f = ShowLogin()
        ' The account list is filled during Load, so the seeded admin account must appear before
        ' anyone types.
        Assert.Contains("admin", Run(Function() f.使用者帳號_cb.Items.Cast(Of Object).Select(Function(x) x.ToString()).ToList()))
        Assert.True(Enter(f, "admin", "1234"), String.Join(" | ", Messages))
        Run(Sub()
                Dim main = My.MyProject.Forms.ZENLATO
                Assert.Contains("測試公司", main.公司名稱_cb.Items.Cast(Of Object).Select(Function(x) x.ToString()))
                ' 公司編號 is shared program state that the login must leave holding C02 with the
                ' seeded data.
                Assert.Equal("C02", 公司編號)
                Assert.True(main.資料庫系統管理_tsm.Enabled AndAlso main.維修單申請_bt.Enabled AndAlso main.票務控制表_tsm.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub WrongPasswordIsRefused()
        ' A refused login leaves the main window hidden, and the refusal is the last message box
        ' text captured.
        Assert.False(Enter(ShowLogin(), "admin", "wrong"))
        Assert.Equal("帳號或密碼錯誤，請重新輸入!", LastMessage())
    End Sub

    <Fact>
    Public Sub FlagsOffDisableMenuItemsAndButtons()
        ' AddUser sets CC13 and CC14 true and every other CC flag false, so the main window's
        ' controls are checked against exactly these two rights.
        AddUser("lt_flags", "lt_flags", "pw", 13, 14)
        Try
            Assert.True(Enter(ShowLogin(), "lt_flags", "pw"), String.Join(" | ", Messages))
            Run(Sub()
                    Dim m = My.MyProject.Forms.ZENLATO
                    Assert.True(m.物料資料庫_bt.Enabled AndAlso m.物料資料庫_tsm.Enabled AndAlso m.倉儲系統管理_tsm.Enabled)
                    Assert.False(m.維修單申請_bt.Enabled OrElse m.維修單申請_tsm.Enabled OrElse m.資料庫系統管理_tsm.Enabled OrElse m.票務控制表_bt.Enabled)
                End Sub)
        Finally
            ' Closed in Finally so a failed assertion still leaves no main window visible for the
            ' next test.
            Run(Sub() My.MyProject.Forms.ZENLATO.Close())
        End Try
    End Sub

    <Fact>
    Public Sub LockClosesTheProgramAtLogin()
        ' The UPDATE has no WHERE, so every row of 版本號管理 gets locked; Finally clears the flag so
        ' later logins in the run are not refused.
        Server.Exec("UPDATE 版本號管理 SET 系統鎖定 = @p0", True)
        Try
            Dim f = ShowLogin()
            Assert.Equal("非系統功能因素造成目前系統已鎖定，無法開啟，請聯繫系統開發商。", LastMessage())
            ' A locked start must end with the login window disposing itself during Load.
            Assert.True(Run(Function() f.IsDisposed))
        Finally
            Server.Exec("UPDATE 版本號管理 SET 系統鎖定 = @p0", False)
        End Try
    End Sub

    <Fact>
    Public Sub MainServerDownLeadsToDesignServer()
        Dim main = My.MySettings.Default.正式伺服器IP
        ' Nothing listens on port 1 of the loopback address, so reaching the main server fails,
        ' while Server.Start pointed the design server setting at the same database.
        My.MySettings.Default("正式伺服器IP") = "127.0.0.1,1"
        Try
            Dim f = ShowLogin()
            Assert.Equal("設計", Run(Function() f.伺服器區域_ch.Text))
            Assert.Contains("admin", Run(Function() f.使用者帳號_cb.Items.Cast(Of Object).Select(Function(x) x.ToString()).ToList()))
            ' The failed connection must be handled inside the program, with no exception reaching
            ' the message loop.
            Assert.Empty(Errors)
        Finally
            My.MySettings.Default("正式伺服器IP") = main
            ' The window loaded under the broken address is dropped, so the next ShowLogin starts
            ' from the restored setting.
            Run(Sub() My.MyProject.Forms.LoginForm1.Dispose())
        End Try
    End Sub

    ' ---- update offered when the database's version differs (LoginForm1.自動更新1/2) ----
    Private Const NewVersion = "2099010101"
    ''' <summary>
    ''' The only download name the program accepts; UpdateUnderAnotherNameIsRefused shows that any
    ''' other name is turned down.
    ''' </summary>
    Private Const Offered = "BELMETO-ERP-SYS - " & NewVersion & ".exe"

    ' The database names another version; an FTP server (python3-pyftpdlib, the seeded account erp/erp) on a free port
    ' serves ftp/exe/<offered name> and the 正式 FTP row points at it. Afterwards all goes back and the login window is dropped.
    Private Shared Sub WithNewVersion(test As Action(Of String))
        ' A unique folder per call keeps each test's FTP root and downloads apart; Finally deletes
        ' it.
        Dim dir = Path.Combine(Path.GetTempPath(), "lt-update-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(dir, "ftp", "exe"))
        File.WriteAllText(Path.Combine(dir, "ftp", "exe", Offered), "new build")
        Dim l As New TcpListener(IPAddress.Loopback, 0)
        ' Binding to port 0 lets the system pick a free port, and stopping the listener releases
        ' it for the FTP server.
        l.Start() : Dim port = CType(l.LocalEndpoint, IPEndPoint).Port : l.Stop()
        Dim ftp = Process.Start(New ProcessStartInfo("/usr/bin/python3", "-m pyftpdlib -i 127.0.0.1 -p " & port & " -d """ & Path.Combine(dir, "ftp") & """ -u erp -P erp -w") With {
            .UseShellExecute = False, .RedirectStandardError = True})
        ' Reading redirected standard error asynchronously keeps the FTP process from blocking on
        ' a full pipe.
        ftp.BeginErrorReadLine()
        Try
            ' Polls about 5 seconds (50 tries, 100 ms apart) until a TCP connect succeeds; if none
            ' does, the loop simply ends and the test goes on.
            For i = 1 To 50
                Try
                    Using c As New TcpClient("127.0.0.1", port) : End Using
                    Exit For
                Catch ex As SocketException
                    Threading.Thread.Sleep(100)
                End Try
            Next
            Server.Exec("UPDATE FTP資料庫管理 SET FTP地址 = @p0 WHERE 地區 = @p1", "ftp://127.0.0.1:" & port & "/", "正式")
            ' With the database's version now different from the one written back in Finally, Load
            ' offers the update.
            Server.Exec("UPDATE 版本號管理 SET 系統認證版本號 = @p0", NewVersion)
            test(dir)
            ' Checked inside Try, so it runs only after the test body has passed.
            Assert.Empty(Errors)
        Finally
            Server.Exec("UPDATE 版本號管理 SET 系統認證版本號 = @p0", 版本)
            Server.Exec("UPDATE FTP資料庫管理 SET FTP地址 = @p0 WHERE 地區 = @p1", "ftp://127.0.0.1:2121/", "正式")
            Run(Sub() My.MyProject.Forms.LoginForm1.Dispose())
            ftp.Kill()
            Directory.Delete(dir, True)
        End Try
    End Sub

    ' Answers the login window's SaveFileDialog (under Mono a form the dialog runs): types the path and clicks its save button, or its cancel button.
    Private Shared Sub SaveAs(f As LoginForm1, file As String, Optional cancel As Boolean = False)
        ' A Windows Forms timer ticks on the UI thread that created it, which keeps running while
        ' the modal save dialog holds Load.
        Dim t As New Timer With {.Interval = 100}
        ' field reads a non-public instance field of FileDialog by name from this window's
        ' SaveFileDialog1, using the field names of Mono's implementation.
        Dim field = Function(n As String) GetType(FileDialog).GetField(n, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f.SaveFileDialog1)
        AddHandler t.Tick, Sub()
                               Dim dialog = TryCast(field("form"), Form)
                               ' Until the dialog's form exists and is visible, the tick does
                               ' nothing and tries again 100 ms later.
                               If dialog Is Nothing OrElse Not dialog.Visible Then Return
                               ' Stopped before clicking, so the click that closes the dialog is
                               ' never repeated on a later tick.
                               t.Stop()
                               CType(field("fileNameComboBox"), ComboBox).Text = file
                               CType(field(If(cancel, "cancelButton", "openSaveButton")), Button).PerformClick()
                           End Sub
        t.Start()
    End Sub

    <Fact>
    Public Sub UpdateDownloadsTheOfferedFile()
        WithNewVersion(Sub(dir)
                           ' OK accepts the message box that offers the update; SaveAs then
                           ' answers the save dialog that follows.
                           Answers.Enqueue(DialogResult.OK)
                           Dim f = ShowLogin(Sub(x) SaveAs(x, Path.Combine(dir, Offered)))
                           ' The save path is the served file itself, so after the download it
                           ' must still read as the served text.
                           Assert.Equal("new build", File.ReadAllText(Path.Combine(dir, Offered)))
                           Assert.Equal("下載完成，請手動刪除就的執行檔，並且用新的執行檔開啟。", LastMessage())
                           Assert.True(Run(Function() f.IsDisposed))
                           ' Load goes on after 自動更新2 closed the window: its ActiveControl line throws (the program ends there anyway).
                           Assert.IsType(Of ArgumentException)(Errors.Single())
                           ' The one expected exception is cleared so that WithNewVersion's
                           ' Assert.Empty(Errors) passes.
                           Errors.Clear()
                       End Sub)
    End Sub

    <Fact>
    Public Sub UpdateCancelledInSaveDialogDownloadsNothing()
        WithNewVersion(Sub(dir)
                           Answers.Enqueue(DialogResult.OK)
                           Dim f = ShowLogin(Sub(x) SaveAs(x, Path.Combine(dir, Offered), cancel:=True))
                           Assert.False(File.Exists(Offered))
                           ' Cancelling the save leaves the login window open.
                           Assert.False(Run(Function() f.IsDisposed))
                       End Sub)
    End Sub

    <Fact>
    Public Sub UpdateUnderAnotherNameIsRefused()
        WithNewVersion(Sub(dir)
                           Answers.Enqueue(DialogResult.OK)
                           ShowLogin(Sub(x) SaveAs(x, Path.Combine(dir, "other.exe")))
                           Assert.Equal("操作不正確，請用手動方式下載更新。", LastMessage())
                           ' A refused name must leave no file behind under that name.
                           Assert.False(File.Exists(Path.Combine(dir, "other.exe")))
                       End Sub)
    End Sub

    <Fact>
    Public Sub OnlyZ12345MayDeclineTheUpdateAndLogIn()
        ' z12345 gets every right from CC00 to the last one, the same range AddUser writes.
        AddUser("z12345", "z12345", "pw", Enumerable.Range(0, 權限數量 + 1).ToArray())
        WithNewVersion(Sub(dir)
                           ' Cancel declines the update offered during Load, which then shows the
                           ' version mismatch message.
                           Answers.Enqueue(DialogResult.Cancel)
                           Dim f = ShowLogin()
                           Assert.Equal("系統版本號 與 資料庫版本號 對應不上，請下載最新的執行檔。", LastMessage())
                           ' The offer comes again at each login attempt, so every Enter gets its
                           ' own Cancel.
                           Answers.Enqueue(DialogResult.Cancel)
                           Assert.False(Enter(f, "admin", "1234"))
                           Answers.Enqueue(DialogResult.Cancel)
                           ' Declining lets only z12345 in, and even then a notice for developers
                           ' follows.
                           Assert.True(Enter(f, "z12345", "pw"))
                           Assert.StartsWith("系統版本號 與 資料庫版本號 對應不上，請開發人員注意", LastMessage())
                       End Sub)
    End Sub
End Class

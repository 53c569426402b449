' Screens 員工ID卡系統配置設定 (and the card login), 系統通用變數管理, 系統執行檔版本管理, 計算機, FTP資料夾管理.
Public Class SettingsTests
    ''' <summary>A user's click on a grid row's cell.</summary>
    Private Shared Sub ClickRow(g As DataGridView, col As Integer, match As Func(Of DataGridViewRow, Boolean))
        ' First throws when no row matches.
        Dim r = g.Rows.Cast(Of DataGridViewRow)().First(match)
        ' CurrentCell is set first, so a handler that reads the current row or cell sees the
        ' clicked one, as it would after a real click.
        g.CurrentCell = r.Cells(col)
        GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(g, {New DataGridViewCellEventArgs(col, r.Index)})
    End Sub

    ''' <summary>Cancels the next common dialog (Mono's CommonDialog.DialogForm) as the user does; under Mono it may take a second Close.</summary>
    Private Shared Sub CancelDialog()
        Dim seen = False
        ' The timer polls every 50 ms and closes any modal form whose type name is DialogForm. It
        ' stops only on the first tick after one was seen and none remains, so a dialog that needs
        ' a second Close is still handled. Start it before the action that opens the dialog.
        Dim t As New Timer() With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               Dim d = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Modal AndAlso f.GetType().Name = "DialogForm")
                               If d IsNot Nothing Then
                                   seen = True
                                   d.Close()
                               ElseIf seen Then
                                   t.Stop()
                               End If
                           End Sub
        t.Start()
    End Sub

    ''' <summary>A key stroke on a control, as Windows delivers it: the form's dialog keys first, then the control's key-down (with the form's KeyPreview).</summary>
    Private Shared Sub Key(c As Control, k As Keys)
        ' &H100 is WM_KEYDOWN. Only the key-down is sent, with no character message after it.
        Dim m = Message.Create(c.Handle, &H100, New IntPtr(k), IntPtr.Zero)
        ' PreProcessMessage returns True when the form or control handled the key as a dialog or
        ' command key. Only otherwise does the protected WndProc, reached by reflection, raise
        ' KeyDown.
        If Not c.PreProcessMessage(m) Then GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {m})
    End Sub

    ''' <summary>Closes a screen once the messages left by the last message box are handled: Mono delivers them late, to a closed form otherwise.</summary>
    Private Shared Sub CloseScreen(f As Form)
        Pump(300)
        Close(f)
    End Sub

    <Fact>
    Public Sub IdCardPairedThenCardNumberLogsIn()
        Server.Start()
        AddUser("刷卡員", "card01", "pw01")
        Dim f = Open(Of 員工ID卡系統配置設定)(Function(m) m.ID卡配置設定_bt)
        Run(Sub()
                ClickRow(f.使用者清單_dgv, 0, Function(r) CStr(r.Cells(1).Value) = "card01")
                Assert.Equal("刷卡員", f.姓名_tb.Text)
                ' The card number entered here is saved to the picked user's ID卡號 (checked at
                ' 290).
                f.ID卡號_tb.Text = "0012345678"
                f.卡片配對_bt.PerformClick()
            End Sub)
        Assert.Equal("卡片與系統帳號配對完成", LastMessage())
        Assert.Equal("0012345678", Server.Scalar("SELECT ID卡號 FROM 使用者權限管理表 WHERE 帳號 = 'card01'"))
        CloseScreen(f)
        Run(Sub() My.MyProject.Forms.ZENLATO.Close())
        Pump(100)
        Run(Sub()
                My.MyProject.Forms.網段 = Nothing ' as Program.Login does
                Dim l = My.MyProject.Forms.LoginForm1
                l.Show()
                ' A card number that belongs to no user leaves both account and password empty.
                l.使用者帳號_cb.Text = "0000000009"
                Assert.Equal("", l.帳號_tb.Text & l.密碼_tb.Text)
                ' Typing a paired card number into the account box fills in card01's account and
                ' password.
                l.使用者帳號_cb.Text = "0012345678"
                Assert.Equal("card01", l.帳號_tb.Text)
                Assert.Equal("pw01", l.密碼_tb.Text)
                l.確認_bt.PerformClick()
                Assert.True(My.MyProject.Forms.ZENLATO.Visible)
            End Sub)
        Assert.NotNull(Login())
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub IdCardPairingWithNoUserPickedIsRefused()
        ' No user row is clicked before pairing, so the pairing is refused and no account receives
        ' 0099999999.
        Dim f = Open(Of 員工ID卡系統配置設定)(Function(m) m.ID卡配置設定_bt)
        Run(Sub()
                f.ID卡號_tb.Text = "0099999999"
                f.卡片配對_bt.PerformClick()
            End Sub)
        Assert.Equal("輸入資料有誤", LastMessage())
        Assert.Equal(0L, CLng(Server.Scalar("SELECT COUNT(*) FROM 使用者權限管理表 WHERE ID卡號 = '0099999999'")))
        CloseScreen(f)
    End Sub

    <Fact>
    Public Sub GeneralDefaultsAddModifyDelete()
        Server.Start()
        ' With DV041 seeded, the added row is expected to get 流水號 DV042 (checked at 335).
        Server.Exec("INSERT INTO 通用預設值管理表一 (流水號, 使用介面, 說明, 預設值) VALUES ('DV041', N'維修單申請', N'舊', N'1')")
        Dim f = Open(Of 系統通用變數管理)(Function(m) m.系統通用變數管理_bt)
        Run(Sub()
                Assert.Contains(f.關鍵字清單_dgv.Rows.Cast(Of DataGridViewRow)(), Function(r) CStr(r.Cells(0).Value) = "DV041")
                f.運用介面_tb.Text = "採購單申請"
                ' The apostrophe checks that the text is stored exactly as typed.
                f.關鍵字說明_tb.Text = "Tom's 稅率"
                f.關鍵字預設值.Text = "0.05"
                f.關鍵字_新增_bt.PerformClick()
            End Sub)
        Assert.Equal("新增完成", LastMessage())
        Assert.Equal("Tom's 稅率", Server.Scalar("SELECT 說明 FROM 通用預設值管理表一 WHERE 流水號 = 'DV042'"))
        Run(Sub()
                ClickRow(f.關鍵字清單_dgv, 0, Function(r) CStr(r.Cells(0).Value) = "DV042")
                Assert.Equal("0.05", f.關鍵字預設值.Text)
                f.關鍵字預設值.Text = "0.1"
                f.關鍵字_修改_bt.PerformClick()
            End Sub)
        Assert.Equal("修改完成", LastMessage())
        Assert.Equal("0.1", Server.Scalar("SELECT 預設值 FROM 通用預設值管理表一 WHERE 流水號 = 'DV042'"))
        Run(Sub()
                ClickRow(f.關鍵字清單_dgv, 0, Function(r) CStr(r.Cells(0).Value) = "DV042")
                f.關鍵字_刪除_bt.PerformClick()
            End Sub)
        Assert.Equal("刪除完成", LastMessage())
        Assert.Null(Server.Scalar("SELECT 說明 FROM 通用預設值管理表一 WHERE 流水號 = 'DV042'"))
        Run(Sub() Assert.DoesNotContain(f.關鍵字清單_dgv.Rows.Cast(Of DataGridViewRow)(), Function(r) CStr(r.Cells(0).Value) = "DV042"))
        CloseScreen(f)
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub GeneralDefaultEmptyAddRefusedAndCancelledDeleteKept()
        Server.Start()
        Server.Exec("INSERT INTO 通用預設值管理表一 (流水號, 使用介面, 說明, 預設值) VALUES ('DV011', N'物料資料庫', N'單位', N'個')")
        Dim f = Open(Of 系統通用變數管理)(Function(m) m.系統通用變數管理_bt)
        Run(Sub()
                f.運用介面_tb.Text = "採購單申請"
                f.關鍵字說明_tb.Text = "幣別"
                ' 關鍵字預設值 is left empty, so the add is refused and nothing is inserted.
                f.關鍵字_新增_bt.PerformClick()
            End Sub)
        Assert.Equal("資料缺失，不可有空白", LastMessage())
        Assert.Equal(0L, CLng(Server.Scalar("SELECT COUNT(*) FROM 通用預設值管理表一 WHERE 說明 = N'幣別'")))
        ' The queued Cancel answers the deletion's confirmation box, so DV011 and its 預設值 stay in
        ' place.
        Answers.Enqueue(DialogResult.Cancel)
        Run(Sub()
                ClickRow(f.關鍵字清單_dgv, 0, Function(r) CStr(r.Cells(0).Value) = "DV011")
                f.關鍵字_刪除_bt.PerformClick()
            End Sub)
        Assert.Equal("確定要刪除該筆資料?", LastMessage())
        Assert.Equal("個", Server.Scalar("SELECT 預設值 FROM 通用預設值管理表一 WHERE 流水號 = 'DV011'"))
        CloseScreen(f)
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub VersionShownChangedAndFtpPanesPointed()
        If Not Run(Function() My.MyProject.Forms.ZENLATO.Visible) Then Login()
        Run(Sub()
                ' Both FTP targets are cleared, so the checks at 388–389 only see values set while
                ' this screen opens. The dialog canceller is armed before Open.
                Target1 = Nothing
                Target2 = Nothing
                CancelDialog()
            End Sub)
        Dim f = Open(Of 系統執行檔版本管理)(Function(m) m.系統執行檔版本管理_bt)
        Try
            Assert.Equal("ftp://127.0.0.1:2121/exe/", Target1)
            Assert.Equal("ftp://127.0.0.1:2121/picture/", Target2)
            Run(Sub()
                    Assert.Equal("2024120201", f.版本號_tb.Text)
                    f.版本號_tb.Text = "2025010101"
                    f.修改_bt.PerformClick()
                    ' The database-version label is updated as soon as the modify click finishes.
                    Assert.Equal("資料庫版本號 : 2025010101", f.資料庫版本號_lb.Text)
                End Sub)
            Assert.Equal("修改完成", LastMessage())
            Assert.Equal("2025010101", Server.Scalar("SELECT 系統認證版本號 FROM 版本號管理"))
        Finally
            ' Restores 2024120201, which 391 expects, even when an assertion above fails.
            Server.Exec("UPDATE 版本號管理 SET 系統認證版本號 = '2024120201'")
        End Try
        CloseScreen(f)
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub CalculatorFromButtonsAndKeys()
        Dim c As 計算機 = Nothing
        Run(Sub()
                c = New 計算機()
                c.Show()
                ' 12 + 3 = 15.
                c.一_bt.PerformClick() : c.二_bt.PerformClick() : c.加_bt.PerformClick() : c.三_bt.PerformClick() : c.等於_bt.PerformClick()
                Assert.Equal("15", c.答案_tb.Text)
                ' Pressing 減 evaluates the pending 15 × 4 = 60 before starting the subtraction.
                c.乘_bt.PerformClick() : c.四_bt.PerformClick() : c.減_bt.PerformClick()
                Assert.Equal("60", c.答案_tb.Text)
                ' 60 − 10 = 50 is shown when 除 is pressed. Then 50 / 8 = 6.25 is shown with four
                ' decimals.
                c.一_bt.PerformClick() : c.零_bt.PerformClick() : c.除_bt.PerformClick()
                Assert.Equal("50", c.答案_tb.Text)
                c.八_bt.PerformClick() : c.等於_bt.PerformClick()
                Assert.Equal("6.2500", c.答案_tb.Text)
                ' 消除 removes the last digit of 97, leaving 9 in 計算前_tb.
                c.九_bt.PerformClick() : c.七_bt.PerformClick() : c.消除_bt.PerformClick()
                Assert.Equal("9", c.計算前_tb.Text)
                c.清空_bt.PerformClick()
                Assert.Equal("", c.答案_tb.Text)
                ' Deleting the last digit of a one-digit negative result leaves nothing, not a lone minus.
                c.三_bt.PerformClick() : c.減_bt.PerformClick() : c.五_bt.PerformClick() : c.等於_bt.PerformClick()
                Assert.Equal("-2", c.答案_tb.Text)
                c.消除_bt.PerformClick()
                Assert.Equal("", c.答案_tb.Text)
                ' 1 / 0 yields positive infinity, whose text depends on culture, so it is compared
                ' through ToString.
                c.一_bt.PerformClick() : c.除_bt.PerformClick() : c.零_bt.PerformClick() : c.等於_bt.PerformClick()
                Assert.Equal(Double.PositiveInfinity.ToString(), c.答案_tb.Text)
                c.清空_bt.PerformClick()
                c.答案_tb.Focus()
                ' 7, 2 and Delete leave 7. OemQuestion acts as divide and NumPad4 enters 4, so
                ' Enter gives 7 / 4 = 1.75, shown as "1.7500".
                For Each k In {Keys.D7, Keys.D2, Keys.Delete, Keys.OemQuestion, Keys.NumPad4, Keys.Enter}
                    Key(c.答案_tb, k)
                Next
                Assert.Equal("1.7500", c.答案_tb.Text)
                Key(c.答案_tb, Keys.Escape)
                Assert.Equal("", c.答案_tb.Text)
                c.Close()
            End Sub)
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub FtpFoldersAddModifyDelete()
        If Not Run(Function() My.MyProject.Forms.ZENLATO.Visible) Then Login()
        Dim f = Run(Function()
                        ' This is the default instance, shown directly rather than opened from the
                        ' main window.
                        Dim x = My.MyProject.Forms.FTP資料夾管理
                        x.Show()
                        Return x
                    End Function)
        Run(Sub()
                ' On opening, the screen points its FTP target at the server root, and the folder
                ' list already contains exe.
                Assert.Equal("ftp://127.0.0.1:2121/", Target1)
                Assert.Contains(f.資料夾清單_dgv.Rows.Cast(Of DataGridViewRow)(), Function(r) CStr(r.Cells(0).Value) = "exe")
                f.資料夾名稱_tb.Text = "tmpdir"
                f.指定頁面_tb.Text = "票務控制表"
                f.備註_tb.Text = "Amy's 暫存"
                f.指定_tb.Text = "AA09"
                f.新增_bt.PerformClick()
                ClickRow(f.資料夾清單_dgv, 0, Function(r) CStr(r.Cells(0).Value) = "tmpdir")
                Assert.Equal("AA09", f.指定_tb.Text)
                f.備註_tb.Text = "Amy's 暫存區"
                f.修改_bt.PerformClick()
            End Sub)
        Assert.Equal("Amy's 暫存區", Server.Scalar("SELECT 備註 FROM FTP資料夾管理 WHERE 資料夾名稱 = 'tmpdir'"))
        ' No answer is queued here. The confirmation text is still recorded, and the row is
        ' deleted (467).
        Run(Sub() f.刪除_bt.PerformClick())
        Assert.Equal("確定要刪除該筆資料?", LastMessage())
        Assert.Null(Server.Scalar("SELECT 備註 FROM FTP資料夾管理 WHERE 資料夾名稱 = 'tmpdir'"))
        Run(Sub() Assert.DoesNotContain(f.資料夾清單_dgv.Rows.Cast(Of DataGridViewRow)(), Function(r) CStr(r.Cells(0).Value) = "tmpdir"))
        CloseScreen(f)
        Assert.Empty(Errors)
    End Sub
End Class

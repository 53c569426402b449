Imports System.Net
Namespace DaltaVia
''' <summary>
''' Login window that picks a server, checks the running executable's version against the database
''' and signs a user in by account name or a ten-digit card number. Choosing a server area runs 登入,
''' which switches the shared connection string and then loads the database version, FTP location,
''' folder list and account names for that server. Each query helper is read through the shared
''' reader dr or adapter da, and conn is closed after each result before the next helper runs. The
''' confirm button drives 登入第一層, which either offers an update download or runs 登入程序; 登入程序 loads the
''' password and permission flags, and 登入第二層 compares passwords and opens the next form.
''' </summary>
Public Class LoginForm1
    Public Property Credentials As ICredentials
    ''' <summary>
    ''' Reused on every call to Set_清單1, so it is cleared there before each refill to avoid stacking
    ''' rows from the previous server.
    ''' </summary>
    ReadOnly ds2 As New System.Data.DataSet
    ''' <summary>
    ''' Declared without a type, so these hold Object values; they feed only the fixed-resolution
    ''' position tables below.
    ''' </summary>
    ReadOnly screenWidth = Screen.PrimaryScreen.Bounds.Width
    ReadOnly screenHeight = Screen.PrimaryScreen.Bounds.Height
    ''' <summary>
    ''' Lock flag read from the 系統鎖定 column during Load; True closes the form before anyone can log
    ''' in.
    ''' </summary>
    Dim 鎖定 As Boolean
    ''' <summary>
    ''' Rebinds the FTP folder grid: it detaches the grid, empties ds2, and fills it through the
    ''' shared adapter da after the query helper prepares it. The first result table becomes the
    ''' grid source.
    ''' </summary>
    Private Sub Set_清單1()

        Me.FTP清單_dgv.DataSource = Nothing
        Me.ds2.Clear()
        Me.FTP清單_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing '讓以下可更改
        Me.FTP清單_dgv.ColumnHeadersHeight = 25 '可以改標題的高度  解決不能打到第二個字中文的情況
        Me.FTP清單_dgv.AllowUserToAddRows = False
        SQL_跨介面共用.SQL_FTP資料夾路徑分配()
        da.Fill(ds2)
        '讀取資料庫資料到清單
        Me.FTP清單_dgv.DataSource = ds2.Tables(0)
        conn.Close()

    End Sub

    Private Sub LoginForm1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.刷卡登入_ch.Checked = True
        Me.刷卡登入_ch.Enabled = False
        Me.登入綁定_ch.Checked = False
        Me.登入綁定_ch.Enabled = False

        Me.帳號_tb.Visible = False
        執行檔版本號_lb.Text = "執行檔版本號 : " & 版本

        網段.ShowDialog()

        ' Setting 伺服器區域_ch.Text picks the server area; if this changes its selection, the
        ' SelectedIndexChanged handler runs 登入 against that server.
        If 登入判斷 = True Then
            Me.伺服器區域_ch.Text = "正式"
            Me.確認_bt.Enabled = True
            Me.取消_bt.Enabled = True
            Me.刷卡登入_ch.Checked = True
        ElseIf 登入判斷 = False Then
            Me.伺服器區域_ch.Text = "設計"
            Me.確認_bt.Enabled = True
            Me.取消_bt.Enabled = True
            Me.刷卡登入_ch.Checked = True
        End If

        ' Positions centre the 466 x 279 window on each listed resolution, for example (1920 -
        ' 466) / 2 = 727 and (1080 - 279) / 2 = 400.5, rounded to 401; any other resolution keeps
        ' the default location.
        Me.Size = New System.Drawing.Size(466, 279)
        '視窗位置自適應工程
        If screenWidth = 1920 And screenHeight = 1080 Then
            Me.Location = New System.Drawing.Point(727, 401) '1920 x 1080
        ElseIf screenWidth = 1366 And screenHeight = 768 Then
            Me.Location = New System.Drawing.Point(450, 245) '1366 x 768
        ElseIf screenWidth = 1440 And screenHeight = 900 Then
            Me.Location = New System.Drawing.Point(487, 311) '1440 x900
        ElseIf screenWidth = 1280 And screenHeight = 1024 Then
            Me.Location = New System.Drawing.Point(407, 373) '1280 x 1024
        ElseIf screenWidth = 1600 And screenHeight = 900 Then
            Me.Location = New System.Drawing.Point(567, 311) '1600 x 900
        End If

        ' The account combo is the visible entry point; 帳号_tb stays hidden and receives its text
        ' through 使用者帳號_cb's TextChanged handler.
        Me.ActiveControl = Me.使用者帳號_cb

        SQL_跨介面共用.SQL_系統版本號驗證()
        ' Only the first row matters; with no row, 鎖定 keeps its default False and the form stays
        ' open.
        If dr.Read Then
            鎖定 = dr("系統鎖定")
        End If
        conn.Close()

        If 鎖定 = True Then
            MsgBox("非系統功能因素造成目前系統已鎖定，無法開啟，請聯繫系統開發商。")
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Each selection sets 登入人IP from settings and reconnects through 登入, so switching areas
    ''' reloads every list for the new server.
    ''' </summary>
    Private Sub 伺服器區域_ch_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 伺服器區域_ch.SelectedIndexChanged
        If 伺服器區域_ch.Text = "正式" Then
            登入人IP = My.Settings.正式伺服器IP
            登入()
            確認_bt.Enabled = True
            取消_bt.Enabled = True
            刷卡登入_ch.Checked = True
        ElseIf 伺服器區域_ch.Text = "設計" Then
            登入人IP = My.Settings.設計伺服器IP
            登入()
            確認_bt.Enabled = True
            取消_bt.Enabled = True
            刷卡登入_ch.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Must run before any login attempt, because it selects the connection string and sets 驗證_tb
    ''' to "1", which 登入程序 requires before it queries user rights.
    ''' </summary>
    Private Sub 登入()

        If 伺服器區域_ch.Text = "設計" Then
            SQL_連線字串_測試()
        Else
            SQL_連線字串_正式()
        End If
        驗證_tb.Text = "1"
        g_conn_type = 伺服器區域_ch.Text & "伺服器"
        SQL_跨介面共用.SQL_系統版本號驗證()

        If dr.Read Then
            資料庫版本號_lb.Text = "資料庫版本號 : " & dr("系統認證版本號")
            版本號 = dr("系統認證版本號")
        End If
        conn.Close()

        ' FTP address, credentials and physical path are read into shared fields used later by the
        ' downloads in 自動更新1 and 自動更新2.
        SQL_登入與主程式.SQL_FTP伺服器登入位置()
        If dr.Read Then
            Target = dr("FTP地址")
            FTP帳號 = dr("FTP帳號")
            FTP密碼 = dr("FTP密碼")
            FTP物理位置 = dr("FTP物理位置")
        End If
        conn.Close()

        Set_清單1()

        ' Builds a two-digit suffix for each row index, so row 3 gives "03" and row 12 gives "12";
        ' a row whose 指定 value equals "AA" plus that suffix stores its folder name in AA at the
        ' same index.
        Dim 編號 As String = 0
        For i As Integer = 0 To FTP清單_dgv.Rows.Count() - 1 Step 1

            If i < 10 Then
                編號 = "0" & i
            ElseIf i >= 10 Then
                編號 = i
            End If

            If FTP清單_dgv.Item("指定", i).Value.ToString = ("AA" & 編號) Then
                AA(i) = FTP清單_dgv.Item("資料夾名稱", i).Value.ToString

            End If

        Next
        ' AA(0) must have come from a row marked AA00; it names the folder shown in the browser
        ' and used as the download folder.
        Target1 = Target & AA(0) & "/"
        FTP執行檔_wb.Url = New System.Uri(Target1)
        ' Refills the account combo from scratch so names from a previously chosen server do not
        ' remain.
        SQL_登入與主程式.SQL_帳號讀取()
        Me.使用者帳號_cb.Items.Clear()
        While dr.Read
            使用者帳號_cb.Items.Add(dr("帳號"))
        End While
        conn.Close()

        ' Compares the last ten characters of both version labels, past their differing text
        ' prefixes; a mismatch immediately offers the download.
        If Microsoft.VisualBasic.Right(執行檔版本號_lb.Text, 10) <> Microsoft.VisualBasic.Right(資料庫版本號_lb.Text, 10) Then
            自動更新2()
            Exit Sub
        Else
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Download offer shown only for the fixed account checked in 登入第一層; choosing Cancel continues
    ''' to a normal login instead of stopping.
    ''' </summary>
    Private Sub 自動更新1()

        Dim ok_cancel As MsgBoxResult
        ok_cancel = MsgBox("系統版本號 與 資料庫版本號 對應不上，請開發人員注意是否有其他人員修改。並決定是否下載最新的執行檔?", MsgBoxStyle.OkCancel)
        If ok_cancel = MsgBoxResult.Ok Then

            With Me.SaveFileDialog1
                .Filter = "所有文件(*.exe)|*.exe"
            End With

            Me.SaveFileDialog1.FileName = "BELMETO-ERP-SYS - " & 版本號 & ".exe"
            If Me.SaveFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            ' Checks the tail of the chosen path against the expected file name, so a renamed file
            ' in the dialog is refused and the user is told to update by hand.
            If Microsoft.VisualBasic.Right(Me.SaveFileDialog1.FileName, 32) = "BELMETO-ERP-SYS - " & 版本號 & ".exe" Then
                ' Downloads from the FTP folder AA(0) with the stored FTP credentials, no progress
                ' UI, a 10000 ms timeout and overwrite allowed, then closes this form.
                My.Computer.Network.DownloadFile(Target & AA(0) & "/BELMETO-ERP-SYS - " & 版本號 & ".exe", Me.SaveFileDialog1.FileName, FTP帳號, FTP密碼, False, 10000, True)
                MsgBox("下載完成，請手動刪除就的執行檔，並且用新的執行檔開啟。")
                Me.Close()
            Else
                MsgBox("操作不正確，請用手動方式下載更新。")

            End If
        Else
            '登入程序
            登入程序()
        End If

    End Sub

    ''' <summary>
    ''' Same download flow as 自動更新1, but Cancel ends here without logging in, so other accounts
    ''' cannot proceed on a version mismatch.
    ''' </summary>
    Private Sub 自動更新2()
        Dim ok_cancel As MsgBoxResult
        ok_cancel = MsgBox("系統版本號 與 資料庫版本號 對應不上，請下載最新的執行檔。", MsgBoxStyle.OkCancel)
        If ok_cancel = MsgBoxResult.Ok Then
            With Me.SaveFileDialog1
                .Filter = "所有文件(*.exe)|*.exe"
            End With

            Me.SaveFileDialog1.FileName = "BELMETO-ERP-SYS - " & 版本號 & ".exe"
            If Me.SaveFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            If Microsoft.VisualBasic.Right(Me.SaveFileDialog1.FileName, 32) = "BELMETO-ERP-SYS - " & 版本號 & ".exe" Then
                My.Computer.Network.DownloadFile(Target & AA(0) & "/BELMETO-ERP-SYS - " & 版本號 & ".exe", Me.SaveFileDialog1.FileName, FTP帳號, FTP密碼, False, 10000, True)
                MsgBox("下載完成，請手動刪除就的執行檔，並且用新的執行檔開啟。")
                Me.Close()
            Else
                MsgBox("操作不正確，請用手動方式下載更新。")

            End If
        End If
    End Sub

    Private Sub 登入第一層()

        ' The fixed account, in either case of its leading letter, is the only one that goes to
        ' 自動更新1; all others go to 自動更新2.
        If 帳號_tb.Text = "z12345" Or 帳號_tb.Text = "Z12345" Then
            If Microsoft.VisualBasic.Right(執行檔版本號_lb.Text, 10) <> Microsoft.VisualBasic.Right(資料庫版本號_lb.Text, 10) Then
                自動更新1()
                Exit Sub
            Else '登入程序
                登入程序()
            End If
        Else
            If Microsoft.VisualBasic.Right(執行檔版本號_lb.Text, 10) <> Microsoft.VisualBasic.Right(資料庫版本號_lb.Text, 10) Then
                自動更新2()
                Exit Sub
            Else '登入程序
                登入程序()

            End If
        End If
    End Sub

    Private Sub 登入程序()
        If 帳號_tb.Text = "" Then
            MsgBox("請輸入帳號!   如使用刷登入，請確定該卡片有合法註冊!")
        ElseIf 帳號_tb.Text <> "" Then
            If 帳號_tb.Text = "" Then
                MsgBox("請輸入帳號!")
            ElseIf 帳號_tb.Text <> "" Then
                ' 驗證_tb holds "1" only after 登入 has run for a server, so no query is made before a
                ' server is chosen.
                If 驗證_tb.Text = "1" Then

                    SQL_登入與主程式.SQL_使用者權限宣告()
                    If dr.Read Then

                        密碼驗證_tb.Text = dr("密碼").ToString()
                        gUserName = dr("姓名").ToString()

                        ' Copies permission values from the columns after the first three; the
                        ' loop is inclusive, so it reads 權限數量 + 1 columns into CC.
                        For i As Integer = 0 To 權限數量
                            CC(i) = dr(i + 3)
                        Next

                        登入第二層()

                    End If

                    dr.Close()
                End If

            End If
        End If

        conn.Close()
    End Sub

    ''' <summary>
    ''' Succeeds only when the typed password equals the stored one and the stored one is not empty,
    ''' so an unknown account with a blank password is still rejected.
    ''' </summary>
    Private Sub 登入第二層()

        If 密碼_tb.Text = 密碼驗證_tb.Text Then
            If 密碼驗證_tb.Text = "" Then
                MsgBox("帳號或密碼錯誤，請重新輸入!")
            Else
                ' This form is hidden rather than closed, and both fields are cleared so they are
                ' empty if the form is shown again.
                Me.Hide()
                My.Forms.ZENLATO.Show()
                密碼_tb.Text = ""
                帳號_tb.Text = ""
            End If

        ElseIf 密碼_tb.Text <> 密碼驗證_tb.Text Then
            MsgBox("帳號或密碼錯誤，請重新輸入!")
        End If


    End Sub

    Private Sub OK_Click(sender As Object, e As EventArgs) Handles 確認_bt.Click

        登入第一層()

    End Sub

    Private Sub Cancel_Click(sender As Object, e As EventArgs) Handles 取消_bt.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Toggles between the 466 and 705 pixel widths; the wide layout shifts left to stay centred,
    ''' for example (1920 - 705) / 2 = 607.5, rounded to 608.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles 更新下載_ch.CheckedChanged

        If 更新下載_ch.Checked = False Then

            Me.Size = New System.Drawing.Size(466, 279)
            '視窗位置自適應工程
            If screenWidth = 1920 And screenHeight = 1080 Then
                Me.Location = New System.Drawing.Point(727, 401) '1920 x 1080
            ElseIf screenWidth = 1366 And screenHeight = 768 Then
                Me.Location = New System.Drawing.Point(450, 245) '1366 x 768
            ElseIf screenWidth = 1440 And screenHeight = 900 Then
                Me.Location = New System.Drawing.Point(487, 311) '1440 x900
            ElseIf screenWidth = 1280 And screenHeight = 1024 Then
                Me.Location = New System.Drawing.Point(407, 373) '1280 x 1024
            ElseIf screenWidth = 1600 And screenHeight = 900 Then
                Me.Location = New System.Drawing.Point(567, 311) '1600 x 900
            End If
        Else

            Me.Size = New System.Drawing.Size(705, 279)
            '視窗位置自適應工程
            If screenWidth = 1920 And screenHeight = 1080 Then
                Me.Location = New System.Drawing.Point(608, 401) '1920 x 1080
            ElseIf screenWidth = 1366 And screenHeight = 768 Then
                Me.Location = New System.Drawing.Point(331, 245) '1366 x 768
            ElseIf screenWidth = 1440 And screenHeight = 900 Then
                Me.Location = New System.Drawing.Point(368, 311) '1440 x900
            ElseIf screenWidth = 1280 And screenHeight = 1024 Then
                Me.Location = New System.Drawing.Point(288, 373) '1280 x 1024
            ElseIf screenWidth = 1600 And screenHeight = 900 Then
                Me.Location = New System.Drawing.Point(448, 311) '1600 x 900
            End If
        End If

    End Sub


    ''' <summary>
    ''' Enter in either text box acts like the confirm button, which runs 登入第一層.
    ''' </summary>
    Private Sub UsernameTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles 帳號_tb.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            確認_bt.PerformClick()
        End If
    End Sub

    Private Sub PasswordTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles 密碼_tb.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            確認_bt.PerformClick()
        End If
    End Sub

    Private Sub UsernameTextBox_TextChanged(sender As Object, e As EventArgs) Handles 帳號_tb.TextChanged


        If Me.刷卡登入_ch.Checked = False Then
            Exit Sub
        Else
            ' Only a ten-digit numeric entry is treated as a card number; a match replaces it with
            ' that card's account and password, and no match clears both fields.
            If IsNumeric(帳號_tb.Text) = True Then
                If 帳號_tb.Text.Length() = 10 Then
                    SQL_登入與主程式.SQL_刷卡登入()
                    If dr.Read Then
                        帳號_tb.Text = dr("帳號").ToString()
                        密碼_tb.Text = dr("密碼").ToString()
                    Else
                        帳號_tb.Text = ""
                        密碼_tb.Text = ""
                    End If
                    conn.Close()
                Else
                    Exit Sub
                End If
            Else
                Exit Sub
            End If

        End If

    End Sub

    ''' <summary>
    ''' Wired to the Click event; it only returns focus to the account combo.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles 刷卡登入_ch.Click
        Me.ActiveControl = Me.使用者帳號_cb
    End Sub

    ''' <summary>
    ''' Mirrors the combo text into the hidden account box, which in turn runs the card-number
    ''' lookup in UsernameTextBox_TextChanged.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 使用者帳號_cb.TextChanged
        帳號_tb.Text = 使用者帳號_cb.Text
    End Sub
End Class
End Namespace

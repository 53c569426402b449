Namespace DaltaVia
Module SQL_登入與主程式
    Friend Sub SQL_FTP伺服器登入位置()
        ConnOpen()
        ' The chosen region is matched against 地區. Any single quote in it is doubled so the text
        ' stays inside the N'' literal: A'B becomes A''B.
        SQL1 = "SELECT  FTP地址, FTP帳號, FTP密碼, FTP物理位置 FROM FTP資料庫管理 WHERE 地區 LIKE N'" & Replace(LoginForm1.伺服器區域_ch.Text, "'", "''") & "'"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_使用者權限宣告()
        ConnOpen()
        ' The column list comes unchanged from 登入權限, so only the permission columns it names are
        ' read for the typed account.
        SQL1 = "SELECT " & 登入權限 & " FROM 使用者權限管理表 WHERE (帳號 = '" & Replace(LoginForm1.帳號_tb.Text, "'", "''") & "')"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_刷卡登入()
        ConnOpen()
        ' Card login reuses the account text box. Its content is compared with ID卡號 to fetch that
        ' card's 帳號 and 密碼.
        SQL1 = "SELECT 帳號, 密碼 FROM 使用者權限管理表 WHERE (ID卡號 = '" & Replace(LoginForm1.帳號_tb.Text, "'", "''") & "')"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_帳號讀取()
        ConnOpen()
        SQL1 = "SELECT 帳號 FROM 使用者權限管理表"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_公司選擇清單()
        ConnOpen()
        SQL1 = "SELECT 公司編號, 公司名, 統編, 電話, 地址 FROM MJ公司基本資料 ORDER BY 公司編號"
        CmdSet_For_dr()
    End Sub
End Module
End Namespace

Namespace DaltaVia
''' <summary>
''' Each routine writes the shared SQL1 text, and sometimes parameters on the shared cmd, from form
''' fields or shared variables. Routines that also call ConnOpen pass the text on through
''' CmdSet_For_DGV or CmdSet_For_dr. Routines that only build SQL1 and parameters leave opening,
''' running and clearing to their caller. Because cmd.Parameters is shared, every routine that binds
''' parameters starts with Clear, so values left by an earlier statement never reach this one.
''' </summary>
Module SQL_資料庫系統管理

    ''' <summary>
    ''' Lists every signature row with 圖片流水號 under the alias 圖檔編碼, in ascending serial order, and
    ''' hands the query to CmdSet_For_DGV.
    ''' </summary>
    Friend Sub SQL_簽名檔管理清單()
        ConnOpen()

        SQL1 = "SELECT 圖片流水號 AS 圖檔編碼, 簽名檔人名 FROM MJ主管簽名檔管理 ORDER BY 圖片流水號"

        CmdSet_For_DGV()

    End Sub

    ''' <summary>
    ''' Returns every name in the permission table in sort order. There is no DISTINCT, so a name
    ''' stored on two rows appears twice.
    ''' </summary>
    Friend Sub SQL_使用者權限姓名清單()
        ConnOpen()

        SQL1 = "SELECT 姓名 FROM 使用者權限管理表 ORDER BY 姓名"

        CmdSet_For_dr()

    End Sub


    ''' <summary>
    ''' Adds one signature row. The serial and holder name are bound as parameters from the form,
    ''' while the image bytes come from a file path spliced into the SQL text. In SQL Server that
    ''' BULK path is resolved on the database server, not on the client.
    ''' </summary>
    Friend Sub SQL_主管簽名檔新增()

        ConnOpen()

        ' BULK takes no parameter: the file name keeps only its name (GetFileName) and its quotes doubled.
        SQL1 = "INSERT INTO MJ主管簽名檔管理 (圖片流水號, 簽名檔人名, 簽名檔圖片) " &
                "SELECT @圖片流水號, @簽名檔人名, " &
            "BULKCOLUMN FROM OPENROWSET " &
            "( BULK '" & FTP物理位置 & AA(1) & "\" & SQL字串(IO.Path.GetFileName(簽名檔管理.檔案名稱_tb.Text)) & "', SINGLE_BLOB) AS EMPLOYEEPICTURE"
        ' Only these two parameters are bound. The image column needs none because OPENROWSET with
        ' SINGLE_BLOB yields the whole file as one row whose single column is BULKCOLUMN.
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@圖片流水號", 簽名檔管理.圖檔編號_tb.Text)
        cmd.Parameters.AddWithValue("@簽名檔人名", 簽名檔管理.簽名檔持有人_cb.Text)

        CmdSet_For_dr()
        ' Clearing again after CmdSet_For_dr returns leaves cmd with no parameters for the next
        ' routine that reuses it.
        cmd.Parameters.Clear()

    End Sub

    ''' <summary>
    ''' Removes the signature whose serial equals 圖檔編號_tb. When no row matches, the DELETE affects
    ''' zero rows and raises no error.
    ''' </summary>
    Friend Sub SQL_主管簽名檔刪除()

        ConnOpen()

        SQL1 = "DELETE FROM MJ主管簽名檔管理 " &
               "WHERE (圖片流水號 = @圖片流水號)"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@圖片流水號", 簽名檔管理.圖檔編號_tb.Text)

        CmdSet_For_dr()
        cmd.Parameters.Clear()

    End Sub


    ''' <summary>
    ''' TOP (1) with DESC returns the greatest serial, or no row at all when the table is empty. If
    ''' the column holds text, the comparison is by characters, so "9" sorts above "10".
    ''' </summary>
    Friend Sub SQL_主管簽名檔流水號最後一筆()

        ConnOpen()

        SQL1 = "SELECT TOP (1) 圖片流水號 FROM MJ主管簽名檔管理 ORDER BY 圖片流水號 DESC"

        CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Lists the commission ratios in ascending order for a grid.
    ''' </summary>
    Friend Sub SQL_佣金比例()
        ConnOpen()

        SQL1 = "SELECT 比例 FROM 佣金比例 ORDER BY 比例"

        CmdSet_For_DGV()
    End Sub


    ''' <summary>
    ''' Has no ORDER BY, so the order of the region rows is left to the database.
    ''' </summary>
    Friend Sub SQL_FTP伺服器清單()

        ConnOpen()

        SQL1 = "SELECT FTP地址, FTP帳號, FTP密碼, 地區 FROM FTP資料庫管理"

        CmdSet_For_DGV()

    End Sub


    Friend Sub SQL_付款方式清單()

        ConnOpen()

        SQL1 = "SELECT 編號, 付款方式 FROM MJ付款方式 ORDER BY 編號"

        CmdSet_For_DGV()

    End Sub

    ''' <summary>
    ''' Prefix filter: the first-level code is followed by %, so box text "1101" keeps every 編號
    ''' starting with 1101. An empty box gives just '%', which matches every non-null 編號.
    ''' </summary>
    Friend Sub SQL_會計科目清單()
        ConnOpen()

        SQL1 = "SELECT 第一階, 第二階, 會計科目, 編號, 層級, 英文名稱, 統制科目, 抵銷科目, 停用, 附註, 顯示 FROM  會計科目 
                WHERE 編號 LIKE N'" & 系統編碼規則_1.會科第一層編號_cb.Text & "%' ORDER BY  編號"

        CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_年份清單()
        ConnOpen()

        SQL1 = "SELECT  年份 FROM 年份清單 ORDER BY 年份 DESC"

        CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_會計科目下拉清單一()

        ConnOpen()

        ' Gives one row per distinct pair of 第一階 and the first four characters of 編號. ORDER BY
        ' uses the select alias, so it sorts on that four-character prefix.
        SQL1 = "SELECT 第一階, LEFT(編號, 4) AS 編號 FROM 會計科目 GROUP BY 第一階, LEFT(編號, 4) ORDER BY 編號"

        CmdSet_For_dr()

    End Sub

    Friend Sub SQL_會計科目下拉清單二()
        ConnOpen()

        ' Both filters are LIKE with no wildcard added, so they match the box text as a whole
        ' pattern. A % or _ typed in a box widens the match.
        SQL1 = "SELECT LEFT(編號, 7) AS 編號, 第二階, 層級 FROM  會計科目 
                WHERE (LEFT(編號, 4) LIKE N'" & 系統編碼規則_1.會科第一層編號_cb.Text & "') AND (層級 LIKE '" & 系統編碼規則_1.會科第二層層級_cb.Text & "')
                GROUP BY   LEFT(編號, 7), 第二階, 層級 ORDER BY   編號"

        CmdSet_For_dr()

    End Sub

    Friend Sub SQL_會計科目流水號查詢第一段()

        ConnOpen()

        ' Among level-2 rows under the chosen first-level code, this returns the greatest
        ' seven-character prefix. For example, rows with prefixes ABCD001 and ABCD002 give
        ' ABCD002. When no level-2 account exists yet, no row comes back.
        SQL1 = "SELECT TOP (1) LEFT(編號, 7) AS 編號 FROM  會計科目 WHERE (LEFT(編號, 4) LIKE '" & 系統編碼規則_1.會科第一層編號_cb.Text & "') AND (層級 LIKE '2') 
                GROUP BY   LEFT(編號, 7) ORDER BY   編號 DESC"
        CmdSet_For_dr()

    End Sub
    Friend Sub SQL_會計科目流水號查詢第二段()

        ConnOpen()

        ' Same lookup one level down: it returns the greatest ten-character prefix among level-3
        ' rows under the chosen seven-character code, or no row.
        SQL1 = "SELECT TOP (1) LEFT(編號, 10) AS 編號 FROM  會計科目 WHERE (LEFT(編號, 7) LIKE '" & 系統編碼規則_1.會科第二層編號_cb.Text & "') AND (層級 LIKE '3') 
                GROUP BY   LEFT(編號, 10) ORDER BY   編號 DESC"
        CmdSet_For_dr()

    End Sub

    Friend Sub SQL_FTP資料庫管理查詢()

        ConnOpen()

        ' The region text is bound as a parameter but still used as a LIKE pattern, so without
        ' wildcards it finds only an equal region.
        SQL1 = "SELECT 地區 FROM FTP資料庫管理 WHERE 地區 LIKE @地區"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@地區", 系統編碼規則_1.地區_tb.Text)

        CmdSet_For_dr()
        cmd.Parameters.Clear()

    End Sub

    ''' <summary>
    ''' Builds the statement only. There is no ConnOpen or CmdSet call here, so the caller must run
    ''' it and clear the four parameters afterwards.
    ''' </summary>
    Friend Sub SQL_FTP資料庫管理新增()

        SQL1 = "INSERT INTO FTP資料庫管理 (FTP地址, FTP帳號, FTP密碼, 地區) 
                VALUES (@FTP地址, @FTP帳號, @FTP密碼, @地區)"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@FTP地址", 系統編碼規則_1.FTP地址_tb.Text)
        cmd.Parameters.AddWithValue("@FTP帳號", 系統編碼規則_1.帳號_tb.Text)
        cmd.Parameters.AddWithValue("@FTP密碼", 系統編碼規則_1.密碼_tb.Text)
        cmd.Parameters.AddWithValue("@地區", 系統編碼規則_1.地區_tb.Text)

    End Sub

    ''' <summary>
    ''' Rows are keyed by 地區, which is matched but never changed. Every row with that region gets
    ''' the three new values.
    ''' </summary>
    Friend Sub SQL_FTP資料庫管理修改()

        SQL1 = "UPDATE FTP資料庫管理 " &
               "SET FTP地址 = @FTP地址, " &
               "FTP帳號 = @FTP帳號, " &
               "FTP密碼 = @FTP密碼 " &
               "WHERE 地區 = @地區"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@FTP地址", PA)
        cmd.Parameters.AddWithValue("@FTP帳號", PA1)
        cmd.Parameters.AddWithValue("@FTP密碼", PA2)
        cmd.Parameters.AddWithValue("@地區", 系統編碼規則_1.地區_tb.Text)

    End Sub

    ''' <summary>
    ''' Build-only delete of every FTP row whose region equals the box text.
    ''' </summary>
    Friend Sub SQL_FTP資料庫管理刪除()

        SQL1 = "DELETE FROM FTP資料庫管理 WHERE (地區 = @地區)"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@地區", 系統編碼規則_1.地區_tb.Text)

    End Sub


    ''' <summary>
    ''' Returns the greatest 編號 of the payment methods, or no row when the table is empty.
    ''' </summary>
    Friend Sub SQL_付款方式流水號查詢()

        ConnOpen()

        SQL1 = "Select TOP (1) 編號 FROM MJ付款方式 ORDER BY 編號 DESC"

        CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Build-only insert. Both values sit inside N'' literals, so they are sent as Unicode text.
    ''' </summary>
    Friend Sub SQL_付款方式新增()

        SQL1 = "INSERT INTO MJ付款方式 (編號, 付款方式) VALUES (N'" & PA1 & "', N'" & PA & "')"

    End Sub

    ''' <summary>
    ''' Updates the name of every payment row whose 編號 matches the box text as a LIKE pattern.
    ''' </summary>
    Friend Sub SQL_付款方式修改()

        SQL1 = "UPDATE MJ付款方式 " &
               "SET 付款方式 = N'" & PA & "' " &
               "WHERE 編號 LIKE N'" & 系統編碼規則_1.付款編號_tb.Text & "'"

    End Sub

    ''' <summary>
    ''' Build-only delete that uses an exact match on 編號, unlike the LIKE used by the update above.
    ''' </summary>
    Friend Sub SQL_付款方式刪除()

        SQL1 = "DELETE FROM MJ付款方式 WHERE (編號 = N'" & 系統編碼規則_1.付款編號_tb.Text & "')"

    End Sub

    ''' <summary>
    ''' Returns the greatest 編號 of the job titles, or no row when the table is empty.
    ''' </summary>
    Friend Sub SQL_職別流水號最後一筆()

        ConnOpen()

        SQL1 = "Select TOP (1) 編號 FROM MJ職別 ORDER BY 編號 DESC"

        CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Build-only insert of one title. The caller runs it.
    ''' </summary>
    Friend Sub SQL_職別新增()

        SQL1 = "INSERT INTO MJ職別 (編號, 職別) VALUES (N'" & PA1 & "', N'" & PA & "')"

    End Sub

    ''' <summary>
    ''' Updates every title row whose 編號 matches the box text as a LIKE pattern.
    ''' </summary>
    Friend Sub SQL_職別修改()

        SQL1 = "UPDATE MJ職別 " &
               "SET 職別 = N'" & PA & "' " &
               "WHERE 編號 LIKE N'" & 系統編碼規則_1.職別編號_tb.Text & "'"

    End Sub

    Friend Sub SQL_職別刪除()

        SQL1 = "DELETE FROM MJ職別 WHERE (編號 = N'" & 系統編碼規則_1.職別編號_tb.Text & "')"

    End Sub

    ''' <summary>
    ''' Returns the greatest 編號 of the responsibility areas, or no row when the table is empty.
    ''' </summary>
    Friend Sub SQL_負責區域流水號最後一筆()

        ConnOpen()

        SQL1 = "Select TOP (1) 編號 FROM  MJ負責區域 ORDER BY 編號 DESC"

        CmdSet_For_dr()

    End Sub

    Friend Sub SQL_負責區域新增()

        SQL1 = "INSERT INTO MJ負責區域 (編號, 負責區域) VALUES (N'" & PA1 & "', N'" & PA & "')"

    End Sub

    ''' <summary>
    ''' Same LIKE-keyed update as the title and payment routines, applied to responsibility areas.
    ''' </summary>
    Friend Sub SQL_負責區域修改()

        SQL1 = "UPDATE MJ負責區域 " &
               "SET 負責區域 = N'" & PA & "' " &
               "WHERE 編號 LIKE N'" & 系統編碼規則_1.負區編號_tb.Text & "'"

    End Sub

    Friend Sub SQL_負責區域刪除()

        SQL1 = "DELETE FROM MJ負責區域 WHERE (編號 = N'" & 系統編碼規則_1.負區編號_tb.Text & "')"

    End Sub

    ''' <summary>
    ''' Fetches 編號 for the third-level code in the box, so a returned row means that code is already
    ''' taken. The match is LIKE with no added wildcard.
    ''' </summary>
    Friend Sub SQL_會計科目查詢()

        ConnOpen()

        SQL1 = "SELECT 編號 FROM 會計科目 WHERE 編號 LIKE '" & 系統編碼規則_1.會科第三層編號_tb.Text & "'"

        CmdSet_For_dr()

    End Sub

    Friend Sub SQL_會計科目新增一()

        SQL1 = "INSERT INTO 會計科目 (會計科目, 編號, 層級, 英文名稱, 統制科目, 抵銷科目, 停用, 附註, 第一階, 第二階, 顯示) 
                VALUES (@會計科目, @編號, @層級, @英文名稱, N'" & 系統編碼規則_1.統治科目_cb.Checked & "', N'" & 系統編碼規則_1.抵銷科目_cb.Checked & "', N'" & 系統編碼規則_1.停用_cb.Checked & "', @附註, @會計科目, @會計科目, N'" & 系統編碼規則_1.顯示_cb.Checked & "')"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@會計科目", 系統編碼規則_1.會計科目_tb.Text)
        cmd.Parameters.AddWithValue("@編號", 系統編碼規則_1.會科第三層編號_tb.Text)
        cmd.Parameters.AddWithValue("@層級", 系統編碼規則_1.會科第三層層級_cb.Text)
        cmd.Parameters.AddWithValue("@英文名稱", 系統編碼規則_1.英文名稱_tb.Text)
        cmd.Parameters.AddWithValue("@附註", 系統編碼規則_1.備註_tb.Text)

    End Sub

    ''' <summary>
    ''' Differs from the first variant only in that 第一階 comes from 會科第一層_cb while 第二階 still repeats
    ''' the account name from 會計科目_tb.
    ''' </summary>
    Friend Sub SQL_會計科目新增二()

        SQL1 = "INSERT INTO 會計科目 (會計科目, 編號, 層級, 英文名稱, 統制科目, 抵銷科目, 停用, 附註, 第一階, 第二階, 顯示) 
                VALUES (@會計科目, @編號, @層級, @英文名稱, N'" &
                系統編碼規則_1.統治科目_cb.Checked & "', N'" &
                系統編碼規則_1.抵銷科目_cb.Checked & "', N'" & 系統編碼規則_1.停用_cb.Checked & "', @附註, @第一階, @第二階, N'" &
                系統編碼規則_1.顯示_cb.Checked & "')"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@會計科目", 系統編碼規則_1.會計科目_tb.Text)
        cmd.Parameters.AddWithValue("@編號", 系統編碼規則_1.會科第三層編號_tb.Text)
        cmd.Parameters.AddWithValue("@層級", 系統編碼規則_1.會科第三層層級_cb.Text)
        cmd.Parameters.AddWithValue("@英文名稱", 系統編碼規則_1.英文名稱_tb.Text)
        cmd.Parameters.AddWithValue("@附註", 系統編碼規則_1.備註_tb.Text)
        cmd.Parameters.AddWithValue("@第一階", 系統編碼規則_1.會科第一層_cb.Text)
        cmd.Parameters.AddWithValue("@第二階", 系統編碼規則_1.會計科目_tb.Text)

    End Sub

    ''' <summary>
    ''' Here both upper levels come from their own combo boxes, 會科第一層_cb and 會科第二層_cb.
    ''' </summary>
    Friend Sub SQL_會計科目新增三()

        SQL1 = "INSERT INTO 會計科目 (會計科目, 編號, 層級, 英文名稱, 統制科目, 抵銷科目, 停用, 附註, 第一階, 第二階, 顯示) 
                VALUES (@會計科目, @編號, @層級, @英文名稱, N'" &
                系統編碼規則_1.統治科目_cb.Checked & "', N'" &
                系統編碼規則_1.抵銷科目_cb.Checked & "', N'" & 系統編碼規則_1.停用_cb.Checked & "', @附註, @第一階, @第二階, N'" &
                系統編碼規則_1.顯示_cb.Checked & "')"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@會計科目", 系統編碼規則_1.會計科目_tb.Text)
        cmd.Parameters.AddWithValue("@編號", 系統編碼規則_1.會科第三層編號_tb.Text)
        cmd.Parameters.AddWithValue("@層級", 系統編碼規則_1.會科第三層層級_cb.Text)
        cmd.Parameters.AddWithValue("@英文名稱", 系統編碼規則_1.英文名稱_tb.Text)
        cmd.Parameters.AddWithValue("@附註", 系統編碼規則_1.備註_tb.Text)
        cmd.Parameters.AddWithValue("@第一階", 系統編碼規則_1.會科第一層_cb.Text)
        cmd.Parameters.AddWithValue("@第二階", 系統編碼規則_1.會科第二層_cb.Text)

    End Sub

    ''' <summary>
    ''' Unlike the insert routines, this update calls ConnOpen and CmdSet_For_dr itself. All its
    ''' values come from shared variables set before the call: 布林1 to 布林4 become the text True or
    ''' False, and PA7 picks the rows through LIKE.
    ''' </summary>
    Friend Sub SQL_會計科目修改()

        ConnOpen()

        SQL1 = "UPDATE 會計科目 " &
               "SET 會計科目 = N'" & PA1 & "', " &
               "層級 = N'" & PA2 & "', " &
               "英文名稱 = N'" & PA3 & "', " &
               "統制科目 = N'" & 布林1 & "', " &
               "抵銷科目 = N'" & 布林2 & "', " &
               "停用 = N'" & 布林3 & "', " &
               "附註 = N'" & PA4 & "', " &
               "第一階 = N'" & PA5 & "', " &
                "第二階 = N'" & PA6 & "' , " &
                "顯示 = N'" & 布林4 & "'
                    WHERE 編號 LIKE N'" & PA7 & "'"

        CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Build-only delete with an exact match on the third-level code.
    ''' </summary>
    Friend Sub SQL_會計科目刪除()

        SQL1 = "DELETE FROM 會計科目 WHERE (編號 = N'" & 系統編碼規則_1.會科第三層編號_tb.Text & "')"

    End Sub

    ''' <summary>
    ''' Build-only insert of one year from 年份_tb.
    ''' </summary>
    Friend Sub SQL_年份清單新增()

        SQL1 = "INSERT INTO 年份清單 (年份) VALUES (@年份)"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@年份", 系統編碼規則_1.年份_tb.Text)

    End Sub

    Friend Sub SQL_年份清單修改()

        SQL1 = "UPDATE 年份清單 " &
               "SET 年份 = @新年份 " &
               "WHERE 年份 = @年份"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@新年份", PA)
        cmd.Parameters.AddWithValue("@年份", 系統編碼規則_1.年份_tb.Text)

    End Sub

    ''' <summary>
    ''' Build-only delete of the year equal to 年份_tb.
    ''' </summary>
    Friend Sub SQL_年份清單刪除()

        SQL1 = "DELETE FROM 年份清單 WHERE (年份 = @年份)"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@年份", 系統編碼規則_1.年份_tb.Text)

    End Sub

#Region "公司資料"

    ''' <summary>
    ''' Lists companies sorted by name rather than by 公司編號.
    ''' </summary>
    Friend Sub SQL_公司資料清單()
        ConnOpen()

        SQL1 = "SELECT 公司編號, 公司名, 統編, 電話, 地址 FROM MJ公司基本資料 ORDER BY 公司名"

        CmdSet_For_DGV()
    End Sub
    ''' <summary>
    ''' 最後一筆,要接著加新的
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub SQL_公司基本資料流水號最後一筆()
        ConnOpen()

        SQL1 = "SELECT TOP (1) 公司編號 FROM  MJ公司基本資料 ORDER BY 公司編號 DESC"

        CmdSet_For_dr()
    End Sub

    ''' <summary>
    ''' Build-only insert bound from the five company fields. The caller runs it and clears the
    ''' parameters.
    ''' </summary>
    Friend Sub SQL_公司基本資料新增()
        SQL1 = "INSERT INTO MJ公司基本資料 (公司編號, 公司名, 統編, 電話, 地址) 
                VALUES (@公司編號, @公司名, @統編, @電話, @地址)"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@公司編號", 系統編碼規則_1.公司編號_tb.Text)
        cmd.Parameters.AddWithValue("@公司名", 系統編碼規則_1.公司名稱_tb.Text)
        cmd.Parameters.AddWithValue("@統編", 系統編碼規則_1.統編_tb.Text)
        cmd.Parameters.AddWithValue("@電話", 系統編碼規則_1.電話_tb.Text)
        cmd.Parameters.AddWithValue("@地址", 系統編碼規則_1.公司地址_tb.Text)
    End Sub

    ''' <summary>
    ''' Keyed by 公司編號, which is matched but never changed. The other four fields are overwritten.
    ''' </summary>
    Friend Sub SQL_公司基本資料修改()
        SQL1 = "UPDATE MJ公司基本資料 SET 公司名 = @公司名, 統編 = @統編, " &
                "電話 = @電話, 地址 = @地址 
                WHERE 公司編號 = @公司編號"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@公司編號", 系統編碼規則_1.公司編號_tb.Text)
        cmd.Parameters.AddWithValue("@公司名", 系統編碼規則_1.公司名稱_tb.Text)
        cmd.Parameters.AddWithValue("@統編", 系統編碼規則_1.統編_tb.Text)
        cmd.Parameters.AddWithValue("@電話", 系統編碼規則_1.電話_tb.Text)
        cmd.Parameters.AddWithValue("@地址", 系統編碼規則_1.公司地址_tb.Text)
    End Sub

    ''' <summary>
    ''' Build-only delete of the company whose 公司編號 equals the box text.
    ''' </summary>
    Friend Sub SQL_公司基本資料刪除()
        SQL1 = "DELETE FROM MJ公司基本資料 WHERE (公司編號 = @公司編號)"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@公司編號", 系統編碼規則_1.公司編號_tb.Text)
    End Sub

#End Region

    ''' <summary>
    ''' Lists job titles by 編號 for a grid.
    ''' </summary>
    Friend Sub SQL_職別清單()

        ConnOpen()

        SQL1 = "SELECT 編號, 職別 FROM MJ職別 ORDER BY 編號"

        CmdSet_For_DGV()

    End Sub
    ''' <summary>
    ''' Lists responsibility areas by 編號 for a grid.
    ''' </summary>
    Friend Sub SQL_負責區域清單()

        ConnOpen()

        SQL1 = "SELECT 編號, 負責區域 FROM MJ負責區域 ORDER BY 編號"

        CmdSet_For_DGV()

    End Sub

    ''' <summary>
    ''' The Decimal Value becomes text through the current culture. For example, 0.5 gives '0.5'
    ''' under a culture that uses a period, and that text is then used as a LIKE pattern.
    ''' </summary>
    Friend Sub SQL_佣金比例查詢()
        ConnOpen()

        SQL1 = "SELECT 比例 FROM 佣金比例 WHERE 比例 LIKE '" & 系統編碼規則_1.比例_nud.Value & "'"

        CmdSet_For_dr()
    End Sub

    Friend Sub SQL_佣金比例新增()
        ' Build-only insert that uses the same culture-formatted text of 比例_nud.Value.
        SQL1 = "INSERT INTO 佣金比例 (比例) VALUES (N'" & 系統編碼規則_1.比例_nud.Value & "')"
    End Sub

    Friend Sub SQL_佣金比例刪除()
        ' Build-only delete matching the ratio text exactly.
        SQL1 = "DELETE FROM 佣金比例 WHERE (比例 = N'" & 系統編碼規則_1.比例_nud.Value & "')"
    End Sub

    ''' <summary>
    ''' Renames the stored version by matching the old value against the last ten characters of the
    ''' label. A 15-character label keeps characters 6 to 15, and a label shorter than ten is used
    ''' whole.
    ''' </summary>
    Friend Sub SQL_版本號管理修改()
        ConnOpen()

        SQL1 = "UPDATE 版本號管理 SET 系統認證版本號 = @新版本號 WHERE (系統認證版本號 = @版本號)"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@新版本號", 系統執行檔版本管理.版本號_tb.Text)
        cmd.Parameters.AddWithValue("@版本號", Right(系統執行檔版本管理.資料庫版本號_lb.Text, 10))

        CmdSet_For_dr()
        cmd.Parameters.Clear()

    End Sub


    ''' <summary>
    ''' The select list is the shared 登入權限 string, the same one the insert below uses as its column
    ''' list.
    ''' </summary>
    Friend Sub SQL_系統使用者管理清單()

        ConnOpen()

        SQL1 = "SELECT " & 登入權限 & " FROM 使用者權限管理表"

        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_系統使用者新增()
        ConnOpen()

        ' The VALUES list holds three parameters followed by CheckBox1 to CheckBox60 in order, 63
        ' values in all. 登入權限 must therefore name exactly 63 columns in that same order. Each box
        ' goes in as the text True or False.
        SQL1 = "INSERT INTO 使用者權限管理表 (" & 登入權限 & ") VALUES (@姓名, @帳號, @密碼, '" & 系統使用者管理.CheckBox1.Checked & "', '" & 系統使用者管理.CheckBox2.Checked & "', '" & 系統使用者管理.CheckBox3.Checked & "', '" & 系統使用者管理.CheckBox4.Checked & "', '" & 系統使用者管理.CheckBox5.Checked & "', '" & 系統使用者管理.CheckBox6.Checked & "', '" & 系統使用者管理.CheckBox7.Checked & "', '" & 系統使用者管理.CheckBox8.Checked & "', '" & 系統使用者管理.CheckBox9.Checked & "', '" & 系統使用者管理.CheckBox10.Checked & "', '" & 系統使用者管理.CheckBox11.Checked & "', '" & 系統使用者管理.CheckBox12.Checked & "', '" & 系統使用者管理.CheckBox13.Checked & "', '" & 系統使用者管理.CheckBox14.Checked & "', '" & 系統使用者管理.CheckBox15.Checked & "', '" & 系統使用者管理.CheckBox16.Checked & "', '" & 系統使用者管理.CheckBox17.Checked & "', '" & 系統使用者管理.CheckBox18.Checked & "', '" & 系統使用者管理.CheckBox19.Checked & "', '" & 系統使用者管理.CheckBox20.Checked & "', '" & 系統使用者管理.CheckBox21.Checked & "', '" & 系統使用者管理.CheckBox22.Checked & "', '" & 系統使用者管理.CheckBox23.Checked & "', '" & 系統使用者管理.CheckBox24.Checked & "', '" & 系統使用者管理.CheckBox25.Checked & "', '" & 系統使用者管理.CheckBox26.Checked & "', '" & 系統使用者管理.CheckBox27.Checked & "', '" & 系統使用者管理.CheckBox28.Checked & "', '" & 系統使用者管理.CheckBox29.Checked & "', '" & 系統使用者管理.CheckBox30.Checked & "', '" & 系統使用者管理.CheckBox31.Checked & "', '" & 系統使用者管理.CheckBox32.Checked & "', '" & 系統使用者管理.CheckBox33.Checked & "', '" & 系統使用者管理.CheckBox34.Checked & "', '" & 系統使用者管理.CheckBox35.Checked & "', '" & 系統使用者管理.CheckBox36.Checked & "', '" & 系統使用者管理.CheckBox37.Checked & "', '" & 系統使用者管理.CheckBox38.Checked & "', '" & 系統使用者管理.CheckBox39.Checked & "', '" & 系統使用者管理.CheckBox40.Checked & "', '" & 系統使用者管理.CheckBox41.Checked & "', '" & 系統使用者管理.CheckBox42.Checked & "', '" & 系統使用者管理.CheckBox43.Checked & "', '" & 系統使用者管理.CheckBox44.Checked & "', '" & 系統使用者管理.CheckBox45.Checked & "', '" & 系統使用者管理.CheckBox46.Checked & "', '" & 系統使用者管理.CheckBox47.Checked & "', '" & 系統使用者管理.CheckBox48.Checked & "', '" & 系統使用者管理.CheckBox49.Checked & "', '" & 系統使用者管理.CheckBox50.Checked & "', '" & 系統使用者管理.CheckBox51.Checked & "', '" & 系統使用者管理.CheckBox52.Checked & "', '" & 系統使用者管理.CheckBox53.Checked & "', '" & 系統使用者管理.CheckBox54.Checked & "', '" & 系統使用者管理.CheckBox55.Checked & "', '" & 系統使用者管理.CheckBox56.Checked & "', '" & 系統使用者管理.CheckBox57.Checked & "', '" & 系統使用者管理.CheckBox58.Checked & "', '" & 系統使用者管理.CheckBox59.Checked & "', '" & 系統使用者管理.CheckBox60.Checked & "')"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@姓名", 系統使用者管理.姓名_tb.Text)
        cmd.Parameters.AddWithValue("@帳號", 系統使用者管理.帳號_tb.Text)
        cmd.Parameters.AddWithValue("@密碼", 系統使用者管理.密碼_tb.Text)

        CmdSet_For_dr()
        cmd.Parameters.Clear()
    End Sub


    ''' <summary>
    ''' Returns the password only when both name and account match. No row comes back if either
    ''' differs.
    ''' </summary>
    Friend Sub SQL_系統使用者密碼顯示()
        ConnOpen()

        SQL1 = "SELECT 密碼 FROM 使用者權限管理表 WHERE 姓名 = @姓名 AND 帳號 = @帳號"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@姓名", 系統使用者管理.姓名_tb.Text)
        cmd.Parameters.AddWithValue("@帳號", 系統使用者管理.帳號_tb.Text)

        CmdSet_For_dr()
        cmd.Parameters.Clear()
    End Sub


    Friend Sub SQL_系統使用者修改()
        ConnOpen()

        ' CheckBoxN sets column CC(N-1): CheckBox1 sets CC00 and CheckBox60 sets CC59. The row is
        ' found by 帳號, so this routine can change the name and password but never the account
        ' itself.
        SQL1 = "UPDATE 使用者權限管理表 SET 姓名 = @姓名, 密碼 = @密碼, CC00 = '" & 系統使用者管理.CheckBox1.Checked & "', CC01 = '" & 系統使用者管理.CheckBox2.Checked & "', CC02 = '" & 系統使用者管理.CheckBox3.Checked & "', CC03 = '" & 系統使用者管理.CheckBox4.Checked & "', CC04 = '" & 系統使用者管理.CheckBox5.Checked & "', CC05 = '" & 系統使用者管理.CheckBox6.Checked & "', CC06 = '" & 系統使用者管理.CheckBox7.Checked & "', CC07 = '" & 系統使用者管理.CheckBox8.Checked & "', CC08 = '" & 系統使用者管理.CheckBox9.Checked & "', CC09 = '" & 系統使用者管理.CheckBox10.Checked & "', CC10 = '" & 系統使用者管理.CheckBox11.Checked & "', CC11 = '" & 系統使用者管理.CheckBox12.Checked & "', CC12 = '" & 系統使用者管理.CheckBox13.Checked & "', CC13 = '" & 系統使用者管理.CheckBox14.Checked & "', CC14 = '" & 系統使用者管理.CheckBox15.Checked & "', CC15 = '" & 系統使用者管理.CheckBox16.Checked & "', CC16 = '" & 系統使用者管理.CheckBox17.Checked & "', CC17 = '" & 系統使用者管理.CheckBox18.Checked & "', CC18 = '" & 系統使用者管理.CheckBox19.Checked & "', CC19 = '" & 系統使用者管理.CheckBox20.Checked & "', CC20 = '" & 系統使用者管理.CheckBox21.Checked & "', CC21 = '" & 系統使用者管理.CheckBox22.Checked & "', CC22 = '" & 系統使用者管理.CheckBox23.Checked & "', CC23 = '" & 系統使用者管理.CheckBox24.Checked & "', CC24 = '" & 系統使用者管理.CheckBox25.Checked & "', CC25 = '" & 系統使用者管理.CheckBox26.Checked & "', CC26 = '" & 系統使用者管理.CheckBox27.Checked & "', CC27 = '" & 系統使用者管理.CheckBox28.Checked & "', CC28 = '" & 系統使用者管理.CheckBox29.Checked & "', CC29 = '" & 系統使用者管理.CheckBox30.Checked & "', CC30 = '" & 系統使用者管理.CheckBox31.Checked & "', CC31 = '" & 系統使用者管理.CheckBox32.Checked & "', CC32 = '" & 系統使用者管理.CheckBox33.Checked & "', CC33 = '" & 系統使用者管理.CheckBox34.Checked & "', CC34 = '" & 系統使用者管理.CheckBox35.Checked & "', CC35 = '" & 系統使用者管理.CheckBox36.Checked & "', CC36 = '" & 系統使用者管理.CheckBox37.Checked & "', CC37 = '" & 系統使用者管理.CheckBox38.Checked & "', CC38 = '" & 系統使用者管理.CheckBox39.Checked & "', CC39 = '" & 系統使用者管理.CheckBox40.Checked & "', CC40 = '" & 系統使用者管理.CheckBox41.Checked & "', CC41 = '" & 系統使用者管理.CheckBox42.Checked & "', CC42 = '" & 系統使用者管理.CheckBox43.Checked & "', CC43 = '" & 系統使用者管理.CheckBox44.Checked & "', CC44 = '" & 系統使用者管理.CheckBox45.Checked & "', CC45 = '" & 系統使用者管理.CheckBox46.Checked & "', CC46 = '" & 系統使用者管理.CheckBox47.Checked & "', CC47 = '" & 系統使用者管理.CheckBox48.Checked & "', CC48 = '" & 系統使用者管理.CheckBox49.Checked & "', CC49 = '" & 系統使用者管理.CheckBox50.Checked & "', CC50 = '" & 系統使用者管理.CheckBox51.Checked & "', CC51 = '" & 系統使用者管理.CheckBox52.Checked & "', CC52 = '" & 系統使用者管理.CheckBox53.Checked & "', CC53 = '" & 系統使用者管理.CheckBox54.Checked & "', CC54 = '" & 系統使用者管理.CheckBox55.Checked & "', CC55 = '" & 系統使用者管理.CheckBox56.Checked & "', CC56 = '" & 系統使用者管理.CheckBox57.Checked & "', CC57 = '" & 系統使用者管理.CheckBox58.Checked & "', CC58 = '" & 系統使用者管理.CheckBox59.Checked & "', CC59 = '" & 系統使用者管理.CheckBox60.Checked & "'
                WHERE (帳號 = @帳號)"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@姓名", 系統使用者管理.姓名_tb.Text)
        cmd.Parameters.AddWithValue("@帳號", 系統使用者管理.帳號_tb.Text)
        cmd.Parameters.AddWithValue("@密碼", 系統使用者管理.密碼_tb.Text)

        CmdSet_For_dr()
        cmd.Parameters.Clear()

    End Sub

    ''' <summary>
    ''' Deletes by account alone, regardless of the name shown on the form.
    ''' </summary>
    Friend Sub SQL_系統使用者刪除()

        ConnOpen()

        SQL1 = "DELETE FROM 使用者權限管理表 WHERE (帳號 = @帳號)"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@帳號", 系統使用者管理.帳號_tb.Text)

        CmdSet_For_dr()
        cmd.Parameters.Clear()


    End Sub

    ''' <summary>
    ''' Inserts one folder row from the four form fields and runs it through CmdSet_For_dr, clearing
    ''' the parameters afterwards.
    ''' </summary>
    Friend Sub SQL_FTP資料夾管理新增()
        ConnOpen()

        SQL1 = "INSERT INTO FTP資料夾管理 (資料夾名稱, 指定頁面, 備註, 指定) 
                VALUES (@資料夾名稱, @指定頁面, @備註, @指定)"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@資料夾名稱", FTP資料夾管理.資料夾名稱_tb.Text)
        cmd.Parameters.AddWithValue("@指定頁面", FTP資料夾管理.指定頁面_tb.Text)
        cmd.Parameters.AddWithValue("@備註", FTP資料夾管理.備註_tb.Text)
        cmd.Parameters.AddWithValue("@指定", FTP資料夾管理.指定_tb.Text)

        CmdSet_For_dr()
        cmd.Parameters.Clear()

    End Sub

    ''' <summary>
    ''' Keyed by 資料夾名稱, which is matched but never changed. The other three fields are overwritten.
    ''' </summary>
    Friend Sub SQL_FTP資料夾管理修改()


        ConnOpen()

        SQL1 = "UPDATE FTP資料夾管理 SET 指定頁面 = @指定頁面, 備註 = @備註, 指定 = @指定 
                WHERE (資料夾名稱 = @資料夾名稱)"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@資料夾名稱", FTP資料夾管理.資料夾名稱_tb.Text)
        cmd.Parameters.AddWithValue("@指定頁面", FTP資料夾管理.指定頁面_tb.Text)
        cmd.Parameters.AddWithValue("@備註", FTP資料夾管理.備註_tb.Text)
        cmd.Parameters.AddWithValue("@指定", FTP資料夾管理.指定_tb.Text)

        CmdSet_For_dr()
        cmd.Parameters.Clear()

    End Sub
    ''' <summary>
    ''' Deletes the folder row whose name equals the box text.
    ''' </summary>
    Friend Sub SQL_FTP資料夾管理刪除()
        ConnOpen()

        SQL1 = "DELETE FROM FTP資料夾管理 WHERE (資料夾名稱 = @資料夾名稱)"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@資料夾名稱", FTP資料夾管理.資料夾名稱_tb.Text)

        CmdSet_For_dr()
        cmd.Parameters.Clear()

    End Sub

    ''' <summary>
    ''' Builds the WHERE clause in KKKJJ from the form type held in PA. The document number in
    ''' 列印用SQL is matched with LIKE. Returns are the rows with 出庫 &lt; 0 and sales shipments those
    ''' with 出庫 &gt;= 0, so a row with 出庫 = 0 counts as a shipment. The purchase cases split on 入庫
    ''' the same way.
    ''' </summary>
    Friend Sub SQL_列印_產品標籤清單()

        If PA = "維修申請單" Then

            KKKJJ = " WHERE 倉儲明細表.單據編號 LIKE N'" & 列印用SQL & "' "

        ElseIf PA = "銷售退貨單" Then

            KKKJJ = " WHERE 倉儲明細表.單據編號 LIKE N'" & 列印用SQL & "' AND 倉儲明細表.出庫 < 0 "

        ElseIf PA = "銷售出貨單" Then

            KKKJJ = " WHERE 倉儲明細表.單據編號 LIKE N'" & 列印用SQL & "' AND 倉儲明細表.出庫 >= 0 "

        ElseIf PA = "採購訂貨單" Then

            KKKJJ = " WHERE 倉儲明細表.單據編號 LIKE N'" & 列印用SQL & "' AND 倉儲明細表.入庫 >= 0 "


        ElseIf PA = "採購退貨單" Then

            KKKJJ = " WHERE 倉儲明細表.單據編號 LIKE N'" & 列印用SQL & "' AND 倉儲明細表.入庫 < 0 "


        End If

        ' KKKJJ is not reset when PA matches none of the five types, so the clause from an earlier
        ' call, or its starting value, is used as it stands.
        ConnOpen()

        ' Grouping by every selected column collapses identical detail lines into one, the same
        ' effect as DISTINCT. The rows are ordered by 料號.
        SQL1 = "SELECT 倉儲明細表.單據編號, 倉儲明細表.料號, 物料資料庫.頁碼, 物料資料庫.品名, 倉儲明細表.入庫, 倉儲明細表.出庫
                     FROM   倉儲明細表 INNER JOIN 物料資料庫 ON 倉儲明細表.料號 = 物料資料庫.料號
                     " & KKKJJ & "
                     GROUP BY   倉儲明細表.單據編號, 倉儲明細表.料號, 物料資料庫.頁碼, 物料資料庫.品名, 倉儲明細表.入庫, 倉儲明細表.出庫 
                     ORDER BY 倉儲明細表.料號"

        CmdSet_For_DGV()

    End Sub


    ''' <summary>
    ''' Lists the shared default values sorted by the interface that uses them.
    ''' </summary>
    Friend Sub SQL_通用預設值管理清單一()

        ConnOpen()

        SQL1 = "SELECT 流水號, 使用介面, 說明, 預設值 FROM 通用預設值管理表一 ORDER BY 使用介面"

        CmdSet_For_DGV()

    End Sub

    ''' <summary>
    ''' Returns the greatest 流水號 of the defaults table, or no row when the table is empty.
    ''' </summary>
    Friend Sub SQL_系統通用變數管理流水號查詢()


        ConnOpen()

        SQL1 = "SELECT TOP (1) 流水號 FROM 通用預設值管理表一 ORDER BY 流水號 DESC"

        CmdSet_For_dr()
    End Sub

    ''' <summary>
    ''' Build-only insert. The caller runs it and clears the four parameters.
    ''' </summary>
    Friend Sub SQL_系統通用變數管理新增()

        SQL1 = "INSERT INTO 通用預設值管理表一 (流水號, 使用介面, 說明, 預設值) VALUES (@流水號, @使用介面, @說明, @預設值)"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@流水號", PA1)
        cmd.Parameters.AddWithValue("@使用介面", PA2)
        cmd.Parameters.AddWithValue("@說明", PA3)
        cmd.Parameters.AddWithValue("@預設值", PA4)

    End Sub

    ''' <summary>
    ''' The row is matched with LIKE against a bound parameter, so without wildcards only an equal
    ''' 流水號 is updated.
    ''' </summary>
    Friend Sub SQL_系統通用變數管理修改()

        SQL1 = "UPDATE 通用預設值管理表一 " &
                "SET 使用介面 = @使用介面, " &
                "說明 = @說明, " &
                "預設值 = @預設值 " &
                "WHERE 流水號 LIKE @流水號"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@流水號", PA1)
        cmd.Parameters.AddWithValue("@使用介面", PA2)
        cmd.Parameters.AddWithValue("@說明", PA3)
        cmd.Parameters.AddWithValue("@預設值", PA4)

    End Sub

    ''' <summary>
    ''' Build-only delete with an exact match on 流水號.
    ''' </summary>
    Friend Sub SQL_系統通用變數管理刪除()

        SQL1 = "DELETE FROM 通用預設值管理表一 WHERE (流水號 = @流水號)"
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@流水號", PA1)

    End Sub

End Module
End Namespace

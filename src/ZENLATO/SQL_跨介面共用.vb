Namespace ZENLATO
Module SQL_跨介面共用

    ''' <summary>
    ''' Inserts one 倉儲明細表 row from PA1–PA9 and NU1–NU5 plus 公司編號, and writes empty strings into
    ''' 入庫日期, 出庫日期, 備註 and 倉儲作業. SQL_倉儲入庫驗收確認 later fills 入庫日期 and 倉儲作業 for the row, so the row
    ''' waits in this blank state until then. Every value is wrapped in N'…', so numeric columns
    ''' receive text that SQL Server must convert.
    ''' </summary>
    Friend Sub SQL_倉儲明細表新增()

        'ConnOpen()↓開啟資料庫連線
        Call SQL_Module.ConnOpen()
        'SQLCmd()↓下SQL指令
        SQL1 = "INSERT INTO 倉儲明細表 (資料流水號, 單據編號, 供應商編號, 料號, 金額, 匯率, 入庫, 出庫, 狀態, 採購下單, 入庫日期, 出庫日期, 備註, 倉儲作業, 客戶編號, 售價, 公司編號, 倉名編號, 交期) 
                VALUES (N'" & PA1 & "'  ,N'" & PA2 & "',N'" & PA3 & "',  N'" & PA4 & "',N'" & NU1 & "', N'" & NU2 & "',N'" & NU3 & "',N'" & NU4 & "',N'" & PA5 & "',N'" & PA6 & "',N'',N'',N'',N'',N'" & PA7 & "',N'" & NU5 & "',N'" & 公司編號 & "',N'" & PA8 & "',N'" & PA9 & "')"

        'CmdSet_For_dr()↓
        Call CmdSet_For_dr()

    End Sub
    ''' <summary>
    ''' Builds the same insert as SQL_倉儲明細表新增 but adds one more column, 訂單流水號, taken from PA10.
    ''' PA1–PA9 and NU1–NU5 fill the other columns in the same order, so any change to one
    ''' statement's column list must be made in both.
    ''' </summary>
    Friend Sub SQL_倉儲明細表新增_含訂單編號()

        'ConnOpen()↓開啟資料庫連線
        Call SQL_Module.ConnOpen()
        'SQLCmd()↓下SQL指令
        SQL1 = "INSERT INTO 倉儲明細表 (資料流水號, 單據編號, 供應商編號, 料號, 金額, 匯率, 入庫, 出庫, 狀態, 採購下單, 入庫日期, 出庫日期, 備註, 倉儲作業, 客戶編號, 售價, 公司編號, 倉名編號, 交期, 
                                        訂單流水號) 
                VALUES (N'" & PA1 & "'  ,N'" & PA2 & "',N'" & PA3 & "',  N'" & PA4 & "',N'" & NU1 & "', N'" & NU2 & "',N'" & NU3 & "',N'" & NU4 & "',N'" & PA5 & "',N'" & PA6 & "',N'',N'',N'',N'',N'" & PA7 & "',N'" & NU5 & "',N'" & 公司編號 & "',N'" & PA8 & "',N'" & PA9 & "', N'" & PA10 & "')"

        'CmdSet_For_dr()↓
        Call CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Returns every 資料夾名稱/指定頁面/備註/指定 row with no filter and no ordering, and hands it to
    ''' CmdSet_For_DGV rather than CmdSet_For_dr like the other methods here.
    ''' </summary>
    Friend Sub SQL_FTP資料夾路徑分配()

        'ConnOpen()↓開啟資料庫連線
        Call SQL_Module.ConnOpen()

        'SQLCmd()↓下SQL指令
        SQL1 = "SELECT 資料夾名稱, 指定頁面, 備註, 指定 FROM FTP資料夾管理"

        'CmdSet_For_DGV()↓
        Call CmdSet_For_DGV()

    End Sub

    ''' <summary>
    ''' Reads 系統認證版本號 and 系統鎖定 from every row of 版本號管理, with no WHERE clause.
    ''' </summary>
    Friend Sub SQL_系統版本號驗證()

        'ConnOpen()↓開啟資料庫連線
        Call SQL_Module.ConnOpen()
        'SQLCmd()↓下SQL指令
        SQL1 = "SELECT 系統認證版本號, 系統鎖定 FROM 版本號管理 "

        'CmdSet_For_dr()↓
        Call CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' The LIKE has no wildcard of its own, so it behaves as an exact match on 公司名 unless PA itself
    ''' contains % or _.
    ''' </summary>
    Friend Sub SQL_公司基本資料宣告()

        'ConnOpen()↓開啟資料庫連線
        Call SQL_Module.ConnOpen()

        'SQLCmd()↓下SQL指令
        SQL1 = "SELECT 公司編號, 統編, 電話, 地址 FROM MJ公司基本資料 WHERE 公司名 LIKE N'" & PA & "'"

        'CmdSet_For_dr()↓
        Call CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Sorted by 編號, so rows come back in code order rather than by name when PA holds a pattern
    ''' that matches several 職別.
    ''' </summary>
    Friend Sub SQL_職別查詢()

        'ConnOpen()↓開啟資料庫連線
        Call SQL_Module.ConnOpen()

        'SQLCmd()↓下SQL指令
        SQL1 = "SELECT 職別, 編號 FROM MJ職別 WHERE 職別 LIKE N'" & PA & "' ORDER BY 編號"

        'CmdSet_For_dr()↓
        Call CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Works the same way as SQL_職別查詢, but against MJ負責區域 and its 負責區域 column.
    ''' </summary>
    Friend Sub SQL_負責區域查詢()

        'ConnOpen()↓開啟資料庫連線
        Call SQL_Module.ConnOpen()

        'SQLCmd()↓下SQL指令
        SQL1 = "SELECT 負責區域, 編號 FROM  MJ負責區域 WHERE 負責區域 LIKE N'" & PA & "' ORDER BY 編號"

        'CmdSet_For_dr()↓
        Call CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Looks up the 倉名編號 for the warehouse name in PA. Here PA is joined with + rather than &amp;,
    ''' so a Nothing or non-string PA follows VB's + rules instead of plain concatenation.
    ''' </summary>
    Friend Sub SQL_倉名編號取得()

        'ConnOpen()↓開啟資料庫連線
        Call SQL_Module.ConnOpen()

        'SQLCmd()↓下SQL指令
        SQL1 = "SELECT 倉名編號 FROM 倉儲分區控制表 WHERE 倉名 LIKE N'" + PA + "'"

        'CmdSet_For_dr()↓
        Call CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' The NOT LIKE N'NA' filter keeps the row named NA out of the list, and ordering by 倉名編號 fixes
    ''' the list order by code rather than by name.
    ''' </summary>
    Friend Sub SQL_倉名下拉清單()

        'ConnOpen()↓開啟資料庫連線
        Call SQL_Module.ConnOpen()

        'SQLCmd()↓下SQL指令
        SQL1 = "SELECT 倉名 FROM 倉儲分區控制表 WHERE 倉名 NOT LIKE N'NA' ORDER BY 倉名編號"

        'CmdSet_For_dr()↓
        Call CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Returns the 年份 row that matches PA; with no match the reader has no rows.
    ''' </summary>
    Friend Sub SQL_年份清單查詢()

        'ConnOpen()↓開啟資料庫連線
        Call SQL_Module.ConnOpen()

        'SQLCmd()↓下SQL指令
        SQL1 = "SELECT 年份 FROM 年份清單 WHERE 年份 LIKE N'" + PA + "'"

        'CmdSet_For_dr()↓
        Call CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Fetches the 簽名檔圖片 column for the 圖片流水號 in PA.
    ''' </summary>
    Friend Sub SQL_使用者權限圖片顯示()

        'ConnOpen()↓開啟資料庫連線
        Call SQL_Module.ConnOpen()

        'SQLCmd()↓下SQL指令
        SQL1 = "SELECT 簽名檔圖片 FROM MJ主管簽名檔管理 WHERE 圖片流水號 LIKE N'" & PA & "'"

        'CmdSet_For_dr()↓
        Call CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Matches 付款方式 against PA and orders the result by 編號; SQL_付款方式_編號 runs the reverse lookup
    ''' from a name to its code.
    ''' </summary>
    Friend Sub SQL_付款方式查詢()

        'ConnOpen()↓開啟資料庫連線
        Call SQL_Module.ConnOpen()
        'SQLCmd()↓下SQL指令
        SQL1 = "SELECT 付款方式 FROM MJ付款方式 WHERE 付款方式 LIKE N'" & PA & "'  ORDER BY 編號"

        'CmdSet_For_dr()↓
        Call CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Cuts each active 頁碼 at its first hyphen and returns each prefix once. For example, '12-3'
    ''' has CHARINDEX 3, so LEFT keeps 2 characters and gives '12'. 'A5' has no hyphen, so LEN keeps
    ''' the whole 'A5'. '12-1' and '12-7' therefore collapse into a single '12' row.
    ''' </summary>
    Friend Sub SQL_物料頁碼清單()

        'ConnOpen()↓開啟資料庫連線
        Call SQL_Module.ConnOpen()

        'SQLCmd()↓下SQL指令
        SQL1 = "SELECT    LEFT(頁碼, CASE WHEN CHARINDEX('-', 頁碼) > 0 THEN CHARINDEX('-', 頁碼) - 1 ELSE LEN(頁碼) END) AS 頁碼
                FROM      物料資料庫
                WHERE    (停用 = 0)
                GROUP BY  LEFT(頁碼, CASE WHEN CHARINDEX('-', 頁碼) > 0 THEN CHARINDEX('-', 頁碼) - 1 ELSE LEN(頁碼) END)
                ORDER BY  頁碼"

        'CmdSet_For_dr()↓
        Call CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' TOP (1) with DESC returns the row with the highest 資料流水號 as the column sorts. An empty table
    ''' gives a reader with no rows, which callers must handle.
    ''' </summary>
    Friend Sub SQL_倉儲明細表流水號最後一筆()

        'ConnOpen()↓開啟資料庫連線
        Call SQL_Module.ConnOpen()

        'SQLCmd()↓下SQL指令
        SQL1 = "SELECT TOP (1) 資料流水號 FROM 倉儲明細表 ORDER BY 資料流水號 DESC"

        'CmdSet_For_dr()↓
        Call CmdSet_For_dr()

    End Sub
    ''' <summary>
    ''' Reads 成本 for the part number in PA1; SQL_物料資料庫成本修改 writes the same column with the same
    ''' filter.
    ''' </summary>
    Friend Sub SQL_物料資料庫成本查詢()

        'ConnOpen()↓開啟資料庫連線
        Call SQL_Module.ConnOpen()
        'SQLCmd()↓下SQL指令
        SQL1 = "SELECT 成本 FROM 物料資料庫 WHERE (料號 LIKE N'" & PA1 & "')"

        'CmdSet_For_dr()↓
        Call CmdSet_For_dr()

    End Sub
    ''' <summary>
    ''' Sets 成本 to NU1 for every row whose 料號 matches PA1. If PA1 held a wildcard, several parts
    ''' would be updated at once.
    ''' </summary>
    Friend Sub SQL_物料資料庫成本修改()

        'ConnOpen()↓開啟資料庫連線
        Call SQL_Module.ConnOpen()
        'SQLCmd()↓下SQL指令
        SQL1 = "UPDATE 物料資料庫 SET  成本 = N'" & NU1 & "' WHERE (料號 LIKE N'" & PA1 & "')"

        'CmdSet_For_dr()↓
        Call CmdSet_For_dr()

    End Sub

    '=====================================================================================================

    Friend Sub SQL_倉儲明細表生成單據編號()

        'ConnOpen()↓開啟資料庫連線
        Call SQL_Module.ConnOpen()


        'SQLCmd()↓下SQL指令
        SQL1 = "SELECT 單據編號 FROM 倉儲明細表 WHERE ( 單據編號 LIKE N'" & PA1 & "') GROUP BY 單據編號"

        'CmdSet_For_dr()↓
        Call CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Rows inserted by SQL_倉儲明細表新增 hold an empty string here until SQL_倉儲入庫驗收確認 writes DTP into
    ''' 入庫日期.
    ''' </summary>
    Friend Sub SQL_倉儲明細表_入庫日期讀取()

        'ConnOpen()↓開啟資料庫連線
        Call SQL_Module.ConnOpen()

        'SQLCmd()↓下SQL指令
        SQL1 = "SELECT 入庫日期 FROM 倉儲明細表 WHERE ( 資料流水號 LIKE N'" & PA1 & "')"

        'CmdSet_For_dr()↓
        Call CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Removes every 倉儲明細表 row whose 資料流水號 matches PA1.
    ''' </summary>
    Friend Sub SQL_倉儲明細表刪除()

        'ConnOpen()↓開啟資料庫連線
        Call SQL_Module.ConnOpen()

        'SQLCmd()↓下SQL指令
        SQL1 = "DELETE FROM 倉儲明細表 WHERE (資料流水號 LIKE N'" & PA1 & "')"

        'CmdSet_For_dr()↓
        Call CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Gives the 編號 of the payment method named in PA1, the reverse of SQL_付款方式查詢.
    ''' </summary>
    Friend Sub SQL_付款方式_編號()

        'ConnOpen()↓開啟資料庫連線
        Call SQL_Module.ConnOpen()

        'SQLCmd()↓下SQL指令
        SQL1 = "SELECT 編號 FROM MJ付款方式 WHERE 付款方式 LIKE N'" & PA1 & "' ORDER BY 編號"

        'CmdSet_For_dr()↓
        Call CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Counts a supplier as active when 停用 is 0 or NULL, and always drops code FI00000000. The sort
    ''' is by 名稱 even though only 編號 and 簡稱 are returned.
    ''' </summary>
    Friend Sub SQL_供應商資料表下拉清單()

        'ConnOpen()↓開啟資料庫連線
        Call SQL_Module.ConnOpen()

        'SQLCmd()↓下SQL指令
        SQL1 = "SELECT 編號, 簡稱 FROM 供應商資料表 WHERE (停用 = 0 OR 停用 IS NULL) AND (編號 NOT LIKE N'FI00000000') ORDER BY 名稱"

        'CmdSet_For_dr()↓
        Call CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Uses the same filters as SQL_供應商資料表下拉清單, with % on both sides of SQL字串(PA). For example, PA
    ''' 'ab' matches any 簡稱 that contains 'ab' anywhere.
    ''' </summary>
    Friend Sub SQL_供應商資料表關鍵字查詢()

        'ConnOpen()↓開啟資料庫連線
        Call SQL_Module.ConnOpen()

        'SQLCmd()↓下SQL指令
        SQL1 = "SELECT 編號, 簡稱 FROM 供應商資料表 WHERE (簡稱 LIKE N'%" & SQL字串(PA) & "%') AND (停用 = 0 OR 停用 IS NULL) AND (編號 NOT LIKE N'FI00000000') ORDER BY 名稱"

        'CmdSet_For_dr()↓
        Call CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Returns every customer with no 停用 or code filter, sorted by 簡稱.
    ''' </summary>
    Friend Sub SQL_客戶資料表_下拉清單讀取()

        'ConnOpen()↓開啟資料庫連線
        Call SQL_Module.ConnOpen()

        'SQLCmd()↓下SQL指令
        SQL1 = "SELECT 編號, 簡稱 FROM  客戶資料表 ORDER BY 簡稱"

        'CmdSet_For_dr()↓
        Call CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Sets 出貨備齊 to '1' on the order rows matching PA1; nothing here clears it back.
    ''' </summary>
    Friend Sub SQL_訂單控制表_出貨備齊()

        'ConnOpen()↓開啟資料庫連線
        Call SQL_Module.ConnOpen()

        'SQLCmd()↓下SQL指令
        SQL1 = "UPDATE 訂單控制表 SET  出貨備齊  = N'1' WHERE (訂單流水號 LIKE N'" + PA1 + "')"

        'CmdSet_For_dr()↓
        Call CmdSet_For_dr()

    End Sub


    ''' <summary>
    ''' Unlike the supplier keyword search, this has no 停用 filter, so disabled customers still
    ''' match. Only code CI00000000 is left out.
    ''' </summary>
    Friend Sub SQL_客戶資料表關鍵字查詢()

        'ConnOpen()↓開啟資料庫連線
        Call SQL_Module.ConnOpen()

        'SQLCmd()↓下SQL指令
        SQL1 = "SELECT 編號, 簡稱 FROM 客戶資料表 WHERE (簡稱 LIKE N'%" & SQL字串(PA) & "%') AND (編號 NOT LIKE N'CI00000000') ORDER BY 簡稱"

        'CmdSet_For_dr()↓
        Call CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Lists every 比例 in ascending order for the commission drop-down.
    ''' </summary>
    Friend Sub SQL_傭金比例下拉清單()

        'ConnOpen()↓開啟資料庫連線
        Call SQL_Module.ConnOpen()

        'SQLCmd()↓下SQL指令
        SQL1 = "SELECT 比例 FROM 佣金比例 ORDER BY 比例"

        'CmdSet_For_dr()↓
        Call CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Lists every 員工資料表 名稱 in alphabetical order for the employee drop-down.
    ''' </summary>
    Friend Sub SQL_員工名稱下拉清單()

        'ConnOpen()↓開啟資料庫連線
        Call SQL_Module.ConnOpen()

        'SQLCmd()↓下SQL指令
        SQL1 = "SELECT 名稱 FROM 員工資料表 ORDER BY 名稱"

        'CmdSet_For_dr()↓
        Call CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Only rows of document PA whose 狀態 is '銷售出庫' receive the salesperson, driver and both ratios.
    ''' Other rows under the same 單據編號 keep their values.
    ''' </summary>
    Friend Sub SQL_出貨單業務司機指定()
        'ConnOpen()↓開啟資料庫連線
        Call SQL_Module.ConnOpen()
        'SQLCmd()↓下SQL指令
        SQL1 = "UPDATE 倉儲明細表 SET 業務 = N'" + PA1 + "', 業務比例 = N'" + NU1 + "', 司機 = N'" + PA2 + "', 司機比例 = N'" + NU2 + "' WHERE 單據編號 LIKE N'" + PA + "' AND 狀態 LIKE N'銷售出庫'"
        'CmdSet_For_dr()↓
        Call CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Only whether any row matches PA matters here. With no ORDER BY, the returned 支付單號 is not the
    ''' highest one.
    ''' </summary>
    Friend Sub SQL_營運成本收支單申請_支付單號流水號()

        '-------------取得支付單號流水號。確認單號是否為同一天的第一筆單
        'ConnOpen()↓開啟資料庫連線
        Call SQL_Module.ConnOpen()
        'SQLCmd()↓下SQL指令
        SQL1 = "SELECT TOP (1)  支付單號 FROM 營運成本控制表 WHERE ( 支付單號 LIKE N'" & PA & "')"
        'CmdSet_For_dr()↓
        Call CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Creates the control row with gUserName as applicant and DTP as the application date. The
    ''' reviewer, accounting and cashier fields start as empty strings.
    ''' </summary>
    Friend Sub SQL_營運成本控制表新增()

        'ConnOpen()↓開啟資料庫連線
        Call SQL_Module.ConnOpen()
        'SQLCmd()↓新增支付單號
        SQL1 = "INSERT INTO 營運成本控制表 (支付單號, 申請人, 申請日期, 審核人, 審核日期, 會計, 作帳日期, 出納, 出納日期, 備註, 公司編號) 
                VALUES (N'" & PA & "', N'" & gUserName & "', N'" & DTP & "', N'', N'', N'', N'', N'', N'', N'', N'" & 公司編號 & "')"
        'CmdSet_For_dr()↓
        Call CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Returns the largest existing 項次 for 流水號 PA. No rows means the document has no items yet.
    ''' </summary>
    Friend Sub SQL_營運成本明細表項次新增查詢()

        'ConnOpen()↓開啟資料庫連線
        Call SQL_Module.ConnOpen()
        'SQLCmd()↓取得其后一項次。
        SQL1 = "SELECT TOP(1) 項次 FROM 營運成本明細表 WHERE 流水號 LIKE N'" & PA & "' ORDER BY 項次 DESC"
        'CmdSet_For_dr()↓
        Call CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Inserts one item with 會計 fixed at '1' and 出納 through 支票 fixed at '0'. 作帳日期 is set to DTP and
    ''' 出納日期 is left as an empty string. PA4 and PA5 pass through SQL字串 before they are quoted.
    ''' </summary>
    Friend Sub SQL_營運成本明細表新增()
        'ConnOpen()↓開啟資料庫連線
        Call SQL_Module.ConnOpen()
        'SQLCmd()↓新增支付單號
        SQL1 = "INSERT INTO 營運成本明細表 (流水號, 項次, 會計科目, 用途, 金額, 備註, 收款, 零用金, 支票數, 會計, 出納, 現金, 備用金, 公帳, 支票, 作帳日期, 出納日期, 公司編號, 狀態, 登錄人) 
                VALUES (N'" & PA1 & "', N'" & PA2 & "', N'" & PA3 & "', N'" & SQL字串(PA4) & "', N'" & NU1 & "', N'" & SQL字串(PA5) & "', N'" & NU2 & "', N'" & NU3 & "', N'" & NU4 & "', N'1', N'0', N'0', N'0', N'0', N'0', N'" & DTP & "', N'', N'" & 公司編號 & "', N'" & PA6 & "', N'" & PA7 & "')"
        'CmdSet_For_dr()↓
        Call CmdSet_For_dr()

    End Sub


    ''' <summary>
    ''' Reads 出庫日期, which SQL_倉儲明細表新增 inserts as an empty string.
    ''' </summary>
    Friend Sub SQL_倉儲明細表_出庫日期讀取()

        'ConnOpen()↓開啟資料庫連線
        Call SQL_Module.ConnOpen()

        'SQLCmd()↓下SQL指令
        SQL1 = "SELECT 出庫日期 FROM 倉儲明細表 WHERE ( 資料流水號 LIKE N'" & PA1 & "')"

        'CmdSet_For_dr()↓
        Call CmdSet_For_dr()

    End Sub


    ''' <summary>
    ''' Returns the highest 零售流水號 in 零售客戶記錄表, or no row when the table is empty.
    ''' </summary>
    Friend Sub SQL_出貨單申請_零售客戶記錄表流水號最後一筆()

        'ConnOpen()↓開啟資料庫連線
        Call SQL_Module.ConnOpen()

        'SQLCmd()↓下SQL指令
        SQL1 = "SELECT TOP (1) 零售流水號 FROM 零售客戶記錄表 ORDER BY 零售流水號 DESC"

        'CmdSet_For_dr()↓
        Call CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Unlike most lookups here, the key comes from 關鍵字編號 rather than PA.
    ''' </summary>
    Friend Sub SQL_通用預設值管理查詢()

        'ConnOpen()↓開啟資料庫連線
        Call SQL_Module.ConnOpen()

        'SQLCmd()↓下SQL指令
        SQL1 = "SELECT 預設值 FROM 通用預設值管理表一 WHERE ( 流水號 LIKE N'" & 關鍵字編號 & "')"

        'CmdSet_For_dr()↓
        Call CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Returns each first-tier account group once with its 4-character code prefix, for example
    ''' 'A-01' from an 編號 that starts with 'A-01-02'. Groups whose 第一階 starts with 流動 are excluded.
    ''' </summary>
    Friend Sub SQL_會計科目_第一階_不含流動票務()

        'ConnOpen()↓開啟資料庫連線
        Call SQL_Module.ConnOpen()
        'SQLCmd()↓下第一階清單
        SQL1 = "SELECT 第一階, LEFT(編號, 4) AS 編號 FROM 會計科目  WHERE (停用 = 0) AND (第一階 NOT LIKE N'流動%') GROUP BY 第一階, LEFT(編號, 4) ORDER BY 編號"
        'CmdSet_For_dr()↓
        Call CmdSet_For_dr()

    End Sub
    ''' <summary>
    ''' PA is expected to be a 4-character prefix from the first-tier query. Each match returns its
    ''' 7-character prefix, such as 'A-01-02', which becomes PA for the third tier. Rows at 層級 3 are
    ''' skipped.
    ''' </summary>
    Friend Sub SQL_會計科目_第二階_不含流動票務()

        'ConnOpen()↓開啟資料庫連線
        Call SQL_Module.ConnOpen()
        'SQLCmd()↓下第二階清單
        SQL1 = "SELECT LEFT(編號, 7) AS 編號, 第二階, 層級 FROM  會計科目 WHERE (LEFT(編號, 4) LIKE N'" & PA & "') AND (層級 NOT LIKE N'3') AND (停用 = 0) AND (第一階 NOT LIKE N'流動%')
                GROUP BY   LEFT(編號, 7), 第二階, 層級 ORDER BY   編號"
        'CmdSet_For_dr()↓
        Call CmdSet_For_dr()

    End Sub
    ''' <summary>
    ''' Matches full accounts under the 7-character prefix in PA. Only active rows that are not
    ''' control accounts (統制科目 = 0) are returned.
    ''' </summary>
    Friend Sub SQL_會計科目_第三階_不含流動票務()

        'ConnOpen()↓開啟資料庫連線
        Call SQL_Module.ConnOpen()
        'SQLCmd()↓下第三階清單
        SQL1 = "SELECT 會計科目, 編號 FROM 會計科目 WHERE (LEFT(編號, 7) LIKE N'" & PA & "') AND (停用 = 0) AND (統制科目 = 0) AND (第一階 NOT LIKE N'流動%') ORDER BY 編號"
        'CmdSet_For_dr()↓
        Call CmdSet_For_dr()

    End Sub
    ''' <summary>
    ''' Searches account names for SQL字串(PA) anywhere in the text, across all tiers at once, with
    ''' the same active, non-control and non-流動 filters as the third tier.
    ''' </summary>
    Friend Sub SQL_會計科目_關鍵字_不含流動票務()

        'ConnOpen()↓開啟資料庫連線
        Call SQL_Module.ConnOpen()
        'SQLCmd()↓下關鍵字清單
        SQL1 = "SELECT 會計科目, 編號 FROM 會計科目 WHERE (會計科目 LIKE N'%" & SQL字串(PA) & "%') AND (停用 = 0) AND (統制科目 = 0) AND (第一階 NOT LIKE N'流動%') ORDER BY 編號"
        'CmdSet_For_dr()↓
        Call CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Mirrors the first-tier query above, but keeps only groups whose 第一階 starts with 流動.
    ''' </summary>
    Friend Sub SQL_會計科目_第一階_只含流動票務()

        'ConnOpen()↓開啟資料庫連線
        Call SQL_Module.ConnOpen()
        'SQLCmd()↓下第一階清單
        SQL1 = "SELECT 第一階, LEFT(編號, 4) AS 編號 FROM 會計科目  WHERE (停用 = 0) AND (第一階 LIKE N'流動%') GROUP BY 第一階, LEFT(編號, 4) ORDER BY 編號"
        'CmdSet_For_dr()↓
        Call CmdSet_For_dr()

    End Sub
    ''' <summary>
    ''' Uses the same 4-to-7 character prefix step as the second tier above, restricted to 流動
    ''' groups.
    ''' </summary>
    Friend Sub SQL_會計科目_第二階_只含流動票務()

        'ConnOpen()↓開啟資料庫連線
        Call SQL_Module.ConnOpen()
        'SQLCmd()↓下第二階清單
        SQL1 = "SELECT LEFT(編號, 7) AS 編號, 第二階, 層級 FROM  會計科目 WHERE (LEFT(編號, 4) LIKE N'" & PA & "') AND (層級 NOT LIKE N'3') AND (停用 = 0) AND (第一階 LIKE N'流動%')
                GROUP BY   LEFT(編號, 7), 第二階, 層級 ORDER BY   編號"
        'CmdSet_For_dr()↓
        Call CmdSet_For_dr()

    End Sub
    ''' <summary>
    ''' Third tier for 流動 accounts, taking the 7-character prefix from the query above as PA.
    ''' </summary>
    Friend Sub SQL_會計科目_第三階_只含流動票務()

        'ConnOpen()↓開啟資料庫連線
        Call SQL_Module.ConnOpen()
        'SQLCmd()↓下第三階清單
        SQL1 = "SELECT 會計科目, 編號 FROM 會計科目 WHERE (LEFT(編號, 7) LIKE N'" & PA & "') AND (停用 = 0) AND (統制科目 = 0) AND (第一階 LIKE N'流動%') ORDER BY 編號"
        'CmdSet_For_dr()↓
        Call CmdSet_For_dr()

    End Sub
    ''' <summary>
    ''' Keyword search restricted to 流動 accounts, otherwise the same as the search that excludes
    ''' them.
    ''' </summary>
    Friend Sub SQL_會計科目_關鍵字_只含流動票務()

        'ConnOpen()↓開啟資料庫連線
        Call SQL_Module.ConnOpen()
        'SQLCmd()↓下關鍵字清單
        SQL1 = "SELECT 會計科目, 編號 FROM 會計科目 WHERE (會計科目 LIKE N'%" & SQL字串(PA) & "%') AND (停用 = 0) AND (統制科目 = 0) AND (第一階 LIKE N'流動%') ORDER BY 編號"
        'CmdSet_For_dr()↓
        Call CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Marks receipt by writing DTP into both 入庫日期 and 倉儲作業 and storing PA1 as the warehouse code.
    ''' It targets the row with 資料流水號 PA2.
    ''' </summary>
    Friend Sub SQL_倉儲入庫驗收確認()

        'ConnOpen()↓開啟資料庫連線
        Call SQL_Module.ConnOpen()

        'SQLCmd()↓下SQL指令
        SQL1 = "UPDATE 倉儲明細表 SET 入庫日期 = N'" & DTP & "', 倉儲作業 = N'" & DTP & "', 倉名編號 = N'" & PA1 & "' WHERE (資料流水號 LIKE N'" & PA2 & "')"

        'CmdSet_For_dr()↓
        Call CmdSet_For_dr()


    End Sub

    ''' <summary>
    ''' The 採購下單 value comes from a parameter rather than a shared variable. PA3 selects the row,
    ''' and the quantity goes into 入庫.
    ''' </summary>
    Friend Sub SQL_採購單申請_倉儲明細表修改_入庫(採購下單 As String)

        'ConnOpen()↓開啟資料庫連線
        Call SQL_Module.ConnOpen()

        'SQLCmd()↓下SQL指令
        SQL1 = "UPDATE 倉儲明細表 SET  金額  = N'" & NU1 & "', 入庫 = N'" & NU2 & "' , 備註 = N'" & SQL字串(PA1) & "', 交期 = N'" & PA2 & "', 採購下單 = N'" & 採購下單 & "' 
                WHERE (資料流水號 LIKE N'" & PA3 & "')"

        'CmdSet_For_dr()↓
        Call CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' The shipment number comes straight from the 出貨單申請 form's 單據編號_tb text, so this only works
    ''' with that form loaded.
    ''' </summary>
    Friend Sub SQL_出貨單申請_零售客戶記錄表刪除()

        'ConnOpen()↓開啟資料庫連線
        Call SQL_Module.ConnOpen()

        'SQLCmd()↓下SQL指令
        SQL1 = "DELETE FROM 零售客戶記錄表 WHERE (出貨單號 LIKE N'" & SQL字串(出貨單申請.單據編號_tb.Text) & "')"

        'CmdSet_For_dr()↓
        Call CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Works like the purchase-side update but writes the quantity into 出庫, and it leaves 採購下單
    ''' untouched.
    ''' </summary>
    Friend Sub SQL_出貨單申請_倉儲明細表修改_出庫()

        'ConnOpen()↓開啟資料庫連線
        Call SQL_Module.ConnOpen()

        'SQLCmd()↓下SQL指令
        SQL1 = "UPDATE 倉儲明細表 SET  金額  = N'" & NU1 & "', 出庫 = N'" & NU2 & "', 備註 = N'" & SQL字串(PA1) & "', 交期 = N'" & PA2 & "' WHERE (資料流水號 LIKE N'" & PA3 & "')"

        'CmdSet_For_dr()↓
        Call CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Deletes only the control row. The item rows under the same number are removed separately by
    ''' SQL_營運成本明細表刪除.
    ''' </summary>
    Friend Sub SQL_營運成本控制表刪除()

        'ConnOpen()↓開啟資料庫連線
        Call SQL_Module.ConnOpen()

        'SQLCmd()↓下SQL指令
        SQL1 = "DELETE FROM 營運成本控制表 WHERE (支付單號 LIKE N'" & PA1 & "')"

        'CmdSet_For_dr()↓
        Call CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Removes every item under 流水號 PA1, whatever its 項次.
    ''' </summary>
    Friend Sub SQL_營運成本明細表刪除()

        'ConnOpen()↓開啟資料庫連線
        Call SQL_Module.ConnOpen()

        'SQLCmd()↓下SQL指令
        SQL1 = "DELETE FROM 營運成本明細表 WHERE (流水號 LIKE N'" & PA1 & "')"

        'CmdSet_For_dr()↓
        Call CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Removes one item, identified by both 流水號 PA1 and 項次 PA2.
    ''' </summary>
    Friend Sub SQL_營運成本明細表刪除單筆()

        'ConnOpen()↓開啟資料庫連線
        Call SQL_Module.ConnOpen()

        'SQLCmd()↓下SQL指令
        SQL1 = "DELETE FROM 營運成本明細表 WHERE (流水號 LIKE N'" & PA1 & "' AND 項次 LIKE N'" & PA2 & "')"

        'CmdSet_For_dr()↓
        Call CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Moves the item 項次 PA3 under 流水號 PA2 to the number PA1.
    ''' </summary>
    Friend Sub SQL_營運成本明細表項次修改()

        'ConnOpen()↓開啟資料庫連線
        Call SQL_Module.ConnOpen()

        'SQLCmd()↓下SQL指令
        SQL1 = "UPDATE 營運成本明細表 SET 項次 = N'" & PA1 & "' WHERE (流水號 LIKE N'" & PA2 & "' AND 項次 LIKE N'" & PA3 & "')"

        'CmdSet_For_dr()↓
        Call CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Finds the retail customer name recorded for shipment number PA.
    ''' </summary>
    Friend Sub SQL_支票收支單申請_客戶資料_零售()

        'ConnOpen()↓開啟資料庫連線
        Call SQL_Module.ConnOpen()
        'SQLCmd()↓
        SQL1 = "SELECT 客戶名稱 FROM 零售客戶記錄表 WHERE (出貨單號 LIKE N'" & PA & "')"
        'CmdSet_For_dr()↓
        Call CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Returns the level-3 accounts whose code starts with A-01-02.
    ''' </summary>
    Friend Sub SQL_支票收支單申請_兌現科目_下拉清單一()

        'ConnOpen()↓開啟資料庫連線
        Call SQL_Module.ConnOpen()
        'SQLCmd()↓
        SQL1 = "SELECT 會計科目, 編號 FROM 會計科目 WHERE (編號 LIKE N'A-01-02%') AND (層級 LIKE N'3')"
        'CmdSet_For_dr()↓
        Call CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Returns active, non-control accounts whose code starts with E or F, sorted by code.
    ''' </summary>
    Friend Sub SQL_支票收支單申請_兌現科目_下拉清單二()

        'ConnOpen()↓開啟資料庫連線
        Call SQL_Module.ConnOpen()

        'SQLCmd()↓
        SQL1 = "SELECT 會計科目, 編號 FROM 會計科目 WHERE (編號 LIKE N'E%' OR 編號 LIKE N'F%') AND (統制科目 = 0) AND (停用 = 0) ORDER BY 編號"
        'CmdSet_For_dr()↓
        Call CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Rewrites every editable column of one cheque item, found by 流水號 PA4 and 項次 PA5. The
    ''' free-text fields go through SQL字串, while PA3, PA8, PA9, PA11, PA12 and PA14–PA16 are quoted
    ''' as they are.
    ''' </summary>
    Friend Sub SQL_支票收支單申請修改()

        'ConnOpen()↓開啟資料庫連線
        Call SQL_Module.ConnOpen()

        'SQLCmd()↓下SQL指令
        SQL1 = "UPDATE 營運成本明細表 SET  用途 = N'" & SQL字串(PA1) & "', 金額 = N'" & NU1 & "', 備註 = N'" & SQL字串(PA2) & "' , 會計科目 = N'" & PA3 & "', 收款 = N'" & NU2 & "', 零用金 = N'" & NU3 & "', 支票數 = N'" & NU4 & "', 狀態 = N'" & PA6 & "', 登錄人 = N'" & PA7 & "', 發票人帳號 = N'" & PA8 & "', 兌現科目 = N'" & PA9 & "', 付款銀行 = N'" & SQL字串(PA10) & "', 倉儲單號 = N'" & PA11 & "', 支票號碼 = N'" & PA12 & "', 開票人 = N'" & SQL字串(PA13) & "', 到期日 = N'" & PA14 & "', 預定兌現日 = N'" & PA15 & "', 開收票日 = N'" & PA16 & "'
                WHERE (流水號 LIKE N'" & PA4 & "' AND 項次 LIKE N'" & PA5 & "')"

        'CmdSet_For_dr()↓
        Call CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Finds the customer/supplier pairs that appear together in 倉儲明細表 for one code. Both INNER
    ''' JOINs must match, so rows whose code is missing from either master table are dropped.
    ''' </summary>
    Friend Sub SQL_支票收支單客戶供應商查詢()

        ' The first character of PA picks the column to filter. For example, 'F0001' searches
        ' 供應商編號, and any other code searches 客戶編號.
        If Left(PA, 1) = "F" Then
            ' This branch applies when PA is a supplier code.
            KKKJJ = "WHERE     (倉儲明細表.供應商編號 LIKE N'" & PA & "')"
        Else
            ' This branch applies to every code that does not start with F, and treats it as a
            ' customer code.
            KKKJJ = "WHERE     (倉儲明細表.客戶編號 LIKE N'" & PA & "')"
        End If

        'ConnOpen()↓開啟資料庫連線
        Call SQL_Module.ConnOpen()

        'SQLCmd()↓下SQL指令
        SQL1 = "SELECT     倉儲明細表.客戶編號, 倉儲明細表.供應商編號, 供應商資料表.簡稱 AS 供應商, 客戶資料表.簡稱 AS 客戶
                FROM       倉儲明細表 INNER JOIN 供應商資料表 ON 倉儲明細表.供應商編號 = 供應商資料表.編號 INNER JOIN
                           客戶資料表 ON 倉儲明細表.客戶編號 = 客戶資料表.編號
                " & KKKJJ & "
                GROUP BY   倉儲明細表.供應商編號, 倉儲明細表.客戶編號, 供應商資料表.簡稱, 客戶資料表.簡稱"

        'CmdSet_For_dr()↓
        Call CmdSet_For_dr()

    End Sub


    ''' <summary>
    ''' With no WHERE clause, every row in the scratch table is deleted. Calling this before a
    ''' series of SQL_應收應付單號連接暫存檔新增 calls leaves only that series' numbers in the table.
    ''' </summary>
    Friend Sub SQL_應收應付單號連接暫存檔刪除()

        'ConnOpen()↓開啟資料庫連線
        Call SQL_Module.ConnOpen()

        'SQLCmd()↓下SQL指令
        SQL1 = "DELETE FROM 應收應付單號連接暫存檔"

        'CmdSet_For_dr()↓
        Call CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Adds one 流水單號, taken from PA19, to the scratch table.
    ''' </summary>
    Friend Sub SQL_應收應付單號連接暫存檔新增()

        'ConnOpen()↓開啟資料庫連線
        Call SQL_Module.ConnOpen()

        'SQLCmd()↓下SQL指令
        SQL1 = "INSERT INTO 應收應付單號連接暫存檔 (流水單號)  VALUES (N'" & PA19 & "')"

        'CmdSet_For_dr()↓
        Call CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' GROUP BY returns each distinct non-NULL bank once. An empty-string 付款銀行 is still listed.
    ''' </summary>
    Friend Sub SQL_支票收支單申請_付款銀行_下拉清單()

        'ConnOpen()↓開啟資料庫連線
        Call SQL_Module.ConnOpen()

        'SQLCmd()↓下SQL指令
        SQL1 = "SELECT 付款銀行 FROM 營運成本明細表 WHERE 付款銀行 IS NOT NULL GROUP BY   付款銀行"

        'CmdSet_For_dr()↓
        Call CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Runs two updates in sequence, each opening its connection first. PA4 is used both as the
    ''' item 流水號 and as the control 支付單號, so both tables carry DTP1 afterwards.
    ''' </summary>
    Friend Sub SQL_營運成本收支單申請_申請日期修改()

        'ConnOpen()↓開啟資料庫連線
        Call SQL_Module.ConnOpen()
        'SQLCmd()↓下SQL指令
        SQL1 = "UPDATE 營運成本明細表 SET  作帳日期 = N'" & DTP1 & "' WHERE (流水號 LIKE N'" & PA4 & "')"
        'CmdSet_For_dr()↓
        Call CmdSet_For_dr()

        'ConnOpen()↓開啟資料庫連線
        Call SQL_Module.ConnOpen()
        'SQLCmd()↓下SQL指令
        SQL1 = "UPDATE 營運成本控制表 SET  申請日期 = N'" & DTP1 & "' WHERE (支付單號 LIKE N'" & PA4 & "')"
        'CmdSet_For_dr()↓
        Call CmdSet_For_dr()

    End Sub

End Module
End Namespace

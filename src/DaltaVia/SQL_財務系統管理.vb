Namespace DaltaVia
Module SQL_財務系統管理
    ''' <summary>
    ''' Escapes text so a LIKE pattern matches it literally: each "[" becomes "[[]", "%" becomes
    ''' "[%]", "_" becomes "[_]" and a quote is doubled. "[" must be replaced first, because the
    ''' later replacements add brackets of their own. In the other order "%" would become "[%]" and
    ''' then "[[]%]". Example: a_b%'c becomes a[_]b[%]''c.
    ''' </summary>
    Private Function SQL字串_LIKE(ByVal s As String) As String
        Return s.Replace("[", "[[]").Replace("%", "[%]").Replace("_", "[_]").Replace("'", "''")
    End Function
    ''' <summary>
    ''' Wraps a name in square brackets so it can be spliced in as a column identifier, doubling any
    ''' "]" inside it. Example: a]b becomes [a]]b]. Without the doubling, a "]" would close the
    ''' identifier early.
    ''' </summary>
    Private Function SQL欄名(ByVal s As String) As String
        Return "[" & s.Replace("]", "]]") & "]"
    End Function
    ''' <summary>
    ''' Builds the yearly settlement sheet. Each row of 會計科目 is joined to three separate
    ''' aggregations of the same detail lines: by full account code (EERR), by its first 4
    ''' characters (QQWW) and by its first 7 characters (WWEE). One result row therefore carries the
    ''' detail, main-group and sub-group totals side by side.
    ''' </summary>
    Friend Sub SQL_營運成本收支_決算表年清單() 'SQL語法
        ' Every routine in this module follows the same order: ConnOpen, then assign the shared
        ' SQL1 text, then one CmdSet_For_ call. SQL1 must hold the new statement before that last
        ' call.
        SQL_Module.ConnOpen()
        ' Every aggregate uses 支票數 + 收款 - 金額 - 零用金. Example: 500 + 200 - 300 - 100 = 300. If all
        ' values of one column in a group are NULL, its SUM is NULL and the whole amount becomes
        ' NULL. The year filter is 申請日期 LIKE 'text%', so the combo text must be a prefix of the
        ' stored date string. Although the joins are FULL OUTER, the closing 顯示 = 1 test drops
        ' rows that have no matching 會計科目 row.
        SQL1 = "SELECT      會計科目.層級, 會計科目.第一階, 會計科目.第二階, 會計科目.第一階 AS 主項, 會計科目.第二階 AS 子項, 會計科目.會計科目 AS 子細項, QQWW.主項金額, WWEE.子項金額, 
                            EERR.細項金額, 會計科目.抵銷科目 AS 抵銷, QQWW.主項金額 AS 主項彙總, WWEE.子項金額 AS 子項彙總, EERR.細項金額 AS 細項彙總
                FROM        會計科目 FULL OUTER JOIN
                               (SELECT 營運成本明細表_3.會計科目 AS 細項, SUM(營運成本明細表_3.支票數) + SUM(營運成本明細表_3.收款) - 
                                       SUM(營運成本明細表_3.金額) - SUM(營運成本明細表_3.零用金) AS 細項金額
                                FROM   營運成本明細表 AS 營運成本明細表_3 INNER JOIN 營運成本控制表 AS 營運成本控制表_3 ON 營運成本明細表_3.流水號 = 營運成本控制表_3.支付單號
                                WHERE (營運成本控制表_3.申請日期 LIKE '" & SqlStr(營運成本收支_決算表.ComboBox1.Text) & "%') AND 
                                      (營運成本控制表_3.公司編號 LIKE '%" & 公司編號 & "%')
                                GROUP BY    營運成本明細表_3.會計科目) AS EERR ON 會計科目.編號 = EERR.細項 
                            FULL OUTER JOIN
                               (SELECT LEFT(營運成本明細表_2.會計科目, 4) AS 主碼, SUM(營運成本明細表_2.支票數) + SUM(營運成本明細表_2.收款) - 
                                       SUM(營運成本明細表_2.金額) - SUM(營運成本明細表_2.零用金) AS 主項金額
                                FROM   營運成本明細表 AS 營運成本明細表_2 INNER JOIN 營運成本控制表 AS 營運成本控制表_2 ON 營運成本明細表_2.流水號 = 營運成本控制表_2.支付單號
                                WHERE (營運成本控制表_2.申請日期 LIKE '" & SqlStr(營運成本收支_決算表.ComboBox1.Text) & "%') AND 
                                      (營運成本控制表_2.公司編號 LIKE '%" & 公司編號 & "%')
                                GROUP BY    LEFT(營運成本明細表_2.會計科目, 4)) AS QQWW ON LEFT(會計科目.編號, 4) = QQWW.主碼 
                            FULL OUTER JOIN
                               (SELECT LEFT(營運成本明細表_1.會計科目, 7) AS 子碼, SUM(營運成本明細表_1.支票數) + SUM(營運成本明細表_1.收款) - 
                                       SUM(營運成本明細表_1.金額) - SUM(營運成本明細表_1.零用金) AS 子項金額
                                FROM   營運成本明細表 AS 營運成本明細表_1 INNER JOIN 營運成本控制表 AS 營運成本控制表_1 ON 營運成本明細表_1.流水號 = 營運成本控制表_1.支付單號
                                WHERE (營運成本控制表_1.申請日期 LIKE '" & SqlStr(營運成本收支_決算表.ComboBox1.Text) & "%') AND 
                                      (營運成本控制表_1.公司編號 LIKE '%" & 公司編號 & "%')
                                GROUP BY    LEFT(營運成本明細表_1.會計科目, 7)) AS WWEE ON LEFT(會計科目.編號, 7) = WWEE.子碼
                WHERE     (會計科目.顯示 = 1)
                ORDER BY   會計科目.編號"
        ' CmdSet_For_DGV is used for the multi-row listings in this module. CmdSet_For_dr is used
        ' for single lookups, the short pick lists and all UPDATE, INSERT and DELETE statements.
        SQL_Module.CmdSet_For_DGV()
    End Sub
    ''' <summary>
    ''' Monthly form of the settlement sheet. The three subqueries match 申請日期 against year + "/" +
    ''' PA + "/%". PA must therefore equal the stored month text exactly, including any leading
    ''' zero. A stored "Y/03/.." is only reached with "03", not with "3".
    ''' </summary>
    Friend Sub SQL_營運成本收支_決算表月清單() 'SQL語法
        SQL_Module.ConnOpen()
        ' 金額 and 彙總 are both copies of 細項金額. Unlike the yearly query, the main and sub totals
        ' appear only once, under their own names.
        SQL1 = "SELECT      會計科目.層級, 會計科目.第一階, 會計科目.第二階, 會計科目.第一階 AS 主項, 會計科目.第二階 AS 子項, 會計科目.會計科目 AS 子細項, QQWW.主項金額, WWEE.子項金額, EERR.細項金額, 
                            EERR.細項金額 AS [金額], 會計科目.抵銷科目 AS 抵銷, EERR.細項金額 AS [彙總]
                FROM        會計科目 FULL OUTER JOIN
                               (SELECT 營運成本明細表_3.會計科目 AS 細項, SUM(營運成本明細表_3.支票數) + SUM(營運成本明細表_3.收款) - 
                                       SUM(營運成本明細表_3.金額) - SUM(營運成本明細表_3.零用金) AS 細項金額
                                FROM   營運成本明細表 AS 營運成本明細表_3 INNER JOIN 營運成本控制表 AS 營運成本控制表_3 ON 營運成本明細表_3.流水號 = 營運成本控制表_3.支付單號
                                WHERE (營運成本控制表_3.申請日期 LIKE '" & SqlStr(營運成本收支_決算表.ComboBox1.Text) & "/" & PA & "/%') AND 
                                      (營運成本控制表_3.公司編號 LIKE '%" & 公司編號 & "%')
                                GROUP BY    營運成本明細表_3.會計科目) AS EERR ON 會計科目.編號 = EERR.細項 
                            FULL OUTER JOIN
                               (SELECT LEFT(營運成本明細表_2.會計科目, 4) AS 主碼, SUM(營運成本明細表_2.支票數) + SUM(營運成本明細表_2.收款) - 
                                       SUM(營運成本明細表_2.金額) - SUM(營運成本明細表_2.零用金) AS 主項金額
                                FROM   營運成本明細表 AS 營運成本明細表_2 INNER JOIN 營運成本控制表 AS 營運成本控制表_2 ON 營運成本明細表_2.流水號 = 營運成本控制表_2.支付單號
                                WHERE (營運成本控制表_2.申請日期 LIKE '" & SqlStr(營運成本收支_決算表.ComboBox1.Text) & "/" & PA & "/%') AND 
                                      (營運成本控制表_2.公司編號 LIKE '%" & 公司編號 & "%')
                                GROUP BY    LEFT(營運成本明細表_2.會計科目, 4)) AS QQWW ON LEFT(會計科目.編號, 4) = QQWW.主碼 
                            FULL OUTER JOIN
                               (SELECT LEFT(營運成本明細表_1.會計科目, 7) AS 子碼, SUM(營運成本明細表_1.支票數) + SUM(營運成本明細表_1.收款) - 
                                       SUM(營運成本明細表_1.金額) - SUM(營運成本明細表_1.零用金) AS 子項金額
                                FROM   營運成本明細表 AS 營運成本明細表_1 INNER JOIN 營運成本控制表 AS 營運成本控制表_1 ON 營運成本明細表_1.流水號 = 營運成本控制表_1.支付單號
                                WHERE (營運成本控制表_1.申請日期 LIKE '" & SqlStr(營運成本收支_決算表.ComboBox1.Text) & "/" & PA & "/%') AND 
                                      (營運成本控制表_1.公司編號 LIKE '%" & 公司編號 & "%')
                                GROUP BY    LEFT(營運成本明細表_1.會計科目, 7)) AS WWEE ON LEFT(會計科目.編號, 7) = WWEE.子碼
                WHERE     (會計科目.顯示 = 1)
                ORDER BY   會計科目.編號"
        SQL_Module.CmdSet_For_DGV()
    End Sub

    ''' <summary>
    ''' Reads the preset total rows in 項次 order for the grid.
    ''' </summary>
    Friend Sub SQL_財務決算表合計預設() 'SQL語法
        SQL_Module.ConnOpen()
        SQL1 = "SELECT 項次, 名稱, 年度合計 FROM 財務決算表合計預設 ORDER BY 項次"
        SQL_Module.CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_財務決算表合計預設修改() 'SQL語法
        SQL_Module.ConnOpen()
        ' Writes 名稱 from PA1 and 年度合計 from 布林1 into the preset row whose 項次 matches PA2. LIKE
        ' without wildcards in PA2 acts as an equality test.
        SQL1 = "UPDATE 財務決算表合計預設 SET  名稱 = N'" & PA1 & "', 年度合計 = N'" & 布林1 & "' WHERE (項次 LIKE '" & PA2 & "')"
        SQL_Module.CmdSet_For_dr()
    End Sub
    Friend Sub SQL_營運成本收支_決算表_會計科目() 'SQL語法
        SQL_Module.ConnOpen()
        ' Lists top-level accounts (層級 '1') whose 停用 flag is NULL or 0, sorted by name.
        SQL1 = "SELECT 會計科目 FROM 會計科目 WHERE (層級 LIKE '1') AND (停用 IS NULL OR 停用 = 0) ORDER BY  會計科目"
        SQL_Module.CmdSet_For_dr()
    End Sub
    Friend Sub SQL_營運成本收支_決算表_彙總借貸() 'SQL語法
        SQL_Module.ConnOpen()
        ' Looks up the offset account of a level-1 account by its name in PA1. A name containing %
        ' or _ would be treated as a pattern.
        SQL1 = "SELECT 抵銷科目 FROM 會計科目 WHERE (層級 LIKE 1) AND (會計科目 LIKE '" & PA1 & "')"
        SQL_Module.CmdSet_For_dr()
    End Sub
    Friend Sub SQL_營運成本收支_決算表_清單() 'SQL語法
        SQL_Module.ConnOpen()
        ' Lists every detail line joined to its slip and account name. Lines with status 轉現 are
        ' excluded, and so are slips whose approver text starts with 作廢. Because the WHERE tests
        ' columns of 營運成本控制表, lines without a matching slip are dropped despite the FULL OUTER
        ' JOIN.
        SQL1 = "SELECT      營運成本控制表.支付單號 AS 收支單號, 營運成本控制表.申請人, 營運成本控制表.申請日期, 營運成本控制表.審核人, 
                            營運成本控制表.審核日期, 營運成本明細表.項次, 會計科目.會計科目, 營運成本明細表.用途 AS 用途與內容, 
                            營運成本明細表.零用金 AS 開票, 營運成本明細表.支票數 AS 收票, 營運成本明細表.收款 AS 現金, 
                            營運成本明細表.金額 AS 支出, 營運成本明細表.備註, 營運成本明細表.會計, 營運成本明細表.作帳日期, 
                            營運成本明細表.出納 AS 點交, 營運成本明細表.出納日期 AS 點交日期, 營運成本明細表.備用金 AS 開票已付, 
                            營運成本明細表.支票 AS 收票兌現, 營運成本明細表.現金 AS 現金點交, 營運成本明細表.公帳 AS 支出點交, 
                            營運成本明細表.到期日
                FROM        營運成本明細表 INNER JOIN
                            會計科目 ON 營運成本明細表.會計科目 = 會計科目.編號 FULL OUTER JOIN
                            營運成本控制表 ON 營運成本明細表.流水號 = 營運成本控制表.支付單號
                WHERE      (營運成本控制表.公司編號 LIKE '%" & 公司編號 & "%') AND (營運成本明細表.狀態 NOT LIKE '轉現') AND 
                           (營運成本控制表.審核人 NOT LIKE '作廢%') " & KKKJJ3 & KKKJJ & KKKJJ2 & " 
                ORDER BY    收支單號 DESC, 營運成本明細表.項次"
        SQL_Module.CmdSet_For_DGV()
    End Sub
    ''' <summary>
    ''' The ten 歸零 routines that follow each touch only rows where one column is NULL. Re-running
    ''' them changes nothing further. Afterwards, tests such as = '0' or LIKE '' can match those
    ''' rows, which a NULL never does.
    ''' </summary>
    Friend Sub SQL_營運成本明細表_會計歸零() 'SQL語法
        SQL_Module.ConnOpen()
        SQL1 = "UPDATE 營運成本明細表 SET 會計 = N'0' WHERE (會計 IS NULL)"
        SQL_Module.CmdSet_For_dr()
    End Sub
    Friend Sub SQL_營運成本明細表_出納歸零() 'SQL語法
        SQL_Module.ConnOpen()
        SQL1 = "UPDATE 營運成本明細表 SET 出納 = N'0' WHERE (出納 IS NULL)"
        SQL_Module.CmdSet_For_dr()
    End Sub

    Friend Sub SQL_營運成本明細表_現金歸零() 'SQL語法
        SQL_Module.ConnOpen()
        SQL1 = "UPDATE 營運成本明細表 SET 現金 = N'0' WHERE (現金 IS NULL)"
        SQL_Module.CmdSet_For_dr()
    End Sub
    Friend Sub SQL_營運成本明細表_備用金歸零() 'SQL語法
        SQL_Module.ConnOpen()
        SQL1 = "UPDATE 營運成本明細表 SET 備用金 = N'0' WHERE (備用金 IS NULL)"
        SQL_Module.CmdSet_For_dr()
    End Sub
    Friend Sub SQL_營運成本明細表_公帳歸零() 'SQL語法
        SQL_Module.ConnOpen()
        SQL1 = "UPDATE 營運成本明細表 SET 公帳 = N'0' WHERE (公帳 IS NULL)"
        SQL_Module.CmdSet_For_dr()
    End Sub
    Friend Sub SQL_營運成本明細表_支票歸零() 'SQL語法
        SQL_Module.ConnOpen()
        SQL1 = "UPDATE 營運成本明細表 SET 支票 = N'0' WHERE (支票 IS NULL)"
        SQL_Module.CmdSet_For_dr()
    End Sub
    Friend Sub SQL_營運成本明細表_作帳日期歸零() 'SQL語法
        SQL_Module.ConnOpen()
        ' Date columns are set to an empty string rather than '0', so an empty value stands for no
        ' date.
        SQL1 = "UPDATE 營運成本明細表 SET 作帳日期 = N'' WHERE (作帳日期 IS NULL)"
        SQL_Module.CmdSet_For_dr()
    End Sub

    Friend Sub SQL_營運成本明細表_出納日期歸零() 'SQL語法
        SQL_Module.ConnOpen()
        SQL1 = "UPDATE 營運成本明細表 SET 出納日期 = N'' WHERE (出納日期 IS NULL)"
        SQL_Module.CmdSet_For_dr()
    End Sub
    Friend Sub SQL_營運成本明細表_對帳記錄存檔() 'SQL語法
        SQL_Module.ConnOpen()
        ' Saves the four reconciliation flags 現金, 備用金, 公帳 and 支票, from 布林1 to 布林4. Only the one
        ' line given by slip number PA1 and item PA2 is changed.
        SQL1 = "UPDATE 營運成本明細表 SET 現金 = '" & 布林1 & "', 備用金 = '" & 布林2 & "', 公帳 = '" & 布林3 & "', 支票 = '" & 布林4 & "' WHERE 流水號 LIKE '" & PA1 & "' AND 項次 Like '" & PA2 & "'"
        SQL_Module.CmdSet_For_dr()
    End Sub
    Friend Sub SQL_營運成本收支單一覽表清單() 'SQL語法
        SQL_Module.ConnOpen()
        ' Lists approved slips whose approval date falls in the picked range, with the approval
        ' image and signature code. Cash-type lines are those whose status contains 現 or is NULL
        ' or empty. The join yields one row per detail line, so GROUP BY collapses them to one row
        ' per slip. The range is sent as yyyy/MM/dd, a zero-padded year-first format, and BETWEEN
        ' includes both end days.
        SQL1 = "SELECT   營運成本控制表.支付單號 AS 收支單號, 營運成本控制表.申請人, 營運成本控制表.申請日期, 營運成本控制表.審核人, 營運成本控制表.審核日期, 營運成本控制表.核准圖檔, 
                         營運成本控制表.簽名編碼
                FROM     營運成本控制表 INNER JOIN 營運成本明細表 ON 營運成本控制表.支付單號 = 營運成本明細表.流水號 
                WHERE   (營運成本明細表.狀態 LIKE '%現%' OR 營運成本明細表.狀態 IS NULL OR 營運成本明細表.狀態 LIKE '') AND (營運成本控制表.審核人 NOT LIKE '') AND 
                        (營運成本控制表.審核人 NOT LIKE '作廢%') AND (營運成本控制表.公司編號 LIKE '%" & 公司編號 & "%') AND 
                         營運成本控制表.審核日期 BETWEEN '" & Format(財務收支單一覽表.開始日期_dtp.Value, "yyyy/MM/dd") & "' AND '" & Format(財務收支單一覽表.結束日期_dtp.Value, "yyyy/MM/dd") & "'
                GROUP BY 營運成本控制表.支付單號, 營運成本控制表.申請人, 營運成本控制表.申請日期, 營運成本控制表.審核人, 營運成本控制表.審核日期, 營運成本控制表.核准圖檔, 
                         營運成本控制表.簽名編碼
                ORDER BY 營運成本控制表.審核日期 DESC"
        SQL_Module.CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_營運成本收支單一覽表彙總() 'SQL語法
        SQL_Module.ConnOpen()
        ' Sums the four money columns per month and per account for approved cash-type lines. The
        ' month key is LEFT(審核日期, 7), which is the year/month part of a yyyy/MM/dd string. The
        ' RIGHT OUTER JOINs would keep accounts without lines, but the WHERE conditions on 營運成本控制表
        ' remove them again.
        SQL1 = "SELECT      LEFT(營運成本控制表.審核日期, 7) AS 日期, 會計科目.第一階 AS 主項, 會計科目.第二階 AS 子項, 會計科目.會計科目 AS 子細項, SUM(營運成本明細表.零用金) AS 開票, 
                            SUM(營運成本明細表.支票數) AS 收票, SUM(營運成本明細表.收款) AS 現金, SUM(營運成本明細表.金額) AS 支出
                FROM        營運成本控制表 RIGHT OUTER JOIN 營運成本明細表 ON 營運成本控制表.支付單號 = 營運成本明細表.流水號 RIGHT OUTER JOIN 會計科目 ON 營運成本明細表.會計科目 = 會計科目.編號
                WHERE      (營運成本明細表.狀態 LIKE '%現%' OR 營運成本明細表.狀態 IS NULL OR 營運成本明細表.狀態 LIKE '') AND (營運成本控制表.公司編號 LIKE '%" & 公司編號 & "%') AND 
                           (營運成本控制表.審核日期 BETWEEN '" & Format(財務收支單一覽表.開始日期_dtp.Value, "yyyy/MM/dd") & "' 
                                                        AND '" & Format(財務收支單一覽表.結束日期_dtp.Value, "yyyy/MM/dd") & "')
                GROUP BY    會計科目.第一階, 會計科目.第二階, 會計科目.會計科目, LEFT(會計科目.編號, 7), LEFT(營運成本控制表.審核日期, 7)
                ORDER BY    LEFT(營運成本控制表.審核日期, 7), LEFT(會計科目.編號, 7)"
        SQL_Module.CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_營運成本收支單一覽表費用清單() 'SQL語法
        SQL_Module.ConnOpen()
        ' Shows the cash-type lines of the one slip typed in 收支單號_tb. 備註 is shown under the
        ' heading 票期.
        SQL1 = "SELECT      營運成本明細表.流水號, 營運成本明細表.項次, 會計科目.會計科目, 營運成本明細表.用途, 
                            營運成本明細表.零用金 AS 開票, 營運成本明細表.支票數 AS 收票, 營運成本明細表.收款 AS 現金, 
                            營運成本明細表.金額 AS 支出, 營運成本明細表.備註 AS 票期
                FROM        營運成本明細表 INNER JOIN
                            會計科目 ON 營運成本明細表.會計科目 = 會計科目.編號
                WHERE      (營運成本明細表.狀態 LIKE '%現%' OR 營運成本明細表.狀態 IS NULL OR 營運成本明細表.狀態 LIKE '') AND (營運成本明細表.流水號 LIKE '" & SqlStr(財務收支單一覽表.收支單號_tb.Text) & "')
                ORDER BY    營運成本明細表.項次"
        SQL_Module.CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_營運成本收支單申請清單() 'SQL語法
        SQL_Module.ConnOpen()
        ' Chooses the WHERE fragment from the three radio buttons: unapproved (empty 審核人), voided
        ' (審核人 starting 作廢) or approved (neither). Only the three exact single-choice combinations
        ' set KKKJJ. It is a shared value that is not cleared here, so in any other state the
        ' fragment from the previous call is reused.
        If 現金收支單申請.未核准的現金收支單_rb.Checked = True And 現金收支單申請.作廢的現金收支單_rb.Checked = False And 現金收支單申請.已核准的現金收支單_rb.Checked = False Then
            KKKJJ = "WHERE (營運成本明細表.狀態 LIKE '%現%' OR 營運成本明細表.狀態 IS NULL OR 營運成本明細表.狀態 LIKE '') AND (營運成本控制表.審核人 LIKE '') AND 
                           (營運成本控制表.公司編號 LIKE '%" & 公司編號 & "%')"
        ElseIf 現金收支單申請.未核准的現金收支單_rb.Checked = False And 現金收支單申請.作廢的現金收支單_rb.Checked = True And 現金收支單申請.已核准的現金收支單_rb.Checked = False Then
            KKKJJ = "WHERE (營運成本明細表.狀態 LIKE '%現%' OR 營運成本明細表.狀態 IS NULL OR 營運成本明細表.狀態 LIKE '') AND (營運成本控制表.審核人 LIKE '作廢%') AND 
                           (營運成本控制表.公司編號 LIKE '%" & 公司編號 & "%')"
        ElseIf 現金收支單申請.未核准的現金收支單_rb.Checked = False And 現金收支單申請.作廢的現金收支單_rb.Checked = False And 現金收支單申請.已核准的現金收支單_rb.Checked = True Then
            KKKJJ = "WHERE (營運成本明細表.狀態 LIKE '%現%' OR 營運成本明細表.狀態 IS NULL OR 營運成本明細表.狀態 LIKE '') AND (營運成本控制表.審核人 NOT LIKE '作廢%') AND 
                           (營運成本控制表.審核人 NOT LIKE '') AND (營運成本控制表.公司編號 LIKE '%" & 公司編號 & "%')"
        End If
        ' KKKJJ supplies the whole WHERE clause, starting with the keyword itself. The GROUP BY
        ' turns the per-line join back into one row per slip, newest application first.
        SQL1 = "SELECT    營運成本控制表.支付單號 AS 收支單號, 營運成本控制表.申請日期, 營運成本控制表.審核日期, 營運成本控制表.申請人
                FROM      營運成本控制表 INNER JOIN 營運成本明細表 ON 營運成本控制表.支付單號 = 營運成本明細表.流水號 " & KKKJJ & " 
                GROUP BY  營運成本控制表.支付單號, 營運成本控制表.申請日期, 營運成本控制表.審核日期, 營運成本控制表.申請人
                ORDER BY  營運成本控制表.申請日期 DESC"
        SQL_Module.CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_營運成本收支單申請費用清單() 'SQL語法
        SQL_Module.ConnOpen()
        ' Lists the lines of one slip for editing, including the raw account code as 科目編號 so a
        ' changed account can be written back.
        SQL1 = "SELECT      營運成本明細表.流水號, 營運成本明細表.項次, 會計科目.會計科目, 營運成本明細表.用途, 
                            營運成本明細表.零用金 AS 開票, 營運成本明細表.支票數 AS 收票, 營運成本明細表.收款 AS 現金, 
                            營運成本明細表.金額 AS 支出, 營運成本明細表.備註, 營運成本明細表.會計科目 AS 科目編號, 
                            營運成本明細表.狀態
                FROM        營運成本明細表 INNER JOIN
                            會計科目 ON 營運成本明細表.會計科目 = 會計科目.編號
                WHERE      (狀態 LIKE '%現%'  OR 營運成本明細表.狀態 IS NULL OR 營運成本明細表.狀態 LIKE '') AND (營運成本明細表.流水號 LIKE '" & 現金收支單申請.收支單號_tb.Text & "')
                ORDER BY    營運成本明細表.項次"
        SQL_Module.CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_營運成本收支單申請修改() 'SQL語法
        SQL_Module.ConnOpen()
        ' Rewrites one line, identified by PA4 (slip) and PA5 (item), from the shared PA and NU
        ' values. 登錄人 is taken from PA7. The numeric NU values are sent as N'' text literals, so
        ' the database converts them to the column types.
        SQL1 = "UPDATE 營運成本明細表 SET  用途 = N'" & PA1 & "', 金額 = N'" & NU1 & "', 備註 = N'" & PA2 & "' , 會計科目 = N'" & PA3 & "', 收款 = N'" & NU2 & "', 零用金 = N'" & NU3 & "', 支票數 = N'" & NU4 & "', 狀態 = N'" & PA6 & "', 登錄人 = N'" & PA7 & "'
                WHERE (流水號 LIKE '" & PA4 & "' AND 項次 LIKE '" & PA5 & "')"
        SQL_Module.CmdSet_For_dr()
    End Sub
    Friend Sub SQL_營運成本收支單申請_會科修改() 'SQL語法
        SQL_Module.ConnOpen()
        ' Changes only the account code of one line, using the same slip and item keys, PA4 and
        ' PA5, as the full edit above.
        SQL1 = "UPDATE 營運成本明細表 SET  會計科目 = N'" & PA1 & "' WHERE (流水號 LIKE '" & PA4 & "' AND 項次 LIKE '" & PA5 & "')"
        SQL_Module.CmdSet_For_dr()
    End Sub

    Friend Sub SQL_營運成本收支單審核清單() 'SQL語法
        SQL_Module.ConnOpen()
        ' Two-way version of the fragment choice for the review screen. Here only statuses
        ' containing 現 qualify, with no NULL or empty case. If both buttons are off, or both are
        ' on, KKKJJ keeps its earlier text.
        If 財務收支單審核.未核准的營運成本收支單_rb.Checked = True And 財務收支單審核.作廢的營運成本收支單_rb.Checked = False Then
            KKKJJ = "WHERE (營運成本明細表.狀態 LIKE '%現%') AND (營運成本控制表.審核人 LIKE '')  AND (營運成本控制表.公司編號 LIKE '%" & 公司編號 & "%')"
        ElseIf 財務收支單審核.未核准的營運成本收支單_rb.Checked = False And 財務收支單審核.作廢的營運成本收支單_rb.Checked = True Then
            KKKJJ = "WHERE (營運成本明細表.狀態 LIKE '%現%') AND (營運成本控制表.審核人 LIKE '作廢%')  AND (營運成本控制表.公司編號 LIKE '%" & 公司編號 & "%')"
        End If
        SQL1 = "SELECT     營運成本控制表.支付單號 AS 收支單號, 營運成本控制表.申請日期, 營運成本控制表.審核日期, 營運成本控制表.申請人
                FROM       營運成本控制表 INNER JOIN 營運成本明細表 ON 營運成本控制表.支付單號 = 營運成本明細表.流水號 " & KKKJJ & " 
                GROUP BY   營運成本控制表.支付單號, 營運成本控制表.申請日期, 營運成本控制表.審核日期, 營運成本控制表.申請人
                ORDER BY   收支單號 DESC"
        SQL_Module.CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_營運成本收支單審核費用清單() 'SQL語法
        SQL_Module.ConnOpen()
        ' Shows the lines of the slip under review. The LEFT OUTER JOIN keeps lines whose account
        ' code has no 會計科目 row; their account name shows as NULL.
        SQL1 = "SELECT      營運成本明細表.流水號, 營運成本明細表.項次, QQ.會計科目, 營運成本明細表.用途, 營運成本明細表.支票數 AS 收票, 營運成本明細表.零用金 AS 開票, 營運成本明細表.收款 AS 現金, 
                            營運成本明細表.金額 AS 支出, 營運成本明細表.備註, 營運成本明細表.狀態, 營運成本明細表.倉儲單號, 營運成本明細表.支票號碼, 營運成本明細表.到期日, 營運成本明細表.開票人, 
                            營運成本明細表.登錄人
                FROM        營運成本明細表 LEFT OUTER JOIN 會計科目 AS QQ ON 營運成本明細表.會計科目 = QQ.編號
                WHERE      (營運成本明細表.狀態 LIKE '%現%') AND (營運成本明細表.流水號 LIKE '" & 財務收支單審核.收支單號_tb.Text & "')
                ORDER BY    營運成本明細表.項次"
        SQL_Module.CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_營運成本收支單審核_圖檔編碼() 'SQL語法
        SQL_Module.ConnOpen()
        ' Lists available signature images, newest image number first.
        SQL1 = "SELECT 圖片流水號 AS 圖檔編碼, 簽名檔人名 FROM MJ主管簽名檔管理 ORDER BY 圖片流水號 DESC"
        SQL_Module.CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_營運成本收支單審核_簽名編碼() 'SQL語法
        SQL_Module.ConnOpen()
        ' Searches for slips that already carry the verification code typed in 驗證碼_tb. SQL字串_LIKE
        ' makes any %, _ or [ in the code match only itself, so the test behaves as an exact
        ' comparison.
        SQL1 = "SELECT 簽名編碼 FROM 營運成本控制表 WHERE 簽名編碼 LIKE '" & SQL字串_LIKE(財務收支單審核.驗證碼_tb.Text) & "'"
        SQL_Module.CmdSet_For_dr()
    End Sub

    Friend Sub SQL_營運成本收支單審核_控制表修改() 'SQL語法
        SQL_Module.ConnOpen()
        ' Approves one slip. Both the approver and the cashier are set to gUserName, and both
        ' dates to DTP. The image number and verification code are taken from the review form. The
        ' slip is matched with = rather than LIKE.
        SQL1 = "UPDATE 營運成本控制表 SET 審核人 = N'" & gUserName & "', 審核日期 = N'" & DTP & "', 核准圖檔 = N'" & SqlStr(財務收支單審核.圖片編碼_tb.Text) & "', 簽名編碼 = N'" & SqlStr(財務收支單審核.驗證碼_tb.Text) & "', 出納 = '" & gUserName & "', 出納日期 = N'" & DTP & "' 
                WHERE (支付單號 = N'" & SqlStr(財務收支單審核.收支單號_tb.Text) & "')"
        SQL_Module.CmdSet_For_dr()
    End Sub
    Friend Sub SQL_營運成本收支單審核_明細表修改() 'SQL語法
        SQL_Module.ConnOpen()
        ' Marks every line of the approved slip as handed to the cashier ('1') with date DTP. It
        ' works together with the control-table update above. The slip number goes through
        ' SQL字串_LIKE, so it matches literally even if it contains pattern characters.
        SQL1 = "UPDATE 營運成本明細表 SET 出納 = '1', 出納日期 = N'" & DTP & "' WHERE (流水號 LIKE '" & SQL字串_LIKE(財務收支單審核.收支單號_tb.Text) & "')"
        SQL_Module.CmdSet_For_dr()
    End Sub
    Friend Sub SQL_營運成本收支單審核_明細表_現金確認() 'SQL語法
        SQL_Module.ConnOpen()
        ' Sets the cash-confirmed flag on the single line given by PA1 and PA2.
        SQL1 = "UPDATE 營運成本明細表 SET  現金 = N'1' WHERE (流水號 LIKE '" & PA1 & "' AND 項次 LIKE '" & PA2 & "')"
        SQL_Module.CmdSet_For_dr()
    End Sub
    Friend Sub SQL_營運成本收支單審核_明細表_公帳確認() 'SQL語法
        SQL_Module.ConnOpen()
        ' Sets the 公帳-confirmed flag on the single line given by PA1 and PA2.
        SQL1 = "UPDATE 營運成本明細表 SET  公帳 = N'1' WHERE (流水號 LIKE '" & PA1 & "' AND 項次 LIKE '" & PA2 & "')"
        SQL_Module.CmdSet_For_dr()
    End Sub
    Friend Sub SQL_營運成本收支單審核_控制表作廢() 'SQL語法
        SQL_Module.ConnOpen()
        ' Voids a slip by writing 作廢- followed by the user name into 審核人. This prefix is what
        ' every 作廢% and NOT LIKE '作廢%' test in this module matches. The reason text from PA goes
        ' into 備註.
        SQL1 = "UPDATE 營運成本控制表 SET 審核人 = N'作廢-" & gUserName & "', 審核日期 = N'" & DTP & "', 備註 = N'" & PA & "' WHERE (支付單號 = N'" & SqlStr(財務收支單審核.收支單號_tb.Text) & "')"
        SQL_Module.CmdSet_For_dr()
    End Sub

    Friend Sub SQL_營運狀態彙總_檢視表清單_採購() 'SQL語法
        SQL_Module.ConnOpen()
        ' Lists purchase receipts of the selected year/month with their cost in local currency.
        ' Cost is 金額 × 匯率 × 入庫, for example 10 × 30 × 5 = 1500. The month text must match the zero
        ' padding stored in 採購下單, because the pattern is 'year/month%'.
        SQL1 = "SELECT    倉儲明細表.單據編號, 供應商資料表.簡稱 AS 廠商, SUM(倉儲明細表.金額 * 倉儲明細表.匯率 * 倉儲明細表.入庫) AS 採購成本, LEFT(倉儲明細表.入庫日期, 7) AS 入庫
                FROM      倉儲明細表 LEFT OUTER JOIN 供應商資料表 ON 倉儲明細表.供應商編號 = 供應商資料表.編號
                WHERE    (倉儲明細表.狀態 LIKE '採購入庫') AND (倉儲明細表.公司編號 LIKE '%" & 公司編號 & "%') AND 
                         (倉儲明細表.採購下單 LIKE '" & SqlStr(營運狀態彙總_檢視表.年份_cb.Text) & "/" & SqlStr(營運狀態彙總_檢視表.月份_cb.Text) & "%')
                GROUP BY  供應商資料表.簡稱, LEFT(倉儲明細表.入庫日期, 7), 倉儲明細表.單據編號
                ORDER BY  廠商"
        SQL_Module.CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_營運狀態彙總_檢視表清單_訂單() 'SQL語法
        SQL_Module.ConnOpen()
        ' Summarises the orders placed in the selected month. Each order line is joined to its
        ' shipment rows (倉儲明細表_1) by 出貨單號 and 料號. It is joined to its purchase rows (倉儲明細表_2) by
        ' 採購單號 and 料號. 銷售預估 prices the ordered quantity at the master price in 物料資料庫.
        SQL1 = "SELECT      訂單控制表.訂單流水號, 客戶資料表.簡稱, 訂單明細表.出貨情況, SUM(訂單明細表.數量) AS 訂單總數, SUM(倉儲明細表_2.入庫) AS 訂單採購, SUM(倉儲明細表_1.出庫) AS 訂單出貨, 
                            SUM(倉儲明細表_2.入庫 * 倉儲明細表_2.金額) AS 採購成本, SUM(倉儲明細表_1.出庫 * 倉儲明細表_1.售價) AS 出貨銷售, SUM(訂單明細表.數量 * 物料資料庫.售價) AS 銷售預估
                FROM        訂單明細表 LEFT OUTER JOIN 物料資料庫 ON 訂單明細表.料號 = 物料資料庫.料號 LEFT OUTER JOIN
                                (SELECT   資料流水號, 單據編號, 供應商編號, 料號, 金額, 匯率, 入庫, 出庫, 狀態, 採購下單, 入庫日期, 
                                          出庫日期, 備註, 倉儲作業, 客戶編號, 售價, 公司編號, 倉名編號, 交期, 訂單流水號
                                 FROM     倉儲明細表
                                 WHERE   (倉儲明細表.倉儲作業 NOT LIKE '')) AS 倉儲明細表_1 ON 
                            訂單明細表.出貨單號 = 倉儲明細表_1.單據編號 AND   訂單明細表.料號 = 倉儲明細表_1.料號 LEFT OUTER JOIN 倉儲明細表 AS 倉儲明細表_2 ON 
                            訂單明細表.料號 = 倉儲明細表_2.料號 AND 訂單明細表.採購單號 = 倉儲明細表_2.單據編號 LEFT OUTER JOIN 客戶資料表 INNER JOIN 訂單控制表 ON 
                            客戶資料表.編號 = 訂單控制表.客戶編號 ON 訂單明細表.訂單流水號 = 訂單控制表.訂單流水號
                WHERE      (訂單控制表.下單日 LIKE '" & SqlStr(營運狀態彙總_檢視表.年份_cb.Text) & "/" & SqlStr(營運狀態彙總_檢視表.月份_cb.Text) & "%') AND (訂單控制表.公司編號 LIKE '%" & 公司編號 & "%')
                GROUP BY    客戶資料表.簡稱, 訂單明細表.出貨情況, 訂單控制表.訂單流水號
                ORDER BY    客戶資料表.簡稱, 訂單明細表.出貨情況"
        SQL_Module.CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_營運狀態彙總_檢視表清單_生產() 'SQL語法
        SQL_Module.ConnOpen()
        ' Totals, per customer, the cost of parts drawn by 組裝出庫 for items whose 頁碼 starts with
        ' 000, at 金額 × 匯率 × 出庫.
        SQL1 = "SELECT     客戶資料表.簡稱, SUM(倉儲明細表.金額 * 倉儲明細表.匯率 * 倉儲明細表.出庫) AS 損耗成本
                FROM       倉儲明細表 INNER JOIN 客戶資料表 ON 倉儲明細表.客戶編號 = 客戶資料表.編號 LEFT OUTER JOIN 物料資料庫 ON 倉儲明細表.料號 = 物料資料庫.料號
                WHERE     (物料資料庫.頁碼 LIKE '000%') AND (倉儲明細表.狀態 LIKE '組裝出庫') AND (倉儲明細表.公司編號 LIKE '%" & 公司編號 & "%') AND 
                          (倉儲明細表.採購下單 LIKE '" & SqlStr(營運狀態彙總_檢視表.年份_cb.Text) & "/" & SqlStr(營運狀態彙總_檢視表.月份_cb.Text) & "%')
                GROUP BY   客戶資料表.簡稱
                ORDER BY   客戶資料表.簡稱"
        SQL_Module.CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_營運狀態彙總_檢視表清單_銷售() 'SQL語法
        SQL_Module.ConnOpen()
        ' Shows sales and cost per delivery document. Sales are 售價 × 出庫 without an exchange rate,
        ' while cost applies 匯率. Example: 售價 100, 出庫 4, 金額 20, 匯率 30 gives sales 400 and cost
        ' 2400.
        SQL1 = "SELECT    倉儲明細表.單據編號, 客戶資料表.簡稱 AS 客戶, SUM(倉儲明細表.售價 * 倉儲明細表.出庫) AS 銷售金額, SUM(倉儲明細表.金額 * 倉儲明細表.匯率 * 倉儲明細表.出庫) AS 銷售成本
                FROM      倉儲明細表 INNER JOIN 物料資料庫 ON 倉儲明細表.料號 = 物料資料庫.料號 LEFT OUTER JOIN 客戶資料表 ON 倉儲明細表.客戶編號 = 客戶資料表.編號
                WHERE    (倉儲明細表.狀態 LIKE '銷售出庫') AND (倉儲明細表.公司編號 LIKE '%" & 公司編號 & "%') AND 
                         (倉儲明細表.採購下單 LIKE '" & SqlStr(營運狀態彙總_檢視表.年份_cb.Text) & "/" & SqlStr(營運狀態彙總_檢視表.月份_cb.Text) & "%')
                GROUP BY  客戶資料表.簡稱, 倉儲明細表.單據編號
                ORDER BY  客戶"
        SQL_Module.CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_營運狀態彙總_檢視表清單_庫存() 'SQL語法
        SQL_Module.ConnOpen()
        ' Computes stock per supplier and part from processed warehouse rows (non-empty 倉儲作業) up
        ' to year/month/PA1. The average unit cost is SUM(金額×匯率×入庫)/SUM(入庫). Example: 10 units at
        ' 5 plus 30 at 9 gives 320/40 = 8, and stock of 25 is then valued at 200. HAVING keeps
        ' only parts with positive stock.
        SQL1 = "SELECT      供應商資料表.簡稱 AS 供應商, 倉儲明細表.供應商編號, 倉儲明細表.料號, 物料資料庫.品名, 物料資料庫.尺寸, 物料資料庫.材質, 
                            SUM(倉儲明細表.金額 * 倉儲明細表.匯率 * 倉儲明細表.入庫) / SUM(倉儲明細表.入庫) AS 加權成本_台幣, SUM(倉儲明細表.入庫) - SUM(倉儲明細表.出庫) AS 庫存, 
                            (SUM(倉儲明細表.入庫) - SUM(倉儲明細表.出庫)) * (SUM(倉儲明細表.金額 * 倉儲明細表.匯率 * 倉儲明細表.入庫) / SUM(倉儲明細表.入庫)) AS 庫存成本_台幣, WW.未入庫, 
                            WW.未入庫 * (SUM(倉儲明細表.金額 * 倉儲明細表.匯率 * 倉儲明細表.入庫) / SUM(倉儲明細表.入庫)) AS 在途成本_台幣, QQ.未出庫, 
                            QQ.未出庫 * (SUM(倉儲明細表.金額 * 倉儲明細表.匯率 * 倉儲明細表.入庫) / SUM(倉儲明細表.入庫)) AS 備貨成本_台幣, QQ.未出庫 AS 可領用, 倉儲分區控制表.倉名, 物料資料庫.備註
                 FROM       倉儲明細表 INNER JOIN 倉儲分區控制表 ON 倉儲明細表.倉名編號 = 倉儲分區控制表.倉名編號 LEFT OUTER JOIN 物料資料庫 ON 倉儲明細表.料號 = 物料資料庫.料號 LEFT OUTER JOIN
                            供應商資料表 ON 倉儲明細表.供應商編號 = 供應商資料表.編號 FULL OUTER JOIN
                                (SELECT          供應商編號, 料號, SUM(出庫) AS 未出庫
                                  FROM           倉儲明細表 AS 倉儲明細表_2
                                  WHERE         (倉儲作業 LIKE '') AND (狀態 LIKE '%出庫') AND (公司編號 LIKE '%" & 公司編號 & "%') AND 
                                                (採購下單 BETWEEN '2020/01/01' AND '" & SqlStr(營運狀態彙總_檢視表.年份_cb.Text) & "/" & SqlStr(營運狀態彙總_檢視表.月份_cb.Text) & "/" & PA1 & "')
                                  GROUP BY       供應商編號, 料號) AS QQ ON 倉儲明細表.供應商編號 = QQ.供應商編號 AND 
                            倉儲明細表.料號 = QQ.料號 FULL OUTER JOIN
                                (SELECT          供應商編號, 料號, SUM(入庫) AS 未入庫
                                  FROM           倉儲明細表 AS 倉儲明細表_1
                                  WHERE         (倉儲作業 LIKE '') AND (狀態 LIKE '%入庫') AND (公司編號 LIKE '%" & 公司編號 & "%') AND 
                                                (採購下單 BETWEEN '2020/01/01' AND '" & SqlStr(營運狀態彙總_檢視表.年份_cb.Text) & "/" & SqlStr(營運狀態彙總_檢視表.月份_cb.Text) & "/" & PA1 & "')
                                  GROUP BY       供應商編號, 料號) AS WW ON 倉儲明細表.供應商編號 = WW.供應商編號 AND 
                            倉儲明細表.料號 = WW.料號
                 WHERE     (倉儲明細表.公司編號 LIKE '%" & 公司編號 & "%') AND (倉儲明細表.倉儲作業 NOT LIKE '') AND 
                           (倉儲明細表.倉儲作業 BETWEEN '2020/01/01' AND '" & SqlStr(營運狀態彙總_檢視表.年份_cb.Text) & "/" & SqlStr(營運狀態彙總_檢視表.月份_cb.Text) & "/" & PA1 & "')
                 GROUP BY   供應商資料表.簡稱, 倉儲明細表.供應商編號, 倉儲明細表.料號, 物料資料庫.品名, 物料資料庫.尺寸, 物料資料庫.材質, WW.未入庫, QQ.未出庫, 倉儲分區控制表.倉名, 物料資料庫.備註
                 HAVING    (SUM(倉儲明細表.入庫) - SUM(倉儲明細表.出庫) > 0)
                 ORDER BY   倉儲分區控制表.倉名, 供應商, 倉儲明細表.料號"
        SQL_Module.CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_營運狀態彙總_檢視表清單_盤點()
        SQL_Module.ConnOpen()
        ' Stock-count documents, whose status starts with 盤. Quantities in 入庫 are valued as gains
        ' and those in 出庫 as losses, each at 金額 × 匯率.
        SQL1 = "SELECT    倉儲明細表.單據編號, 供應商資料表.簡稱 AS 名稱, SUM(倉儲明細表.金額 * 倉儲明細表.匯率 * 倉儲明細表.入庫) AS 盤營金額, 
                          SUM(倉儲明細表.金額 * 倉儲明細表.匯率 * 倉儲明細表.出庫) AS 盤損金額
                FROM      倉儲明細表 LEFT OUTER JOIN 供應商資料表 ON 倉儲明細表.供應商編號 = 供應商資料表.編號
                WHERE    (倉儲明細表.狀態 LIKE '盤%') AND (倉儲明細表.公司編號 LIKE '%" & 公司編號 & "%') AND 
                         (倉儲明細表.採購下單 LIKE '" & SqlStr(營運狀態彙總_檢視表.年份_cb.Text) & "/" & SqlStr(營運狀態彙總_檢視表.月份_cb.Text) & "%')
                GROUP BY  供應商資料表.簡稱, 倉儲明細表.狀態, 倉儲明細表.單據編號
                ORDER BY  名稱"
        SQL_Module.CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_業務佣金計算清單() '查詢
        SQL_Module.ConnOpen()
        ' Sales commission per delivery line, computed as 售價 × 出庫 / 100 × 業務比例. Example: 200 × 5 /
        ' 100 × 3 = 30. An empty salesperson box gives the pattern %%, which matches every
        ' non-NULL 業務. Lines with a zero rate are skipped. 已轉帳 feeds both 已立帳 and the 選擇 column.
        SQL1 = "SELECT      倉儲明細表.單據編號, 倉儲明細表.出庫日期 AS 出貨日期, 客戶資料表.簡稱, 物料資料庫.品名, 倉儲明細表.售價, 倉儲明細表.出庫 AS 數量, 倉儲明細表.業務, 倉儲明細表.業務比例 AS 比例, 
                            倉儲明細表.售價 * 倉儲明細表.出庫 / 100 * 倉儲明細表.業務比例 AS 佣金, 倉儲明細表.已轉帳 AS 已立帳, 倉儲明細表.已轉帳 AS 選擇, 倉儲明細表.資料流水號
                FROM        倉儲明細表 INNER JOIN 客戶資料表 ON 倉儲明細表.客戶編號 = 客戶資料表.編號 INNER JOIN 物料資料庫 ON 倉儲明細表.料號 = 物料資料庫.料號
                WHERE      (倉儲明細表.業務 IS NOT NULL) AND (倉儲明細表.業務 LIKE N'%" & SqlStr(業務佣金計算.業務_cb.Text) & "%') AND (倉儲明細表.狀態 LIKE '銷售出庫') AND 
                           (倉儲明細表.倉儲作業 BETWEEN '" & Format(業務佣金計算.開始日期_dtp.Value, "yyyy/MM/dd") & "' AND '" & Format(業務佣金計算.結束日期_dtp.Value, "yyyy/MM/dd") & "') AND 
                           (倉儲明細表.公司編號 LIKE '%" & 公司編號 & "%') AND (倉儲明細表.業務比例 <> 0)
                ORDER BY   倉儲明細表.單據編號"
        SQL_Module.CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_銷售業務人員清單() '查詢
        SQL_Module.ConnOpen()
        ' Distinct non-NULL salesperson names for the filter box.
        SQL1 = "SELECT 業務 FROM 倉儲明細表 WHERE (業務 IS NOT NULL) GROUP BY 業務 ORDER BY 業務"
        SQL_Module.CmdSet_For_dr()
    End Sub
    Friend Sub SQL_業務佣金計算表_轉立收支單修改() 'SQL語法
        SQL_Module.ConnOpen()
        ' Marks one warehouse row, PA6, as 已轉帳. This is the flag the commission list above shows
        ' as 已立帳 and 選擇.
        SQL1 = "UPDATE 倉儲明細表 SET 已轉帳 = 1 WHERE 資料流水號 LIKE '" & PA6 & "'"
        SQL_Module.CmdSet_For_dr()
    End Sub
    Friend Sub SQL_司機佣金計算清單() '查詢
        SQL_Module.ConnOpen()
        ' Driver commission, using the same formula with 司機比例. Rows with 出庫 of zero or below are
        ' also skipped. Here 已立帳 is read directly, while 選擇 still comes from 已轉帳.
        SQL1 = "SELECT      倉儲明細表.單據編號, 倉儲明細表.出庫日期 AS 出貨日期, 客戶資料表.簡稱, 物料資料庫.品名, 倉儲明細表.售價, 倉儲明細表.出庫 AS 數量, 倉儲明細表.司機, 倉儲明細表.司機比例 AS 比例, 
                            倉儲明細表.售價 * 倉儲明細表.出庫 / 100 * 倉儲明細表.司機比例 AS 佣金, 倉儲明細表.已立帳, 倉儲明細表.已轉帳 AS 選擇, 倉儲明細表.資料流水號
                FROM        倉儲明細表 INNER JOIN 客戶資料表 ON 倉儲明細表.客戶編號 = 客戶資料表.編號 INNER JOIN 物料資料庫 ON 倉儲明細表.料號 = 物料資料庫.料號
                WHERE      (倉儲明細表.司機 IS NOT NULL) AND (倉儲明細表.司機 LIKE N'%" & SqlStr(司機佣金計算.司機_cb.Text) & "%') AND (倉儲明細表.狀態 LIKE '銷售出庫') AND 
                           (倉儲明細表.倉儲作業 BETWEEN '" & Format(司機佣金計算.開始日期_dtp.Value, "yyyy/MM/dd") & "' AND '" & Format(司機佣金計算.結束日期_dtp.Value, "yyyy/MM/dd") & "') AND 
                           (倉儲明細表.公司編號 LIKE '%" & 公司編號 & "%') AND (倉儲明細表.司機比例 <> 0) AND (倉儲明細表.出庫 > 0)
                ORDER BY   倉儲明細表.單據編號"
        SQL_Module.CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_銷售司機人員清單() '查詢
        SQL_Module.ConnOpen()
        SQL1 = "SELECT 司機 FROM 倉儲明細表 WHERE (司機 IS NOT NULL) GROUP BY 司機 ORDER BY 司機"
        SQL_Module.CmdSet_For_dr()
    End Sub
    Friend Sub SQL_司機佣金計算表_轉立收支單修改() 'SQL語法
        SQL_Module.ConnOpen()
        ' Sets 已立帳 on one warehouse row, PA6. This is the column the driver list reports as 已立帳.
        SQL1 = "UPDATE 倉儲明細表 SET 已立帳 = 1 WHERE 資料流水號 LIKE '" & PA6 & "'"
        SQL_Module.CmdSet_For_dr()
    End Sub
    Friend Sub SQL_應付賬款主單() '查詢
        SQL_Module.ConnOpen()
        ' One row per supplier that has purchase receipts ordered within the date range, for the
        ' payable master grid.
        SQL1 = "SELECT      倉儲明細表.供應商編號, 供應商資料表.簡稱 AS 供應商
                FROM        倉儲明細表 LEFT OUTER JOIN
                            供應商資料表 ON 倉儲明細表.供應商編號 = 供應商資料表.編號 LEFT OUTER JOIN
                            物料資料庫 ON 倉儲明細表.料號 = 物料資料庫.料號
                WHERE      (倉儲明細表.狀態 LIKE '採購入庫') AND (倉儲明細表.公司編號 LIKE '%" & 公司編號 & "%') AND 
                           (倉儲明細表.採購下單 BETWEEN '" & Format(應付賬款控制表.開始日期_dtp.Value, "yyyy/MM/dd") & "' AND '" & Format(應付賬款控制表.結束日期_dtp.Value, "yyyy/MM/dd") & "')
                GROUP BY    倉儲明細表.供應商編號, 供應商資料表.簡稱
                ORDER BY    倉儲明細表.供應商編號, 供應商資料表.簡稱"
        SQL_Module.CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_應付賬款清單一() '查詢
        SQL_Module.ConnOpen()
        ' Purchase lines of the supplier whose code is in 供應商編號_tb, with line amount 金額 × 匯率 × 入庫.
        ' The 選擇 column is read from 應收立帳, while 應付立帳 is shown separately. The slip's application
        ' date comes through 財務單號.
        SQL1 = "SELECT      倉儲明細表.單據編號, 倉儲明細表.供應商編號, 供應商資料表.簡稱 AS 供應商, 物料資料庫.料號, 物料資料庫.頁碼, 物料資料庫.品名, 倉儲明細表.金額 AS 單價, 倉儲明細表.匯率, 
                            倉儲明細表.入庫, 倉儲明細表.金額 * 倉儲明細表.匯率 * 倉儲明細表.入庫 AS 金額, 倉儲明細表.採購下單, 倉儲明細表.入庫日期, 倉儲明細表.備註, 倉儲明細表.應收立帳 AS 選擇, 
                            倉儲明細表.應付立帳, 倉儲明細表.資料流水號, 倉儲明細表.財務單號, 營運成本控制表.申請日期
                FROM        倉儲明細表 LEFT OUTER JOIN 營運成本控制表 ON 倉儲明細表.財務單號 = 營運成本控制表.支付單號 LEFT OUTER JOIN 供應商資料表 ON 倉儲明細表.供應商編號 = 供應商資料表.編號 
                            LEFT OUTER JOIN 物料資料庫 ON 倉儲明細表.料號 = 物料資料庫.料號
                WHERE      (倉儲明細表.狀態 LIKE '採購入庫') AND (倉儲明細表.公司編號 LIKE '%" & 公司編號 & "%') AND (倉儲明細表.供應商編號 LIKE '" & SqlStr(應付賬款控制表.供應商編號_tb.Text) & "') AND 
                           (倉儲明細表.採購下單 BETWEEN '" & Format(應付賬款控制表.開始日期_dtp.Value, "yyyy/MM/dd") & "' AND '" & Format(應付賬款控制表.結束日期_dtp.Value, "yyyy/MM/dd") & "') 
                ORDER BY    倉儲明細表.單據編號, 倉儲明細表.入庫日期"
        SQL_Module.CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_應付賬款清單二() '查詢
        SQL_Module.ConnOpen()
        ' Same columns as the list above, but selecting the purchase lines already linked to the
        ' finance slip number in 財務收支單號_tb, regardless of date.
        SQL1 = "SELECT      倉儲明細表.單據編號, 倉儲明細表.供應商編號, 供應商資料表.簡稱 AS 供應商, 物料資料庫.料號, 物料資料庫.頁碼, 物料資料庫.品名, 倉儲明細表.金額 AS 單價, 倉儲明細表.匯率, 
                            倉儲明細表.入庫, 倉儲明細表.金額 * 倉儲明細表.匯率 * 倉儲明細表.入庫 AS 金額, 倉儲明細表.採購下單, 倉儲明細表.入庫日期, 倉儲明細表.備註, 倉儲明細表.應收立帳 AS 選擇, 
                            倉儲明細表.應付立帳, 倉儲明細表.資料流水號, 倉儲明細表.財務單號, 營運成本控制表.申請日期
                FROM        倉儲明細表 LEFT OUTER JOIN 營運成本控制表 ON 倉儲明細表.財務單號 = 營運成本控制表.支付單號 LEFT OUTER JOIN 供應商資料表 ON 倉儲明細表.供應商編號 = 供應商資料表.編號 
                            LEFT OUTER JOIN 物料資料庫 ON 倉儲明細表.料號 = 物料資料庫.料號
                WHERE      (倉儲明細表.狀態 LIKE '採購入庫') AND (倉儲明細表.公司編號 LIKE '%" & 公司編號 & "%') AND (倉儲明細表.財務單號 LIKE '" & SqlStr(應付賬款控制表.財務收支單號_tb.Text) & "')
                ORDER BY    倉儲明細表.單據編號, 倉儲明細表.入庫日期"
        SQL_Module.CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_應付賬款清單三() '查詢
        SQL_Module.ConnOpen()
        ' Lines of one finance slip. 會計科目 is joined twice: QQ names the line's own account and WW
        ' names its 兌現科目. A line without a cash-out account keeps its row with a NULL 兌現會科.
        SQL1 = "SELECT     營運成本明細表.流水號, 營運成本明細表.項次, QQ.會計科目 AS 開票會科, 營運成本明細表.會計科目, 營運成本明細表.用途, 營運成本明細表.零用金 AS 開票, 
                           營運成本明細表.支票數 AS 收票, 營運成本明細表.金額 AS 付現, 營運成本明細表.收款 AS 收現, 營運成本明細表.備註, 營運成本明細表.備用金 AS 開票已付, 
                           營運成本明細表.支票 AS 收票託收, 營運成本明細表.支票號碼, 營運成本明細表.狀態, 營運成本明細表.到期日, 營運成本明細表.預定兌現日, 營運成本明細表.開收票日, 
                           營運成本明細表.託收已付日, WW.會計科目 AS 兌現會科, 營運成本明細表.兌現科目, 營運成本明細表.付款銀行, 營運成本明細表.開票人, 營運成本明細表.登錄人, 
                           營運成本明細表.發票人帳號, 營運成本明細表.作帳日期, 營運成本明細表.出納日期, 營運成本明細表.倉儲單號
                FROM       營運成本明細表 LEFT OUTER JOIN 會計科目 AS QQ ON 營運成本明細表.會計科目 = QQ.編號 LEFT OUTER JOIN 會計科目 AS WW ON 營運成本明細表.兌現科目 = WW.編號
                WHERE     (營運成本明細表.公司編號 LIKE '%" & 公司編號 & "%') AND  (營運成本明細表.流水號 LIKE '" & 應付賬款控制表.財務收支單號_tb.Text & "') 
                ORDER BY   營運成本明細表.項次"
        SQL_Module.CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_應收賬款主單() '查詢
        SQL_Module.ConnOpen()
        ' One row per customer with sales deliveries in the date range. The INNER JOIN leaves out
        ' deliveries whose customer code has no 客戶資料表 row.
        SQL1 = "SELECT      倉儲明細表.客戶編號, 客戶資料表.簡稱 AS 客戶
                FROM        倉儲明細表 INNER JOIN 客戶資料表 ON 倉儲明細表.客戶編號 = 客戶資料表.編號 LEFT OUTER JOIN
                            物料資料庫 ON 倉儲明細表.料號 = 物料資料庫.料號
                WHERE      (倉儲明細表.狀態 LIKE '銷售出庫') AND (倉儲明細表.公司編號 LIKE '%" & 公司編號 & "%') AND 
                           (倉儲明細表.採購下單 BETWEEN '" & Format(應收帳款控制表.開始日期_dtp.Value, "yyyy/MM/dd") & "' AND '" & Format(應收帳款控制表.結束日期_dtp.Value, "yyyy/MM/dd") & "')
                GROUP BY    倉儲明細表.客戶編號, 客戶資料表.簡稱
                ORDER BY    倉儲明細表.客戶編號, 客戶資料表.簡稱"
        SQL_Module.CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_應收賬款清單一() '查詢
        SQL_Module.ConnOpen()
        ' Sales lines of one customer, with amount 售價 × 匯率 × 出庫. This is the mirror of the payable
        ' list: 選擇 is read from 應付立帳 and 應收立帳 is shown separately.
        SQL1 = "SELECT      倉儲明細表.單據編號, 倉儲明細表.客戶編號, 客戶資料表.簡稱 AS 客戶, 物料資料庫.料號, 物料資料庫.頁碼, 物料資料庫.品名, 倉儲明細表.售價 AS 單價, 倉儲明細表.匯率, 
                            倉儲明細表.出庫, 倉儲明細表.售價 * 倉儲明細表.匯率 * 倉儲明細表.出庫 AS 金額, 倉儲明細表.採購下單, 倉儲明細表.出庫日期, 倉儲明細表.備註, 倉儲明細表.應付立帳 AS 選擇, 
                            倉儲明細表.應收立帳, 倉儲明細表.資料流水號, 倉儲明細表.財務單號, 營運成本控制表.申請日期
                FROM        倉儲明細表 LEFT OUTER JOIN 營運成本控制表 ON 倉儲明細表.財務單號 = 營運成本控制表.支付單號 LEFT OUTER JOIN 客戶資料表 ON 倉儲明細表.客戶編號 = 客戶資料表.編號 
                            LEFT OUTER JOIN 物料資料庫 ON 倉儲明細表.料號 = 物料資料庫.料號
                WHERE      (倉儲明細表.狀態 LIKE '銷售出庫') AND (倉儲明細表.公司編號 LIKE '%" & 公司編號 & "%') AND (倉儲明細表.客戶編號 LIKE '" & SqlStr(應收帳款控制表.客戶編號_tb.Text) & "') AND 
                           (倉儲明細表.採購下單 BETWEEN '" & Format(應收帳款控制表.開始日期_dtp.Value, "yyyy/MM/dd") & "' AND '" & Format(應收帳款控制表.結束日期_dtp.Value, "yyyy/MM/dd") & "') 
                ORDER BY    倉儲明細表.單據編號, 倉儲明細表.入庫日期"
        SQL_Module.CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_應收賬款清單二() '查詢
        SQL_Module.ConnOpen()
        ' Sales lines already linked to the finance slip number typed on the receivable form.
        SQL1 = "SELECT      倉儲明細表.單據編號, 倉儲明細表.客戶編號, 客戶資料表.簡稱 AS 客戶, 物料資料庫.料號, 物料資料庫.頁碼, 物料資料庫.品名, 倉儲明細表.售價 AS 單價, 倉儲明細表.匯率, 
                            倉儲明細表.出庫, 倉儲明細表.售價 * 倉儲明細表.匯率 * 倉儲明細表.出庫 AS 金額, 倉儲明細表.採購下單, 倉儲明細表.出庫日期, 倉儲明細表.備註, 倉儲明細表.應付立帳 AS 選擇, 
                            倉儲明細表.應收立帳, 倉儲明細表.資料流水號, 倉儲明細表.財務單號, 營運成本控制表.申請日期
                FROM        倉儲明細表 LEFT OUTER JOIN 營運成本控制表 ON 倉儲明細表.財務單號 = 營運成本控制表.支付單號 LEFT OUTER JOIN 客戶資料表 ON 倉儲明細表.客戶編號 = 客戶資料表.編號 
                            LEFT OUTER JOIN 物料資料庫 ON 倉儲明細表.料號 = 物料資料庫.料號
                WHERE      (倉儲明細表.狀態 LIKE '銷售出庫') AND (倉儲明細表.公司編號 LIKE '%" & 公司編號 & "%') AND (倉儲明細表.財務單號 LIKE '" & 應收帳款控制表.財務收支單號_tb.Text & "')
                ORDER BY    倉儲明細表.單據編號, 倉儲明細表.入庫日期"
        SQL_Module.CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_應收賬款清單三() '查詢
        SQL_Module.ConnOpen()
        ' Same two-alias account lookup as the payable slip lines, filtered by the receivable
        ' form's slip number.
        SQL1 = "SELECT     營運成本明細表.流水號, 營運成本明細表.項次, QQ.會計科目 AS 開票會科, 營運成本明細表.會計科目, 營運成本明細表.用途, 營運成本明細表.零用金 AS 開票, 
                           營運成本明細表.支票數 AS 收票, 營運成本明細表.金額 AS 付現, 營運成本明細表.收款 AS 收現, 營運成本明細表.備註, 營運成本明細表.備用金 AS 開票已付, 
                           營運成本明細表.支票 AS 收票託收, 營運成本明細表.支票號碼, 營運成本明細表.狀態, 營運成本明細表.到期日, 營運成本明細表.預定兌現日, 營運成本明細表.開收票日, 
                           營運成本明細表.託收已付日, WW.會計科目 AS 兌現會科, 營運成本明細表.兌現科目, 營運成本明細表.付款銀行, 營運成本明細表.開票人, 營運成本明細表.登錄人, 
                           營運成本明細表.發票人帳號, 營運成本明細表.作帳日期, 營運成本明細表.出納日期, 營運成本明細表.倉儲單號
                FROM       營運成本明細表 LEFT OUTER JOIN 會計科目 AS QQ ON 營運成本明細表.會計科目 = QQ.編號 LEFT OUTER JOIN 會計科目 AS WW ON 營運成本明細表.兌現科目 = WW.編號
                WHERE     (營運成本明細表.公司編號 LIKE '%" & 公司編號 & "%') AND  (營運成本明細表.流水號 LIKE '" & 應收帳款控制表.財務收支單號_tb.Text & "')
                ORDER BY   營運成本明細表.項次"
        SQL_Module.CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_支票收支單申請清單() 'SQL語法
        SQL_Module.ConnOpen()
        ' Cheque slips: statuses that do not contain 現, plus NULL or empty ones, which the cash
        ' lists also include. 狀態 is part of the GROUP BY, so a slip whose lines have two statuses
        ' appears once per status.
        SQL1 = "SELECT    營運成本控制表.支付單號 AS 收支單號, 營運成本控制表.申請日期, 營運成本控制表.審核日期, 營運成本控制表.申請人, 營運成本明細表.狀態
                FROM      營運成本控制表 INNER JOIN 營運成本明細表 ON 營運成本控制表.支付單號 = 營運成本明細表.流水號 
                WHERE    (營運成本明細表.狀態 NOT LIKE '%現%' OR 營運成本明細表.狀態 IS NULL OR 營運成本明細表.狀態 LIKE '') AND 
                         (營運成本控制表.公司編號 LIKE '%" & 公司編號 & "%') 
                GROUP BY  營運成本控制表.支付單號, 營運成本控制表.申請日期, 營運成本控制表.審核日期, 營運成本控制表.申請人, 營運成本明細表.狀態
                ORDER BY  營運成本控制表.申請日期 DESC"
        SQL_Module.CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_支票收支單申請費用清單() 'SQL語法
        SQL_Module.ConnOpen()
        ' All cheque fields of one slip's non-cash lines, with both account names resolved through
        ' the QQ and WW aliases.
        SQL1 = "SELECT      營運成本明細表.流水號, 營運成本明細表.項次, QQ.會計科目, 營運成本明細表.用途, 營運成本明細表.零用金 AS 開票, 
                            營運成本明細表.支票數 AS 收票, 營運成本明細表.收款 AS 現金, 營運成本明細表.金額 AS 支出, 
                            營運成本明細表.備註, 營運成本明細表.會計科目 AS 科目編號, 營運成本明細表.狀態, 營運成本明細表.倉儲單號, 
                            營運成本明細表.支票號碼, 營運成本明細表.到期日, 營運成本明細表.預定兌現日, 營運成本明細表.開收票日, 
                            營運成本明細表.託收已付日, 營運成本明細表.兌現科目, 營運成本明細表.付款銀行, 營運成本明細表.開票人, 
                            營運成本明細表.登錄人, 營運成本明細表.發票人帳號, WW.會計科目 AS 兌現會科
                FROM        營運成本明細表 LEFT OUTER JOIN
                            會計科目 AS QQ ON 營運成本明細表.會計科目 = QQ.編號 LEFT OUTER JOIN
                            會計科目 AS WW ON 營運成本明細表.兌現科目 = WW.編號
                WHERE      (營運成本明細表.狀態 NOT LIKE '%現%' OR 營運成本明細表.狀態 IS NULL OR 營運成本明細表.狀態 LIKE '') AND 
                           (營運成本明細表.流水號 LIKE '" & 支票收支單申請.收支單號_tb.Text & "')
                ORDER BY    營運成本明細表.項次"
        SQL_Module.CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_支票收支單申請複製單據新增() 'SQL語法
        SQL_Module.ConnOpen()
        ' Copies a line into a new row. Keys and texts come from PA1–PA16 and amounts from
        ' NU1–NU4. 會計 starts as '1' and the five cashier and reconciliation flags as '0'. 作帳日期 is
        ' DTP and 出納日期 is empty.
        SQL1 = "INSERT INTO 營運成本明細表 (流水號, 項次, 會計科目, 用途, 金額, 備註, 收款, 零用金, 支票數, 會計, 出納, 現金, 備用金, 公帳, 支票, 作帳日期, 出納日期, 公司編號, 狀態, 登錄人, 
                                                發票人帳號, 兌現科目, 付款銀行, 倉儲單號, 支票號碼, 開票人, 到期日, 預定兌現日, 開收票日) 
                VALUES (N'" & PA1 & "', N'" & PA2 & "', N'" & PA3 & "', N'" & PA4 & "', N'" & NU1 & "', N'" & PA5 & "', N'" & NU2 & "', N'" & NU3 & "', N'" & NU4 & "', N'1', N'0', N'0', N'0', N'0', N'0', N'" & DTP & "', N'', N'" & 公司編號 & "', N'" & PA6 & "', N'" & PA7 & "', N'" & PA8 & "', N'" & PA9 & "', N'" & PA10 & "', N'" & PA11 & "', N'" & PA12 & "', N'" & PA13 & "', N'" & PA14 & "', N'" & PA15 & "', N'" & PA16 & "')"
        SQL_Module.CmdSet_For_dr()
    End Sub
    Friend Sub SQL_支票收支單申請_營運成本控制表新增() 'SQL語法
        SQL_Module.ConnOpen()
        ' Creates the slip header with applicant, approver, accountant and cashier all set to
        ' gUserName and every date set to DTP. Because 審核人 is filled and does not start with 作廢,
        ' the slip counts as approved in the lists above as soon as it exists.
        SQL1 = "INSERT INTO 營運成本控制表 (支付單號, 申請人, 申請日期, 審核人, 審核日期, 會計, 作帳日期, 出納, 出納日期, 備註, 公司編號) 
                VALUES (N'" & PA & "', N'" & gUserName & "', N'" & DTP & "', N'" & gUserName & "', N'" & DTP & "', N'" & gUserName & "', N'" & DTP & "', N'" & gUserName & "', N'" & DTP & "', N'票據作業', N'" & 公司編號 & "')"
        SQL_Module.CmdSet_For_dr()
    End Sub
    Friend Sub SQL_票務控制表清單() 'SQL語法
        SQL_Module.ConnOpen()
        ' Cheque register. It matches: status containing the chosen text, issuing account exactly
        ' equal to the 區分 box, and cash-out account containing its box text. The date column named
        ' in 日期選項_cb falls within the range and also sets the sort order. SQL欄名 brackets that
        ' name, e.g. 到期日 becomes [到期日]. The LIKE on WW drops lines with no cash-out account.
        SQL1 = "SELECT      營運成本明細表.流水號, 營運成本明細表.項次, QQ.會計科目 AS 開票會科, 營運成本明細表.會計科目, 
                            營運成本明細表.用途, 營運成本明細表.零用金 AS 開票, 營運成本明細表.支票數 AS 收票, 營運成本明細表.備註, 
                            營運成本明細表.備用金 AS 開票已付, 營運成本明細表.支票 AS 收票託收, 營運成本明細表.支票號碼, 
                            營運成本明細表.狀態, 營運成本明細表.到期日, 營運成本明細表.預定兌現日, 營運成本明細表.開收票日, 
                            營運成本明細表.託收已付日, WW.會計科目 AS 兌現會科, 營運成本明細表.兌現科目, 營運成本明細表.付款銀行, 
                            營運成本明細表.開票人, 營運成本明細表.登錄人, 營運成本明細表.發票人帳號, 營運成本明細表.作帳日期, 
                            營運成本明細表.出納日期, 營運成本明細表.倉儲單號, MJ選擇按鈕.選擇
                FROM        營運成本明細表 LEFT OUTER JOIN
                            MJ選擇按鈕 ON 營運成本明細表.流水號 = MJ選擇按鈕.按鈕 LEFT OUTER JOIN
                            會計科目 AS QQ ON 營運成本明細表.會計科目 = QQ.編號 LEFT OUTER JOIN
                            會計科目 AS WW ON 營運成本明細表.兌現科目 = WW.編號
                WHERE     (營運成本明細表.狀態 LIKE '%" & SqlStr(票務控制表.票況_cb.Text) & "%') AND (營運成本明細表.公司編號 LIKE '%" & 公司編號 & "%') AND 
                          (QQ.會計科目 LIKE '" & SqlStr(票務控制表.區分_cb.Text) & "') AND (WW.會計科目 LIKE '%" & SqlStr(票務控制表.兌現科目_cb.Text) & "%') AND
                          (營運成本明細表." & SQL欄名(票務控制表.日期選項_cb.Text) & " BETWEEN '" & Format(票務控制表.開始日期_dtp.Value, "yyyy/MM/dd") & "' AND '" & Format(票務控制表.結束日期_dtp.Value, "yyyy/MM/dd") & "')
                ORDER BY   營運成本明細表." & SQL欄名(票務控制表.日期選項_cb.Text) & ""
        SQL_Module.CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_票務控制表會科區分() '查詢
        SQL_Module.ConnOpen()
        ' Distinct issuing-account names among non-cash lines, largest first, for the 區分 filter
        ' box.
        SQL1 = "SELECT     QQ.會計科目 AS 開票會科
                FROM       營運成本明細表 LEFT OUTER JOIN 會計科目 AS QQ ON 營運成本明細表.會計科目 = QQ.編號 LEFT OUTER JOIN 會計科目 AS WW ON 營運成本明細表.兌現科目 = WW.編號
                WHERE     (營運成本明細表.狀態 NOT LIKE '%現%') AND (營運成本明細表.公司編號 LIKE '%" & 公司編號 & "%')
                GROUP BY   QQ.會計科目 ORDER BY QQ.會計科目 DESC"
        SQL_Module.CmdSet_For_dr()
    End Sub
    Friend Sub SQL_票務控制表票況區分() '查詢
        SQL_Module.ConnOpen()
        ' Distinct statuses of non-cash lines for the 票況 filter box.
        SQL1 = "SELECT     營運成本明細表.狀態
                FROM       營運成本明細表 LEFT OUTER JOIN 會計科目 AS QQ ON 營運成本明細表.會計科目 = QQ.編號 LEFT OUTER JOIN 會計科目 AS WW ON 營運成本明細表.兌現科目 = WW.編號
                WHERE     (營運成本明細表.狀態 NOT LIKE '%現%') AND (營運成本明細表.公司編號 LIKE '%" & 公司編號 & "%')
                GROUP BY   營運成本明細表.狀態 ORDER BY 營運成本明細表.狀態"
        SQL_Module.CmdSet_For_dr()
    End Sub
    Friend Sub SQL_票務控制表兌現科目() '查詢
        SQL_Module.ConnOpen()
        ' Distinct cash-out account names of non-cash lines for the 兌現科目 filter box.
        SQL1 = "SELECT     WW.會計科目 AS 兌現會科
                FROM       營運成本明細表 LEFT OUTER JOIN 會計科目 AS QQ ON 營運成本明細表.會計科目 = QQ.編號 LEFT OUTER JOIN 會計科目 AS WW ON 營運成本明細表.兌現科目 = WW.編號
                WHERE     (營運成本明細表.狀態 NOT LIKE '%現%') AND (營運成本明細表.公司編號 LIKE '%" & 公司編號 & "%')
                GROUP BY   WW.會計科目 ORDER BY WW.會計科目"
        SQL_Module.CmdSet_For_dr()
    End Sub

    Friend Sub SQL_支票收支單_兌現科目_下拉清單三() 'SQL語法
        SQL_Module.ConnOpen()
        ' Leaf accounts (統制科目 = 0) that are active and whose codes start with D or G, offered as
        ' cash-out accounts.
        SQL1 = "SELECT 會計科目, 編號 FROM 會計科目 WHERE (編號 LIKE 'D%' OR 編號 LIKE 'G%') AND (統制科目 = 0) AND (停用 = 0) ORDER BY 編號"
        SQL_Module.CmdSet_For_dr()
    End Sub
    Friend Sub SQL_營運成本明細表_狀態更改() 'SQL語法
        SQL_Module.ConnOpen()
        ' Changes one line's status and its 支票 and 備用金 flags, and stamps 託收已付日 with DTP. Both keys
        ' are compared as N'' patterns.
        SQL1 = "UPDATE 營運成本明細表 SET 狀態 = N'" & PA3 & "', 支票 = N'" & PA4 & "', 備用金 = N'" & PA5 & "', 託收已付日 = N'" & DTP & "' 
                WHERE (流水號 LIKE N'" & PA1 & "') AND (項次 LIKE N'" & PA2 & "')"
        SQL_Module.CmdSet_For_dr()
    End Sub
    Friend Sub SQL_營運成本明細表_轉現新增() 'SQL語法
        SQL_Module.ConnOpen()
        ' Adds the companion row for a cheque that has been turned into cash, with status 轉現. 金額
        ' and 收款 are '0', 會計 and 支票 are '1', 兌現科目 is empty and 登錄人 is gUserName. 零用金 and 支票數 come
        ' from NU1 and NU2. The general line list excludes these rows by their 轉現 status.
        SQL1 = "INSERT INTO 營運成本明細表 (流水號, 項次, 會計科目, 用途, 金額, 備註, 收款, 會計, 出納, 現金, 備用金, 公帳, 支票, 作帳日期, 出納日期, 零用金, 支票數, 公司編號, 
                                            倉儲單號, 支票號碼, 狀態, 到期日, 預定兌現日, 開收票日, 託收已付日, 兌現科目, 付款銀行, 開票人, 登錄人, 發票人帳號) 
                VALUES (N'" & PA1 & "', N'" & PA2 & "', N'" & PA6 & "', N'" & PA7 & "', N'0', N'" & PA8 & "', N'0', N'1', N'0', N'0', N'0', N'0', N'1', N'" & PA9 & "', N'" & PA10 & "', N'" & NU1 & "', N'" & NU2 & "', N'" & 公司編號 & "', N'" & PA11 & "', N'" & PA12 & "', N'轉現', N'" & DTP1 & "', N'" & DTP2 & "', N'" & DTP3 & "', N'" & DTP & "', N'', N'" & PA13 & "', N'" & PA14 & "', N'" & gUserName & "', N'" & PA15 & "')"
        SQL_Module.CmdSet_For_dr()
    End Sub
    Friend Sub SQL_營運成本明細表_轉現刪除() 'SQL語法
        SQL_Module.ConnOpen()
        ' Deletes only the 轉現 row under the given slip and item. The status test keeps the
        ' original line with the same keys in place.
        SQL1 = "DELETE FROM 營運成本明細表 WHERE (流水號 LIKE N'" & PA1 & "') AND (項次 LIKE N'" & PA2 & "') AND (狀態 LIKE '轉現')"
        SQL_Module.CmdSet_For_dr()
    End Sub
    ''' <summary>
    ''' The sixteen 會計科目 pickers form one three-level drill-down in four variants. Level one groups
    ''' on the 4-character prefix, and level two groups on the 7-character prefix within the prefix
    ''' in PA. Level three lists leaf accounts under a 7-character prefix. The keyword variant
    ''' searches names containing PA. This variant is payable and excludes codes starting D or G and
    ''' 第一階 names starting 流動.
    ''' </summary>
    Friend Sub SQL_會計科目_第一階_應付_不含流動票務() 'SQL語法
        SQL_Module.ConnOpen()
        SQL1 = "SELECT 第一階, LEFT(編號, 4) AS 編號 FROM 會計科目  
                WHERE (編號 NOT LIKE 'D%') AND (編號 NOT LIKE 'G%') AND (停用 = 0) AND (第一階 NOT LIKE '流動%') GROUP BY 第一階, LEFT(編號, 4) ORDER BY 編號"
        SQL_Module.CmdSet_For_dr()
    End Sub
    Friend Sub SQL_會計科目_第二階_應付_不含流動票務() 'SQL語法
        SQL_Module.ConnOpen()
        ' Level-3 rows are excluded so only group headings appear. PA must be a 4-character code
        ' as returned by the first-level query.
        SQL1 = "SELECT LEFT(編號, 7) AS 編號, 第二階, 層級 FROM  會計科目 
                WHERE (編號 NOT LIKE 'D%') AND (編號 NOT LIKE 'G%') AND (LEFT(編號, 4) LIKE N'" & PA & "') AND (層級 NOT LIKE '3') AND (停用 = 0) AND (第一階 NOT LIKE '流動%')
                GROUP BY   LEFT(編號, 7), 第二階, 層級 ORDER BY   編號"
        SQL_Module.CmdSet_For_dr()
    End Sub
    Friend Sub SQL_會計科目_第三階_應付_不含流動票務() 'SQL語法
        SQL_Module.ConnOpen()
        ' PA must be a 7-character prefix from the second-level query. Only active leaf accounts
        ' are returned.
        SQL1 = "SELECT 會計科目, 編號 FROM 會計科目 
                WHERE (編號 NOT LIKE 'D%') AND (編號 NOT LIKE 'G%') AND (LEFT(編號, 7) LIKE N'" & PA & "') AND (停用 = 0) AND (統制科目 = 0) AND (第一階 NOT LIKE '流動%') ORDER BY 編號"
        SQL_Module.CmdSet_For_dr()
    End Sub
    Friend Sub SQL_會計科目_關鍵字_應付_不含流動票務() 'SQL語法
        SQL_Module.ConnOpen()
        SQL1 = "SELECT 會計科目, 編號 FROM 會計科目 
                WHERE (編號 NOT LIKE 'D%') AND (編號 NOT LIKE 'G%') AND (會計科目 LIKE N'%" & PA & "%') AND (停用 = 0) AND (統制科目 = 0) AND (第一階 NOT LIKE '流動%') ORDER BY 編號"
        SQL_Module.CmdSet_For_dr()
    End Sub
    ''' <summary>
    ''' Payable current variant: codes not starting with A and 第一階 starting with 流動.
    ''' </summary>
    Friend Sub SQL_會計科目_第一階_應付_只含流動票務() 'SQL語法
        SQL_Module.ConnOpen()
        SQL1 = "SELECT 第一階, LEFT(編號, 4) AS 編號 FROM 會計科目  
                WHERE (編號 NOT LIKE 'A%') AND (停用 = 0) AND (第一階 LIKE '流動%') GROUP BY 第一階, LEFT(編號, 4) ORDER BY 編號"
        SQL_Module.CmdSet_For_dr()
    End Sub
    Friend Sub SQL_會計科目_第二階_應付_只含流動票務() 'SQL語法
        SQL_Module.ConnOpen()
        SQL1 = "SELECT LEFT(編號, 7) AS 編號, 第二階, 層級 FROM  會計科目 
                WHERE (編號 NOT LIKE 'A%') AND (LEFT(編號, 4) LIKE N'" & PA & "') AND (層級 NOT LIKE '3') AND (停用 = 0) AND (第一階 LIKE '流動%')
                GROUP BY   LEFT(編號, 7), 第二階, 層級 ORDER BY   編號"
        SQL_Module.CmdSet_For_dr()
    End Sub
    Friend Sub SQL_會計科目_第三階_應付_只含流動票務() 'SQL語法
        SQL_Module.ConnOpen()
        SQL1 = "SELECT 會計科目, 編號 FROM 會計科目 
                WHERE (編號 NOT LIKE 'A%') AND (LEFT(編號, 7) LIKE N'" & PA & "') AND (停用 = 0) AND (統制科目 = 0) AND (第一階 LIKE '流動%') ORDER BY 編號"
        SQL_Module.CmdSet_For_dr()
    End Sub
    Friend Sub SQL_會計科目_關鍵字_應付_只含流動票務() 'SQL語法
        SQL_Module.ConnOpen()
        SQL1 = "SELECT 會計科目, 編號 FROM 會計科目 
                WHERE (編號 NOT LIKE 'A%') AND (會計科目 LIKE N'%" & PA & "%') AND (停用 = 0) AND (統制科目 = 0) AND (第一階 LIKE '流動%') ORDER BY 編號"
        SQL_Module.CmdSet_For_dr()
    End Sub

    ''' <summary>
    ''' Receivable variant without current items: codes starting with D or G and 第一階 not starting
    ''' with 流動.
    ''' </summary>
    Friend Sub SQL_會計科目_第一階_應收_不含流動票務() 'SQL語法
        SQL_Module.ConnOpen()
        SQL1 = "SELECT 第一階, LEFT(編號, 4) AS 編號 FROM 會計科目  
                WHERE (編號 LIKE 'D%' OR 編號 LIKE 'G%') AND (停用 = 0) AND (第一階 NOT LIKE '流動%') GROUP BY 第一階, LEFT(編號, 4) ORDER BY 編號"
        SQL_Module.CmdSet_For_dr()
    End Sub
    Friend Sub SQL_會計科目_第二階_應收_不含流動票務() 'SQL語法
        SQL_Module.ConnOpen()
        SQL1 = "SELECT LEFT(編號, 7) AS 編號, 第二階, 層級 FROM  會計科目 
                WHERE (編號 LIKE 'D%' OR 編號 LIKE 'G%') AND (LEFT(編號, 4) LIKE N'" & PA & "') AND (層級 NOT LIKE '3') AND (停用 = 0) AND (第一階 NOT LIKE '流動%')
                GROUP BY   LEFT(編號, 7), 第二階, 層級 ORDER BY   編號"
        SQL_Module.CmdSet_For_dr()
    End Sub
    Friend Sub SQL_會計科目_第三階_應收_不含流動票務() 'SQL語法
        SQL_Module.ConnOpen()
        SQL1 = "SELECT 會計科目, 編號 FROM 會計科目 
                WHERE (編號 LIKE 'D%' OR 編號 LIKE 'G%') AND (LEFT(編號, 7) LIKE N'" & PA & "') AND (停用 = 0) AND (統制科目 = 0) AND (第一階 NOT LIKE '流動%') ORDER BY 編號"
        SQL_Module.CmdSet_For_dr()
    End Sub
    Friend Sub SQL_會計科目_關鍵字_應收_不含流動票務() 'SQL語法
        SQL_Module.ConnOpen()
        SQL1 = "SELECT 會計科目, 編號 FROM 會計科目 
                WHERE (編號 LIKE 'D%' OR 編號 LIKE 'G%') AND (會計科目 LIKE N'%" & PA & "%') AND (停用 = 0) AND (統制科目 = 0) AND (第一階 NOT LIKE '流動%') ORDER BY 編號"
        SQL_Module.CmdSet_For_dr()
    End Sub
    ''' <summary>
    ''' Receivable current variant: codes starting with A and 第一階 starting with 流動.
    ''' </summary>
    Friend Sub SQL_會計科目_第一階_應收_只含流動票務() 'SQL語法
        SQL_Module.ConnOpen()
        SQL1 = "SELECT 第一階, LEFT(編號, 4) AS 編號 FROM 會計科目  
                WHERE (編號 LIKE 'A%') AND (停用 = 0) AND (第一階 LIKE '流動%') GROUP BY 第一階, LEFT(編號, 4) ORDER BY 編號"
        SQL_Module.CmdSet_For_dr()
    End Sub
    Friend Sub SQL_會計科目_第二階_應收_只含流動票務() 'SQL語法
        SQL_Module.ConnOpen()
        SQL1 = "SELECT LEFT(編號, 7) AS 編號, 第二階, 層級 FROM  會計科目 
                WHERE (編號 LIKE 'A%') AND (LEFT(編號, 4) LIKE N'" & PA & "') AND (層級 NOT LIKE '3') AND (停用 = 0) AND (第一階 LIKE '流動%')
                GROUP BY   LEFT(編號, 7), 第二階, 層級 ORDER BY   編號"
        SQL_Module.CmdSet_For_dr()
    End Sub
    Friend Sub SQL_會計科目_第三階_應收_只含流動票務() 'SQL語法
        SQL_Module.ConnOpen()
        SQL1 = "SELECT 會計科目, 編號 FROM 會計科目 
                WHERE (編號 LIKE 'A%') AND (LEFT(編號, 7) LIKE N'" & PA & "') AND (停用 = 0) AND (統制科目 = 0) AND (第一階 LIKE '流動%') ORDER BY 編號"
        SQL_Module.CmdSet_For_dr()
    End Sub
    Friend Sub SQL_會計科目_關鍵字_應收_只含流動票務() 'SQL語法
        SQL_Module.ConnOpen()
        SQL1 = "SELECT 會計科目, 編號 FROM 會計科目 
                WHERE (編號 LIKE 'A%') AND (會計科目 LIKE N'%" & PA & "%') AND (停用 = 0) AND (統制科目 = 0) AND (第一階 LIKE '流動%') ORDER BY 編號"
        SQL_Module.CmdSet_For_dr()
    End Sub
    Friend Sub SQL_應收應付單號連接暫存檔讀取() 'SQL語法
        SQL_Module.ConnOpen()
        ' Reads every slip number held in the temporary link table, unfiltered and unsorted.
        SQL1 = "SELECT 流水單號 FROM 應收應付單號連接暫存檔"
        SQL_Module.CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_財務單具申請費用清單() 'SQL語法
        SQL_Module.ConnOpen()
        ' Lines of one finance slip with no status filter. The INNER JOIN hides lines whose
        ' account code has no 會計科目 row.
        SQL1 = "SELECT      營運成本明細表.流水號, 營運成本明細表.項次, QQ.會計科目, 營運成本明細表.用途, 營運成本明細表.零用金 AS 開票, 營運成本明細表.支票數 AS 收票, 營運成本明細表.金額 AS 支出, 
                            營運成本明細表.收款 AS 現金, 營運成本明細表.備註, 營運成本明細表.會計科目 AS 科目編號, 營運成本明細表.狀態, 營運成本明細表.倉儲單號, 營運成本明細表.支票號碼, 
                            營運成本明細表.到期日, 營運成本明細表.預定兌現日, 營運成本明細表.開收票日, 營運成本明細表.託收已付日, 
                            營運成本明細表.兌現科目, 營運成本明細表.付款銀行, 營運成本明細表.開票人, 營運成本明細表.登錄人, 營運成本明細表.發票人帳號
                FROM        營運成本明細表 INNER JOIN 會計科目 AS QQ ON 營運成本明細表.會計科目 = QQ.編號
                WHERE      (營運成本明細表.流水號 LIKE '" & SqlStr(財務單具申請.收支單號_tb.Text) & "')
                ORDER BY    營運成本明細表.項次"
        SQL_Module.CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_倉儲明細表財務單號連接修改()
        SQL_Module.ConnOpen()
        ' Links one warehouse row, PA19, to finance slip PA. This 財務單號 is what the 清單二 queries and
        ' the 申請日期 joins read back.
        SQL1 = "UPDATE 倉儲明細表 SET  財務單號 = N'" & PA & "' WHERE (資料流水號 LIKE '" & PA19 & "')"
        SQL_Module.CmdSet_For_dr()
    End Sub
    Friend Sub SQL_應付賬款_倉儲明細應付立帳修改()
        SQL_Module.ConnOpen()
        ' Writes the payable flag PA7 onto warehouse row PA6.
        SQL1 = "UPDATE 倉儲明細表 SET 應付立帳 = '" & PA7 & "' WHERE 資料流水號 LIKE '" & PA6 & "'"
        SQL_Module.CmdSet_For_dr()
    End Sub
    Friend Sub SQL_應收賬款_倉儲明細應付立帳修改()
        SQL_Module.ConnOpen()
        ' Writes PA7 into 應收立帳 of warehouse row PA6, the receivable counterpart of the routine
        ' above.
        SQL1 = "UPDATE 倉儲明細表 SET 應收立帳 = '" & PA7 & "' WHERE 資料流水號 LIKE '" & PA6 & "'"
        SQL_Module.CmdSet_For_dr()
    End Sub
    Friend Sub SQL_支票收支單申請_兌現科目_下拉清單三() 'SQL語法
        SQL_Module.ConnOpen()
        ' Narrower cash-out list than the one at 605: only active leaf accounts whose codes start
        ' with D.
        SQL1 = "SELECT 會計科目, 編號 FROM 會計科目 WHERE (編號 LIKE 'D%') AND (統制科目 = 0) AND (停用 = 0) ORDER BY 編號"
        SQL_Module.CmdSet_For_dr()
    End Sub

End Module
End Namespace

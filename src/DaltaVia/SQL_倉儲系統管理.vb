Namespace DaltaVia
Module SQL_倉儲系統管理
    '------------------------------ 物料資料庫清單 ------------------------------
    Friend Sub SQL__物料資料庫清單()
        ' Shared variables carry the query between steps. SQL1 holds the base SELECT, and the
        ' branch below appends to it before CmdSet_For_DGV runs. Besides the editable fields, the
        ' column list brings back 最低庫存量 and 停用.
        SQL1 = "SELECT 料號, 頁碼, 品名, 成本, 售價, 件數, 尺寸, 材質, 圖片編碼, 備註, 最低庫存量, 停用 FROM 物料資料庫"
        ' PA1 is shared and is overwritten here. A caller that uses PA1 for SQL_物料資料庫修改 must fill
        ' it again after this list has run.
        PA1 = " ORDER BY 料號 DESC"
        ' The keyword in PA is matched anywhere in nine columns, including the numeric-looking 成本,
        ' 售價 and 件數. Every use goes through SqlStr, so a quote in the keyword, as in a'b, is sent
        ' as a''b.
        PA2 = " WHERE  料號 LIKE N'%" & SqlStr(PA) & "%' OR 頁碼 LIKE N'%" & SqlStr(PA) & "%' OR 品名 LIKE N'%" & SqlStr(PA) & "%' OR 
                           成本 LIKE N'%" & SqlStr(PA) & "%' OR 售價 LIKE N'%" & SqlStr(PA) & "%' OR 件數 LIKE N'%" & SqlStr(PA) & "%' OR 
                           尺寸 LIKE N'%" & SqlStr(PA) & "%' OR 材質 LIKE N'%" & SqlStr(PA) & "%' OR 備註 LIKE N'%" & SqlStr(PA) & "%'"
        ' Page search looks for PA anywhere in 頁碼 and in no other column.
        PA3 = " WHERE  頁碼 LIKE N'%" & PA & "%'"

        ConnOpen()
        ' NU1 and NU2 work as a mode switch. With NU1 = -1 and NU2 = 0, an empty PA lists every
        ' item and a filled one runs the keyword search. With NU1 = 0 and NU2 = -1 and a filled
        ' PA, the page search runs. Any other combination, such as an empty PA with NU1 = 0,
        ' leaves SQL1 as the bare SELECT with no filter or sort.
        If PA = "" And NU1 = -1 And NU2 = 0 Then
            SQL1 = SQL1 & PA1
        ElseIf PA <> "" And NU1 = -1 And NU2 = 0 Then
            SQL1 = SQL1 & PA2 & PA1
        ElseIf PA <> "" And NU1 = 0 And NU2 = -1 Then
            SQL1 = SQL1 & PA3 & PA1
        End If
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_未配置圖片的物料清單()
        ConnOpen()
        ' The LEFT JOIN with IS NULL keeps only items whose 料號 has no 物料圖庫 row with the same 圖片編碼.
        ' Picture rows are keyed by 料號, as SQL_物料圖庫_圖片新增時圖片編號註冊 sets up.
        SQL1 = "SELECT   物料資料庫.料號 FROM 物料資料庫 LEFT OUTER JOIN  物料圖庫 ON 物料資料庫.料號 = 物料圖庫.圖片編碼 WHERE (物料圖庫.圖片編碼 IS NULL) ORDER BY 物料資料庫.料號 DESC"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_物料圖庫_圖片顯示()
        ConnOpen()
        ' The pattern has no wildcards, so 圖片編碼 has to equal PA for its 圖片 to come back through
        ' the reader.
        SQL1 = "SELECT 圖片 FROM 物料圖庫 WHERE 圖片編碼 LIKE '" & PA & "'"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_物料圖庫_圖片下載()
        ConnOpen()
        ' This query is the same lookup as above, but it takes the code from 圖片編碼_tb and loads the
        ' result into a grid instead of a reader.
        SQL1 = "SELECT 圖片 FROM 物料圖庫 WHERE 圖片編碼 LIKE N'" & SqlStr(物料資料庫.圖片編碼_tb.Text) & "'"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_物料圖庫_圖片刪除()
        ConnOpen()
        ' This removes only the 物料圖庫 row. The item's 圖片編碼 is cleared separately by
        ' SQL_物料圖庫_圖片刪除後圖片編號取消.
        SQL1 = "DELETE FROM 物料圖庫 WHERE (圖片編碼 = '" & PA & "')"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_物料圖庫_圖片刪除後圖片編號取消()
        ConnOpen()
        ' The row is found by comparing 料號 with the text of 圖片編碼_tb. That works because
        ' registration stores 料號 as the 圖片編碼.
        SQL1 = "UPDATE 物料資料庫 SET  圖片編碼 = N'' WHERE (料號 = '" & SqlStr(物料資料庫.圖片編碼_tb.Text) & "')"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_物料圖庫_圖片新增時圖片編號註冊()
        ConnOpen()
        ' Both the value and the WHERE use 圖片用料號_tb, so after this step the item's 圖片編碼 equals its
        ' own 料號.
        SQL1 = "UPDATE 物料資料庫 SET  圖片編碼 = N'" & SqlStr(物料資料庫.圖片用料號_tb.Text) & "' WHERE (料號 = '" & SqlStr(物料資料庫.圖片用料號_tb.Text) & "')"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_物料圖庫_圖片新增()
        ConnOpen()
        ' OPENROWSET BULK with SINGLE_BLOB reads the whole file as one BULKCOLUMN value, and the
        ' database server reads the path, not the client. The path is FTP物理位置, then AA(1), a
        ' backslash and only the file name of 檔案名稱_tb, so C:\tmp\a.jpg contributes a.jpg. The file
        ' must already be at that location when the statement runs.
        SQL1 = "INSERT INTO 物料圖庫 (圖片編碼, 圖片) SELECT '" & SqlStr(物料資料庫.圖片用料號_tb.Text) & "', BULKCOLUMN FROM OPENROWSET ( BULK '" _
                & FTP物理位置 & AA(1) & "\" & SqlStr(IO.Path.GetFileName(物料資料庫.檔案名稱_tb.Text)) & "', SINGLE_BLOB) AS EMPLOYEEPICTURE"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_物料圖庫_圖片修改()
        ConnOpen()
        ' The same server-side file read replaces 圖片 in the 物料圖庫 row whose 圖片編碼 matches 圖片編碼_tb.
        ' No row changes if none matches.
        SQL1 = "UPDATE 物料圖庫 SET 圖片 = BULKCOLUMN FROM OPENROWSET (BULK '" & FTP物理位置 & AA(1) & "\" & SqlStr(IO.Path.GetFileName(物料資料庫.檔案名稱_tb.Text)) &
                "', SINGLE_BLOB) AS EMPLOYEEPICTURE 
                WHERE (圖片編碼 = '" & SqlStr(物料資料庫.圖片編碼_tb.Text) & "')"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_物料圖庫流水號最後一筆()
        ConnOpen()
        ' This returns the highest 料號 in the column's descending sort order, or no row when the
        ' table is empty.
        SQL1 = "SELECT TOP (1) 料號 FROM 物料資料庫 ORDER BY 料號 DESC"
        CmdSet_For_dr()
    End Sub

    '------------------------------ 物料資料庫 ------------------------------
    Friend Sub SQL_物料資料庫新增()
        ConnOpen()
        ' Eleven columns are written, and 最低庫存量 is not among them. The NumericUpDown values and
        ' the Checked state (True or False) are joined in as text inside N'...' literals, and the
        ' text fields go through SqlStr.
        SQL1 = "INSERT INTO 物料資料庫 (料號, 頁碼, 品名, 成本, 售價, 件數, 尺寸, 材質, 圖片編碼, 備註, 停用) 
                VALUES (N'" & SqlStr(物料資料庫.料號_tb.Text) & "',N'" & SqlStr(物料資料庫.頁碼_tb.Text) & "',N'" & SqlStr(物料資料庫.品名_tb.Text) &
                "',N'" & 物料資料庫.成本_nud.Value & "',N'" & 物料資料庫.售價_nud.Value & "',N'" & 物料資料庫.件數_nud.Value &
                "',N'" & SqlStr(物料資料庫.尺寸_tb.Text) & "',N'" & SqlStr(物料資料庫.材質_tb.Text) & "',N'" & SqlStr(物料資料庫.圖片編碼_tb.Text) &
                "',N'" & SqlStr(物料資料庫.備註_tb.Text) & "',N'" & 物料資料庫.停用料號_ch.Checked & "')"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_物料資料庫修改()
        ConnOpen()
        ' Every value comes from shared variables that the caller must set first. PA1 to PA6 fill
        ' the text columns, NU1 to NU4 the numbers, 布林1 停用, and PA7 picks the row by 料號, which
        ' itself is never changed. SQL__物料資料庫清單 overwrites PA1 to PA3, so those must be filled
        ' after any list refresh.
        SQL1 = "UPDATE 物料資料庫 SET  頁碼 = N'" & SqlStr(PA1) & "',品名 = N'" & SqlStr(PA2) &
                "',成本 = N'" & NU1 & "',售價 = N'" & NU2 &
                "',件數 = N'" & NU3 & "',尺寸 = N'" & SqlStr(PA3) &
                "',材質 = N'" & SqlStr(PA4) & "',圖片編碼 = N'" & SqlStr(PA5) &
                "',備註 = N'" & SqlStr(PA6) & "',停用 = N'" & 布林1 &
                "' , 最低庫存量 = N'" & NU4 & "'
                WHERE (料號 = '" & SqlStr(PA7) & "')"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_物料資料庫刪除()
        ConnOpen()
        ' Only the row whose 料號 equals PA is deleted. Its 物料圖庫 picture is left as it is.
        SQL1 = "DELETE FROM 物料資料庫 WHERE (料號 = '" & PA & "')"
        CmdSet_For_dr()
    End Sub

    '------------------------------ 倉儲作業驗收 ------------------------------
    Friend Sub SQL_倉儲入庫驗收清單()
        ConnOpen()
        ' A purchase line waits for receipt while 狀態 is 採購入庫 and 入庫日期 is empty. 入庫 >= 0 leaves out
        ' return lines, which carry a negative 入庫. 選擇 is NULL for lines without a MJ選擇按鈕 row, and
        ' 公司編號 is matched as a substring.
        SQL1 = "SELECT      倉儲明細表.資料流水號, 倉儲明細表.單據編號, 倉儲明細表.料號, 物料資料庫.品名, 物料資料庫.尺寸, 物料資料庫.材質, 倉儲明細表.入庫 AS 準備入庫數量, 倉儲明細表.備註, 
                            倉儲明細表.採購下單, 倉儲明細表.入庫日期, MJ選擇按鈕.選擇, 倉儲明細表.狀態
                FROM        倉儲明細表 LEFT OUTER JOIN MJ選擇按鈕 ON 倉儲明細表.資料流水號 = MJ選擇按鈕.按鈕 LEFT OUTER JOIN 物料資料庫 ON 倉儲明細表.料號 = 物料資料庫.料號
                WHERE      (倉儲明細表.狀態 LIKE '採購入庫') AND (倉儲明細表.入庫日期 LIKE '')  AND (倉儲明細表.公司編號 LIKE '%" & 公司編號 & "%') AND (倉儲明細表.入庫 >= 0)
                ORDER BY   倉儲明細表.單據編號"
        CmdSet_For_DGV()
    End Sub

    '------------------------------ 倉儲分區控制表 ------------------------------
    Friend Sub SQL_倉儲分區控制表清單()
        ConnOpen()
        ' Rows are ordered by 倉級 first and then by 倉名編號 within each level.
        SQL1 = "SELECT 倉級, 倉名編號, 倉名 FROM 倉儲分區控制表 ORDER BY 倉級, 倉名編號"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_倉儲分區控制表流水號最後一筆()
        ConnOpen()
        ' The highest 倉名編號 is taken across all levels, not within one 倉級.
        SQL1 = "SELECT TOP(1) 倉名編號 FROM 倉儲分區控制表 ORDER BY 倉名編號 DESC"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_倉儲分區控制表_倉名編號_資料重複驗證()
        ConnOpen()
        ' A row comes back only when 倉級, 倉名編號 and 倉名 all equal the form's values, so any returned
        ' row means that exact combination already exists.
        SQL1 = "SELECT 倉名編號 FROM 倉儲分區控制表 
                WHERE 倉級 = N'" & SqlStr(倉儲分區控制表.倉級_cb.Text) & "' AND 倉名編號 = N'" & SqlStr(倉儲分區控制表.倉明編號_tb.Text) & "' AND 倉名 = N'" & SqlStr(倉儲分區控制表.倉名_tb.Text) & "'"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_倉儲分區控制表新增()
        ConnOpen()
        ' The three form fields are inserted as they are. Any duplicate check has to happen before
        ' this call.
        SQL1 = "INSERT INTO 倉儲分區控制表 (倉級, 倉名編號, 倉名) 
                VALUES (N'" & SqlStr(倉儲分區控制表.倉級_cb.Text) & "',N'" & SqlStr(倉儲分區控制表.倉明編號_tb.Text) & "',N'" & SqlStr(倉儲分區控制表.倉名_tb.Text) & "')"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_倉儲分區控制表修改()
        ConnOpen()
        ' Only 倉名 changes. The row is chosen by 倉級 and 倉名編號 through LIKE with no wildcards.
        SQL1 = "UPDATE 倉儲分區控制表 SET 倉名 = N'" & 倉儲分區控制表.倉名_tb.Text & "' 
                WHERE (倉級 LIKE N'" & 倉儲分區控制表.倉級_cb.Text & "' AND 倉名編號 LIKE N'" & 倉儲分區控制表.倉明編號_tb.Text & "')"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_倉儲分區控制表刪除()
        ConnOpen()
        ' All three fields must still equal the stored row. If 倉名 was edited in the form first,
        ' nothing is deleted.
        SQL1 = "DELETE FROM 倉儲分區控制表 
                WHERE 倉級 = N'" & SqlStr(倉儲分區控制表.倉級_cb.Text) & "' AND 倉名編號 = N'" & SqlStr(倉儲分區控制表.倉明編號_tb.Text) & "' AND 倉名 = N'" & SqlStr(倉儲分區控制表.倉名_tb.Text) & "'"
        CmdSet_For_dr()
    End Sub

    '------------------------------ 倉儲庫存清單 ------------------------------
    Friend Sub SQL_倉儲庫存清單一()
        ConnOpen()
        ' Main rows are posted lines, meaning 倉儲作業 is not empty. QQ sums 出庫 and WW sums 入庫 of
        ' unposted lines for each 供應商編號 and 料號. The WHERE then drops joined rows with no posted
        ' line, and HAVING keeps only stock above zero. For example, 10 in at 150 and 30 in at 160
        ' give a 加權成本 of 6300 / 40 = 157.5. With 15 out, 庫存 is 25 and 庫存成本 is 3937.5.
        SQL1 = "SELECT      供應商資料表.簡稱 AS 供應商, 倉儲明細表.供應商編號, 倉儲明細表.料號, 物料資料庫.品名, 物料資料庫.尺寸, 物料資料庫.材質, 
                            SUM(倉儲明細表.金額 * 倉儲明細表.匯率 * 倉儲明細表.入庫) / SUM(倉儲明細表.入庫) AS 加權成本_台幣, 
                            SUM(倉儲明細表.入庫) - SUM(倉儲明細表.出庫) AS 庫存, 
                           (SUM(倉儲明細表.入庫) - SUM(倉儲明細表.出庫)) * (SUM(倉儲明細表.金額 * 倉儲明細表.匯率 * 倉儲明細表.入庫) / SUM(倉儲明細表.入庫)) AS 庫存成本_台幣, 
                            WW.未入庫, WW.未入庫 * (SUM(倉儲明細表.金額 * 倉儲明細表.匯率 * 倉儲明細表.入庫) / SUM(倉儲明細表.入庫)) AS 在途成本_台幣, 
                            QQ.未出庫, QQ.未出庫 * (SUM(倉儲明細表.金額 * 倉儲明細表.匯率 * 倉儲明細表.入庫) / SUM(倉儲明細表.入庫))  AS 備貨成本_台幣, QQ.未出庫 AS 可領用
                 FROM       倉儲明細表 LEFT OUTER JOIN 物料資料庫 ON 倉儲明細表.料號 = 物料資料庫.料號 LEFT OUTER JOIN 供應商資料表 ON 倉儲明細表.供應商編號 = 
                            供應商資料表.編號 FULL OUTER JOIN
                                (SELECT     供應商編號, 料號, SUM(出庫) AS 未出庫 FROM       倉儲明細表 AS 倉儲明細表_2
                                 WHERE     (倉儲作業 LIKE '') AND (狀態 LIKE '%出庫') AND (公司編號 LIKE '%" & 公司編號 & "%')
                                 GROUP BY   供應商編號, 料號) AS QQ ON 倉儲明細表.供應商編號 = QQ.供應商編號 AND 
                            倉儲明細表.料號 = QQ.料號 FULL OUTER JOIN
                                (SELECT     供應商編號, 料號, SUM(入庫) AS 未入庫 FROM      倉儲明細表 AS 倉儲明細表_1
                                  WHERE    (倉儲作業 LIKE '') AND (狀態 LIKE '%入庫') AND (公司編號 LIKE '%" & 公司編號 & "%')
                                  GROUP BY  供應商編號, 料號) AS WW ON 倉儲明細表.供應商編號 = WW.供應商編號 AND 
                            倉儲明細表.料號 = WW.料號
                 WHERE     (倉儲明細表.倉儲作業 NOT LIKE '') AND (倉儲明細表.公司編號 LIKE '%" & 公司編號 & "%') AND (倉儲明細表.倉名編號 LIKE '%" & SqlStr(倉儲庫存清單.倉庫編號_tb.Text) & "%')
                 GROUP BY   供應商資料表.簡稱, 倉儲明細表.供應商編號, 倉儲明細表.料號, 物料資料庫.品名, 物料資料庫.尺寸, 物料資料庫.材質, WW.未入庫, QQ.未出庫 
                 HAVING    (SUM(倉儲明細表.入庫) - SUM(倉儲明細表.出庫) > 0)
                 ORDER BY   供應商資料表.簡稱, 倉儲明細表.料號"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_倉儲庫存清單二()
        ConnOpen()
        ' This lists one supplier's lines for one item, with both codes matched exactly. Lines
        ' whose 狀態 starts with 組裝 are left out, and a line needs at least one of its two dates
        ' filled to appear.
        SQL1 = "SELECT      倉儲明細表.資料流水號, 倉儲明細表.單據編號, 倉儲明細表.入庫, 倉儲明細表.出庫, 倉儲明細表.狀態, 倉儲明細表.採購下單, 倉儲明細表.入庫日期, 倉儲明細表.出庫日期, 
                            倉儲明細表.備註, 倉儲明細表.倉儲作業, MJ選擇按鈕.選擇
                FROM        倉儲明細表 LEFT OUTER JOIN MJ選擇按鈕 ON 倉儲明細表.資料流水號 = MJ選擇按鈕.按鈕
                WHERE      (供應商編號 LIKE N'" & SqlStr(倉儲庫存清單.供應商編號_tb.Text) & "') AND (料號 LIKE N'" & SqlStr(倉儲庫存清單.料號_tb.Text) & "') AND (公司編號 LIKE '%" & 公司編號 & "%')  AND 
                           (倉儲明細表.狀態 NOT LIKE '組裝%') AND (倉儲明細表.入庫日期 NOT LIKE '' OR 倉儲明細表.出庫日期 NOT LIKE '')
                ORDER BY    倉儲明細表.出庫日期, 倉儲明細表.入庫日期"
        CmdSet_For_DGV()
    End Sub

    '------------------------------ 倉儲控制表 ------------------------------
    Friend Sub SQL_倉儲控制表清單一()
        ConnOpen()
        ' The 物料資料庫 FULL OUTER JOIN with WHERE 停用 = 0 lists every active item, even one with no
        ' posted stock, whose UURR columns are NULL. There is no HAVING, so zero or negative stock
        ' also shows. NULLIF turns a zero SUM(入庫) into NULL, so an item with only 出庫 posted gets a
        ' NULL 加權成本 instead of a division error.
        SQL1 = "SELECT  UURR.供應商, UURR.供應商編號, 物料資料庫.料號, 物料資料庫.品名, 物料資料庫.尺寸, 物料資料庫.材質, UURR.加權成本_台幣, UURR.庫存, UURR.庫存成本_台幣, UURR.未入庫, 
                        UURR.在途成本_台幣, UURR.未出庫, UURR.備貨成本_台幣, UURR.可領用, 物料資料庫.最低庫存量
                FROM    物料資料庫 FULL OUTER JOIN
                            (SELECT      供應商資料表.簡稱 AS 供應商, 倉儲明細表.供應商編號, 倉儲明細表.料號, 物料資料庫_1.品名, 物料資料庫_1.尺寸, 物料資料庫_1.材質, 
                                         SUM(倉儲明細表.金額 * 倉儲明細表.匯率 * 倉儲明細表.入庫) / NULLIF(SUM(倉儲明細表.入庫), 0) AS 加權成本_台幣, SUM(倉儲明細表.入庫) - SUM(倉儲明細表.出庫) AS 庫存, 
                                         (SUM(倉儲明細表.入庫) - SUM(倉儲明細表.出庫)) * (SUM(倉儲明細表.金額 * 倉儲明細表.匯率 * 倉儲明細表.入庫) / NULLIF(SUM(倉儲明細表.入庫), 0)) AS 庫存成本_台幣, WW.未入庫, 
                                          WW.未入庫 * (SUM(倉儲明細表.金額 * 倉儲明細表.匯率 * 倉儲明細表.入庫) / NULLIF(SUM(倉儲明細表.入庫), 0)) AS 在途成本_台幣, QQ.未出庫, 
                                          QQ.未出庫 * (SUM(倉儲明細表.金額 * 倉儲明細表.匯率 * 倉儲明細表.入庫) / NULLIF(SUM(倉儲明細表.入庫), 0)) AS 備貨成本_台幣, QQ.未出庫 AS 可領用, 物料資料庫_1.最低庫存量
                              FROM        倉儲明細表 LEFT OUTER JOIN 物料資料庫 AS 物料資料庫_1 ON 倉儲明細表.料號 = 物料資料庫_1.料號 LEFT OUTER JOIN 供應商資料表 ON 倉儲明細表.供應商編號 = 
                                          供應商資料表.編號 FULL OUTER JOIN
                                              (SELECT      供應商編號, 料號, SUM(出庫) AS 未出庫
                                               FROM        倉儲明細表 AS 倉儲明細表_2
                                               WHERE      (倉儲作業 LIKE '') AND (狀態 LIKE '%出庫') AND (公司編號 LIKE '%" & 公司編號 & "%')
                                               GROUP BY    供應商編號, 料號) AS QQ ON 倉儲明細表.供應商編號 = QQ.供應商編號 AND 
                                          倉儲明細表.料號 = QQ.料號 FULL OUTER JOIN
                                              (SELECT      供應商編號, 料號, SUM(入庫) AS 未入庫
                                               FROM        倉儲明細表 AS 倉儲明細表_1
                                               WHERE      (倉儲作業 LIKE '') AND (狀態 LIKE '%入庫') AND (公司編號 LIKE '%" & 公司編號 & "%')
                                               GROUP BY    供應商編號, 料號) AS WW ON 倉儲明細表.供應商編號 = WW.供應商編號 AND 
                                          倉儲明細表.料號 = WW.料號
                              WHERE      (倉儲明細表.倉儲作業 NOT LIKE '') AND (倉儲明細表.公司編號 LIKE '%" & 公司編號 & "%') AND (倉儲明細表.倉名編號 LIKE '%" & 倉儲控制表.倉庫編號_tb.Text & "%')
                              GROUP BY    供應商資料表.簡稱, 倉儲明細表.供應商編號, 倉儲明細表.料號, 物料資料庫_1.品名, 物料資料庫_1.尺寸, 物料資料庫_1.材質, WW.未入庫, QQ.未出庫, 
                                          物料資料庫_1.最低庫存量) AS UURR ON 
                          物料資料庫.料號 = UURR.料號
                WHERE    (物料資料庫.停用 = 0)
                ORDER BY  UURR.供應商 DESC, 物料資料庫.料號"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_倉儲控制表清單二()
        ConnOpen()
        ' This uses the same sums as SQL_倉儲庫存清單一 plus 最低庫存量. The warehouse filter comes from
        ' 倉儲控制表, and only groups with stock above zero are returned.
        SQL1 = "SELECT  供應商資料表.簡稱 AS 供應商, 倉儲明細表.供應商編號, 倉儲明細表.料號, 物料資料庫.品名, 物料資料庫.尺寸, 物料資料庫.材質, 
                        SUM(倉儲明細表.金額 * 倉儲明細表.匯率 * 倉儲明細表.入庫) / SUM(倉儲明細表.入庫) AS 加權成本_台幣, SUM(倉儲明細表.入庫) - SUM(倉儲明細表.出庫) AS 庫存, 
                       (SUM(倉儲明細表.入庫) - SUM(倉儲明細表.出庫)) * (SUM(倉儲明細表.金額 * 倉儲明細表.匯率 * 倉儲明細表.入庫) / SUM(倉儲明細表.入庫)) AS 庫存成本_台幣, 
                        WW.未入庫, WW.未入庫 * (SUM(倉儲明細表.金額 * 倉儲明細表.匯率 * 倉儲明細表.入庫) / SUM(倉儲明細表.入庫)) AS 在途成本_台幣, QQ.未出庫, 
                        QQ.未出庫 * (SUM(倉儲明細表.金額 * 倉儲明細表.匯率 * 倉儲明細表.入庫) / SUM(倉儲明細表.入庫))  AS 備貨成本_台幣, QQ.未出庫 AS 可領用, 物料資料庫.最低庫存量
             FROM       倉儲明細表 LEFT OUTER JOIN 物料資料庫 ON 倉儲明細表.料號 = 物料資料庫.料號 LEFT OUTER JOIN 供應商資料表 ON 倉儲明細表.供應商編號 = 供應商資料表.編號 FULL OUTER JOIN
                            (SELECT     供應商編號, 料號, SUM(出庫) AS 未出庫
                             FROM       倉儲明細表 AS 倉儲明細表_2
                             WHERE     (倉儲作業 LIKE '') AND (狀態 LIKE '%出庫') AND (公司編號 LIKE '%" & 公司編號 & "%')
                             GROUP BY   供應商編號, 料號) AS QQ ON 倉儲明細表.供應商編號 = QQ.供應商編號 AND 
                        倉儲明細表.料號 = QQ.料號 FULL OUTER JOIN
                            (SELECT     供應商編號, 料號, SUM(入庫) AS 未入庫
                             FROM      倉儲明細表 AS 倉儲明細表_1
                             WHERE    (倉儲作業 LIKE '') AND (狀態 LIKE '%入庫') AND (公司編號 LIKE '%" & 公司編號 & "%')
                             GROUP BY  供應商編號, 料號) AS WW ON 倉儲明細表.供應商編號 = WW.供應商編號 AND 
                        倉儲明細表.料號 = WW.料號
             WHERE     (倉儲明細表.倉儲作業 NOT LIKE '') AND (倉儲明細表.公司編號 LIKE '%" & 公司編號 & "%') AND (倉儲明細表.倉名編號 LIKE '%" & 倉儲控制表.倉庫編號_tb.Text & "%')
             GROUP BY   供應商資料表.簡稱, 倉儲明細表.供應商編號, 倉儲明細表.料號, 物料資料庫.品名, 物料資料庫.尺寸, 物料資料庫.材質, WW.未入庫, QQ.未出庫, 物料資料庫.最低庫存量
             HAVING    (SUM(倉儲明細表.入庫) - SUM(倉儲明細表.出庫) > 0)
             ORDER BY   供應商資料表.簡稱, 倉儲明細表.料號"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_倉儲控制表_明細表()
        ConnOpen()
        ' Every line for the supplier and item in TextBox10 and TextBox11 is listed, whatever its
        ' dates or 狀態, with the highest 資料流水號 first.
        SQL1 = "SELECT    資料流水號, 單據編號, 入庫, 出庫, 狀態, 採購下單, 入庫日期, 出庫日期, 備註, 倉儲作業
                FROM      倉儲明細表
                WHERE    (供應商編號 LIKE N'" & SqlStr(倉儲控制表.TextBox10.Text) & "') AND (料號 LIKE N'" & SqlStr(倉儲控制表.TextBox11.Text) & "') AND (公司編號 LIKE '%" & 公司編號 & "%')
                ORDER BY  資料流水號 DESC"
        CmdSet_For_DGV()
    End Sub

    '------------------------------ 盤盈盤損系統 ------------------------------
    Friend Sub SQL_倉名下拉清單含NA()
        ConnOpen()
        ' Every 倉名 in the table comes back through a reader in 倉名編號 order.
        SQL1 = "SELECT 倉名 FROM 倉儲分區控制表 ORDER BY 倉名編號"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_盤盈盤損控制表清單()
        ConnOpen()
        ' The shape matches SQL_倉儲控制表清單一. Here 加權成本_台幣 shows the item's 成本 from 物料資料庫 rather than
        ' the computed average. 盤盈數量 and 盤損數量 both load as the current 庫存, and 狀態 loads with 品名.
        SQL1 = "SELECT   UURR.供應商, UURR.供應商編號, 物料資料庫.料號, 物料資料庫.品名, 物料資料庫.尺寸, 物料資料庫.材質, 物料資料庫.成本 AS 加權成本_台幣, UURR.庫存 AS 盤盈數量, 
                         UURR.庫存 AS 盤損數量, UURR.庫存, 物料資料庫.品名 AS 狀態, 物料資料庫.頁碼
                 FROM    物料資料庫 FULL OUTER JOIN
                             (SELECT      供應商資料表.簡稱 AS 供應商, 倉儲明細表.供應商編號, 倉儲明細表.料號, 物料資料庫_1.品名, 物料資料庫_1.尺寸, 物料資料庫_1.材質, 
                                          SUM(倉儲明細表.金額 * 倉儲明細表.匯率 * 倉儲明細表.入庫) / NULLIF(SUM(倉儲明細表.入庫), 0) AS 加權成本_台幣, SUM(倉儲明細表.入庫) - SUM(倉儲明細表.出庫) AS 庫存, 
                                          (SUM(倉儲明細表.入庫) - SUM(倉儲明細表.出庫)) * (SUM(倉儲明細表.金額 * 倉儲明細表.匯率 * 倉儲明細表.入庫) / NULLIF(SUM(倉儲明細表.入庫), 0)) AS 庫存成本_台幣, WW.未入庫, 
                                           WW.未入庫 * (SUM(倉儲明細表.金額 * 倉儲明細表.匯率 * 倉儲明細表.入庫) / NULLIF(SUM(倉儲明細表.入庫), 0)) AS 在途成本_台幣, QQ.未出庫, 
                                           QQ.未出庫 * (SUM(倉儲明細表.金額 * 倉儲明細表.匯率 * 倉儲明細表.入庫) / NULLIF(SUM(倉儲明細表.入庫), 0)) AS 備貨成本_台幣, QQ.未出庫 AS 可領用, 物料資料庫_1.最低庫存量
                               FROM        倉儲明細表 LEFT OUTER JOIN 物料資料庫 AS 物料資料庫_1 ON 倉儲明細表.料號 = 物料資料庫_1.料號 LEFT OUTER JOIN
                                           供應商資料表 ON 倉儲明細表.供應商編號 = 供應商資料表.編號 FULL OUTER JOIN
                                               (SELECT      供應商編號, 料號, SUM(出庫) AS 未出庫
                                                FROM        倉儲明細表 AS 倉儲明細表_2
                                                WHERE      (倉儲作業 LIKE '') AND (狀態 LIKE '%出庫') AND (公司編號 LIKE '%" & 公司編號 & "%')
                                                GROUP BY    供應商編號, 料號) AS QQ ON 倉儲明細表.供應商編號 = QQ.供應商編號 AND 
                                           倉儲明細表.料號 = QQ.料號 FULL OUTER JOIN
                                               (SELECT      供應商編號, 料號, SUM(入庫) AS 未入庫
                                                FROM        倉儲明細表 AS 倉儲明細表_1
                                                WHERE      (倉儲作業 LIKE '') AND (狀態 LIKE '%入庫') AND (公司編號 LIKE '%" & 公司編號 & "%')
                                                GROUP BY    供應商編號, 料號) AS WW ON 倉儲明細表.供應商編號 = WW.供應商編號 AND 
                                           倉儲明細表.料號 = WW.料號
                               WHERE      (倉儲明細表.倉儲作業 NOT LIKE '') AND (倉儲明細表.公司編號 LIKE '%" & 公司編號 & "%') AND (倉儲明細表.倉名編號 LIKE '%" & 盤盈盤損控制表.倉庫編號_tb.Text & "%')
                               GROUP BY    供應商資料表.簡稱, 倉儲明細表.供應商編號, 倉儲明細表.料號, 物料資料庫_1.品名, 物料資料庫_1.尺寸, 物料資料庫_1.材質, WW.未入庫, QQ.未出庫, 
                                           物料資料庫_1.最低庫存量) AS UURR ON 物料資料庫.料號 = UURR.料號
                 WHERE    (物料資料庫.停用 = 0)
                 ORDER BY  UURR.供應商 DESC, 物料資料庫.料號"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_盤盈盤損確認清單()
        ConnOpen()
        ' A stock-count line is pending while 狀態 starts with 盤 and both dates are empty. 訂單明細表 is
        ' matched on 單據編號 (its 出貨單號), 料號 and 訂單流水號 together. 採購下單 is shown as 客戶下單.
        SQL1 = "SELECT      倉儲明細表.資料流水號, 倉儲明細表.單據編號, 倉儲明細表.料號, 物料資料庫.品名, 物料資料庫.尺寸, 
                            物料資料庫.材質, 倉儲明細表.出庫 AS 盤損出庫數量, 倉儲明細表.入庫 AS 盤盈入庫數量, 倉儲明細表.採購下單 AS 客戶下單, 
                            倉儲明細表.出庫日期, MJ選擇按鈕.選擇, 倉儲明細表.狀態, 倉儲分區控制表.倉名, 倉儲明細表.訂單流水號, 
                            訂單控制表.出貨備齊, 訂單明細表.資料流水號 AS 訂單明細流水
                FROM        倉儲明細表 LEFT OUTER JOIN
                            訂單明細表 ON 倉儲明細表.單據編號 = 訂單明細表.出貨單號 AND 
                            倉儲明細表.料號 = 訂單明細表.料號 AND 
                            倉儲明細表.訂單流水號 = 訂單明細表.訂單流水號 LEFT OUTER JOIN
                            訂單控制表 ON 倉儲明細表.訂單流水號 = 訂單控制表.訂單流水號 LEFT OUTER JOIN
                            倉儲分區控制表 ON 倉儲明細表.倉名編號 = 倉儲分區控制表.倉名編號 LEFT OUTER JOIN
                            MJ選擇按鈕 ON 倉儲明細表.資料流水號 = MJ選擇按鈕.按鈕 LEFT OUTER JOIN
                            物料資料庫 ON 倉儲明細表.料號 = 物料資料庫.料號
                WHERE      (倉儲明細表.狀態 LIKE '盤%') AND (倉儲明細表.出庫日期 LIKE '') AND (倉儲明細表.入庫日期 LIKE '') AND 
                           (倉儲明細表.公司編號 LIKE '%" & 公司編號 & "%')
                ORDER BY    倉儲明細表.單據編號"
        CmdSet_For_DGV()
    End Sub
    Friend Sub SQL_盤盈盤損確認_盤損出庫修改()
        ConnOpen()
        ' Filling 倉儲作業 moves the line out of the unposted QQ sums and into the posted totals used
        ' by the stock queries. The 狀態 condition makes the update touch only a 盤損出庫 line with
        ' 資料流水號 PA.
        SQL1 = "UPDATE 倉儲明細表 SET 出庫日期 = N'" & DTP & "', 倉儲作業 = N'" & DTP & "' WHERE (資料流水號 LIKE N'" & PA & "')  AND (狀態 LIKE '盤損出庫')"
        CmdSet_For_dr()
    End Sub
    Friend Sub SQL_盤盈盤損確認_盤盈入庫修改()
        ConnOpen()
        ' This mirrors the loss update: it sets 入庫日期 and 倉儲作業 to DTP, but only on a 盤盈入庫 line, so
        ' the quantity moves from the WW sums into posted stock.
        SQL1 = "UPDATE 倉儲明細表 SET 入庫日期 = N'" & DTP & "', 倉儲作業 = N'" & DTP & "' WHERE (資料流水號 LIKE N'" & PA & "')  AND (狀態 LIKE '盤盈入庫')"
        CmdSet_For_dr()
    End Sub
End Module
End Namespace

' Builds SQL text over 供應商資料表, 倉儲明細表, 物料資料庫 and related tables, taking values straight from open
' forms and shared variables. Each Sub writes its statement into the shared SQL1. It then ends
' with CmdSet_For_DGV for multi-row listings or CmdSet_For_dr for single lookups and writes, and
' most call ConnOpen first. PA, PA1, PA2, KKKJJ, KKKJJ2 and NU1 are shared, and some hold
' different meanings in different Subs, so a caller must set them right before the call that reads
' them. The return queries select rows with 入庫 < 0, and the purchase-order queries select rows
' with 入庫 >= 0.
Namespace DaltaVia
Module SQL_採購系統管理

    ''' <summary>
    ''' Doubles each single quote so the text fits inside a quoted SQL literal, so O'Neil becomes
    ''' O''Neil. A Nothing input gives an empty string, so callers can pass unset text without
    ''' checking for null.
    ''' </summary>
    Friend Function SqlStr(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function

#Region "供應商資料管理"
    ''' <summary>
    ''' 供應商資料管理清單
    ''' </summary>
    Friend Sub SQL__供應商資料管理清單()
        ' Because of the INNER JOIN, a supplier whose 付款方式 has no matching MJ付款方式.編號 never appears
        ' in this list, even when no search text is given.
        SQL1 = "SELECT  供應商資料表.編號, 供應商資料表.名稱, 供應商資料表.簡稱, 供應商資料表.負責人, 供應商資料表.負責人電話, 
                            供應商資料表.公司電話1, 供應商資料表.公司電話2, 供應商資料表.傳真1, 供應商資料表.傳真2, 供應商資料表.地址1, 
                            供應商資料表.郵遞區號1, 供應商資料表.地址2, 供應商資料表.郵遞區號2, 供應商資料表.聯絡人1, 
                            供應商資料表.聯絡人電話1, 供應商資料表.聯絡人1MAIL, 供應商資料表.聯1LINE_唯信, 供應商資料表.聯絡人2, 
                            供應商資料表.聯絡人電話2, 供應商資料表.聯絡人2MAIL, 供應商資料表.聯2LINE_唯信, 供應商資料表.聯絡人3, 
                            供應商資料表.聯絡人手機3, 供應商資料表.聯絡人3MAIL, 供應商資料表.聯3LINE_唯信, 供應商資料表.統一編號, 
                            MJ付款方式.付款方式, 供應商資料表.請款日, 供應商資料表.票據日, 供應商資料表.折扣, 供應商資料表.稅率, 
                            供應商資料表.幣別, 供應商資料表.備註, 供應商資料表.外貿對象 AS 外貿, 供應商資料表.停用
                    FROM    供應商資料表 INNER JOIN
                            MJ付款方式 ON 供應商資料表.付款方式 = MJ付款方式.編號"
        ' PA1 is overwritten here with an ORDER BY fragment, so any later builder that reads PA1
        ' for another purpose needs it assigned again.
        PA1 = " ORDER BY   供應商資料表.編號 DESC"
        ' PA is the search text, and every listed column, including the joined payment name, gets
        ' a contains test joined by OR. With PA = 台北, a row stays if any one of those columns
        ' holds 台北.
        PA2 = "  WHERE   供應商資料表.編號 LIKE N'%" & SqlStr(PA) & "%' OR 供應商資料表.名稱 LIKE N'%" & SqlStr(PA) & "%' OR 供應商資料表.簡稱 LIKE N'%" & SqlStr(PA) & "%' OR 
                            供應商資料表.負責人 LIKE N'%" & SqlStr(PA) & "%' OR 供應商資料表.負責人電話 LIKE N'%" & SqlStr(PA) & "%' OR 供應商資料表.公司電話1 LIKE N'%" & SqlStr(PA) & "%' OR 
                            供應商資料表.公司電話2 LIKE N'%" & SqlStr(PA) & "%' OR 供應商資料表.傳真1 LIKE N'%" & SqlStr(PA) & "%' OR 供應商資料表.傳真2 LIKE N'%" & SqlStr(PA) & "%' OR 
                            供應商資料表.地址1 LIKE N'%" & SqlStr(PA) & "%' OR 供應商資料表.郵遞區號1 LIKE N'%" & SqlStr(PA) & "%' OR 供應商資料表.地址2 LIKE N'%" & SqlStr(PA) & "%' OR 
                            供應商資料表.郵遞區號2 LIKE N'%" & SqlStr(PA) & "%' OR 供應商資料表.聯絡人1 LIKE N'%" & SqlStr(PA) & "%' OR 供應商資料表.聯絡人電話1 LIKE N'%" & SqlStr(PA) & "%' OR 
                            供應商資料表.聯絡人1MAIL LIKE N'%" & SqlStr(PA) & "%' OR 供應商資料表.聯1LINE_唯信 LIKE N'%" & SqlStr(PA) & "%' OR 供應商資料表.聯絡人2 LIKE N'%" & SqlStr(PA) & "%' OR 
                            供應商資料表.聯絡人電話2 LIKE N'%" & SqlStr(PA) & "%' OR 供應商資料表.聯絡人2MAIL LIKE N'%" & SqlStr(PA) & "%' OR 供應商資料表.聯2LINE_唯信 LIKE N'%" & SqlStr(PA) & "%' OR 
                            供應商資料表.聯絡人3 LIKE N'%" & SqlStr(PA) & "%' OR 供應商資料表.聯絡人手機3 LIKE N'%" & SqlStr(PA) & "%' OR 供應商資料表.聯絡人3MAIL LIKE N'%" & SqlStr(PA) & "%' OR 
                            供應商資料表.聯3LINE_唯信 LIKE N'%" & SqlStr(PA) & "%' OR 供應商資料表.統一編號 LIKE N'%" & SqlStr(PA) & "%' OR MJ付款方式.付款方式 LIKE N'%" & SqlStr(PA) & "%' OR 
                            供應商資料表.備註 LIKE N'%" & SqlStr(PA) & "%'"

        Call ConnOpen()
        ' VB treats Nothing as equal to "", so an empty or unset PA skips the WHERE and lists
        ' every joined supplier with the highest 編號 first.
        If PA = "" Then
            SQL1 = SQL1 & PA1
        Else
            SQL1 = SQL1 & PA2 & PA1
        End If
        Call CmdSet_For_DGV()
    End Sub

    ''' <summary>
    ''' 取得前一次的供應商資料流水號
    ''' </summary>
    Friend Sub SQL_供應商資料表流水號最後一筆()
        Call ConnOpen()
        ' Returns the row with the largest 編號, from which the caller can derive the next number.
        ' An empty table returns no row. If 編號 is text, the order goes by characters, so S9 sorts
        ' above S10.
        SQL1 = "SELECT TOP (1) 編號 FROM 供應商資料表 ORDER BY 編號 DESC"
        Call CmdSet_For_dr()
    End Sub

    ''' <summary>
    ''' 供應商資料表新增
    ''' </summary>
    Friend Sub SQL_供應商資料表新增()
        Call ConnOpen()
        ' The column list and the VALUES list must stay in the same order. NumericUpDown values
        ' and CheckBox states are concatenated directly, and a Checked state becomes the text True
        ' or False. TextBox27 feeds 付款方式, which the list query joins to MJ付款方式.編號. It must
        ' therefore hold that code, or the new supplier drops out of the list.
        SQL1 = "INSERT INTO 供應商資料表 (編號, 名稱, 簡稱, 負責人, 負責人電話, 公司電話1, 公司電話2, 傳真1, 傳真2, 地址1, 郵遞區號1, 地址2, 
                            郵遞區號2, 聯絡人1, 聯絡人電話1, 聯絡人1MAIL, 聯1LINE_唯信, 聯絡人2, 聯絡人電話2, 聯絡人2MAIL, 聯2LINE_唯信, 
                            聯絡人3, 聯絡人手機3, 聯絡人3MAIL, 聯3LINE_唯信, 統一編號, 付款方式, 請款日, 票據日, 折扣, 稅率, 幣別, 備註, 
                            外貿對象, 停用) 
                 VALUES (N'" & SqlStr(供應商資料管理.編號_tb.Text) & "',N'" & SqlStr(供應商資料管理.公司_tb.Text) & "',N'" & SqlStr(供應商資料管理.簡稱_tb.Text) & "',N'" & SqlStr(供應商資料管理.負責人_tb.Text) & "',N'" & SqlStr(供應商資料管理.負責人電話_tb.Text) & "',N'" & SqlStr(供應商資料管理.公司電話1_tb.Text) & "',N'" & SqlStr(供應商資料管理.公司電話2_tb.Text) & "',N'" & SqlStr(供應商資料管理.傳真1_tb.Text) & "',N'" & SqlStr(供應商資料管理.傳真2_tb.Text) & "',N'" & SqlStr(供應商資料管理.地址1_tb.Text) & "',N'" & SqlStr(供應商資料管理.郵號1_tb.Text) & "',N'" & SqlStr(供應商資料管理.地址2_tb.Text) & "',N'" & SqlStr(供應商資料管理.郵號2_tb.Text) & "',N'" & SqlStr(供應商資料管理.聯絡人1_tb.Text) & "',N'" & SqlStr(供應商資料管理.聯1電話_tb.Text) & "',N'" & SqlStr(供應商資料管理.聯1MAIL_tb.Text) & "',N'" & SqlStr(供應商資料管理.聯1LINE_tb.Text) & "',N'" & SqlStr(供應商資料管理.聯絡人2_tb.Text) & "',N'" & SqlStr(供應商資料管理.聯2電話_tb.Text) & "',N'" & SqlStr(供應商資料管理.聯2MAIL_tb.Text) & "',N'" & SqlStr(供應商資料管理.聯2LINE_tb.Text) & "',N'" & SqlStr(供應商資料管理.聯絡人3_tb.Text) & "',N'" & SqlStr(供應商資料管理.聯3電話_tb.Text) & "',N'" & SqlStr(供應商資料管理.聯3MAIL_tb.Text) & "',N'" & SqlStr(供應商資料管理.聯3LINE_tb.Text) & "',N'" & SqlStr(供應商資料管理.統編_tb.Text) & "',N'" & SqlStr(供應商資料管理.TextBox27.Text) & "',N'" & 供應商資料管理.請款日_nud.Value & "',N'" & 供應商資料管理.票據日_nud.Value & "',N'" & 供應商資料管理.折扣_nud.Value & "',N'" & 供應商資料管理.稅率_nud.Value & "',N'" & SqlStr(供應商資料管理.幣別_cb.Text) & "',N'" & SqlStr(供應商資料管理.備註_tb.Text) & "',N'" & 供應商資料管理.外貿_ch.Checked & "',N'" & 供應商資料管理.停用_ch.Checked & "')"

        Call CmdSet_For_dr()
    End Sub

    ''' <summary>
    ''' 供應商資料表修改
    ''' </summary>
    Friend Sub SQL_供應商資料表修改()
        Call ConnOpen
        ' 編號 is not in the SET list, so an update never renumbers a supplier. The WHERE adds no %,
        ' so a plain number is matched exactly.
        SQL1 = "UPDATE 供應商資料表 SET  名稱 = N'" & SqlStr(供應商資料管理.公司_tb.Text) & "',簡稱 = N'" & SqlStr(供應商資料管理.簡稱_tb.Text) & "',負責人 = N'" & SqlStr(供應商資料管理.負責人_tb.Text) & "',負責人電話 = N'" & SqlStr(供應商資料管理.負責人電話_tb.Text) & "',公司電話1 = N'" & SqlStr(供應商資料管理.公司電話1_tb.Text) & "',公司電話2 = N'" & SqlStr(供應商資料管理.公司電話2_tb.Text) & "',傳真1 = N'" & SqlStr(供應商資料管理.傳真1_tb.Text) & "',傳真2 = N'" & SqlStr(供應商資料管理.傳真2_tb.Text) & "',地址1 = N'" & SqlStr(供應商資料管理.地址1_tb.Text) & "',郵遞區號1 = N'" & SqlStr(供應商資料管理.郵號1_tb.Text) & "',地址2 = N'" & SqlStr(供應商資料管理.地址2_tb.Text) & "',郵遞區號2 = N'" & SqlStr(供應商資料管理.郵號2_tb.Text) & "',聯絡人1 = N'" & SqlStr(供應商資料管理.聯絡人1_tb.Text) & "',聯絡人電話1 = N'" & SqlStr(供應商資料管理.聯1電話_tb.Text) & "',聯絡人1MAIL = N'" & SqlStr(供應商資料管理.聯1MAIL_tb.Text) & "',聯1LINE_唯信 = N'" & SqlStr(供應商資料管理.聯1LINE_tb.Text) & "',聯絡人2 = N'" & SqlStr(供應商資料管理.聯絡人2_tb.Text) & "',聯絡人電話2 = N'" & SqlStr(供應商資料管理.聯2電話_tb.Text) & "',聯絡人2MAIL = N'" & SqlStr(供應商資料管理.聯2MAIL_tb.Text) & "',聯2LINE_唯信 = N'" & SqlStr(供應商資料管理.聯2LINE_tb.Text) & "',聯絡人3 = N'" & SqlStr(供應商資料管理.聯絡人3_tb.Text) & "',聯絡人手機3 = N'" & SqlStr(供應商資料管理.聯3電話_tb.Text) & "',聯絡人3MAIL = N'" & SqlStr(供應商資料管理.聯3MAIL_tb.Text) & "',聯3LINE_唯信 = N'" & SqlStr(供應商資料管理.聯3LINE_tb.Text) & "',統一編號 = N'" & SqlStr(供應商資料管理.統編_tb.Text) & "',付款方式 = N'" & SqlStr(供應商資料管理.TextBox27.Text) & "',請款日 = N'" & 供應商資料管理.請款日_nud.Value & "',票據日 = N'" & 供應商資料管理.票據日_nud.Value & "',折扣 = N'" & 供應商資料管理.折扣_nud.Value & "',稅率 = N'" & 供應商資料管理.稅率_nud.Value & "',幣別 = N'" & SqlStr(供應商資料管理.幣別_cb.Text) & "',備註 = N'" & SqlStr(供應商資料管理.備註_tb.Text) & "',外貿對象 = N'" & 供應商資料管理.外貿_ch.Checked & "',停用 = N'" & 供應商資料管理.停用_ch.Checked & "'
                  WHERE (編號 LIKE '" & SqlStr(供應商資料管理.編號_tb.Text) & "')"
        Call CmdSet_For_dr()
    End Sub

    ''' <summary>
    ''' 供應商資料表刪除
    ''' </summary>
    Friend Sub SQL_供應商資料表刪除()
        Call ConnOpen
        ' Deletes by the 編號 on the form; a number with no match affects no rows.
        SQL1 = "DELETE FROM 供應商資料表 WHERE (編號 = '" & SqlStr(供應商資料管理.編號_tb.Text) & "')"
        Call CmdSet_For_dr()
    End Sub

#End Region

#Region "採購控制表"
    ''' <summary>
    ''' 採購控制表清單
    ''' </summary>
    Friend Sub SQL_採購控制表清單()
        Call ConnOpen()
        ' Each 倉儲明細表 row gets derived columns. For example, 金額 10, 匯率 30, 入庫 5 and 售價 400 give
        ' 單位成本 300, 採購成本 1500, 銷售金額 2000 and 利潤 500. The LEFT JOINs keep rows whose supplier, part
        ' or customer is missing and show NULL names. BETWEEN includes both picker dates. 公司編號 is
        ' a substring match, so an empty value admits every non-null company code.
        SQL1 = "SELECT      倉儲明細表.單據編號, 倉儲明細表.客戶編號, 供應商資料表.簡稱 AS 廠商, 倉儲明細表.供應商編號, 客戶資料表.簡稱 AS 客戶, 倉儲明細表.料號, 物料資料庫.品名, 物料資料庫.尺寸, 
                            物料資料庫.材質, 倉儲明細表.售價 AS 銷售單價, 倉儲明細表.金額 * 倉儲明細表.匯率 AS 單位成本, 倉儲明細表.入庫 AS 採購數量, 倉儲明細表.售價 * 倉儲明細表.入庫 AS 銷售金額, 
                            倉儲明細表.金額 * 倉儲明細表.匯率 * 倉儲明細表.入庫 AS 採購成本, 倉儲明細表.售價 * 倉儲明細表.入庫 - 倉儲明細表.金額 * 倉儲明細表.匯率 * 倉儲明細表.入庫 AS 利潤,
                            倉儲明細表.採購下單, 倉儲明細表.入庫日期, 倉儲明細表.交期 AS 廠商交期, 倉儲明細表.備註, 倉儲明細表.狀態
                 FROM       倉儲明細表 LEFT OUTER JOIN 供應商資料表 ON 倉儲明細表.供應商編號 = 供應商資料表.編號 LEFT OUTER JOIN 物料資料庫 ON 倉儲明細表.料號 = 物料資料庫.料號 LEFT OUTER JOIN
                            客戶資料表 ON 倉儲明細表.客戶編號 = 客戶資料表.編號
                 WHERE     (倉儲明細表.狀態 LIKE '採購入庫')  AND (倉儲明細表.公司編號 LIKE '%" & 公司編號 & "%') AND 
                           (倉儲明細表.採購下單 BETWEEN '" & Format(採購控制表.開始日期_dtp.Value, "yyyy/MM/dd") & "' AND '" & Format(採購控制表.結束日期_dtp.Value, "yyyy/MM/dd") & "')
                 ORDER BY   倉儲明細表.單據編號 DESC"
        Call CmdSet_For_DGV()
    End Sub

    ''' <summary>
    ''' 採購控制表彙總
    ''' </summary>
    Friend Sub SQL_採購控制表彙總()
        Call ConnOpen()
        ' Applies the same filters as the list, so each total equals the sum of that supplier's
        ' 採購成本 column there. Rows without a supplier fall under a NULL 廠商, and suppliers that
        ' share one 簡稱 are summed together.
        SQL1 = "SELECT    供應商資料表.簡稱 AS 廠商, SUM(倉儲明細表.金額 * 倉儲明細表.匯率 * 倉儲明細表.入庫) AS 採購成本
                FROM      倉儲明細表 LEFT OUTER JOIN 供應商資料表 ON 倉儲明細表.供應商編號 = 供應商資料表.編號
                WHERE    (倉儲明細表.狀態 LIKE '採購入庫')  AND (倉儲明細表.公司編號 LIKE '%" & 公司編號 & "%') AND 
                         (倉儲明細表.採購下單 BETWEEN '" & Format(採購控制表.開始日期_dtp.Value, "yyyy/MM/dd") & "' AND '" & Format(採購控制表.結束日期_dtp.Value, "yyyy/MM/dd") & "')
                GROUP BY  供應商資料表.簡稱
                ORDER BY  廠商"
        Call CmdSet_For_DGV()
    End Sub

#End Region

#Region "採購單申請"
    ''' <summary>
    ''' 採購單申請_物料清單
    ''' </summary>
    Friend Sub SQL_採購單申請_物料清單()
        Call ConnOpen()
        ' Keeps enabled parts only, counting a NULL 停用 as enabled, whose 頁碼 contains the page
        ' text. A hit on any one keyword column keeps the row. An empty keyword becomes %%, which
        ' keeps any row where at least one of those columns is non-null.
        SQL1 = "SELECT 料號, 頁碼, 品名, 成本, 售價, 件數, 尺寸, 材質, 圖片編碼, 備註, 停用 FROM 物料資料庫
                WHERE  (頁碼 LIKE N'%" & SqlStr(採購單申請.頁碼_cb.Text) & "%') AND (停用 = 0 OR 停用 IS NULL) AND (料號 LIKE N'%" & SqlStr(採購單申請.物料關鍵字_tb.Text) & "%' OR 
                        品名 LIKE N'%" & SqlStr(採購單申請.物料關鍵字_tb.Text) & "%' OR 成本 LIKE N'%" & SqlStr(採購單申請.物料關鍵字_tb.Text) & "%' OR 售價 LIKE N'%" & SqlStr(採購單申請.物料關鍵字_tb.Text) & "%' OR 
                        件數 LIKE N'%" & SqlStr(採購單申請.物料關鍵字_tb.Text) & "%' OR 尺寸 LIKE N'%" & SqlStr(採購單申請.物料關鍵字_tb.Text) & "%' OR 材質 LIKE N'%" & SqlStr(採購單申請.物料關鍵字_tb.Text) & "%' OR 
                        備註 LIKE N'%" & SqlStr(採購單申請.物料關鍵字_tb.Text) & "%') 
                ORDER BY 料號 DESC"

        Call CmdSet_For_DGV()
    End Sub

    ''' <summary>
    ''' 採購單申請_單號彙總
    ''' </summary>
    Friend Sub SQL_採購單申請_單號彙總()
        Call ConnOpen()
        ' Checked selects orders whose lines still have an empty 入庫日期, and unchecked selects
        ' filled ones; a NULL 入庫日期 matches neither filter. The two branches cover both Boolean
        ' values, so KKKJJ is always set.
        If 採購單申請.未完全入庫的單據_rb.Checked = True Then
            KKKJJ = "(倉儲明細表.入庫日期 LIKE N'')"
        ElseIf 採購單申請.未完全入庫的單據_rb.Checked = False Then
            KKKJJ = "(倉儲明細表.入庫日期 NOT LIKE N'')"
        End If
        ' Grouping on the header columns yields one row per order only when all of its lines share
        ' 採購下單, supplier and 交期. A line with a different 交期 adds a second row for the same 單據編號.
        SQL1 = "SELECT      倉儲明細表.單據編號, 倉儲明細表.採購下單, 倉儲明細表.供應商編號, 供應商資料表.簡稱, 倉儲明細表.交期
                FROM        倉儲明細表 INNER JOIN
                            供應商資料表 ON 倉儲明細表.供應商編號 = 供應商資料表.編號
                WHERE      " & KKKJJ & " AND (倉儲明細表.狀態 LIKE '採購入庫') AND (倉儲明細表.公司編號 LIKE '%" & 公司編號 & "%') AND (倉儲明細表.入庫 >= 0)
                GROUP BY   倉儲明細表.單據編號, 倉儲明細表.採購下單, 倉儲明細表.供應商編號, 供應商資料表.簡稱, 倉儲明細表.交期
                ORDER BY   倉儲明細表.單據編號 DESC"

        Call CmdSet_For_DGV()
    End Sub

    ''' <summary>
    ''' 採購單申請明細
    ''' </summary>
    Friend Sub SQL_採購單申請明細()
        ' 資料流水號 comes back twice, once as the key and once as 項次. When no 按鈕 matches, the LEFT
        ' JOIN leaves 選擇 as NULL. For example, 金額 2, 匯率 30 and 入庫 10 give 台幣單價 60 and 進貨成本_台幣 600.
        SQL1 = "SELECT      倉儲明細表.資料流水號, 倉儲明細表.資料流水號 AS 項次, 倉儲明細表.料號, 物料資料庫.品名, 物料資料庫.尺寸, 物料資料庫.材質, 倉儲明細表.入庫 AS 數量, 
                            倉儲明細表.金額 AS 單價, 倉儲明細表.匯率, 倉儲明細表.金額 * 倉儲明細表.匯率 AS 台幣單價, 倉儲明細表.金額 * 倉儲明細表.匯率 * 倉儲明細表.入庫 AS 進貨成本_台幣, 
                            倉儲明細表.備註, 倉儲明細表.入庫日期, 倉儲明細表.供應商編號, 倉儲明細表.客戶編號, 倉儲明細表.售價, 倉儲明細表.公司編號, MJ選擇按鈕.選擇
                FROM        倉儲明細表 LEFT OUTER JOIN
                            MJ選擇按鈕 ON 倉儲明細表.資料流水號 = MJ選擇按鈕.按鈕 LEFT OUTER JOIN
                            物料資料庫 ON 倉儲明細表.料號 = 物料資料庫.料號
                WHERE      (倉儲明細表.單據編號 LIKE N'" & SqlStr(採購單申請.單據編號_tb.Text) & "') AND (倉儲明細表.公司編號 LIKE '%" & 公司編號 & "%') AND (倉儲明細表.入庫 >= 0)
                ORDER BY   倉儲明細表.料號"

        Call CmdSet_For_DGV()
    End Sub

    ''' <summary>
    ''' 採購單申請_供應商資料表讀取
    ''' </summary>
    Friend Sub SQL_採購單申請_供應商資料表讀取()
        ' Because of the INNER JOIN, a supplier whose 付款方式 has no MJ付款方式 row also returns nothing.
        Call ConnOpen()

        ' The 編號 must match exactly; any rows returned come sorted by 名稱. Disabled suppliers
        ' are excluded, and a NULL 停用 counts as active.
        SQL1 = "SELECT      供應商資料表.名稱, 供應商資料表.公司電話1, 供應商資料表.公司電話2, 供應商資料表.傳真1, 供應商資料表.地址1, 供應商資料表.郵遞區號1, 供應商資料表.地址2, 供應商資料表.郵遞區號2, 
                            供應商資料表.統一編號, MJ付款方式.付款方式
                FROM        供應商資料表 INNER JOIN MJ付款方式 ON 供應商資料表.付款方式 = MJ付款方式.編號
                WHERE      (供應商資料表.編號 = N'" & SqlStr(採購單申請.供應商編號_cb.Text) & "') AND (供應商資料表.停用 = 0 OR 供應商資料表.停用 IS NULL)
                ORDER BY    名稱"
        Call CmdSet_For_dr()
    End Sub

    ''' <summary>
    ''' 採購單申請_倉儲明細表匯率修改
    ''' </summary>
    Friend Sub SQL_採購單申請_倉儲明細表匯率修改()
        Call ConnOpen()
        ' PA1 must hold the line's 資料流水號. SQL__供應商資料管理清單 overwrites PA1 with an ORDER BY, so
        ' assign PA1 immediately before this call.
        SQL1 = "UPDATE 倉儲明細表 SET 匯率 = N'" & NU1 & "' WHERE (資料流水號 LIKE '" & SqlStr(PA1) & "')"
        Call CmdSet_For_dr()
    End Sub

#End Region

#Region "採購退貨單申請"

    ''' <summary>
    ''' 採購退貨申請_單號彙總
    ''' </summary>
    Friend Sub SQL_採購退貨申請_單號彙總()
        Call ConnOpen()
        ' Lists orders that have a non-empty 入庫日期, with no filter on the sign of 入庫, unlike the
        ' purchase-order summary.
        SQL1 = "SELECT      倉儲明細表.單據編號, 倉儲明細表.採購下單, 倉儲明細表.供應商編號, 供應商資料表.簡稱, 倉儲明細表.交期
                FROM        倉儲明細表 INNER JOIN
                            供應商資料表 ON 倉儲明細表.供應商編號 = 供應商資料表.編號
                WHERE      (倉儲明細表.入庫日期 NOT LIKE N'') AND (倉儲明細表.狀態 LIKE '採購入庫') AND (倉儲明細表.公司編號 LIKE '%" & 公司編號 & "%')
                GROUP BY    倉儲明細表.單據編號, 倉儲明細表.採購下單, 倉儲明細表.供應商編號, 供應商資料表.簡稱, 倉儲明細表.交期
                ORDER BY    倉儲明細表.單據編號 DESC"

        Call CmdSet_For_DGV()
    End Sub

    ''' <summary>
    ''' 採購退貨申請明細
    ''' </summary>
    Friend Sub SQL_採購退貨申請明細()
        ' Matches SQL_採購單申請明細 except that it has no 入庫 >= 0 test, so negative-quantity lines of
        ' the document are listed too.
        SQL1 = "SELECT      倉儲明細表.資料流水號, 倉儲明細表.資料流水號 AS 項次, 倉儲明細表.料號, 物料資料庫.品名, 物料資料庫.尺寸, 物料資料庫.材質, 倉儲明細表.入庫 AS 數量, 
                            倉儲明細表.金額 AS 單價, 倉儲明細表.匯率, 倉儲明細表.金額 * 倉儲明細表.匯率 AS 台幣單價, 倉儲明細表.金額 * 倉儲明細表.匯率 * 倉儲明細表.入庫 AS 進貨成本_台幣, 
                            倉儲明細表.備註, 倉儲明細表.入庫日期, 倉儲明細表.供應商編號, 倉儲明細表.客戶編號, 倉儲明細表.售價, 倉儲明細表.公司編號, MJ選擇按鈕.選擇
                FROM        倉儲明細表 LEFT OUTER JOIN
                            MJ選擇按鈕 ON 倉儲明細表.資料流水號 = MJ選擇按鈕.按鈕 LEFT OUTER JOIN
                            物料資料庫 ON 倉儲明細表.料號 = 物料資料庫.料號
                WHERE      (倉儲明細表.單據編號 LIKE N'" & SqlStr(採購退貨申請.單據編號_tb.Text) & "') AND (倉儲明細表.公司編號 LIKE '%" & 公司編號 & "%')
                ORDER BY   倉儲明細表.料號"

        Call CmdSet_For_DGV()
    End Sub

    ''' <summary>
    ''' 採購退貨申請_供應商資料表讀取
    ''' </summary>
    Friend Sub SQL_採購退貨申請_供應商資料表讀取()
        Call ConnOpen()

        SQL1 = "SELECT      供應商資料表.名稱, 供應商資料表.公司電話1, 供應商資料表.公司電話2, 供應商資料表.傳真1, 供應商資料表.地址1, 供應商資料表.郵遞區號1, 供應商資料表.地址2, 供應商資料表.郵遞區號2, 
                            供應商資料表.統一編號, MJ付款方式.付款方式
                FROM        供應商資料表 INNER JOIN MJ付款方式 ON 供應商資料表.付款方式 = MJ付款方式.編號
                WHERE      (供應商資料表.編號 = N'" & SqlStr(採購退貨申請.供應商編號_cb.Text) & "') AND (供應商資料表.停用 = 0 OR 供應商資料表.停用 IS NULL)
                ORDER BY    名稱"
        Call CmdSet_For_dr()
    End Sub

    ''' <summary>
    ''' 採購退貨申請清單
    ''' </summary>
    Friend Sub SQL_採購退貨申請清單()
        ' The warehouse text is a substring match on 倉名編號, so an empty box covers every non-null
        ' code.
        Call ConnOpen()
        ' KKKJJ is reused here as the ORDER BY tail, appended after HAVING.
        If 採購退貨申請.依供應商排序_ch.Checked = True Then
            KKKJJ = "ORDER BY   供應商資料表.簡稱, 倉儲明細表.料號"
        Else
            KKKJJ = "ORDER BY   倉儲明細表.料號, 供應商資料表.簡稱"
        End If

        ' These four branches cover every combination of keyword and page. When both are given
        ' a row must match both. 品名 matches the keyword
        ' anywhere, while 頁碼 must start with the page text.
        If 採購退貨申請.物料關鍵字_tb.Text = "" And 採購退貨申請.頁碼_cb.Text = "" Then
            ' Each non-empty fragment starts with AND because KKKJJ2 is spliced in after the
            ' warehouse condition.
            KKKJJ2 = ""
        ElseIf 採購退貨申請.物料關鍵字_tb.Text <> "" And 採購退貨申請.頁碼_cb.Text = "" Then
            KKKJJ2 = " AND (物料資料庫.品名 LIKE '%" & SqlStr(採購退貨申請.物料關鍵字_tb.Text) & "%') "
        ElseIf 採購退貨申請.物料關鍵字_tb.Text = "" And 採購退貨申請.頁碼_cb.Text <> "" Then
            KKKJJ2 = " AND (物料資料庫.頁碼 LIKE '" & SqlStr(採購退貨申請.頁碼_cb.Text) & "%') "
        ElseIf 採購退貨申請.物料關鍵字_tb.Text <> "" And 採購退貨申請.頁碼_cb.Text <> "" Then
            KKKJJ2 = " AND (物料資料庫.品名 LIKE '%" & SqlStr(採購退貨申請.物料關鍵字_tb.Text) & "%' AND 物料資料庫.頁碼 LIKE '" & SqlStr(採購退貨申請.頁碼_cb.Text) & "%') "
        End If

        ' Main rows have a non-empty 倉儲作業 and are grouped by supplier and part. Weighted cost: 10
        ' units at 金額 2, 匯率 30 plus 5 at 金額 3, 匯率 30 give (600 + 450) / 15 = 70. With 4 issued, 庫存
        ' is 11 and 庫存成本_台幣 770. WW sums 入庫, and QQ sums 出庫 where 狀態 ends in 出庫, over lines with
        ' an empty 倉儲作業. Where none exist these are NULL, and so are their costs. The WHERE drops
        ' rows that come only from WW or QQ, and HAVING keeps positive stock.
        SQL1 = "SELECT      供應商資料表.簡稱 AS 供應商, 倉儲明細表.供應商編號, 倉儲明細表.料號, 物料資料庫.品名, 物料資料庫.尺寸, 物料資料庫.材質, 
                            SUM(倉儲明細表.金額 * 倉儲明細表.匯率 * 倉儲明細表.入庫) / SUM(倉儲明細表.入庫) AS 加權成本_台幣, SUM(倉儲明細表.入庫) - SUM(倉儲明細表.出庫) AS 庫存, 
                           (SUM(倉儲明細表.入庫) - SUM(倉儲明細表.出庫)) * (SUM(倉儲明細表.金額 * 倉儲明細表.匯率 * 倉儲明細表.入庫) / SUM(倉儲明細表.入庫)) AS 庫存成本_台幣, 
                            WW.未入庫, WW.未入庫 * (SUM(倉儲明細表.金額 * 倉儲明細表.匯率 * 倉儲明細表.入庫) / SUM(倉儲明細表.入庫)) AS 在途成本_台幣, QQ.未出庫, 
                            QQ.未出庫 * (SUM(倉儲明細表.金額 * 倉儲明細表.匯率 * 倉儲明細表.入庫) / SUM(倉儲明細表.入庫))  AS 備貨成本_台幣, QQ.未出庫 AS 可領用, 物料資料庫.售價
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
                 WHERE     (倉儲明細表.倉儲作業 NOT LIKE '') AND (倉儲明細表.公司編號 LIKE '%" & 公司編號 & "%') AND (倉儲明細表.倉名編號 LIKE '%" & SqlStr(採購退貨申請.倉庫編號_tb.Text) & "%') " & KKKJJ2 & "
                 GROUP BY   供應商資料表.簡稱, 倉儲明細表.供應商編號, 倉儲明細表.料號, 物料資料庫.品名, 物料資料庫.尺寸, 物料資料庫.材質, WW.未入庫, QQ.未出庫, 物料資料庫.售價
                 HAVING    (SUM(倉儲明細表.入庫) - SUM(倉儲明細表.出庫) > 0) " & KKKJJ & ""

        Call CmdSet_For_DGV()
    End Sub
#End Region

#Region "採購退貨清單"
    ''' <summary>
    ''' 採購退貨清單_單號彙總
    ''' </summary>
    Friend Sub SQL_採購退貨清單_單號彙總()
        Call ConnOpen()
        ' Return documents use the same 狀態 as purchase orders but include only lines with negative
        ' 入庫.
        SQL1 = "SELECT      倉儲明細表.單據編號, 倉儲明細表.採購下單, 倉儲明細表.供應商編號, 供應商資料表.簡稱, 倉儲明細表.交期
                FROM        倉儲明細表 INNER JOIN
                            供應商資料表 ON 倉儲明細表.供應商編號 = 供應商資料表.編號
                WHERE      (倉儲明細表.狀態 LIKE '採購入庫') AND (倉儲明細表.公司編號 LIKE '%" & 公司編號 & "%') AND (倉儲明細表.入庫 < 0)
                GROUP BY    倉儲明細表.單據編號, 倉儲明細表.採購下單, 倉儲明細表.供應商編號, 供應商資料表.簡稱, 倉儲明細表.交期
                ORDER BY    倉儲明細表.單據編號 DESC"

        Call CmdSet_For_DGV()
    End Sub

    ''' <summary>
    ''' 採購退貨清單明細
    ''' </summary>
    Friend Sub SQL_採購退貨清單明細()
        ' Negative 入庫 makes 數量 and 進貨成本_台幣 negative; for example, 入庫 -3 at 台幣單價 60 gives -180.
        SQL1 = "SELECT      倉儲明細表.資料流水號, 倉儲明細表.資料流水號 AS 項次, 倉儲明細表.料號, 物料資料庫.品名, 物料資料庫.尺寸, 物料資料庫.材質, 倉儲明細表.入庫 AS 數量, 
                            倉儲明細表.金額 AS 單價, 倉儲明細表.匯率, 倉儲明細表.金額 * 倉儲明細表.匯率 AS 台幣單價, 倉儲明細表.金額 * 倉儲明細表.匯率 * 倉儲明細表.入庫 AS 進貨成本_台幣, 
                            倉儲明細表.備註, 倉儲明細表.入庫日期, 倉儲明細表.供應商編號, 倉儲明細表.客戶編號, 倉儲明細表.售價, 倉儲明細表.公司編號, MJ選擇按鈕.選擇
                FROM        倉儲明細表 LEFT OUTER JOIN
                            MJ選擇按鈕 ON 倉儲明細表.資料流水號 = MJ選擇按鈕.按鈕 LEFT OUTER JOIN
                            物料資料庫 ON 倉儲明細表.料號 = 物料資料庫.料號
                WHERE      (倉儲明細表.單據編號 LIKE N'" & SqlStr(採購退貨清單.單據編號_tb.Text) & "') AND (倉儲明細表.公司編號 LIKE '%" & 公司編號 & "%') AND (倉儲明細表.入庫 < 0)
                ORDER BY   倉儲明細表.料號"
        Call CmdSet_For_DGV()
    End Sub

    ''' <summary>
    ''' 採購退貨清單_供應商資料表讀取
    ''' </summary>
    Friend Sub SQL_採購退貨清單_供應商資料表讀取()
        Call ConnOpen()
        SQL1 = "SELECT      供應商資料表.名稱, 供應商資料表.公司電話1, 供應商資料表.公司電話2, 供應商資料表.傳真1, 供應商資料表.地址1, 供應商資料表.郵遞區號1, 供應商資料表.地址2, 供應商資料表.郵遞區號2, 
                            供應商資料表.統一編號, MJ付款方式.付款方式
                FROM        供應商資料表 INNER JOIN MJ付款方式 ON 供應商資料表.付款方式 = MJ付款方式.編號
                WHERE      (供應商資料表.編號 = N'" & SqlStr(採購退貨清單.供應商編號_cb.Text) & "') AND (供應商資料表.停用 = 0 OR 供應商資料表.停用 IS NULL)
                ORDER BY    名稱"
        Call CmdSet_For_dr()
    End Sub
#End Region

#Region "採購退貨確認"


    ''' <summary>
    ''' 採購退貨確認清單
    ''' </summary>
    Friend Sub SQL_採購退貨確認清單()
        Call ConnOpen()
        ' Shows unconfirmed return lines, meaning negative 入庫 with an empty 入庫日期, so 準備入庫數量 is
        ' negative. Sorting by 單據編號 keeps each document's lines together.
        SQL1 = "SELECT      倉儲明細表.資料流水號, 倉儲明細表.單據編號, 倉儲明細表.料號, 物料資料庫.品名, 物料資料庫.尺寸, 物料資料庫.材質, 倉儲明細表.入庫 AS 準備入庫數量, 倉儲明細表.備註, 
                            倉儲明細表.採購下單, 倉儲明細表.入庫日期, MJ選擇按鈕.選擇, 倉儲明細表.狀態, 倉儲明細表.倉名編號
                FROM        倉儲明細表 LEFT OUTER JOIN MJ選擇按鈕 ON 倉儲明細表.資料流水號 = MJ選擇按鈕.按鈕 LEFT OUTER JOIN 物料資料庫 ON 倉儲明細表.料號 = 物料資料庫.料號
                WHERE      (倉儲明細表.狀態 LIKE '採購入庫') AND (倉儲明細表.入庫日期 LIKE '')  AND (倉儲明細表.公司編號 LIKE '%" & 公司編號 & "%') AND (倉儲明細表.入庫 < 0)
                ORDER BY   倉儲明細表.單據編號"

        Call CmdSet_For_DGV()
    End Sub

    ''' <summary>
    ''' 採購退貨確認_倉名取得
    ''' </summary>
    Friend Sub SQL_採購退貨確認_倉名取得()
        Call ConnOpen()
        ' PA holds a 倉名編號 here rather than search text. With no %, the LIKE acts as an exact
        ' match, and an unknown code returns no row.
        SQL1 = "SELECT 倉名 FROM 倉儲分區控制表 WHERE 倉名編號 LIKE N'" & SqlStr(PA) & "'"
        Call CmdSet_For_dr()
    End Sub

#End Region

End Module
End Namespace

Namespace DaltaVia
Module SQL_業務系統管理
    ''' <summary>
    ''' Prepares text for a LIKE pattern so that it matches literally. After SqlStr runs, each "["
    ''' becomes "[[]", and then each "%" and "_" is wrapped in brackets, which SQL Server's LIKE
    ''' reads as ordinary characters. "[" has to be replaced first; otherwise the brackets added
    ''' around "%" and "_" would be escaped a second time. Example: "A_1%" becomes "A[_]1[%]", which
    ''' matches only that exact text instead of any character followed by any tail.
    ''' </summary>
    Private Function SQL字串_LIKE(ByVal s As String) As String
        Return SqlStr(s).Replace("[", "[[]").Replace("%", "[%]").Replace("_", "[_]")
    End Function

    ''' <summary>
    ''' Builds the stock list for a shipping request and hands it to CmdSet_For_DGV. Rows with a
    ''' filled 倉儲作業 count as settled stock. Rows with an empty 倉儲作業 are summed separately: QQ takes
    ''' statuses ending in 出庫 and WW takes statuses ending in 入庫. The confirm methods below move a
    ''' row from the pending side to the settled side by writing a date into 倉儲作業. KKKJJ and KKKJJ2
    ''' are not declared here and are shared with other methods, so each call rewrites them before
    ''' SQL1 uses them.
    ''' </summary>
    Friend Sub SQL_出貨單申請清單()
        ConnOpen()

        ' Sorts by supplier short name and then part number when the box is ticked, otherwise by
        ' part first. The string is appended after HAVING, so it must begin with ORDER BY.
        If 出貨單申請.依供應商排序_ch.Checked = True Then
            KKKJJ = "ORDER BY   供應商資料表.簡稱, 倉儲明細表.料號"
        Else
            KKKJJ = "ORDER BY   倉儲明細表.料號, 供應商資料表.簡稱"
        End If

        ' The four branches cover every empty/non-empty combination of the keyword and page boxes,
        ' so KKKJJ2 is always reset. The keyword matches anywhere in 品名, while the page matches
        ' only as a prefix of 頁碼. For example, keyword 螺 with page A1 gives AND (品名 LIKE '%螺%' AND
        ' 頁碼 LIKE 'A1%').
        If (出貨單申請.物料關鍵字_tb.Text = "" And 出貨單申請.頁碼_cb.Text = "") Then
            KKKJJ2 = ""
        ElseIf (出貨單申請.物料關鍵字_tb.Text <> "" And 出貨單申請.頁碼_cb.Text = "") Then
            KKKJJ2 = " AND (物料資料庫.品名 LIKE '%" + SqlStr(出貨單申請.物料關鍵字_tb.Text) + "%') "
        ElseIf (出貨單申請.物料關鍵字_tb.Text = "" And 出貨單申請.頁碼_cb.Text <> "") Then
            KKKJJ2 = " AND (物料資料庫.頁碼 LIKE '" + SqlStr(出貨單申請.頁碼_cb.Text) + "%') "
        ElseIf (出貨單申請.物料關鍵字_tb.Text <> "" And 出貨單申請.頁碼_cb.Text <> "") Then
            KKKJJ2 = " AND (物料資料庫.品名 LIKE '%" + SqlStr(出貨單申請.物料關鍵字_tb.Text) + "%' AND 物料資料庫.頁碼 LIKE '" + SqlStr(出貨單申請.頁碼_cb.Text) + "%') "
        End If

        ' Weighted cost is total received value in local currency divided by total received
        ' quantity. Receipts of 10 units at 5 and 30 units at 9, both at rate 1, give (50 + 270) /
        ' 40 = 8. Stock is received minus issued, and each cost column multiplies a quantity by
        ' that weighted cost, so 15 units on hand give 120. The WHERE tests 倉儲明細表 columns, so QQ
        ' or WW rows with no matching settled row carry NULLs there and drop out. HAVING keeps
        ' only groups with stock above zero.
        SQL1 = "SELECT      供應商資料表.簡稱 AS 供應商, 倉儲明細表.供應商編號, 倉儲明細表.料號, 物料資料庫.品名, 物料資料庫.尺寸, 物料資料庫.材質, 
                            SUM(倉儲明細表.金額 * 倉儲明細表.匯率 * 倉儲明細表.入庫) / SUM(倉儲明細表.入庫) AS 加權成本_台幣, SUM(倉儲明細表.入庫) - SUM(倉儲明細表.出庫) AS 庫存, 
                           (SUM(倉儲明細表.入庫) - SUM(倉儲明細表.出庫)) * (SUM(倉儲明細表.金額 * 倉儲明細表.匯率 * 倉儲明細表.入庫) / SUM(倉儲明細表.入庫)) AS 庫存成本_台幣, 
                            WW.未入庫, WW.未入庫 * (SUM(倉儲明細表.金額 * 倉儲明細表.匯率 * 倉儲明細表.入庫) / SUM(倉儲明細表.入庫)) AS 在途成本_台幣, QQ.未出庫, 
                            QQ.未出庫 * (SUM(倉儲明細表.金額 * 倉儲明細表.匯率 * 倉儲明細表.入庫) / SUM(倉儲明細表.入庫))  AS 備貨成本_台幣, QQ.未出庫 AS 可領用, 物料資料庫.售價
                 FROM       倉儲明細表 LEFT OUTER JOIN 物料資料庫 ON 倉儲明細表.料號 = 物料資料庫.料號 LEFT OUTER JOIN 供應商資料表 ON 倉儲明細表.供應商編號 = 供應商資料表.編號 FULL OUTER JOIN
                                (SELECT     供應商編號, 料號, SUM(出庫) AS 未出庫
                                 FROM       倉儲明細表 AS 倉儲明細表_2
                                 WHERE     (倉儲作業 LIKE '') AND (狀態 LIKE '%出庫') AND (公司編號 LIKE '%" + 公司編號 + "%')
                                 GROUP BY   供應商編號, 料號) AS QQ ON 倉儲明細表.供應商編號 = QQ.供應商編號 AND 
                            倉儲明細表.料號 = QQ.料號 FULL OUTER JOIN
                                (SELECT     供應商編號, 料號, SUM(入庫) AS 未入庫
                                  FROM      倉儲明細表 AS 倉儲明細表_1
                                  WHERE    (倉儲作業 LIKE '') AND (狀態 LIKE '%入庫') AND (公司編號 LIKE '%" + 公司編號 + "%')
                                  GROUP BY  供應商編號, 料號) AS WW ON 倉儲明細表.供應商編號 = WW.供應商編號 AND 
                            倉儲明細表.料號 = WW.料號
                 WHERE     (倉儲明細表.倉儲作業 NOT LIKE '') AND (倉儲明細表.公司編號 LIKE '%" + 公司編號 + "%') AND (倉儲明細表.倉名編號 LIKE '%" + 出貨單申請.倉庫編號_tb.Text + "%') " + KKKJJ2 + "
                 GROUP BY   供應商資料表.簡稱, 倉儲明細表.供應商編號, 倉儲明細表.料號, 物料資料庫.品名, 物料資料庫.尺寸, 物料資料庫.材質, WW.未入庫, QQ.未出庫, 物料資料庫.售價
                 HAVING    (SUM(倉儲明細表.入庫) - SUM(倉儲明細表.出庫) > 0) " + KKKJJ + ""

        CmdSet_For_DGV()
    End Sub

    ''' <summary>
    ''' Lists shipping bills one row per distinct header, because GROUP BY covers every selected
    ''' column. The condition 出庫 &gt;= 0 leaves out return rows, which the return methods below
    ''' store under 銷售出庫 with a negative 出庫.
    ''' </summary>
    Friend Sub SQL_出貨單申請_彙總()
        ConnOpen()

        ' Each branch requires exactly one of the three radio buttons to be set. An empty 出庫日期
        ' means the line is not yet confirmed; a filled one means it is confirmed. When no branch
        ' matches, KKKJJ3 keeps whatever an earlier call left in it, and that value is spliced
        ' after AND in the WHERE below.
        If (出貨單申請.未完全出貨的單據_rb.Checked = True And 出貨單申請.已完全出貨的單據_rb.Checked = False And 出貨單申請.未組裝完成的單據_rb.Checked = False) Then
            KKKJJ3 = "(倉儲明細表.出庫日期 LIKE N'') AND (倉儲明細表.狀態 LIKE '銷售出庫') "
        ElseIf (出貨單申請.未完全出貨的單據_rb.Checked = False And 出貨單申請.已完全出貨的單據_rb.Checked = True And 出貨單申請.未組裝完成的單據_rb.Checked = False) Then
            KKKJJ3 = "(倉儲明細表.出庫日期 NOT LIKE N'') AND (倉儲明細表.狀態 LIKE '銷售出庫') "
        ElseIf (出貨單申請.未完全出貨的單據_rb.Checked = False And 出貨單申請.已完全出貨的單據_rb.Checked = False And 出貨單申請.未組裝完成的單據_rb.Checked = True) Then
            KKKJJ3 = "(倉儲明細表.出庫日期 LIKE N'') AND (倉儲明細表.狀態 LIKE '組裝出庫') "
        End If

        SQL1 = "SELECT     倉儲明細表.單據編號, 倉儲明細表.採購下單 AS 銷售下單, 倉儲明細表.客戶編號, 客戶資料表.簡稱, 倉儲明細表.狀態, 倉儲明細表.交期 AS 客戶交期, 
                           倉儲明細表.業務, 倉儲明細表.業務比例, 倉儲明細表.司機, 倉儲明細表.司機比例
                FROM       倉儲明細表 INNER JOIN 客戶資料表 ON 倉儲明細表.客戶編號 = 客戶資料表.編號
                WHERE     (倉儲明細表.公司編號 LIKE '%" + 公司編號 + "%') AND (倉儲明細表.出庫 >= 0) AND " + KKKJJ3 + "
                GROUP BY   倉儲明細表.單據編號, 倉儲明細表.採購下單, 倉儲明細表.客戶編號, 客戶資料表.簡稱, 倉儲明細表.狀態, 倉儲明細表.交期, 
                           倉儲明細表.業務, 倉儲明細表.業務比例, 倉儲明細表.司機, 倉儲明細表.司機比例
                ORDER BY   倉儲明細表.單據編號 DESC"

        CmdSet_For_DGV()
    End Sub

    ''' <summary>
    ''' Lists the lines of one shipping bill. The bill number is matched with LIKE but without
    ''' wildcards, so it acts as an exact match unless the text itself holds % or _. The INNER JOIN
    ''' to 倉儲分區控制表 drops lines whose warehouse code has no entry there, while the LEFT JOIN keeps
    ''' lines whose part is missing from 物料資料庫. Example: 金額 4 at 匯率 30 for 2 units gives 台幣單價 120
    ''' and 出貨成本_台幣 240.
    ''' </summary>
    Friend Sub SQL_出貨單申請_清單()
        ConnOpen()

        SQL1 = "SELECT      倉儲明細表.資料流水號, 倉儲明細表.資料流水號 AS 項次, 倉儲明細表.料號, 物料資料庫.品名, 物料資料庫.尺寸, 物料資料庫.材質, 倉儲明細表.出庫 AS 數量, 倉儲明細表.售價, 
                            倉儲明細表.匯率, 倉儲明細表.金額 * 倉儲明細表.匯率 AS 台幣單價, 倉儲明細表.金額 * 倉儲明細表.匯率 * 倉儲明細表.出庫 AS 出貨成本_台幣, 倉儲明細表.備註, 倉儲明細表.出庫日期, 
                            倉儲分區控制表.倉名, 倉儲明細表.金額 AS 單價
                FROM        倉儲明細表 INNER JOIN 倉儲分區控制表 ON 倉儲明細表.倉名編號 = 倉儲分區控制表.倉名編號 LEFT OUTER JOIN 物料資料庫 ON 倉儲明細表.料號 = 物料資料庫.料號
                WHERE      (倉儲明細表.公司編號 LIKE '%" + 公司編號 + "%') AND (倉儲明細表.單據編號 LIKE N'" + SqlStr(出貨單申請.單據編號_tb.Text) + "') AND 
                           (倉儲明細表.狀態 LIKE N'銷售出庫') AND (倉儲明細表.出庫 >= 0)
                ORDER BY    倉儲明細表.料號 "

        CmdSet_For_DGV()

    End Sub

    ''' <summary>
    ''' Stores the retail customer details typed on the request form, with PA1 as 零售流水號. 出貨單號 is set
    ''' to the bill number; 零售二 and the retail print header read the record back through that same
    ''' value.
    ''' </summary>
    Friend Sub SQL_出貨單申請_零售客戶記錄表新增()
        ConnOpen()

        SQL1 = "INSERT INTO 零售客戶記錄表 (零售流水號, 客戶名稱, 統一編號, 郵遞區號, 店面地址, 送貨地址, 手機, 電話, 傳真, 出貨單號, 公司編號) 
                VALUES (N'" + PA1 + "',N'" + SqlStr(出貨單申請.客戶公司_tb.Text) + "',N'" + SqlStr(出貨單申請.統編_tb.Text) + "',N'" + SqlStr(出貨單申請.郵號_tb.Text) + "',N'" +
                   SqlStr(出貨單申請.店面地址_tb.Text) + "',N'" + SqlStr(出貨單申請.送貨地址_tb.Text) + "',N'" + SqlStr(出貨單申請.手機_tb.Text) + "',N'" +
                   SqlStr(出貨單申請.電話_tb.Text) + "',N'" + SqlStr(出貨單申請.傳真_tb.Text) + "',N'" + SqlStr(出貨單申請.單據編號_tb.Text) + "',N'" + 公司編號 + "')"

        CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Reads the payment method name for the selected customer by joining 客戶資料表.付款方式 to MJ付款方式.編號.
    ''' Because it is an INNER JOIN, no row comes back when the customer's code has no match.
    ''' </summary>
    Friend Sub SQL_出貨單申請_客戶資料_零售一()
        ConnOpen()

        SQL1 = "SELECT  MJ付款方式.付款方式 FROM 客戶資料表 INNER JOIN MJ付款方式 ON 客戶資料表.付款方式 = MJ付款方式.編號 WHERE (客戶資料表.編號 LIKE N'" + 出貨單申請.客戶編號_cb.Text + "')"

        CmdSet_For_dr()
    End Sub
    ''' <summary>
    ''' Reads back the retail record for the current bill by matching 出貨單號, the value written by the
    ''' retail insert above.
    ''' </summary>
    Friend Sub SQL_出貨單申請_客戶資料_零售二()
        ConnOpen()

        SQL1 = "SELECT 零售流水號, 客戶名稱, 統一編號, 郵遞區號, 店面地址, 送貨地址, 手機, 電話, 傳真, 出貨單號, 公司編號 FROM 零售客戶記錄表 WHERE (出貨單號 LIKE N'" + 出貨單申請.單據編號_tb.Text + "')"

        CmdSet_For_dr()
    End Sub

    ''' <summary>
    ''' Reads the contact and address fields of the selected customer together with the payment
    ''' method name. As with 零售一, the INNER JOIN yields nothing when the payment code is unmatched.
    ''' </summary>
    Friend Sub SQL_出貨單申請_客戶資料_銷售二()
        ConnOpen()

        SQL1 = "SELECT  客戶資料表.店名, 客戶資料表.手機, 客戶資料表.電話, 客戶資料表.傳真, 客戶資料表.統編, 客戶資料表.店面地址郵遞區號, 客戶資料表.店面地址, 客戶資料表.送貨地址,  MJ付款方式.付款方式
                    FROM    客戶資料表 INNER JOIN MJ付款方式 ON 客戶資料表.付款方式 = MJ付款方式.編號
                    WHERE  (客戶資料表.編號 LIKE N'" + 出貨單申請.客戶編號_cb.Text + "')"

        CmdSet_For_dr()
    End Sub

    ''' <summary>
    ''' Lists outgoing sales lines awaiting confirmation: status 銷售出庫, an empty 出庫日期, and 出庫 &gt;= 0
    ''' so that returns stay out. The three-column join links a line to its order line only when
    ''' bill number, part and order number all agree. 訂單明細流水 then supplies the key that 出貨情況二
    ''' updates. MJ選擇按鈕 is joined on 資料流水號 to supply the 選擇 column.
    ''' </summary>
    Friend Sub SQL_出貨確認清單()
        ConnOpen()

        SQL1 = "SELECT      倉儲明細表.資料流水號, 倉儲明細表.單據編號, 倉儲明細表.料號, 物料資料庫.品名, 物料資料庫.尺寸, 物料資料庫.材質, 倉儲明細表.出庫 AS 準備出庫數量, 倉儲明細表.備註, 
                            倉儲明細表.採購下單 AS 客戶下單, 倉儲明細表.出庫日期, MJ選擇按鈕.選擇, 倉儲明細表.狀態, 倉儲分區控制表.倉名, 倉儲明細表.訂單流水號, 訂單控制表.出貨備齊, 
                            訂單明細表.資料流水號 AS 訂單明細流水, 倉儲明細表.業務, 倉儲明細表.業務比例, 倉儲明細表.司機, 倉儲明細表.司機比例
                FROM        倉儲明細表 LEFT OUTER JOIN 訂單明細表 ON 倉儲明細表.單據編號 = 訂單明細表.出貨單號 AND 倉儲明細表.料號 = 訂單明細表.料號 AND 倉儲明細表.訂單流水號 = 訂單明細表.訂單流水號 
                            LEFT OUTER JOIN 訂單控制表 ON 倉儲明細表.訂單流水號 = 訂單控制表.訂單流水號 LEFT OUTER JOIN 倉儲分區控制表 ON 倉儲明細表.倉名編號 = 倉儲分區控制表.倉名編號 LEFT OUTER JOIN
                            MJ選擇按鈕 ON 倉儲明細表.資料流水號 = MJ選擇按鈕.按鈕 LEFT OUTER JOIN 物料資料庫 ON 倉儲明細表.料號 = 物料資料庫.料號
                WHERE      (倉儲明細表.狀態 LIKE '銷售出庫') AND (倉儲明細表.出庫日期 LIKE '') AND (倉儲明細表.公司編號 LIKE '%" + 公司編號 + "%') AND (倉儲明細表.出庫 >= 0)
                ORDER BY    倉儲明細表.單據編號"

        CmdSet_For_DGV()
    End Sub

    ''' <summary>
    ''' Confirms one sales line by writing DTP into both 出庫日期 and 倉儲作業. Filling 出庫日期 removes the
    ''' line from the confirmation list. Filling 倉儲作業 moves its quantity from the pending 未出庫 sums
    ''' into settled stock in the stock queries. The status condition limits the update to 銷售出庫
    ''' rows.
    ''' </summary>
    Friend Sub SQL_出貨確認_倉儲明細表_銷售出庫確認()
        ConnOpen()

        SQL1 = "UPDATE 倉儲明細表 SET 出庫日期 = N'" + DTP + "', 倉儲作業 = N'" + DTP + "' WHERE (資料流水號 LIKE N'" + PA1 + "')  AND (狀態 LIKE '銷售出庫')"
        CmdSet_For_dr()
    End Sub

    ''' <summary>
    ''' Sets 出貨情況 on the order header named by PA, using PA1 as the new value. 訂單出貨控制表清單 hides order
    ''' lines whose detail 出貨情況 is 完全出貨.
    ''' </summary>
    Friend Sub SQL_出貨確認_訂單控制表_出貨情況()
        ConnOpen()

        SQL1 = "UPDATE 訂單控制表 SET 出貨情況 = N'" + PA1 + "' WHERE (訂單流水號 LIKE N'" + PA + "')"
        CmdSet_For_dr()
    End Sub

    ''' <summary>
    ''' Writes the same 出貨情況 to every detail line of the order in PA. 出貨情況二 below changes only the
    ''' single line whose 資料流水號 is PA.
    ''' </summary>
    Friend Sub SQL_出貨確認_訂單明細表_出貨情況一()
        ConnOpen()

        SQL1 = "UPDATE 訂單明細表 SET 出貨情況 = N'" + PA1 + "' WHERE (訂單流水號 LIKE N'" + PA + "')"
        CmdSet_For_dr()
    End Sub

    Friend Sub SQL_出貨確認_訂單明細表_出貨情況二()
        ConnOpen()

        SQL1 = "UPDATE 訂單明細表 SET 出貨情況 = N'" + PA1 + "' WHERE (資料流水號 LIKE N'" + PA + "')"
        CmdSet_For_dr()
    End Sub

    ''' <summary>
    ''' Lists customers. When PA is empty, the whole table is read in descending 店名 order. Otherwise
    ''' every listed column, including the payment name, is searched for PA as a substring. PA1 and
    ''' PA2 are overwritten here with the ORDER BY and WHERE fragments, so any value they held
    ''' before the call is lost.
    ''' </summary>
    Friend Sub SQL_客戶資料管理清單()
        ' TOP(35) must be chosen before SQL1 is built because it sits right after SELECT. It
        ' applies only when there is no search text, so a search returns every match.
        If PA = "" And 客戶資料管理.只顯示35筆資料_ch.Checked = True Then
            KKKJJ = "TOP(35)"
        Else
            KKKJJ = ""
        End If
        SQL1 = "SELECT  " + KKKJJ + " 客戶資料表.編號, 客戶資料表.店名, 客戶資料表.簡稱, 客戶資料表.店面地址, 客戶資料表.店面地址郵遞區號, 
                            客戶資料表.送貨地址, 客戶資料表.負責人, 客戶資料表.聯絡人, 客戶資料表.電話, 客戶資料表.手機, 客戶資料表.傳真, 
                            客戶資料表.統編, 客戶資料表.發票抬頭, 客戶資料表.發票地址, 客戶資料表.發票地址郵遞區號, 客戶資料表.發票額度, 
                            客戶資料表.LineID, MJ付款方式.付款方式, 客戶資料表.折扣, 客戶資料表.負責業務, 客戶資料表.建立日期, 
                            客戶資料表.備註, 客戶資料表.付款方式 AS 付款編碼
                FROM        客戶資料表 LEFT OUTER JOIN MJ付款方式 ON 客戶資料表.付款方式 = MJ付款方式.編號 "

        PA1 = "ORDER BY    客戶資料表.店名 DESC"
        PA2 = "WHERE   客戶資料表.編號 LIKE N'%" + PA + "%' OR 客戶資料表.店名 LIKE N'%" + PA + "%' OR 客戶資料表.簡稱 LIKE N'%" + PA + "%' OR 客戶資料表.店面地址 LIKE N'%" + PA + "%' OR 
                       客戶資料表.店面地址郵遞區號 LIKE N'%" + PA + "%' OR 客戶資料表.送貨地址 LIKE N'%" + PA + "%' OR 客戶資料表.負責人 LIKE N'%" + PA + "%' OR 
                       客戶資料表.聯絡人 LIKE N'%" + PA + "%' OR 客戶資料表.電話 LIKE N'%" + PA + "%' OR 客戶資料表.手機 LIKE N'%" + PA + "%' OR 客戶資料表.傳真 LIKE N'%" + PA + "%' OR 
                       客戶資料表.統編 LIKE N'%" + PA + "%' OR 客戶資料表.發票抬頭 LIKE N'%" + PA + "%' OR 客戶資料表.發票地址 LIKE N'%" + PA + "%' OR 
                       客戶資料表.發票地址郵遞區號 LIKE N'%" + PA + "%' OR 客戶資料表.發票額度 LIKE N'%" + PA + "%' OR 客戶資料表.LineID LIKE N'%" + PA + "%' OR 
                       MJ付款方式.付款方式 LIKE N'%" + PA + "%' OR 客戶資料表.折扣 LIKE N'%" + PA + "%' OR 客戶資料表.負責業務 LIKE N'%" + PA + "%' OR 客戶資料表.建立日期 LIKE N'%" + PA + "%' OR 
                       客戶資料表.備註 LIKE N'%" + PA + "%' OR 客戶資料表.付款方式 LIKE N'%" + PA + "%'
               ORDER BY   客戶資料表.店名 DESC"


        ConnOpen()
        ' Exactly one of the two fragments is appended. PA1 holds only an ORDER BY; PA2 holds a
        ' WHERE that ends with the same ORDER BY.
        If PA = "" Then
            If 客戶資料管理.只顯示35筆資料_ch.Checked = True Then
                KKKJJ = "TOP(35)"
            Else
                KKKJJ = ""
            End If
            SQL1 = SQL1 + PA1
        Else
            SQL1 = SQL1 + PA2
        End If
        CmdSet_For_DGV()
    End Sub

    ''' <summary>
    ''' Fetches the single 編號 that sorts first in descending order, which is the largest by that
    ''' column's ordering. An empty table returns no row.
    ''' </summary>
    Friend Sub SQL_客戶資料管理流水號最後一筆()
        ConnOpen()

        SQL1 = "SELECT TOP (1) 編號 FROM 客戶資料表 ORDER BY 編號 DESC"

        CmdSet_For_dr()
    End Sub

    ''' <summary>
    ''' Creates a customer row with 編號 from PA1 and 建立日期 from PA2. Every other column is set to an
    ''' empty string, to be filled later by 客戶資料管理修改.
    ''' </summary>
    Friend Sub SQL_客戶資料管理新增()
        ConnOpen()

        SQL1 = "INSERT INTO 客戶資料表 (編號, 店名, 簡稱, 店面地址, 店面地址郵遞區號, 送貨地址, 負責人, 聯絡人, 電話, 手機, 傳真, 統編, 
                                        發票抬頭, 發票地址, 發票地址郵遞區號, 發票額度, LineID, 付款方式, 折扣, 負責業務, 建立日期, 備註)
                VALUES (N'" + PA1 + "',N'',N'',N'',N'',N'',N'',N'',N'',N'',N'',N'',N'',N'',N'',N'',N'',N'',N'',N'',N'" + PA2 + "',N'')"

        CmdSet_For_dr()
    End Sub

    ''' <summary>
    ''' Rewrites every editable column of the customer whose 編號 matches PA. PA1 to PA19 map in order
    ''' to the listed columns, except that 發票額度 and 折扣 come from NU1 and NU2 via CStr. 建立日期 is also
    ''' overwritten, with PA18.
    ''' </summary>
    Friend Sub SQL_客戶資料管理修改()
        ConnOpen()

        SQL1 = "UPDATE 客戶資料表 SET  店名  = N'" + PA1 + "', 簡稱 = N'" + PA2 + "', 店面地址 = N'" + PA3 + "', 店面地址郵遞區號 = N'" + PA4 + "', 送貨地址 = N'" + PA5 + "', 負責人 = N'" + PA6 + "'," +
                                       " 聯絡人 = N'" + PA7 + "', 電話 = N'" + PA8 + "', 手機 = N'" + PA9 + "', 傳真 = N'" + PA10 + "', 統編 = N'" + PA11 + "', 發票抬頭 = N'" + PA12 + "'," +
                                       " 發票地址 = N'" + PA13 + "', 發票地址郵遞區號 = N'" + PA14 + "', 發票額度 = N'" + CStr(NU1) + "', LineID = N'" + PA15 + "', 付款方式 = N'" + PA16 + "'," +
                                       " 折扣 = N'" + CStr(NU2) + "', 負責業務 = N'" + PA17 + "', 建立日期 = N'" + PA18 + "', 備註 = N'" + PA19 + "'
                WHERE (編號 LIKE '" + PA + "')"
        CmdSet_For_dr()
    End Sub

    ''' <summary>
    ''' Deletes by exact equality on the 編號 box, rather than with the LIKE matching used by most
    ''' other statements here.
    ''' </summary>
    Friend Sub SQL_客戶資料管理刪除()
        ConnOpen()

        SQL1 = "DELETE FROM 客戶資料表 WHERE (編號 = '" + SqlStr(客戶資料管理.編號_tb.Text) + "')"

        CmdSet_For_dr()
    End Sub

    ''' <summary>
    ''' Lists order lines not yet fully shipped, with their order header, customer and part. The
    ''' nested join first pairs 客戶資料表 with 訂單控制表, then left-joins that pair to 訂單明細表. The WHERE on
    ''' 訂單控制表.公司編號 then drops lines with no header. WWQQ ties a line to warehouse rows by 採購單號 =
    ''' 單據編號 and part. Because WWQQ also groups by 狀態, a line can appear once per distinct status
    ''' among those rows. A NULL 出貨情況 fails NOT LIKE and is excluded as well.
    ''' </summary>
    Friend Sub SQL_訂單出貨控制表清單()

        ConnOpen()

        SQL1 = "SELECT      訂單控制表.訂單流水號, 訂單控制表.客戶編號, 客戶資料表.簡稱, 訂單明細表.料號, 物料資料庫.品名, 訂單明細表.數量, 訂單控制表.下單日, 訂單控制表.接單人員, 訂單控制表.交期, 
                            訂單控制表.出貨備齊, 訂單明細表.採購單號, 訂單明細表.出貨單號, 訂單明細表.狀態, 訂單明細表.備註, 物料資料庫.成本, 物料資料庫.售價, 訂單明細表.資料流水號, 
                            MJ選擇按鈕.選擇 AS 比對有貨, WWQQ.供應商編號
                FROM        訂單明細表 LEFT OUTER JOIN
                                (SELECT      訂單流水號, 單據編號, 供應商編號, 料號
                                 FROM        倉儲明細表
                                 WHERE      (訂單流水號 IS NOT NULL)
                                 GROUP BY    訂單流水號, 單據編號, 供應商編號, 狀態, 料號) AS WWQQ ON 
                            訂單明細表.採購單號 = WWQQ.單據編號 AND 訂單明細表.料號 = WWQQ.料號 LEFT OUTER JOIN 物料資料庫 ON 訂單明細表.料號 = 物料資料庫.料號 LEFT OUTER JOIN
                            MJ選擇按鈕 ON 訂單明細表.資料流水號 = MJ選擇按鈕.按鈕 LEFT OUTER JOIN 客戶資料表 INNER JOIN 訂單控制表 ON 客戶資料表.編號 = 訂單控制表.客戶編號 ON 
                            訂單明細表.訂單流水號 = 訂單控制表.訂單流水號
                WHERE     (訂單明細表.出貨情況 NOT LIKE '完全出貨') AND (訂單控制表.公司編號 LIKE '%" + 公司編號 + "%')
                ORDER BY   訂單控制表.訂單流水號 DESC, 訂單明細表.採購單號 DESC, 訂單明細表.出貨單號 DESC"

        CmdSet_For_DGV()
    End Sub

    ''' <summary>
    ''' Uses the same stock computation as 出貨單申請清單, filtered by this form's warehouse box. It has no
    ''' keyword filter and a fixed order of supplier then part.
    ''' </summary>
    Friend Sub SQL_訂單出貨控制表_庫存表()
        ConnOpen()

        SQL1 = "SELECT      供應商資料表.簡稱 AS 供應商, 倉儲明細表.供應商編號, 倉儲明細表.料號, 物料資料庫.品名, 物料資料庫.尺寸, 物料資料庫.材質, 
                            SUM(倉儲明細表.金額 * 倉儲明細表.匯率 * 倉儲明細表.入庫) / SUM(倉儲明細表.入庫) AS 加權成本_台幣, 
                            SUM(倉儲明細表.入庫) - SUM(倉儲明細表.出庫) AS 庫存, 
                           (SUM(倉儲明細表.入庫) - SUM(倉儲明細表.出庫)) * (SUM(倉儲明細表.金額 * 倉儲明細表.匯率 * 倉儲明細表.入庫) / SUM(倉儲明細表.入庫)) AS 庫存成本_台幣, 
                            WW.未入庫, WW.未入庫 * (SUM(倉儲明細表.金額 * 倉儲明細表.匯率 * 倉儲明細表.入庫) / SUM(倉儲明細表.入庫)) AS 在途成本_台幣, QQ.未出庫, 
                            QQ.未出庫 * (SUM(倉儲明細表.金額 * 倉儲明細表.匯率 * 倉儲明細表.入庫) / SUM(倉儲明細表.入庫))  AS 備貨成本_台幣, QQ.未出庫 AS 可領用, 物料資料庫.售價
                 FROM       倉儲明細表 LEFT OUTER JOIN 物料資料庫 ON 倉儲明細表.料號 = 物料資料庫.料號 LEFT OUTER JOIN 供應商資料表 ON 倉儲明細表.供應商編號 = 
                            供應商資料表.編號 FULL OUTER JOIN
                                (SELECT     供應商編號, 料號, SUM(出庫) AS 未出庫
                                 FROM       倉儲明細表 AS 倉儲明細表_2
                                 WHERE     (倉儲作業 LIKE '') AND (狀態 LIKE '%出庫') AND (公司編號 LIKE '%" + 公司編號 + "%')
                                 GROUP BY   供應商編號, 料號) AS QQ ON 倉儲明細表.供應商編號 = QQ.供應商編號 AND 
                            倉儲明細表.料號 = QQ.料號 FULL OUTER JOIN
                                (SELECT     供應商編號, 料號, SUM(入庫) AS 未入庫
                                  FROM      倉儲明細表 AS 倉儲明細表_1
                                  WHERE    (倉儲作業 LIKE '') AND (狀態 LIKE '%入庫') AND (公司編號 LIKE '%" + 公司編號 + "%')
                                  GROUP BY  供應商編號, 料號) AS WW ON 倉儲明細表.供應商編號 = WW.供應商編號 AND 
                            倉儲明細表.料號 = WW.料號
                 WHERE     (倉儲明細表.倉儲作業 NOT LIKE '') AND (倉儲明細表.公司編號 LIKE '%" + 公司編號 + "%') AND (倉儲明細表.倉名編號 LIKE '%" + 訂單出貨控制表.倉庫編號_tb.Text + "%') 
                 GROUP BY   供應商資料表.簡稱, 倉儲明細表.供應商編號, 倉儲明細表.料號, 物料資料庫.品名, 物料資料庫.尺寸, 物料資料庫.材質, WW.未入庫, QQ.未出庫, 物料資料庫.售價
                 HAVING    (SUM(倉儲明細表.入庫) - SUM(倉儲明細表.出庫) > 0) ORDER BY   供應商資料表.簡稱, 倉儲明細表.料號"

        CmdSet_For_DGV()
    End Sub

    ''' <summary>
    ''' Assigns shipping bill PA2 to the order line whose 資料流水號 is PA. Once 出貨單號 is non-empty, the
    ''' line drops out of 訂單採購需求申請清單.
    ''' </summary>
    Friend Sub SQL_訂單出貨控制表_出貨單號修改()
        ConnOpen()

        SQL1 = "UPDATE 訂單明細表 SET  出貨單號  = N'" + PA2 + "' WHERE (資料流水號 LIKE '" + PA + "')"
        CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Lists order lines that have neither a shipping bill nor a purchase number. The right joins
    ''' start from 物料資料庫, but the WHERE on 訂單明細表 columns removes parts that have no order line. 單價,
    ''' 匯率 and 台幣單價 all return 成本, so each starts with the same value.
    ''' </summary>
    Friend Sub SQL_訂單採購需求申請清單()

        ConnOpen()

        SQL1 = "SELECT      訂單明細表.訂單流水號, 客戶資料表.簡稱 AS 客戶, 物料資料庫.品名, 訂單明細表.數量, 訂單控制表.下單日, 訂單控制表.接單人員, 訂單控制表.交期, 訂單明細表.備註, 
                            物料資料庫.成本 AS 單價, 物料資料庫.成本 AS 匯率, 物料資料庫.成本 AS 台幣單價, 訂單明細表.資料流水號, 訂單明細表.料號, MJ選擇按鈕.選擇
                FROM        MJ選擇按鈕 RIGHT OUTER JOIN 訂單明細表 ON MJ選擇按鈕.按鈕 = 訂單明細表.資料流水號 RIGHT OUTER JOIN 物料資料庫 ON 訂單明細表.料號 = 物料資料庫.料號 LEFT OUTER JOIN
                            客戶資料表 RIGHT OUTER JOIN 訂單控制表 ON 客戶資料表.編號 = 訂單控制表.客戶編號 ON 訂單明細表.訂單流水號 = 訂單控制表.訂單流水號
                WHERE      (訂單明細表.出貨單號 LIKE '') AND (訂單明細表.採購單號 LIKE '')
                ORDER BY    訂單明細表.訂單流水號"

        CmdSet_For_DGV()
    End Sub

    ''' <summary>
    ''' Assigns purchase number PA2 to order line PA. A non-empty 採購單號 removes the line from
    ''' 訂單採購需求申請清單 and lets 訂單出貨控制表清單 link it to warehouse rows whose 單據編號 equals that number.
    ''' </summary>
    Friend Sub SQL_訂單採購需求申請_採購單號修改()

        ConnOpen()

        SQL1 = "UPDATE 訂單明細表 SET  採購單號  = N'" + PA2 + "' WHERE (資料流水號 LIKE '" + PA + "')"
        CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Lists every part with 停用 = 0 together with its stock figures. Parts with no settled stock
    ''' still appear, with NULL stock columns. The inner query QQWW repeats the supplier-and-part
    ''' computation of 出貨單申請清單 and is joined on 料號, so a part stocked from two suppliers yields two
    ''' rows. Here KKKJJ carries the filter and KKKJJ2 the ORDER BY, the reverse of 出貨單申請清單.
    ''' </summary>
    Friend Sub SQL_訂單管理控制表庫存()

        ConnOpen()

        If 訂單管理控制表.依供應商排序_ch.Checked = True Then
            KKKJJ2 = "ORDER BY   QQWW.供應商 DESC, 物料資料庫.料號"
        Else
            KKKJJ2 = "ORDER BY   物料資料庫.料號"
        End If

        ' Makes the same four-way choice as in 出貨單申請清單. The resulting condition applies to the
        ' outer 物料資料庫, not to the stock subquery.
        If (訂單管理控制表.物料關鍵字_tb.Text = "" And 訂單管理控制表.頁碼_cb.Text = "") Then
            KKKJJ = ""
        ElseIf (訂單管理控制表.物料關鍵字_tb.Text <> "" And 訂單管理控制表.頁碼_cb.Text = "") Then
            KKKJJ = " AND (物料資料庫.品名 LIKE '%" + 訂單管理控制表.物料關鍵字_tb.Text + "%') "
        ElseIf (訂單管理控制表.物料關鍵字_tb.Text = "" And 訂單管理控制表.頁碼_cb.Text <> "") Then
            KKKJJ = " AND (物料資料庫.頁碼 LIKE '" + 訂單管理控制表.頁碼_cb.Text + "%') "
        ElseIf (訂單管理控制表.物料關鍵字_tb.Text <> "" And 訂單管理控制表.頁碼_cb.Text <> "") Then
            KKKJJ = " AND (物料資料庫.品名 LIKE '%" + 訂單管理控制表.物料關鍵字_tb.Text + "%' AND 物料資料庫.頁碼 LIKE '" + 訂單管理控制表.頁碼_cb.Text + "%') "
        End If

        SQL1 = "SELECT      QQWW.供應商, QQWW.供應商編號, 物料資料庫.料號, 物料資料庫.品名, 物料資料庫.尺寸, 物料資料庫.材質,
                            QQWW.加權成本_台幣, QQWW.庫存, QQWW.庫存成本_台幣, QQWW.未入庫, QQWW.在途成本_台幣, 
                            QQWW.未出庫, QQWW.備貨成本_台幣, QQWW.可領用, 物料資料庫.售價, 物料資料庫.成本
                FROM        物料資料庫 LEFT OUTER JOIN
                                (SELECT          供應商資料表.簡稱 AS 供應商, 倉儲明細表.供應商編號, 倉儲明細表.料號, 
                                                 SUM(倉儲明細表.金額 * 倉儲明細表.匯率 * 倉儲明細表.入庫) / SUM(倉儲明細表.入庫) 
                                                 AS 加權成本_台幣, SUM(倉儲明細表.入庫) - SUM(倉儲明細表.出庫) AS 庫存, (SUM(倉儲明細表.入庫) 
                                                 - SUM(倉儲明細表.出庫)) * (SUM(倉儲明細表.金額 * 倉儲明細表.匯率 * 倉儲明細表.入庫) 
                                                 / SUM(倉儲明細表.入庫)) AS 庫存成本_台幣, WW.未入庫, 
                                                 WW.未入庫 * (SUM(倉儲明細表.金額 * 倉儲明細表.匯率 * 倉儲明細表.入庫) / SUM(倉儲明細表.入庫)) 
                                                 AS 在途成本_台幣, QQ.未出庫, 
                                                 QQ.未出庫 * (SUM(倉儲明細表.金額 * 倉儲明細表.匯率 * 倉儲明細表.入庫) / SUM(倉儲明細表.入庫)) 
                                                 AS 備貨成本_台幣, QQ.未出庫 AS 可領用
                                  FROM           倉儲明細表 LEFT OUTER JOIN 物料資料庫 AS 物料資料庫_1 ON 倉儲明細表.料號 = 物料資料庫_1.料號 LEFT OUTER JOIN
                                                 供應商資料表 ON 倉儲明細表.供應商編號 = 供應商資料表.編號 FULL OUTER JOIN
                                                                   (SELECT      供應商編號, 料號, SUM(出庫) AS 未出庫
                                                                    FROM        倉儲明細表 AS 倉儲明細表_2
                                                                    WHERE      (倉儲作業 LIKE '') AND (狀態 LIKE '%出庫') AND (公司編號 LIKE '%" + 公司編號 + "%')
                                                                    GROUP BY    供應商編號, 料號) AS QQ ON 倉儲明細表.供應商編號 = QQ.供應商編號 AND 
                                                              倉儲明細表.料號 = QQ.料號 FULL OUTER JOIN
                                                                   (SELECT      供應商編號, 料號, SUM(入庫) AS 未入庫
                                                                    FROM        倉儲明細表 AS 倉儲明細表_1
                                                                    WHERE      (倉儲作業 LIKE '') AND (狀態 LIKE '%入庫') AND (公司編號 LIKE '%" + 公司編號 + "%')
                                                                    GROUP BY    供應商編號, 料號) AS WW ON 倉儲明細表.供應商編號 = WW.供應商編號 AND 
                                                              倉儲明細表.料號 = WW.料號
                                  WHERE      (倉儲明細表.倉儲作業 NOT LIKE '') AND (倉儲明細表.公司編號 LIKE '%" + 公司編號 + "%') AND (倉儲明細表.倉名編號 LIKE '%" + 訂單管理控制表.倉庫編號_tb.Text + "%')
                                  GROUP BY    供應商資料表.簡稱, 倉儲明細表.供應商編號, WW.未入庫, QQ.未出庫, 倉儲明細表.料號
                                  HAVING     (SUM(倉儲明細表.入庫) - SUM(倉儲明細表.出庫) > 0)) AS QQWW ON  物料資料庫.料號 = QQWW.料號
                WHERE   (物料資料庫.停用 = 0) " + KKKJJ + KKKJJ2 + ""

        CmdSet_For_DGV()

    End Sub

    ''' <summary>
    ''' Lists the current company's order headers, latest delivery date first and then by order
    ''' number descending.
    ''' </summary>
    Friend Sub SQL_訂單管理控制表控制表()

        ConnOpen()

        SQL1 = "SELECT      訂單控制表.訂單流水號, 客戶資料表.簡稱, 訂單控制表.客戶編號, 訂單控制表.下單日, 訂單控制表.接單人員, 訂單控制表.交期, 訂單控制表.出貨備齊, 訂單控制表.出貨情況, 
                            訂單控制表.公司編號
                FROM        訂單控制表 INNER JOIN 客戶資料表 ON 訂單控制表.客戶編號 = 客戶資料表.編號
                WHERE      (訂單控制表.公司編號 LIKE '%" + 公司編號 + "%') 
                ORDER BY    訂單控制表.交期 DESC, 訂單控制表.訂單流水號 DESC"

        CmdSet_For_DGV()

    End Sub

    ''' <summary>
    ''' Lists the detail lines of the order typed in 單據號碼. The INNER JOIN drops lines whose part is
    ''' not in 物料資料庫.
    ''' </summary>
    Friend Sub SQL_訂單管理控制表控明細()
        ConnOpen()

        SQL1 = "SELECT      訂單明細表.資料流水號, 訂單明細表.訂單流水號, 訂單明細表.料號, 物料資料庫.品名, 物料資料庫.尺寸, 物料資料庫.材質, 訂單明細表.數量, 訂單明細表.出貨情況, 訂單明細表.採購單號, 
                            訂單明細表.出貨單號, 訂單明細表.狀態, 訂單明細表.備註
                FROM        訂單明細表 INNER JOIN 物料資料庫 ON 訂單明細表.料號 = 物料資料庫.料號
                WHERE       訂單明細表.訂單流水號 LIKE N'" + 訂單管理控制表.單據號碼_tb.Text + "'
                ORDER BY    訂單明細表.出貨單號 DESC, 訂單明細表.料號"

        CmdSet_For_DGV()

    End Sub

    ''' <summary>
    ''' Returns the 資料流水號 that sorts first in descending order, or no row when the table is empty.
    ''' </summary>
    Friend Sub SQL_訂單明細表流水號最後一筆()

        ConnOpen()

        SQL1 = "SELECT TOP (1) 資料流水號 FROM 訂單明細表 ORDER BY 資料流水號 DESC"
        CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Inserts an order line with 出貨情況, 採購單號 and 備註 left empty; PA4 goes to 出貨單號 and PA5 to 狀態. If
    ''' PA4 is empty, the line shows up in 訂單採購需求申請清單. Its empty 出貨情況 keeps it in 訂單出貨控制表清單.
    ''' </summary>
    Friend Sub SQL_訂單明細表新增()
        ConnOpen()

        SQL1 = "INSERT INTO 訂單明細表 (資料流水號, 訂單流水號, 料號, 數量, 出貨情況, 採購單號, 出貨單號, 狀態, 備註) 
                VALUES (N'" + PA1 + "', N'" + PA2 + "', N'" + PA3 + "', N'" + CStr(NU1) + "', N'', N'', N'" + PA4 + "', N'" + PA5 + "', N'')"
        CmdSet_For_dr()

    End Sub


    ''' <summary>
    ''' Returns the typed order number only if a header with that number already exists. No row
    ''' means no header matches it.
    ''' </summary>
    Friend Sub SQL_訂單控制表流水號最後一筆()

        ConnOpen()

        SQL1 = "SELECT TOP (1)  訂單流水號 FROM 訂單控制表 WHERE ( 訂單流水號 LIKE '" + 訂單管理控制表.單據號碼_tb.Text + "')"
        CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Creates the order header from the form. DTP becomes 下單日, DTP2 becomes 交期 and gUserName
    ''' becomes 接單人員; 出貨備齊 is set to '0' and 出貨情況 is left empty.
    ''' </summary>
    Friend Sub SQL_訂單控制表新增()
        ConnOpen()

        SQL1 = "INSERT INTO 訂單控制表 (訂單流水號, 客戶編號, 下單日, 接單人員, 交期, 出貨備齊, 出貨情況, 公司編號) 
                VALUES (N'" + SqlStr(訂單管理控制表.單據號碼_tb.Text) + "', N'" + SqlStr(訂單管理控制表.客戶編號_cb.Text) + "', N'" + DTP + "', N'" + gUserName + "', N'" + DTP2 + "', N'0', N'', N'" + 公司編號 + "')"
        CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Lists every retail record, newest serial first. It applies no company filter.
    ''' </summary>
    Friend Sub SQL_零售客戶記錄表清單()
        ConnOpen()

        SQL1 = "SELECT   零售流水號, 客戶名稱, 統一編號, 郵遞區號, 店面地址, 送貨地址, 手機, 電話, 傳真, 出貨單號 FROM 零售客戶記錄表 ORDER BY 零售流水號 DESC"

        CmdSet_For_DGV()
    End Sub

    ''' <summary>
    ''' Updates the retail record whose 零售流水號 matches the serial box. The serial passes through
    ''' SQL字串_LIKE, so any %, _ or [ in it is matched literally.
    ''' </summary>
    Friend Sub SQL_零售客戶記錄表修改()

        ConnOpen()

        SQL1 = "UPDATE 零售客戶記錄表 SET  客戶名稱 = N'" + SqlStr(零售客戶記錄表.客戶_tb.Text) + "', 統一編號 = N'" + SqlStr(零售客戶記錄表.統編_tb.Text) + "', 郵遞區號 = N'" + SqlStr(零售客戶記錄表.郵號_tb.Text) + "', 店面地址 = N'" + SqlStr(零售客戶記錄表.店面地址_tb.Text) + "', 送貨地址 = N'" + SqlStr(零售客戶記錄表.送貨地址_tb.Text) + "', 手機 = N'" + SqlStr(零售客戶記錄表.手機_tb.Text) + "', 電話 = N'" + SqlStr(零售客戶記錄表.電話_tb.Text) + "', 傳真 = N'" + SqlStr(零售客戶記錄表.傳真_tb.Text) + "'
                WHERE (零售流水號 LIKE '" + SQL字串_LIKE(零售客戶記錄表.資料流水號_tb.Text) + "')"
        CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Lists sales lines whose 採購下單 falls in the chosen range. For 3 units sold at 100 with cost 20
    ''' at rate 1.5, 利潤 is 300 − 90 = 210. Return lines have a negative 出庫, so they subtract.
    ''' BETWEEN compares text, so it follows date order only when 採購下單 is stored in the same
    ''' zero-padded form. In .NET format strings, "/" stands for the culture's date separator.
    ''' </summary>
    Friend Sub SQL_銷售控制表清單()
        ConnOpen()

        SQL1 = "SELECT      倉儲明細表.單據編號, 倉儲明細表.客戶編號, 客戶資料表.簡稱 AS 客戶, 倉儲明細表.供應商編號, 
                            供應商資料表.簡稱 AS 廠商, 倉儲明細表.料號, 物料資料庫.品名, 物料資料庫.尺寸, 
                            物料資料庫.材質, 倉儲明細表.售價 AS 銷售單價, 倉儲明細表.金額 * 倉儲明細表.匯率 AS 單位成本, 
                            倉儲明細表.出庫 AS 銷售數量, 倉儲明細表.售價 * 倉儲明細表.出庫 AS 銷售金額, 
                            倉儲明細表.金額 * 倉儲明細表.匯率 * 倉儲明細表.出庫 AS 銷售成本, 
                            倉儲明細表.售價 * 倉儲明細表.出庫 - 倉儲明細表.金額 * 倉儲明細表.匯率 * 倉儲明細表.出庫 AS 利潤,
                            倉儲明細表.採購下單 AS 下單日, 倉儲明細表.交期 AS 客戶交期, 倉儲明細表.出庫日期 AS 出貨日期, 倉儲明細表.備註
                 FROM       倉儲明細表 LEFT OUTER JOIN
                            供應商資料表 ON 倉儲明細表.供應商編號 = 供應商資料表.編號 LEFT OUTER JOIN
                            物料資料庫 ON 倉儲明細表.料號 = 物料資料庫.料號 LEFT OUTER JOIN
                            客戶資料表 ON 倉儲明細表.客戶編號 = 客戶資料表.編號
                 WHERE     (倉儲明細表.狀態 LIKE '銷售出庫') AND (倉儲明細表.公司編號 LIKE '%" + 公司編號 + "%') AND 
                           (倉儲明細表.採購下單 BETWEEN '" + Format(銷售控制表.開始日期_dtp.Value, "yyyy/MM/dd") + "' AND '" + Format(銷售控制表.結束日期_dtp.Value, "yyyy/MM/dd") + "')
                 ORDER BY   倉儲明細表.單據編號 DESC"

        CmdSet_For_DGV()
    End Sub

    ''' <summary>
    ''' Totals the same figures per customer short name. The INNER JOIN to 物料資料庫 leaves out lines
    ''' whose part is missing, which the detail list keeps. Customers that share a 簡稱 are merged
    ''' into one row.
    ''' </summary>
    Friend Sub SQL_銷售控制表彙總()
        ConnOpen()

        SQL1 = "SELECT    客戶資料表.簡稱 AS 客戶, SUM(倉儲明細表.售價 * 倉儲明細表.出庫) AS 銷售金額, 
                          SUM(倉儲明細表.金額 * 倉儲明細表.匯率 * 倉儲明細表.出庫) AS 銷售成本, 
                          SUM(倉儲明細表.售價 * 倉儲明細表.出庫 - 倉儲明細表.金額 * 倉儲明細表.匯率 * 倉儲明細表.出庫) AS 利潤
                FROM      倉儲明細表 INNER JOIN 物料資料庫 ON 倉儲明細表.料號 = 物料資料庫.料號 LEFT OUTER JOIN
                          客戶資料表 ON 倉儲明細表.客戶編號 = 客戶資料表.編號
                WHERE    (倉儲明細表.狀態 LIKE '銷售出庫') AND (倉儲明細表.公司編號 LIKE '%" + 公司編號 + "%') AND 
                         (倉儲明細表.採購下單 BETWEEN '" + Format(銷售控制表.開始日期_dtp.Value, "yyyy/MM/dd") + "' AND '" + Format(銷售控制表.結束日期_dtp.Value, "yyyy/MM/dd") + "')
                GROUP BY  客戶資料表.簡稱
                ORDER BY  客戶"

        CmdSet_For_DGV()
    End Sub


    ''' <summary>
    ''' Reads the print header for the bill in 列印用SQL. GROUP BY over all selected columns folds the
    ''' bill's lines into one row. Lines that differ in 訂單流水號, 業務 or 司機 each produce their own
    ''' header row.
    ''' </summary>
    Friend Sub SQL_列印_出貨單表頭()

        ConnOpen()

        SQL1 = "SELECT   客戶資料表.店名, 客戶資料表.電話, 客戶資料表.統編, 客戶資料表.送貨地址, 倉儲明細表.單據編號, 客戶資料表.聯絡人, 倉儲明細表.訂單流水號, 倉儲明細表.業務, 倉儲明細表.司機
                FROM     倉儲明細表 LEFT OUTER JOIN 客戶資料表 ON 倉儲明細表.客戶編號 = 客戶資料表.編號
                WHERE   (倉儲明細表.單據編號 LIKE '" + 列印用SQL + "')
                GROUP BY 客戶資料表.店名, 客戶資料表.電話, 客戶資料表.統編, 客戶資料表.送貨地址, 倉儲明細表.單據編號, 客戶資料表.聯絡人, 倉儲明細表.訂單流水號, 倉儲明細表.業務, 倉儲明細表.司機"
        CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Reads the printable lines of that bill under the single-letter aliases A, B, C, E, F and G.
    ''' The INNER JOIN omits lines whose part is not in 物料資料庫.
    ''' </summary>
    Friend Sub SQL_列印_出貨單清單()

        ConnOpen()

        SQL1 = "SELECT 倉儲明細表.料號 AS A, 物料資料庫.頁碼 AS B, 物料資料庫.品名 AS C, 倉儲明細表.出庫 AS E, 物料資料庫.尺寸 AS F, 倉儲明細表.售價 AS G
                FROM   倉儲明細表 INNER JOIN 物料資料庫 ON 倉儲明細表.料號 = 物料資料庫.料號
                WHERE (倉儲明細表.單據編號 LIKE '" + 列印用SQL + "') AND (狀態 LIKE '銷售出庫')"

        CmdSet_For_DGV()
    End Sub

    ''' <summary>
    ''' Saves the thirteen layout values A to M and the three values 表頭, 清單 and 表尾 from the form.
    ''' There is no WHERE clause, so the update sets every row of 出貨單套表欄位設定.
    ''' </summary>
    Friend Sub SQL_列印_出貨單邊界設定修改()

        ConnOpen()

        SQL1 = "UPDATE 出貨單套表欄位設定 SET A = '" + CStr(列印_出貨單.A_nud.Value) + "', B = '" + CStr(列印_出貨單.B_nud.Value) + "', C = '" + CStr(列印_出貨單.C_nud.Value) + "', D = '" + CStr(列印_出貨單.D_nud.Value) + "', E = '" + CStr(列印_出貨單.E_nud.Value) + "', F = '" + CStr(列印_出貨單.F_nud.Value) + "', G = '" + CStr(列印_出貨單.G_nud.Value) + "', H = '" + CStr(列印_出貨單.H_nud.Value) + "', I = '" + CStr(列印_出貨單.I_nud.Value) + "', J = '" + CStr(列印_出貨單.J_nud.Value) + "', K = '" + CStr(列印_出貨單.K_nud.Value) + "', L = '" + CStr(列印_出貨單.L_nud.Value) + "', M = '" + CStr(列印_出貨單.M_nud.Value) + "', 表頭 = '" + CStr(列印_出貨單.N1_nud.Value) + "', 清單 = '" + CStr(列印_出貨單.N2_nud.Value) + "', 表尾 = '" + CStr(列印_出貨單.N3_nud.Value) + "'"

        CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Reads all rows of the layout table, using the same sixteen columns that the save writes.
    ''' </summary>
    Friend Sub SQL_列印_出貨單邊界設定讀取()

        ConnOpen()

        SQL1 = "SELECT  A, B, C, D, E, F, G, H, I, J, K, L, M, 表頭, 清單, 表尾 FROM 出貨單套表欄位設定"

        CmdSet_For_dr()

    End Sub


    ''' <summary>
    ''' Reads the retail customer fields for the bill being printed, found through the 出貨單號 stored
    ''' by the retail inserts.
    ''' </summary>
    Friend Sub SQL_列印_出貨單表頭_零售()
        ConnOpen()

        SQL1 = "SELECT 客戶名稱, 統一編號, 送貨地址, 電話 FROM   零售客戶記錄表 WHERE (出貨單號 LIKE '" + 列印用SQL + "')"

        CmdSet_For_dr()
    End Sub

    ''' <summary>
    ''' Repair-bill version of 出貨單申請清單. It uses the same stock computation and the same four-way
    ''' filter, driven by the repair form's controls.
    ''' </summary>
    Friend Sub SQL_維修單申請清單()
        ConnOpen()

        If 維修單申請.依供應商排序_ch.Checked = True Then
            KKKJJ = "ORDER BY   供應商資料表.簡稱, 倉儲明細表.料號"
        Else
            KKKJJ = "ORDER BY   倉儲明細表.料號, 供應商資料表.簡稱"
        End If

        If (維修單申請.物料關鍵字_tb.Text = "" And 維修單申請.頁碼_cb.Text = "") Then
            KKKJJ2 = ""
        ElseIf (維修單申請.物料關鍵字_tb.Text <> "" And 維修單申請.頁碼_cb.Text = "") Then
            KKKJJ2 = " AND (物料資料庫.品名 LIKE '%" + 維修單申請.物料關鍵字_tb.Text + "%') "
        ElseIf (維修單申請.物料關鍵字_tb.Text = "" And 維修單申請.頁碼_cb.Text <> "") Then
            KKKJJ2 = " AND (物料資料庫.頁碼 LIKE '" + 維修單申請.頁碼_cb.Text + "%') "
        ElseIf (維修單申請.物料關鍵字_tb.Text <> "" And 維修單申請.頁碼_cb.Text <> "") Then
            KKKJJ2 = " AND (物料資料庫.品名 LIKE '%" + 維修單申請.物料關鍵字_tb.Text + "%' AND 物料資料庫.頁碼 LIKE '" + 維修單申請.頁碼_cb.Text + "%') "
        End If

        SQL1 = "SELECT      供應商資料表.簡稱 AS 供應商, 倉儲明細表.供應商編號, 倉儲明細表.料號, 物料資料庫.品名, 物料資料庫.尺寸, 物料資料庫.材質, 
                            SUM(倉儲明細表.金額 * 倉儲明細表.匯率 * 倉儲明細表.入庫) / SUM(倉儲明細表.入庫) AS 加權成本_台幣, SUM(倉儲明細表.入庫) - SUM(倉儲明細表.出庫) AS 庫存, 
                           (SUM(倉儲明細表.入庫) - SUM(倉儲明細表.出庫)) * (SUM(倉儲明細表.金額 * 倉儲明細表.匯率 * 倉儲明細表.入庫) / SUM(倉儲明細表.入庫)) AS 庫存成本_台幣, 
                            WW.未入庫, WW.未入庫 * (SUM(倉儲明細表.金額 * 倉儲明細表.匯率 * 倉儲明細表.入庫) / SUM(倉儲明細表.入庫)) AS 在途成本_台幣, QQ.未出庫, 
                            QQ.未出庫 * (SUM(倉儲明細表.金額 * 倉儲明細表.匯率 * 倉儲明細表.入庫) / SUM(倉儲明細表.入庫))  AS 備貨成本_台幣, QQ.未出庫 AS 可領用, 物料資料庫.售價
                 FROM       倉儲明細表 LEFT OUTER JOIN 物料資料庫 ON 倉儲明細表.料號 = 物料資料庫.料號 LEFT OUTER JOIN 供應商資料表 ON 倉儲明細表.供應商編號 = 供應商資料表.編號 FULL OUTER JOIN
                                (SELECT     供應商編號, 料號, SUM(出庫) AS 未出庫
                                 FROM       倉儲明細表 AS 倉儲明細表_2
                                 WHERE     (倉儲作業 LIKE '') AND (狀態 LIKE '%出庫') AND (公司編號 LIKE '%" + 公司編號 + "%')
                                 GROUP BY   供應商編號, 料號) AS QQ ON 倉儲明細表.供應商編號 = QQ.供應商編號 AND 
                            倉儲明細表.料號 = QQ.料號 FULL OUTER JOIN
                                (SELECT     供應商編號, 料號, SUM(入庫) AS 未入庫
                                  FROM      倉儲明細表 AS 倉儲明細表_1
                                  WHERE    (倉儲作業 LIKE '') AND (狀態 LIKE '%入庫') AND (公司編號 LIKE '%" + 公司編號 + "%')
                                  GROUP BY  供應商編號, 料號) AS WW ON 倉儲明細表.供應商編號 = WW.供應商編號 AND 
                            倉儲明細表.料號 = WW.料號
                 WHERE     (倉儲明細表.倉儲作業 NOT LIKE '') AND (倉儲明細表.公司編號 LIKE '%" + 公司編號 + "%') AND (倉儲明細表.倉名編號 LIKE '%" + 維修單申請.倉庫編號_tb.Text + "%') " + KKKJJ2 + "
                 GROUP BY   供應商資料表.簡稱, 倉儲明細表.供應商編號, 倉儲明細表.料號, 物料資料庫.品名, 物料資料庫.尺寸, 物料資料庫.材質, WW.未入庫, QQ.未出庫, 物料資料庫.售價
                 HAVING    (SUM(倉儲明細表.入庫) - SUM(倉儲明細表.出庫) > 0) " + KKKJJ + ""

        CmdSet_For_DGV()
    End Sub

    ''' <summary>
    ''' Lists repair bills one row per header. Only two radio combinations are handled; if neither
    ''' holds, KKKJJ3 keeps its earlier value. Unlike the shipping summary, there is no 出庫 &gt;= 0
    ''' condition.
    ''' </summary>
    Friend Sub SQL_維修單申請_彙總()
        ConnOpen()

        If (維修單申請.未出庫的維修單_rb.Checked = True And 維修單申請.已出庫的維修單_rb.Checked = False) Then
            KKKJJ3 = "(倉儲明細表.出庫日期 LIKE N'') AND (倉儲明細表.狀態 LIKE '維修出庫') "
        ElseIf (維修單申請.未出庫的維修單_rb.Checked = False And 維修單申請.已出庫的維修單_rb.Checked = True) Then
            KKKJJ3 = "(倉儲明細表.出庫日期 NOT LIKE N'') AND (倉儲明細表.狀態 LIKE '維修出庫') "
        End If


        SQL1 = "SELECT     倉儲明細表.單據編號, 倉儲明細表.採購下單 AS 銷售下單, 倉儲明細表.客戶編號, 客戶資料表.簡稱, 倉儲明細表.狀態, 倉儲明細表.交期 AS 客戶交期, 
                           倉儲明細表.業務, 倉儲明細表.業務比例, 倉儲明細表.司機, 倉儲明細表.司機比例
                FROM       倉儲明細表 INNER JOIN 客戶資料表 ON 倉儲明細表.客戶編號 = 客戶資料表.編號
                WHERE     (倉儲明細表.公司編號 LIKE '%" + 公司編號 + "%') AND " + KKKJJ3 + "
                GROUP BY   倉儲明細表.單據編號, 倉儲明細表.採購下單, 倉儲明細表.客戶編號, 客戶資料表.簡稱, 倉儲明細表.狀態, 倉儲明細表.交期, 
                           倉儲明細表.業務, 倉儲明細表.業務比例, 倉儲明細表.司機, 倉儲明細表.司機比例
                ORDER BY   倉儲明細表.單據編號 DESC"

        CmdSet_For_DGV()

    End Sub

    ''' <summary>
    ''' Lists the lines of one repair bill. It has no 出庫 &gt;= 0 filter, so negative lines also
    ''' appear.
    ''' </summary>
    Friend Sub SQL_維修單申請_清單()

        ConnOpen()

        SQL1 = "SELECT      倉儲明細表.資料流水號, 倉儲明細表.資料流水號 AS 項次, 倉儲明細表.料號, 物料資料庫.品名, 物料資料庫.尺寸, 物料資料庫.材質, 倉儲明細表.出庫 AS 數量, 倉儲明細表.售價, 
                            倉儲明細表.匯率, 倉儲明細表.金額 * 倉儲明細表.匯率 AS 台幣單價, 倉儲明細表.金額 * 倉儲明細表.匯率 * 倉儲明細表.出庫 AS 出貨成本_台幣, 倉儲明細表.備註, 倉儲明細表.出庫日期, 
                            倉儲分區控制表.倉名, 倉儲明細表.金額 AS 單價
                FROM        倉儲明細表 INNER JOIN 倉儲分區控制表 ON 倉儲明細表.倉名編號 = 倉儲分區控制表.倉名編號 LEFT OUTER JOIN 物料資料庫 ON 倉儲明細表.料號 = 物料資料庫.料號
                WHERE      (倉儲明細表.公司編號 LIKE '%" + 公司編號 + "%') AND (倉儲明細表.單據編號 LIKE N'" + 維修單申請.單據編號_tb.Text + "') AND (倉儲明細表.狀態 LIKE N'維修出庫')
                ORDER BY    倉儲明細表.料號 "

        CmdSet_For_DGV()

    End Sub


    ''' <summary>
    ''' Reads the retail record saved for the current repair bill through 出貨單號.
    ''' </summary>
    Friend Sub SQL_維修單申請_客戶資料_零售二()
        ConnOpen()

        SQL1 = "SELECT 零售流水號, 客戶名稱, 統一編號, 郵遞區號, 店面地址, 送貨地址, 手機, 電話, 傳真, 出貨單號, 公司編號 FROM 零售客戶記錄表 WHERE (出貨單號 LIKE N'" + 維修單申請.單據編號_tb.Text + "')"

        CmdSet_For_dr()
    End Sub

    ''' <summary>
    ''' Same as the shipping customer lookup, except that it returns 聯絡人 in place of 店面地址郵遞區號.
    ''' </summary>
    Friend Sub SQL_維修單申請_客戶資料_銷售二()
        ConnOpen()

        SQL1 = "SELECT  客戶資料表.店名, 客戶資料表.手機, 客戶資料表.電話, 客戶資料表.傳真, 客戶資料表.統編, 客戶資料表.聯絡人, 客戶資料表.店面地址, 客戶資料表.送貨地址,  MJ付款方式.付款方式
                    FROM    客戶資料表 INNER JOIN MJ付款方式 ON 客戶資料表.付款方式 = MJ付款方式.編號
                    WHERE  (客戶資料表.編號 LIKE N'" + 維修單申請.客戶編號_cb.Text + "')"

        CmdSet_For_dr()
    End Sub

    ''' <summary>
    ''' Finds customers whose 簡稱 contains PA anywhere, sorted by 簡稱.
    ''' </summary>
    Friend Sub SQL_維修單申請_客戶資料表關鍵字查詢()

        ConnOpen()

        SQL1 = "SELECT 編號, 簡稱 FROM 客戶資料表 WHERE (簡稱 LIKE '%" + PA + "%') ORDER BY 簡稱"
        CmdSet_For_dr()

    End Sub


    ''' <summary>
    ''' Stores the retail record for a repair bill. The repair address goes into 送貨地址, while 郵遞區號,
    ''' 店面地址, 手機 and 傳真 are written empty.
    ''' </summary>
    Friend Sub SQL_維修單申請_零售客戶記錄表新增()
        ConnOpen()

        SQL1 = "INSERT INTO 零售客戶記錄表 (零售流水號, 客戶名稱, 統一編號, 郵遞區號, 店面地址, 送貨地址, 手機, 電話, 傳真, 出貨單號, 公司編號) 
                VALUES (N'" + PA1 + "',N'" + SqlStr(維修單申請.客戶公司_tb.Text) + "',N'" + SqlStr(維修單申請.統編_tb.Text) + "',N'',N'',N'" + SqlStr(維修單申請.維修地址_tb.Text) + "',N'',N'" + SqlStr(維修單申請.電話_tb.Text) + "',N'',N'" + SqlStr(維修單申請.單據編號_tb.Text) + "',N'" + 公司編號 + "')"

        CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Deletes the retail records tied to the repair bill. SQL字串_LIKE makes the bill number match
    ''' literally, so a number containing % or _ does not match other bills' records.
    ''' </summary>
    Friend Sub SQL_維修單申請_零售客戶記錄表刪除()
        ConnOpen()

        SQL1 = "DELETE FROM 零售客戶記錄表 WHERE (出貨單號 LIKE N'" + SQL字串_LIKE(維修單申請.單據編號_tb.Text) + "')"

        CmdSet_For_dr()
    End Sub


    ''' <summary>
    ''' Lists repair lines awaiting confirmation: status 維修出庫 and an empty 出庫日期. It uses the same
    ''' joins as the sales confirmation list.
    ''' </summary>
    Friend Sub SQL_維修單出庫確認清單()

        ConnOpen()

        SQL1 = "SELECT      倉儲明細表.資料流水號, 倉儲明細表.單據編號, 倉儲明細表.料號, 物料資料庫.品名, 物料資料庫.尺寸, 物料資料庫.材質, 倉儲明細表.出庫 AS 準備出庫數量, 倉儲明細表.備註, 
                            倉儲明細表.採購下單 AS 客戶下單, 倉儲明細表.出庫日期, MJ選擇按鈕.選擇, 倉儲明細表.狀態, 倉儲分區控制表.倉名, 倉儲明細表.訂單流水號, 訂單控制表.出貨備齊, 
                            訂單明細表.資料流水號 AS 訂單明細流水, 倉儲明細表.業務, 倉儲明細表.業務比例, 倉儲明細表.司機, 倉儲明細表.司機比例
                FROM        倉儲明細表 LEFT OUTER JOIN 訂單明細表 ON 倉儲明細表.單據編號 = 訂單明細表.出貨單號 AND 倉儲明細表.料號 = 訂單明細表.料號 AND 倉儲明細表.訂單流水號 = 訂單明細表.訂單流水號 
                            LEFT OUTER JOIN 訂單控制表 ON 倉儲明細表.訂單流水號 = 訂單控制表.訂單流水號 LEFT OUTER JOIN 倉儲分區控制表 ON 倉儲明細表.倉名編號 = 倉儲分區控制表.倉名編號 LEFT OUTER JOIN
                            MJ選擇按鈕 ON 倉儲明細表.資料流水號 = MJ選擇按鈕.按鈕 LEFT OUTER JOIN 物料資料庫 ON 倉儲明細表.料號 = 物料資料庫.料號
                WHERE      (倉儲明細表.狀態 LIKE '維修出庫') AND (倉儲明細表.出庫日期 LIKE '') AND (倉儲明細表.公司編號 LIKE '%" + 公司編號 + "%')
                ORDER BY    倉儲明細表.單據編號"

        CmdSet_For_DGV()

    End Sub


    ''' <summary>
    ''' Confirms a repair line the same way a sales line is confirmed, writing DTP into 出庫日期 and
    ''' 倉儲作業. It is limited to rows with status 維修出庫.
    ''' </summary>
    Friend Sub SQL_出貨確認_倉儲明細表_維修單出庫確認()

        ConnOpen()

        SQL1 = "UPDATE 倉儲明細表 SET 出庫日期 = N'" + DTP + "', 倉儲作業 = N'" + DTP + "' WHERE (資料流水號 LIKE N'" + PA1 + "')  AND (狀態 LIKE '維修出庫')"
        CmdSet_For_dr()

    End Sub


    ''' <summary>
    ''' Lists confirmed sales bills, meaning those with a filled 出庫日期, as the bills a return can be
    ''' raised against.
    ''' </summary>
    Friend Sub SQL_銷售退貨申請_彙總()
        ConnOpen()

        SQL1 = "SELECT     倉儲明細表.單據編號, 倉儲明細表.採購下單 AS 銷售下單, 倉儲明細表.客戶編號, 客戶資料表.簡稱, 倉儲明細表.狀態, 倉儲明細表.交期 AS 客戶交期, 
                           倉儲明細表.業務, 倉儲明細表.業務比例, 倉儲明細表.司機, 倉儲明細表.司機比例
                FROM       倉儲明細表 INNER JOIN 客戶資料表 ON 倉儲明細表.客戶編號 = 客戶資料表.編號
                WHERE     (倉儲明細表.公司編號 LIKE '%" + 公司編號 + "%') AND (倉儲明細表.出庫日期 NOT LIKE N'') AND (倉儲明細表.狀態 LIKE '銷售出庫') 
                GROUP BY   倉儲明細表.單據編號, 倉儲明細表.採購下單, 倉儲明細表.客戶編號, 客戶資料表.簡稱, 倉儲明細表.狀態, 倉儲明細表.交期, 
                           倉儲明細表.業務, 倉儲明細表.業務比例, 倉儲明細表.司機, 倉儲明細表.司機比例
                ORDER BY   倉儲明細表.單據編號 DESC"

        CmdSet_For_DGV()
    End Sub

    ''' <summary>
    ''' Lists the lines of the bill chosen for return. 供應商編號 is added so that a new return row can
    ''' carry it.
    ''' </summary>
    Friend Sub SQL_銷售退貨申請_清單()

        ConnOpen()

        SQL1 = "SELECT      倉儲明細表.資料流水號, 倉儲明細表.資料流水號 AS 項次, 倉儲明細表.料號, 物料資料庫.品名, 物料資料庫.尺寸, 物料資料庫.材質, 倉儲明細表.出庫 AS 數量, 倉儲明細表.售價, 
                            倉儲明細表.匯率, 倉儲明細表.金額 * 倉儲明細表.匯率 AS 台幣單價, 倉儲明細表.金額 * 倉儲明細表.匯率 * 倉儲明細表.出庫 AS 出貨成本_台幣, 倉儲明細表.備註, 倉儲明細表.出庫日期, 
                            倉儲分區控制表.倉名, 倉儲明細表.金額 AS 單價, 倉儲明細表.供應商編號
                FROM        倉儲明細表 INNER JOIN 倉儲分區控制表 ON 倉儲明細表.倉名編號 = 倉儲分區控制表.倉名編號 LEFT OUTER JOIN 物料資料庫 ON 倉儲明細表.料號 = 物料資料庫.料號
                WHERE      (倉儲明細表.公司編號 LIKE '%" + 公司編號 + "%') AND (倉儲明細表.單據編號 LIKE N'" + 銷售退貨申請.單據編號_tb.Text + "') AND (倉儲明細表.狀態 LIKE N'銷售出庫')
                ORDER BY    倉儲明細表.料號 "

        CmdSet_For_DGV()

    End Sub

    ''' <summary>
    ''' Writes a return line into 倉儲明細表. PA1 to PA9 and NU1 to NU5 fill the columns in the listed
    ''' order, and 入庫日期, 出庫日期, 備註 and 倉儲作業 are written empty. With a negative 出庫 and status 銷售出庫,
    ''' the empty 出庫日期 places the row in 銷售退貨確認清單. The empty 倉儲作業 counts it in the pending 未出庫 sums
    ''' until it is confirmed.
    ''' </summary>
    Friend Sub SQL_銷售退貨申請_倉儲明細表新增()


        ConnOpen()

        SQL1 = "INSERT INTO 倉儲明細表 (資料流水號, 單據編號, 供應商編號, 料號, 金額, 匯率, 入庫, 出庫, 狀態, 採購下單, 入庫日期, 出庫日期, 備註, 倉儲作業, 客戶編號, 售價, 公司編號, 
                                        倉名編號, 交期, 業務, 業務比例, 司機, 司機比例) 
                VALUES (N'" + PA1 + "'  ,N'" + PA2 + "',N'" + PA3 + "',  N'" + PA4 + "',N'" + CStr(NU1) + "', N'" + CStr(NU2) + "',N'" + CStr(NU3) + "',N'" + CStr(NU4) + "',N'" + PA5 + "'," +
                        "N'" + PA6 + "',N'',N'',N'',N'',N'" + PA7 + "',N'" + CStr(NU5) + "',N'" + 公司編號 + "',N'" + PA8 + "',N'" + PA9 + "'," +
                       " N'" + SqlStr(銷售退貨申請.業務_cb.Text) + "', N'" + SqlStr(銷售退貨申請.業務比例_cb.Text) + "', N'" + SqlStr(銷售退貨申請.司機_cb.Text) + "', N'" + SqlStr(銷售退貨申請.司機比例_cb.Text) + "')"

        CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Return-form copy of the payment method lookup, keyed on this form's customer box.
    ''' </summary>
    Friend Sub SQL_銷售退貨申請_客戶資料_零售一()
        ConnOpen()

        SQL1 = "SELECT  MJ付款方式.付款方式 FROM 客戶資料表 INNER JOIN MJ付款方式 ON 客戶資料表.付款方式 = MJ付款方式.編號 WHERE (客戶資料表.編號 LIKE N'" + 銷售退貨申請.客戶編號_cb.Text + "')"

        CmdSet_For_dr()
    End Sub
    ''' <summary>
    ''' Reads the retail record for the bill shown on the return form.
    ''' </summary>
    Friend Sub SQL_銷售退貨申請_客戶資料_零售二()
        ConnOpen()

        SQL1 = "SELECT 零售流水號, 客戶名稱, 統一編號, 郵遞區號, 店面地址, 送貨地址, 手機, 電話, 傳真, 出貨單號, 公司編號 FROM 零售客戶記錄表 WHERE (出貨單號 LIKE N'" + 銷售退貨申請.單據編號_tb.Text + "')"

        CmdSet_For_dr()
    End Sub

    ''' <summary>
    ''' Return-form copy of the customer detail lookup, with the same INNER JOIN on the payment
    ''' code.
    ''' </summary>
    Friend Sub SQL_銷售退貨申請_客戶資料_銷售二()
        ConnOpen()

        SQL1 = "SELECT  客戶資料表.店名, 客戶資料表.手機, 客戶資料表.電話, 客戶資料表.傳真, 客戶資料表.統編, 客戶資料表.店面地址郵遞區號, 客戶資料表.店面地址, 客戶資料表.送貨地址,  MJ付款方式.付款方式
                    FROM    客戶資料表 INNER JOIN MJ付款方式 ON 客戶資料表.付款方式 = MJ付款方式.編號
                    WHERE  (客戶資料表.編號 LIKE N'" + 銷售退貨申請.客戶編號_cb.Text + "')"

        CmdSet_For_dr()
    End Sub

    ''' <summary>
    ''' Lists bills that contain return lines, which are found as 銷售出庫 rows with a negative 出庫.
    ''' </summary>
    Friend Sub SQL_銷售退貨清單_彙總()
        ConnOpen()

        SQL1 = "SELECT     倉儲明細表.單據編號, 倉儲明細表.採購下單 AS 銷售下單, 倉儲明細表.客戶編號, 客戶資料表.簡稱, 倉儲明細表.狀態, 倉儲明細表.交期 AS 客戶交期, 
                           倉儲明細表.業務, 倉儲明細表.業務比例, 倉儲明細表.司機, 倉儲明細表.司機比例
                FROM       倉儲明細表 INNER JOIN 客戶資料表 ON 倉儲明細表.客戶編號 = 客戶資料表.編號
                WHERE     (倉儲明細表.公司編號 LIKE '%" + 公司編號 + "%') AND (倉儲明細表.狀態 LIKE '銷售出庫') AND (倉儲明細表.出庫 < 0)
                GROUP BY   倉儲明細表.單據編號, 倉儲明細表.採購下單, 倉儲明細表.客戶編號, 客戶資料表.簡稱, 倉儲明細表.狀態, 倉儲明細表.交期, 
                           倉儲明細表.業務, 倉儲明細表.業務比例, 倉儲明細表.司機, 倉儲明細表.司機比例
                ORDER BY   倉儲明細表.單據編號 DESC"

        CmdSet_For_DGV()
    End Sub

    ''' <summary>
    ''' Lists the return lines of one bill. 出貨成本_台幣 comes out negative because 出庫 is below zero; for
    ''' example, −2 at a 台幣單價 of 120 gives −240.
    ''' </summary>
    Friend Sub SQL_銷售退貨清單_清單()
        ConnOpen()

        SQL1 = "SELECT      倉儲明細表.資料流水號, 倉儲明細表.資料流水號 AS 項次, 倉儲明細表.料號, 物料資料庫.品名, 物料資料庫.尺寸, 物料資料庫.材質, 倉儲明細表.出庫 AS 數量, 倉儲明細表.售價, 
                            倉儲明細表.匯率, 倉儲明細表.金額 * 倉儲明細表.匯率 AS 台幣單價, 倉儲明細表.金額 * 倉儲明細表.匯率 * 倉儲明細表.出庫 AS 出貨成本_台幣, 倉儲明細表.備註, 倉儲明細表.出庫日期, 
                            倉儲分區控制表.倉名, 倉儲明細表.金額 AS 單價, 倉儲明細表.供應商編號
                FROM        倉儲明細表 INNER JOIN 倉儲分區控制表 ON 倉儲明細表.倉名編號 = 倉儲分區控制表.倉名編號 LEFT OUTER JOIN 物料資料庫 ON 倉儲明細表.料號 = 物料資料庫.料號
                WHERE      (倉儲明細表.公司編號 LIKE '%" + 公司編號 + "%') AND (倉儲明細表.單據編號 LIKE N'" + 銷售退貨清單.單據編號_tb.Text + "') AND 
                           (倉儲明細表.狀態 LIKE N'銷售出庫') AND (倉儲明細表.出庫 < 0)
                ORDER BY    倉儲明細表.料號 "

        CmdSet_For_DGV()

    End Sub

    ''' <summary>
    ''' Payment method lookup for the return-list form's customer.
    ''' </summary>
    Friend Sub SQL_銷售退貨清單_客戶資料_零售一()
        ConnOpen()

        SQL1 = "SELECT  MJ付款方式.付款方式 FROM 客戶資料表 INNER JOIN MJ付款方式 ON 客戶資料表.付款方式 = MJ付款方式.編號 WHERE (客戶資料表.編號 LIKE N'" + 銷售退貨清單.客戶編號_cb.Text + "')"

        CmdSet_For_dr()
    End Sub
    ''' <summary>
    ''' Reads the retail record for the bill selected on the return-list form.
    ''' </summary>
    Friend Sub SQL_銷售退貨清單_客戶資料_零售二()
        ConnOpen()

        SQL1 = "SELECT 零售流水號, 客戶名稱, 統一編號, 郵遞區號, 店面地址, 送貨地址, 手機, 電話, 傳真, 出貨單號, 公司編號 FROM 零售客戶記錄表 WHERE (出貨單號 LIKE N'" + 銷售退貨清單.單據編號_tb.Text + "')"

        CmdSet_For_dr()
    End Sub

    ''' <summary>
    ''' Customer detail lookup for the return-list form.
    ''' </summary>
    Friend Sub SQL_銷售退貨清單_客戶資料_銷售二()
        ConnOpen()

        SQL1 = "SELECT  客戶資料表.店名, 客戶資料表.手機, 客戶資料表.電話, 客戶資料表.傳真, 客戶資料表.統編, 客戶資料表.店面地址郵遞區號, 客戶資料表.店面地址, 客戶資料表.送貨地址,  MJ付款方式.付款方式
                    FROM    客戶資料表 INNER JOIN MJ付款方式 ON 客戶資料表.付款方式 = MJ付款方式.編號
                    WHERE  (客戶資料表.編號 LIKE N'" + 銷售退貨清單.客戶編號_cb.Text + "')"

        CmdSet_For_dr()
    End Sub

    ''' <summary>
    ''' Lists return lines awaiting confirmation: status 銷售出庫, a negative 出庫 and an empty 出庫日期.
    ''' </summary>
    Friend Sub SQL_銷售退貨確認清單()

        ConnOpen()

        SQL1 = "SELECT      倉儲明細表.資料流水號, 倉儲明細表.單據編號, 倉儲明細表.料號, 物料資料庫.品名, 物料資料庫.尺寸, 物料資料庫.材質, 倉儲明細表.出庫 AS 準備出庫數量, 倉儲明細表.備註, 
                            倉儲明細表.採購下單 AS 客戶下單, 倉儲明細表.出庫日期, MJ選擇按鈕.選擇, 倉儲明細表.狀態, 倉儲分區控制表.倉名, 倉儲明細表.訂單流水號, 訂單控制表.出貨備齊, 
                            訂單明細表.資料流水號 AS 訂單明細流水, 倉儲明細表.業務, 倉儲明細表.業務比例, 倉儲明細表.司機, 倉儲明細表.司機比例
                FROM        倉儲明細表 LEFT OUTER JOIN 訂單明細表 ON 倉儲明細表.單據編號 = 訂單明細表.出貨單號 AND 倉儲明細表.料號 = 訂單明細表.料號 AND 倉儲明細表.訂單流水號 = 訂單明細表.訂單流水號 
                            LEFT OUTER JOIN 訂單控制表 ON 倉儲明細表.訂單流水號 = 訂單控制表.訂單流水號 LEFT OUTER JOIN 倉儲分區控制表 ON 倉儲明細表.倉名編號 = 倉儲分區控制表.倉名編號 LEFT OUTER JOIN
                            MJ選擇按鈕 ON 倉儲明細表.資料流水號 = MJ選擇按鈕.按鈕 LEFT OUTER JOIN 物料資料庫 ON 倉儲明細表.料號 = 物料資料庫.料號
                WHERE      (倉儲明細表.狀態 LIKE '銷售出庫') AND (倉儲明細表.出庫日期 LIKE '') AND (倉儲明細表.公司編號 LIKE '%" + 公司編號 + "%') AND (倉儲明細表.出庫 < 0)
                ORDER BY    倉儲明細表.單據編號"

        CmdSet_For_DGV()

    End Sub

    ''' <summary>
    ''' Confirms a return line exactly as a sales line is confirmed. Its negative 出庫 then lowers the
    ''' settled 出庫 sums, which raises stock.
    ''' </summary>
    Friend Sub SQL_銷售退貨確認_倉儲明細表_銷售出庫確認()

        ConnOpen()

        SQL1 = "UPDATE 倉儲明細表 SET 出庫日期 = N'" + DTP + "', 倉儲作業 = N'" + DTP + "' WHERE (資料流水號 LIKE N'" + PA1 + "')  AND (狀態 LIKE '銷售出庫')"
        CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Same header update as 出貨確認_訂單控制表_出貨情況, used by the return confirmation.
    ''' </summary>
    Friend Sub SQL_銷售退貨確認_訂單控制表_出貨情況()

        ConnOpen()

        SQL1 = "UPDATE 訂單控制表 SET 出貨情況 = N'" + PA1 + "' WHERE (訂單流水號 LIKE N'" + PA + "')"
        CmdSet_For_dr()

    End Sub

    ''' <summary>
    ''' Sets 出貨情況 on every detail line of order PA.
    ''' </summary>
    Friend Sub SQL_銷售退貨確認_訂單明細表_出貨情況一()

        ConnOpen()

        SQL1 = "UPDATE 訂單明細表 SET 出貨情況 = N'" + PA1 + "' WHERE (訂單流水號 LIKE N'" + PA + "')"
        CmdSet_For_dr()

    End Sub
    ''' <summary>
    ''' Sets 出貨情況 only on the detail line whose 資料流水號 is PA.
    ''' </summary>
    Friend Sub SQL_銷售退貨確認_訂單明細表_出貨情況二()

        ConnOpen()

        SQL1 = "UPDATE 訂單明細表 SET 出貨情況 = N'" + PA1 + "' WHERE (資料流水號 LIKE N'" + PA + "')"
        CmdSet_For_dr()

    End Sub
End Module
End Namespace

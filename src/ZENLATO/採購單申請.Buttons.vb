' Runs the purchase-order form's buttons: it checks and adds items to a purchase document, makes
' new document numbers, changes the exchange rate on every detail row, deletes items not yet
' received, copies a document, searches suppliers and writes the order to an Excel sheet. The
' handlers pass values through shared fields such as PA, PA1–PA9 and NU1–NU5, which are filled
' just before each SQL_ call, and conn is closed after the query results are read. The add and
' copy handlers find a free document number with the same suffix probe, and most handlers end by
' reloading grids through Set_單據明細, Set_採購清單 or Set_物料清單.
Imports Microsoft.Office.Interop
Namespace ZENLATO
Partial Public Class 採購單申請
    Inherits System.Windows.Forms.Form

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles 新增物料_bt.Click

        ' The checks run in a fixed order and stop at the first failure: item, supplier, exchange
        ' rate, purchase amount, then quantity, so only one message is shown per click.
        If 料號_tb.Text = "" Then
            MsgBox("料號沒有選擇!!")
        Else
            If 供應商編號_cb.Text = "" Then
                MsgBox("供應商沒有選擇!!")
            Else
                If 匯率_nud.Value = 0 Then
                    MsgBox("匯率不可為零!!")
                Else
                    If 採購金額_nud.Value = 0 Then
                        MsgBox("採購金額沒有數值，請主管先新增完才可以加入採購單!!")
                    Else
                        If 申請數_nud.Value = 0 Then
                            MsgBox("數量不可為零!!")
                        Else
                            ' An empty document number means a new document: a number is made and
                            ' the header is saved before the item is added. Otherwise the item is
                            ' only appended to the current document.
                            If 單據編號_tb.Text = "" Then
                                ' Unless 非當天日期_ch is checked, the order date is forced to today
                                ' before Set_日期格式轉換 runs.
                                If 非當天日期_ch.Checked = True Then

                                Else
                                    採購下單_dtp.Value = Today
                                End If
                                Set_日期格式轉換()
                                Dim N As Integer
                                ' Tries suffixes 1 to 999 padded to three digits: N=7 gives
                                ' "-007", N=42 gives "-042" and N=123 gives "-123", each after
                                ' "WD-" and DTP1.
                                For j As Integer = 1 To 999
                                    N = 0 + j
                                    If N < 10 Then
                                        單據編號_tb.Text = "WD-" & DTP1 & "-00" & CStr(N)
                                    ElseIf N > 9 And N < 100 Then
                                        單據編號_tb.Text = "WD-" & DTP1 & "-0" & CStr(N)
                                    ElseIf N > 99 Then
                                        單據編號_tb.Text = "WD-" & DTP1 & "-" & CStr(N)
                                    End If
                                    PA1 = 單據編號_tb.Text
                                    SQL_倉儲明細表生成單據編號()
                                    ' When dr.Read returns True the number is treated as taken and
                                    ' the next suffix is tried. Otherwise setting j to 999 makes
                                    ' Next step past the bound, so the loop ends with this number
                                    ' left in 單據編號_tb.
                                    If dr.Read Then

                                    Else
                                        j = 999
                                        conn.Close()
                                    End If
                                    conn.Close()
                                Next

                                ' ESTR is read right after Set_自動生成流水號 and becomes the selected
                                ' serial number before 存檔1 and Set_新增明細 run.
                                Set_自動生成流水號()
                                選擇_tb.Text = ESTR
                                conn.Close()
                                存檔1()
                                Set_新增明細()
                                ' Only the new-document branch reloads the purchase list, because
                                ' a new number has just been added to it.
                                Set_採購清單()
                            Else
                                ' The date is converted here without resetting the picker, so an
                                ' existing document keeps its chosen date.
                                Set_日期格式轉換()
                                Set_自動生成流水號()
                                選擇_tb.Text = ESTR
                                conn.Close()
                                存檔1()
                                Set_新增明細()
                            End If
                            申請數_nud.Value = 0
                        End If
                    End If
                End If
            End If
        End If

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles 修改匯率_bt.Click
        Dim NN As Integer = 明細_dgv.Rows.Count - 1
        ' Updates every grid row by its 資料流水號 with the one rate from 匯率_nud. 資料數 is reset to the
        ' row count each pass before MyModule1.進度條 runs.
        For i As Integer = 0 To NN
            資料數 = 明細_dgv.Rows.Count
            MyModule1.進度條()
            NU1 = 匯率_nud.Value
            PA1 = CType(明細_dgv.Rows(i).Cells.Item("資料流水號").Value, String)
            SQL_採購單申請_倉儲明細表匯率修改()
            conn.Close()
        Next
        ' The progress bar and 最終數 are cleared after the loop so the next batch starts from zero.
        ZENLATO.ToolStripProgressBar1.Value = 0
        最終數 = 0
        Set_單據明細()
        MsgBox("資料修改，存檔完畢 。")
    End Sub

    ''' <summary>
    ''' Clears the header fields and the detail grid and its ds2 data, reloads both combo lists and
    ''' the purchase and material lists, then clicks the unreceived-documents radio button so its
    ''' handler runs as well.
    ''' </summary>
    Private Sub 新增_bt_Click(sender As Object, e As EventArgs) Handles 新增_bt.Click
        If 非當天日期_ch.Checked = True Then

        Else
            採購下單_dtp.Value = Today
        End If
        單據編號_tb.Text = ""
        總金額_tb.Text = "0"
        選擇_tb.Text = ""
        供應商_tb.Text = ""
        公司電話1_tb.Text = ""
        公司電話2_tb.Text = ""
        傳真1_tb.Text = ""
        郵號1_tb.Text = ""
        地址1_tb.Text = ""
        郵號2_tb.Text = ""
        地址2_tb.Text = ""
        統編_tb.Text = ""
        付款方式_tb.Text = ""
        ComboBox1下拉表單資料載入()
        ComboBox2下拉表單資料載入()
        Set_採購清單()
        Set_物料清單()
        明細_dgv.DataSource = Nothing
        ds2.Clear()
        未完全入庫的單據_rb.PerformClick()
    End Sub

    Private Sub 修改存檔_bt_Click(sender As Object, e As EventArgs) Handles 修改存檔_bt.Click
        Set_日期格式轉換()
        存檔1()
        Set_單據明細()
        Set_採購清單()
        MsgBox("資料修改，存檔完畢 。")
    End Sub

    Private Sub 刪除採購單中選中的物料_bt_Click(sender As Object, e As EventArgs) Handles 刪除採購單中選中的物料_bt.Click
        ' The selected serial number is looked up first. If no row comes back, nothing is deleted
        ' and no message is shown.
        PA1 = 選擇_tb.Text
        SQL_倉儲明細表_入庫日期讀取()
        If dr.Read Then
            ' Only rows with an empty 入庫日期 can be deleted. The OK/Cancel prompt appears only after
            ' this check and the check for an empty selection both pass.
            If dr.Item("入庫日期") = "" Then
                conn.Close()
                If 選擇_tb.Text = "" Then
                    MsgBox("沒有選擇要刪除了料號 。")
                Else
                    Dim answer As MsgBoxResult
                    answer = MsgBox("確定要刪除該筆資料?", MsgBoxStyle.OkCancel) ' 彈出視窗
                    If answer = 1 Then ' answer = vbOK 的值為 1
                        PA1 = 選擇_tb.Text
                        SQL_倉儲明細表刪除()
                        conn.Close()
                        選擇_tb.Text = ""
                        Set_單據明細()
                    Else ' answer = vbCancel 的值為 2
                    End If
                End If
            Else
                conn.Close()
                MsgBox("已入庫的資料不可刪除 。")
            End If

        End If
    End Sub

    Private Sub 關鍵字查詢_bt_Click(sender As Object, e As EventArgs) Handles 關鍵字查詢_bt.Click

        ' Both combos are filled in the order the rows come back, so index i of 供應商_cb and
        ' 供應商編號_cb refer to the same supplier.
        PA = InputBox("請輸入廠商的關鍵字來做查詢")

        SQL_供應商資料表關鍵字查詢()
        供應商_cb.Items.Clear()
        供應商編號_cb.Items.Clear()
        Do While dr.Read
            供應商_cb.Items.Add(dr.Item("簡稱"))
            供應商編號_cb.Items.Add(dr.Item("編號"))
        Loop
        conn.Close()
        PA = ""
        ' More than 2999 matches stops the search, because PPBB is cleared and filled only for
        ' indices 0 to 3000. NN1 ends as the last filled index, for example 4 for five matches.
        If 供應商_cb.Items.Count > 2999 Then
            MsgBox("清單數量超過3000個，清通知系統管理員修改程式!!")
        Else
            For n3 As Integer = 0 To 3000
                PPBB(n3) = ""
            Next
            For i As Integer = 0 To 供應商_cb.Items.Count - 1
                PPBB(i) = 供應商_cb.Items.Item(i).ToString
                NN1 = i
            Next
            下拉清單_1.ShowDialog()
            供應商_cb.Text = PPAA
        End If
        PA = ""
    End Sub

    ''' <summary>
    ''' Shows unreceived documents and turns on adding, rate changes and saving.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles 未完全入庫的單據_rb.Click
        未完全入庫的單據_rb.Checked = True
        已完全入庫的單據_rb.Checked = False
        Set_採購清單()
        新增物料_bt.Enabled = True
        修改匯率_bt.Enabled = True
        修改存檔_bt.Enabled = True
    End Sub

    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles 已完全入庫的單據_rb.Click
        ' When CC(35) is False, received documents are shown read-only with the three editing
        ' buttons disabled. Otherwise they stay editable.
        If CC(35) = False Then
            未完全入庫的單據_rb.Checked = False
            已完全入庫的單據_rb.Checked = True
            Set_採購清單()
            新增物料_bt.Enabled = False
            修改匯率_bt.Enabled = False
            修改存檔_bt.Enabled = False
        Else
            未完全入庫的單據_rb.Checked = False
            已完全入庫的單據_rb.Checked = True
            Set_採購清單()
            新增物料_bt.Enabled = True
            修改匯率_bt.Enabled = True
            修改存檔_bt.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Copies the grid into a new document. A fresh number is found with the same probe used when
    ''' adding items, and then each row is inserted under that number with a new serial.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles 單據複製_bt.Click
        Set_日期格式轉換()
        Dim N As Integer
        For j As Integer = 1 To 999
            N = 0 + j
            If N < 10 Then
                單據編號_tb.Text = "WD-" & DTP1 & "-00" & CStr(N)
            ElseIf N > 9 And N < 100 Then
                單據編號_tb.Text = "WD-" & DTP1 & "-0" & CStr(N)
            ElseIf N > 99 Then
                單據編號_tb.Text = "WD-" & DTP1 & "-" & CStr(N)
            End If
            PA1 = 單據編號_tb.Text
            SQL_倉儲明細表生成單據編號()
            If dr.Read Then

            Else
                j = 999
                conn.Close()
            End If
            conn.Close()
        Next
        Dim NN As Integer = 明細_dgv.Rows.Count - 1
        For i As Integer = 0 To NN
            資料數 = 明細_dgv.Rows.Count
            MyModule1.進度條()
            PA1 = CType(明細_dgv.Rows(i).Cells.Item("料號").Value, String)
            SQL_物料資料庫成本查詢()
            ' An item whose stored cost is 0 takes this row's unit price as its cost before the
            ' row is copied. Any other cost is left as it is.
            If dr.Read Then
                If dr.Item("成本") = 0 Then
                    NU1 = CType(明細_dgv.Rows(i).Cells.Item("單價").Value, Double)
                    PA1 = CType(明細_dgv.Rows(i).Cells.Item("料號").Value, String)
                    SQL_物料資料庫成本修改()
                    conn.Close()
                Else
                    conn.Close()
                End If
            End If

            Set_自動生成流水號()
            選擇_tb.Text = ESTR
            ' Supplier, item, price, rate and quantity come from the grid row. The other fields
            ' are set to 0 or empty, with 採購入庫 as the movement type and the current DTP and DTP2
            ' values as dates.
            PA1 = ESTR
            PA2 = 單據編號_tb.Text
            PA3 = CType(明細_dgv.Rows(i).Cells.Item("供應商編號").Value, String)
            PA4 = CType(明細_dgv.Rows(i).Cells.Item("料號").Value, String)
            NU1 = CType(明細_dgv.Rows(i).Cells.Item("單價").Value, Double)
            NU2 = CType(明細_dgv.Rows(i).Cells.Item("匯率").Value, Double)
            NU3 = CType(明細_dgv.Rows(i).Cells.Item("數量").Value, Double)
            NU4 = 0
            PA5 = "採購入庫"
            PA6 = DTP
            PA7 = ""
            NU5 = 0
            PA8 = ""
            PA9 = DTP2

            SQL_倉儲明細表新增()
            conn.Close()
        Next
        ZENLATO.ToolStripProgressBar1.Value = 0
        最終數 = 0
        MsgBox("單據複製完畢 。")
        Set_物料清單()
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles 列印產品標籤_bt.Click
        If 單據編號_tb.Text = "" Then
            MsgBox("沒有選擇要列印的單號 。")
        Else
            列印用SQL = 單據編號_tb.Text
            PA = "採購訂貨單"
            列印_產品標籤介面.ShowDialog()
        End If
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles 列印採購單_bt.Click
        ' Builds the order in a new workbook: the header goes in rows 1 to 9, column titles in row
        ' 11 and items from row 12 down.
        xlApp = CreateObject("Excel.Application") '建立EXCEL應用程式
        xlBook = xlApp.Workbooks.Add '建立新活頁簿
        xlApp.DisplayAlerts = True
        xlBook.Activate() '把建立的新活頁簿設為作用中
        xlSheet = xlBook.Worksheets.Add() '建立新工作表
        xlSheet.Activate() '把建立的新工作表設為作用中
        xlApp.Visible = True '讓Excel顯示在螢幕上
        xlApp.Application.WindowState = Excel.XlWindowState.xlMaximized '讓Excel出現
        xlSheet.Cells(1, 1) = ZENLATO.公司名稱_cb.Text
        xlSheet.Cells(2, 1) = 公司地址
        xlSheet.Cells(3, 1) = "採購訂單"
        xlSheet.Cells(4, 1) = "採購編號 : "
        xlSheet.Cells(5, 1) = "採購日期 : "
        xlSheet.Cells(5, 3) = 採購下單_dtp.Value
        xlSheet.Cells(5, 6) = "付款方式 : "
        xlSheet.Cells(5, 7) = 付款方式_tb.Text
        xlSheet.Cells(5, 10) = 供應商交期_dtp.Value
        xlSheet.Cells(4, 9) = "統一編號 : "
        xlSheet.Cells(4, 10) = 公司統編
        xlSheet.Cells(7, 1) = "TO : "
        xlSheet.Cells(9, 1) = "郵號2 : "
        xlSheet.Cells(7, 2) = 供應商_tb.Text
        xlSheet.Cells(8, 2) = 郵號1_tb.Text
        xlSheet.Cells(9, 2) = 郵號2_tb.Text
        xlSheet.Cells(9, 3) = "地址2 : "
        xlSheet.Cells(8, 4) = 地址1_tb.Text
        xlSheet.Cells(9, 4) = 地址2_tb.Text
        xlSheet.Cells(7, 9) = "公司電話1 : "
        xlSheet.Cells(9, 9) = "傳真 : "
        xlSheet.Cells(7, 10) = 公司電話1_tb.Text
        xlSheet.Cells(8, 10) = 公司電話2_tb.Text
        xlSheet.Cells(9, 10) = 傳真1_tb.Text
        xlSheet.Cells(11, 2) = "料號"
        xlSheet.Cells(11, 4) = "品名"
        xlSheet.Cells(11, 6) = "數量"
        xlSheet.Cells(11, 7) = "單價"
        xlSheet.Cells(11, 8) = "匯率"
        xlSheet.Cells(11, 10) = "備註"
        xlSheet.Cells(4, 3) = 單據編號_tb.Text
        xlSheet.Cells(5, 9) = "需求交期 : "
        xlSheet.Cells(11, 9) = "採購金額"
        xlSheet.Cells(11, 1) = "項次"
        xlSheet.Cells(8, 1) = "郵號1 : "
        xlSheet.Cells(8, 3) = "地址1 : "
        xlSheet.Cells(8, 9) = "公司電話2 : "

        Dim NN As Integer = 明細_dgv.Rows.Count - 1
        ' With no items, row 12 is left blank and the totals go on row 13.
        N1 = 12
        For i As Integer = 0 To NN
            xlSheet.Cells(i + 12, 1) = 明細_dgv.Rows(i).Cells.Item("項次").Value
            xlSheet.Cells(i + 12, 2) = 明細_dgv.Rows(i).Cells.Item("料號").Value
            xlSheet.Cells(i + 12, 4) = 明細_dgv.Rows(i).Cells.Item("品名").Value
            xlSheet.Cells(i + 12, 6) = 明細_dgv.Rows(i).Cells.Item("數量").Value
            xlSheet.Cells(i + 12, 7) = 明細_dgv.Rows(i).Cells.Item("單價").Value
            xlSheet.Cells(i + 12, 8) = 明細_dgv.Rows(i).Cells.Item("匯率").Value
            ' Each amount is a live formula multiplying quantity, price and rate in its row, for
            ' example "=F12*G12*H12" for the first item.
            xlSheet.Cells(i + 12, 9) = "=F" & i + 12 & "*G" & i + 12 & "*H" & i + 12 ''採購金額
            xlSheet.Cells(i + 12, 10) = 明細_dgv.Rows(i).Cells.Item("備註").Value
            N1 = i + 12
        Next
        ' With three items, N1 ends at 14, so row 15 holds "=SUM(F12:F14)" and "=SUM(I12:I14)",
        ' and the approval line goes on row 16.
        xlSheet.Cells(N1 + 1, 5) = "TOTAL : "
        xlSheet.Cells(N1 + 1, 6) = "=SUM(F12:F" & N1 & ")"
        xlSheet.Cells(N1 + 1, 9) = "=SUM(I12:I" & N1 & ")"

        xlSheet.Cells(N1 + 2, 1) = "核准 : "
        xlSheet.Cells(N1 + 2, 9) = "製表人 : "
        xlSheet.Cells(N1 + 2, 10) = gUserName


        AA(xlApp, xlSheet)


        xlSheet.PageSetup.PrintArea = "" '恢復顯示工作表所有數據
        xlApp.Cells.Select() '選擇工作表的所有儲存格
        xlSheet.Range("B1").Select() '選擇B1儲存格
        xlApp.Application.WindowState = Excel.XlWindowState.xlMinimized '讓Excel最小化
        xlSheet.Cells.Select() '選擇工作表的所有儲存格
        ' Protection is applied last, after all cells are written and the window is minimized.
        xlApp.ActiveSheet.Protect(DrawingObjects:=True, Contents:=True, Scenarios:=True, Password:="SHEET_PASSWORD")
        xlApp.ActiveSheet.EnableSelection = 1

        MsgBox("列印完成。")
    End Sub

    ''' <summary>
    ''' Adds a worksheet to the given workbook and returns it.
    ''' </summary>
    Private Shared Function NewMethod(xlBook As Excel.Workbook) As Excel.Worksheet
        Return xlBook.Worksheets.Add()
    End Function

End Class
End Namespace

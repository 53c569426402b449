' Handles the buttons of the repair-order form. It adds parts to a repair order stored as rows of
' the warehouse detail table, saves edits to rows not yet received, deletes rows, switches between
' unshipped and shipped lists, and prints the order to an Excel sheet or opens a label dialog.
' Database steps pass values through shared fields (PA1…PA9, NU1…NU5, EDR, ESTR) and call routines
' in SQL_跨介面共用 or SQL_業務系統管理. Results are read from the shared reader dr, and the shared conn is
' closed afterwards. Serial and document numbers are generated before insertion, and pending grid
' edits are saved by 存檔1 before each new row is added.
Imports Microsoft.Office.Interop

Namespace ZENLATO
Partial Public Class 維修單申請
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Computes the next warehouse-detail serial into ESTR. The right 8 characters of the last
    ''' serial are parsed as a number (0 when no row is returned), incremented, and zero-padded to 8
    ''' digits after "WD". For example, a last serial ending in 00000041 gives 42 and ESTR =
    ''' "WD00000042"; no row gives "WD00000001".
    ''' </summary>
    Private Sub Set_自動生成流水號()
        Call SQL_跨介面共用.SQL_倉儲明細表流水號最後一筆()
        If dr.Read Then
            EDR = Double.Parse(Strings.Right(dr("資料流水號").ToString, 8))
        Else
            EDR = 0
        End If
        conn.Close()
        EDR += 1
        ' Each branch pads by digit count, so the number part stays 8 characters wide up to
        ' 99999999.
        If EDR < 10 Then
            ESTR = "WD0000000" & EDR
        ElseIf EDR > 9 And EDR < 100 Then
            ESTR = "WD000000" & EDR
        ElseIf EDR > 99 And EDR < 1000 Then
            ESTR = "WD00000" & EDR
        ElseIf EDR > 999 And EDR < 10000 Then
            ESTR = "WD0000" & EDR
        ElseIf EDR > 9999 And EDR < 100000 Then
            ESTR = "WD000" & EDR
        ElseIf EDR > 99999 And EDR < 1000000 Then
            ESTR = "WD00" & EDR
        ElseIf EDR > 999999 And EDR < 10000000 Then
            ESTR = "WD0" & EDR
        ElseIf EDR > 9999999 Then
            ESTR = "WD" & EDR
        End If
    End Sub
    ''' <summary>
    ''' Writes the grid's price, quantity and remark, plus date DTP2, back to every row whose
    ''' received date is still empty. Rows already received are counted in N and left unchanged. 資料數
    ''' and MyModule1.進度條 drive the main form's progress bar once per row, and the bar is reset to 0
    ''' afterwards.
    ''' </summary>
    Private Sub 存檔1()
        Dim N As Integer = 0
        For I = 0 To Me.明細_dgv.Rows.Count - 1 Step 1
            資料數 = Me.明細_dgv.Rows.Count
            MyModule1.進度條()
            PA1 = Me.明細_dgv.Rows(I).Cells("資料流水號").Value
            Call SQL_跨介面共用.SQL_倉儲明細表_入庫日期讀取()
            If dr.Read Then
                If dr("入庫日期").ToString = "" Then
                    ' PA1 is reused here: it held the serial for the date lookup and now carries
                    ' the remark, so the serial moves to PA3 for the update.
                    NU1 = Me.明細_dgv.Rows(I).Cells("單價").Value
                    NU2 = Me.明細_dgv.Rows(I).Cells("數量").Value
                    PA1 = Me.明細_dgv.Rows(I).Cells("備註").Value
                    PA2 = DTP2
                    PA3 = Me.明細_dgv.Rows(I).Cells("資料流水號").Value
                    Call SQL_跨介面共用.SQL_出貨單申請_倉儲明細表修改_出庫()
                    conn.Close()
                Else
                    conn.Close()
                    N += 1
                End If
            End If
        Next
        My.Forms.ZENLATO.ToolStripProgressBar1.Value = 0
        最終數 = 0
        If N <> 0 Then
            MsgBox("共有 " & N & "筆資料已入庫，沒有變更。")
        End If
    End Sub
    ''' <summary>
    ''' Inserts one new detail row for the selected part using ESTR, so Set_自動生成流水號 must run first.
    ''' The quantity comes from 申請數_nud, while NU2 and NU3 are fixed at 1 and 0. Afterwards the
    ''' document's rows are reloaded through Set_單據明細.
    ''' </summary>
    Private Sub Set_新增明細()
        HHJJ = 維修出庫_tb.Text

        PA1 = ESTR
        PA2 = 單據編號_tb.Text
        PA3 = 供應商編號_tb.Text
        PA4 = 料號_tb.Text
        NU1 = 加權成本_台幣_tb.Text
        NU2 = 1
        NU3 = 0
        NU4 = 申請數_nud.Value
        PA5 = HHJJ
        PA6 = DTP
        PA7 = 客戶編號_cb.Text
        NU5 = 歷史售價_tb.Text
        PA8 = 倉庫編號_tb.Text
        PA9 = DTP2


        Call SQL_跨介面共用.SQL_倉儲明細表新增()

        conn.Close()
        MsgBox("資料新增完畢 。")
        Call Set_單據明細()
    End Sub

    ''' <summary>
    ''' Adds the selected part to the current repair order after checking the part, the customer and
    ''' a nonzero quantity. When there is no document number yet, a new one is found first. For
    ''' customer CI00000000, a retail record with a B-prefixed serial is inserted as well.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles 新增物料到維修單_bt.Click
        If 料號_tb.Text = "" Then
            MsgBox("料號沒有選擇")
            Exit Sub
        End If
        If 客戶編號_cb.Text = "" Then
            MsgBox("客戶沒有選擇")
            Exit Sub
        End If

        If 申請數_nud.Value = 0 Then
            MsgBox("數量不可為零")
            Exit Sub
        End If
        If 單據編號_tb.Text = "" Then

            Call Set_日期格式轉換()
            Dim P As Integer
            ' Probes "WD-" & DTP1 & "-001" upward and keeps the first number that returns no rows;
            ' setting N to 999 ends the loop at Next. For example, if -001 and -002 exist, the
            ' loop stops on -003. If all 999 exist, the text box keeps the -999 candidate.
            For N = 1 To 999 Step 1
                P = 0 + N
                If P < 10 Then
                    單據編號_tb.Text = "WD-" & DTP1 & "-00" & P
                ElseIf P > 9 And P < 100 Then
                    單據編號_tb.Text = "WD-" & DTP1 & "-0" & P
                ElseIf P > 99 Then
                    單據編號_tb.Text = "WD-" & DTP1 & "-" & P
                End If

                '檢查舊的單號是否已存在
                '將轉換完成的單號，填寫至變數：pa1
                PA1 = 單據編號_tb.Text
                列印用SQL = 單據編號_tb.Text
                Call SQL_跨介面共用.SQL_倉儲明細表生成單據編號()
                If dr.Read Then
                    '說明資料庫第一條就有該表單
                Else
                    N = 999
                    conn.Close()
                End If
                conn.Close()
            Next
            If 客戶編號_cb.Text = "CI00000000" Then
                Call SQL_跨介面共用.SQL_出貨單申請_零售客戶記錄表流水號最後一筆()
                If dr.Read Then
                    EDR = Double.Parse(Strings.Right(dr("零售流水號").ToString, 8))
                Else
                    EDR = 0
                End If
                conn.Close()

                ' Uses the same 8-digit padding as Set_自動生成流水號 but with prefix B, so a last 零售流水號
                ' ending in 00000007 yields "B00000008".
                EDR += 1
                If EDR < 10 Then
                    ESTR = "B0000000" & EDR
                ElseIf EDR > 9 And EDR < 100 Then
                    ESTR = "B000000" & EDR
                ElseIf EDR > 99 And EDR < 1000 Then
                    ESTR = "B00000" & EDR
                ElseIf EDR > 999 And EDR < 10000 Then
                    ESTR = "B0000" & EDR
                ElseIf EDR > 9999 And EDR < 100000 Then
                    ESTR = "B000" & EDR
                ElseIf EDR > 99999 And EDR < 1000000 Then
                    ESTR = "B00" & EDR
                ElseIf EDR > 999999 And EDR < 10000000 Then
                    ESTR = "B0" & EDR
                ElseIf EDR > 9999999 Then
                    ESTR = "B" & EDR
                End If

                PA1 = ESTR
                Call SQL_業務系統管理.SQL_維修單申請_零售客戶記錄表新增()
                conn.Close()
            End If
            Call Set_自動生成流水號()
            選擇_tb.Text = ESTR
            conn.Close()
            ' Pending grid edits are saved before the new row is inserted and before Set_新增明細
            ' calls Set_單據明細.
            Call 存檔1()
            Call Set_新增明細()
            Call Set_維修清單()
        Else
            ' For an existing document, only a new serial is generated and the number already in
            ' 單據編號_tb is reused.
            Call Set_日期格式轉換()
            Call Set_自動生成流水號()
            選擇_tb.Text = ESTR
            conn.Close()
            Call 存檔1()
            Call Set_新增明細()
        End If
        Call Set_清單()
    End Sub
    ''' <summary>
    ''' Saves grid edits to rows not yet received, then refreshes the detail, the list and the
    ''' repair list.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles 修改存檔_bt.Click

        Call Set_日期格式轉換()
        Call 存檔1()
        Call Set_單據明細()
        Call Set_清單()
        Call Set_維修清單()
        MsgBox("資料修改，存檔完畢 。")
    End Sub
    ''' <summary>
    ''' Resets the header fields to blanks, today and "0", unbinds the detail grid and empties ds2.
    ''' </summary>
    Private Sub 切換時格式清空()
        單據編號_tb.Text = ""
        可出庫_tb.Text = "0"
        銷售下單_dtp.Value = Today
        客戶交期_dtp.Value = Today
        選擇_tb.Text = ""
        客戶公司_tb.Text = ""
        電話_tb.Text = ""
        聯絡人_tb.Text = ""
        供應商編號_tb.Text = ""
        維修地址_tb.Text = ""
        統編_tb.Text = ""
        明細_dgv.DataSource = Nothing
        ds2.Clear()
    End Sub
    ''' <summary>
    ''' Handles Click rather than CheckedChanged and sets both radio buttons itself to keep them
    ''' exclusive. Unshipped orders are editable, so the add, save and delete buttons are enabled
    ''' before the form is cleared.
    ''' </summary>
    Private Sub RadioButton4_CheckedChanged(sender As Object, e As EventArgs) Handles 未出庫的維修單_rb.Click
        未出庫的維修單_rb.Checked = True
        已出庫的維修單_rb.Checked = False
        Call Set_維修清單()
        新增物料到維修單_bt.Enabled = True
        修改存檔_bt.Enabled = True
        新增物料到維修單_bt.Enabled = True
        刪除採購單中選中的物料_bt.Enabled = True
        修改存檔_bt.Enabled = True
        Call 切換時格式清空()
        客戶_cb.Enabled = True
    End Sub
    ''' <summary>
    ''' Shipped orders are read-only: the add, save and delete buttons are disabled, while the
    ''' customer box stays enabled.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(sender As Object, e As EventArgs) Handles 已出庫的維修單_rb.Click
        未出庫的維修單_rb.Checked = False
        已出庫的維修單_rb.Checked = True
        Call Set_維修清單()
        新增物料到維修單_bt.Enabled = False
        修改存檔_bt.Enabled = False
        新增物料到維修單_bt.Enabled = False
        刪除採購單中選中的物料_bt.Enabled = False
        修改存檔_bt.Enabled = False
        Call 切換時格式清空()
        客戶_cb.Enabled = True
    End Sub
    ''' <summary>
    ''' Starts a blank order by clearing the form and reloading both combo boxes and lists.
    ''' PerformClick then runs the unshipped handler, which enables editing and clears the form
    ''' again.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles 開新維修單_bt.Click
        Call 切換時格式清空()
        Call ComboBox1下拉表單資料載入()
        Call ComboBox2下拉表單資料載入()
        Call Set_清單()
        Call Set_維修清單()
        未出庫的維修單_rb.PerformClick()
    End Sub
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles 列印維修單_bt.Click
        ' 列印用SQL is set when a document number is generated or a label is printed, and is reset
        ' after this print, so each print needs a fresh value.
        If 列印用SQL = "" Then
            MsgBox("請選擇維修單。")
            Exit Sub
        End If
        Dim strErrMsg As String
        Try
            ' Excel is started through late binding; if creation throws, the handler returns
            ' without a workbook.
            xlApp = CreateObject("Excel.Application", strErrMsg)
        Catch ex As Exception
            MessageBox.Show(strErrMsg)
            Exit Sub
        End Try
        xlBook = xlApp.Workbooks.Add
        xlApp.DisplayAlerts = False '設置excel運行的時候是不顯示警告信息
        xlBook.Activate() ' 打開工作表
        xlSheet = NewMethod(xlBook)
        xlSheet.Activate()
        xlApp.Visible = True '讓excel顯示在最前面
        xlApp.Application.WindowState = Excel.XlWindowState.xlMaximized

        xlSheet.Cells(1, 1) = My.Forms.ZENLATO.公司名稱_cb.Text '公司抬頭
        xlSheet.Cells(2, 1) = 公司地址         '公司登記地址
        xlSheet.Cells(3, 1) = "維修單"           '出貨單標題
        xlSheet.Cells(4, 1) = "客戶"
        xlSheet.Cells(5, 1) = "統編"
        xlSheet.Cells(6, 1) = "地址"
        xlSheet.Cells(4, 2) = 客戶公司_tb.Text
        xlSheet.Cells(5, 2) = 統編_tb.Text
        xlSheet.Cells(6, 2) = 維修地址_tb.Text
        xlSheet.Cells(4, 5) = "單據編號"
        xlSheet.Cells(5, 5) = "客戶聯絡"
        xlSheet.Cells(6, 5) = "聯繫電話"
        xlSheet.Cells(4, 6) = 單據編號_tb.Text
        xlSheet.Cells(5, 6) = 聯絡人_tb.Text
        xlSheet.Cells(6, 6) = 電話_tb.Text
        xlSheet.Cells(8, 1) = "NO"
        xlSheet.Cells(8, 2) = "品名"
        xlSheet.Cells(8, 3) = "尺寸"
        xlSheet.Cells(8, 4) = "材質"
        xlSheet.Cells(8, 5) = "數量"
        xlSheet.Cells(8, 6) = "備註"

        ' N1 tracks the last written row and starts at header row 8, while grid row I1 goes to
        ' sheet row I1 + 9. With 3 grid rows, rows 9–11 are filled and N1 = 11, so "(以下空白)" lands
        ' on row 12 and the signature labels on row 14. An empty grid leaves N1 at 8.
        N1 = 8
        For I1 = 0 To 明細_dgv.Rows.Count - 1 Step 1
            xlSheet.Cells(I1 + 9, 1) = 明細_dgv.Rows(I1).Cells("項次").Value
            xlSheet.Cells(I1 + 9, 2) = 明細_dgv.Rows(I1).Cells("品名").Value
            xlSheet.Cells(I1 + 9, 3) = 明細_dgv.Rows(I1).Cells("尺寸").Value
            xlSheet.Cells(I1 + 9, 4) = 明細_dgv.Rows(I1).Cells("材質").Value
            xlSheet.Cells(I1 + 9, 5) = 明細_dgv.Rows(I1).Cells("數量").Value
            xlSheet.Cells(I1 + 9, 6) = 明細_dgv.Rows(I1).Cells("備註").Value
            N1 = I1 + 9
        Next I1
        xlSheet.Cells(N1 + 1, 1) = "(以下空白)"       '第一頁下方的空白
        xlSheet.Cells(N1 + 3, 1) = "客戶回簽 :"       'EXCEL裡面固定的備註文字，可以用變數 N看前面顯示到第幾行
        xlSheet.Cells(N1 + 3, 5) = "維修人員 :"       'EXCEL裡面固定的備註文字，可以用變數 N看前面顯示到第幾行

        Call AA(xlApp, xlSheet)

        xlSheet.PageSetup.PrintArea = ""
        xlApp.Cells.Select()
        xlSheet.Range("B1").Select()
        xlApp.Application.WindowState = Excel.XlWindowState.xlMinimized
        xlSheet.Cells.Select()
        MsgBox("列印完成。")
        列印用SQL = ""
    End Sub
    ''' <summary>
    ''' Adds a worksheet to the given workbook and returns it.
    ''' </summary>
    Private Shared Function NewMethod(xlBook As Excel.Workbook) As Excel.Worksheet
        Return xlBook.Worksheets.Add
    End Function

    ''' <summary>
    ''' Passes the document number through 列印用SQL and the caller name through PA to the label
    ''' dialog, which is shown modally.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles 列印產品標籤_bt.Click
        If 單據編號_tb.Text = "" Then
            MsgBox("沒有選擇要列印的單號 。")
            Exit Sub
        End If
        列印用SQL = 單據編號_tb.Text
        PA = "維修申請單"
        My.Forms.列印_產品標籤介面.ShowDialog()
    End Sub

    ''' <summary>
    ''' Reloads both lists and the second combo box without clearing the form.
    ''' </summary>
    Private Sub 重新整理ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 重新整理_bt.Click
        Set_清單()
        Set_維修清單()
        ComboBox2下拉表單資料載入()
    End Sub

    Private Sub 刪除採購單中選中的物料ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 刪除採購單中選中的物料_bt.Click
        PA1 = 選擇_tb.Text
        SQL_倉儲明細表_出庫日期讀取()

        ' An empty ship-out date means the item has not left the warehouse. Only then may it be
        ' deleted; no row (nothing selected) takes this branch too, to its message. The connection is
        ' closed on both branches.
        If Not dr.Read OrElse dr("出庫日期") = "" Then
            conn.Close()
            If 選擇_tb.Text = "" Then
                MsgBox("沒有選擇要刪除的料號 。")
                Exit Sub
            End If
            Dim result As MsgBoxResult = MsgBox("確定要刪除該筆資料?", MsgBoxStyle.OkCancel)
            If (result = MsgBoxResult.Ok) Then
                PA1 = 選擇_tb.Text
                SQL_倉儲明細表刪除()
                conn.Close()

                ' The row count is read before Set_單據明細 reloads the grid, so a count of 1 means
                ' the deleted row was the order's last one. In that case the retail customer
                ' record is deleted too.
                If 明細_dgv.Rows.Count = 1 Then
                    SQL_維修單申請_零售客戶記錄表刪除()
                    conn.Close()
                End If
                選擇_tb.Text = ""
                Set_單據明細()
            End If
        Else
            conn.Close()
            MsgBox("已入庫的資料不可刪除 。")
        End If
    End Sub

#Region "按鈕閃現說明"

    ''' <summary>
    ''' Each handler in this region sets its button's tooltip text when the mouse enters the button.
    ''' </summary>
    Private Sub 修改存檔_bt_MouseEnter(sender As Object, e As EventArgs) Handles 修改存檔_bt.MouseEnter
        ToolTip1.SetToolTip(修改存檔_bt, "修改存檔")
    End Sub
    Private Sub 列印產品標籤_bt_MouseEnter(sender As Object, e As EventArgs) Handles 列印產品標籤_bt.MouseEnter
        ToolTip1.SetToolTip(列印產品標籤_bt, "列印產品標籤")
    End Sub
    Private Sub 列印維修單_bt_MouseEnter(sender As Object, e As EventArgs) Handles 列印維修單_bt.MouseEnter
        ToolTip1.SetToolTip(列印維修單_bt, "列印維修單")
    End Sub
    Private Sub 刪除採購單中選中的物料_bt_MouseEnter(sender As Object, e As EventArgs) Handles 刪除採購單中選中的物料_bt.MouseEnter
        ToolTip1.SetToolTip(刪除採購單中選中的物料_bt, "刪除採購單中選中的物料")
    End Sub
    Private Sub 新增物料到維修單_bt_MouseEnter(sender As Object, e As EventArgs) Handles 新增物料到維修單_bt.MouseEnter
        ToolTip1.SetToolTip(新增物料到維修單_bt, "新增物料到維修單")
    End Sub
    Private Sub 重新整理_bt_MouseEnter(sender As Object, e As EventArgs) Handles 重新整理_bt.MouseEnter
        ToolTip1.SetToolTip(重新整理_bt, "重新整理")
    End Sub
    Private Sub 開新維修單_bt_MouseEnter(sender As Object, e As EventArgs) Handles 開新維修單_bt.MouseEnter
        ToolTip1.SetToolTip(開新維修單_bt, "開新維修單")
    End Sub
#End Region
End Class
End Namespace

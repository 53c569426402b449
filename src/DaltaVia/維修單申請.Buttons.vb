' Code behind the buttons and pickers of a repair-order form. Choosing a customer fills its
' contact fields, and the requested quantity is checked against the available stock. Adding a part
' builds the order number and an eight-digit serial, saves edits to the grid rows, then inserts
' the new row through shared SQL routines. The module-level PA, NU, DTP and ESTR fields carry the
' values into each SQL call, and conn is closed after each one, so they must be set just before
' the call that reads them.
Imports Microsoft.Office.Interop

Namespace DaltaVia
Partial Public Class 維修單申請
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds a new sheet to the workbook and returns it, so the print routine always writes to an
    ''' empty sheet.
    ''' </summary>
    Private Shared Function NewMethod(ByVal xlBook As Excel.Workbook) As Excel.Worksheet
        Return xlBook.Worksheets.Add()
    End Function
    ''' <summary>
    ''' Loads the selected customer's shop name, phone, contact, delivery address and tax ID.
    ''' CI00000000 is the retail customer, so its fields are cleared instead of queried. Only the
    ''' first returned row is used, and if no row comes back the fields keep their earlier values.
    ''' </summary>
    Private Sub 客戶資料() '排除必為文字者
        conn.Close()
        If 客戶編號_cb.Text = "CI00000000" Then
            客戶公司_tb.Text = ""
            電話_tb.Text = ""
            聯絡人_tb.Text = ""
            維修地址_tb.Text = ""
            統編_tb.Text = ""
        Else
            Call SQL_維修單申請_客戶資料_銷售二()
            If dr.Read Then
                客戶公司_tb.Text = dr.Item("店名").ToString
                電話_tb.Text = dr.Item("電話").ToString
                聯絡人_tb.Text = dr.Item("聯絡人").ToString
                維修地址_tb.Text = dr.Item("送貨地址").ToString
                統編_tb.Text = dr.Item("統編").ToString
            End If
            conn.Close()
        End If
    End Sub

    ''' <summary>
    ''' Both combo boxes list the same customers in the same order, so the matching index is copied
    ''' across. The second handler sets an index that is already equal, which raises no further
    ''' event and ends the chain.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 客戶_cb.SelectedIndexChanged
        客戶編號_cb.SelectedIndex = 客戶_cb.SelectedIndex
        客戶資料()
    End Sub
    Private Sub ComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 客戶編號_cb.SelectedIndexChanged
        客戶_cb.SelectedIndex = 客戶編號_cb.SelectedIndex
        客戶資料()
    End Sub
    ''' <summary>
    ''' Val stops at the first group separator, so it is stripped first. For example, "1,200" would
    ''' read as 1, but "1200" reads as 1200, and a request of 1300 is then rejected and reset to
    ''' zero.
    ''' </summary>
    Private Sub NumericUpDown1_ValueChanged(sender As Object, e As EventArgs) Handles 申請數_nud.TextChanged
        If 申請數_nud.Value > Val(可出庫_tb.Text.Replace(System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberGroupSeparator, "")) Then
            MsgBox("可申請數只剩下 " + 可出庫_tb.Text + " ，不可大於可申請數。")
            申請數_nud.Value = 0
        End If
    End Sub
    ''' <summary>
    ''' DTP is the slashed order date, DTP1 the eight-digit form used in the order number, and DTP2
    ''' the delivery date. A new order uses today unless 非當天日期_ch is checked. An existing order
    ''' always takes its date from 銷售下單_dtp.
    ''' </summary>
    Private Sub Set_日期格式轉換()
        If 單據編號_tb.Text = "" Then
            If 非當天日期_ch.Checked = False Then
                DTP = Format(Today, "yyyy/MM/dd")
                DTP1 = Format(Today, "yyyyMMdd")
                DTP2 = Format(客戶交期_dtp.Value, "yyyy/MM/dd")
            Else
                DTP = Format(銷售下單_dtp.Value, "yyyy/MM/dd")
                DTP1 = Format(銷售下單_dtp.Value, "yyyyMMdd")
                DTP2 = Format(客戶交期_dtp.Value, "yyyy/MM/dd")
            End If
        Else
            DTP = Format(銷售下單_dtp.Value, "yyyy/MM/dd")
            DTP1 = Format(銷售下單_dtp.Value, "yyyyMMdd")
            DTP2 = Format(客戶交期_dtp.Value, "yyyy/MM/dd")
        End If
    End Sub
    ''' <summary>
    ''' Builds the next serial from the rightmost eight characters of the last one. For example,
    ''' WD00000042 gives 42, and adding one gives WD00000043. With no previous row the result is
    ''' WD00000001. Double.Parse throws if those characters are not numeric.
    ''' </summary>
    Private Sub Set_自動生成流水號()
        Call SQL_跨介面共用.SQL_倉儲明細表流水號最後一筆()
        If dr.Read Then
            EDR = Double.Parse(Microsoft.VisualBasic.Right$(dr.Item("資料流水號").ToString, 8)) '取出字串右邊8個字元
        Else
            EDR = 0
        End If
        conn.Close()
        EDR += 1
        ' Each branch pads with zeros so the number always has eight digits. Values of eight
        ' digits or more get no padding.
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
    ''' Saves the price, quantity and note of every grid row, looked up by its serial. Rows that
    ''' already have a 入庫日期 are skipped and counted in Km. PA1 holds the serial for the lookup and
    ''' is then reused for the note, while PA3 carries the serial into the update.
    ''' </summary>
    Private Sub 存檔1()
        Dim Km As Integer = 0
        For Y As Integer = 0 To 明細_dgv.Rows.Count - 1
            資料數 = 明細_dgv.Rows.Count
            ' Advances the shared progress bar, which uses 資料數 as the total row count.
            Call MyModule1.進度條()
            PA1 = 明細_dgv.Rows(Y).Cells("資料流水號").Value
            Call SQL_倉儲明細表_入庫日期讀取()
            If dr.Read Then
                If dr.Item("入庫日期").ToString = "" Then
                    NU1 = 明細_dgv.Rows(Y).Cells("單價").Value
                    NU2 = 明細_dgv.Rows(Y).Cells("數量").Value
                    PA1 = 明細_dgv.Rows(Y).Cells("備註").Value
                    ' The update takes its date from SQL_Module.DTP2, so the dates must be
                    ' refreshed before this routine runs.
                    PA2 = SQL_Module.DTP2
                    PA3 = 明細_dgv.Rows(Y).Cells("資料流水號").Value
                    Call SQL_跨介面共用.SQL_出貨單申請_倉儲明細表修改_出庫()
                    conn.Close()
                Else
                    conn.Close()
                    Km += 1
                End If
            End If
        Next
        ZENLATO.ToolStripProgressBar1.Value = 0
        最終數 = 0
        If Km = 0 Then
        Else
            MsgBox("共有 " & Km & "筆資料已入庫，沒有變更。")
        End If
    End Sub
    ''' <summary>
    ''' Inserts one detail row whose serial is ESTR, with quantity 1 in NU2 and the requested count
    ''' in NU4. CDbl throws if the cost or price box is empty or not numeric. The grid is reloaded
    ''' afterwards.
    ''' </summary>
    Private Sub Set_新增明細()

        HHJJ = 維修出庫_tb.Text
        PA1 = ESTR
        PA2 = 單據編號_tb.Text
        PA3 = 供應商編號_tb.Text
        PA4 = 料號_tb.Text
        NU1 = CDbl(加權成本_台幣_tb.Text)
        NU2 = 1
        NU3 = 0.0
        NU4 = 申請數_nud.Value
        PA5 = HHJJ
        PA6 = DTP
        PA7 = 客戶編號_cb.Text
        NU5 = CDbl(歷史售價_tb.Text)
        PA8 = 倉庫編號_tb.Text
        PA9 = DTP2
        Call SQL_跨介面共用.SQL_倉儲明細表新增()
        conn.Close()
        MsgBox("資料新增完畢 。")
        Call Set_單據明細()
    End Sub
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
        ' For a new order, suffixes 001 to 999 are tried as WD-yyyyMMdd-NNN, and the first one
        ' with no existing row is kept. For example, if 001 and 002 exist, the search stops at
        ' 003. Setting G to 999 makes Next end the loop.
        If 單據編號_tb.Text = "" Then
            Call Set_日期格式轉換()
            For G As Integer = 1 To 999
                Dim F As Integer
                F = 0 + G
                If F < 10 Then
                    單據編號_tb.Text = "WD-" & DTP1 & "-" & "00" & F
                ElseIf F > 9 And F < 100 Then
                    單據編號_tb.Text = "WD-" & DTP1 & "-" & "0" & F
                ElseIf F > 99 Then
                    單據編號_tb.Text = "WD-" & DTP1 & "-" & F
                End If
                PA1 = 單據編號_tb.Text
                列印用SQL = 單據編號_tb.Text
                Call SQL_跨介面共用.SQL_倉儲明細表生成單據編號()
                If dr.Read Then
                Else
                    G = 999
                    conn.Close()
                End If
                conn.Close()
            Next
            If 客戶編號_cb.Text = "CI00000000" Then '零售客戶生成單號
                Call SQL_出貨單申請_零售客戶記錄表流水號最後一筆()
                If dr.Read Then
                    EDR = Double.Parse(Microsoft.VisualBasic.Right$(dr.Item("零售流水號").ToString, 8)) '取出字串右邊8個字元
                Else
                    EDR = 0
                End If
                conn.Close()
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
            ' Existing grid edits are saved before the new row is added, and only a new order
            ' refreshes the repair list.
            Call 存檔1()
            Call Set_新增明細()
            Call Set_維修清單()
        Else
            ' An existing order keeps its number and only gets a new serial and row.
            Call Set_日期格式轉換()
            Call Set_自動生成流水號()
            選擇_tb.Text = ESTR
            conn.Close()
            Call 存檔1()
            Call Set_新增明細()
        End If
        Call Set_清單()

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles 修改存檔_bt.Click

        ' Dates are refreshed first because 存檔1 writes DTP2 into every row.
        Call Set_日期格式轉換()
        Call 存檔1()
        Call Set_單據明細()
        Call Set_清單()
        Call Set_維修清單()
        MsgBox("資料修改，存檔完畢 。")

    End Sub
    ''' <summary>
    ''' Returns the form to its empty state and drops the bound detail data.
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
    ''' Shows orders not yet shipped, with all editing controls enabled. Both radio handlers run on
    ''' Click and set the two Checked states themselves.
    ''' </summary>
    Private Sub RadioButton4_CheckedChanged(sender As Object, e As EventArgs) Handles 未出庫的維修單_rb.Click
        未出庫的維修單_rb.Checked = True
        已出庫的維修單_rb.Checked = False
        Call Set_維修清單()
        新增物料到維修單_bt.Enabled = True
        修改存檔_bt.Enabled = True
        新增物料到維修單ToolStripMenuItem.Enabled = True
        刪除採購單中選中的物料ToolStripMenuItem.Enabled = True
        修改存檔ToolStripMenuItem.Enabled = True
        Call 切換時格式清空()
        客戶_cb.Enabled = True
    End Sub

    ''' <summary>
    ''' Shows shipped orders as a read-only list by disabling add, delete and save.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(sender As Object, e As EventArgs) Handles 已出庫的維修單_rb.Click
        未出庫的維修單_rb.Checked = False
        已出庫的維修單_rb.Checked = True
        Call Set_維修清單()
        新增物料到維修單_bt.Enabled = False
        修改存檔_bt.Enabled = False
        新增物料到維修單ToolStripMenuItem.Enabled = False
        刪除採購單中選中的物料ToolStripMenuItem.Enabled = False
        修改存檔ToolStripMenuItem.Enabled = False
        Call 切換時格式清空()
        客戶_cb.Enabled = True
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles 開新維修單_bt.Click
        開立新的維修單ToolStripMenuItem.PerformClick()
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles 列印維修單_bt.Click
        ' Printing needs 列印用SQL, which is cleared at the end either way, so each print needs an
        ' order to be chosen or created again.
        If 列印用SQL = "" Then
            MsgBox("請選擇維修單。")
        Else
            ' Starts Excel through late binding and shows it maximised while the sheet is filled.
            xlApp = CreateObject("Excel.Application") '使用EXCEL
            xlBook = xlApp.Workbooks.Add()
            xlApp.DisplayAlerts = True
            xlBook.Activate()
            xlSheet = NewMethod(xlBook) '創建工作表
            xlSheet.Activate()  '使用剛創建的工作表

            xlApp.Visible = True
            xlApp.Application.WindowState = Excel.XlWindowState.xlMaximized

            ' Rows 1 to 6 hold the header, with labels in columns A and E and values in columns B
            ' and F. Row 8 holds the column titles.
            xlSheet.Cells(1, 1) = ZENLATO.公司名稱_cb.Text
            xlSheet.Cells(2, 1) = 公司地址
            xlSheet.Cells(3, 1) = "維修單"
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
            ' N1 tracks the last detail row. With three grid rows, details fill rows 9 to 11, the
            ' blank marker goes on row 12 and the signature labels on row 14. With no rows, N1
            ' stays 8.
            N1 = 8
            For Y As Integer = 0 To 明細_dgv.Rows.Count - 1
                xlSheet.Cells(Y + 9, 1) = 明細_dgv.Rows(Y).Cells("項次").Value
                xlSheet.Cells(Y + 9, 2) = 明細_dgv.Rows(Y).Cells("品名").Value
                xlSheet.Cells(Y + 9, 3) = 明細_dgv.Rows(Y).Cells("尺寸").Value
                xlSheet.Cells(Y + 9, 4) = 明細_dgv.Rows(Y).Cells("材質").Value
                xlSheet.Cells(Y + 9, 5) = 明細_dgv.Rows(Y).Cells("數量").Value
                xlSheet.Cells(Y + 9, 6) = 明細_dgv.Rows(Y).Cells("備註").Value
                N1 = Y + 9
            Next Y
            xlSheet.Cells(N1 + 1, 1) = "(以下空白)"
            xlSheet.Cells(N1 + 3, 1) = "客戶回簽 :"
            xlSheet.Cells(N1 + 3, 5) = "維修人員 :"
            Call AA(xlApp, xlSheet)
            xlSheet.PageSetup.PrintArea = ""
            xlApp.Cells.Select()
            xlSheet.Range("B1").Select()
            xlApp.Application.WindowState = Excel.XlWindowState.xlMinimized
            xlSheet.Cells.Select()
            MsgBox("列印完成。")
        End If
        列印用SQL = ""
    End Sub

End Class
End Namespace

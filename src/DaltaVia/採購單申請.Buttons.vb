' Button and option handlers for a purchase-order request form. They check input, assign document
' numbers, write detail rows through shared query routines, and export the order to Excel. Values
' reach those routines through shared fields such as PA1–PA9 and NU1–NU5, which must be set before
' each SQL_ call, and each call is followed by conn.Close(). Document numbers are WD-, the
' converted date DTP1, and a three-digit suffix, using the first suffix the lookup does not find.
Imports Microsoft.Office.Interop

Namespace DaltaVia
Partial Public Class 採購單申請
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every check must pass before anything is saved. The first empty or zero field stops the
    ''' handler with a message, so the order of the checks decides which message appears.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles 新增物料_bt.Click
        If 料號_tb.Text = "" Then
            MsgBox("料號沒有選擇")
        ElseIf 供應商編號_cb.Text = "" Then
            MsgBox("供應商沒有選擇")
        ElseIf 匯率_nud.Value = 0 Then
            MsgBox("匯率不可為零")
        ElseIf 採購金額_nud.Value = 0 Then
            MsgBox("採購金額沒有填寫")
        ElseIf 申請數_nud.Value = 0 Then
            MsgBox("數量不可為零")
        Else
            ' An empty document number means a new order, so a number is generated and the order
            ' list is refreshed afterward. An existing number is kept and only a detail line is
            ' added.
            If 單據編號_tb.Text = "" Then
                ' Unless the non-today box is checked, the order date is reset to today before the
                ' date is converted, so the generated number carries today's date.
                If 非當天日期_ch.Checked = True Then

                Else
                    採購下單_dtp.Value = Today
                End If
                Call Set_日期格式轉換()
                Dim N1 As Integer
                ' Tries suffixes 1 to 999 in turn, zero-padded to three digits: 7 gives -007, 42
                ' gives -042 and 120 gives -120.
                For N1 = 1 To 999
                    Dim n2 As Integer = 0 + N1
                    If n2 < 10 Then
                        單據編號_tb.Text = "WD-" + DTP1 + "-00" + CStr(n2)
                    ElseIf n2 > 9 And n2 < 100 Then
                        單據編號_tb.Text = "WD-" + DTP1 + "-0" + CStr(n2)
                    ElseIf n2 > 99 Then
                        單據編號_tb.Text = "WD-" + DTP1 + "-" + CStr(n2)
                    End If
                    PA1 = 單據編號_tb.Text
                    Call SQL_倉儲明細表生成單據編號()
                    ' If dr.Read succeeds the number is taken. Otherwise N1 is set to 999 so Next
                    ' steps past the bound and the loop ends, leaving the free number in the text
                    ' box.
                    If dr.Read Then

                    Else
                        N1 = 999
                        conn.Close()
                    End If
                    conn.Close()
                Next
                ' The generated serial in ESTR is placed in the selection box before the save and
                ' detail calls run.
                Call Set_自動生成流水號()
                選擇_tb.Text = ESTR

                conn.Close()
                Call 存檔1()
                Call Set_新增明細()
                Call Set_採購清單()
            Else
                Call Set_日期格式轉換()
                Call Set_自動生成流水號()
                選擇_tb.Text = ESTR

                conn.Close()
                Call 存檔1()
                Call Set_新增明細()
            End If
        End If
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles 修改匯率_bt.Click
        Dim N1 As Integer
        ' Applies the rate in 匯率_nud to each grid row, one update per row keyed by its 資料流水號
        ' value. 資料數 is set to the row count on each pass for the progress routine.
        For N1 = 0 To 明細_dgv.Rows.Count - 1
            資料數 = 明細_dgv.Rows.Count

            Call MyModule1.進度條()

            NU1 = 匯率_nud.Value
            PA1 = 明細_dgv.Rows(N1).Cells("資料流水號").Value


            Call SQL_採購單申請_倉儲明細表匯率修改()


            conn.Close()

        Next


        ' The progress bar and 最終數 are reset after the loop so the next run starts from zero. The
        ' grid is then reloaded to show the new rates.
        ZENLATO.ToolStripProgressBar1.Value = 0
        最終數 = 0

        Call Set_單據明細()


        MsgBox("資料修改，存檔完畢 。")
    End Sub

    ''' <summary>
    ''' Saves the header with the converted date, then reloads both the detail grid and the order
    ''' list.
    ''' </summary>
    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles 修改存檔_bt.Click
        Call Set_日期格式轉換()

        Call 存檔1()

        Call Set_單據明細()
        Call Set_採購清單()

        MsgBox("資料修改，存檔完畢 。")
    End Sub

    ''' <summary>
    ''' Handles Click rather than CheckedChanged, so both radio states are set here by hand. Open
    ''' documents always get every edit button and menu item enabled.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles 未完全入庫的單據_rb.Click

        未完全入庫的單據_rb.Checked = True
        已完全入庫的單據_rb.Checked = False

        Call Set_採購清單()

        新增物料_bt.Enabled = True
        修改匯率_bt.Enabled = True
        修改存檔_bt.Enabled = True
        新增物料到採購單ToolStripMenuItem.Enabled = True
        刪除採購單中選中的物料ToolStripMenuItem.Enabled = True
        修改匯率ToolStripMenuItem.Enabled = True
        修改存檔ToolStripMenuItem.Enabled = True


    End Sub

    Private Sub RadioButton2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles 已完全入庫的單據_rb.Click



        ' For completed documents, editing stays enabled only when CC(35) is True. Otherwise all
        ' edit buttons and menu items are disabled after the list loads.
        If CC(35) = False Then
            未完全入庫的單據_rb.Checked = False
            已完全入庫的單據_rb.Checked = True

            Call Set_採購清單()

            新增物料_bt.Enabled = False
            修改匯率_bt.Enabled = False
            修改存檔_bt.Enabled = False
            新增物料到採購單ToolStripMenuItem.Enabled = False
            刪除採購單中選中的物料ToolStripMenuItem.Enabled = False
            修改匯率ToolStripMenuItem.Enabled = False
            修改存檔ToolStripMenuItem.Enabled = False

        Else
            未完全入庫的單據_rb.Checked = False
            已完全入庫的單據_rb.Checked = True

            Call Set_採購清單()

            新增物料_bt.Enabled = True
            修改匯率_bt.Enabled = True
            修改存檔_bt.Enabled = True
            新增物料到採購單ToolStripMenuItem.Enabled = True
            刪除採購單中選中的物料ToolStripMenuItem.Enabled = True
            修改匯率ToolStripMenuItem.Enabled = True
            修改存檔ToolStripMenuItem.Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' Copies the shown order under a new number. DTP1 comes from the current date picker, which is
    ''' not reset to today here, and the search finds the first free suffix as in the add handler.
    ''' </summary>
    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles 單據複製_bt.Click
        Call Set_日期格式轉換()
        Dim N1 As Integer
        For N1 = 1 To 999
            Dim n2 As Integer = 0 + N1
            If n2 < 10 Then
                單據編號_tb.Text = "WD-" + DTP1 + "-00" + CStr(n2)
            ElseIf n2 > 9 And n2 < 100 Then
                單據編號_tb.Text = "WD-" + DTP1 + "-0" + CStr(n2)
            ElseIf n2 > 99 Then
                單據編號_tb.Text = "WD-" + DTP1 + "-" + CStr(n2)
            End If
            PA1 = 單據編號_tb.Text
            Call SQL_倉儲明細表生成單據編號()
            If dr.Read Then

            Else
                N1 = 999
                conn.Close()
            End If
            conn.Close()
        Next

        Dim N3 As Integer
        For N3 = 0 To 明細_dgv.Rows.Count - 1
            資料數 = 明細_dgv.Rows.Count

            Call MyModule1.進度條()

            PA1 = 明細_dgv.Rows(N3).Cells("料號").Value

            ' Before a line is copied, a part whose stored cost is zero gets the line's unit price
            ' as its cost. A non-zero cost is left unchanged.
            Call SQL_物料資料庫成本查詢()
            If dr.Read Then
                If dr("成本") = 0 Then

                    NU1 = 明細_dgv.Rows(N3).Cells("單價").Value
                    PA1 = 明細_dgv.Rows(N3).Cells("料號").Value
                    Call SQL_物料資料庫成本修改()
                    conn.Close()
                Else
                    conn.Close()
                End If
            End If

            ' Each copied line gets a fresh serial and is inserted with the new document number
            ' and the source line's supplier, part, price, rate and quantity. NU4 and NU5 are zero
            ' and the type is 採購入庫.
            Call Set_自動生成流水號()
            選擇_tb.Text = ESTR
            PA1 = ESTR
            PA2 = 單據編號_tb.Text
            PA3 = 明細_dgv.Rows(N3).Cells("供應商編號").Value
            PA4 = 明細_dgv.Rows(N3).Cells("料號").Value
            NU1 = 明細_dgv.Rows(N3).Cells("單價").Value
            NU2 = 明細_dgv.Rows(N3).Cells("匯率").Value
            NU3 = 明細_dgv.Rows(N3).Cells("數量").Value
            NU4 = 0
            PA5 = "採購入庫"
            PA6 = DTP
            PA7 = ""
            NU5 = 0
            PA8 = ""
            PA9 = DTP2
            Call SQL_倉儲明細表新增()
            conn.Close()
        Next

        ZENLATO.ToolStripProgressBar1.Value = 0
        最終數 = 0


        MsgBox("單據複製完畢 。")


        Call Set_物料清單()
    End Sub


    Private Sub Button6_Click(sender As System.Object, e As System.EventArgs) Handles 列印產品標籤_bt.Click

        ' Passes the document number through 列印用SQL and the mode string through PA, then opens the
        ' label dialog modally.
        If 單據編號_tb.Text = "" Then
            MsgBox("沒有選擇要列印的單號 。")
        Else
            列印用SQL = 單據編號_tb.Text
            PA = "採購訂貨單"
            列印_產品標籤介面.ShowDialog()
        End If
    End Sub

    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles 列印採購單_bt.Click
        ' Builds the order in a new, visible workbook sheet: header on rows 1–9, column titles on
        ' row 11, items from row 12, then totals and signature lines.
        xlApp = New Excel.Application

        xlBook = xlApp.Workbooks.Add()

        xlApp.DisplayAlerts = True

        xlBook.Activate()

        xlSheet = NewMethod(xlBook)
        xlSheet.Activate()

        xlApp.Visible = True
        xlApp.Application.WindowState = Excel.XlWindowState.xlMaximized

        With xlSheet
            .Cells(1, 1) = ZENLATO.公司名稱_cb.Text
            .Cells(2, 1) = 公司地址
            .Cells(3, 1) = "採購訂單"
            .Cells(4, 1) = "採購編號 : "
            .Cells(4, 3) = 單據編號_tb.Text
            .Cells(5, 1) = "採購日期 : "
            .Cells(5, 3) = 採購下單_dtp.Value
            .Cells(5, 6) = "付款方式 : "
            .Cells(5, 7) = 付款方式_tb.Text
            .Cells(5, 9) = "需求交期 : "
            .Cells(5, 10) = 供應商交期_dtp.Value
            .Cells(4, 9) = "統一編號 : "
            .Cells(4, 10) = 公司統編
            .Cells(7, 1) = "TO : "
            .Cells(8, 1) = "郵號1 : "
            .Cells(9, 1) = "郵號2 : "
            .Cells(7, 2) = 供應商_tb.Text
            .Cells(8, 2) = 郵號1_tb.Text
            .Cells(9, 2) = 郵號2_tb.Text
            .Cells(8, 3) = "地址1 : "
            .Cells(9, 3) = "地址2 : "
            .Cells(8, 4) = 地址1_tb.Text
            .Cells(9, 4) = 地址2_tb.Text
            .Cells(7, 9) = "公司電話1 : "
            .Cells(8, 9) = "公司電話2 : "
            .Cells(9, 9) = "傳真 : "
            .Cells(7, 10) = 公司電話1_tb.Text
            .Cells(8, 10) = 公司電話2_tb.Text
            .Cells(9, 10) = 傳真1_tb.Text
            .Cells(11, 1) = "項次"
            .Cells(11, 2) = "料號"
            .Cells(11, 4) = "品名"
            .Cells(11, 6) = "數量"
            .Cells(11, 7) = "單價"
            .Cells(11, 8) = "匯率"
            .Cells(11, 9) = "採購金額"
            .Cells(11, 10) = "備註"

            Dim N1 As Integer
            ' With no items, row 12 is left blank and the totals go on row 13.
            Me.N1 = 12
            ' The loop's local N1 shadows the field, so Me.N1 tracks the last item row. With three
            ' items, rows 12–14 are filled and Me.N1 ends at 14. Totals then go on row 15 as
            ' SUM(F12:F14) and signatures on row 16.
            For N1 = 0 To 明細_dgv.Rows.Count - 1
                .Cells(N1 + 12, 1) = 明細_dgv.Rows(N1).Cells("項次").Value
                .Cells(N1 + 12, 2) = 明細_dgv.Rows(N1).Cells("料號").Value
                .Cells(N1 + 12, 4) = 明細_dgv.Rows(N1).Cells("品名").Value
                .Cells(N1 + 12, 6) = 明細_dgv.Rows(N1).Cells("數量").Value
                .Cells(N1 + 12, 7) = 明細_dgv.Rows(N1).Cells("單價").Value
                .Cells(N1 + 12, 8) = 明細_dgv.Rows(N1).Cells("匯率").Value
                ' The amount is a live formula of quantity times price times rate, for example
                ' =F12*G12*H12 on row 12.
                .Cells(N1 + 12, 9) = "=F" + CStr(N1 + 12) + "*G" + CStr(N1 + 12) + "*H" + CStr(N1 + 12)
                .Cells(N1 + 12, 10) = 明細_dgv.Rows(N1).Cells("備註").Value
                Me.N1 = N1 + 12
            Next

            .Cells(Me.N1 + 1, 5) = "TOTAL : "
            .Cells(Me.N1 + 1, 6) = "=SUM(F12:F" + CStr(Me.N1) + ")"
            .Cells(Me.N1 + 1, 9) = "=SUM(I12:I" + CStr(Me.N1) + ")"
            .Cells(Me.N1 + 2, 1) = "核准 : "
            .Cells(Me.N1 + 2, 9) = "製表人 : "
            .Cells(Me.N1 + 2, 10) = gUserName
        End With

        Call AA(xlApp, xlSheet)

        '設定選取範圍與活頁簿
        xlSheet.PageSetup.PrintArea = "" '設定列印範圍
        '選取工作表內所有儲存格
        xlApp.Cells.Select()
        '取消選取的儲存格，選取B1儲存格
        xlSheet.Range("B1").Select()
        ' Excel is minimized once the sheet is filled and the selection is reset to B1.
        xlApp.Application.WindowState = Excel.XlWindowState.xlMinimized

        'Excel密碼帳號
        xlSheet.Cells.Select()
        ' Protects the active sheet, which is the one added and activated above, so its contents
        ' and drawings cannot be edited without the password.
        xlApp.ActiveSheet.Protect(DrawingObjects:=True, Contents:=True, Scenarios:=True, Password:="SHEET_PASSWORD")
        xlApp.ActiveSheet.EnableSelection = 1

        MsgBox("列印完成。")

    End Sub

    ''' <summary>
    ''' Adds a new worksheet to the given workbook and returns it.
    ''' </summary>
    Private Shared Function NewMethod(xlBook As Excel.Workbook) As Excel.Worksheet
        Return xlBook.Worksheets.Add()
    End Function
End Class
End Namespace

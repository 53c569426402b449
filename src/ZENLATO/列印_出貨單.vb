' Shows a shipment slip's items and header fields, then writes them into a new Excel sheet as one
' 27-row block per page of up to ten items. Loading runs once, from the 計算分流 timer after the form
' is shown: Set_清單 fills the grid and total, then header fields and layout settings are read
' through the shared dr reader after each SQL_業務系統管理 call. Printing walks the grid with fields N2
' (row offset of the current page block), N3 (rows still to print), N4 (rows on this page) and N5
' (next grid row). BB formats each block from N2, so it must run before N2 advances.
Namespace ZENLATO
Public Class 列印_出貨單
    ''' <summary>
    ''' Cleared before each refill so a second load replaces the rows instead of appending to them.
    ''' </summary>
    ReadOnly ds As New DataSet
    Dim N1 As Integer
    Dim N2 As Integer
    Dim N3 As Integer
    Dim N4 As Integer
    Dim N5 As Integer

    Dim xlApp As Microsoft.Office.Interop.Excel.Application
    Dim xlBook As Microsoft.Office.Interop.Excel.Workbook
    Dim xlSheet As Microsoft.Office.Interop.Excel.Worksheet

    Private Sub Set_清單()
        出貨明細_dgv.DataSource = Nothing
        ds.Clear()

        出貨明細_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        出貨明細_dgv.ColumnHeadersHeight = 40
        出貨明細_dgv.AllowUserToAddRows = False '關閉預設表格的新增列
        出貨明細_dgv.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        出貨明細_dgv.MultiSelect = True
        ' da is filled right after this call, so the call must leave da ready with the item query.
        SQL_業務系統管理.SQL_列印_出貨單清單()
        ' Only the first table of ds is shown and read below.
        da.Fill(ds)
        出貨明細_dgv.DataSource = ds.Tables(0)
        conn.Close()
        出貨明細_dgv.Columns(0).FillWeight = A_nud.Value
        出貨明細_dgv.Columns(1).FillWeight = B_nud.Value
        出貨明細_dgv.Columns(2).FillWeight = C_nud.Value + 10
        出貨明細_dgv.Columns(3).FillWeight = E_nud.Value
        出貨明細_dgv.Columns(4).FillWeight = F_nud.Value
        出貨明細_dgv.Columns(5).FillWeight = G_nud.Value
        出貨明細_dgv.Columns(3).DefaultCellStyle.Format = "#,##0"
        出貨明細_dgv.Columns(5).DefaultCellStyle.Format = "#,##0"
        出貨明細_dgv.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        出貨明細_dgv.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        出貨明細_dgv.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        出貨明細_dgv.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        出貨明細_dgv.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        出貨明細_dgv.Columns(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        出貨明細_dgv.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        出貨明細_dgv.Columns(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        出貨明細_dgv.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        出貨明細_dgv.Columns(5).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        合計_tb.Text = "0"
        ' Page count at ten items per page, rounded up: 23 rows gives 22 \ 10 + 1 = 3 and 10 rows
        ' gives 1. With no rows, -1 \ 10 truncates to 0, so one page is still printed.
        N1 = (出貨明細_dgv.Rows.Count - 1) \ 10 + 1
        幾頁_tb.Text = N1

        ' Makes the six columns read-only, leaving the values written in the loop below as the
        ' ones printed.
        For N = 0 To 5
            出貨明細_dgv.Columns(N).ReadOnly = True
        Next

        ' Numbers the rows from 1, sets the unit to "只" and adds each line's amount, E × G, into the
        ' total, which starts from "0".
        For N = 0 To 出貨明細_dgv.Rows.Count - 1
            出貨明細_dgv.Rows(N).Cells("A").Value = N + 1
            出貨明細_dgv.Rows(N).Cells("F").Value = "只"
            合計_tb.Text = Val(合計_tb.Text) + 出貨明細_dgv.Rows(N).Cells("E").Value * 出貨明細_dgv.Rows(N).Cells("G").Value
        Next
    End Sub

    Private Sub 列印_出貨單_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Loading is left to the timer so it runs after the form is on screen; the Tick handler turns
    ''' the timer off again, so it loads only once.
    ''' </summary>
    Private Sub 介面開啟_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        計算分流.Enabled = True

    End Sub

    Private Sub 計算分流_Tick(sender As Object, e As EventArgs) Handles 計算分流.Tick

        ' Set_清單 runs before the settings are read below, so its column weights use the spinner
        ' values current at that moment.
        Set_清單()
        SQL_業務系統管理.SQL_列印_出貨單表頭()
        ' Only the first header row is used; if none comes back, the text boxes keep their earlier
        ' contents.
        If dr.Read Then
            客戶公司_tb.Text = dr("店名").ToString
            電話_tb.Text = dr("電話").ToString
            統一編號_tb.Text = dr("統編").ToString
            送貨地址_tb.Text = dr("送貨地址").ToString
            單據編號_tb.Text = dr("單據編號").ToString
            客戶聯絡人_tb.Text = dr("聯絡人").ToString
            訂單號碼_tb.Text = dr("訂單流水號").ToString
            業務人員_tb.Text = dr("業務").ToString
            司機_tb.Text = dr("司機").ToString
        End If

        ' For the walk-in customer name, phone, tax ID, address and contact are replaced from a
        ' second query, while the other header fields stay as read above.
        If 客戶公司_tb.Text = "其他-零售" Then
            SQL_業務系統管理.SQL_列印_出貨單表頭_零售()
            If dr.Read Then
                電話_tb.Text = dr("電話").ToString
                統一編號_tb.Text = dr("統一編號").ToString
                送貨地址_tb.Text = dr("送貨地址").ToString
                客戶聯絡人_tb.Text = dr("客戶名稱").ToString
            End If

        Else

        End If


        ' Reads the saved layout: A to M become Excel column widths, and 表頭, 清單 and 表尾 become the
        ' row heights BB gives to the header, item and footer rows.
        SQL_業務系統管理.SQL_列印_出貨單邊界設定讀取()
        If dr.Read Then
            A_nud.Value = dr("A")
            B_nud.Value = dr("B")
            C_nud.Value = dr("C")
            D_nud.Value = dr("D")
            E_nud.Value = dr("E")
            F_nud.Value = dr("F")
            G_nud.Value = dr("G")
            H_nud.Value = dr("H")
            I_nud.Value = dr("I")
            J_nud.Value = dr("J")
            K_nud.Value = dr("K")
            L_nud.Value = dr("L")
            M_nud.Value = dr("M")

            N1_nud.Value = dr("表頭")
            N2_nud.Value = dr("清單")
            N3_nud.Value = dr("表尾")
        End If
        ' Closes the shared connection once all three reads are done.
        conn.Close()
        計算分流.Enabled = False
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles 設定存檔_bt.Click
        ' Saves the current settings through the shared helper; the connection is closed straight
        ' after.
        SQL_業務系統管理.SQL_列印_出貨單邊界設定修改()
        conn.Close()
        MsgBox("修改完成。")

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles 列印_bt.Click
        ' Late binding starts a new Excel instance, which is left open and visible once printing
        ' ends.
        xlApp = CreateObject("Excel.Application") '開啟新的excel程式

        xlBook = xlApp.Workbooks.Add

        xlApp.DisplayAlerts = True

        xlBook.Activate()

        xlSheet = NewMethod(xlBook)

        xlSheet.Activate()

        xlApp.Visible = True

        xlApp.Application.WindowState = Microsoft.Office.Interop.Excel.XlWindowState.xlMaximized

        ' Resets the print cursors: the first page block starts at row offset 0, with grid row 0
        ' next and every grid row still to print.
        N2 = 0
        N5 = 0
        N3 = 出貨明細_dgv.Rows.Count
        ' Sets the whole sheet's base font once, before any page is written.
        AA(xlApp, xlSheet)

        ' One pass per page, using the count Set_清單 stored in 幾頁_tb.
        For N99 = 1 To CInt(Val(幾頁_tb.Text))

            ' Header values go in rows 4 to 8 of the block, columns C and I.
            xlSheet.Cells(5 + N2, 3) = 客戶公司_tb.Text
            xlSheet.Cells(6 + N2, 3) = 電話_tb.Text
            xlSheet.Cells(7 + N2, 3) = 統一編號_tb.Text
            xlSheet.Cells(8 + N2, 3) = 送貨地址_tb.Text
            xlSheet.Cells(4 + N2, 9) = 填單日期_dtp.Value
            xlSheet.Cells(5 + N2, 9) = 單據編號_tb.Text
            xlSheet.Cells(6 + N2, 9) = 客戶聯絡人_tb.Text
            xlSheet.Cells(7 + N2, 9) = 訂單號碼_tb.Text
            xlSheet.Cells(8 + N2, 9) = 業務人員_tb.Text

            ' Every page gets the grand total of all items, not a per-page sum. It appears in I23
            ' and I25, with 0 in I24 between them, and in C23, which BB shows in Chinese numerals.
            xlSheet.Cells(23 + N2, 9) = 合計_tb.Text
            xlSheet.Cells(25 + N2, 9) = 合計_tb.Text
            xlSheet.Cells(24 + N2, 9) = "0"

            xlSheet.Cells(23 + N2, 3) = 合計_tb.Text
            xlSheet.Cells(24 + N2, 3) = 司機_tb.Text


            ' Caps the page at ten items: with 23 rows, N4 is 10, 10 and then 3 on the last page.
            If N3 > 10 Then
                N4 = 10
            Else
                N4 = N3
            End If

            ' Items fill rows 12 to 21 of the block; N5 carries on across pages, so page two
            ' starts at grid row 10.
            For N = 0 To N4 - 1
                xlSheet.Cells(N + 12 + N2, 1) = 出貨明細_dgv.Rows(N5).Cells("A").Value
                xlSheet.Cells(N + 12 + N2, 2) = 出貨明細_dgv.Rows(N5).Cells("B").Value
                xlSheet.Cells(N + 12 + N2, 3) = 出貨明細_dgv.Rows(N5).Cells("C").Value
                xlSheet.Cells(N + 12 + N2, 5) = 出貨明細_dgv.Rows(N5).Cells("E").Value
                xlSheet.Cells(N + 12 + N2, 6) = 出貨明細_dgv.Rows(N5).Cells("F").Value
                xlSheet.Cells(N + 12 + N2, 7) = 出貨明細_dgv.Rows(N5).Cells("G").Value
                ' Writes a formula rather than a value, for example "= E39 * G39" for the first
                ' item on page two (N = 0, N2 = 27).
                xlSheet.Cells(N + 12 + N2, 9) = "= E" & N + 12 + N2 & " * G" & N + 12 + N2
                ' Each pass marks the row below, and the next pass overwrites it with that row's
                ' column B. The marker therefore survives only under the last item, and only when
                ' fewer than ten remain.
                If N3 < 10 Then xlSheet.Cells(N + 12 + N2 + 1, 2) = "（以下空白）"
                N5 += 1
            Next
            ' Counts down the remaining rows; on the last page N3 stays as it is, which is no
            ' longer needed.
            If N3 > 10 Then N3 -= 10

            ' Must run before N2 moves on, because BB places its formatting at the current offset.
            BB(xlApp, xlSheet)
            ' Each page block is 27 rows tall, so page n starts at row 1 + 27 × (n - 1).
            N2 += 27
        Next
        ' Clears any print area so the whole sheet, with all page blocks, is printable.
        xlSheet.PageSetup.PrintArea = ""
        xlApp.Cells.Select()
        xlSheet.Range("B1").Select()
        xlApp.Application.WindowState = Microsoft.Office.Interop.Excel.XlWindowState.xlMinimized
        xlSheet.Cells.Select()
        MsgBox("列印完成。")
        ' The form closes after the message box, leaving the workbook open in Excel.
        Me.Close()
    End Sub

    Private Shared Function NewMethod(xlBook As Microsoft.Office.Interop.Excel.Workbook) As Microsoft.Office.Interop.Excel.Worksheet
        ' The new worksheet is returned and becomes the target of all later writes.
        Return xlBook.Worksheets.Add()
    End Function

    ''' <summary>
    ''' Works through Selection, so the sheet must be active; it applies to every cell.
    ''' </summary>
    Private Sub AA(ByVal myExcel As Microsoft.Office.Interop.Excel.Application, ByVal xlSheet As Microsoft.Office.Interop.Excel.Worksheet)

        xlSheet.Cells.Select()

        With myExcel.Selection.Font
            .Name = "Times New Roman"
            .Size = 10
            .Strikethrough = False
            .Superscript = False
            .Subscript = False
            .OutlineFont = False
            .Shadow = False
            .Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleNone
            .ThemeColor = Microsoft.Office.Interop.Excel.XlThemeColor.xlThemeColorLight1
            .TintAndShade = 0
            .ThemeFont = Microsoft.Office.Interop.Excel.XlThemeFont.xlThemeFontNone

        End With

    End Sub


    Private Sub BB(ByVal myExcel As Microsoft.Office.Interop.Excel.Application, ByVal xlSheet As Microsoft.Office.Interop.Excel.Worksheet)

        ' + binds before &, so with N2 = 27 the range is "39:52": the item rows and footer of that
        ' page.
        xlSheet.Rows(12 + N2 & ":" & 12 + 13 + N2).Select
        With myExcel.Selection.Font
            .Size = 11
            .Strikethrough = False
            .Superscript = False
            .Subscript = False
            .OutlineFont = False
            .Shadow = False
            .Underline = Microsoft.Office.Interop.Excel.XlUnderlineStyle.xlUnderlineStyleNone
            .ThemeColor = Microsoft.Office.Interop.Excel.XlThemeColor.xlThemeColorLight1
            .TintAndShade = 0
            .ThemeFont = Microsoft.Office.Interop.Excel.XlThemeFont.xlThemeFontNone

        End With

        ' Column widths are the same on every page, so each call to BB sets them again to the same
        ' values.
        xlSheet.Columns("A:A").Select
        myExcel.Selection.ColumnWidth = A_nud.Value

        xlSheet.Columns("B:B").Select
        myExcel.Selection.ColumnWidth = B_nud.Value

        xlSheet.Columns("C:C").Select
        myExcel.Selection.ColumnWidth = C_nud.Value

        xlSheet.Columns("D:D").Select
        myExcel.Selection.ColumnWidth = D_nud.Value

        xlSheet.Columns("E:E").Select
        myExcel.Selection.ColumnWidth = E_nud.Value

        xlSheet.Columns("F:F").Select
        myExcel.Selection.ColumnWidth = F_nud.Value

        xlSheet.Columns("G:G").Select
        myExcel.Selection.ColumnWidth = G_nud.Value

        xlSheet.Columns("H:H").Select
        myExcel.Selection.ColumnWidth = H_nud.Value

        xlSheet.Columns("I:I").Select
        myExcel.Selection.ColumnWidth = I_nud.Value

        xlSheet.Columns("J:J").Select
        myExcel.Selection.ColumnWidth = J_nud.Value

        xlSheet.Columns("K:K").Select
        myExcel.Selection.ColumnWidth = K_nud.Value

        xlSheet.Columns("L:L").Select
        myExcel.Selection.ColumnWidth = L_nud.Value

        xlSheet.Columns("M:M").Select
        myExcel.Selection.ColumnWidth = M_nud.Value


        ' Date format for the fill date written to I4 of the block.
        xlSheet.Range("I" & 4 + N2).Select
        myExcel.Selection.NumberFormatLocal = "yyyy/mm/dd"
        xlSheet.Range("E" & 12 + N2 & ":E" & 21 + N2).Select
        myExcel.Selection.NumberFormatLocal = "#,##0"
        xlSheet.Range("G" & 12 + N2 & ":G" & 21 + N2).Select
        myExcel.Selection.NumberFormatLocal = "#,##0"
        ' Covers the item amounts in rows 12 to 21 and the totals in rows 23 to 25.
        xlSheet.Range("I" & 12 + N2 & ":I" & 25 + N2).Select
        myExcel.Selection.NumberFormatLocal = "#,##0"

        ' Left-aligns the customer fields in C5:C8 and, below, the document fields in I4:I8.
        xlSheet.Range("C" & 5 + N2 & ":C" & 8 + N2).Select
        With myExcel.Selection
            .HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlLeft
            .VerticalAlignment = Microsoft.Office.Interop.Excel.Constants.xlCenter
            .WrapText = False
            .Orientation = 0
            .AddIndent = False
            .IndentLevel = 0
            .ShrinkToFit = False
            .ReadingOrder = Microsoft.Office.Interop.Excel.Constants.xlContext
            .MergeCells = False
        End With
        xlSheet.Range("I" & 4 + N2 & ":I" & 8 + N2).Select
        With myExcel.Selection
            .HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlLeft
            .VerticalAlignment = Microsoft.Office.Interop.Excel.Constants.xlCenter
            .WrapText = False
            .Orientation = 0
            .AddIndent = False
            .IndentLevel = 0
            .ShrinkToFit = False
            .ReadingOrder = Microsoft.Office.Interop.Excel.Constants.xlContext
            .MergeCells = False
        End With

        ' Row heights come from the 表頭, 清單 and 表尾 settings: rows 3 to 8, 12 to 22 and 23 to 27 of
        ' the block.
        xlSheet.Rows(3 + N2 & ":" & 8 + N2).Select
        myExcel.Selection.RowHeight = N1_nud.Value
        xlSheet.Rows(12 + N2 & ":" & 22 + N2).Select
        myExcel.Selection.RowHeight = N2_nud.Value
        xlSheet.Rows(23 + N2 & ":" & 27 + N2).Select
        myExcel.Selection.RowHeight = N3_nud.Value
        xlSheet.Range("C" & 23 + N2).Select
        ' [DBNum2] shows the total in C23 in formal Chinese numerals.
        myExcel.Selection.NumberFormatLocal = "[DBNum2][$-zh-TW]G/通用格式"
        With myExcel.Selection
            .HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlLeft
            .VerticalAlignment = Microsoft.Office.Interop.Excel.Constants.xlCenter
            .WrapText = False
            .Orientation = 0
            .AddIndent = False
            .IndentLevel = 0
            .ShrinkToFit = False
            .ReadingOrder = Microsoft.Office.Interop.Excel.Constants.xlContext
            .MergeCells = False
        End With
    End Sub

End Class
End Namespace

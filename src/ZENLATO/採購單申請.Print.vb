Imports Microsoft.Office.Interop
Namespace ZENLATO
Partial Public Class 採購單申請

    ''' <summary>
    ''' Lays out the printed purchase order: titles in rows 1 to 3, header block rows 4 to 9, column
    ''' headings in row 11, items from row 12 to N1, TOTAL in row N1 + 1, signatures in row N1 + 2.
    ''' xlSheet must be the active sheet: every step selects a range and formats myExcel.Selection.
    ''' </summary>
    Private Sub AA(ByVal myExcel As Excel.Application, ByVal xlSheet As Excel.Worksheet)
        採購單版面(myExcel, xlSheet, N1)
    End Sub

    ' 採購退賀清單 prints the same sheet, so its AA calls this too.
    Friend Shared Sub 採購單版面(ByVal myExcel As Excel.Application, ByVal xlSheet As Excel.Worksheet, ByVal N1 As Integer)
        ' Formatting every cell first sets the base font and size; the title, heading and TOTAL
        ' steps below then override size and bold only where they need to.
        xlSheet.Cells.Select()
        With myExcel.Selection.Font
            .Name = "微軟正黑體"
            .Size = 10
        End With

        '標題 1~3 行: 合併 A:J 置中
        Dim 字型() = {20, 14, 16}, 列高() = {32, 22, 28}
        ' The arrays are read at r - 1. Row 1 gets size 20, height 32 and bold. Row 2 gets size
        ' 14, height 22, and no bold because r <> 2 is False. Row 3 gets size 16, height 28 and
        ' bold.
        For r = 1 To 3
            xlSheet.Range("A" & r & ":J" & r).Select()
            With myExcel.Selection
                .HorizontalAlignment = Excel.Constants.xlCenter
                .VerticalAlignment = Excel.Constants.xlCenter
                ' The merge flag is cleared before Merge, so each title row always ends as a
                ' single A:J cell that the centring applies to.
                .MergeCells = False
                .Merge()
                .Font.Size = 字型(r - 1)
                .Font.Bold = r <> 2
                .RowHeight = 列高(r - 1)
            End With
        Next

        '欄寬 A~J
        Dim 欄寬() = {10, 14, 10, 30, 8, 9, 10, 8, 12, 18}
        ' Chr(65 + c) maps c = 0 to 9 onto the letters A to J. For example, c = 3 selects "D:D"
        ' and gives it width 30.
        For c = 0 To 9
            xlSheet.Columns(Chr(65 + c) & ":" & Chr(65 + c)).Select()
            myExcel.Selection.ColumnWidth = 欄寬(c)
        Next

        xlSheet.Rows("4:9").Select()
        myExcel.Selection.RowHeight = 18
        ' This runs after the 4:9 step, so the spacer height of 5 replaces the 18 just given to
        ' row 6.
        xlSheet.Rows("6:6").Select()
        myExcel.Selection.RowHeight = 5
        xlSheet.Rows("10:10").Select()
        myExcel.Selection.RowHeight = 5
        xlSheet.Rows("11:11").Select()
        myExcel.Selection.RowHeight = 25
        ' With 3 items N1 is 14, so rows 12:15 (items and TOTAL) get height 18 and the signature
        ' row 16 gets 40. With no items N1 stays 12, and the blank row 12 plus the TOTAL row 13
        ' are sized.
        xlSheet.Rows("12:" & (N1 + 1)).Select()
        myExcel.Selection.RowHeight = 18
        xlSheet.Rows((N1 + 2) & ":" & (N1 + 2)).Select()
        myExcel.Selection.RowHeight = 40

        '單頭: 文字靠左, 交期日期格式
        xlSheet.Range("A4:J9").Select()
        With myExcel.Selection
            .HorizontalAlignment = Excel.Constants.xlLeft
            .VerticalAlignment = Excel.Constants.xlCenter
        End With
        xlSheet.Range("C5").Select()
        myExcel.Selection.NumberFormatLocal = "yyyy/mm/dd"
        xlSheet.Range("J5").Select()
        myExcel.Selection.NumberFormatLocal = "yyyy/mm/dd"

        '欄名列與項次置中
        xlSheet.Range("A11:J11").Select()
        With myExcel.Selection
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .Font.Bold = True
        End With
        ' With N1 = 12 and no items, this still selects A12:A12, the blank row.
        xlSheet.Range("A12:A" & N1).Select()
        myExcel.Selection.HorizontalAlignment = Excel.Constants.xlCenter

        '數量, 單價, 匯率, 金額 與 TOTAL 列
        xlSheet.Range("F12:F" & (N1 + 1)).Select()
        myExcel.Selection.NumberFormatLocal = "#,##0"
        xlSheet.Range("G12:H" & N1).Select()
        myExcel.Selection.NumberFormatLocal = "#,##0.00"
        xlSheet.Range("I12:I" & (N1 + 1)).Select()
        myExcel.Selection.NumberFormatLocal = "#,##0"
        xlSheet.Range("A" & (N1 + 1) & ":J" & (N1 + 1)).Select()
        myExcel.Selection.Font.Bold = True
        xlSheet.Range("A" & (N1 + 2) & ":J" & (N1 + 2)).Select()
        myExcel.Selection.VerticalAlignment = Excel.Constants.xlCenter

        '框線: 標題下細線, 單頭下粗線, 欄名列上下細線, 項目間細線, TOTAL 上細線下粗線
        xlSheet.Range("A3:J3").Select()
        線(myExcel, Excel.XlBordersIndex.xlEdgeBottom, Excel.XlBorderWeight.xlThin)
        xlSheet.Range("A9:J9").Select()
        線(myExcel, Excel.XlBordersIndex.xlEdgeBottom, Excel.XlBorderWeight.xlMedium)
        xlSheet.Range("A11:J11").Select()
        線(myExcel, Excel.XlBordersIndex.xlEdgeTop, Excel.XlBorderWeight.xlThin)
        線(myExcel, Excel.XlBordersIndex.xlEdgeBottom, Excel.XlBorderWeight.xlThin)
        xlSheet.Range("A12:J" & N1).Select()
        線(myExcel, Excel.XlBordersIndex.xlInsideHorizontal, Excel.XlBorderWeight.xlThin)
        xlSheet.Range("A" & (N1 + 1) & ":J" & (N1 + 1)).Select()
        線(myExcel, Excel.XlBordersIndex.xlEdgeTop, Excel.XlBorderWeight.xlThin)
        線(myExcel, Excel.XlBordersIndex.xlEdgeBottom, Excel.XlBorderWeight.xlMedium)

        ' Gridlines are hidden on the active window, which shows xlSheet only because the caller
        ' activated it.
        myExcel.ActiveWindow.DisplayGridlines = False
    End Sub

    ''' <summary>
    ''' Borders go on whatever range is selected, so each call must follow the Select of the range
    ''' it is meant to outline.
    ''' </summary>
    Private Shared Sub 線(ByVal myExcel As Excel.Application, ByVal 邊 As Excel.XlBordersIndex, ByVal 粗細 As Excel.XlBorderWeight)
        With myExcel.Selection.Borders(邊)
            .LineStyle = Excel.XlLineStyle.xlContinuous
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = 粗細
        End With
    End Sub
End Class
End Namespace

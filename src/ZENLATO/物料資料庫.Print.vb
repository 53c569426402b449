Imports Microsoft.Office.Interop
Namespace ZENLATO
Partial Public Class 物料資料庫

    ''' <summary>
    ''' Lays out the exported material list: title in row 1, note in row 2, column headings in
    ''' row 3 and items from row 4 to N (columns A to K). xlSheet must be the active sheet.
    ''' </summary>
    Private Sub BB(ByVal myExcel As Excel.Application, ByVal xlSheet As Excel.Worksheet)
        ' With no items N stays below 4; the table is then the heading row alone.
        Dim 末列 = Math.Max(N, 3)
        xlSheet.Cells.Select()
        With myExcel.Selection.Font
            .Name = "微軟正黑體"
            .Size = 10
        End With

        xlSheet.Range("A1:K1").Select()
        With myExcel.Selection
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .MergeCells = False
            .Merge()
            .Font.Size = 16
            .Font.Bold = True
            .RowHeight = 30
        End With
        xlSheet.Range("A2:K2").Select()
        With myExcel.Selection
            .HorizontalAlignment = Excel.Constants.xlLeft
            .VerticalAlignment = Excel.Constants.xlCenter
            .WrapText = True
            .MergeCells = False
            .Merge()
            .RowHeight = 30
        End With

        '欄寬 料號, 頁碼, 品名, 成本, 售價, 件數, 尺寸, 材質, 備註, 最低庫存量, 停用
        Dim 欄寬() = {14, 6, 30, 10, 10, 6, 14, 12, 24, 11, 6}
        For c = 0 To 10
            xlSheet.Columns(Chr(65 + c) & ":" & Chr(65 + c)).Select()
            myExcel.Selection.ColumnWidth = 欄寬(c)
        Next

        xlSheet.Range("A3:K3").Select()
        With myExcel.Selection
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .Font.Bold = True
            .RowHeight = 22
        End With

        ' All edges and inside lines of the table, heading row included.
        xlSheet.Range("A3:K" & 末列).Select()
        For Each 邊 In {Excel.XlBordersIndex.xlEdgeLeft, Excel.XlBordersIndex.xlEdgeTop, Excel.XlBordersIndex.xlEdgeBottom,
                        Excel.XlBordersIndex.xlEdgeRight, Excel.XlBordersIndex.xlInsideVertical, Excel.XlBordersIndex.xlInsideHorizontal}
            With myExcel.Selection.Borders(邊)
                .LineStyle = Excel.XlLineStyle.xlContinuous
                .ColorIndex = 0
                .TintAndShade = 0
                .Weight = Excel.XlBorderWeight.xlThin
            End With
        Next
    End Sub
End Class
End Namespace

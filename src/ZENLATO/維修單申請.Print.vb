' Lays out a worksheet through Excel automation for the 維修單申請 form. It sets a base font for the
' whole sheet and larger title fonts in rows 1 to 3. It fixes the widths of columns A to F,
' centres and merges the title rows, and sizes spacer rows. It then draws horizontal rules and
' turns off gridlines, so only those rules show. Every step selects a range on xlSheet and then
' styles myExcel.Selection, so xlSheet must be the active sheet of myExcel when AA runs. The rows
' below row 8 are sized from the class field N1, which must hold its value before AA is called.
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Namespace ZENLATO
Partial Public Class 維修單申請
    Inherits Form

    ''' <summary>
    ''' AA only formats the sheet and writes no cell values. Each Select must come directly before
    ''' the Selection it styles, because every block acts on whatever range is currently selected.
    ''' </summary>
    Private Sub AA(ByVal myExcel As Excel.Application, ByVal xlSheet As Excel.Worksheet)
        '常用格式設定
        xlSheet.Cells.Select()
        ' This is the base font for every cell. Rows 1 to 3 are overridden below, so this block
        ' must stay first, or it would reset the title sizes back to 10.
        With myExcel.Selection.Font
            .Name = "微軟正黑體"
            .Size = 10
            .Strikethrough = False
            .Superscript = False
            .Subscript = False
            .OutlineFont = False
            .Shadow = False
            .Underline = Excel.XlUnderlineStyle.xlUnderlineStyleNone
            .ThemeColor = Excel.XlThemeColor.xlThemeColorLight1
            .TintAndShade = 0
            .ThemeFont = Excel.XlThemeFont.xlThemeFontNone
        End With

        '設定 1~3 行的標題文字字體

        xlSheet.Rows("1:1").Select()
        ' Row heights are in points. The three title rows step down from 35 to 25 to 20, matching
        ' the font sizes 24, 16 and 14 set next.
        myExcel.Selection.RowHeight = 35
        xlSheet.Rows("2:2").Select()
        myExcel.Selection.RowHeight = 25
        xlSheet.Rows("3:3").Select()
        myExcel.Selection.RowHeight = 20
        xlSheet.Rows("1:1").Select()
        With myExcel.Selection.Font
            .Name = "微軟正黑體"
            .Size = 24
            .Strikethrough = False
            .Superscript = False
            .Subscript = False
            .OutlineFont = False
            .Shadow = False
            .Underline = Excel.XlUnderlineStyle.xlUnderlineStyleNone
            .ThemeColor = Excel.XlThemeColor.xlThemeColorLight1
            .TintAndShade = 0
            .ThemeFont = Excel.XlThemeFont.xlThemeFontNone
        End With
        xlSheet.Rows("2:2").Select()

        With myExcel.Selection.Font
            .Name = "微軟正黑體"
            .Size = 16
            .Strikethrough = False
            .Superscript = False
            .Subscript = False
            .OutlineFont = False
            .Shadow = False
            .Underline = Excel.XlUnderlineStyle.xlUnderlineStyleNone
            .ThemeColor = Excel.XlThemeColor.xlThemeColorLight1
            .TintAndShade = 0
            .ThemeFont = Excel.XlThemeFont.xlThemeFontNone
        End With
        xlSheet.Rows("3:3").Select()
        With myExcel.Selection.Font
            .Name = "微軟正黑體"
            .Size = 14
            .Strikethrough = False
            .Superscript = False
            .Subscript = False
            .OutlineFont = False
            .Shadow = False
            .Underline = Excel.XlUnderlineStyle.xlUnderlineStyleNone
            .ThemeColor = Excel.XlThemeColor.xlThemeColorLight1
            .TintAndShade = 0
            .ThemeFont = Excel.XlThemeFont.xlThemeFontNone
        End With

        '設定欄寬1~6
        xlSheet.Columns("A:A").Select()
        ' Column widths are in Excel character units. B at 35 is the widest column and F at 25 the
        ' next widest.
        myExcel.Selection.ColumnWidth = 7
        xlSheet.Columns("B:B").Select()
        myExcel.Selection.ColumnWidth = 35
        xlSheet.Columns("C:C").Select()
        myExcel.Selection.ColumnWidth = 15
        xlSheet.Columns("D:D").Select()
        myExcel.Selection.ColumnWidth = 15
        xlSheet.Columns("E:E").Select()
        myExcel.Selection.ColumnWidth = 9
        xlSheet.Columns("F:F").Select()
        myExcel.Selection.ColumnWidth = 25

        ' Only columns B and F of rows 4 to 6 are aligned here: left and vertically centred.
        ' Columns A, C, D and E in that band keep Excel's default alignment.
        xlSheet.Range("B4:B6").Select()
        With myExcel.Selection
            .HorizontalAlignment = Excel.Constants.xlLeft
            .VerticalAlignment = Excel.Constants.xlCenter
            .WrapText = False
            .Orientation = 0
            .AddIndent = False
            .IndentLevel = 0
            .ShrinkToFit = False
            .ReadingOrder = Excel.Constants.xlContext
            .MergeCells = False
        End With

        xlSheet.Range("F4:F6").Select()
        With myExcel.Selection
            .HorizontalAlignment = Excel.Constants.xlLeft
            .VerticalAlignment = Excel.Constants.xlCenter
            .WrapText = False
            .Orientation = 0
            .AddIndent = False
            .IndentLevel = 0
            .ShrinkToFit = False
            .ReadingOrder = Excel.Constants.xlContext
            .MergeCells = False
        End With

        '設定 7行 自訂高度
        xlSheet.Rows("7:7").Select()
        ' Row 7 is a 5-point spacer between the header band and row 8, which gets top and bottom
        ' rules further down.
        myExcel.Selection.RowHeight = 5

        xlSheet.Rows("8:8").Select()
        myExcel.Selection.RowHeight = 30

        ' Rows 9 through N1 + 1 get a uniform height of 16. For example, N1 = 20 gives rows 9 to
        ' 21, then row 22 becomes a 5-point gap and row 23 a 40-point row. If N1 + 1 is below 9,
        ' the reversed address still names a block, which Excel selects in normal order.
        xlSheet.Rows((9) & ":" & (N1 + 1)).Select()
        myExcel.Selection.RowHeight = 16
        '倒數第一行跟第二行的高度
        xlSheet.Rows((N1 + 2) & ":" & (N1 + 2)).Select()
        ' The two rows after the block are placed relative to N1, so they move with it: a thin gap
        ' followed by a tall final row.
        myExcel.Selection.RowHeight = 5
        xlSheet.Rows((N1 + 3) & ":" & (N1 + 3)).Select()
        myExcel.Selection.RowHeight = 40

        ' For each title row, alignment is set first with MergeCells False. Merge then joins A to
        ' F into one cell, so the text is centred across all six columns. Rows 2 and 3 repeat the
        ' same pattern.
        xlSheet.Range("A1:F1").Select()
        With myExcel.Selection
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .WrapText = False
            .Orientation = 0
            .AddIndent = False
            .IndentLevel = 0
            .ShrinkToFit = False
            .ReadingOrder = Excel.Constants.xlContext
            .MergeCells = False
        End With
        myExcel.Selection.Merge()

        xlSheet.Range("A2:F2").Select()
        With myExcel.Selection
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .WrapText = False
            .Orientation = 0
            .AddIndent = False
            .IndentLevel = 0
            .ShrinkToFit = False
            .ReadingOrder = Excel.Constants.xlContext
            .MergeCells = False
        End With
        myExcel.Selection.Merge()

        xlSheet.Range("A3:F3").Select()
        With myExcel.Selection
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .WrapText = False
            .Orientation = 0
            .AddIndent = False
            .IndentLevel = 0
            .ShrinkToFit = False
            .ReadingOrder = Excel.Constants.xlContext
            .MergeCells = False
        End With
        myExcel.Selection.Merge()

        '1.[基本設定第一題]單頭資料內文-----------------------------
        xlSheet.Range("A2:F2").Select()

        ' Every border index is set explicitly, so any existing border on A2:F2 is cleared. The
        ' only line left is a thin bottom edge under the merged row 2.
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlDiagonalDown)
            .LineStyle = Excel.Constants.xlNone
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlDiagonalUp)
            .LineStyle = Excel.Constants.xlNone
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlEdgeLeft)
            .LineStyle = Excel.Constants.xlNone
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlEdgeTop)
            .LineStyle = Excel.Constants.xlNone
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlEdgeBottom)
            .LineStyle = Excel.XlLineStyle.xlContinuous
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = Excel.XlBorderWeight.xlThin
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlEdgeRight)
            .LineStyle = Excel.Constants.xlNone
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlInsideVertical)
            .LineStyle = Excel.Constants.xlNone
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlInsideHorizontal)
            .LineStyle = Excel.Constants.xlNone
        End With

        '2.[基本設定第一題]單頭資料內文-----------------------------
        xlSheet.Range("A5:F6").Select()

        ' The same pattern is applied to rows 5 and 6 together. Because InsideHorizontal is
        ' cleared, no line separates the two rows. The only rule is a medium-weight bottom edge
        ' under row 6, heavier than every other rule drawn here.
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlDiagonalDown)
            .LineStyle = Excel.Constants.xlNone
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlDiagonalUp)
            .LineStyle = Excel.Constants.xlNone
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlEdgeLeft)
            .LineStyle = Excel.Constants.xlNone
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlEdgeTop)
            .LineStyle = Excel.Constants.xlNone
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlEdgeBottom)
            .LineStyle = Excel.XlLineStyle.xlContinuous
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = Excel.XlBorderWeight.xlMedium
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlEdgeRight)
            .LineStyle = Excel.Constants.xlNone
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlInsideVertical)
            .LineStyle = Excel.Constants.xlNone
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlInsideHorizontal)
            .LineStyle = Excel.Constants.xlNone
        End With
        '3.[基本設定第一題]單頭資料內文-----------------------------
        xlSheet.Range("A8:F8").Select()

        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlDiagonalDown)
            .LineStyle = Excel.Constants.xlNone
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlDiagonalUp)
            .LineStyle = Excel.Constants.xlNone
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlEdgeLeft)
            .LineStyle = Excel.Constants.xlNone
        End With
        ' Row 8 alone gets both a thin top and a thin bottom edge. This frames it between the
        ' row-7 spacer and the block that starts at row 9.
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlEdgeTop)
            .LineStyle = Excel.XlLineStyle.xlContinuous
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = Excel.XlBorderWeight.xlThin
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlEdgeBottom)
            .LineStyle = Excel.XlLineStyle.xlContinuous
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = Excel.XlBorderWeight.xlThin
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlEdgeRight)
            .LineStyle = Excel.Constants.xlNone
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlInsideVertical)
            .LineStyle = Excel.Constants.xlNone
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlInsideHorizontal)
            .LineStyle = Excel.Constants.xlNone
        End With

        '4.[基本設定第一題]單頭資料內文-----------------------------
        xlSheet.Range("A" & (N1 + 1) & ":F" & (N1 + 1)).Select()

        ' Row N1 + 1 gets only a thin bottom edge, closing the block that starts at row 9. With N1
        ' = 20, the line sits under row 21, directly above the 5-point gap in row 22.
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlDiagonalDown)
            .LineStyle = Excel.Constants.xlNone
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlDiagonalUp)
            .LineStyle = Excel.Constants.xlNone
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlEdgeLeft)
            .LineStyle = Excel.Constants.xlNone
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlEdgeTop)
            .LineStyle = Excel.Constants.xlNone
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlEdgeBottom)
            .LineStyle = Excel.XlLineStyle.xlContinuous
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = Excel.XlBorderWeight.xlThin
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlEdgeRight)
            .LineStyle = Excel.Constants.xlNone
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlInsideVertical)
            .LineStyle = Excel.Constants.xlNone
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlInsideHorizontal)
            .LineStyle = Excel.Constants.xlNone
        End With
        ' Gridlines are a property of the active window, not of xlSheet. This therefore affects
        ' xlSheet only while it is the displayed sheet. Once they are hidden, only the drawn
        ' borders stay visible.
        myExcel.ActiveWindow.DisplayGridlines = False

        ' Columns B to D are left aligned and column E is centred, both for rows 9 to N1. Row N1 +
        ' 1 is sized with the block but falls outside these two ranges, so it keeps the default
        ' alignment.
        xlSheet.Range("B9:D" & N1).Select()
        With myExcel.Selection
            .HorizontalAlignment = Excel.Constants.xlLeft
            .VerticalAlignment = Excel.Constants.xlCenter
            .WrapText = False
            .Orientation = 0
            .AddIndent = False
            .IndentLevel = 0
            .ShrinkToFit = False
            .ReadingOrder = Excel.Constants.xlContext
            .MergeCells = False
        End With
        xlSheet.Range("E9:E" & N1).Select()
        With myExcel.Selection
            .HorizontalAlignment = Excel.Constants.xlCenter
            .VerticalAlignment = Excel.Constants.xlCenter
            .WrapText = False
            .Orientation = 0
            .AddIndent = False
            .IndentLevel = 0
            .ShrinkToFit = False
            .ReadingOrder = Excel.Constants.xlContext
            .MergeCells = False
        End With

    End Sub
End Class
End Namespace

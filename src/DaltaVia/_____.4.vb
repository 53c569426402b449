Imports Microsoft.Office.Interop
Namespace DaltaVia
Partial Public Class 票務控制表
    Inherits Form
#Region "EXCEL_FINISH"


    ''' <summary>
    ''' Every step works on the selection, ActiveWindow or ActiveSheet, so xlSheet must already be
    ''' the active sheet in the active Excel window; Select fails on a sheet that is not active.
    ''' </summary>
    Private Sub AA(ByVal myExcel As Excel.Application, ByVal xlSheet As Excel.Worksheet)

        ' This base font is set on the whole sheet first, and the title fonts below override it.
        ' Reversing the order would reset the titles to 10 point.
        xlSheet.Cells.Select()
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
        xlSheet.Columns("A:A").Select()
        myExcel.Selection.ColumnWidth = 10.5
        xlSheet.Columns("B:B").Select()
        myExcel.Selection.ColumnWidth = 10.5
        xlSheet.Columns("C:C").Select()
        myExcel.Selection.ColumnWidth = 25
        xlSheet.Columns("D:D").Select()
        myExcel.Selection.ColumnWidth = 15
        xlSheet.Columns("E:E").Select()
        myExcel.Selection.ColumnWidth = 30
        xlSheet.Columns("F:F").Select()
        myExcel.Selection.ColumnWidth = 15
        xlSheet.Columns("G:G").Select()
        myExcel.Selection.ColumnWidth = 10
        ' Column G is still selected here, so only G gets the thousands separator. Moving this
        ' line after another Select would format the wrong range.
        myExcel.Selection.NumberFormatLocal = "#,##0"
        ' Centering covers A–F only, so the numbers in G keep their default alignment.
        xlSheet.Range("A6:F" & N1 + 1).Select()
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
        xlSheet.Range("A1:G1").Select()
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
        ' Merging comes after the alignment settings. The merged A1:G1 keeps the centering, so the
        ' title centers across all seven columns.
        myExcel.Selection.Merge()
        With myExcel.Selection.Font
            .Name = "微軟正黑體"
            .Size = 18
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
        xlSheet.Range("A2:G2").Select()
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
        xlSheet.Range("A3:A4").Select()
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
        xlSheet.Range("D3").Select()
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
        xlSheet.Rows("3:4").Select()
        myExcel.Selection.RowHeight = 20
        xlSheet.Rows("5:5").Select()
        ' Row 5 is a 5-point spacer row. Its medium bottom border, set below, draws the rule above
        ' header row 6.
        myExcel.Selection.RowHeight = 5
        xlSheet.Rows("6:6").Select()
        myExcel.Selection.RowHeight = 25
        ' Rows 7 to N1 + 1 are the data rows. The + binds tighter than &, so for N1 = 40 this
        ' selects "7:41". The same end row is used in the alignment and border ranges.
        xlSheet.Rows("7:" & N1 + 1).Select()
        myExcel.Selection.RowHeight = 20
        xlSheet.Range("A5:G5").Select()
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
        xlSheet.Range("A7:G" & N1 + 1).Select()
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
            .LineStyle = Excel.Constants.xlNone
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlEdgeRight)
            .LineStyle = Excel.Constants.xlNone
        End With
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlInsideVertical)
            .LineStyle = Excel.Constants.xlNone
        End With
        ' Only the thin lines between data rows are drawn; the outer edges of the data block stay
        ' empty.
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlInsideHorizontal)
            .LineStyle = Excel.XlLineStyle.xlContinuous
            .ColorIndex = Excel.Constants.xlAutomatic
            .TintAndShade = 0
            .Weight = Excel.XlBorderWeight.xlThin
        End With

        xlSheet.Range("A6:G6").Select()
        With myExcel.Selection.Interior
            .Pattern = Excel.Constants.xlBoth
            .PatternColorIndex = Excel.Constants.xlAutomatic
            .ThemeColor = Excel.XlThemeColor.xlThemeColorAccent1
            ' A tint of about 0.8 lightens the Accent1 theme color toward white for the header
            ' fill.
            .TintAndShade = 0.799981688894314
            .PatternTintAndShade = 0
        End With
        xlSheet.Range("K12").Select()
        myExcel.ActiveWindow.DisplayGridlines = False
        xlSheet.Rows("7:7").Select()
        ' Panes freeze above the top row of the selection, so selecting row 7 keeps rows 1–6 in
        ' view while scrolling.
        myExcel.ActiveWindow.FreezePanes = True

        xlSheet.Range("A6:G6").Select()
        ' The filter buttons go on header row 6, and Excel extends the filter over the contiguous
        ' rows below it.
        myExcel.Selection.AutoFilter()

        ' With PrintCommunication off, page setup changes are held and applied together when it is
        ' turned back on. It must end True, as it does at the end of this method.
        myExcel.Application.PrintCommunication = False
        With myExcel.ActiveSheet.PageSetup
            ' Rows 1 to 6 repeat on every printed page: the title, the subtitle, rows 3–4, the
            ' spacer and the header row.
            .PrintTitleRows = "$1:$6"
            .PrintTitleColumns = ""
        End With
        myExcel.Application.PrintCommunication = True
        myExcel.ActiveSheet.PageSetup.PrintArea = ""
        myExcel.Application.PrintCommunication = False
        With myExcel.ActiveSheet.PageSetup
            .LeftHeader = ""
            .CenterHeader = ""
            .RightHeader = ""
            .LeftFooter = ""
            .CenterFooter = ""
            .RightFooter = ""
            ' InchesToPoints converts inches at 72 points per inch, so 0.25 inch gives 18 points
            ' and 0.75 inch gives 54 points.
            .LeftMargin = myExcel.Application.InchesToPoints(0.25)
            .RightMargin = myExcel.Application.InchesToPoints(0.25)
            .TopMargin = myExcel.Application.InchesToPoints(0.75)
            .BottomMargin = myExcel.Application.InchesToPoints(0.75)
            .HeaderMargin = myExcel.Application.InchesToPoints(0.3)
            .FooterMargin = myExcel.Application.InchesToPoints(0.3)
            .PrintHeadings = False
            .PrintGridlines = False
            .PrintQuality = 300
            .CenterHorizontally = False
            .CenterVertically = False
            .Draft = False
            .FirstPageNumber = Excel.Constants.xlAutomatic
            .BlackAndWhite = False
            ' Zoom must be False for FitToPagesWide and FitToPagesTall to apply. A one-by-one fit
            ' shrinks the whole report onto a single page, so long reports print smaller.
            .Zoom = False
            .FitToPagesWide = 1
            .FitToPagesTall = 1
            .OddAndEvenPagesHeaderFooter = False
            .DifferentFirstPageHeaderFooter = False
            .ScaleWithDocHeaderFooter = True
            .AlignMarginsHeaderFooter = True
            .EvenPage.LeftHeader.Text = ""
            .EvenPage.CenterHeader.Text = ""
            .EvenPage.RightHeader.Text = ""
            .EvenPage.LeftFooter.Text = ""
            .EvenPage.CenterFooter.Text = ""
            .EvenPage.RightFooter.Text = ""
            .FirstPage.LeftHeader.Text = ""
            .FirstPage.CenterHeader.Text = ""
            .FirstPage.RightHeader.Text = ""
            .FirstPage.LeftFooter.Text = ""
            .FirstPage.CenterFooter.Text = ""
            .FirstPage.RightFooter.Text = ""
        End With
        myExcel.Application.PrintCommunication = True

    End Sub


#End Region
End Class
End Namespace

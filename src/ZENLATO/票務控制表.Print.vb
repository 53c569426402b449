' Exports the rows of the ticket grid to a new Excel workbook as a printable report, then styles
' it for printing. The click handler starts Excel through COM automation and fills a title block.
' Its labels depend on whether the category combo reads 應收票據 or 應付票據. It then copies each grid row
' from sheet row 7 down and writes a total row. Last, it calls AA, which sets fonts, widths,
' borders, frozen panes, a filter and page setup. The field N1 is shared state: the handler sets
' it to the last data row, and AA reads it to size its ranges, so AA must run only after the loop.
Imports Microsoft.Office.Interop

Namespace ZENLATO
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class 票務控制表
    Inherits System.Windows.Forms.Form

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    Friend WithEvents 一般月_ch As CheckBox
    Friend WithEvents 會計月_ch As CheckBox
    Friend WithEvents 下個月_bt As Button
    Friend WithEvents 結束日期_dtp As DateTimePicker
    Friend WithEvents 開始日期_dtp As DateTimePicker
    Friend WithEvents Label14 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents 票務清單_dgv As DataGridView
    Friend WithEvents Label21 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents Label33 As Label
    Friend WithEvents 批量操作_ch As CheckBox
    Friend WithEvents Label34 As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents 計算分流 As Timer

    Private ReadOnly ds As New DataSet

    ''' <summary>
    ''' N1 holds the sheet row of the last exported grid row and stays set between exports. When the
    ''' grid is empty, the loop never runs and N1 keeps its old value, which is 0 on the first run.
    ''' </summary>
    Dim N1, N2 As Integer
    ''' <summary>
    ''' These fields keep the Excel objects created by the latest export. Each click replaces them
    ''' with a new Excel instance.
    ''' </summary>
    Dim xlApp As Microsoft.Office.Interop.Excel.Application
    Dim xlBook As Microsoft.Office.Interop.Excel.Workbook
    Dim xlSheet As Microsoft.Office.Interop.Excel.Worksheet

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Disposing the designer components is guarded by Try/Finally, so the base form is
        ' disposed even if that step throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles 列印成EXCEL_bt.Click
        ' TB_OA collects the label texts for the title block. Slots 0 to 8 are used, and a slot
        ' left unset is written as an empty cell.
        Dim TB_OA()
        Dim XX

        ' Each click starts a separate Excel process and adds a workbook and a sheet.
        ' DisplayAlerts is turned off so Excel prompts do not block the automation calls.
        xlApp = CreateObject("Excel.Application")
        xlBook = xlApp.Workbooks.Add
        xlApp.DisplayAlerts = False
        xlBook.Activate()
        xlSheet = xlBook.Worksheets.Add
        xlSheet.Activate()
        xlApp.Visible = True
        xlApp.Application.WindowState = Excel.XlWindowState.xlMaximized
        ReDim TB_OA(10)
        ' The category decides four labels: column B's date heading, column E's heading and the
        ' row 4 caption. If the text matches neither value, those slots stay Nothing and the cells
        ' are left blank.
        If 區分_cb.Text = "應收票據" Then
            TB_OA(0) = "銀行作業"
            TB_OA(5) = "銀行名稱:"
            TB_OA(7) = "託收日"
            TB_OA(8) = "客戶簡稱"
        ElseIf 區分_cb.Text = "應付票據" Then
            TB_OA(0) = "開票科目"
            TB_OA(5) = "會計名稱:"
            TB_OA(7) = "已付日"
            TB_OA(8) = "票據用途"
        End If

        ' With no status chosen, row 3 shows the category. Otherwise it shows the status plus 人
        ' and the company name taken from the main form.
        If 票況_cb.Text = "" Then
            TB_OA(1) = "票據其況:"
            TB_OA(2) = 區分_cb.Text

        ElseIf 票況_cb.Text <> "" Then
            TB_OA(1) = 票況_cb.Text & "人:"
            TB_OA(2) = My.Forms.ZENLATO.公司名稱_cb.Text
        End If
        TB_OA(3) = 日期選項_cb.Text & ":"
        ' The date range is written as one text cell, for example "2024/01/01 到 2024/01/31", so
        ' Excel does not turn it into a date value.
        TB_OA(4) = Format(開始日期_dtp.Value, "yyyy/MM/dd") & " 到 " & Format(結束日期_dtp.Value, "yyyy/MM/dd")
        TB_OA(6) = 兌現科目_cb.Text
        xlSheet.Cells(1, 1) = My.Forms.ZENLATO.公司名稱_cb.Text '輸入第一格文字
        xlSheet.Cells(2, 1) = 票況_cb.Text & "票據" & TB_OA(0) & "明細表"
        xlSheet.Cells(3, 1) = TB_OA(1) '輸入第一格文字
        xlSheet.Cells(3, 2) = TB_OA(2)
        xlSheet.Cells(3, 4) = TB_OA(3)
        xlSheet.Cells(3, 5) = TB_OA(4)

        xlSheet.Cells(4, 1) = TB_OA(5) '輸入第一格文字
        xlSheet.Cells(4, 2) = TB_OA(6)


        xlSheet.Cells(6, 1) = "到期日" '輸入第一格文字
        xlSheet.Cells(6, 2) = TB_OA(7)
        xlSheet.Cells(6, 3) = "付款銀行"
        xlSheet.Cells(6, 4) = "發票人帳號"
        xlSheet.Cells(6, 5) = TB_OA(8)
        xlSheet.Cells(6, 6) = "票據號碼"
        xlSheet.Cells(6, 7) = "金額"
        ' Grid row XX goes to sheet row XX + 7, under the header in row 6. With three grid rows,
        ' the data fills rows 7 to 9, N1 ends at 9, and the total goes in row 10.
        For XX = 0 To 票務清單_dgv.Rows.Count - 1
            xlSheet.Cells(XX + 7, 1) = 票務清單_dgv.Rows(XX).Cells("到期日").Value '輸入第一格文字
            xlSheet.Cells(XX + 7, 2) = 票務清單_dgv.Rows(XX).Cells("託收已付日").Value
            xlSheet.Cells(XX + 7, 3) = 票務清單_dgv.Rows(XX).Cells("付款銀行").Value
            xlSheet.Cells(XX + 7, 4) = 票務清單_dgv.Rows(XX).Cells("發票人帳號").Value
            xlSheet.Cells(XX + 7, 6) = 票務清單_dgv.Rows(XX).Cells("支票號碼").Value
            ' Columns 5 and 7 come from different grid columns for each category: the drawer and
            ' received amount, or the purpose and issued amount. For any other category they stay
            ' empty.
            If 區分_cb.Text = "應收票據" Then
                xlSheet.Cells(XX + 7, 5) = 票務清單_dgv.Rows(XX).Cells("開票人").Value
                xlSheet.Cells(XX + 7, 7) = 票務清單_dgv.Rows(XX).Cells("收票").Value
            ElseIf 區分_cb.Text = "應付票據" Then
                xlSheet.Cells(XX + 7, 5) = 票務清單_dgv.Rows(XX).Cells("用途").Value
                xlSheet.Cells(XX + 7, 7) = 票務清單_dgv.Rows(XX).Cells("開票").Value
            End If

            ' This bolds Excel's current selection, not the row just written. No Select call
            ' happens inside the loop.
            xlApp.Selection.Font.Bold = True ' 設定標題列為粗體

            N1 = XX + 7
            N2 = XX + 7
        Next
        ' The total row sits right below the last data row. The ticket count comes from the
        ' 資料筆數_tb text box, not from the number of rows exported.
        xlSheet.Cells(N1 + 1, 2) = "合計:"
        xlSheet.Cells(N1 + 1, 5) = "共 " & 資料筆數_tb.Text & "張"
        ' The formula is built from N1; with N1 = 9 it becomes =SUM(G7:G9). On an empty grid, N1
        ' keeps an old value, so the range does not match any data.
        xlSheet.Cells(N1 + 1, 7) = "=SUM(G7:G" & N1 & ")"
        ' AA depends on N1 already pointing at the last data row.
        AA(xlApp, xlSheet) '呼叫設定列印外框
        ' An empty print area makes Excel print the sheet's used range. It overrides the value AA
        ' has just set.
        xlSheet.PageSetup.PrintArea = "" ' 取消列印範圍
        xlApp.Cells.Select() 'Excel先全選
        xlSheet.Range("B1").Select() 'Excel先選B1儲存格
        ' Excel is minimized before the message box, so the dialog appears over the form.
        xlApp.Application.WindowState = Excel.XlWindowState.xlMinimized

        xlSheet.Cells.Select() 'Excel先全選
        MsgBox("列印完成。")



    End Sub

    ''' <summary>
    ''' AA formats the sheet by selecting a range and then setting properties on myExcel.Selection,
    ''' so each block acts on whatever the line before it selected. Moving or dropping a Select call
    ''' would apply the formatting to the wrong cells. Row ranges are built from the form field N1,
    ''' not from a parameter.
    ''' </summary>
    Private Sub AA(ByVal myExcel As Excel.Application, ByVal xlSheet As Excel.Worksheet)

        ' Every cell is set to a 10 point font first. The title rows override this later.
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
        ' Column G stays selected, so the thousands-separator format on the next lines covers the
        ' whole amount column.
        xlSheet.Columns("G:G").Select()
        myExcel.Selection.ColumnWidth = 10
        myExcel.Selection.NumberFormatLocal = "#,##0"
        ' The header, data and total rows are centered in columns A to F. Column G is left out, so
        ' amounts keep their default alignment.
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
        ' Row 1 is merged across A to G to form an 18 point centered title. Row 2 below gets the
        ' same merge at 14 points.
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
        ' Row 5 is made 5 points high and acts as a thin gap between the caption rows and the
        ' header row. Rows 7 to N1+1 cover the data and the total row.
        xlSheet.Rows("3:4").Select()
        myExcel.Selection.RowHeight = 20
        xlSheet.Rows("5:5").Select()
        myExcel.Selection.RowHeight = 5
        xlSheet.Rows("6:6").Select()
        myExcel.Selection.RowHeight = 25
        xlSheet.Rows("7:" & N1 + 1).Select()
        myExcel.Selection.RowHeight = 20
        ' Of all the borders in A5:G5, only the bottom edge is drawn, with a medium weight. This
        ' gives a rule line directly above the header row.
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
        ' In the data block, only the inner horizontal lines are drawn, thin. This range includes
        ' the total row, so a line also separates the last data row from the total.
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
        With myExcel.Selection.Borders(Excel.XlBordersIndex.xlInsideHorizontal)
            .LineStyle = Excel.XlLineStyle.xlContinuous
            .ColorIndex = Excel.Constants.xlAutomatic
            .TintAndShade = 0
            .Weight = Excel.XlBorderWeight.xlThin
        End With

        ' The header row gets a light accent-colored fill. The tint is a fraction between 0 and 1,
        ' where values near 0.8 are close to white.
        xlSheet.Range("A6:G6").Select()
        With myExcel.Selection.Interior
            .Pattern = Excel.Constants.xlBoth
            .PatternColorIndex = Excel.Constants.xlAutomatic
            .ThemeColor = Excel.XlThemeColor.xlThemeColorAccent1
            .TintAndShade = 0.799981688894314
            .PatternTintAndShade = 0
        End With
        ' Gridlines belong to the active window, not to a range, so the cell selected here does
        ' not affect the result.
        xlSheet.Range("K12").Select()
        myExcel.ActiveWindow.DisplayGridlines = False
        ' Freezing with row 7 selected keeps rows 1 to 6 visible while the data scrolls.
        xlSheet.Rows("7:7").Select()
        myExcel.ActiveWindow.FreezePanes = True

        ' AutoFilter on the header row puts filter buttons on A6:G6, and Excel extends the filter
        ' to the adjacent data below.
        xlSheet.Range("A6:G6").Select()
        myExcel.Selection.AutoFilter()

        ' With PrintCommunication off, Excel holds page-setup changes and sends them to the
        ' printer driver together when it is turned back on. Rows 1 to 6 are repeated at the top
        ' of every printed page.
        myExcel.Application.PrintCommunication = False
        With myExcel.ActiveSheet.PageSetup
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
            ' Setting Zoom to False lets FitToPagesWide and FitToPagesTall take effect. The whole
            ' report is scaled to fit one page, however many rows it has.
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

End Class
End Namespace

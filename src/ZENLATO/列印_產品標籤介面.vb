' Loads a list of product-label rows from a database query into a grid, then builds a visible
' Excel workbook with one worksheet per grid row. Each worksheet holds either one bordered label
' or one label per piece, stacked in 8-row blocks. Button11 drives the work: NewMethod adds a
' sheet, AA sets its fonts and column layout, the label cells are written, BB frames each block,
' and CC sets page options. AA, BB and CC act on Excel's Selection, ActiveWindow and ActiveSheet,
' so each new sheet must be active before they run. The Excel objects and the block offset N1 are
' form fields shared by these methods, and 列印用SQL and PA are cleared whenever the form closes
' through its buttons.
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Interop.Excel.XlHAlign
Imports Microsoft.Office.Interop.Excel.XlVAlign
Imports Microsoft.Office.Interop.Excel.XlUnderlineStyle
Imports Microsoft.Office.Interop.Excel.XlThemeColor
Imports Microsoft.Office.Interop.Excel.XlThemeFont
Imports Microsoft.Office.Interop.Excel.XlBorderWeight
Imports Microsoft.Office.Interop.Excel.XlLineStyle
Imports Microsoft.VisualBasic.Interaction
Namespace ZENLATO
Public Class 列印_產品標籤介面
    ''' <summary>
    ''' The same DataSet is reused on every refresh; Clear empties the rows of its tables but keeps
    ''' the tables themselves.
    ''' </summary>
    Private ReadOnly ds As New DataSet()
    Private Sub Set_清單()
        ' Unbinding the grid first keeps it from reacting to rows being removed from the table it
        ' shows.
        DataGridView1.DataSource = Nothing
        ds.Clear()
        DataGridView1.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        DataGridView1.ColumnHeadersHeight = 40 '欄位高度，不可小於18
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridView1.MultiSelect = True
        Call SQL_資料庫系統管理.SQL_列印_產品標籤清單()
        ' The grid binds only to the first table of the fill, so the query's first result set
        ' decides the columns read later: 料號, 單據編號, 頁碼, 品名, 出庫 and 入庫.
        da.Fill(ds)
        DataGridView1.DataSource = ds.Tables(0)
        ' The connection is closed once the rows are in memory, since the grid works only from ds.
        conn.Close()
    End Sub
    Private Sub 列印_產品標籤介面_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.SizableToolWindow
        ' With the control box hidden, the window has no close button, and Button1 and Button11
        ' are the visible ways to close it.
        Me.ControlBox = False

        Call Set_清單()
        ' Per-piece printing is the default. Setting Checked in code does not raise Click, so the
        ' Click handlers that pair the boxes do not run here.
        CheckBox1.Checked = True

    End Sub
    ''' <summary>
    ''' Cancels by clearing the same two shared values that Button11 clears after printing, then
    ''' closes the form.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ''取消列印
        列印用SQL = ""
        PA = ""
        Me.Close()
    End Sub
    ''' <summary>
    ''' Row offset of the current label block. BB reads this field instead of taking a parameter, so
    ''' it must be set before each BB call.
    ''' </summary>
    Dim N1 As Integer
    ''' <summary>
    ''' Position of the workbook's starting sheet, which is removed after the loop.
    ''' </summary>
    Dim N2 As Integer
    ''' <summary>
    ''' These fields hold the Excel session across Button11 and its helpers and are never released
    ''' here.
    ''' </summary>
    Dim xlApp As Microsoft.Office.Interop.Excel.Application
    Dim xlBook As Microsoft.Office.Interop.Excel.Workbook
    Dim xlSheet As Microsoft.Office.Interop.Excel.Worksheet
    ''' <summary>
    ''' Excel is started late-bound and kept visible. Each grid row gets its own sheet, built in
    ''' order: add and activate, name, format, choose the quantity, write the labels, set up the
    ''' page.
    ''' </summary>
    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        ''執行列印
        xlApp = CreateObject("Excel.Application")   '建立EXCEL應用程式
        xlBook = xlApp.Workbooks.Add
        xlApp.DisplayAlerts = True      '運作過程是否顯示警告,設成True
        xlApp.Visible = True          '運作過程是否顯示EXCEL畫面, 設成True
        xlApp.Application.WindowState = XlWindowState.xlMaximized    ' 放大視窗
        Dim x As Integer
        ' VB evaluates a For loop's end value once, so the reuse of x as the inner counter below
        ' does not change how many sheets are made.
        x = DataGridView1.Rows.Count - 1
        For i = 0 To x Step 1     '依照報價筆數工作表數量
            ' Adding a sheet without arguments inserts it in front of the active sheet and makes
            ' it active, which AA, BB and CC rely on.
            xlSheet = NewMethod(xlBook)
            xlBook.Activate()     ' 工作簿(Workbook) 運作
            xlSheet.Activate()
            ' Sheets(1) is the sheet just added, because each Add goes in front. Excel sheet names
            ' must be unique, so a second row with the same 料號 keeps the default name.
            Dim 名稱已用 As Boolean = False
            For Each sh As Microsoft.Office.Interop.Excel.Worksheet In xlBook.Worksheets
                ' The comparison ignores case, as Excel does for sheet names.
                If String.Compare(sh.Name, Convert.ToString(DataGridView1.Rows(i).Cells("料號").Value), True) = 0 Then 名稱已用 = True
            Next
            If Not 名稱已用 Then
                xlApp.Sheets(1).Name = DataGridView1.Rows(i).Cells("料號").Value ''設定明細表名稱
            End If
            Call AA(xlApp, xlSheet)
            ' The label quantity comes from 出庫 or 入庫, depending on the value of PA. If PA matches
            ' none of these values, TextBox1 and PA1 keep whatever the previous row or an earlier
            ' run left in them.
            If PA = "維修申請單" Then
                TextBox1.Text = DataGridView1.Rows(i).Cells("出庫").Value
                PA1 = "維修申請單-出庫"
            ElseIf PA = "銷售退貨單" Then
                ' Return documents are negated, so a stored 出庫 of -3 gives 3 and prints three
                ' labels.
                TextBox1.Text = DataGridView1.Rows(i).Cells("出庫").Value * -1
                PA1 = "銷售退貨單-退庫"
            ElseIf PA = "銷售出貨單" Then
                TextBox1.Text = DataGridView1.Rows(i).Cells("出庫").Value
                PA1 = "銷售出貨單-出庫"
            ElseIf PA = "採購訂貨單" Then
                TextBox1.Text = DataGridView1.Rows(i).Cells("入庫").Value
                PA1 = "採購訂貨單-入庫"
            ElseIf PA = "採購退貨單" Then
                TextBox1.Text = DataGridView1.Rows(i).Cells("入庫").Value * -1
                PA1 = "採購退貨單-退庫"
            End If

            ' With per-piece printing, a quantity of 0 or less makes the inner loop run zero
            ' times, leaving a formatted sheet with no label.
            If CheckBox1.Checked = True Then  ''依物品數量列印
                N1 = 0  ''起始行數A=0
                ' Val reads the leading number of the text and gives 0 for non-numeric text.
                For x = 1 To Val(TextBox1.Text) Step 1
                    xlSheet.Cells(1 + N1, 1) = My.Forms.ZENLATO.公司名稱_cb.Text
                    xlSheet.Cells(2 + N1, 1) = PA1
                    xlSheet.Cells(3 + N1, 1) = "系統單號 : "
                    xlSheet.Cells(3 + N1, 2) = DataGridView1.Rows(i).Cells("單據編號").Value
                    xlSheet.Cells(3 + N1, 3) = "單據數量"
                    xlSheet.Cells(4 + N1, 1) = "系統料號 : "
                    xlSheet.Cells(4 + N1, 2) = DataGridView1.Rows(i).Cells("料號").Value
                    xlSheet.Cells(4 + N1, 3) = TextBox1.Text
                    xlSheet.Cells(5 + N1, 1) = "產品頁碼 : "
                    xlSheet.Cells(5 + N1, 2) = DataGridView1.Rows(i).Cells("頁碼").Value
                    xlSheet.Cells(6 + N1, 1) = "產品名稱 : "
                    xlSheet.Cells(6 + N1, 2) = DataGridView1.Rows(i).Cells("品名").Value
                    xlSheet.Cells(7 + N1, 1) = "產品件數 : " & "共 (                              )"
                    Call BB(xlApp, xlSheet)
                    ' Each block uses 7 label rows plus one spacer row. The third label therefore
                    ' starts at row 17, and BB gives it row 24 as the spacer.
                    N1 += 8  ''隔8行
                Next
            Else
                N1 = 0  ''起始行數A=0
                xlSheet.Cells(1, 1) = My.Forms.ZENLATO.公司名稱_cb.Text
                xlSheet.Cells(2, 1) = PA1
                xlSheet.Cells(3, 1) = "系統單號 : "
                xlSheet.Cells(3, 2) = DataGridView1.Rows(i).Cells("單據編號").Value
                xlSheet.Cells(3, 3) = "單據數量"
                xlSheet.Cells(4, 1) = "系統料號 : "
                xlSheet.Cells(4, 2) = DataGridView1.Rows(i).Cells("料號").Value
                xlSheet.Cells(4, 3) = TextBox1.Text
                xlSheet.Cells(5, 1) = "產品頁碼 : "
                xlSheet.Cells(5, 2) = DataGridView1.Rows(i).Cells("頁碼").Value
                xlSheet.Cells(6, 1) = "產品名稱 : "
                xlSheet.Cells(6, 2) = DataGridView1.Rows(i).Cells("品名").Value
                xlSheet.Cells(7, 1) = "產品件數 : " & "共 (                              )"
                ' BB reads the field N1, not a parameter: N1 = 0 above matches the cells written at
                ' rows 1 to 7, whatever a per-piece print before left in it.
                Call BB(xlApp, xlSheet)
            End If
            ' CC sets up the page of the active sheet, which here is the sheet just filled.
            Call CC(xlApp, xlSheet)
        Next

        N2 = DataGridView1.Rows.Count + 1
        ' Worksheets.Add puts each new sheet before the active one, so the workbook's starting
        ' sheet ends up last, at position row count + 1. With three rows it is Sheets(4). With an
        ' empty grid N2 is 1, the only sheet: Excel will not delete the last sheet of a workbook
        ' and no label sheet was made, so this step is skipped.
        If N2 > 1 Then
            xlApp.Sheets(N2).Delete  ''移除多出來的第一個工作表
            ' An empty print area makes Excel print the used range of the last sheet written.
            xlSheet.PageSetup.PrintArea = ""
            xlApp.Cells.Select()
            xlSheet.Range("B1").Select()
            xlApp.Application.WindowState = XlWindowState.xlMinimized    '顯示須放在選到B1欄後，縮小視窗
            xlSheet.Cells.Select()      '將游標移到選取範圍
        End If
        ' Nothing here saves the workbook or sends it to a printer. It stays open in the minimized
        ' Excel window.
        MsgBox("列印完成。")
        列印用SQL = ""
        PA = ""
        Me.Close()
    End Sub
    ''' <summary>
    ''' Worksheets.Add with no arguments inserts the sheet before the active one and returns it.
    ''' </summary>
    Private Shared Function NewMethod(xlBook As Microsoft.Office.Interop.Excel.Workbook) As Microsoft.Office.Interop.Excel.Worksheet
        Return xlBook.Worksheets.Add()
    End Function
    ''' <summary>
    ''' Sets the whole-sheet font, widths for columns A and B, centering for column C, and hidden
    ''' gridlines. Each step selects first and then changes Selection, so xlSheet must be the active
    ''' sheet, because Excel raises an error when selecting on an inactive sheet.
    ''' </summary>
    Private Sub AA(ByVal myExcel As Microsoft.Office.Interop.Excel.Application, ByVal xlSheet As Microsoft.Office.Interop.Excel.Worksheet)

        With myExcel
            xlSheet.Cells.Select()

            With .Selection.Font
                .Name = "微軟正黑體"      ''設定字形
                .Size = 12 ''設定字形大小
                .Strikethrough = False  ''設定刪除測線
                .Superscript = False    ''設定上標               
                .Subscript = False      ''設定下標
                .OutlineFont = False
                .Shadow = False
                .Underline = xlUnderlineStyleNone
                .ThemeColor = xlThemeColorLight1
                .TintAndShade = 0
                .ThemeFont = xlThemeFontNone
            End With

            ' Column A holds the field captions and column B the values.
            xlSheet.Columns("A:A").Select()
            myExcel.Selection.ColumnWidth = 10
            xlSheet.Columns("B:B").Select()
            myExcel.Selection.ColumnWidth = 30
            ' Column C holds the 單據數量 caption and the quantity, which are centered.
            xlSheet.Columns("C:C").Select()

            With myExcel.Selection
                .HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlCenter   ' 水平靠中
                .VerticalAlignment = Microsoft.Office.Interop.Excel.Constants.xlCenter   ' 垂直靠中
                .WrapText = False            '自動換行 
                .Orientation = 0
                .AddIndent = False
                .IndentLevel = 0
                .ShrinkToFit = False
                .ReadingOrder = Microsoft.Office.Interop.Excel.Constants.xlContext
                .MergeCells = False                       ' 合併儲存格 
            End With

            ' Gridlines are a setting of the window, so this hides them for the sheet active at
            ' the time.
            myExcel.ActiveWindow.DisplayGridlines = False    ' 不顯示格線

        End With
    End Sub
    ''' <summary>
    ''' Frames one label block starting at row 1+N1. With N1 = 8 it merges A9:C9 and A10:C10, draws
    ''' a medium outline around A9:C15, and makes row 16 the spacer.
    ''' </summary>
    Private Sub BB(ByVal myExcel As Microsoft.Office.Interop.Excel.Application, ByVal xlSheet As Microsoft.Office.Interop.Excel.Worksheet)

        xlSheet.Range("A" & 1 + N1 & ":C" & 1 + N1).Select()
        With myExcel.Selection
            .HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlCenter ' 水平靠中
            .VerticalAlignment = Microsoft.Office.Interop.Excel.Constants.xlCenter   ' 垂直靠中
            .WrapText = False            '自動換行 
            .Orientation = 0
            .AddIndent = False
            .IndentLevel = 0
            .ShrinkToFit = False
            .ReadingOrder = Microsoft.Office.Interop.Excel.Constants.xlContext
            .MergeCells = False                       ' 合併儲存格 
        End With
        ' Only column A holds text in these rows, so merging keeps that text and raises no prompt
        ' even though DisplayAlerts is on.
        myExcel.Selection.Merge
        xlSheet.Range("A" & 2 + N1 & ":C" & 2 + N1).Select()
        With myExcel.Selection
            .HorizontalAlignment = Microsoft.Office.Interop.Excel.Constants.xlCenter ' 水平靠中
            .VerticalAlignment = Microsoft.Office.Interop.Excel.Constants.xlCenter   ' 垂直靠中
            .WrapText = False            '自動換行 
            .Orientation = 0
            .AddIndent = False
            .IndentLevel = 0
            .ShrinkToFit = False
            .ReadingOrder = Microsoft.Office.Interop.Excel.Constants.xlContext
            .MergeCells = False                       ' 合併儲存格 
        End With
        myExcel.Selection.Merge

        ' The whole block gets a medium outer border, and the inside and diagonal lines are
        ' cleared so the label shows as one box.
        xlSheet.Range("A" & 1 + N1 & ":C" & 7 + N1).Select()
        myExcel.Selection.Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlDiagonalDown).LineStyle = Microsoft.Office.Interop.Excel.Constants.xlNone
        myExcel.Selection.Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlDiagonalUp).LineStyle = Microsoft.Office.Interop.Excel.Constants.xlNone

        With myExcel.Selection.Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeLeft)
            .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlMedium
        End With
        With myExcel.Selection.Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeTop)
            .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlMedium
        End With
        With myExcel.Selection.Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeBottom)
            .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlMedium
        End With
        With myExcel.Selection.Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeRight)
            .LineStyle = Microsoft.Office.Interop.Excel.XlLineStyle.xlContinuous
            .ColorIndex = 0
            .TintAndShade = 0
            .Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlMedium
        End With

        myExcel.Selection.Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlInsideVertical).LineStyle = Microsoft.Office.Interop.Excel.Constants.xlNone
        myExcel.Selection.Borders(Microsoft.Office.Interop.Excel.XlBordersIndex.xlInsideHorizontal).LineStyle = Microsoft.Office.Interop.Excel.Constants.xlNone
        ' All seven label rows get the same height, so every block has the same size on the page.
        xlSheet.Rows(1 + N1 & ":" & 7 + N1).Select()
        myExcel.Selection.RowHeight = 22

        ' A short spacer row separates this block from the next one.
        xlSheet.Rows(8 + N1 & ":" & 8 + N1).Select()
        myExcel.Selection.RowHeight = 5

    End Sub
    ''' <summary>
    ''' Page setup for the active sheet. The xlSheet argument is not used, so the caller must have
    ''' the intended sheet active.
    ''' </summary>
    Private Sub CC(ByVal myExcel As Microsoft.Office.Interop.Excel.Application, ByVal xlSheet As Microsoft.Office.Interop.Excel.Worksheet)

        With myExcel
            ' Turning PrintCommunication off batches the PageSetup changes, and turning it back on
            ' applies them together.
            .Application.PrintCommunication = False  ' 加速作業
            With .ActiveSheet.PageSetup
                .PrintTitleRows = ""    ' 頂端標題列 $1:$3
                .PrintTitleColumns = ""    ' 左端欄標題
            End With
            .Application.PrintCommunication = True  ' 加速作業
            ' The print area is cleared between the two batches, while communication is on.
            .ActiveSheet.PageSetup.PrintArea = ""
            .Application.PrintCommunication = False  ' 加速作業
            With .ActiveSheet.PageSetup
                .LeftHeader = ""
                .CenterHeader = ""
                .RightHeader = ""
                .LeftFooter = ""
                .CenterFooter = ""
                .RightFooter = ""
                ' Margins are given in inches and converted to points, the unit PageSetup uses.
                .LeftMargin = myExcel.Application.InchesToPoints(0.118110236220472)
                .RightMargin = myExcel.Application.InchesToPoints(0.118110236220472)
                .TopMargin = myExcel.Application.InchesToPoints(0.196850393700787 * 1)
                .BottomMargin = myExcel.Application.InchesToPoints(0.196850393700787 * 1)
                .HeaderMargin = myExcel.Application.InchesToPoints(0.31496062992126 * 1)
                .FooterMargin = myExcel.Application.InchesToPoints(0.31496062992126 * 1)
                .PrintHeadings = False '印標題
                .PrintGridlines = False '印格線
                .CenterHorizontally = True '水平置中
                .CenterVertically = True '垂直置中
                .Draft = False '草稿品質
                .FirstPageNumber = Microsoft.Office.Interop.Excel.Constants.xlAutomatic ''頁碼公式論值(自動)
                .BlackAndWhite = False ''黑白列印'
                ' Prints the sheet at 90 percent of its size, centered both ways on the page.
                .Zoom = 90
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
            .Application.PrintCommunication = True  ' 加速作業
        End With

    End Sub

    ''' <summary>
    ''' The handler runs on Click, not CheckedChanged. Clicking a checked box therefore leaves it
    ''' checked, which makes the two boxes act as a pair of radio buttons.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.Click
        ''依物品數量列印
        CheckBox1.Checked = True
        CheckBox2.Checked = False
    End Sub

    ''' <summary>
    ''' Button11 reads only CheckBox1, so checking this box switches printing to one label per grid
    ''' row.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.Click
        ''每樣物品只列出一張
        CheckBox1.Checked = False
        CheckBox2.Checked = True
    End Sub
End Class
End Namespace

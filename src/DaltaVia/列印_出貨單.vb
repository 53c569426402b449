' Builds a shipping note from the database and writes it, page by page, into a new Excel
' worksheet. Load runs Set_清單 to bind, number and total the line items, then fills the header
' boxes, with a second lookup for the 其他-零售 customer. It then loads the saved column widths and
' row heights into the spinners. The print button places each page 27 sheet rows below the
' previous one, with at most ten items per page. It calls AA once for the sheet font and BB once
' per page for widths, number formats and heights; the fields N1–N5 and the Excel objects are
' shared between the print handler and BB.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel.XlUnderlineStyle
Imports Microsoft.Office.Interop.Excel.XlThemeColor
Imports Microsoft.Office.Interop.Excel.XlThemeFont

Namespace DaltaVia
Public Class 列印_出貨單

    ''' <summary>
    ''' Reused on every reload; Set_清單 clears it before refilling, so a second call does not append
    ''' to the first call's rows.
    ''' </summary>
    Private ReadOnly ds As New DataSet()

    ''' <summary>
    ''' Binds the line items to the grid, styles the columns, and computes the page count and 合計
    ''' from the bound rows.
    ''' </summary>
    Private Sub Set_清單()

        出貨明細_dgv.DataSource = Nothing
        ' The grid is unbound first so clearing the tables does not redraw a grid bound to emptied
        ' rows.
        ds.Clear()

        '--------檢視模式
        出貨明細_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        出貨明細_dgv.ColumnHeadersHeight = 40
        '--------檢視模式

        出貨明細_dgv.AllowUserToAddRows = False
        出貨明細_dgv.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        出貨明細_dgv.MultiSelect = True

        SQL_業務系統管理.SQL_列印_出貨單清單()

        ' Table 0 becomes the grid source, and its columns are then addressed both by index 0–5
        ' and by the names A, B, C, E, F and G. The fill weights below take the spinner values as
        ' they stand now. On Load that is before the saved settings are read, and column 2 gets an
        ' extra 10.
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


        '表頭明細靠中
        '=================================================================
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
        '=================================================================
        合計_tb.Text = "0"

        ' Page count is (rows - 1) \ 10 + 1, computed before printing and shown in 幾頁_tb. For example,
        ' 25 rows gives 2 + 1 = 3 pages. The print loop reads this box back, so an edited value
        ' changes how many pages are laid out.
        N1 = (出貨明細_dgv.Rows.Count - 1) \ 10 + 1
        幾頁_tb.Text = N1

        ' All six columns are locked against user editing. The loop below can still write A and F,
        ' because ReadOnly only blocks user input.
        For i = 0 To 5 '唯獨可換步驟1
            出貨明細_dgv.Columns(i).ReadOnly = True
        Next

        ' Column A is renumbered from 1 and F is overwritten with a fixed unit. 合計 is rebuilt as
        ' the running sum of E * G.
        For i = 0 To 出貨明細_dgv.Rows.Count - 1 '自動填寫A欄位
            出貨明細_dgv.Rows(i).Cells("A").Value = i + 1
            出貨明細_dgv.Rows(i).Cells("F").Value = "只"
            合計_tb.Text = Val(合計_tb.Text) + 出貨明細_dgv.Rows(i).Cells("E").Value * 出貨明細_dgv.Rows(i).Cells("G").Value
        Next


    End Sub

    ''' <summary>
    ''' Order matters: items and 合計 first, then header text, then the saved layout values that BB
    ''' reads at print time.
    ''' </summary>
    Private Sub 列印_出貨單_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Set_清單()

        SQL_業務系統管理.SQL_列印_出貨單表頭()

        ' The header boxes are set only when a row comes back; otherwise they keep their current
        ' text.
        If dr.Read Then
            客戶公司_tb.Text = dr.Item("店名").ToString
            電話_tb.Text = dr.Item("電話").ToString
            統一編號_tb.Text = dr.Item("統編").ToString
            送貨地址_tb.Text = dr.Item("送貨地址").ToString
            單據編號_tb.Text = dr.Item("單據編號").ToString
            客戶聯絡人_tb.Text = dr.Item("聯絡人").ToString
            訂單號碼_tb.Text = dr.Item("訂單流水號").ToString
            業務人員_tb.Text = dr.Item("業務").ToString
            司機_tb.Text = dr.Item("司機").ToString
        End If


        ' The retail customer takes phone, tax number, address and contact from a second lookup,
        ' overwriting the values just read.
        If 客戶公司_tb.Text = "其他-零售" Then
            SQL_業務系統管理.SQL_列印_出貨單表頭_零售()
            If dr.Read Then
                電話_tb.Text = dr.Item("電話").ToString
                統一編號_tb.Text = dr.Item("統一編號").ToString
                送貨地址_tb.Text = dr.Item("送貨地址").ToString
                客戶聯絡人_tb.Text = dr.Item("客戶名稱").ToString
            End If
        Else

        End If


        '邊界-讀取
        '=================================================================
        SQL_業務系統管理.SQL_列印_出貨單邊界設定讀取()
        ' Values are assigned straight into NumericUpDown.Value, so a stored number outside a
        ' spinner's Minimum–Maximum range raises an exception here.
        If dr.Read Then
            A_nud.Value = dr.Item("A")
            B_nud.Value = dr.Item("B")
            C_nud.Value = dr.Item("C")
            D_nud.Value = dr.Item("D")
            E_nud.Value = dr.Item("E")
            F_nud.Value = dr.Item("F")
            G_nud.Value = dr.Item("G")
            H_nud.Value = dr.Item("H")
            I_nud.Value = dr.Item("I")
            J_nud.Value = dr.Item("J")
            K_nud.Value = dr.Item("K")
            L_nud.Value = dr.Item("L")
            M_nud.Value = dr.Item("M")
            ' 表頭, 清單 and 表尾 are the row heights that BB applies to the header rows 3–8, the item
            ' rows 12–22 and the footer rows 23–27 of each page.
            N1_nud.Value = dr.Item("表頭")
            N2_nud.Value = dr.Item("清單")
            N3_nud.Value = dr.Item("表尾")

        End If

        conn.Close()

        '邊界-讀取
        '=================================================================
    End Sub

    ''' <summary>
    ''' Saves the layout settings through the helper, closes the connection and confirms with a
    ''' message.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles 設定存檔_bt.Click
        SQL_業務系統管理.SQL_列印_出貨單邊界設定修改()
        conn.Close()

        MsgBox("修改完成。")
    End Sub

    ''' <summary>
    ''' N1 is the page loop counter, N2 the sheet-row offset of the current page, N3 the items still
    ''' to place, N4 the items on this page, and N5 the next grid row. BB reads N2 from here.
    ''' </summary>
    Dim N1, N2, N3, N4, N5 As Integer
    Dim xlApp As Microsoft.Office.Interop.Excel.Application
    Dim xlBook As Microsoft.Office.Interop.Excel.Workbook
    Dim xlSheet As Microsoft.Office.Interop.Excel.Worksheet
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles 列印_bt.Click

        ' Excel is started through late binding, so no running instance is reused.
        xlApp = CreateObject("Excel.Application")
        xlBook = xlApp.Workbooks.Add
        xlApp.DisplayAlerts = True
        xlBook.Activate() '开启此工作簿  
        xlSheet = NewMethod(xlBook) '創建工作表
        xlSheet.Activate()  '  激活表Sheet1
        xlApp.Visible = True '设置打开文件可见
        xlApp.Application.WindowState = Excel.XlWindowState.xlMaximized '工作表重大化,抓不到版面的問題。

        ' The offsets are reset on every click, so a second print starts again at sheet row 1 and
        ' grid row 0.
        N2 = 0
        N5 = 0

        N3 = 出貨明細_dgv.Rows.Count
        ' AA runs once for the whole sheet; BB then overrides fonts and sizes per page.
        AA(xlApp, xlSheet)
        ' N1 is reused as the loop counter, overwriting the page count that Set_清單 stored in it.
        For N1 = 1 To Val(幾頁_tb.Text) '幾頁

            '表頭資料
            '=================================================================
            xlSheet.Cells(5 + N2, 3) = 客戶公司_tb.Text
            xlSheet.Cells(6 + N2, 3) = 電話_tb.Text
            xlSheet.Cells(7 + N2, 3) = 統一編號_tb.Text
            xlSheet.Cells(8 + N2, 3) = 送貨地址_tb.Text

            ' Header values go to column C (rows 5–8) and column I (rows 4–8). Footer totals go to
            ' I23 and I25, with I24 fixed at zero.
            xlSheet.Cells(4 + N2, 9) = 填單日期_dtp.Value
            xlSheet.Cells(5 + N2, 9) = 單據編號_tb.Text
            xlSheet.Cells(6 + N2, 9) = 客戶聯絡人_tb.Text
            xlSheet.Cells(7 + N2, 9) = 訂單號碼_tb.Text
            xlSheet.Cells(8 + N2, 9) = 業務人員_tb.Text
            xlSheet.Cells(23 + N2, 9) = 合計_tb.Text
            xlSheet.Cells(25 + N2, 9) = 合計_tb.Text '小計直接帶入合計
            xlSheet.Cells(24 + N2, 9) = "0" '營業稅沒有
            ' The total is repeated in C23, which BB formats as Chinese financial numerals.
            xlSheet.Cells(23 + N2, 3) = 合計_tb.Text
            xlSheet.Cells(24 + N2, 3) = 司機_tb.Text
            '=================================================================
            '=================================================================


            ''清單資料
            If N3 > 10 Then
                ' N4 caps this page at ten items. When ten or fewer remain, the page takes all of
                ' them.
                N4 = 10
            Else
                N4 = N3 ''最後一頁的時候要總數/10
            End If
            For i = 0 To N4 - 1 '迴圈輸入這一頁清單

                ' N5 keeps advancing across pages, so each page continues from where the previous
                ' one stopped in the grid.
                xlSheet.Cells(i + 12 + N2, 1) = 出貨明細_dgv.Rows(N5).Cells("A").Value
                xlSheet.Cells(i + 12 + N2, 2) = 出貨明細_dgv.Rows(N5).Cells("B").Value
                xlSheet.Cells(i + 12 + N2, 3) = 出貨明細_dgv.Rows(N5).Cells("C").Value
                xlSheet.Cells(i + 12 + N2, 5) = 出貨明細_dgv.Rows(N5).Cells("E").Value
                xlSheet.Cells(i + 12 + N2, 6) = 出貨明細_dgv.Rows(N5).Cells("F").Value
                xlSheet.Cells(i + 12 + N2, 7) = 出貨明細_dgv.Rows(N5).Cells("G").Value

                ' Each line total is a live formula on the same sheet row. For example, the first
                ' item of page 2 sits at row 12 + 27 = 39 and gets "= E39 * G39".
                xlSheet.Cells(i + 12 + N2, 9) = "= E" & i + 12 + N2 & " * G" & i + 12 + N2      '帶入公式，小計



                ' Each pass writes the marker one row below the current item, and the next item
                ' overwrites it. For 3 remaining items, the marker lands on row 13, then 14, and
                ' finally stays on row 15. A final page of exactly ten items gets no marker.
                If N3 < 10 Then
                    xlSheet.Cells(i + 12 + N2 + 1, 2) = "（以下空白）"
                End If

                N5 += 1

            Next
            N3 = N3 - N4 '總數扣掉這一頁已輸入的筆數
            ' BB must run before N2 advances, because it formats the rows of the page just
            ' written.
            BB(xlApp, xlSheet)

            ' Trace for 25 items: pages start at offsets 0, 27 and 54, holding 10, 10 and 5 items.
            ' The last item sits on row 70, with the marker on row 71.
            N2 = N2 + 27 '用來定位行數的參數，每頁+27
        Next


        xlSheet.PageSetup.PrintArea = "" '取消列印範圍
        xlApp.Cells.Select()
        xlSheet.Range("B1").Select()
        xlApp.Application.WindowState = Excel.XlWindowState.xlMinimized
        xlSheet.Cells.Select()

        MsgBox("列印完成。")
        ' The workbook stays open and unsaved in the minimized Excel window after the form closes.
        Me.Close()

    End Sub

    ''' <summary>
    ''' Adds a worksheet to the new workbook and returns it, so the print handler can activate and
    ''' fill it.
    ''' </summary>
    Private Shared Function NewMethod(xlBook As Excel.Workbook) As Excel.Worksheet
        Return xlBook.Worksheets.Add()
    End Function

    Private Sub AA(myExcel As Excel.Application, xlSheet As Excel.Worksheet) '基本設定
        ' All formatting goes through Selection, which only works on the active sheet;
        ' Button2_Click activates the sheet before calling this.
        xlSheet.Cells.Select()

        With myExcel.Selection.Font
            .Name = "Times New Roman"
            .Size = 10
            .Strikethrough = False
            .Superscript = False
            .Subscript = False
            .OutlineFont = False
            .Shadow = False
            .Underline = xlUnderlineStyleNone
            .ThemeColor = xlThemeColorLight1
            .TintAndShade = 0
            .ThemeFont = xlThemeFontNone
        End With
    End Sub

    Private Sub BB(myExcel As Excel.Application, xlSheet As Excel.Worksheet) '基本設定


        ' Body and footer rows 12–25 of the current page get font size 11 on top of AA's base
        ' font.
        xlSheet.Rows(12 + N2 & ":" & 25 + N2).Select()
        With myExcel.Selection.Font
            .Size = 11
            .Strikethrough = False
            .Superscript = False
            .Subscript = False
            .OutlineFont = False
            .Shadow = False
            .Underline = xlUnderlineStyleNone
            .ThemeColor = xlThemeColorLight1
            .TintAndShade = 0
            .ThemeFont = xlThemeFontNone
        End With


        ' Widths for columns A–M are reapplied on every page. They are sheet-wide, so the values
        ' from the last call are the ones that stay.
        xlSheet.Columns("A:A").Select()
        myExcel.Selection.ColumnWidth = A_nud.Value
        xlSheet.Columns("B:B").Select()
        myExcel.Selection.ColumnWidth = B_nud.Value
        xlSheet.Columns("C:C").Select()
        myExcel.Selection.ColumnWidth = C_nud.Value
        xlSheet.Columns("D:D").Select()
        myExcel.Selection.ColumnWidth = D_nud.Value
        xlSheet.Columns("E:E").Select()
        myExcel.Selection.ColumnWidth = E_nud.Value
        xlSheet.Columns("F:F").Select()
        myExcel.Selection.ColumnWidth = F_nud.Value
        xlSheet.Columns("G:G").Select()
        myExcel.Selection.ColumnWidth = G_nud.Value
        xlSheet.Columns("H:H").Select()
        myExcel.Selection.ColumnWidth = H_nud.Value
        xlSheet.Columns("I:I").Select()
        myExcel.Selection.ColumnWidth = I_nud.Value
        xlSheet.Columns("J:J").Select()
        myExcel.Selection.ColumnWidth = J_nud.Value
        xlSheet.Columns("K:K").Select()
        myExcel.Selection.ColumnWidth = K_nud.Value
        xlSheet.Columns("L:L").Select()
        myExcel.Selection.ColumnWidth = L_nud.Value
        xlSheet.Columns("M:M").Select()
        myExcel.Selection.ColumnWidth = M_nud.Value


        ' Date format for I4, thousands separators for quantity E, price G and the line totals and
        ' footer in I, all shifted by the page offset.
        xlSheet.Range("I" & 4 + N2).Select()
        myExcel.Selection.NumberFormatLocal = "yyyy/mm/dd"
        xlSheet.Range("E" & 12 + N2 & ":E" & 21 + N2).Select()
        myExcel.Selection.NumberFormatLocal = "#,##0"
        xlSheet.Range("G" & 12 + N2 & ":G" & 21 + N2).Select()
        myExcel.Selection.NumberFormatLocal = "#,##0"
        xlSheet.Range("I" & 12 + N2 & ":I" & 25 + N2).Select()
        myExcel.Selection.NumberFormatLocal = "#,##0"
        ' Header value cells are left-aligned and vertically centred, without wrapping or merging.
        xlSheet.Range("C" & 5 + N2 & ":C" & 8 + N2).Select()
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
        xlSheet.Range("I" & 4 + N2 & ":I" & 8 + N2).Select()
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

        '=================================================================

        xlSheet.Rows(3 + N2 & ":" & 8 + N2).Select()
        ' Rows 9–11 and 1–2 of each 27-row block keep Excel's default height.
        myExcel.Selection.RowHeight = N1_nud.Value

        xlSheet.Rows(12 + N2 & ":" & 22 + N2).Select()
        myExcel.Selection.RowHeight = N2_nud.Value

        xlSheet.Rows(23 + N2 & ":" & 27 + N2).Select()
        myExcel.Selection.RowHeight = N3_nud.Value

        xlSheet.Range("C" & 23 + N2).Select()
        ' [DBNum2] with the zh-TW locale renders the number in C23 as Chinese financial numerals.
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

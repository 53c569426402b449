' Builds a supplier purchase-return sheet in Excel from this form. Picking a supplier by name or
' by number keeps both combo boxes on the same index and loads that supplier's details into the
' text boxes. The print button then opens a new Excel workbook and writes the header, supplier
' block and one row per detail-grid line to the sheet held in xlSheet. It finishes with formula
' totals and a protected sheet. N1 carries the last used row from the item loop to the footer.
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Reflection

Namespace DaltaVia
Partial Public Class 採購退貨清單
    Inherits System.Windows.Forms.Form

    ' Excel全域變數：

#Region "function"

    ''' <summary>
    ''' Copies the first row the reader returns into the supplier text boxes. If there is no row,
    ''' the boxes keep their old values.
    ''' </summary>
    Private Sub 供應商資料()
        SQL_採購系統管理.SQL_採購退貨清單_供應商資料表讀取()
        If dr.Read Then
            供應商_tb.Text = dr("名稱")
            公司電話1_tb.Text = dr("公司電話1")
            公司電話2_tb.Text = dr("公司電話2")
            傳真1_tb.Text = dr("傳真1")
            郵號1_tb.Text = dr("郵遞區號1")
            地址1_tb.Text = dr("地址1")
            郵號2_tb.Text = dr("郵遞區號2")
            地址2_tb.Text = dr("地址2")
            統編_tb.Text = dr("統一編號")
            付款方式_tb.Text = dr("付款方式")
        End If
        conn.Close()
    End Sub

#End Region

#Region "ComboBox事件"
    ''' <summary>
    ''' The name and number combo boxes must list suppliers in the same order, because only the
    ''' index is copied. Setting the other box's index raises its handler once more, which sets back
    ''' the same index. The chain stops there, so 供應商資料 runs twice per pick.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 供應商_cb.SelectedIndexChanged
        供應商編號_cb.SelectedIndex = 供應商_cb.SelectedIndex
        供應商資料()

    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 供應商編號_cb.SelectedIndexChanged
        供應商_cb.SelectedIndex = 供應商編號_cb.SelectedIndex
        供應商資料()
    End Sub
#End Region

#Region "button事件"

    ''' <summary>
    ''' Fills fixed cells for the header (rows 1-5), supplier block (rows 7-9) and column titles
    ''' (row 11). Items start at row 12.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs)
        ' 建立Excel並顯示文件：
        xlApp = CreateObject("Excel.Application")
        xlBook = xlApp.Workbooks.Add(Missing.Value)
        xlApp.DisplayAlerts = True
        xlBook.Activate()
        xlSheet = NewMethod(xlBook)
        xlSheet.Activate()
        xlApp.Visible = True

        ' 設定最大化視窗：
        xlApp.Application.WindowState =
            Excel.XlWindowState.xlMaximized

        ' 儲存格
        xlSheet.Cells(1, 1) = ZENLATO.公司名稱_cb.Text
        xlSheet.Cells(2, 1) = 公司地址
        xlSheet.Cells(3, 1) = "採購訂單-退貨單"
        xlSheet.Cells(4, 1) = "採購編號 : "
        xlSheet.Cells(4, 3) = 單據編號_tb.Text
        xlSheet.Cells(5, 1) = "採購日期:"
        xlSheet.Cells(5, 3) = 採購下單_dtp.Value
        xlSheet.Cells(5, 6) = "付款方式:"
        xlSheet.Cells(5, 7) = 付款方式_tb.Text
        xlSheet.Cells(5, 9) = "需求交期:"
        xlSheet.Cells(5, 10) = 供應商交期_dtp.Value
        xlSheet.Cells(4, 9) = "統一編號:"
        xlSheet.Cells(4, 10) = 公司統編

        xlSheet.Cells(7, 1) = "TO:"
        xlSheet.Cells(8, 1) = "郵號1:"
        xlSheet.Cells(9, 1) = "郵號2:"

        xlSheet.Cells(7, 2) = 供應商_tb.Text
        xlSheet.Cells(8, 2) = 郵號1_tb.Text
        xlSheet.Cells(9, 2) = 郵號2_tb.Text

        xlSheet.Cells(8, 3) = "地址1:"
        xlSheet.Cells(9, 3) = "地址2:"
        xlSheet.Cells(8, 4) = 地址1_tb.Text

        xlSheet.Cells(9, 4) = 地址2_tb.Text

        xlSheet.Cells(7, 9) = "公司電話1:"
        xlSheet.Cells(8, 9) = "公司電話2:"
        xlSheet.Cells(9, 9) = "傳真:"
        xlSheet.Cells(7, 10) = 公司電話1_tb.Text
        xlSheet.Cells(8, 10) = 公司電話2_tb.Text
        xlSheet.Cells(9, 10) = 傳真1_tb.Text


        xlSheet.Cells(11, 1) = "項次"
        xlSheet.Cells(11, 2) = "料號"
        xlSheet.Cells(11, 4) = "品名"
        xlSheet.Cells(11, 6) = "數量"
        xlSheet.Cells(11, 7) = "單價"
        xlSheet.Cells(11, 8) = "匯率"
        xlSheet.Cells(11, 9) = "採購金額"
        xlSheet.Cells(11, 10) = "備註"


        Dim i As Integer
        N1 = 11
        For i = 0 To 明細_dgv.Rows.Count - 1
            xlSheet.Cells(12 + i, 1) = 明細_dgv.Rows(i).Cells("項次").Value
            xlSheet.Cells(12 + i, 2) = 明細_dgv.Rows(i).Cells("料號").Value
            xlSheet.Cells(12 + i, 4) = 明細_dgv.Rows(i).Cells("品名").Value
            xlSheet.Cells(12 + i, 6) = 明細_dgv.Rows(i).Cells("數量").Value
            xlSheet.Cells(12 + i, 7) = 明細_dgv.Rows(i).Cells("單價").Value
            xlSheet.Cells(12 + i, 8) = 明細_dgv.Rows(i).Cells("匯率").Value
            ' Writes a live formula instead of a computed value. For i = 0 it is =F12*G12*H12,
            ' that is quantity times unit price times exchange rate.
            xlSheet.Cells(12 + i, 9) = "=" & "F" & i + 12 & "*" & "G" & i + 12 & "*" & "H" & i + 12
            xlSheet.Cells(12 + i, 10) = 明細_dgv.Rows(i).Cells("備註").Value
            ' N1 ends as the last item row. With no grid rows the loop does not run, so N1 stays
            ' at the header row 11.
            N1 = i + 12
        Next
        ' With three grid rows N1 is 14. The total row is 15 and holds =SUM(F12:F14) and
        ' =SUM(I12:I14).
        xlSheet.Cells(N1 + 1, 5) = "TOTAL : "
        xlSheet.Cells(N1 + 1, 6) = "=SUM(F12:F" & N1 & ")"
        xlSheet.Cells(N1 + 1, 9) = "=SUM(I12:I" & N1 & ")"
        xlSheet.Cells(N1 + 2, 1) = "核准 : "
        xlSheet.Cells(N1 + 2, 9) = "製表人 : "
        xlSheet.Cells(N1 + 2, 10) = gUserName
        AA(xlApp, xlSheet)

        '指定列印範圍

        xlSheet.PageSetup.PrintArea = ""

        xlApp.Cells.Select()

        ' 設定最小化視窗：
        xlSheet.Range("B1").Select()
        ' The window is minimized only after all cells are written and selected.
        xlApp.Application.WindowState =
            Excel.XlWindowState.xlMinimized
        xlSheet.Cells.Select()

        '保護工作表
        xlApp.ActiveSheet.Protect(DrawingObjects:=True, Contents:=True, Scenarios:=True, Password:="<SHEET_PASSWORD>")
        xlApp.ActiveSheet.EnableSelection = 1
        MsgBox("列印完成。")
    End Sub

    ''' <summary>
    ''' Adds one worksheet to the workbook, passing every position and count argument as missing so
    ''' Excel's defaults apply.
    ''' </summary>
    Private Shared Function NewMethod(xlBook As Excel.Workbook) As Excel.Worksheet
        Return xlBook.Worksheets.Add(Missing.Value, Missing.Value, Missing.Value, Missing.Value)
    End Function
#End Region

End Class
End Namespace

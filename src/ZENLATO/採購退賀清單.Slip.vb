' Builds a purchase-return slip in a new Excel workbook from the form's text boxes, date pickers
' and detail grid. The click handler starts Excel, adds a sheet through NewMethod, and writes a
' fixed header block in rows 1 to 9 and column titles in row 11. It then writes one sheet row per
' grid row from row 12, with totals and signature lines below the last of them. xlApp, xlBook,
' xlSheet and N1 are class fields, and AA receives the application and sheet once all data is
' written.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Namespace ZENLATO
Partial Public Class 採購退賀清單
    Inherits System.Windows.Forms.Form

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles 列印退貨單_bt.Click
        ' CreateObject late-binds to a new Excel instance, which becomes visible at once so the
        ' user sees the sheet fill.
        xlApp = CreateObject("Excel.Application")
        xlBook = xlApp.Workbooks.Add
        xlApp.DisplayAlerts = True
        xlBook.Activate()
        xlSheet = NewMethod(xlBook)
        xlSheet.Activate()
        xlApp.Visible = True
        xlApp.Application.WindowState = Excel.XlWindowState.xlMaximized
        xlSheet.Cells(1, 1) = ZENLATO.公司名稱_cb.Text
        xlSheet.Cells(2, 1) = 全域變數.公司地址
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
        xlSheet.Cells(4, 10) = 全域變數.公司統編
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
        '-----------表頭------------
        xlSheet.Cells(11, 1) = "項次"
        xlSheet.Cells(11, 2) = "料號"
        xlSheet.Cells(11, 4) = "品名"
        xlSheet.Cells(11, 6) = "數量"
        xlSheet.Cells(11, 7) = "單價"
        xlSheet.Cells(11, 8) = "匯率"
        xlSheet.Cells(11, 9) = "採購金額"
        xlSheet.Cells(11, 10) = "備註"
        '------------表身------------
        ' With no grid rows N1 stays at the header row 11, so the totals go on row 12.
        N1 = 11
        ' Grid row i goes to sheet row i + 12, so three grid rows fill rows 12 to 14 and leave N1
        ' at 14.
        For i = 0 To 明細_dgv.Rows.Count - 1
            xlSheet.Cells(i + 12, 1) = 明細_dgv.Rows(i).Cells("項次").Value
            xlSheet.Cells(i + 12, 2) = 明細_dgv.Rows(i).Cells("料號").Value
            xlSheet.Cells(i + 12, 4) = 明細_dgv.Rows(i).Cells("品名").Value
            xlSheet.Cells(i + 12, 6) = 明細_dgv.Rows(i).Cells("數量").Value
            xlSheet.Cells(i + 12, 7) = 明細_dgv.Rows(i).Cells("單價").Value
            xlSheet.Cells(i + 12, 8) = 明細_dgv.Rows(i).Cells("匯率").Value
            ' Amount is a live formula of quantity times price times rate, for example
            ' =F12*G12*H12 on row 12, so Excel recomputes it if those cells change.
            xlSheet.Cells(i + 12, 9) = "=F" & i + 12 & "*G" & i + 12 & "*H" & i + 12
            xlSheet.Cells(i + 12, 10) = 明細_dgv.Rows(i).Cells("備註").Value
            N1 = i + 12
        Next
        '------------表尾-------------
        xlSheet.Cells(N1 + 1, 5) = "TOTAL : "
        ' With N1 at 14 the totals row is 15 and holds =SUM(F12:F14) and =SUM(I12:I14).
        xlSheet.Cells(N1 + 1, 6) = "=SUM(F12:F" & N1 & ")"
        xlSheet.Cells(N1 + 1, 9) = "=SUM(I12:I" & N1 & ")"
        xlSheet.Cells(N1 + 2, 1) = "核准 : "
        xlSheet.Cells(N1 + 2, 9) = "製表人 : "
        xlSheet.Cells(N1 + 2, 10) = 全域變數.gUserName


        AA(xlApp, xlSheet)

        xlSheet.PageSetup.PrintArea = ""
        xlApp.Cells.Select()
        xlSheet.Range("B1").Select()
        ' Excel is minimized rather than closed, so the workbook stays open after the message box.
        xlApp.Application.WindowState = Excel.XlWindowState.xlMinimized
        xlSheet.Cells.Select()
        MsgBox("列印完成。")
    End Sub

    Private Shared Function NewMethod(xlBook As Excel.Workbook) As Excel.Worksheet
        Return xlBook.Worksheets.Add
    End Function
End Class
End Namespace

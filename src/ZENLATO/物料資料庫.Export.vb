' Exports the material grid to a new Excel worksheet through COM automation when the export button
' is clicked. The handler starts Excel, gets a fresh sheet from NewMethod, and writes a title, a
' note row and eleven headers. It then copies each grid row by column name below them, keeping the
' Excel objects and the last written row in xlApp, xlBook, xlSheet and N.
Imports Microsoft.Office.Interop
Imports System.Windows.Forms
Imports System.Data


Namespace ZENLATO
Partial Public Class 物料資料庫
    Inherits System.Windows.Forms.Form

    Private Sub 導出EXCEL_bt_Click_1(sender As Object, e As EventArgs) Handles 導出EXCEL_bt.Click

        ' CreateObject binds Excel late by its ProgID, so this fails at run time when Excel is not
        ' installed.
        xlApp = CreateObject("Excel.Application")
        xlBook = xlApp.Workbooks.Add
        xlApp.DisplayAlerts = True
        xlBook.Activate()
        xlSheet = NewMethod(xlBook)
        xlSheet.Activate()
        xlApp.Visible = True
        ' 設定視窗狀態為最大化
        xlApp.Application.WindowState = Excel.XlWindowState.xlMaximized

        ' 在Excel儲存格的某號列欄寫入資料 xlSheet.Cells(列, 欄)
        xlSheet.Cells(1, 1) = "系統物料資料庫總表"
        xlSheet.Cells(2, 1) = "請注意，料號欄位為系統主要參考項目，請勿修改，如有新增品項的需求，清直接新增在EXCEL資料表最下方，從新導入時系統會自動新增品項到資料庫中。"
        xlSheet.Cells(3, 1) = "料號"
        xlSheet.Cells(3, 2) = "頁碼"
        xlSheet.Cells(3, 3) = "品名"
        xlSheet.Cells(3, 4) = "成本"
        xlSheet.Cells(3, 5) = "售價"
        xlSheet.Cells(3, 6) = "件數"
        xlSheet.Cells(3, 7) = "尺寸"
        xlSheet.Cells(3, 8) = "材質"
        xlSheet.Cells(3, 9) = "備註"
        xlSheet.Cells(3, 10) = "最低庫存量"
        xlSheet.Cells(3, 11) = "停用"

        ' This is the last grid index: with three rows MMM is 2, and with an empty grid it is -1,
        ' so the loop never runs.
        Dim MMM = 物料清單_dgv.Rows.Count - 1

        For i As Integer = 0 To MMM Step 1
            ' Data starts at sheet row 4, under the three fixed rows, so grid row i goes to sheet
            ' row i + 4.
            xlSheet.Cells(i + 4, 1) = 物料清單_dgv.Rows(i).Cells("料號").Value
            xlSheet.Cells(i + 4, 2) = 物料清單_dgv.Rows(i).Cells("頁碼").Value
            xlSheet.Cells(i + 4, 3) = 物料清單_dgv.Rows(i).Cells("品名").Value
            xlSheet.Cells(i + 4, 4) = 物料清單_dgv.Rows(i).Cells("成本").Value
            xlSheet.Cells(i + 4, 5) = 物料清單_dgv.Rows(i).Cells("售價").Value
            xlSheet.Cells(i + 4, 6) = 物料清單_dgv.Rows(i).Cells("件數").Value
            xlSheet.Cells(i + 4, 7) = 物料清單_dgv.Rows(i).Cells("尺寸").Value
            xlSheet.Cells(i + 4, 8) = 物料清單_dgv.Rows(i).Cells("材質").Value
            xlSheet.Cells(i + 4, 9) = 物料清單_dgv.Rows(i).Cells("備註").Value
            xlSheet.Cells(i + 4, 10) = 物料清單_dgv.Rows(i).Cells("最低庫存量").Value
            xlSheet.Cells(i + 4, 11) = 物料清單_dgv.Rows(i).Cells("停用").Value
            With xlApp.Selection
                .Font.Bold = True
            End With
            ' After the loop, N holds the last data row, for example 6 for three grid rows, and it
            ' stays unchanged when the grid is empty.
            N = i + 4
        Next
        ' BB is called only after the loop, so N already holds its final value.
        Call BB(xlApp, xlSheet)
        xlSheet.PageSetup.PrintArea = ""
        xlApp.Cells.Select()
        xlSheet.Range("B1").Select()
        xlApp.Application.WindowState = Excel.XlWindowState.xlMinimized
        MsgBox("列印完成")

    End Sub

    Private Shared Function NewMethod(xlBook As Excel.Workbook) As Excel.Worksheet
        Return xlBook.Worksheets.Add
    End Function

End Class
End Namespace

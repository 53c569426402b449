Imports System.Data.OleDb

Imports Microsoft.Office.Interop
Namespace DaltaVia
Partial Public Class 票務控制表
    Inherits System.Windows.Forms.Form

#Region "欄位"
#End Region
#Region "Excel功能列印鍵"
#End Region

    Private Sub 託收_Click(sender As Object, e As EventArgs) Handles 託收_bt.Click
        Dim XX As Integer
        If 轉換科目編號_cb.Text = "" Then
            MsgBox("沒有選擇轉換科目。")
        Else
            PA1 = 收支單號_tb.Text
            PA2 = 項次_tb.Text
            ' Only a received cheque can be sent for collection. Any other status clears PA1 and
            ' PA2 and leaves without writing anything.
            If 狀態_tb.Text = "收票" Then
                PA3 = "託收"
                PA4 = "1"
                PA5 = "0"
                ' The date is written as yyyy/MM/dd text, the same format used for the export
                ' heading.
                DTP = Format(託收已付日_dtp.Value, "yyyy/MM/dd")
            Else
                PA1 = ""
                PA2 = ""
                Exit Sub
            End If
            If 批量操作_ch.Checked = False Then
                SQL_財務系統管理.SQL_營運成本明細表_狀態更改()
                ' The connection is closed after every database call, so the next call in the loop
                ' starts with it closed.
                conn.Close()
                轉現新增()
            Else
                For XX = 0 To 票務清單_dgv.Rows.Count - 1
                    If 票務清單_dgv.Rows(XX).Cells("選擇").Value = True Then
                        ' In batch mode only PA2 changes per row; PA1 stays the receipt number
                        ' from the text box, so every selected row is updated under that one
                        ' receipt number.
                        PA2 = 票務清單_dgv("項次", XX).Value.ToString
                        SQL_財務系統管理.SQL_營運成本明細表_狀態更改()
                        conn.Close()
                        PA6 = 轉換科目編號_cb.Text
                        PA7 = 票務清單_dgv("用途", XX).Value.ToString
                        PA8 = 票務清單_dgv("備註", XX).Value.ToString
                        PA9 = 票務清單_dgv("作帳日期", XX).Value.ToString
                        PA10 = 票務清單_dgv("出納日期", XX).Value.ToString
                        NU1 = 票務清單_dgv("開票", XX).Value.ToString
                        NU2 = 票務清單_dgv("收票", XX).Value.ToString
                        PA11 = 票務清單_dgv("倉儲單號", XX).Value.ToString
                        PA12 = 票務清單_dgv("支票號碼", XX).Value.ToString
                        DTP1 = 票務清單_dgv("到期日", XX).Value.ToString
                        DTP2 = 票務清單_dgv("預定兌現日", XX).Value.ToString
                        DTP3 = 票務清單_dgv("開收票日", XX).Value.ToString
                        PA13 = 票務清單_dgv("付款銀行", XX).Value.ToString
                        PA14 = 票務清單_dgv("開票人", XX).Value.ToString
                        PA15 = 票務清單_dgv("發票人帳號", XX).Value.ToString
                        SQL_財務系統管理.SQL_營運成本明細表_轉現新增()
                        conn.Close()
                    End If
                Next
            End If
            ' The list and dropdown are reloaded and the status box shows the new status, so a
            ' second click acts on the updated state.
            Set_票務清單()
            ComboBox2下拉表單資料載入()
            狀態_tb.Text = PA3
        End If
    End Sub
    Private Sub 已付_Click(sender As Object, e As EventArgs) Handles 已付_bt.Click
        Dim XX As Integer
        If 轉換科目編號_cb.Text = "" Then
            MsgBox("沒有選擇轉換科目。")
        Else
            PA1 = 收支單號_tb.Text
            PA2 = 項次_tb.Text
            ' Only an issued cheque can be marked paid. Any other status clears PA1 and PA2 and
            ' exits.
            If 狀態_tb.Text = "開票" Then
                PA3 = "已付"
                PA4 = "1"
                PA5 = "0"
                DTP = Format(託收已付日_dtp.Value, "yyyy/MM/dd")
            Else
                PA1 = ""
                PA2 = ""
                Exit Sub
            End If
            If 批量操作_ch.Checked = False Then
                SQL_財務系統管理.SQL_營運成本明細表_狀態更改()
                conn.Close()
                轉現新增()
            Else
                For XX = 0 To 票務清單_dgv.Rows.Count - 1
                    If 票務清單_dgv.Rows(XX).Cells("選擇").Value = True Then
                        PA2 = 票務清單_dgv("項次", XX).Value.ToString
                        SQL_財務系統管理.SQL_營運成本明細表_狀態更改()
                        conn.Close()
                        PA6 = 轉換科目編號_cb.Text
                        PA7 = 票務清單_dgv("用途", XX).Value.ToString
                        PA8 = 票務清單_dgv("備註", XX).Value.ToString
                        PA9 = 票務清單_dgv("作帳日期", XX).Value.ToString
                        PA10 = 票務清單_dgv("出納日期", XX).Value.ToString
                        NU1 = 票務清單_dgv("開票", XX).Value.ToString
                        NU2 = 票務清單_dgv("收票", XX).Value.ToString
                        PA11 = 票務清單_dgv("倉儲單號", XX).Value.ToString
                        PA12 = 票務清單_dgv("支票號碼", XX).Value.ToString
                        DTP1 = 票務清單_dgv("到期日", XX).Value.ToString
                        DTP2 = 票務清單_dgv("預定兌現日", XX).Value.ToString
                        DTP3 = 票務清單_dgv("開收票日", XX).Value.ToString
                        PA13 = 票務清單_dgv("付款銀行", XX).Value.ToString
                        PA14 = 票務清單_dgv("開票人", XX).Value.ToString
                        PA15 = 票務清單_dgv("發票人帳號", XX).Value.ToString
                        SQL_財務系統管理.SQL_營運成本明細表_轉現新增()
                        conn.Close()
                    End If
                Next
            End If
            Set_票務清單()
            ComboBox2下拉表單資料載入()
            狀態_tb.Text = PA3
        End If
    End Sub

    Private Sub 退票_撤票_Click(sender As Object, e As EventArgs) Handles 退票_撤票_bt.Click
        Dim XX As Integer
        If 狀態_tb.Text = "" Then
            MsgBox("做撤退票之前需要先選擇狀態。")
        Else


            ' A cheque already bounced or withdrawn is left alone here; reversing that is done by
            ' the cancel button.
            If 狀態_tb.Text = "退票" Or 狀態_tb.Text = "撤票" Then

            Else
                PA1 = 收支單號_tb.Text
                PA2 = 項次_tb.Text
                If 狀態_tb.Text = "收票" Then
                    ' 收票 becomes 退票 and 開票 becomes 撤票. 託收 and 已付 step back to 收票 and 開票.
                    PA3 = "退票"
                ElseIf 狀態_tb.Text = "開票" Then
                    PA3 = "撤票"
                ElseIf 狀態_tb.Text = "託收" Then
                    PA3 = "收票"
                ElseIf 狀態_tb.Text = "已付" Then
                    PA3 = "開票"
                End If
                If 批量操作_ch.Checked = False Then
                    ' Undoing 託收 or 已付 deletes the conversion entry before the status is rolled
                    ' back. Undoing 收票 or 開票 has no such entry, so only the status changes.
                    If 狀態_tb.Text = "託收" Or 狀態_tb.Text = "已付" Then
                        SQL_財務系統管理.SQL_營運成本明細表_轉現刪除()
                        conn.Close()
                    End If
                    ' Reversals set PA4 back to "0" and clear DTP, undoing what the collection and
                    ' paid buttons set.
                    PA4 = "0"
                    PA5 = "0"
                    DTP = ""
                    SQL_財務系統管理.SQL_營運成本明細表_狀態更改()
                    conn.Close()
                Else
                    For XX = 0 To 票務清單_dgv.Rows.Count - 1
                        If 票務清單_dgv.Rows(XX).Cells("選擇").Value = True Then
                            PA2 = 票務清單_dgv("項次", XX).Value.ToString
                            ' The status test reads the text box, not each row, so every selected
                            ' row is treated as having the status shown there.
                            If 狀態_tb.Text = "託收" Or 狀態_tb.Text = "已付" Then
                                SQL_財務系統管理.SQL_營運成本明細表_轉現刪除()
                                conn.Close()
                            End If
                            PA4 = "0"
                            PA5 = "0"
                            DTP = ""
                            SQL_財務系統管理.SQL_營運成本明細表_狀態更改()
                            conn.Close()
                        End If
                    Next
                End If
                Set_票務清單()
                ComboBox2下拉表單資料載入()
                狀態_tb.Text = PA3
            End If
        End If
    End Sub

    Private Sub 退票_撤票取消_Click(sender As Object, e As EventArgs) Handles 退票_撤票取消_bt.Click
        Dim XX As Integer
        PA1 = 收支單號_tb.Text
        PA2 = 項次_tb.Text
        ' Only 退票 and 撤票 can be reverted. Any other status clears PA1 and PA2 and exits.
        If 狀態_tb.Text = "退票" Then
            PA3 = "收票"
        ElseIf 狀態_tb.Text = "撤票" Then
            PA3 = "開票"
        Else
            PA1 = ""
            PA2 = ""
            Exit Sub
        End If
        If 批量操作_ch.Checked = False Then

            PA4 = "0"
            PA5 = "0"
            DTP = ""
            SQL_財務系統管理.SQL_營運成本明細表_狀態更改()
            conn.Close()
        Else
            For XX = 0 To 票務清單_dgv.Rows.Count - 1
                If 票務清單_dgv.Rows(XX).Cells("選擇").Value = True Then
                    PA2 = 票務清單_dgv("項次", XX).Value.ToString
                    PA4 = "0"
                    PA5 = "0"
                    DTP = ""
                    SQL_財務系統管理.SQL_營運成本明細表_狀態更改()
                    conn.Close()
                End If
            Next
        End If
        Set_票務清單()
        ComboBox2下拉表單資料載入()
        狀態_tb.Text = PA3
    End Sub


    ''' <summary>
    ''' The action buttons stay disabled until a status is chosen again.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles 不計票況_bt.Click
        已付_bt.Enabled = False
        託收_bt.Enabled = False
        退票_撤票_bt.Enabled = False
        轉換科目_cb.Items.Clear()
        轉換科目編號_cb.Items.Clear()
        ' The reader is read to the end and the connection closed before the list reloads.
        SQL_財務系統管理.SQL_票務控制表票況區分()
        票況_cb.Items.Clear()
        While dr.Read
            票況_cb.Items.Add(dr("狀態"))
        End While
        conn.Close()
        Set_票務清單()
    End Sub

    ''' <summary>
    ''' Select all marks every row, so a batch action then applies to the whole list.
    ''' </summary>
    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles 全部選擇_bt.Click
        Dim XX As Integer
        For XX = 0 To 票務清單_dgv.Rows.Count - 1
            票務清單_dgv.Rows(XX).Cells("選擇").Value = True
        Next
    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles 全部取消_bt.Click
        Dim XX As Integer
        For XX = 0 To 票務清單_dgv.Rows.Count - 1
            票務清單_dgv.Rows(XX).Cells("選擇").Value = False
        Next
    End Sub

    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
        Dim TB_OA()
        Dim XX

        xlApp = CreateObject("Excel.Application")
        xlBook = xlApp.Workbooks.Add
        ' Alerts are turned off so that Excel prompts do not stop the export.
        xlApp.DisplayAlerts = False
        xlBook.Activate()
        xlSheet = xlBook.Worksheets.Add
        xlSheet.Activate()
        xlApp.Visible = True
        xlApp.Application.WindowState = Excel.XlWindowState.xlMaximized
        ' There are eleven heading slots. If 區分 matches neither type, slots 0, 5, 7 and 8 stay
        ' empty.
        ReDim TB_OA(10)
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

        ' With no status filter, row 3 shows the cheque type. With a filter, it shows the status
        ' holder and the company name.
        If 票況_cb.Text = "" Then
            TB_OA(1) = "票據其況:"
            TB_OA(2) = 區分_cb.Text

        ElseIf 票況_cb.Text <> "" Then
            TB_OA(1) = 票況_cb.Text & "人:"
            TB_OA(2) = My.Forms.ZENLATO.公司名稱_cb.Text
        End If
        TB_OA(3) = 日期選項_cb.Text & ":"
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
        ' Cheque rows start at sheet row 7, under the headings in row 6.
        For XX = 0 To 票務清單_dgv.Rows.Count - 1
            xlSheet.Cells(XX + 7, 1) = 票務清單_dgv.Rows(XX).Cells("到期日").Value '輸入第一格文字
            ' One date column serves both types; only its heading, 託收日 or 已付日, changes.
            xlSheet.Cells(XX + 7, 2) = 票務清單_dgv.Rows(XX).Cells("託收已付日").Value
            xlSheet.Cells(XX + 7, 3) = 票務清單_dgv.Rows(XX).Cells("付款銀行").Value
            xlSheet.Cells(XX + 7, 4) = 票務清單_dgv.Rows(XX).Cells("發票人帳號").Value
            xlSheet.Cells(XX + 7, 6) = 票務清單_dgv.Rows(XX).Cells("支票號碼").Value
            ' The party column and the amount column depend on the type: drawer and received
            ' amount, or purpose and issued amount.
            If 區分_cb.Text = "應收票據" Then
                xlSheet.Cells(XX + 7, 5) = 票務清單_dgv.Rows(XX).Cells("開票人").Value
                xlSheet.Cells(XX + 7, 7) = 票務清單_dgv.Rows(XX).Cells("收票").Value
            ElseIf 區分_cb.Text = "應付票據" Then
                xlSheet.Cells(XX + 7, 5) = 票務清單_dgv.Rows(XX).Cells("用途").Value
                xlSheet.Cells(XX + 7, 7) = 票務清單_dgv.Rows(XX).Cells("開票").Value
            End If

            xlApp.Selection.Font.Bold = True ' 設定標題列為粗體

            ' N1 ends as the sheet row of the last cheque written, and the total row is placed
            ' just below it.
            N1 = XX + 7
            N2 = XX + 7
        Next
        xlSheet.Cells(N1 + 1, 2) = "合計:"
        ' The count comes from the record-count box, not from the grid's row count.
        xlSheet.Cells(N1 + 1, 5) = "共 " & 資料筆數_tb.Text & "張"
        ' The total sums only the amount column of the data rows. For example, three rows fill
        ' rows 7 to 9, so N1 is 9, the total sits in row 10 and the formula is =SUM(G7:G9).
        xlSheet.Cells(N1 + 1, 7) = "=SUM(G7:G" & N1 & ")"
        AA(xlApp, xlSheet) '呼叫設定列印外框
        xlSheet.PageSetup.PrintArea = "" ' 取消列印範圍
        xlApp.Cells.Select() 'Excel先全選
        xlSheet.Range("B1").Select() 'Excel先選B1儲存格
        xlApp.Application.WindowState = Excel.XlWindowState.xlMinimized

        xlSheet.Cells.Select() 'Excel先全選
        MsgBox("列印完成。")



    End Sub

    Private Shared Function NewMethod(xlBook As Microsoft.Office.Interop.Excel.Workbook) As Microsoft.Office.Interop.Excel.Worksheet
        Return xlBook.Worksheets.Add
    End Function
End Class
End Namespace

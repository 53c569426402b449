Namespace ZENLATO
Partial Public Class 物料資料庫

    ''' <summary>
    ''' Reads back a workbook in the layout 導出EXCEL_bt writes (items from row 4, columns A to K) and
    ''' saves each row as 單筆存檔_bt does: through the edit fields, an item whose 料號 is not stored is
    ''' added first (a blank 料號 gets the next PR number), then the row is saved. The sheet has no
    ''' 圖片編碼, so the stored one is kept. The rows end at the first with neither 料號 nor 品名.
    ''' </summary>
    Private Sub 導入EXCEL_bt_Click(sender As Object, e As EventArgs) Handles 導入EXCEL_bt.Click
        OpenFileDialog1.Filter = "Excel(*.xlsx)|*.xlsx"
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub

        ' Every stored item with its 圖片編碼, through the list's own query with no filter.
        Dim 已存 As New DataTable
        PA = ""
        NU1 = -1
        NU2 = 0
        SQL__物料資料庫清單()
        da.Fill(已存)
        conn.Close()
        已存.PrimaryKey = {已存.Columns("料號")}

        xlApp = CreateObject("Excel.Application")
        xlBook = xlApp.Workbooks.Open(OpenFileDialog1.FileName)
        xlSheet = xlBook.Worksheets(1)
        Dim 列 = 4
        Do Until xlSheet.Cells(列, 1).Value & xlSheet.Cells(列, 3).Value & "" = ""
            Dim v(10) As Object '料號, 頁碼, 品名, 成本, 售價, 件數, 尺寸, 材質, 備註, 最低庫存量, 停用
            For c = 0 To 10
                v(c) = xlSheet.Cells(列, c + 1).Value
            Next
            Dim 舊 As DataRow = 已存.Rows.Find(v(0) & "")
            料號_tb.Text = v(0) & ""
            If 料號_tb.Text = "" Then
                SQL_物料圖庫流水號最後一筆()
                EDR = If(dr.Read, Double.Parse(Strings.Right(dr!料號.ToString, 8)), 0) + 1
                conn.Close()
                料號_tb.Text = "PR" & Format(EDR, "00000000")
            End If
            頁碼_tb.Text = v(1) & ""
            品名_tb.Text = v(2) & ""
            成本_nud.Value = Val(If(v(3), 0))
            售價_nud.Value = Val(If(v(4), 0))
            件數_nud.Value = Val(If(v(5), 0))
            尺寸_tb.Text = v(6) & ""
            材質_tb.Text = v(7) & ""
            圖片編碼_tb.Text = If(舊 Is Nothing, "", 舊!圖片編碼.ToString)
            備註_tb.Text = v(8) & ""
            最低庫存量_nud.Value = Val(If(v(9), 0))
            停用料號_ch.Checked = CBool(If(v(10), False))
            If 舊 Is Nothing Then
                Call SQL_物料資料庫新增()
                conn.Close()
            End If
            PA1 = 頁碼_tb.Text
            PA2 = 品名_tb.Text
            NU1 = 成本_nud.Value
            NU2 = 售價_nud.Value
            NU3 = 件數_nud.Value
            PA3 = 尺寸_tb.Text
            PA4 = 材質_tb.Text
            PA5 = 圖片編碼_tb.Text
            PA6 = 備註_tb.Text
            布林1 = 停用料號_ch.Checked
            PA7 = 料號_tb.Text
            NU4 = 最低庫存量_nud.Value
            Call SQL_物料資料庫修改()
            conn.Close()
            列 += 1
        Loop
        xlApp.Quit()
        MsgBox("導入完成")
        Call Set_物料清單()
        Call Set_未配置圖片的物料清單()
    End Sub
End Class
End Namespace

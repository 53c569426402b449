' Handlers for a materials database form: clicking a row of the materials grid copies its fields
' into the edit controls, a 選擇 checkbox column marks rows for bulk actions, and buttons add, save,
' delete and assign materials to a supplier and manage their pictures. Handlers pass parameters to
' the SQL_ routines through shared fields (PA, PA1 to PA7, NU1 to NU4, 布林1) and read results
' through dr, da and ds2, closing conn after each call. Edits are saved by comparing a grid with
' its companion grid (物料清單1_dgv, 廠商有賣1_dgv) row by row at the same index and sending only rows
' that differ.
Namespace ZENLATO
Partial Public Class 物料資料庫
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs when the form closes and hands control to MyModule1.虛擬桌面開啟.
    ''' </summary>
    Private Sub 介面關閉_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        MyModule1.虛擬桌面開啟()
    End Sub

    ''' <summary>
    ''' Copies the clicked row into the edit controls, loads its picture, and sets 圖片用料號_tb only
    ''' when the row's part number is also in 無圖料號_dgv.
    ''' </summary>
    Private Sub 物料清單_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 物料清單_dgv.CellClick
        Dim ES1 As Integer
        ' A click on the column header row arrives with RowIndex -1 and has no data row to read.
        If e.RowIndex = -1 Then
            Exit Sub
        Else
            料號_tb.Text = 物料清單_dgv.Rows(e.RowIndex).Cells("料號").Value.ToString '顯示料號
            頁碼_tb.Text = 物料清單_dgv.Rows(e.RowIndex).Cells("頁碼").Value.ToString '顯示頁碼
            品名_tb.Text = 物料清單_dgv.Rows(e.RowIndex).Cells("品名").Value.ToString '顯示品名
            成本_nud.Value = 物料清單_dgv.Rows(e.RowIndex).Cells("成本").Value.ToString '顯示成本
            售價_nud.Value = 物料清單_dgv.Rows(e.RowIndex).Cells("售價").Value.ToString '顯示售價
            件數_nud.Value = 物料清單_dgv.Rows(e.RowIndex).Cells("件數").Value.ToString '顯示件數
            尺寸_tb.Text = 物料清單_dgv.Rows(e.RowIndex).Cells("尺寸").Value.ToString '顯示尺寸
            材質_tb.Text = 物料清單_dgv.Rows(e.RowIndex).Cells("材質").Value.ToString '顯示材質
            圖片編碼_tb.Text = 物料清單_dgv.Rows(e.RowIndex).Cells("圖片編碼").Value.ToString '顯示圖片編碼
            備註_tb.Text = 物料清單_dgv.Rows(e.RowIndex).Cells("備註").Value.ToString '顯示備註
            停用料號_ch.Checked = 物料清單_dgv.Rows(e.RowIndex).Cells("停用").Value '顯示停用料號
            最低庫存量_nud.Value = 物料清單_dgv.Rows(e.RowIndex).Cells("最低庫存量").Value '顯示最低庫存量
            圖片導入()
            ' Each non-matching row blanks 圖片用料號_tb and a match sets it and leaves the loop, so
            ' afterwards it holds the part number only on a match; with 無圖料號_dgv empty the loop
            ' body never runs and the box keeps its previous text.
            For ES1 = 0 To 無圖料號_dgv.Rows.Count - 1
                If 物料清單_dgv.Rows(e.RowIndex).Cells("料號").Value.ToString = 無圖料號_dgv.Rows(ES1).Cells("料號").Value.ToString Then '比對資料表的料號和無圖料號表格是否有相同料號
                    圖片用料號_tb.Text = 物料清單_dgv.Rows(e.RowIndex).Cells("料號").Value.ToString

                    Exit For
                End If
                圖片用料號_tb.Text = ""
            Next

        End If
    End Sub


    ''' <summary>
    ''' Toggles the 選擇 tick of the first selected cell's row, but only when that cell is in column 0
    ''' or 12; clicks in other columns leave the tick unchanged.
    ''' </summary>
    Private Sub 物料清單_dgv_MouseUp(sender As Object, e As MouseEventArgs) Handles 物料清單_dgv.MouseUp  '選擇
        Dim col As Integer = 物料清單_dgv.SelectedCells.Item(0).ColumnIndex
        Dim row As Integer = 物料清單_dgv.SelectedCells.Item(0).RowIndex
        '滑鼠點擊物料清單表單
        If col = 0 Or col = 12 Then
            If 物料清單_dgv.Rows(row).Cells("選擇").Value = False Then
                物料清單_dgv.Rows(row).Cells("選擇").Value = True
            Else
                物料清單_dgv.Rows(row).Cells("選擇").Value = False

            End If
        End If

    End Sub

    ''' <summary>
    ''' Draws a blue line under a row whose page group changes, otherwise recolours every row green
    ''' or white by its 選擇 tick.
    ''' </summary>
    Private Sub 物料清單_dgv_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles 物料清單_dgv.RowPostPaint  '按頁碼的分組劃底線
        Dim i As Integer
        Dim regionPen = New Pen(Color.Blue, 2)
        '物料資料庫物料清單_dgv的特殊劃線
        If e.RowIndex <> 物料清單_dgv.Rows.Count - 1 Then
            ' Groups are the first four characters of 頁碼, e.g. 012-A and 013-B give 012- and 013-,
            ' which differ, so the line is drawn under the 012- row; the last row is skipped
            ' because it has no next row.
            If Strings.Left(物料清單_dgv("頁碼", e.RowIndex).Value.ToString, 4) <> Strings.Left(物料清單_dgv("頁碼", e.RowIndex + 1).Value.ToString, 4) Then
                ' The line starts after the row headers when they are shown, sits on the row's
                ' bottom pixel, and ends at the visible columns' total width less the horizontal
                ' scroll offset.
                Dim startx As Integer = IIf(物料清單_dgv.RowHeadersVisible, _
                物料清單_dgv.RowHeadersWidth, 0)
                Dim starty As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
                Dim endx As Integer = startx + 物料清單_dgv.Columns.GetColumnsWidth( _
                DataGridViewElementStates.Visible) - 物料清單_dgv.HorizontalScrollingOffset

                e.Graphics.DrawLine(regionPen, startx, starty, endx, starty)

            Else
                ' Each paint of a row in the same group recolours all rows, so tick changes show
                ' on the next repaint.
                For i = 0 To 物料清單_dgv.Rows.Count - 1
                    If 物料清單_dgv("選擇", i).Value = True Then
                        物料清單_dgv.Rows(i).DefaultCellStyle.BackColor = Color.LightGreen
                    Else
                        物料清單_dgv.Rows(i).DefaultCellStyle.BackColor = Color.White
                    End If
                Next
            End If
        End If
        ' A new pen is made on every paint call, so it is released here each time.
        regionPen.Dispose()
    End Sub

    ''' <summary>
    ''' Same tick toggle as the materials grid, but for columns 0, 1 and 4.
    ''' </summary>
    Private Sub 廠商有賣_dgv_MouseUp(sender As Object, e As MouseEventArgs) Handles 廠商有賣_dgv.MouseUp
        Dim col As Integer = 廠商有賣_dgv.SelectedCells.Item(0).ColumnIndex
        Dim row As Integer = 廠商有賣_dgv.SelectedCells.Item(0).RowIndex

        '滑鼠點擊物料清單表單
        If col = 0 Or col = 1 Or col = 4 Then
            If 廠商有賣_dgv.Rows(row).Cells("選擇").Value = False Then
                廠商有賣_dgv.Rows(row).Cells("選擇").Value = True
            Else
                廠商有賣_dgv.Rows(row).Cells("選擇").Value = False

            End If
        End If
    End Sub

    ''' <summary>
    ''' Every row paint recolours all rows, green when ticked and white otherwise.
    ''' </summary>
    Private Sub 廠商有賣_dgv_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles 廠商有賣_dgv.RowPostPaint
        Dim i As Integer
        '物料資料庫廠商有賣_dgv的特殊劃線
        For i = 0 To 廠商有賣_dgv.Rows.Count - 1
            If 廠商有賣_dgv("選擇", i).Value = True Then
                廠商有賣_dgv.Rows(i).DefaultCellStyle.BackColor = Color.LightGreen
            Else
                廠商有賣_dgv.Rows(i).DefaultCellStyle.BackColor = Color.White
            End If
        Next
    End Sub

    ''' <summary>
    ''' Picks the part number from the no-picture grid as the target for a picture import.
    ''' </summary>
    Private Sub 無圖料號_dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 無圖料號_dgv.CellClick
        If e.RowIndex = -1 Then
            Exit Sub
        Else
            圖片用料號_tb.Text = 無圖料號_dgv.Rows(e.RowIndex).Cells("料號").Value.ToString
        End If
    End Sub

    ''' <summary>
    ''' Lists materials for the chosen page: PA carries the page and NU1 and NU2 are set to 0 and -1
    ''' before the three calls, then PA is reset.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 頁碼_cb.SelectedIndexChanged
        PA = 頁碼_cb.Text '代入
        NU1 = 0 '代入
        NU2 = -1 '代入
        Call Set_DGV1開始()
        Call SQL__物料資料庫清單()
        Call Set_DGV1結束()
        PA = "" '重置
    End Sub

    ''' <summary>
    ''' The three filter boxes act as one choice: on Click the clicked box is forced on and the
    ''' other two off, then the list reloads.
    ''' </summary>
    Private Sub 全部_ch_CheckedChanged(sender As Object, e As EventArgs) Handles 全部_ch.Click
        全部_ch.Checked = True
        啟用_ch.Checked = False
        停用_ch.Checked = False
        Call Set_物料清單()
    End Sub

    Private Sub 啟用_ch_CheckedChanged(sender As Object, e As EventArgs) Handles 啟用_ch.Click
        全部_ch.Checked = False
        啟用_ch.Checked = True
        停用_ch.Checked = False
        Call Set_物料清單()
    End Sub

    Private Sub 停用_ch_CheckedChanged(sender As Object, e As EventArgs) Handles 停用_ch.Click
        全部_ch.Checked = False
        啟用_ch.Checked = False
        停用_ch.Checked = True
        Call Set_物料清單()
    End Sub

    ''' <summary>
    ''' Assigns each ticked material to the chosen supplier, using the grid's cost and price.
    ''' </summary>
    Private Sub 資料加入_bt_Click(sender As Object, e As EventArgs) Handles 資料加入_bt.Click
        Dim EM As Integer
        If 供應商編號_cb.Text = "" Then '檢查是否有選擇供應商
            MsgBox("請先選擇供應商!!")
        Else
            For EM = 0 To 物料清單_dgv.Rows.Count - 1
                If 物料清單_dgv("選擇", EM).Value = True Then
                    ' If this lookup returns a row the material is already assigned and is
                    ' skipped, so duplicates are not inserted.
                    Call SQL_物料是否有加指定過供應商判斷(供應商編號_cb.Text, 物料清單_dgv("料號", EM).Value.ToString)
                    If dr.Read Then
                    Else
                        Call SQL_物料指定廠商新增(供應商編號_cb.Text, 物料清單_dgv("料號", EM).Value.ToString, 物料清單_dgv("成本", EM).Value.ToString, 物料清單_dgv("售價", EM).Value.ToString)
                    End If
                End If
            Next
            ' Reloads the supplier's list so the new assignments show.
            Call Set_廠商有賣的物料清單()

        End If
    End Sub

    ''' <summary>
    ''' Removes each ticked material from the chosen supplier, then reloads the list.
    ''' </summary>
    Private Sub 資料退回_bt_Click(sender As Object, e As EventArgs) Handles 資料退回_bt.Click
        Dim EM As Integer
        If 供應商編號_cb.Text = "" Then '檢查是否有選擇供應商
            MsgBox("請先選擇供應商!!")
        Else
            For EM = 0 To 廠商有賣_dgv.Rows.Count - 1
                If 廠商有賣_dgv("選擇", EM).Value = True Then
                    Call SQL_物料指定廠商刪除(供應商編號_cb.Text, 廠商有賣_dgv("料號", EM).Value.ToString)
                End If
            Next
            Call Set_廠商有賣的物料清單()

        End If
    End Sub

    ''' <summary>
    ''' Saves cost and price edits for the supplier's materials.
    ''' </summary>
    Private Sub 存檔_bt_Click(sender As Object, e As EventArgs) Handles 存檔_bt.Click
        Dim EM As Integer
        If 供應商編號_cb.Text = "" Then '檢查是否有選擇供應商
            MsgBox("請先選擇供應商!!")
        Else
            For EM = 0 To 廠商有賣_dgv.Rows.Count - 1 '內播
                ' Values are compared as text against the same row index of 廠商有賣1_dgv, so a change
                ' from 10 to 10.0 counts as an edit.
                If 廠商有賣_dgv("成本", EM).Value.ToString <> 廠商有賣1_dgv("成本", EM).Value.ToString Or 廠商有賣_dgv("售價", EM).Value.ToString <> 廠商有賣1_dgv("售價", EM).Value.ToString Then
                    Call SQL_物料指定廠商修改(供應商編號_cb.Text, 廠商有賣_dgv("料號", EM).Value.ToString, 廠商有賣_dgv("成本", EM).Value.ToString, 廠商有賣_dgv("售價", EM).Value.ToString)
                End If
            Next
            MsgBox("存檔完成!!") '存檔提示訊息
        End If
    End Sub

    ''' <summary>
    ''' The entered keyword stays in PA while Set_物料清單 reloads the list; PA is not reset here.
    ''' </summary>
    Private Sub 關鍵字查詢_bt_Click(sender As Object, e As EventArgs) Handles 關鍵字查詢_bt.Click
        '關鍵字查物料
        PA = InputBox("請輸入要查詢的關鍵字") '代入在輸入框輸入的資料
        Call Set_物料清單()
    End Sub

    ''' <summary>
    ''' Searches suppliers by keyword and lets the user pick one from the 下拉清單_1 dialog.
    ''' </summary>
    Private Sub 廠商關鍵字_bt_Click(sender As Object, e As EventArgs) Handles 廠商關鍵字_bt.Click
        Dim i As Integer
        PA = InputBox("請輸入廠商的關鍵字來做查詢")
        Call SQL_供應商資料表關鍵字查詢()
        供應商_cb.Items.Clear() '一開始清空
        供應商編號_cb.Items.Clear()
        ' Names and IDs are added in step, so an index in 供應商_cb matches the same index in
        ' 供應商編號_cb.
        While dr.Read
            供應商_cb.Items.Add(dr!簡稱)
            供應商編號_cb.Items.Add(dr!編號)
        End While
        conn.Close()
        PA = "" '代入重置
        ' With 3000 or more matches it stops before filling PPBB or opening the dialog.
        If 供應商_cb.Items.Count > 2999 Then
            MsgBox("清單數量超過3000個，清通知系統管理員修改程式!!")
            Exit Sub
        End If
        ' Clears all PPBB entries 0 to 3000, then copies the names in; NN1 ends as the last index
        ' filled and is not updated when nothing matched.
        For i = 0 To 3000 Step 1
            PPBB(i) = ""
        Next
        For i = 0 To 供應商_cb.Items.Count - 1 Step 1
            PPBB(i) = 供應商_cb.Items(i).ToString
            NN1 = i
        Next
        下拉清單_1.ShowDialog() '打開下拉清單選擇廠商
        供應商_cb.Text = PPAA
        PA = ""
    End Sub

    ''' <summary>
    ''' Clears the edit controls for a new material and proposes the next part number; disabling the
    ''' grid marks new-record mode for 單筆存檔_bt.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles 新增物料資料_bt.Click
        物料清單_dgv.Enabled = False '關閉物料清單
        頁碼_tb.Text = "0" '頁碼改0
        品名_tb.Text = "" '品名是空白
        尺寸_tb.Text = "" '尺寸是空白
        材質_tb.Text = "" '材質是空白
        圖片編碼_tb.Text = "" '圖片編碼是空白
        備註_tb.Text = "" '備註是空白
        成本_nud.Value = 0 '成本值改0
        售價_nud.Value = 0 '售價值改0
        件數_nud.Value = 0 '件數改0
        停用料號_ch.Checked = False
        Call ComboBox1下拉表單資料載入()
        Call SQL_物料圖庫流水號最後一筆()
        If dr.Read Then
            ' The last eight characters of the latest 料號 are read as the serial; with no row the
            ' serial starts from 0.
            EDR = Double.Parse(Strings.Right(dr!料號.ToString, 8))
        Else
            EDR = 0
        End If
        conn.Close() 'SQL關閉
        EDR = EDR + 1 '加1
        ' Pads to eight digits after PR, e.g. last PR00000123 gives 124 and PR00000124, and an
        ' empty table gives PR00000001.
        If EDR < 10 Then
            ESTR = "PR0000000" & EDR
        ElseIf EDR > 9 And EDR < 100 Then
            ESTR = "PR000000" & EDR
        ElseIf EDR > 99 And EDR < 1000 Then
            ESTR = "PR00000" & EDR
        ElseIf EDR > 999 And EDR < 10000 Then
            ESTR = "PR0000" & EDR
        ElseIf EDR > 9999 And EDR < 100000 Then
            ESTR = "PR000" & EDR
        ElseIf EDR > 99999 And EDR < 1000000 Then
            ESTR = "PR00" & EDR
        ElseIf EDR > 999999 And EDR < 10000000 Then
            ESTR = "PR0" & EDR
        ElseIf EDR > 9999999 Then
            ESTR = "PR" & EDR
        End If
        料號_tb.Text = ESTR
        MsgBox("請注意頁碼格式前三碼為數字後續再用符號-隔開，在頁碼前三碼大於999之後請通知系統開發商更新程4碼。")
    End Sub

    ''' <summary>
    ''' Saves the edit controls, inserting when the grid is disabled (new-record mode) and updating
    ''' otherwise.
    ''' </summary>
    Private Sub 單筆存檔_bt_Click(sender As Object, e As EventArgs) Handles 單筆存檔_bt.Click
        If 物料清單_dgv.Enabled = False Then '判斷是否在新增
            ' A page still at 0 means none was entered, so nothing is inserted and the form stays
            ' in new-record mode.
            If 頁碼_tb.Text = "0" Then '確認頁碼有沒有輸入資料
                MsgBox("沒有輸入頁碼，請注意頁碼格式前三碼為數字後續再用符號-隔開，在頁碼前三碼大於999之後請通知系統開發商更新程4碼。")
            Else
                Call SQL_物料資料庫新增()
                conn.Close()
                MsgBox("資料新增完畢 。")
                Call Set_物料清單()
                Call Set_未配置圖片的物料清單()
                PA = "" '改為空
                物料清單_dgv.Enabled = True
            End If
        Else
            '給資料提供給SQL用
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
            ' PA7 carries the part number together with the other field values sent to
            ' SQL_物料資料庫修改.
            PA7 = 料號_tb.Text
            NU4 = 最低庫存量_nud.Value '代入最低庫存量
            Call SQL_物料資料庫修改()
            conn.Close() 'SQL關閉
            MsgBox("資料存檔完畢 。") '存檔提示訊息
            Call Set_物料清單()
            PA = "" '代入重置
            物料清單_dgv.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' After confirmation deletes the material's picture and then its record, both by part number
    ''' in PA, and reloads both lists.
    ''' </summary>
    Private Sub 刪除物料_bt_Click(sender As Object, e As EventArgs) Handles 刪除物料_bt.Click
        Dim Z As MsgBoxResult '宣告 
        Z = MsgBox("確定要刪除該筆資料?", MsgBoxStyle.OkCancel)
        If Z = MsgBoxResult.Ok Then '這種寫法可以讓只是讓使用者按MSG BOX 的OK才做修改的動作
            PA = 料號_tb.Text '代入料號
            Call SQL_物料圖庫_圖片刪除()
            conn.Close() 'SQL關閉
            Call SQL_物料資料庫刪除()
            conn.Close() 'SQL關閉
            MsgBox("刪除完成")
            Call Set_物料清單()
            Call Set_未配置圖片的物料清單()
            PA = "" '空白處理
        ElseIf Z = MsgBoxResult.Cancel Then
            Exit Sub
        End If
    End Sub

    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles 讀取資料夾路徑_bt.Click
    End Sub

    ''' <summary>
    ''' Saves the selected material's picture to a jpg chosen by the user.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles 下載圖檔_bt.Click
        If 圖片編碼_tb.Text = "" Then
            MsgBox("所選擇的資料沒有圖片檔案，無法下載。")
        Else
            SaveFileDialog1.Filter = "所有文件(*.jpg)|*.jpg"
            ' The suggested name is the picture code, a hyphen and today's date as yyyyMMdd.
            SaveFileDialog1.FileName = 圖片編碼_tb.Text & "-" & Format(Today, "yyyyMMdd") & ".jpg"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            下載檔名_tb.Text = SaveFileDialog1.FileName
            ds2.Clear()
            Call SQL_物料圖庫_圖片下載()
            da.Fill(ds2)
            conn.Close() 'SQL關閉

            ' With no row returned, no file is written.
            If ds2.Tables(0).Rows.Count > 0 Then
                Dim Fs As IO.FileStream
                Dim Rb As Byte()

                Rb = ds2.Tables(0).Rows(0)("圖片")
                ' The second argument of File.Create is a buffer size; the whole byte array is
                ' then written.
                Fs = IO.File.Create(下載檔名_tb.Text, Rb.Length - 1)
                Fs.Write(Rb, 0, Rb.Length)
                Fs.Close()
            End If
            MsgBox("下載完成")
        End If
    End Sub

    ''' <summary>
    ''' After confirmation deletes the picture by its code in PA and then clears that code from
    ''' materials, then reloads both lists.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles 刪除圖檔_bt.Click
        Dim Z As MsgBoxResult '宣告 
        Z = MsgBox("確定要刪除該筆資料?", MsgBoxStyle.OkCancel)
        If Z = MsgBoxResult.Ok Then
            PA = 圖片編碼_tb.Text  '判斷SQL條件
            Call SQL_物料圖庫_圖片刪除()
            conn.Close() 'SQL關閉
            Call SQL_物料圖庫_圖片刪除後圖片編號取消()
            conn.Close() 'SQL關閉
            MsgBox("刪除完成")
            Call Set_物料清單()
            Call Set_未配置圖片的物料清單()
            PA = "" '空白處理
        ElseIf Z = MsgBoxResult.Cancel Then
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Stores a picture for the material in 圖片用料號_tb when FTP關閉 is False, then shows it.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles 圖檔入系統_bt.Click
        If FTP關閉 = False Then
            If 圖片用料號_tb.Text = "" Then '檢查料號是不是空白
                MsgBox("請先選擇未指定圖片的物料料號")
                Exit Sub
            Else '這裡是儲存到系統裡與修改成新連結路徑的語法
                ' The picture code is registered on the material before the picture itself is
                ' written.
                Call SQL_物料圖庫_圖片新增時圖片編號註冊() '在資料表的圖片連結註冊名稱
                conn.Close() 'SQL關閉
                Call SQL_物料圖庫_圖片新增() '把圖片寫到SQL
                conn.Close() 'SQL關閉
                物料圖_pb.Image = Nothing '空白圖片設定
                PA = 圖片用料號_tb.Text

                Call SQL_物料圖庫_圖片顯示()
                ' If several rows come back the last one read is the one shown.
                While dr.Read
                    Dim Rb As Byte() = New Byte() {}
                    Dim Ms As IO.MemoryStream
                    Rb = dr!圖片
                    Ms = New IO.MemoryStream(Rb)
                    物料圖_pb.Image = Image.FromStream(Ms)
                End While
                conn.Close() 'SQL關閉
                物料圖_pb.SizeMode = PictureBoxSizeMode.Zoom
                檔案名稱_tb.Text = "" '空白化只有檔案的名字資料
                圖片用料號_tb.Text = "" '未加入的圖片料號，空白化來避免存檔出錯
                PA = "" '空白處理
                Call Set_物料清單()
                Call Set_未配置圖片的物料清單()
            End If
        Else '在外網時FTP伺服器無法使用!!
            MsgBox("在外網時FTP伺服器無法使用!!!")
        End If
    End Sub

    ''' <summary>
    ''' Replaces the picture of the material whose picture code is shown, then reloads the list and
    ''' the picture.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles 修改圖片_bt.Click
        If FTP關閉 = False Then
            If 圖片編碼_tb.Text = "" Then '檢查料號是不是空白
                MsgBox("請先選擇要修改圖片的物料料號")
                Exit Sub
            Else '這裡是儲存到系統裡與修改成新連結路徑的語法
                Call SQL_物料圖庫_圖片修改()
                檔案名稱_tb.Text = "" '空白化只有檔案的名字資料
                MsgBox("修改完成")
                Call Set_物料清單()
                Call 圖片導入()
            End If
        Else '在外網時FTP伺服器無法使用!!
            MsgBox("在外網時FTP伺服器無法使用!!!")
        End If
    End Sub

    ''' <summary>
    ''' Leaves batch mode: unticks the box, disables bulk save and locks columns 3 to 7, 9 and 10;
    ''' column 8 is not changed here.
    ''' </summary>
    Private Sub 格式1()
        批量修改_ch.Checked = False
        批量存檔_bt.Enabled = False
        物料清單_dgv.Columns(3).ReadOnly = True
        物料清單_dgv.Columns(4).ReadOnly = True
        物料清單_dgv.Columns(5).ReadOnly = True
        物料清單_dgv.Columns(6).ReadOnly = True
        物料清單_dgv.Columns(7).ReadOnly = True
        物料清單_dgv.Columns(9).ReadOnly = True
        物料清單_dgv.Columns(10).ReadOnly = True
    End Sub

    ''' <summary>
    ''' Handles Click, so Checked already holds the new state; ticking unlocks the same columns that
    ''' 格式1 locks.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles 批量修改_ch.Click
        If 批量修改_ch.Checked = False Then
            Call 格式1()
        Else
            批量修改_ch.Checked = True
            批量存檔_bt.Enabled = True
            物料清單_dgv.Columns(3).ReadOnly = False
            物料清單_dgv.Columns(4).ReadOnly = False
            物料清單_dgv.Columns(5).ReadOnly = False
            物料清單_dgv.Columns(6).ReadOnly = False
            物料清單_dgv.Columns(7).ReadOnly = False
            物料清單_dgv.Columns(9).ReadOnly = False
            物料清單_dgv.Columns(10).ReadOnly = False
            MsgBox("請注意成本，售價，件數，三格欄位內的資料必須是阿拉伯數字，不然存檔時會出錯喔。")
        End If
    End Sub

    ''' <summary>
    ''' Writes back each grid row that differs from the same row index of 物料清單1_dgv.
    ''' </summary>
    Private Sub 存檔1()
        Dim ES1 As Integer
        For ES1 = 0 To 物料清單_dgv.Rows.Count - 1 '內播
            ' Cost and price are compared as numbers, so 10 and 10.00 count as equal; all other
            ' fields are compared as text.
            If 物料清單_dgv.Rows(ES1).Cells("頁碼").Value.ToString <> 物料清單1_dgv.Rows(ES1).Cells("頁碼").Value.ToString Or _
           物料清單_dgv.Rows(ES1).Cells("品名").Value.ToString <> 物料清單1_dgv.Rows(ES1).Cells("品名").Value.ToString Or _
           CDbl(物料清單_dgv.Rows(ES1).Cells("成本").Value.ToString) <> CDbl(物料清單1_dgv.Rows(ES1).Cells("成本").Value.ToString) Or _
           CDbl(物料清單_dgv.Rows(ES1).Cells("售價").Value.ToString) <> CDbl(物料清單1_dgv.Rows(ES1).Cells("售價").Value.ToString) Or _
           物料清單_dgv.Rows(ES1).Cells("件數").Value.ToString <> 物料清單1_dgv.Rows(ES1).Cells("件數").Value.ToString Or _
           物料清單_dgv.Rows(ES1).Cells("尺寸").Value.ToString <> 物料清單1_dgv.Rows(ES1).Cells("尺寸").Value.ToString Or _
           物料清單_dgv.Rows(ES1).Cells("材質").Value.ToString <> 物料清單1_dgv.Rows(ES1).Cells("材質").Value.ToString Or _
           物料清單_dgv.Rows(ES1).Cells("圖片編碼").Value.ToString <> 物料清單1_dgv.Rows(ES1).Cells("圖片編碼").Value.ToString Or _
           物料清單_dgv.Rows(ES1).Cells("備註").Value.ToString <> 物料清單1_dgv.Rows(ES1).Cells("備註").Value.ToString Or _
           物料清單_dgv.Rows(ES1).Cells("停用").Value.ToString <> 物料清單1_dgv.Rows(ES1).Cells("停用").Value.ToString Or _
           物料清單_dgv.Rows(ES1).Cells("料號").Value.ToString <> 物料清單1_dgv.Rows(ES1).Cells("料號").Value.ToString Or _
           物料清單_dgv.Rows(ES1).Cells("最低庫存量").Value.ToString <> 物料清單1_dgv.Rows(ES1).Cells("最低庫存量").Value.ToString Then

                資料數 = 物料清單_dgv.Rows.Count
                ' 資料數 is set to the full row count before each progress step, and only changed
                ' rows advance it.
                MyModule1.進度條()
                PA1 = 物料清單_dgv.Rows(ES1).Cells("頁碼").Value.ToString
                PA2 = 物料清單_dgv.Rows(ES1).Cells("品名").Value.ToString
                NU1 = 物料清單_dgv.Rows(ES1).Cells("成本").Value
                NU2 = 物料清單_dgv.Rows(ES1).Cells("售價").Value
                NU3 = 物料清單_dgv.Rows(ES1).Cells("件數").Value
                PA3 = 物料清單_dgv.Rows(ES1).Cells("尺寸").Value.ToString
                PA4 = 物料清單_dgv.Rows(ES1).Cells("材質").Value.ToString
                PA5 = 物料清單_dgv.Rows(ES1).Cells("圖片編碼").Value.ToString
                PA6 = 物料清單_dgv.Rows(ES1).Cells("備註").Value.ToString
                布林1 = 物料清單_dgv.Rows(ES1).Cells("停用").Value
                PA7 = 物料清單_dgv.Rows(ES1).Cells("料號").Value.ToString
                NU4 = 物料清單_dgv.Rows(ES1).Cells("最低庫存量").Value
                Call SQL_物料資料庫修改()
                conn.Close() 'SQL關閉
            End If
        Next
        ' The progress bar and 最終數 are reset once all rows are checked.
        My.Forms.ZENLATO.ToolStripProgressBar1.Value = 0
        最終數 = 0
    End Sub

    ''' <summary>
    ''' Saves bulk edits, then locks the columns again through 格式1.
    ''' </summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles 批量存檔_bt.Click
        存檔1()
        MsgBox("修改完成")
        Call 格式1()
    End Sub
End Class
End Namespace

' Runs a Windows Forms screen that lists cheques from a database query in a grid, totals the
' issued and received amounts, and moves cheques between the states 收票, 託收, 開票, 已付, 退票 and 撤票.
' Events on buttons and combos call small loaders, which call routines in SQL_財務系統管理 and
' SQL_跨介面共用. These routines take their input from shared variables (PA1–PA15, NU1, NU2, DTP,
' DTP1–DTP3) set just before the call, and hand rows back through dr or da; conn is closed after
' nearly every call. Set_票務清單 is the single refresh point and runs after the month moves, most
' filter changes and every state action. The detail controls hold the last clicked row, whose 狀態
' decides each action; in batch mode the action applies to every row whose 選擇 cell is checked.
Namespace ZENLATO
Partial Public Class 票務控制表
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the grid from scratch and reapplies its layout by column position, so the query's
    ''' column order must match these indexes. The refresh also unchecks every 選擇 cell, so any batch
    ''' selection is lost after each reload.
    ''' </summary>
    Private Sub Set_票務清單()
        票務清單_dgv.DataSource = Nothing
        ' Emptying ds keeps Fill from adding to old rows. Turning off the new-row placeholder
        ' below keeps Rows.Count equal to the fetched rows, and both the count box and the totals
        ' loop depend on that.
        ds.Clear()
        票務清單_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        票務清單_dgv.ColumnHeadersHeight = 40
        票務清單_dgv.AllowUserToAddRows = False
        票務清單_dgv.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        票務清單_dgv.MultiSelect = True
        票務清單_dgv.RowTemplate.Height = 35
        ' da.Fill(ds) relies on this call having prepared da. The layout that follows needs at
        ' least 26 columns, including columns named 開票, 收票 and 選擇.
        SQL_財務系統管理.SQL_票務控制表清單()
        da.Fill(ds)
        票務清單_dgv.DataSource = ds.Tables(0)
        ' The data now lives in ds, so the shared connection is closed at once and is free for the
        ' next routine.
        conn.Close()
        票務清單_dgv.Columns(0).Visible = False
        票務清單_dgv.Columns(1).Visible = False
        票務清單_dgv.Columns(2).FillWeight = 80
        票務清單_dgv.Columns(3).Visible = False
        票務清單_dgv.Columns(4).FillWeight = 130
        票務清單_dgv.Columns(5).FillWeight = 60
        票務清單_dgv.Columns(6).FillWeight = 60
        票務清單_dgv.Columns(7).Visible = False
        票務清單_dgv.Columns(8).Visible = False
        票務清單_dgv.Columns(9).Visible = False
        票務清單_dgv.Columns(10).FillWeight = 100
        票務清單_dgv.Columns(11).FillWeight = 50
        票務清單_dgv.Columns(12).FillWeight = 85
        票務清單_dgv.Columns(13).FillWeight = 85
        票務清單_dgv.Columns(14).FillWeight = 85
        票務清單_dgv.Columns(15).FillWeight = 85
        票務清單_dgv.Columns(16).FillWeight = 130
        票務清單_dgv.Columns(17).Visible = False
        票務清單_dgv.Columns(18).FillWeight = 130
        票務清單_dgv.Columns(19).FillWeight = 80
        票務清單_dgv.Columns(20).FillWeight = 80
        票務清單_dgv.Columns(21).FillWeight = 120
        票務清單_dgv.Columns(22).Visible = False
        票務清單_dgv.Columns(23).Visible = False
        票務清單_dgv.Columns(24).Visible = False
        票務清單_dgv.Columns(25).FillWeight = 60
        票務清單_dgv.Columns(5).DefaultCellStyle.Format = "#,##0"
        票務清單_dgv.Columns(6).DefaultCellStyle.Format = "#,##0"
        票務清單_dgv.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        票務清單_dgv.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        票務清單_dgv.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        票務清單_dgv.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        票務清單_dgv.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        票務清單_dgv.Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        票務清單_dgv.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        票務清單_dgv.Columns(5).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        票務清單_dgv.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        票務清單_dgv.Columns(6).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        資料筆數_tb.Text = 票務清單_dgv.Rows.Count

        單據總和_tb.Text = "0"
        開票總和_tb.Text = "0"
        收票總和_tb.Text = "0"
        ' Totals build up in the text boxes through Val, so the boxes must stay unformatted until
        ' the loop ends, because Val stops at the first comma (Val("1,500") is 1). Example: 收票
        ' values of 100000 and 30000 with 開票 50000 give 收票總和 130000 and 開票總和 50000.
        For i = 0 To 票務清單_dgv.Rows.Count - 1
            開票總和_tb.Text = Val(開票總和_tb.Text) + 票務清單_dgv.Rows(i).Cells("開票").Value
            收票總和_tb.Text = Val(收票總和_tb.Text) + 票務清單_dgv.Rows(i).Cells("收票").Value
            票務清單_dgv.Rows(i).Cells("選擇").Value = False
        Next

        單據總和_tb.Text = Val(收票總和_tb.Text) - Val(開票總和_tb.Text)
        ' The net is 收票總和 minus 開票總和. In the example above it is 80000, shown in blue as 80,000.
        ' Zero or a negative net turns red: 開票 200000 against 收票 150000 shows -50,000.
        If Val(單據總和_tb.Text) > 0 Then
            單據總和_tb.ForeColor = Color.Blue
        Else
            單據總和_tb.ForeColor = Color.Red
        End If
        單據總和_tb.Text = Format(Val(單據總和_tb.Text), "#,##0")
        開票總和_tb.Text = Format(Val(開票總和_tb.Text), "#,##0")
        收票總和_tb.Text = Format(Val(收票總和_tb.Text), "#,##0")
    End Sub
    ''' <summary>
    ''' Fills the 區分 filter from the 開票會科 column of the rows left in dr; clearing the items first
    ''' avoids duplicates on reload.
    ''' </summary>
    Private Sub ComboBox1下拉表單資料載入()
        SQL_財務系統管理.SQL_票務控制表會科區分()
        區分_cb.Items.Clear()
        While dr.Read
            區分_cb.Items.Add(dr.Item("開票會科"))
        End While
        conn.Close()
    End Sub
    ''' <summary>
    ''' Same pattern for the state filter, using the 狀態 column; it runs again after each state
    ''' action.
    ''' </summary>
    Private Sub ComboBox2下拉表單資料載入()
        SQL_財務系統管理.SQL_票務控制表票況區分()
        票況_cb.Items.Clear()
        While dr.Read
            票況_cb.Items.Add(dr.Item("狀態"))
        End While
        conn.Close()
    End Sub
    ''' <summary>
    ''' Same pattern for 兌現科目_cb; the 清除 button runs it again to reset that filter's choices.
    ''' </summary>
    Private Sub ComboBox3下拉表單資料載入()
        SQL_財務系統管理.SQL_票務控制表兌現科目()
        兌現科目_cb.Items.Clear()
        While dr.Read
            兌現科目_cb.Items.Add(dr.Item("兌現會科"))
        End While
        conn.Close()
    End Sub
    ''' <summary>
    ''' Fills the account-name and account-number combos in the same row order, so index i in one
    ''' always matches index i in the other. The sync handlers and PA6 in 轉現新增 depend on that
    ''' pairing. This variant uses the received-cheque list.
    ''' </summary>
    Private Sub ComboBox8下拉表單資料載入_收票()
        SQL_財務系統管理.SQL_支票收支單_兌現科目_下拉清單三()
        轉換科目_cb.Items.Clear()
        轉換科目編號_cb.Items.Clear()
        While dr.Read
            轉換科目_cb.Items.Add(dr.Item("會計科目"))
            轉換科目編號_cb.Items.Add(dr.Item("編號"))
        End While
        conn.Close()
    End Sub
    ''' <summary>
    ''' Issued-cheque counterpart, which takes the pair from the SQL_跨介面共用 list instead.
    ''' </summary>
    Private Sub ComboBox8下拉表單資料載入_開票()
        SQL_跨介面共用.SQL_支票收支單申請_兌現科目_下拉清單二()
        轉換科目_cb.Items.Clear()
        轉換科目編號_cb.Items.Clear()
        While dr.Read
            轉換科目_cb.Items.Add(dr.Item("會計科目"))
            轉換科目編號_cb.Items.Add(dr.Item("編號"))
        End While
        conn.Close()
    End Sub
    ''' <summary>
    ''' Snaps the date range to whole periods. In accounting mode, start and end both in month M
    ''' become M−1/26 to M/25. In calendar mode, start moves forward a month and then to the 1st,
    ''' and end becomes the last day of its month. Neither branch gives the same result when run
    ''' twice, so callers either reset the dates from 中間日期_dtp first or call it only on a real mode
    ''' switch.
    ''' </summary>
    Private Sub 日期格式()
        If 會計月_ch.Checked = True Then
            ' Left(..., 8) keeps the "yyyy/MM/" prefix; appending a two-digit day gives a date
            ' string that is converted back into the picker implicitly.
            DTP = Strings.Left(Format(開始日期_dtp.Value, "yyyy/MM/dd"), 8) + "01"
            開始日期_dtp.Value = DTP
            開始日期_dtp.Value = 開始日期_dtp.Value.AddMonths(-1)
            DTP = Strings.Left(Format(開始日期_dtp.Value, "yyyy/MM/dd"), 8) + "26"
            開始日期_dtp.Value = DTP
            DTP = Strings.Left(Format(結束日期_dtp.Value, "yyyy/MM/dd"), 8) + "25"
            結束日期_dtp.Value = DTP
        Else
            開始日期_dtp.Value = 開始日期_dtp.Value.AddMonths(1)
            ' The forward month cancels the one-month step back that the month buttons apply to
            ' the start. It also turns an accounting start on the 26th of M−1 back into month M.
            DTP = Strings.Left(Format(開始日期_dtp.Value, "yyyy/MM/dd"), 8) + "01"
            開始日期_dtp.Value = DTP
            ' The date goes to the 1st before the month is added, so adding a month and
            ' subtracting a day always lands on the month's last day: the 1st of a 30-day month
            ' gives the 30th.
            DTP = Strings.Left(Format(結束日期_dtp.Value, "yyyy/MM/dd"), 8) + "01"
            結束日期_dtp.Value = DTP
            結束日期_dtp.Value = 結束日期_dtp.Value.AddMonths(1)
            結束日期_dtp.Value = 結束日期_dtp.Value.AddDays(-1)
        End If
    End Sub
    ''' <summary>
    ''' Docks the screen as a maximized MDI child of the ZENLATO form. The two date boxes stay
    ''' hidden because they only carry the clicked row's dates into 轉現新增.
    ''' </summary>
    Private Sub 票務控制表_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = My.Forms.ZENLATO
        Me.WindowState = FormWindowState.Maximized
        Me.AutoScroll = True
        作帳日期_tb.Visible = False
        出納日期_tb.Visible = False
    End Sub
    ''' <summary>
    ''' Loading waits for the timer, so the form is on screen before the queries run.
    ''' </summary>
    Private Sub 介面開啟_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        計算分流.Enabled = True
    End Sub
    ''' <summary>
    ''' One-shot start-up: fills the filters, fixes the date range, loads the list and then turns
    ''' the timer off. Setting SelectedIndex on 日期選項_cb and 票況_cb raises their change handlers,
    ''' which also refresh the list, so the grid may load more than once here.
    ''' </summary>
    Private Sub 計算分流_Tick(sender As Object, e As EventArgs) Handles 計算分流.Tick
        日期選項_cb.SelectedIndex = 0
        Call ComboBox1下拉表單資料載入()
        If 區分_cb.Items.Count <> 0 Then 區分_cb.SelectedIndex = 0
        Call ComboBox2下拉表單資料載入()
        If 票況_cb.Items.Count <> 0 Then 票況_cb.SelectedIndex = 0
        Call ComboBox3下拉表單資料載入()
        中間日期_dtp.Visible = False

        ' 日期格式 must run before the first load so that the query sees a whole-period range.
        ' 中間日期_dtp, hidden above, is the anchor date that the month buttons move.
        Call 日期格式()
        Call Set_票務清單()
        計算分流.Enabled = False
    End Sub
    Private Sub 介面關閉_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        Call 全域變數.MyModule1.虛擬桌面開啟()
    End Sub
    ''' <summary>
    ''' Shows the clicked row in the detail controls, flips its 選擇 mark and looks up the customer or
    ''' supplier name; clicks on the header row (index -1) are ignored.
    ''' </summary>
    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 票務清單_dgv.CellClick
        If e.RowIndex = -1 Then
            Exit Sub
        End If
        ' The conversion-account lists are reloaded before 轉換科目_cb.Text is set further down, so
        ' the row's 兌現會科 lands in the list that matches the chosen 區分. Any other 區分 leaves both
        ' lists empty.
        If 區分_cb.Text = "應付票據" Then
            Call ComboBox8下拉表單資料載入_開票()
        ElseIf 區分_cb.Text = "應收票據" Then
            Call ComboBox8下拉表單資料載入_收票()
        Else
            轉換科目_cb.Items.Clear()
            轉換科目編號_cb.Items.Clear()
        End If

        ' Any click on a row flips its mark, so looking at a row also changes which rows a batch
        ' action will touch.
        If 票務清單_dgv.Rows(e.RowIndex).Cells("選擇").Value = True Then
            票務清單_dgv.Rows(e.RowIndex).Cells("選擇").Value = False
        Else
            票務清單_dgv.Rows(e.RowIndex).Cells("選擇").Value = True
        End If

        收支單號_tb.Text = 票務清單_dgv.Item("流水號", e.RowIndex).Value.ToString
        收票金額_nud.Value = 票務清單_dgv.Item("收票", e.RowIndex).Value.ToString
        開票金額_nud.Value = 票務清單_dgv.Item("開票", e.RowIndex).Value.ToString
        發票人帳號_tb.Text = 票務清單_dgv.Item("發票人帳號", e.RowIndex).Value.ToString
        用途_tb.Text = 票務清單_dgv.Item("用途", e.RowIndex).Value.ToString
        項次_tb.Text = 票務清單_dgv.Item("項次", e.RowIndex).Value.ToString
        會計科目_tb.Text = 票務清單_dgv.Item("會計科目", e.RowIndex).Value.ToString
        付款銀行_cb.Text = 票務清單_dgv.Item("付款銀行", e.RowIndex).Value.ToString
        客供編號_tb.Text = 票務清單_dgv.Item("倉儲單號", e.RowIndex).Value.ToString
        支票號碼_tb.Text = 票務清單_dgv.Item("支票號碼", e.RowIndex).Value.ToString
        開票人_tb.Text = 票務清單_dgv.Item("開票人", e.RowIndex).Value.ToString
        備註_tb.Text = 票務清單_dgv.Item("備註", e.RowIndex).Value.ToString
        轉換科目_cb.Text = 票務清單_dgv.Item("兌現會科", e.RowIndex).Value.ToString
        狀態_tb.Text = 票務清單_dgv.Item("狀態", e.RowIndex).Value.ToString

        作帳日期_tb.Text = 票務清單_dgv.Item("作帳日期", e.RowIndex).Value.ToString
        出納日期_tb.Text = 票務清單_dgv.Item("出納日期", e.RowIndex).Value.ToString


        ' A blank date cell leaves the picker at its previous value, so the detail view can show a
        ' date carried over from an earlier row.
        If 票務清單_dgv.Item("到期日", e.RowIndex).Value.ToString = "" Then

        Else
            到期日_dtp.Value = CDate(票務清單_dgv.Item("到期日", e.RowIndex).Value.ToString)
        End If
        If 票務清單_dgv.Item("預定兌現日", e.RowIndex).Value.ToString = "" Then

        Else
            預訂兌現日_dtp.Value = CDate(票務清單_dgv.Item("預定兌現日", e.RowIndex).Value.ToString)
        End If

        If 票務清單_dgv.Item("開收票日", e.RowIndex).Value.ToString = "" Then

        Else
            開收票日_dtp.Value = CDate(票務清單_dgv.Item("開收票日", e.RowIndex).Value.ToString)
        End If
        If 票務清單_dgv.Item("託收已付日", e.RowIndex).Value.ToString = "" Then

        Else
            託收已付日_dtp.Value = CDate(票務清單_dgv.Item("託收已付日", e.RowIndex).Value.ToString)
        End If
        ' Runs last because it reads 客供編號_tb, which was just filled from the 倉儲單號 column.
        Call 客戶供應商資料()
    End Sub
    ''' <summary>
    ''' Finds the display name for the code in 客供編號_tb, passed through PA. The branch follows the 票況
    ''' filter, not the row's own state. For 開票 it reads 供應商; otherwise a 客戶編號 of CI00000000 leads
    ''' to a second lookup for 客戶名稱, and any other number uses the 客戶 column. When nothing matches,
    ''' the name box is blanked.
    ''' </summary>
    Private Sub 客戶供應商資料()
        PA = 客供編號_tb.Text
        Call SQL_跨介面共用.SQL_支票收支單客戶供應商查詢()
        If dr.Read Then
            If 票況_cb.Text = "開票" Then
                客供名稱_tb.Text = dr.Item("供應商")
                conn.Close()
            Else
                客供名稱_tb.Text = dr.Item("客戶編號")
                If 客供名稱_tb.Text = "CI00000000" Then
                    ' Both lookups share conn and dr, so the first reader is closed before the
                    ' second query runs.
                    conn.Close()
                    Call SQL_跨介面共用.SQL_支票收支單申請_客戶資料_零售()
                    If dr.Read Then
                        客供名稱_tb.Text = dr.Item("客戶名稱")
                        conn.Close()
                    End If
                Else
                    客供名稱_tb.Text = dr.Item("客戶")
                    conn.Close()
                End If
            End If
        Else
            客供名稱_tb.Text = ""
            conn.Close()
        End If
    End Sub

    ''' <summary>
    ''' Steps the range back one month from 中間日期_dtp. In accounting mode, start and end both take
    ''' the new anchor, and 日期格式 stretches them to the 26th–25th period. In calendar mode, start is
    ''' set a month before the anchor because 日期格式 adds that month back: an anchor in month M gives
    ''' a start of M−1, then the 1st of M, with the end on M's last day.
    ''' </summary>
    Private Sub 上個月_Click(sender As Object, e As EventArgs) Handles 上個月_bt.Click
        If 會計月_ch.Checked = True Then
            中間日期_dtp.Value = 中間日期_dtp.Value.AddMonths(-1)
            開始日期_dtp.Value = 中間日期_dtp.Value
            結束日期_dtp.Value = 中間日期_dtp.Value
        Else
            中間日期_dtp.Value = 中間日期_dtp.Value.AddMonths(-1)
            開始日期_dtp.Value = 中間日期_dtp.Value.AddMonths(-1)
            結束日期_dtp.Value = 中間日期_dtp.Value
        End If
        Call 日期格式()
        Call Set_票務清單()
    End Sub

    ''' <summary>
    ''' Forward counterpart of 上個月_Click, using the same anchor arithmetic.
    ''' </summary>
    Private Sub 下個月_Click(sender As Object, e As EventArgs) Handles 下個月_bt.Click
        If 會計月_ch.Checked = True Then
            中間日期_dtp.Value = 中間日期_dtp.Value.AddMonths(1)
            開始日期_dtp.Value = 中間日期_dtp.Value
            結束日期_dtp.Value = 中間日期_dtp.Value
        Else
            中間日期_dtp.Value = 中間日期_dtp.Value.AddMonths(1)
            開始日期_dtp.Value = 中間日期_dtp.Value.AddMonths(-1)
            結束日期_dtp.Value = 中間日期_dtp.Value
        End If
        Call 日期格式()
        Call Set_票務清單()
    End Sub

    ''' <summary>
    ''' Handles Click rather than CheckedChanged and makes the two checkboxes act as a radio pair.
    ''' 日期格式 runs only on a real switch because running it again moves the range: an accounting
    ''' start on the 26th of M−1 would shift to the 26th of M−2.
    ''' </summary>
    Private Sub 會計月_CheckedChanged(sender As Object, e As EventArgs) Handles 會計月_ch.Click
        Dim 已是會計月 As Boolean = Not 一般月_ch.Checked
        會計月_ch.Checked = True
        一般月_ch.Checked = False
        If Not 已是會計月 Then Call 日期格式()
        Call Set_票務清單()
    End Sub

    ''' <summary>
    ''' Mirror of the accounting-month handler; running the calendar branch again would push the
    ''' start a further month forward.
    ''' </summary>
    Private Sub 一般月_CheckedChanged(sender As Object, e As EventArgs) Handles 一般月_ch.Click
        Dim 已是一般月 As Boolean = Not 會計月_ch.Checked
        會計月_ch.Checked = False
        一般月_ch.Checked = True
        If Not 已是一般月 Then Call 日期格式()
        Call Set_票務清單()
    End Sub

    ''' <summary>
    ''' Turns on only the actions allowed for the chosen state. 開票 enables 已付, 收票 enables 託收, and
    ''' these two plus 託收 and 已付 enable 退票_撤票. Each branch loads the matching conversion-account
    ''' list and refreshes the grid; any other state turns all three off and empties the lists.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 票況_cb.SelectedIndexChanged
        If 票況_cb.Text = "開票" Then
            已付_bt.Enabled = True
            託收_bt.Enabled = False
            退票_撤票_bt.Enabled = True
            Call ComboBox8下拉表單資料載入_開票()
            Call Set_票務清單()
        ElseIf 票況_cb.Text = "收票" Then
            已付_bt.Enabled = False
            託收_bt.Enabled = True
            退票_撤票_bt.Enabled = True
            Call ComboBox8下拉表單資料載入_收票()
            Call Set_票務清單()
        ElseIf 票況_cb.Text = "託收" Or 票況_cb.Text = "已付" Then
            已付_bt.Enabled = False
            託收_bt.Enabled = False
            退票_撤票_bt.Enabled = True
            Call ComboBox8下拉表單資料載入_收票()
            Call Set_票務清單()
        Else
            已付_bt.Enabled = False
            託收_bt.Enabled = False
            退票_撤票_bt.Enabled = False
            轉換科目_cb.Items.Clear()
            轉換科目編號_cb.Items.Clear()
            Call Set_票務清單()
        End If
    End Sub

    ''' <summary>
    ''' The date option, the 讀取 button and the 兌現科目 filter each just reload the list.
    ''' </summary>
    Private Sub ComboBox15_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 日期選項_cb.SelectedIndexChanged
        Call Set_票務清單()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles 讀取_bt.Click
        Call Set_票務清單()
    End Sub

    ''' <summary>
    ''' Reloading 兌現科目_cb clears its items, which drops the current choice before the list is
    ''' refreshed.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles 清除_bt.Click
        Call ComboBox3下拉表單資料載入()
        Call Set_票務清單()
    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 兌現科目_cb.SelectedIndexChanged
        Call Set_票務清單()
    End Sub


    ''' <summary>
    ''' Keeps the name and number combos on the same index. The two handlers set each other, and the
    ''' echo ends once both indexes match, because an unchanged SelectedIndex raises no event.
    ''' </summary>
    Private Sub ComboBox8_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 轉換科目_cb.SelectedIndexChanged
        轉換科目編號_cb.SelectedIndex = 轉換科目_cb.SelectedIndex
    End Sub

    Private Sub ComboBox10_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 轉換科目編號_cb.SelectedIndexChanged
        轉換科目_cb.SelectedIndex = 轉換科目編號_cb.SelectedIndex
    End Sub
    ''' <summary>
    ''' Copies the detail view of the last clicked row into the shared parameters and inserts its
    ''' conversion record, with dates sent as yyyy/MM/dd. PA6 comes from 轉換科目編號_cb, so it is right
    ''' only while the paired combos agree.
    ''' </summary>
    Private Sub 轉現新增()

        PA6 = 轉換科目編號_cb.Text
        PA7 = 用途_tb.Text
        PA8 = 備註_tb.Text
        PA9 = 作帳日期_tb.Text
        PA10 = 出納日期_tb.Text
        NU1 = CDbl(開票金額_nud.Value)
        NU2 = CDbl(收票金額_nud.Value)
        PA11 = 客供編號_tb.Text
        PA12 = 支票號碼_tb.Text

        DTP1 = Format(到期日_dtp.Value, "yyyy/MM/dd")
        DTP2 = Format(預訂兌現日_dtp.Value, "yyyy/MM/dd")
        DTP3 = Format(開收票日_dtp.Value, "yyyy/MM/dd")

        PA13 = 付款銀行_cb.Text
        PA14 = 開票人_tb.Text
        PA15 = 發票人帳號_tb.Text

        Call SQL_財務系統管理.SQL_營運成本明細表_轉現新增()
        conn.Close()
    End Sub

    ''' <summary>
    ''' Moves received cheques to 託收. A conversion account must be chosen and the clicked row's 狀態
    ''' must be 收票; any other state clears PA1 and PA2 and exits without a message. In single mode
    ''' the clicked row's state is updated, then 轉現新增 inserts its conversion record.
    ''' </summary>
    Private Sub 託收_Click(sender As Object, e As EventArgs) Handles 託收_bt.Click
        Dim XX As Integer
        If 轉換科目編號_cb.Text = "" Then
            MsgBox("沒有選擇轉換科目。")
        Else
            PA1 = 收支單號_tb.Text
            PA2 = 項次_tb.Text
            ' PA3 is the new state, sent with PA4 "1", PA5 "0" and the 託收 date in DTP. In batch
            ' mode these are set once from the clicked row and reused for every checked row.
            If 狀態_tb.Text = "收票" Then
                PA3 = "託收"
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
                ' Batch mode tests only the clicked row's state, not each checked row's. It copies
                ' the insert fields straight from the grid cells, dates included as their plain
                ' text, not from the detail controls.
                For XX = 0 To 票務清單_dgv.Rows.Count - 1
                    If 票務清單_dgv.Rows(XX).Cells("選擇").Value = True Then
                        ' In batch mode each selected row is updated under its own receipt number
                        ' and item.
                        PA1 = 票務清單_dgv("流水號", XX).Value.ToString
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
            ' The refresh unchecks every row; the state list is reloaded and 狀態_tb shows the new
            ' state, so the detail view matches.
            Set_票務清單()
            ComboBox2下拉表單資料載入()
            狀態_tb.Text = PA3
        End If
    End Sub
    ''' <summary>
    ''' Mirror of 託收_Click for issued cheques: only a clicked row in 開票 can move to 已付, through the
    ''' same single and batch paths.
    ''' </summary>
    Private Sub 已付_Click(sender As Object, e As EventArgs) Handles 已付_bt.Click
        Dim XX As Integer
        If 轉換科目編號_cb.Text = "" Then
            MsgBox("沒有選擇轉換科目。")
        Else
            PA1 = 收支單號_tb.Text
            PA2 = 項次_tb.Text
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
                        PA1 = 票務清單_dgv("流水號", XX).Value.ToString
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

    ''' <summary>
    ''' Reverses a cheque based on the clicked row's state: 收票 becomes 退票 and 開票 becomes 撤票, while
    ''' 託收 and 已付 step back to 收票 and 開票. Rows already at 退票 or 撤票 are left alone. The status update
    ''' sends PA4 and PA5 as "0" with an empty DTP.
    ''' </summary>
    Private Sub 退票_撤票_Click(sender As Object, e As EventArgs) Handles 退票_撤票_bt.Click
        Dim XX As Integer
        If 狀態_tb.Text = "" Then
            MsgBox("做撤退票之前需要先選擇狀態。")
        Else


            If 狀態_tb.Text = "退票" Or 狀態_tb.Text = "撤票" Then

            Else
                PA1 = 收支單號_tb.Text
                PA2 = 項次_tb.Text
                If 狀態_tb.Text = "收票" Then
                    PA3 = "退票"
                ElseIf 狀態_tb.Text = "開票" Then
                    PA3 = "撤票"
                ElseIf 狀態_tb.Text = "託收" Then
                    PA3 = "收票"
                ElseIf 狀態_tb.Text = "已付" Then
                    PA3 = "開票"
                End If
                If 批量操作_ch.Checked = False Then
                    ' Only 託收 and 已付 inserted a conversion record, so only those states delete
                    ' one, keyed by PA1 and PA2.
                    If 狀態_tb.Text = "託收" Or 狀態_tb.Text = "已付" Then
                        SQL_財務系統管理.SQL_營運成本明細表_轉現刪除()
                        conn.Close()
                    End If
                    PA4 = "0"
                    PA5 = "0"
                    DTP = ""
                    SQL_財務系統管理.SQL_營運成本明細表_狀態更改()
                    conn.Close()
                Else
                    ' The target state is fixed from the clicked row and applied to every checked
                    ' row.
                    For XX = 0 To 票務清單_dgv.Rows.Count - 1
                        If 票務清單_dgv.Rows(XX).Cells("選擇").Value = True Then
                            PA1 = 票務清單_dgv("流水號", XX).Value.ToString
                            PA2 = 票務清單_dgv("項次", XX).Value.ToString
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

    ''' <summary>
    ''' Undoes 退票 or 撤票, restoring 收票 or 開票; no conversion record is written or deleted here. Any
    ''' other state clears PA1 and PA2 and exits.
    ''' </summary>
    Private Sub 退票_撤票取消_Click(sender As Object, e As EventArgs) Handles 退票_撤票取消_bt.Click
        Dim XX As Integer
        PA1 = 收支單號_tb.Text
        PA2 = 項次_tb.Text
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
                    PA1 = 票務清單_dgv("流水號", XX).Value.ToString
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
    ''' Resets the state filter: turns off the three actions, empties the conversion lists and
    ''' reloads the state choices with none selected, then refreshes the grid.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles 不計票況_bt.Click
        已付_bt.Enabled = False
        託收_bt.Enabled = False
        退票_撤票_bt.Enabled = False
        轉換科目_cb.Items.Clear()
        轉換科目編號_cb.Items.Clear()
        SQL_財務系統管理.SQL_票務控制表票況區分()
        票況_cb.Items.Clear()
        While dr.Read
            票況_cb.Items.Add(dr("狀態"))
        End While
        conn.Close()
        Set_票務清單()
    End Sub

    ''' <summary>
    ''' Checks every row for the next batch action; the next list reload unchecks them again.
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
    Private Sub 列印成EXCEL_bt_MouseEnter(sender As Object, e As EventArgs) Handles 列印成EXCEL_bt.MouseEnter
        ToolTip1.SetToolTip(列印成EXCEL_bt, "列印成EXCEL")
    End Sub
End Class
End Namespace

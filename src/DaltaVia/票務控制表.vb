' Shows a list of issued and received cheques for a chosen period, with totals, and copies a
' clicked row into edit fields. Each loader calls an SQL_ routine, then reads the shared adapter
' da or reader dr, then closes the shared connection conn. Query inputs travel through shared
' variables such as PA and DTP, which must be set before the SQL_ call. Date pickers, the
' accounting-month and calendar-month boxes, and the combo boxes each trigger Set_票務清單 again. 日期格式
' turns the pickers into a period: day 26 to day 25 in accounting mode, first to last day of the
' month otherwise.
Namespace DaltaVia
Partial Public Class 票務控制表
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clearing DataSource before ds.Clear detaches the grid from the old table. The column
    ''' settings that follow go by position, so the query must return at least 26 columns in this
    ''' order.
    ''' </summary>
    Private Sub Set_票務清單()
        票務清單_dgv.DataSource = Nothing
        ds.Clear()
        票務清單_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        票務清單_dgv.ColumnHeadersHeight = 40
        票務清單_dgv.AllowUserToAddRows = False
        票務清單_dgv.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        票務清單_dgv.MultiSelect = True
        票務清單_dgv.RowTemplate.Height = 35

        ' da is filled right after this call, so the call must leave da ready to fill ds; conn is
        ' closed only once the fill has bound the grid.
        SQL_票務控制表清單()
        da.Fill(ds)
        票務清單_dgv.DataSource = ds.Tables(0)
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
        ' The running totals are read back with Val while still unformatted. Thousands separators
        ' are added only after the loop because Val stops at a comma: "1,234" would read as 1.
        ' Because AllowUserToAddRows is False, Rows.Count holds no blank new row, so the count and
        ' the loop cover data rows only.
        For i = 0 To 票務清單_dgv.Rows.Count - 1
            開票總和_tb.Text = Val(開票總和_tb.Text) + 票務清單_dgv.Rows(i).Cells("開票").Value
            收票總和_tb.Text = Val(收票總和_tb.Text) + 票務清單_dgv.Rows(i).Cells("收票").Value
            票務清單_dgv.Rows(i).Cells("選擇").Value = False
        Next

        單據總和_tb.Text = Val(收票總和_tb.Text) - Val(開票總和_tb.Text)
        ' The net is receipts minus issues. A net of exactly 0 also shows in red.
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
    ''' All five list loaders follow the same pattern: query, read dr until it runs out, then close
    ''' conn. Only the pattern differs by field name.
    ''' </summary>
    Private Sub ComboBox1下拉表單資料載入()
        SQL_票務控制表會科區分()
        區分_cb.Items.Clear()
        While dr.Read
            區分_cb.Items.Add(dr.Item("開票會科"))
        End While
        conn.Close()
    End Sub
    Private Sub ComboBox2下拉表單資料載入()
        SQL_票務控制表票況區分()
        票況_cb.Items.Clear()
        While dr.Read
            票況_cb.Items.Add(dr.Item("狀態"))
        End While
        conn.Close()
    End Sub

    Private Sub ComboBox3下拉表單資料載入()
        SQL_票務控制表兌現科目()
        兌現科目_cb.Items.Clear()
        While dr.Read
            兌現科目_cb.Items.Add(dr.Item("兌現會科"))
        End While
        conn.Close()
    End Sub

    ''' <summary>
    ''' The subject list and the code list are filled in one pass, so item i in each list belongs to
    ''' the same row. The two SelectedIndexChanged handlers below depend on that pairing.
    ''' </summary>
    Private Sub ComboBox8下拉表單資料載入_收票()
        SQL_支票收支單_兌現科目_下拉清單三()
        轉換科目_cb.Items.Clear()
        轉換科目編號_cb.Items.Clear()
        While dr.Read
            轉換科目_cb.Items.Add(dr.Item("會計科目"))
            轉換科目編號_cb.Items.Add(dr.Item("編號"))
        End While
        conn.Close()
    End Sub

    ''' <summary>
    ''' Same as the receipts loader but uses the issued-cheque query; both write into the same pair
    ''' of combo boxes.
    ''' </summary>
    Private Sub ComboBox8下拉表單資料載入_開票()
        SQL_支票收支單申請_兌現科目_下拉清單二()
        轉換科目_cb.Items.Clear()
        轉換科目編號_cb.Items.Clear()
        While dr.Read
            轉換科目_cb.Items.Add(dr.Item("會計科目"))
            轉換科目編號_cb.Items.Add(dr.Item("編號"))
        End While
        conn.Close()
    End Sub

    ''' <summary>
    ''' In accounting mode, the start goes to day 1 of its month, back one month, then to day 26;
    ''' the end goes to day 25 of its own month. So a start and end in month 3 become day 26 of
    ''' month 2 to day 25 of month 3.
    ''' </summary>
    Private Sub 日期格式()
        If 會計月_ch.Checked = True Then
            ' Left(...,8) keeps "yyyy/MM/" so a two-digit day can be appended; the resulting
            ' string is assigned to the picker's Value by implicit date conversion.
            DTP = Microsoft.VisualBasic.Left(Format(開始日期_dtp.Value, "yyyy/MM/dd"), 8) & "01"
            開始日期_dtp.Value = DTP
            開始日期_dtp.Value = 開始日期_dtp.Value.AddMonths(-1)
            DTP = Microsoft.VisualBasic.Left(Format(開始日期_dtp.Value, "yyyy/MM/dd"), 8) & "26"
            開始日期_dtp.Value = DTP
            DTP = Microsoft.VisualBasic.Left(Format(結束日期_dtp.Value, "yyyy/MM/dd"), 8) & "25"
            結束日期_dtp.Value = DTP
        Else
            開始日期_dtp.Value = 開始日期_dtp.Value.AddMonths(1)
            ' In calendar mode, the start first moves forward a month and then goes to day 1. A
            ' start of day 26 of month 2 becomes day 1 of month 3. This undoes the one-month lead
            ' left by accounting mode.
            DTP = Microsoft.VisualBasic.Left(Format(開始日期_dtp.Value, "yyyy/MM/dd"), 8) & "01"
            開始日期_dtp.Value = DTP
            ' Setting day 1, adding a month and subtracting a day gives the last day of the end's
            ' month: 30, 31, or 28/29 for February.
            DTP = Microsoft.VisualBasic.Left(Format(結束日期_dtp.Value, "yyyy/MM/dd"), 8) & "01"
            結束日期_dtp.Value = DTP
            結束日期_dtp.Value = 結束日期_dtp.Value.AddMonths(1)
            結束日期_dtp.Value = 結束日期_dtp.Value.AddDays(-1)
        End If
    End Sub


    ''' <summary>
    ''' The list is requested several times during Load. Setting 日期選項_cb.SelectedIndex and
    ''' 票況_cb.SelectedIndex fires their change handlers, and each of those calls Set_票務清單 before the
    ''' final call.
    ''' </summary>
    Private Sub 票務控制表_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MDIParent = ZENLATO
        Me.WindowState = FormWindowState.Maximized
        AutoScroll = True
        作帳日期_tb.Visible = False
        出納日期_tb.Visible = False
        日期選項_cb.SelectedIndex = 0
        ComboBox1下拉表單資料載入()
        If 區分_cb.Items.Count <> 0 Then
            區分_cb.SelectedIndex = 0
        End If
        ComboBox2下拉表單資料載入()
        If 票況_cb.Items.Count <> 0 Then
            票況_cb.SelectedIndex = 0
        End If
        ComboBox3下拉表單資料載入()
        中間日期_dtp.Visible = False

        日期格式()
        Set_票務清單()
    End Sub

    ''' <summary>
    ''' RowIndex -1 is the header row, which has no data to copy.
    ''' </summary>
    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 票務清單_dgv.CellClick
        If e.RowIndex = -1 Then Exit Sub
        If 區分_cb.Text = "應付票據" Then ComboBox8下拉表單資料載入_開票()
        If 區分_cb.Text = "應收票據" Then ComboBox8下拉表單資料載入_收票()
        If 區分_cb.Text <> "應收票據" AndAlso 區分_cb.Text <> "應付票據" Then
            轉換科目_cb.Items.Clear()
            轉換科目編號_cb.Items.Clear()
        End If

        ' A click toggles the row's 選擇 check value. Set_票務清單 resets every row to False on each
        ' reload.
        If 票務清單_dgv.Rows(e.RowIndex).Cells("選擇").Value = True Then
            票務清單_dgv.Rows(e.RowIndex).Cells("選擇").Value = False
        Else
            票務清單_dgv.Rows(e.RowIndex).Cells("選擇").Value = True
        End If

        收支單號_tb.Text = 票務清單_dgv("流水號", e.RowIndex).Value.ToString
        收票金額_nud.Text = 票務清單_dgv("收票", e.RowIndex).Value.ToString
        開票金額_nud.Text = 票務清單_dgv("開票", e.RowIndex).Value.ToString
        發票人帳號_tb.Text = 票務清單_dgv("發票人帳號", e.RowIndex).Value.ToString
        用途_tb.Text = 票務清單_dgv("用途", e.RowIndex).Value.ToString
        項次_tb.Text = 票務清單_dgv("項次", e.RowIndex).Value.ToString
        會計科目_tb.Text = 票務清單_dgv("會計科目", e.RowIndex).Value.ToString
        付款銀行_cb.Text = 票務清單_dgv("付款銀行", e.RowIndex).Value.ToString
        客供編號_tb.Text = 票務清單_dgv("倉儲單號", e.RowIndex).Value.ToString
        支票號碼_tb.Text = 票務清單_dgv("支票號碼", e.RowIndex).Value.ToString
        開票人_tb.Text = 票務清單_dgv("開票人", e.RowIndex).Value.ToString
        備註_tb.Text = 票務清單_dgv("備註", e.RowIndex).Value.ToString
        轉換科目_cb.Text = 票務清單_dgv("兌現會科", e.RowIndex).Value.ToString
        狀態_tb.Text = 票務清單_dgv("狀態", e.RowIndex).Value.ToString
        作帳日期_tb.Text = 票務清單_dgv("作帳日期", e.RowIndex).Value.ToString
        出納日期_tb.Text = 票務清單_dgv("出納日期", e.RowIndex).Value.ToString
        ' An empty date cell leaves the picker unchanged. The picker then still shows the
        ' previously clicked row's date, and 轉現新增 will send that date.
        If 票務清單_dgv("到期日", e.RowIndex).Value.ToString = "" Then
        Else
            到期日_dtp.Value = 票務清單_dgv("到期日", e.RowIndex).Value.ToString
        End If
        If 票務清單_dgv("預定兌現日", e.RowIndex).Value.ToString = "" Then
        Else
            預訂兌現日_dtp.Value = 票務清單_dgv("預定兌現日", e.RowIndex).Value.ToString
        End If
        If 票務清單_dgv("開收票日", e.RowIndex).Value.ToString = "" Then
        Else
            開收票日_dtp.Value = 票務清單_dgv("開收票日", e.RowIndex).Value.ToString
        End If
        If 票務清單_dgv("託收已付日", e.RowIndex).Value.ToString = "" Then
        Else
            託收已付日_dtp.Value = 票務清單_dgv("託收已付日", e.RowIndex).Value.ToString
        End If
        客戶供應商資料()
    End Sub

    ''' <summary>
    ''' PA must hold the customer/supplier number before the query. In issued-cheque status the
    ''' supplier name is shown. Otherwise the customer number is read, and for the code CI00000000 a
    ''' second query fetches the name.
    ''' </summary>
    Private Sub 客戶供應商資料()
        PA = 客供編號_tb.Text
        SQL_支票收支單客戶供應商查詢()
        If dr.Read Then
            If 票況_cb.Text = "開票" Then
                客供名稱_tb.Text = dr.Item("供應商")
                conn.Close()
            Else
                客供名稱_tb.Text = dr.Item("客戶編號")
                ' Before this check, the box briefly holds the customer number rather than a name.
                ' conn is closed before the second query so that query can use the shared
                ' connection again.
                If 客供名稱_tb.Text = "CI00000000" Then
                    conn.Close()
                    SQL_支票收支單申請_客戶資料_零售()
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
    ''' In both modes 中間日期_dtp sets the month. Accounting mode gives day 26 of the month before
    ''' through day 25 of that month. Calendar mode sets the start one month earlier because 日期格式
    ''' then moves it forward, so the result is the first to the last day of that month.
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
        日期格式()
        Set_票務清單()
    End Sub

    ''' <summary>
    ''' Mirrors 上個月_Click with the hidden middle date moved forward one month instead.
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
        日期格式()
        Set_票務清單()
    End Sub

    ''' <summary>
    ''' 日期格式 is not idempotent. Running it twice in the same mode shifts the start by a month each
    ''' time. The dates are therefore only reformatted when the mode actually changes, and the list
    ''' is always reloaded.
    ''' </summary>
    Private Sub 會計月_CheckedChanged(sender As Object, e As EventArgs) Handles 會計月_ch.Click
        Dim 已是會計月 As Boolean = Not 一般月_ch.Checked
        會計月_ch.Checked = True
        一般月_ch.Checked = False
        If Not 已是會計月 Then 日期格式()
        Set_票務清單()
    End Sub

    ''' <summary>
    ''' Same guard as 會計月_CheckedChanged: the conversion runs only when switching away from
    ''' accounting mode.
    ''' </summary>
    Private Sub 一般月_CheckedChanged(sender As Object, e As EventArgs) Handles 一般月_ch.Click
        Dim 已是一般月 As Boolean = Not 會計月_ch.Checked
        會計月_ch.Checked = False
        一般月_ch.Checked = True
        If Not 已是一般月 Then 日期格式()
        Set_票務清單()
    End Sub
    ''' <summary>
    ''' Issued status enables 已付 and received status enables 託收. Any other status disables all three
    ''' buttons and empties the conversion lists. 託收 and 已付 statuses load the receipts subject list.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 票況_cb.SelectedIndexChanged
        If 票況_cb.Text = "開票" Then
            '已付
            已付_bt.Enabled = True
            '託收
            託收_bt.Enabled = False
            退票_撤票_bt.Enabled = True
            ComboBox8下拉表單資料載入_開票()
            Set_票務清單()
        ElseIf 票況_cb.Text = "收票" Then
            '已付
            已付_bt.Enabled = False
            '託收
            託收_bt.Enabled = True
            退票_撤票_bt.Enabled = True
            ComboBox8下拉表單資料載入_收票()
            Set_票務清單()
        ElseIf 票況_cb.Text = "託收" Or 票況_cb.Text = "已付" Then
            '已付
            已付_bt.Enabled = False
            '託收
            託收_bt.Enabled = False
            退票_撤票_bt.Enabled = True
            ComboBox8下拉表單資料載入_收票()
            Set_票務清單()
        Else
            '已付
            已付_bt.Enabled = False
            '託收
            託收_bt.Enabled = False
            退票_撤票_bt.Enabled = False
            轉換科目_cb.Items.Clear()
            轉換科目編號_cb.Items.Clear()
            Set_票務清單()
        End If
    End Sub
    Private Sub ComboBox15_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 日期選項_cb.SelectedIndexChanged
        Set_票務清單()
    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles 讀取_bt.Click
        Set_票務清單()
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles 清除_bt.Click
        ComboBox3下拉表單資料載入()
        Set_票務清單()
    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 兌現科目_cb.SelectedIndexChanged
        Set_票務清單()
    End Sub

    ''' <summary>
    ''' This handler and the one below keep the subject and code lists on the same index. Each
    ''' assignment fires the other handler, but the second assignment sets the same index, so no
    ''' further change event follows.
    ''' </summary>
    Private Sub ComboBox8_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 轉換科目_cb.SelectedIndexChanged
        轉換科目編號_cb.SelectedIndex = 轉換科目_cb.SelectedIndex

    End Sub

    Private Sub ComboBox10_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 轉換科目編號_cb.SelectedIndexChanged
        轉換科目_cb.SelectedIndex = 轉換科目編號_cb.SelectedIndex
    End Sub


    '----------------------------------------------------資料庫---------------------------------------------------------


    Private Sub 轉現新增()
        ' Every field is copied into shared variables before the insert routine runs, so the
        ' values sent are whatever the form shows now. That includes dates left over from an
        ' earlier row when the clicked row had empty date cells.
        PA6 = 轉換科目編號_cb.Text         '轉換科目編號
        PA7 = 用途_tb.Text
        PA8 = 備註_tb.Text
        PA9 = 作帳日期_tb.Text
        PA10 = 出納日期_tb.Text
        NU1 = 開票金額_nud.Value
        NU2 = 收票金額_nud.Value
        PA11 = 客供編號_tb.Text
        PA12 = 支票號碼_tb.Text
        ' Dates go out as "yyyy/MM/dd" strings, the same form 日期格式 uses.
        DTP1 = Format(到期日_dtp.Value, "yyyy/MM/dd")
        DTP2 = Format(預訂兌現日_dtp.Value, "yyyy/MM/dd")
        DTP3 = Format(開收票日_dtp.Value, "yyyy/MM/dd")
        PA13 = 付款銀行_cb.Text
        PA14 = 開票人_tb.Text
        PA15 = 發票人帳號_tb.Text
        SQL_營運成本明細表_轉現新增()
        conn.Close()
    End Sub

End Class
End Namespace

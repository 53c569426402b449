' Builds a year-end statement of operating cost income and expense on an MDI child form. After the
' form is shown, a one-shot timer fills the account-subject drop-downs, applies stored defaults
' from a hidden grid, loads the year list and selects the current year. Choosing a year or
' pressing Button1 reloads the thirteen summary data sets and then runs 格式設定, which shapes the
' grid columns and signs, colours and formats 104 total boxes laid out as 13 groups of 8. Every
' query goes through the shared da, dr and conn objects, and each loader closes conn when done, so
' loaders must run one after another. Five of the grids also draw group separator lines and set
' row colours while painting.
Namespace ZENLATO
Partial Public Class 營運成本收支_決算表
    Inherits System.Windows.Forms.Form

#Region "表格清單設定"
    ''' <summary>
    ''' Holds the defaults table; only Set_清單13 fills it, and 合計預設值 reads it through 彙總預設_dgv.
    ''' </summary>
    Private ReadOnly ds13 As DataSet

    ''' <summary>
    ''' Refreshes the hidden defaults grid: the grid is unbound and ds13 emptied first so Fill does
    ''' not append to earlier rows, then the first table is bound again.
    ''' </summary>
    Private Sub Set_清單13()
        彙總預設_dgv.DataSource = Nothing
        ds13.Clear()

        彙總預設_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        彙總預設_dgv.ColumnHeadersHeight = 50
        彙總預設_dgv.AllowUserToAddRows = False


        ' AllowUserToAddRows is turned off before binding so that Rows.Count in 合計預設值 counts only
        ' data rows. The SQL helper call prepares da, Fill runs its query into ds13, and conn is
        ' closed afterwards.
        Call SQL_財務系統管理.SQL_財務決算表合計預設() : da.Fill(ds13) : 彙總預設_dgv.DataSource = ds13.Tables(0) : conn.Close()

    End Sub
#End Region
#Region "下拉表單函式(年份)"
    ''' <summary>
    ''' Rebuilds ComboBox1 from the year query; the shared reader dr is drained before conn is
    ''' closed, so each 年份 row becomes one item, in query order.
    ''' </summary>
    Private Sub ComboBox1下拉表單資料載入()
        PA = "%%"
        Call SQL_跨介面共用.SQL_年份清單查詢()
        ComboBox1.Items.Clear()
        While dr.Read
            Me.ComboBox1.Items.Add(dr("年份"))
        End While
        conn.Close()
    End Sub
#End Region
#Region "下拉表單函式(科目)"
    ''' <summary>
    ''' Loads the same 會計科目 list into all seven subject boxes, ComboBox2 to ComboBox8, in a single
    ''' pass over dr that adds each row to every box, so the boxes always offer identical choices;
    ''' clearing first keeps repeated calls from duplicating items.
    ''' </summary>
    Private Sub ComboBox2下拉表單資料載入()
        '來源取科目
        Call SQL_財務系統管理.SQL_營運成本收支_決算表_會計科目()

        ComboBox2.Items.Clear()
        ComboBox3.Items.Clear()
        ComboBox4.Items.Clear()
        ComboBox5.Items.Clear()
        ComboBox6.Items.Clear()
        ComboBox7.Items.Clear()
        ComboBox8.Items.Clear()
        '連接列表資料至科目下拉表單

        While dr.Read
            Me.ComboBox2.Items.Add(dr("會計科目"))
            Me.ComboBox3.Items.Add(dr("會計科目"))
            Me.ComboBox4.Items.Add(dr("會計科目"))
            Me.ComboBox5.Items.Add(dr("會計科目"))
            Me.ComboBox6.Items.Add(dr("會計科目"))
            Me.ComboBox7.Items.Add(dr("會計科目"))
            Me.ComboBox8.Items.Add(dr("會計科目"))
        End While
        conn.Close()
    End Sub
#End Region
#Region "數值格式化 單位/"

    ''' <summary>
    ''' Styles the 13 summary grids and the 104 total text boxes. Controls.Find searches nested
    ''' containers and indexing (0) throws if a named control is missing, so every 彙總_dgv_1..13,
    ''' 項_tb_1..7 and 合計_tb_1..104 must exist.
    ''' </summary>
    Private Sub 格式設定()


        For K As Integer = 1 To 13
            Dim 彙總 As DataGridView
            彙總 = Me.Controls.Find("彙總_dgv_" & K.ToString, True)(0)
            ' The first grid shows columns 0, 3, 4, 5 and 10 to 12, with the three numeric ones
            ' right-aligned with thousands separators, so it needs at least 13 columns; the other
            ' grids show only columns 0 and 11. Columns 1 and 2 are hidden but still hold the keys
            ' the paint handlers compare.
            If K = 1 Then

                彙總.Columns(0).FillWeight = 50
                彙總.Columns(1).Visible = False
                彙總.Columns(2).Visible = False
                彙總.Columns(3).FillWeight = 90
                彙總.Columns(4).FillWeight = 90
                彙總.Columns(5).FillWeight = 120


                彙總.Columns(6).Visible = False
                彙總.Columns(7).Visible = False
                彙總.Columns(8).Visible = False
                彙總.Columns(9).Visible = False
                彙總.Columns(10).FillWeight = 80
                彙總.Columns(11).FillWeight = 80
                彙總.Columns(12).FillWeight = 80


                彙總.Columns(10).DefaultCellStyle.Format = "#,##0"
                彙總.Columns(11).DefaultCellStyle.Format = "#,##0"
                彙總.Columns(12).DefaultCellStyle.Format = "#,##0"

                彙總.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                彙總.Columns(10).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                彙總.Columns(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                彙總.Columns(11).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                彙總.Columns(12).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                彙總.Columns(12).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight

                彙總.Columns(0).ReadOnly = True
                彙總.Columns(1).ReadOnly = True
                彙總.Columns(2).ReadOnly = True
                彙總.Columns(3).ReadOnly = True
                彙總.Columns(4).ReadOnly = True
                彙總.Columns(5).ReadOnly = True
                彙總.Columns(10).ReadOnly = True
                彙總.Columns(11).ReadOnly = True
                彙總.Columns(12).ReadOnly = True
            Else

                彙總.Columns(0).FillWeight = 20
                彙總.Columns(1).Visible = False
                彙總.Columns(2).Visible = False
                彙總.Columns(3).Visible = False
                彙總.Columns(4).Visible = False
                彙總.Columns(5).Visible = False
                彙總.Columns(6).Visible = False
                彙總.Columns(7).Visible = False
                彙總.Columns(9).Visible = False
                彙總.Columns(8).Visible = False
                彙總.Columns(10).Visible = False
                彙總.Columns(11).FillWeight = 75
                彙總.Columns(11).DefaultCellStyle.Format = "#,##0"
                彙總.Columns(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                彙總.Columns(11).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                彙總.Columns(11).ReadOnly = True
            End If
        Next


        ' 項_tb_K holds the side for item K, and its totals are boxes K, K+8, …, K+96, one per
        ' group of eight; for K = 3 that is 3, 11, 19, …, 99. 貸 items are negated and shown red, 借
        ' items blue, blank ones black, and any other text leaves them unchanged. Val stops at the
        ' first comma, so these boxes must hold unformatted numbers when this runs.
        For K As Integer = 1 To 7
            Dim 項別 As TextBox
            項別 = Me.Controls.Find("項_tb_" & K.ToString, True)(0)
            If 項別.Text = "貸" Then
                Dim 總 As Integer = K
                For p As Integer = 1 To 13
                    Dim 合計 As TextBox
                    合計 = Me.Controls.Find("合計_tb_" & 總.ToString, True)(0)
                    合計.Text = Val(合計.Text) * (-1)
                    合計.ForeColor = Color.Red

                    總 = 總 + 8
                Next
            ElseIf 項別.Text = "借" Then
                Dim 總 As Integer = K
                For p As Integer = 1 To 13
                    Dim 合計 As TextBox
                    合計 = Me.Controls.Find("合計_tb_" & 總.ToString, True)(0)

                    合計.ForeColor = Color.Blue

                    總 = 總 + 8
                Next
            ElseIf 項別.Text = "" Then
                Dim 總 As Integer = K
                For p As Integer = 1 To 13
                    Dim 合計 As TextBox
                    合計 = Me.Controls.Find("合計_tb_" & 總.ToString, True)(0)

                    合計.ForeColor = Color.Black

                    總 = 總 + 8
                Next
            End If

        Next

        ' The eighth box of each group (8, 16, …, 104) is never touched by the loop above, since K
        ' only reaches 7. It is coloured by its own sign: red below zero, blue otherwise,
        ' including zero.
        Dim 月份 As Integer = 8
        For i As Integer = 1 To 13

            Dim TB As TextBox
            TB = Me.Controls.Find("合計_tb_" & 月份.ToString, True)(0)
            If Val(TB.Text) < 0 Then
                TB.ForeColor = Color.Red
            Else
                TB.ForeColor = Color.Blue
            End If
            月份 = 月份 + 8
        Next


        ' Formats all 104 boxes last, after every Val read above. The pattern adds thousands
        ' separators, rounds away decimals and keeps a trailing space, so 1234.6 becomes "1,235 "
        ' and empty text becomes "0 ".
        For j As Integer = 1 To 104
            Dim TB As TextBox
            TB = Me.Controls.Find("合計_tb_" & j.ToString, True)(0)
            TB.Text = Format(Val(TB.Text), "#,##0 ")

        Next
    End Sub
#End Region
#Region "合計預設值"
    ''' <summary>
    ''' Applies the stored defaults: row e of the hidden grid sets the text of ComboBox(e+2) from 名稱
    ''' and the check of CheckBox(e+1) from 年度合計, so row 0 drives ComboBox2 and CheckBox1. Only
    ''' ComboBox2 to ComboBox8 exist, so with more than seven rows Find returns nothing and the (0)
    ''' index throws.
    ''' </summary>
    Private Sub 合計預設值()
        Call Set_清單13()
        For e As Integer = 0 To 彙總預設_dgv.Rows.Count - 1

            Dim 科 As ComboBox
            科 = Controls.Find("ComboBox" & (e + 2).ToString(), True)(0)
            科.Text = 彙總預設_dgv.Rows(e).Cells("名稱").Value

            Dim Ck As CheckBox
            Ck = Controls.Find("CheckBox" & (e + 1).ToString(), True)(0)
            ' 年度合計 is assigned to a Boolean, so its value must convert to True or False; a DBNull
            ' would throw.
            Ck.Checked = 彙總預設_dgv.Rows(e).Cells("年度合計").Value
        Next

    End Sub
#End Region
#Region "開啟時執行函式"

    '載入
    Private Sub 營運報表_Load(sender As Object, e As EventArgs)

        ' The parent is maximised before this form becomes its MDI child and is maximised in turn,
        ' and AutoScroll lets the oversized layout scroll. The defaults grid only holds data and
        ' stays hidden.
        ZENLATO.WindowState = FormWindowState.Maximized

        Me.MdiParent = ZENLATO
        Me.WindowState = FormWindowState.Maximized
        Me.AutoScroll = True

        彙總預設_dgv.Visible = False
    End Sub
    '計時器
    Private Sub 介面開啟_Shown(sender As Object, e As EventArgs)
        計算分流.Enabled = True
    End Sub
    '載入設定
    Private Sub 計算分流_Tick(sender As Object, e As EventArgs) Handles 計算分流.Tick


        ' The Shown handler enables the timer, so this runs once after the form is on screen and
        ' then disables itself. The subject lists are filled before 合計預設值 puts the stored names
        ' into them.
        Call ComboBox2下拉表單資料載入()
        Call 合計預設值()

        Call ComboBox1下拉表單資料載入()
        ' Year(Today) is set only after the year list exists. If it matches an item, the ComboBox
        ' selects it, which raises SelectedIndexChanged and loads all grids.
        ComboBox1.Text = Year(Today)


        計算分流.Enabled = False
    End Sub
#End Region

    ''' <summary>
    ''' Clearing re-runs the subject query, emptying and refilling ComboBox2 to ComboBox8; 合計預設值 is
    ''' not called again here.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles 清空_bt.Click
        Call ComboBox2下拉表單資料載入()
    End Sub

    ''' <summary>
    ''' A year choice reloads all thirteen data sets in order. 格式設定 runs last because it indexes
    ''' grid columns up to 12 and reads and rewrites the total boxes' text.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        Call Set_清單()
        Call Set_清單1()
        Call Set_清單2()
        Call Set_清單3()
        Call Set_清單4()
        Call Set_清單5()
        Call Set_清單6()
        Call Set_清單7()
        Call Set_清單8()
        Call Set_清單9()
        Call Set_清單10()
        Call Set_清單11()
        Call Set_清單12()

        Call 格式設定()

    End Sub

    ''' <summary>
    ''' Runs the same reload-then-format sequence as a year change, on demand.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Call Set_清單()
        Call Set_清單1()
        Call Set_清單2()
        Call Set_清單3()
        Call Set_清單4()
        Call Set_清單5()
        Call Set_清單6()
        Call Set_清單7()
        Call Set_清單8()
        Call Set_清單9()
        Call Set_清單10()
        Call Set_清單11()
        Call Set_清單12()

        Call 格式設定()
    End Sub
#Region "畫框線 (第一層)"
    ''' <summary>
    ''' Draws a 2px blue line under a row when column 1 differs from the next row's column 1. If
    ''' only column 2 differs, the line is red.
    ''' </summary>
    Private Sub DataGridView2_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles 彙總_dgv_1.RowPostPaint


        ' Pens are created and disposed on every row paint, and Return inside Using still disposes
        ' them. The last row is skipped because it has no following row to compare with.
        Using PenBlue As New Pen(Color.Blue, 2.0F), PenRed As New Pen(Color.Red, 2.0F)
        If e.RowIndex = 彙總_dgv_1.Rows.Count - 1 Then Return

        ' Column 1 is checked first, so a row that ends both groups gets only the blue line.
        If 彙總_dgv_1.Item(1, e.RowIndex).Value.ToString <> 彙總_dgv_1.Item(1, e.RowIndex + 1).Value.ToString Then

            Dim rowheaderwidth As Integer = IIf(彙總_dgv_1.RowHeadersVisible(), 彙總_dgv_1.RowHeadersWidth, 0)
            ' y is the row's bottom pixel line. x ends the line at the right edge of the visible
            ' columns, shifted by horizontal scroll: a header of 40, columns of 600 and an offset
            ' of 100 give a line from 40 to 540.
            Dim y As Integer = (e.RowBounds.Top + e.RowBounds.Height - 1)
            Dim x As Integer = rowheaderwidth + 彙總_dgv_1.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 彙總_dgv_1.HorizontalScrollingOffset
            e.Graphics.DrawLine(PenBlue, rowheaderwidth, y, x, y)

        ElseIf 彙總_dgv_1.Item(2, e.RowIndex).Value.ToString <> 彙總_dgv_1.Item(2, e.RowIndex + 1).Value.ToString Then


            Dim rowheaderwidth As Integer = IIf(彙總_dgv_1.RowHeadersVisible(), 彙總_dgv_1.RowHeadersWidth, 0)
            Dim y As Integer = (e.RowBounds.Top + e.RowBounds.Height - 1)
            Dim x As Integer = rowheaderwidth + 彙總_dgv_1.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 彙總_dgv_1.HorizontalScrollingOffset
            e.Graphics.DrawLine(PenRed, rowheaderwidth, y, x, y)
        Else

            ' When the row starts no new group, every row in the grid is restyled: 層級 1 gets pink,
            ' 層級 2 light yellow, 抵銷 True red text and 抵銷 False blue text. Rows with other values
            ' keep their earlier style.
            For intI As Integer = 0 To 彙總_dgv_1.Rows.Count - 1
                If 彙總_dgv_1("層級", intI).Value = 1 Then
                    彙總_dgv_1.Rows(intI).DefaultCellStyle.BackColor = Color.LightPink
                ElseIf 彙總_dgv_1("層級", intI).Value = 2 Then
                    彙總_dgv_1.Rows(intI).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                End If

                If 彙總_dgv_1("抵銷", intI).Value = True Then
                    彙總_dgv_1.Rows(intI).DefaultCellStyle.ForeColor = Color.Red
                ElseIf 彙總_dgv_1("抵銷", intI).Value = False Then
                    彙總_dgv_1.Rows(intI).DefaultCellStyle.ForeColor = Color.Blue
                End If
            Next
        End If

        End Using
    End Sub
#End Region

#Region "畫框線 (第二層)"
    ''' <summary>
    ''' The second grid uses the same rules. After 格式設定 only columns 0 and 11 are visible, so x
    ''' spans just those two widths, while the hidden columns 1 and 2 still decide where lines go.
    ''' </summary>
    Private Sub DataGridView1_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles 彙總_dgv_2.RowPostPaint

        Using PenBlue As New Pen(Color.Blue, 2.0F), PenRed As New Pen(Color.Red, 2.0F)
        If e.RowIndex = 彙總_dgv_2.Rows.Count - 1 Then Return

        If 彙總_dgv_2.Item(1, e.RowIndex).Value.ToString <> 彙總_dgv_2.Item(1, e.RowIndex + 1).Value.ToString Then

            Dim rowheaderwidth As Integer = IIf(彙總_dgv_2.RowHeadersVisible(), 彙總_dgv_2.RowHeadersWidth, 0)
            Dim y As Integer = (e.RowBounds.Top + e.RowBounds.Height - 1)
            Dim x As Integer = rowheaderwidth + 彙總_dgv_2.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 彙總_dgv_2.HorizontalScrollingOffset
            e.Graphics.DrawLine(PenBlue, rowheaderwidth, y, x, y)

        ElseIf 彙總_dgv_2.Item(2, e.RowIndex).Value.ToString <> 彙總_dgv_2.Item(2, e.RowIndex + 1).Value.ToString Then


            Dim rowheaderwidth As Integer = IIf(彙總_dgv_2.RowHeadersVisible(), 彙總_dgv_2.RowHeadersWidth, 0)
            Dim y As Integer = (e.RowBounds.Top + e.RowBounds.Height - 1)
            Dim x As Integer = rowheaderwidth + 彙總_dgv_2.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 彙總_dgv_2.HorizontalScrollingOffset
            e.Graphics.DrawLine(PenRed, rowheaderwidth, y, x, y)
        Else

            For intI As Integer = 0 To 彙總_dgv_2.Rows.Count - 1
                If 彙總_dgv_2("層級", intI).Value = 1 Then
                    彙總_dgv_2.Rows(intI).DefaultCellStyle.BackColor = Color.LightPink
                ElseIf 彙總_dgv_2("層級", intI).Value = 2 Then
                    彙總_dgv_2.Rows(intI).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                End If

                If 彙總_dgv_2("抵銷", intI).Value = True Then
                    彙總_dgv_2.Rows(intI).DefaultCellStyle.ForeColor = Color.Red
                ElseIf 彙總_dgv_2("抵銷", intI).Value = False Then
                    彙總_dgv_2.Rows(intI).DefaultCellStyle.ForeColor = Color.Blue
                End If
            Next
        End If
        End Using
    End Sub

#End Region

#Region "畫框線 (第三層)"
    ''' <summary>
    ''' The third grid uses the same rules. The 層級 and 抵銷 lookups are by name, so the bound table
    ''' must contain both columns or the restyle loop throws.
    ''' </summary>
    Private Sub DataGridView3_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles 彙總_dgv_3.RowPostPaint


        Using PenBlue As New Pen(Color.Blue, 2.0F), PenRed As New Pen(Color.Red, 2.0F)
        If e.RowIndex = 彙總_dgv_3.Rows.Count - 1 Then Return

        If 彙總_dgv_3.Item(1, e.RowIndex).Value.ToString <> 彙總_dgv_3.Item(1, e.RowIndex + 1).Value.ToString Then

            Dim rowheaderwidth As Integer = IIf(彙總_dgv_3.RowHeadersVisible(), 彙總_dgv_3.RowHeadersWidth, 0)
            Dim y As Integer = (e.RowBounds.Top + e.RowBounds.Height - 1)
            Dim x As Integer = rowheaderwidth + 彙總_dgv_3.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 彙總_dgv_3.HorizontalScrollingOffset
            e.Graphics.DrawLine(PenBlue, rowheaderwidth, y, x, y)

        ElseIf 彙總_dgv_3.Item(2, e.RowIndex).Value.ToString <> 彙總_dgv_3.Item(2, e.RowIndex + 1).Value.ToString Then


            Dim rowheaderwidth As Integer = IIf(彙總_dgv_3.RowHeadersVisible(), 彙總_dgv_3.RowHeadersWidth, 0)
            Dim y As Integer = (e.RowBounds.Top + e.RowBounds.Height - 1)
            Dim x As Integer = rowheaderwidth + 彙總_dgv_3.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 彙總_dgv_3.HorizontalScrollingOffset
            e.Graphics.DrawLine(PenRed, rowheaderwidth, y, x, y)
        Else

            For intI As Integer = 0 To 彙總_dgv_3.Rows.Count - 1
                If 彙總_dgv_3("層級", intI).Value = 1 Then
                    彙總_dgv_3.Rows(intI).DefaultCellStyle.BackColor = Color.LightPink
                ElseIf 彙總_dgv_3("層級", intI).Value = 2 Then
                    彙總_dgv_3.Rows(intI).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                End If

                If 彙總_dgv_3("抵銷", intI).Value = True Then
                    彙總_dgv_3.Rows(intI).DefaultCellStyle.ForeColor = Color.Red
                ElseIf 彙總_dgv_3("抵銷", intI).Value = False Then
                    彙總_dgv_3.Rows(intI).DefaultCellStyle.ForeColor = Color.Blue
                End If
            Next
        End If
        End Using
    End Sub


#End Region

#Region "畫框線 (第四層)"

    ''' <summary>
    ''' The fourth grid uses the same rules. Value.ToString throws on a Nothing cell in column 1 or
    ''' 2, while a DBNull cell converts to an empty string.
    ''' </summary>
    Private Sub DataGridView4_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles 彙總_dgv_4.RowPostPaint

        Using PenBlue As New Pen(Color.Blue, 2.0F), PenRed As New Pen(Color.Red, 2.0F)
        If e.RowIndex = 彙總_dgv_4.Rows.Count - 1 Then Return

        If 彙總_dgv_4.Item(1, e.RowIndex).Value.ToString <> 彙總_dgv_4.Item(1, e.RowIndex + 1).Value.ToString Then

            Dim rowheaderwidth As Integer = IIf(彙總_dgv_4.RowHeadersVisible(), 彙總_dgv_4.RowHeadersWidth, 0)
            Dim y As Integer = (e.RowBounds.Top + e.RowBounds.Height - 1)
            Dim x As Integer = rowheaderwidth + 彙總_dgv_4.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 彙總_dgv_4.HorizontalScrollingOffset
            e.Graphics.DrawLine(PenBlue, rowheaderwidth, y, x, y)

        ElseIf 彙總_dgv_4.Item(2, e.RowIndex).Value.ToString <> 彙總_dgv_4.Item(2, e.RowIndex + 1).Value.ToString Then


            Dim rowheaderwidth As Integer = IIf(彙總_dgv_4.RowHeadersVisible(), 彙總_dgv_4.RowHeadersWidth, 0)
            Dim y As Integer = (e.RowBounds.Top + e.RowBounds.Height - 1)
            Dim x As Integer = rowheaderwidth + 彙總_dgv_4.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 彙總_dgv_4.HorizontalScrollingOffset
            e.Graphics.DrawLine(PenRed, rowheaderwidth, y, x, y)
        Else

            For intI As Integer = 0 To 彙總_dgv_4.Rows.Count - 1
                If 彙總_dgv_4("層級", intI).Value = 1 Then
                    彙總_dgv_4.Rows(intI).DefaultCellStyle.BackColor = Color.LightPink
                ElseIf 彙總_dgv_4("層級", intI).Value = 2 Then
                    彙總_dgv_4.Rows(intI).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                End If

                If 彙總_dgv_4("抵銷", intI).Value = True Then
                    彙總_dgv_4.Rows(intI).DefaultCellStyle.ForeColor = Color.Red
                ElseIf 彙總_dgv_4("抵銷", intI).Value = False Then
                    彙總_dgv_4.Rows(intI).DefaultCellStyle.ForeColor = Color.Blue
                End If
            Next
        End If
        End Using
    End Sub

#End Region

#Region "畫框線 (第五層)"
    ''' <summary>
    ''' The fifth grid uses the same rules. The whole-grid restyle runs whenever a painted row ends
    ''' no group, so painting a single row can change the colours of every row.
    ''' </summary>
    Private Sub DataGridView5_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles 彙總_dgv_5.RowPostPaint
        Using PenBlue As New Pen(Color.Blue, 2.0F), PenRed As New Pen(Color.Red, 2.0F)
        If e.RowIndex = 彙總_dgv_5.Rows.Count - 1 Then Return

        If 彙總_dgv_5.Item(1, e.RowIndex).Value.ToString <> 彙總_dgv_5.Item(1, e.RowIndex + 1).Value.ToString Then

            Dim rowheaderwidth As Integer = IIf(彙總_dgv_5.RowHeadersVisible(), 彙總_dgv_5.RowHeadersWidth, 0)
            Dim y As Integer = (e.RowBounds.Top + e.RowBounds.Height - 1)
            Dim x As Integer = rowheaderwidth + 彙總_dgv_5.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 彙總_dgv_5.HorizontalScrollingOffset
            e.Graphics.DrawLine(PenBlue, rowheaderwidth, y, x, y)

        ElseIf 彙總_dgv_5.Item(2, e.RowIndex).Value.ToString <> 彙總_dgv_5.Item(2, e.RowIndex + 1).Value.ToString Then


            Dim rowheaderwidth As Integer = IIf(彙總_dgv_5.RowHeadersVisible(), 彙總_dgv_5.RowHeadersWidth, 0)
            Dim y As Integer = (e.RowBounds.Top + e.RowBounds.Height - 1)
            Dim x As Integer = rowheaderwidth + 彙總_dgv_5.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 彙總_dgv_5.HorizontalScrollingOffset
            e.Graphics.DrawLine(PenRed, rowheaderwidth, y, x, y)
        Else

            For intI As Integer = 0 To 彙總_dgv_5.Rows.Count - 1
                If 彙總_dgv_5("層級", intI).Value = 1 Then
                    彙總_dgv_5.Rows(intI).DefaultCellStyle.BackColor = Color.LightPink
                ElseIf 彙總_dgv_5("層級", intI).Value = 2 Then
                    彙總_dgv_5.Rows(intI).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                End If

                If 彙總_dgv_5("抵銷", intI).Value = True Then
                    彙總_dgv_5.Rows(intI).DefaultCellStyle.ForeColor = Color.Red
                ElseIf 彙總_dgv_5("抵銷", intI).Value = False Then
                    彙總_dgv_5.Rows(intI).DefaultCellStyle.ForeColor = Color.Blue
                End If
            Next
        End If
        End Using
    End Sub
#End Region
End Class
End Namespace

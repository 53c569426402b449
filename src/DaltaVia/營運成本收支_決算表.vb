' Drives a maximized MDI child form that loads a year list, seven account-subject drop-downs and
' their saved default selections, then rebuilds thirteen summary grids and a block of 104 total
' text boxes whenever a year is chosen or Button1 is clicked. Every loader follows one pattern: a
' helper in SQL_財務系統管理 or SQL_跨介面共用 prepares the shared da or dr, the form reads the results, and
' then it closes the shared conn. Order matters at load: account lists come before defaults so the
' combo texts can match items, and years come before the year is set so the reload can fire. Row
' painting on the first five grids then draws group separator lines and applies level and offset
' colours.
Namespace DaltaVia
Partial Public Class 營運成本收支_決算表
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the default summary settings into the hidden 彙總預設_dgv, which 合計預設值 then reads row by
    ''' row.
    ''' </summary>
    Private Sub Set_清單13()
        彙總預設_dgv.DataSource = Nothing
        ds13.Clear()
        彙總預設_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        彙總預設_dgv.ColumnHeadersHeight = 50
        彙總預設_dgv.AllowUserToAddRows = False
        SQL_財務系統管理.SQL_財務決算表合計預設()
        ' Fill uses whatever command the shared da holds, so the helper call just above must come
        ' first.
        da.Fill(ds13)
        彙總預設_dgv.DataSource = ds13.Tables(0)
        conn.Close()
    End Sub

    Private Sub ComboBox1下拉表單資料載入()
        ' PA is set before the year query helper runs. That helper then prepares the shared reader
        ' dr read below.
        PA = "%%"
        SQL_跨介面共用.SQL_年份清單查詢()
        ComboBox1.Items.Clear() '*****************年份清單****************
        ' dr is consumed fully before conn is closed, because closing the connection ends the
        ' reader.
        While dr.Read
            ComboBox1.Items.Add(dr("年份"))
        End While
        conn.Close()
    End Sub
    ''' <summary>
    ''' A single reader pass fills all seven account drop-downs with the same list. The clear button
    ''' runs this again, and the Clear calls keep repeated runs from adding duplicate entries.
    ''' </summary>
    Private Sub ComboBox2下拉表單資料載入()
        SQL_財務系統管理.SQL_營運成本收支_決算表_會計科目()
        ComboBox2.Items.Clear()
        ComboBox3.Items.Clear()
        ComboBox4.Items.Clear()
        ComboBox5.Items.Clear()
        ComboBox6.Items.Clear()
        ComboBox7.Items.Clear()
        ComboBox8.Items.Clear()
        While dr.Read
            ComboBox2.Items.Add(dr("會計科目"))
            ComboBox3.Items.Add(dr("會計科目"))
            ComboBox4.Items.Add(dr("會計科目"))
            ComboBox5.Items.Add(dr("會計科目"))
            ComboBox6.Items.Add(dr("會計科目"))
            ComboBox7.Items.Add(dr("會計科目"))
            ComboBox8.Items.Add(dr("會計科目"))
        End While
        conn.Close()
    End Sub
    ''' <summary>
    ''' Styles the thirteen summary grids and the 104 total text boxes. Columns are addressed by
    ''' position, so the bound tables must supply at least 13 columns. Controls.Find(...)(0) expects
    ''' every named control to exist.
    ''' </summary>
    Private Sub 格式設定()
        Dim k As Integer
        Dim qq As DataGridView

        Dim i As Integer = 1
        Do
            ' Grid names are built from the loop counter, giving 彙總_dgv_1 through 彙總_dgv_13, and
            ' each is searched through nested containers.
            qq = CType(Me.Controls.Find("彙總_dgv_" + i.ToString(), True)(0), DataGridView)
            ' The first grid shows columns 0, 3, 4, 5, 10, 11 and 12, with the three numeric
            ' columns right-aligned and thousands-formatted. Grids 2 to 13 show only column 0 and
            ' the numeric column 11.
            If i = 1 Then
                qq.Columns.Item(0).FillWeight = 50
                qq.Columns.Item(1).Visible = False
                qq.Columns.Item(2).Visible = False
                qq.Columns.Item(3).FillWeight = 90
                qq.Columns.Item(4).FillWeight = 90
                qq.Columns.Item(5).FillWeight = 120
                qq.Columns.Item(6).Visible = False
                qq.Columns.Item(7).Visible = False
                qq.Columns.Item(8).Visible = False
                qq.Columns.Item(9).Visible = False
                qq.Columns.Item(10).FillWeight = 80
                qq.Columns.Item(11).FillWeight = 80
                qq.Columns.Item(12).FillWeight = 80

                qq.Columns.Item(10).DefaultCellStyle.Format = "#,##0"
                qq.Columns.Item(11).DefaultCellStyle.Format = "#,##0"
                qq.Columns.Item(12).DefaultCellStyle.Format = "#,##0"
                qq.Columns.Item(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                qq.Columns.Item(10).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                qq.Columns.Item(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                qq.Columns.Item(11).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                qq.Columns.Item(12).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                qq.Columns.Item(12).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight

                ' Columns 6 to 9 are hidden but are not set read-only, so only the visible
                ' non-numeric columns and the numeric ones are locked here.
                qq.Columns.Item(0).ReadOnly = True
                qq.Columns.Item(1).ReadOnly = True
                qq.Columns.Item(2).ReadOnly = True
                qq.Columns.Item(3).ReadOnly = True
                qq.Columns.Item(4).ReadOnly = True
                qq.Columns.Item(5).ReadOnly = True
                qq.Columns.Item(10).ReadOnly = True
                qq.Columns.Item(11).ReadOnly = True
                qq.Columns.Item(12).ReadOnly = True
            Else
                qq.Columns.Item(0).FillWeight = 20
                qq.Columns.Item(1).Visible = False
                qq.Columns.Item(2).Visible = False
                qq.Columns.Item(3).Visible = False
                qq.Columns.Item(4).Visible = False
                qq.Columns.Item(5).Visible = False
                qq.Columns.Item(6).Visible = False
                qq.Columns.Item(7).Visible = False
                qq.Columns.Item(9).Visible = False
                qq.Columns.Item(8).Visible = False
                qq.Columns.Item(10).Visible = False

                qq.Columns.Item(11).FillWeight = 75
                qq.Columns.Item(11).DefaultCellStyle.Format = "#,##0"
                qq.Columns.Item(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                qq.Columns.Item(11).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                qq.Columns.Item(11).ReadOnly = True

            End If
            i = i + 1
        Loop Until i > 13

        Dim t As TextBox
        Dim tt As TextBox
        Dim h As Integer
        Dim j As Integer = 1
        ' The total boxes form 13 groups of 8, and box number = j + 8 × (h − 1). For example, j =
        ' 3 touches boxes 3, 11, 19, …, 99, one per group. 項_tb_j decides how row j of every group
        ' is treated.
        Do
            t = CType(Me.Controls.Find("項_tb_" + j.ToString(), True)(0), TextBox)
            ' For "貸", each of the row's 13 totals is negated and shown in red. If 項_tb_j has any
            ' other text than "貸", "借" or empty, its boxes keep their current colour.
            If t.Text = "貸" Then
                k = j
                h = 1
                Do
                    tt = CType(Me.Controls.Find("合計_tb_" + k.ToString(), True)(0), TextBox)
                    ' Val reads the leading number, so "1500" becomes -1500 here. The text is
                    ' still unformatted at this point because the thousands pass runs last.
                    tt.Text = Val(tt.Text) * -1
                    tt.ForeColor = Color.Red
                    k = k + 8
                    h = h + 1
                Loop Until h > 13
            ElseIf t.Text = "借" Then
                k = j
                h = 1
                Do
                    tt = CType(Me.Controls.Find("合計_tb_" + k.ToString(), True)(0), TextBox)
                    tt.ForeColor = Color.Blue
                    k = k + 8
                    h = h + 1
                Loop Until h > 13
            ElseIf t.Text = "" Then
                k = j
                h = 1
                Do
                    tt = CType(Me.Controls.Find("合計_tb_" + k.ToString(), True)(0), TextBox)
                    tt.ForeColor = Color.Black
                    k = k + 8
                    h = h + 1
                Loop Until h > 13
            End If
            j = j + 1
        Loop Until j > 7

        ' The eighth box of each group (8, 16, …, 104) is coloured by its sign: red when negative,
        ' blue when zero or positive, for example -20 gives red.
        k = 8
        Dim u As Integer = 1
        Do
            tt = CType(Me.Controls.Find("合計_tb_" + k.ToString(), True)(0), TextBox)
            If Val(tt.Text) < 0 Then
                tt.ForeColor = Color.Red
            Else
                tt.ForeColor = Color.Blue
            End If
            k = k + 8
            u = u + 1
        Loop Until u > 13

        ' The thousands formatting has to stay the last pass. Val stops at a comma, so an earlier
        ' negation or sign test on "1,234 " would read 1 instead of 1234. The format string also
        ' leaves a trailing space after each number.
        Dim v As Integer = 1
        Do
            Dim my As TextBox = CType(Me.Controls.Find("合計_tb_" + v.ToString(), True)(0), TextBox)
            my.Text = Format(Val(my.Text), "#,##0 ")
            v = v + 1
        Loop Until v > 104

    End Sub

    ''' <summary>
    ''' Copies the saved defaults onto the form by position. Row 0 sets ComboBox2 and CheckBox1, and
    ''' row 6 sets ComboBox8 and CheckBox7.
    ''' </summary>
    Private Sub 合計預設值()
        Dim cb As ComboBox
        Dim ck As CheckBox

        Set_清單13()
        For i = 0 To 彙總預設_dgv.Rows.Count - 1
            cb = CType(Me.Controls.Find("ComboBox" + (i + 2).ToString(), True)(0), ComboBox)
            ' Setting Text rather than SelectedItem lets the saved 名稱 appear even if it is not
            ' among the loaded items.
            cb.Text = 彙總預設_dgv.Rows(i).Cells("名稱").Value
            ck = CType(Me.Controls.Find("CheckBox" + (i + 1).ToString(), True)(0), CheckBox)
            ' 年度合計 is assigned straight to Checked and relies on implicit conversion of the cell
            ' value.
            ck.Checked = 彙總預設_dgv.Rows(i).Cells("年度合計").Value
        Next
    End Sub

    ''' <summary>
    ''' The form opens as a maximized, scrollable child of ZENLATO, and the defaults grid stays
    ''' hidden because it only serves as a data holder.
    ''' </summary>
    Private Sub 營運報表_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = My.Forms.ZENLATO
        Me.WindowState = FormWindowState.Maximized
        Me.AutoScroll = True
        彙總預設_dgv.Visible = False
        ' The account lists must be filled before 合計預設值, so the default texts it assigns have
        ' items to match.
        ComboBox2下拉表單資料載入()
        合計預設值()
        ComboBox1下拉表單資料載入()
        ' The integer year is converted to text. If it matches a loaded item, the combo box
        ' selects it, and SelectedIndexChanged then performs the first full report load. That is
        ' why the year list is loaded first.
        ComboBox1.Text = Year(Today)

    End Sub

    Private Sub 介面關閉_Closed(sender As Object, e As EventArgs) Handles MyBase.Closed

        ' Puts the main window back to normal size.
        My.Forms.ZENLATO.WindowState = FormWindowState.Normal

        ' Runs MyModule1.虛擬桌面開啟 once the main window has been resized.
        Call MyModule1.虛擬桌面開啟()
    End Sub

    ''' <summary>
    ''' Reloads the seven account drop-downs from the database, clearing their current item lists
    ''' first.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles 清空_bt.Click
        ComboBox2下拉表單資料載入()
    End Sub

    ''' <summary>
    ''' Rebuilds all thirteen lists for the chosen year, then formats them. 格式設定 runs last because
    ''' it indexes grid columns by position and rewrites the total boxes.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        Set_清單()
        Set_清單1()
        Set_清單2()
        Set_清單3()
        Set_清單4()
        Set_清單5()
        Set_清單6()
        Set_清單7()
        Set_清單8()
        Set_清單9()
        Set_清單10()
        Set_清單11()
        Set_清單12()
        格式設定()

    End Sub

    ''' <summary>
    ''' Runs the same reload and formatting sequence as a year change, so the current year can be
    ''' refreshed without picking it again.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Set_清單()
        Set_清單1()
        Set_清單2()
        Set_清單3()
        Set_清單4()
        Set_清單5()
        Set_清單6()
        Set_清單7()
        Set_清單8()
        Set_清單9()
        Set_清單10()
        Set_清單11()
        Set_清單12()
        格式設定()
    End Sub

    ''' <summary>
    ''' After each row of 彙總_dgv_1 is painted, it compares the row with the next one. A change in
    ''' hidden column 1 draws a 2-pixel blue line along the row's bottom edge. Otherwise, a change
    ''' in hidden column 2 draws a red line.
    ''' </summary>
    Private Sub DataGridView2_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles 彙總_dgv_1.RowPostPaint
        Using bluePen As New Pen(Color.Blue, 2), redPen As New Pen(Color.Red, 2)

        ' The last row has no next row to compare with, so it gets no separator and the colour
        ' pass is skipped.
        If e.RowIndex = 彙總_dgv_1.Rows.Count - 1 Then
            Return ' 如果是最後一列，则直接返回
        End If

        If 彙總_dgv_1(1, e.RowIndex).Value.ToString() <> 彙總_dgv_1(1, e.RowIndex + 1).Value.ToString() Then
            ' 如果单元格内容不同，则画底线
            ' 如果不同，则画底线
            Dim rowHeaderWidth As Integer = CInt(IIf(彙總_dgv_1.RowHeadersVisible, 彙總_dgv_1.RowHeadersWidth, 0))
            ' The line sits on the row's last pixel, at Top + Height − 1, so the next row does not
            ' paint over it.
            Dim y As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
            ' The line spans from the row header to the visible columns' right edge, shifted by
            ' the scroll offset. For example, a header of 41, columns of 600 and an offset of 100
            ' draw the line from x = 41 to x = 541.
            Dim width As Integer = rowHeaderWidth + 彙總_dgv_1.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 彙總_dgv_1.HorizontalScrollingOffset

            e.Graphics.DrawLine(bluePen, rowHeaderWidth, y, width, y)
        ElseIf 彙總_dgv_1(2, e.RowIndex).Value.ToString() <> 彙總_dgv_1(2, e.RowIndex + 1).Value.ToString() Then
            ' 如果单元格内容不同，则画底线
            ' 如果不同，则画底线
            Dim rowHeaderWidth As Integer = CInt(IIf(彙總_dgv_1.RowHeadersVisible, 彙總_dgv_1.RowHeadersWidth, 0))
            Dim y As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
            Dim width As Integer = rowHeaderWidth + 彙總_dgv_1.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 彙總_dgv_1.HorizontalScrollingOffset

            e.Graphics.DrawLine(redPen, rowHeaderWidth, y, width, y)
        Else
            ' Only when both grouping columns match the next row does this pass restyle every row
            ' of the grid. 層級 1 gives a pink background and 2 a pale yellow one, and any other
            ' value leaves the background unchanged.
            For i = 0 To 彙總_dgv_1.Rows.Count - 1
                If 彙總_dgv_1.Item("層級", i).Value = 1 Then
                    彙總_dgv_1.Rows(i).DefaultCellStyle.BackColor = System.Drawing.Color.LightPink
                ElseIf 彙總_dgv_1.Item("層級", i).Value = 2 Then
                    彙總_dgv_1.Rows(i).DefaultCellStyle.BackColor = System.Drawing.Color.LightGoldenrodYellow

                End If
                ' 抵銷 True sets red text and False sets blue text.
                If 彙總_dgv_1.Item("抵銷", i).Value = True Then
                    彙總_dgv_1.Rows(i).DefaultCellStyle.ForeColor = System.Drawing.Color.Red
                ElseIf 彙總_dgv_1.Item("抵銷", i).Value = False Then
                    彙總_dgv_1.Rows(i).DefaultCellStyle.ForeColor = System.Drawing.Color.Blue
                End If
            Next
        End If

        End Using
    End Sub


    ''' <summary>
    ''' Applies the same separator and colouring rules to 彙總_dgv_2: blue for a change in column 1,
    ''' red for a change in column 2.
    ''' </summary>
    Private Sub DataGridView1_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles 彙總_dgv_2.RowPostPaint
        Using bluePen As New Pen(Color.Blue, 2), redPen As New Pen(Color.Red, 2)

        ' The final row is skipped because its comparison would read past the end.
        If e.RowIndex = 彙總_dgv_2.Rows.Count - 1 Then
            Return ' 如果是最後一列，则直接返回
        End If

        If 彙總_dgv_2(1, e.RowIndex).Value.ToString() <> 彙總_dgv_2(1, e.RowIndex + 1).Value.ToString() Then
            ' 如果单元格内容不同，则画底线
            ' 如果不同，则画底线
            Dim rowHeaderWidth As Integer = CInt(IIf(彙總_dgv_2.RowHeadersVisible, 彙總_dgv_2.RowHeadersWidth, 0))
            Dim y As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
            Dim width As Integer = rowHeaderWidth + 彙總_dgv_2.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 彙總_dgv_2.HorizontalScrollingOffset

            e.Graphics.DrawLine(bluePen, rowHeaderWidth, y, width, y)
        ElseIf 彙總_dgv_2(2, e.RowIndex).Value.ToString() <> 彙總_dgv_2(2, e.RowIndex + 1).Value.ToString() Then
            ' 如果单元格内容不同，则画底线
            ' 如果不同，则画底线
            Dim rowHeaderWidth As Integer = CInt(IIf(彙總_dgv_2.RowHeadersVisible, 彙總_dgv_2.RowHeadersWidth, 0))
            Dim y As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
            Dim width As Integer = rowHeaderWidth + 彙總_dgv_2.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 彙總_dgv_2.HorizontalScrollingOffset

            e.Graphics.DrawLine(redPen, rowHeaderWidth, y, width, y)
        Else

            ' Whole-grid restyle by 層級 background and 抵銷 text colour, run only when the painted
            ' row matches the next one in both grouping columns.
            For i = 0 To 彙總_dgv_2.Rows.Count - 1
                If 彙總_dgv_2.Item("層級", i).Value = 1 Then
                    彙總_dgv_2.Rows(i).DefaultCellStyle.BackColor = System.Drawing.Color.LightPink
                ElseIf 彙總_dgv_2.Item("層級", i).Value = 2 Then
                    彙總_dgv_2.Rows(i).DefaultCellStyle.BackColor = System.Drawing.Color.LightGoldenrodYellow

                End If
                If 彙總_dgv_2.Item("抵銷", i).Value = True Then
                    彙總_dgv_2.Rows(i).DefaultCellStyle.ForeColor = System.Drawing.Color.Red
                ElseIf 彙總_dgv_2.Item("抵銷", i).Value = False Then
                    彙總_dgv_2.Rows(i).DefaultCellStyle.ForeColor = System.Drawing.Color.Blue
                End If
            Next
        End If

        End Using
    End Sub

    ''' <summary>
    ''' Applies the same separator lines and row colouring to 彙總_dgv_3. Grids 6 to 13 have no such
    ''' handler here, so they get neither.
    ''' </summary>
    Private Sub DataGridView3_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles 彙總_dgv_3.RowPostPaint
        Using bluePen As New Pen(Color.Blue, 2), redPen As New Pen(Color.Red, 2)

        If e.RowIndex = 彙總_dgv_3.Rows.Count - 1 Then
            Return ' 如果是最後一列，则直接返回
        End If

        If 彙總_dgv_3(1, e.RowIndex).Value.ToString() <> 彙總_dgv_3(1, e.RowIndex + 1).Value.ToString() Then
            ' 如果单元格内容不同，则画底线
            ' 如果不同，则画底线
            Dim rowHeaderWidth As Integer = CInt(IIf(彙總_dgv_3.RowHeadersVisible, 彙總_dgv_3.RowHeadersWidth, 0))
            ' Bottom-edge y coordinate of the painted row, where the blue separator is drawn.
            Dim y As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
            Dim width As Integer = rowHeaderWidth + 彙總_dgv_3.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 彙總_dgv_3.HorizontalScrollingOffset

            e.Graphics.DrawLine(bluePen, rowHeaderWidth, y, width, y)
        ElseIf 彙總_dgv_3(2, e.RowIndex).Value.ToString() <> 彙總_dgv_3(2, e.RowIndex + 1).Value.ToString() Then
            ' 如果单元格内容不同，则画底线
            ' 如果不同，则画底线
            Dim rowHeaderWidth As Integer = CInt(IIf(彙總_dgv_3.RowHeadersVisible, 彙總_dgv_3.RowHeadersWidth, 0))
            Dim y As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
            Dim width As Integer = rowHeaderWidth + 彙總_dgv_3.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 彙總_dgv_3.HorizontalScrollingOffset

            e.Graphics.DrawLine(redPen, rowHeaderWidth, y, width, y)
        Else
            ' Restyles all rows of 彙總_dgv_3 by level and offset flag when no separator is drawn.
            For i = 0 To 彙總_dgv_3.Rows.Count - 1
                If 彙總_dgv_3.Item("層級", i).Value = 1 Then
                    彙總_dgv_3.Rows(i).DefaultCellStyle.BackColor = System.Drawing.Color.LightPink
                ElseIf 彙總_dgv_3.Item("層級", i).Value = 2 Then
                    彙總_dgv_3.Rows(i).DefaultCellStyle.BackColor = System.Drawing.Color.LightGoldenrodYellow

                End If
                If 彙總_dgv_3.Item("抵銷", i).Value = True Then
                    彙總_dgv_3.Rows(i).DefaultCellStyle.ForeColor = System.Drawing.Color.Red
                ElseIf 彙總_dgv_3.Item("抵銷", i).Value = False Then
                    彙總_dgv_3.Rows(i).DefaultCellStyle.ForeColor = System.Drawing.Color.Blue
                End If
            Next
        End If

        End Using
    End Sub

    ''' <summary>
    ''' Applies the same painting rules to 彙總_dgv_4, comparing hidden columns 1 and 2 with the
    ''' following row.
    ''' </summary>
    Private Sub DataGridView4_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles 彙總_dgv_4.RowPostPaint
        Using bluePen As New Pen(Color.Blue, 2), redPen As New Pen(Color.Red, 2)

        If e.RowIndex = 彙總_dgv_4.Rows.Count - 1 Then
            Return ' 如果是最後一列，则直接返回
        End If

        If 彙總_dgv_4(1, e.RowIndex).Value.ToString() <> 彙總_dgv_4(1, e.RowIndex + 1).Value.ToString() Then
            ' 如果单元格内容不同，则画底线
            ' 如果不同，则画底线
            Dim rowHeaderWidth As Integer = CInt(IIf(彙總_dgv_4.RowHeadersVisible, 彙總_dgv_4.RowHeadersWidth, 0))
            Dim y As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
            Dim width As Integer = rowHeaderWidth + 彙總_dgv_4.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 彙總_dgv_4.HorizontalScrollingOffset

            e.Graphics.DrawLine(bluePen, rowHeaderWidth, y, width, y)
        ElseIf 彙總_dgv_4(2, e.RowIndex).Value.ToString() <> 彙總_dgv_4(2, e.RowIndex + 1).Value.ToString() Then
            ' 如果单元格内容不同，则画底线
            ' 如果不同，则画底线
            Dim rowHeaderWidth As Integer = CInt(IIf(彙總_dgv_4.RowHeadersVisible, 彙總_dgv_4.RowHeadersWidth, 0))
            Dim y As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
            Dim width As Integer = rowHeaderWidth + 彙總_dgv_4.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 彙總_dgv_4.HorizontalScrollingOffset

            e.Graphics.DrawLine(redPen, rowHeaderWidth, y, width, y)
        Else
            ' The level and offset colouring for 彙總_dgv_4. Each pass covers all rows, not just the
            ' one being painted.
            For i = 0 To 彙總_dgv_4.Rows.Count - 1
                If 彙總_dgv_4.Item("層級", i).Value = 1 Then
                    彙總_dgv_4.Rows(i).DefaultCellStyle.BackColor = System.Drawing.Color.LightPink
                ElseIf 彙總_dgv_4.Item("層級", i).Value = 2 Then
                    彙總_dgv_4.Rows(i).DefaultCellStyle.BackColor = System.Drawing.Color.LightGoldenrodYellow

                End If
                If 彙總_dgv_4.Item("抵銷", i).Value = True Then
                    彙總_dgv_4.Rows(i).DefaultCellStyle.ForeColor = System.Drawing.Color.Red
                ElseIf 彙總_dgv_4.Item("抵銷", i).Value = False Then
                    彙總_dgv_4.Rows(i).DefaultCellStyle.ForeColor = System.Drawing.Color.Blue
                End If
            Next
        End If


        End Using
    End Sub

    ''' <summary>
    ''' Applies the same painting rules to 彙總_dgv_5, the last grid given separator lines.
    ''' </summary>
    Private Sub DataGridView5_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles 彙總_dgv_5.RowPostPaint
        Using bluePen As New Pen(Color.Blue, 2), redPen As New Pen(Color.Red, 2)

        If e.RowIndex = 彙總_dgv_5.Rows.Count - 1 Then
            Return ' 如果是最後一列，则直接返回
        End If

        If 彙總_dgv_5(1, e.RowIndex).Value.ToString() <> 彙總_dgv_5(1, e.RowIndex + 1).Value.ToString() Then
            ' 如果单元格内容不同，则画底线
            ' 如果不同，则画底线
            Dim rowHeaderWidth As Integer = CInt(IIf(彙總_dgv_5.RowHeadersVisible, 彙總_dgv_5.RowHeadersWidth, 0))
            ' The red separator for a column 2 change uses the same geometry as the blue one.
            Dim y As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
            Dim width As Integer = rowHeaderWidth + 彙總_dgv_5.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 彙總_dgv_5.HorizontalScrollingOffset

            e.Graphics.DrawLine(bluePen, rowHeaderWidth, y, width, y)
        ElseIf 彙總_dgv_5(2, e.RowIndex).Value.ToString() <> 彙總_dgv_5(2, e.RowIndex + 1).Value.ToString() Then
            ' 如果单元格内容不同，则画底线
            ' 如果不同，则画底线
            Dim rowHeaderWidth As Integer = CInt(IIf(彙總_dgv_5.RowHeadersVisible, 彙總_dgv_5.RowHeadersWidth, 0))
            Dim y As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
            Dim width As Integer = rowHeaderWidth + 彙總_dgv_5.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 彙總_dgv_5.HorizontalScrollingOffset

            e.Graphics.DrawLine(redPen, rowHeaderWidth, y, width, y)
        Else
            ' Recolours every row of 彙總_dgv_5 by 層級 background and 抵銷 text colour.
            For i = 0 To 彙總_dgv_5.Rows.Count - 1
                If 彙總_dgv_5.Item("層級", i).Value = 1 Then
                    彙總_dgv_5.Rows(i).DefaultCellStyle.BackColor = System.Drawing.Color.LightPink
                ElseIf 彙總_dgv_5.Item("層級", i).Value = 2 Then
                    彙總_dgv_5.Rows(i).DefaultCellStyle.BackColor = System.Drawing.Color.LightGoldenrodYellow

                End If
                If 彙總_dgv_5.Item("抵銷", i).Value = True Then
                    彙總_dgv_5.Rows(i).DefaultCellStyle.ForeColor = System.Drawing.Color.Red
                ElseIf 彙總_dgv_5.Item("抵銷", i).Value = False Then
                    彙總_dgv_5.Rows(i).DefaultCellStyle.ForeColor = System.Drawing.Color.Blue
                End If
            Next
        End If

        End Using
    End Sub


End Class
End Namespace

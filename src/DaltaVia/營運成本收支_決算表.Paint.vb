' Draws group separator lines and row colours on the summary grids 彙總_dgv_6 to 彙總_dgv_13, keeps
' the vertical scroll of grids 2 to 13 in step with 彙總_dgv_1, and fills three text boxes with 借 or
' 貸 when a combo box changes. The eight RowPostPaint handlers share one scheme. A row whose column
' 1 differs from the next row's gets a blue line under it. If column 1 matches but column 2
' differs, the line is red. Otherwise the handler recolours every row of that grid from its 層級 and
' 抵銷 cells. Each combo handler writes its text into the shared 全域變數.PA1, calls
' SQL_財務系統管理.SQL_營運成本收支_決算表_彙總借貸, and then reads the first row of the shared reader SQL_Module.dr.
Namespace DaltaVia
Partial Public Class 營運成本收支_決算表
    Inherits Form

    ''' <summary>
    ''' Runs after each row of 彙總_dgv_6 is painted, so whatever it draws with e.Graphics lies on top
    ''' of that row's cells. The colour changes it makes go into the row styles and take effect on
    ''' later paints.
    ''' </summary>
    Private Sub DataGridView6_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles 彙總_dgv_6.RowPostPaint
        ' Static keeps both pens alive between calls, so each is created on the first paint and
        ' reused for every row after that.
        Static Pen1 As Pen = New Pen(Color.Blue, 2)  '自己設定。
        Static Pen2 As Pen = New Pen(Color.Red, 2)    '自己設定。

        ' 如果現在的最後一列，那就沒有下一列和它比較相異點，所以直接離開這個程式。
        If e.RowIndex = 彙總_dgv_6.Rows.Count - 1 Then Exit Sub

        ' 比較現在和它的下一列，如果有類別不同的現象，那就畫一條線，表示比較大的類別已經結束, 這個部份是我的資料帶來的效果，你可以不必理睬。
        If 彙總_dgv_6(1, e.RowIndex).Value.ToString() <> 彙總_dgv_6(1, e.RowIndex + 1).Value.ToString() Then
            ' 這幾行語法是表示： 如果顯示列號，那就要偏左邊一點，否則就可以貼齊左邊。
            Dim x As Integer = CInt(IIf(彙總_dgv_6.RowHeadersVisible, 彙總_dgv_6.RowHeadersWidth, 0))
            ' Bottom pixel row inside the row. For example, with Top 40 and Height 22 this gives
            ' 61, because 62 is already the first pixel of the next row.
            Dim y As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
            ' Despite its name, this is the x coordinate where the line ends, not a length. It is
            ' the start x plus the total width of the visible columns, less the horizontal scroll.
            ' For example, a 41-pixel header, 600 pixels of columns and 100 pixels scrolled gives
            ' 541.
            Dim width As Integer = x + 彙總_dgv_6.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 彙總_dgv_6.HorizontalScrollingOffset
            ' Blue marks a change in column 1, the coarser grouping. Because of the If/Else, at
            ' most one of the two lines is drawn under any row.
            e.Graphics.DrawLine(Pen1, x, y, width, y)
        Else

            ' 如果在同一個 類別 裡面，但 產品名稱 不同，就畫另外一條線。
            If 彙總_dgv_6(2, e.RowIndex).Value.ToString() <> 彙總_dgv_6(2, e.RowIndex + 1).Value.ToString() Then
                ' Same start x as the blue case: the right edge of the row header when headers are
                ' shown, otherwise 0.
                Dim x As Integer = CInt(IIf(彙總_dgv_6.RowHeadersVisible, 彙總_dgv_6.RowHeadersWidth, 0))
                Dim y As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
                Dim width As Integer = x + 彙總_dgv_6.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 彙總_dgv_6.HorizontalScrollingOffset
                ' Red marks a change in column 2 within an unchanged column 1 group.
                e.Graphics.DrawLine(Pen2, x, y, width, y)
            Else

                ' This branch is taken when both columns 1 and 2 match the next row. It then
                ' restyles every row of the grid, not just the one being painted, so a grid of 50
                ' rows runs 50 iterations on each such paint.
                For i As Integer = 0 To 彙總_dgv_6.Rows.Count - 1
                    ' 層級 is an Object compared with = against an integer, so the comparison is
                    ' late-bound. A value of 1 gives a pink background and 2 gives light
                    ' goldenrod. Any other value leaves the row's background as it was.
                    If 彙總_dgv_6("層級", i).Value = 1 Then
                        彙總_dgv_6.Rows(i).DefaultCellStyle.BackColor = Color.LightPink
                    ElseIf 彙總_dgv_6("層級", i).Value = 2 Then
                        彙總_dgv_6.Rows(i).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                    End If

                    ' A 抵銷 value of True gives red text and False gives blue text. Any other value
                    ' leaves the row's text colour unchanged.
                    If 彙總_dgv_6("抵銷", i).Value = True Then
                        彙總_dgv_6.Rows(i).DefaultCellStyle.ForeColor = Color.Red
                    ElseIf 彙總_dgv_6("抵銷", i).Value = False Then
                        彙總_dgv_6.Rows(i).DefaultCellStyle.ForeColor = Color.Blue '藍字
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same separator and restyling logic as the 彙總_dgv_6 handler, applied to 彙總_dgv_7. Every row
    ''' index, cell lookup and width here refers to this grid alone.
    ''' </summary>
    Private Sub DataGridView7_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles 彙總_dgv_7.RowPostPaint
        ' Each handler has its own pair of Static pens, so no pen is shared between grids.
        Static Pen1 As Pen = New Pen(Color.Blue, 2)  '自己設定。
        Static Pen2 As Pen = New Pen(Color.Red, 2)    '自己設定。

        ' 如果現在的最後一列，那就沒有下一列和它比較相異點，所以直接離開這個程式。
        If e.RowIndex = 彙總_dgv_7.Rows.Count - 1 Then Exit Sub

        ' 比較現在和它的下一列，如果有類別不同的現象，那就畫一條線，表示比較大的類別已經結束, 這個部份是我的資料帶來的效果，你可以不必理睬。
        If 彙總_dgv_7(1, e.RowIndex).Value.ToString() <> 彙總_dgv_7(1, e.RowIndex + 1).Value.ToString() Then
            ' 這幾行語法是表示： 如果顯示列號，那就要偏左邊一點，否則就可以貼齊左邊。
            Dim x As Integer = CInt(IIf(彙總_dgv_7.RowHeadersVisible, 彙總_dgv_7.RowHeadersWidth, 0))
            ' Last pixel inside the row, computed as Top + Height - 1.
            Dim y As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
            ' End x of the line: the visible column widths after the row header, minus the
            ' horizontal scroll offset.
            Dim width As Integer = x + 彙總_dgv_7.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 彙總_dgv_7.HorizontalScrollingOffset
            e.Graphics.DrawLine(Pen1, x, y, width, y)
        Else

            ' 如果在同一個 類別 裡面，但 產品名稱 不同，就畫另外一條線。
            If 彙總_dgv_7(2, e.RowIndex).Value.ToString() <> 彙總_dgv_7(2, e.RowIndex + 1).Value.ToString() Then
                Dim x As Integer = CInt(IIf(彙總_dgv_7.RowHeadersVisible, 彙總_dgv_7.RowHeadersWidth, 0))
                Dim y As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
                Dim width As Integer = x + 彙總_dgv_7.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 彙總_dgv_7.HorizontalScrollingOffset
                e.Graphics.DrawLine(Pen2, x, y, width, y)
            Else

                ' Restyles every row of 彙總_dgv_7 from its 層級 and 抵銷 cells. This is reached only
                ' when the painted row matches the next row in both columns 1 and 2.
                For i As Integer = 0 To 彙總_dgv_7.Rows.Count - 1
                    If 彙總_dgv_7("層級", i).Value = 1 Then
                        彙總_dgv_7.Rows(i).DefaultCellStyle.BackColor = Color.LightPink
                    ElseIf 彙總_dgv_7("層級", i).Value = 2 Then
                        彙總_dgv_7.Rows(i).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                    End If

                    If 彙總_dgv_7("抵銷", i).Value = True Then
                        彙總_dgv_7.Rows(i).DefaultCellStyle.ForeColor = Color.Red
                    ElseIf 彙總_dgv_7("抵銷", i).Value = False Then
                        彙總_dgv_7.Rows(i).DefaultCellStyle.ForeColor = Color.Blue '藍字
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same logic for 彙總_dgv_8. The last row returns early because row e.RowIndex + 1 would not
    ''' exist.
    ''' </summary>
    Private Sub DataGridView8_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles 彙總_dgv_8.RowPostPaint
        Static Pen1 As Pen = New Pen(Color.Blue, 2)  '自己設定。
        Static Pen2 As Pen = New Pen(Color.Red, 2)    '自己設定。

        ' 如果現在的最後一列，那就沒有下一列和它比較相異點，所以直接離開這個程式。
        If e.RowIndex = 彙總_dgv_8.Rows.Count - 1 Then Exit Sub

        ' 比較現在和它的下一列，如果有類別不同的現象，那就畫一條線，表示比較大的類別已經結束, 這個部份是我的資料帶來的效果，你可以不必理睬。
        If 彙總_dgv_8(1, e.RowIndex).Value.ToString() <> 彙總_dgv_8(1, e.RowIndex + 1).Value.ToString() Then
            ' 這幾行語法是表示： 如果顯示列號，那就要偏左邊一點，否則就可以貼齊左邊。
            Dim x As Integer = CInt(IIf(彙總_dgv_8.RowHeadersVisible, 彙總_dgv_8.RowHeadersWidth, 0))
            ' Bottom pixel inside the row, so the 2-pixel line sits on the border with the next
            ' row.
            Dim y As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
            ' End x coordinate for the line, adjusted for horizontal scrolling.
            Dim width As Integer = x + 彙總_dgv_8.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 彙總_dgv_8.HorizontalScrollingOffset
            e.Graphics.DrawLine(Pen1, x, y, width, y)
        Else

            ' 如果在同一個 類別 裡面，但 產品名稱 不同，就畫另外一條線。
            If 彙總_dgv_8(2, e.RowIndex).Value.ToString() <> 彙總_dgv_8(2, e.RowIndex + 1).Value.ToString() Then
                Dim x As Integer = CInt(IIf(彙總_dgv_8.RowHeadersVisible, 彙總_dgv_8.RowHeadersWidth, 0))
                Dim y As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
                Dim width As Integer = x + 彙總_dgv_8.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 彙總_dgv_8.HorizontalScrollingOffset
                e.Graphics.DrawLine(Pen2, x, y, width, y)
            Else

                ' Full-grid recolour for 彙總_dgv_8, using the same colour mapping as the other
                ' handlers.
                For i As Integer = 0 To 彙總_dgv_8.Rows.Count - 1
                    If 彙總_dgv_8("層級", i).Value = 1 Then
                        彙總_dgv_8.Rows(i).DefaultCellStyle.BackColor = Color.LightPink
                    ElseIf 彙總_dgv_8("層級", i).Value = 2 Then
                        彙總_dgv_8.Rows(i).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                    End If

                    If 彙總_dgv_8("抵銷", i).Value = True Then
                        彙總_dgv_8.Rows(i).DefaultCellStyle.ForeColor = Color.Red
                    ElseIf 彙總_dgv_8("抵銷", i).Value = False Then
                        彙總_dgv_8.Rows(i).DefaultCellStyle.ForeColor = Color.Blue '藍字
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same logic for 彙總_dgv_9. Columns 1 and 2 are compared by their ToString text, so two values
    ''' with the same text count as equal.
    ''' </summary>
    Private Sub DataGridView9_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles 彙總_dgv_9.RowPostPaint
        Static Pen1 As Pen = New Pen(Color.Blue, 2)  '自己設定。
        Static Pen2 As Pen = New Pen(Color.Red, 2)    '自己設定。

        ' 如果現在的最後一列，那就沒有下一列和它比較相異點，所以直接離開這個程式。
        If e.RowIndex = 彙總_dgv_9.Rows.Count - 1 Then Exit Sub

        ' 比較現在和它的下一列，如果有類別不同的現象，那就畫一條線，表示比較大的類別已經結束, 這個部份是我的資料帶來的效果，你可以不必理睬。
        If 彙總_dgv_9(1, e.RowIndex).Value.ToString() <> 彙總_dgv_9(1, e.RowIndex + 1).Value.ToString() Then
            ' 這幾行語法是表示： 如果顯示列號，那就要偏左邊一點，否則就可以貼齊左邊。
            Dim x As Integer = CInt(IIf(彙總_dgv_9.RowHeadersVisible, 彙總_dgv_9.RowHeadersWidth, 0))
            ' Last pixel row of the painted row.
            Dim y As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
            ' Right end of the line: row-header offset plus visible column widths, minus scroll.
            Dim width As Integer = x + 彙總_dgv_9.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 彙總_dgv_9.HorizontalScrollingOffset
            e.Graphics.DrawLine(Pen1, x, y, width, y)
        Else

            ' 如果在同一個 類別 裡面，但 產品名稱 不同，就畫另外一條線。
            If 彙總_dgv_9(2, e.RowIndex).Value.ToString() <> 彙總_dgv_9(2, e.RowIndex + 1).Value.ToString() Then
                Dim x As Integer = CInt(IIf(彙總_dgv_9.RowHeadersVisible, 彙總_dgv_9.RowHeadersWidth, 0))
                Dim y As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
                Dim width As Integer = x + 彙總_dgv_9.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 彙總_dgv_9.HorizontalScrollingOffset
                e.Graphics.DrawLine(Pen2, x, y, width, y)
            Else

                ' Recolours all rows of 彙總_dgv_9. Rows with 層級 other than 1 or 2 keep their
                ' previous background.
                For i As Integer = 0 To 彙總_dgv_9.Rows.Count - 1
                    If 彙總_dgv_9("層級", i).Value = 1 Then
                        彙總_dgv_9.Rows(i).DefaultCellStyle.BackColor = Color.LightPink
                    ElseIf 彙總_dgv_9("層級", i).Value = 2 Then
                        彙總_dgv_9.Rows(i).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                    End If

                    If 彙總_dgv_9("抵銷", i).Value = True Then
                        彙總_dgv_9.Rows(i).DefaultCellStyle.ForeColor = Color.Red
                    ElseIf 彙總_dgv_9("抵銷", i).Value = False Then
                        彙總_dgv_9.Rows(i).DefaultCellStyle.ForeColor = Color.Blue '藍字
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same logic for 彙總_dgv_10.
    ''' </summary>
    Private Sub DataGridView10_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles 彙總_dgv_10.RowPostPaint
        Static Pen1 As Pen = New Pen(Color.Blue, 2)  '自己設定。
        Static Pen2 As Pen = New Pen(Color.Red, 2)    '自己設定。

        ' 如果現在的最後一列，那就沒有下一列和它比較相異點，所以直接離開這個程式。
        If e.RowIndex = 彙總_dgv_10.Rows.Count - 1 Then Exit Sub

        ' 比較現在和它的下一列，如果有類別不同的現象，那就畫一條線，表示比較大的類別已經結束, 這個部份是我的資料帶來的效果，你可以不必理睬。
        If 彙總_dgv_10(1, e.RowIndex).Value.ToString() <> 彙總_dgv_10(1, e.RowIndex + 1).Value.ToString() Then
            ' 這幾行語法是表示： 如果顯示列號，那就要偏左邊一點，否則就可以貼齊左邊。
            Dim x As Integer = CInt(IIf(彙總_dgv_10.RowHeadersVisible, 彙總_dgv_10.RowHeadersWidth, 0))
            ' y is Top + Height - 1, the row's bottom pixel.
            Dim y As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
            ' End x, measured from the same start as x and reduced by the current horizontal
            ' scroll.
            Dim width As Integer = x + 彙總_dgv_10.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 彙總_dgv_10.HorizontalScrollingOffset
            e.Graphics.DrawLine(Pen1, x, y, width, y)
        Else

            ' 如果在同一個 類別 裡面，但 產品名稱 不同，就畫另外一條線。
            If 彙總_dgv_10(2, e.RowIndex).Value.ToString() <> 彙總_dgv_10(2, e.RowIndex + 1).Value.ToString() Then
                Dim x As Integer = CInt(IIf(彙總_dgv_10.RowHeadersVisible, 彙總_dgv_10.RowHeadersWidth, 0))
                Dim y As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
                Dim width As Integer = x + 彙總_dgv_10.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 彙總_dgv_10.HorizontalScrollingOffset
                e.Graphics.DrawLine(Pen2, x, y, width, y)
            Else

                ' Every row of 彙總_dgv_10 gets its background from 層級 and its text colour from 抵銷.
                For i As Integer = 0 To 彙總_dgv_10.Rows.Count - 1
                    If 彙總_dgv_10("層級", i).Value = 1 Then
                        彙總_dgv_10.Rows(i).DefaultCellStyle.BackColor = Color.LightPink
                    ElseIf 彙總_dgv_10("層級", i).Value = 2 Then
                        彙總_dgv_10.Rows(i).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                    End If

                    If 彙總_dgv_10("抵銷", i).Value = True Then
                        彙總_dgv_10.Rows(i).DefaultCellStyle.ForeColor = Color.Red
                    ElseIf 彙總_dgv_10("抵銷", i).Value = False Then
                        彙總_dgv_10.Rows(i).DefaultCellStyle.ForeColor = Color.Blue '藍字
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same logic for 彙總_dgv_11.
    ''' </summary>
    Private Sub DataGridView11_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles 彙總_dgv_11.RowPostPaint
        Static Pen1 As Pen = New Pen(Color.Blue, 2)  '自己設定。
        Static Pen2 As Pen = New Pen(Color.Red, 2)    '自己設定。

        ' 如果現在的最後一列，那就沒有下一列和它比較相異點，所以直接離開這個程式。
        If e.RowIndex = 彙總_dgv_11.Rows.Count - 1 Then Exit Sub

        ' 比較現在和它的下一列，如果有類別不同的現象，那就畫一條線，表示比較大的類別已經結束, 這個部份是我的資料帶來的效果，你可以不必理睬。
        If 彙總_dgv_11(1, e.RowIndex).Value.ToString() <> 彙總_dgv_11(1, e.RowIndex + 1).Value.ToString() Then
            ' 這幾行語法是表示： 如果顯示列號，那就要偏左邊一點，否則就可以貼齊左邊。
            Dim x As Integer = CInt(IIf(彙總_dgv_11.RowHeadersVisible, 彙總_dgv_11.RowHeadersWidth, 0))
            ' Bottom pixel of the row being painted.
            Dim y As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
            ' End x of the separator line.
            Dim width As Integer = x + 彙總_dgv_11.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 彙總_dgv_11.HorizontalScrollingOffset
            e.Graphics.DrawLine(Pen1, x, y, width, y)
        Else

            ' 如果在同一個 類別 裡面，但 產品名稱 不同，就畫另外一條線。
            If 彙總_dgv_11(2, e.RowIndex).Value.ToString() <> 彙總_dgv_11(2, e.RowIndex + 1).Value.ToString() Then
                Dim x As Integer = CInt(IIf(彙總_dgv_11.RowHeadersVisible, 彙總_dgv_11.RowHeadersWidth, 0))
                Dim y As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
                Dim width As Integer = x + 彙總_dgv_11.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 彙總_dgv_11.HorizontalScrollingOffset
                e.Graphics.DrawLine(Pen2, x, y, width, y)
            Else

                ' Restyles the whole of 彙總_dgv_11.
                For i As Integer = 0 To 彙總_dgv_11.Rows.Count - 1
                    If 彙總_dgv_11("層級", i).Value = 1 Then
                        彙總_dgv_11.Rows(i).DefaultCellStyle.BackColor = Color.LightPink
                    ElseIf 彙總_dgv_11("層級", i).Value = 2 Then
                        彙總_dgv_11.Rows(i).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                    End If

                    If 彙總_dgv_11("抵銷", i).Value = True Then
                        彙總_dgv_11.Rows(i).DefaultCellStyle.ForeColor = Color.Red
                    ElseIf 彙總_dgv_11("抵銷", i).Value = False Then
                        彙總_dgv_11.Rows(i).DefaultCellStyle.ForeColor = Color.Blue '藍字
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same logic for 彙總_dgv_12.
    ''' </summary>
    Private Sub DataGridView12_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles 彙總_dgv_12.RowPostPaint
        Static Pen1 As Pen = New Pen(Color.Blue, 2)  '自己設定。
        Static Pen2 As Pen = New Pen(Color.Red, 2)    '自己設定。

        ' 如果現在的最後一列，那就沒有下一列和它比較相異點，所以直接離開這個程式。
        If e.RowIndex = 彙總_dgv_12.Rows.Count - 1 Then Exit Sub

        ' 比較現在和它的下一列，如果有類別不同的現象，那就畫一條線，表示比較大的類別已經結束, 這個部份是我的資料帶來的效果，你可以不必理睬。
        If 彙總_dgv_12(1, e.RowIndex).Value.ToString() <> 彙總_dgv_12(1, e.RowIndex + 1).Value.ToString() Then
            ' 這幾行語法是表示： 如果顯示列號，那就要偏左邊一點，否則就可以貼齊左邊。
            Dim x As Integer = CInt(IIf(彙總_dgv_12.RowHeadersVisible, 彙總_dgv_12.RowHeadersWidth, 0))
            ' Bottom pixel of the row.
            Dim y As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
            ' End x of the line after horizontal scrolling.
            Dim width As Integer = x + 彙總_dgv_12.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 彙總_dgv_12.HorizontalScrollingOffset
            e.Graphics.DrawLine(Pen1, x, y, width, y)
        Else

            ' 如果在同一個 類別 裡面，但 產品名稱 不同，就畫另外一條線。
            If 彙總_dgv_12(2, e.RowIndex).Value.ToString() <> 彙總_dgv_12(2, e.RowIndex + 1).Value.ToString() Then
                Dim x As Integer = CInt(IIf(彙總_dgv_12.RowHeadersVisible, 彙總_dgv_12.RowHeadersWidth, 0))
                Dim y As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
                Dim width As Integer = x + 彙總_dgv_12.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 彙總_dgv_12.HorizontalScrollingOffset
                e.Graphics.DrawLine(Pen2, x, y, width, y)
            Else

                ' Restyles the whole of 彙總_dgv_12.
                For i As Integer = 0 To 彙總_dgv_12.Rows.Count - 1
                    If 彙總_dgv_12("層級", i).Value = 1 Then
                        彙總_dgv_12.Rows(i).DefaultCellStyle.BackColor = Color.LightPink
                    ElseIf 彙總_dgv_12("層級", i).Value = 2 Then
                        彙總_dgv_12.Rows(i).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                    End If

                    If 彙總_dgv_12("抵銷", i).Value = True Then
                        彙總_dgv_12.Rows(i).DefaultCellStyle.ForeColor = Color.Red
                    ElseIf 彙總_dgv_12("抵銷", i).Value = False Then
                        彙總_dgv_12.Rows(i).DefaultCellStyle.ForeColor = Color.Blue '藍字
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same logic for 彙總_dgv_13, the last of the grids handled this way.
    ''' </summary>
    Private Sub DataGridView13_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles 彙總_dgv_13.RowPostPaint
        Static Pen1 As Pen = New Pen(Color.Blue, 2)  '自己設定。
        Static Pen2 As Pen = New Pen(Color.Red, 2)    '自己設定。

        ' 如果現在的最後一列，那就沒有下一列和它比較相異點，所以直接離開這個程式。
        If e.RowIndex = 彙總_dgv_13.Rows.Count - 1 Then Exit Sub

        ' 比較現在和它的下一列，如果有類別不同的現象，那就畫一條線，表示比較大的類別已經結束, 這個部份是我的資料帶來的效果，你可以不必理睬。
        If 彙總_dgv_13(1, e.RowIndex).Value.ToString() <> 彙總_dgv_13(1, e.RowIndex + 1).Value.ToString() Then
            ' 這幾行語法是表示： 如果顯示列號，那就要偏左邊一點，否則就可以貼齊左邊。
            Dim x As Integer = CInt(IIf(彙總_dgv_13.RowHeadersVisible, 彙總_dgv_13.RowHeadersWidth, 0))
            ' Bottom pixel of the row.
            Dim y As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
            ' End x of the line.
            Dim width As Integer = x + 彙總_dgv_13.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 彙總_dgv_13.HorizontalScrollingOffset
            e.Graphics.DrawLine(Pen1, x, y, width, y)
        Else

            ' 如果在同一個 類別 裡面，但 產品名稱 不同，就畫另外一條線。
            If 彙總_dgv_13(2, e.RowIndex).Value.ToString() <> 彙總_dgv_13(2, e.RowIndex + 1).Value.ToString() Then
                Dim x As Integer = CInt(IIf(彙總_dgv_13.RowHeadersVisible, 彙總_dgv_13.RowHeadersWidth, 0))
                Dim y As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
                Dim width As Integer = x + 彙總_dgv_13.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 彙總_dgv_13.HorizontalScrollingOffset
                e.Graphics.DrawLine(Pen2, x, y, width, y)
            Else

                ' Restyles the whole of 彙總_dgv_13.
                For i As Integer = 0 To 彙總_dgv_13.Rows.Count - 1
                    If 彙總_dgv_13("層級", i).Value = 1 Then
                        彙總_dgv_13.Rows(i).DefaultCellStyle.BackColor = Color.LightPink
                    ElseIf 彙總_dgv_13("層級", i).Value = 2 Then
                        彙總_dgv_13.Rows(i).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                    End If

                    If 彙總_dgv_13("抵銷", i).Value = True Then
                        彙總_dgv_13.Rows(i).DefaultCellStyle.ForeColor = Color.Red
                    ElseIf 彙總_dgv_13("抵銷", i).Value = False Then
                        彙總_dgv_13.Rows(i).DefaultCellStyle.ForeColor = Color.Blue '藍字
                    End If
                Next
            End If
        End If
    End Sub


    ''' <summary>
    ''' Despite its name, this handles the Scroll event of 彙總_dgv_1. It copies that grid's top
    ''' visible row index to grids 2 to 13, so only 彙總_dgv_1 drives vertical scrolling. Horizontal
    ''' offsets are not copied. Each target grid needs a row at the copied index for its assignment
    ''' to take.
    ''' </summary>
    Private Sub DataGridView2_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles 彙總_dgv_1.Scroll
        彙總_dgv_2.FirstDisplayedScrollingRowIndex = 彙總_dgv_1.FirstDisplayedScrollingRowIndex
        彙總_dgv_3.FirstDisplayedScrollingRowIndex = 彙總_dgv_1.FirstDisplayedScrollingRowIndex
        彙總_dgv_4.FirstDisplayedScrollingRowIndex = 彙總_dgv_1.FirstDisplayedScrollingRowIndex
        彙總_dgv_5.FirstDisplayedScrollingRowIndex = 彙總_dgv_1.FirstDisplayedScrollingRowIndex
        彙總_dgv_6.FirstDisplayedScrollingRowIndex = 彙總_dgv_1.FirstDisplayedScrollingRowIndex
        彙總_dgv_7.FirstDisplayedScrollingRowIndex = 彙總_dgv_1.FirstDisplayedScrollingRowIndex
        彙總_dgv_8.FirstDisplayedScrollingRowIndex = 彙總_dgv_1.FirstDisplayedScrollingRowIndex
        彙總_dgv_9.FirstDisplayedScrollingRowIndex = 彙總_dgv_1.FirstDisplayedScrollingRowIndex
        彙總_dgv_10.FirstDisplayedScrollingRowIndex = 彙總_dgv_1.FirstDisplayedScrollingRowIndex
        彙總_dgv_11.FirstDisplayedScrollingRowIndex = 彙總_dgv_1.FirstDisplayedScrollingRowIndex
        彙總_dgv_12.FirstDisplayedScrollingRowIndex = 彙總_dgv_1.FirstDisplayedScrollingRowIndex
        彙總_dgv_13.FirstDisplayedScrollingRowIndex = 彙總_dgv_1.FirstDisplayedScrollingRowIndex
    End Sub

    ''' <summary>
    ''' Shows whether the item picked in ComboBox2 is a debit or a credit, writing the result into
    ''' 項_tb_1.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        全域變數.PA1 = ComboBox2.Text

        ' PA1 is set just before this call, and the reply is read from SQL_Module.dr straight
        ' after it. The handler therefore relies on this call leaving that shared reader
        ' positioned before its first row.
        SQL_財務系統管理.SQL_營運成本收支_決算表_彙總借貸()

        ' Read moves to the first row. If there are no rows it returns False and the box is
        ' cleared. Only the first row is looked at, and any further rows are ignored.
        If SQL_Module.dr.Read Then
            ' A 抵銷科目 value of True shows 貸 and False shows 借. If the value is neither, the box
            ' keeps its old text.
            If SQL_Module.dr("抵銷科目") = True Then
                項_tb_1.Text = "貸"
            ElseIf SQL_Module.dr("抵銷科目") = False Then
                項_tb_1.Text = "借"
            End If
        Else
            項_tb_1.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Same lookup for ComboBox3, with the result shown in 項_tb_2. It overwrites the same shared
    ''' PA1 as the other two combo handlers.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox3.SelectedIndexChanged
        全域變數.PA1 = ComboBox3.Text

        ' Reuses the same query call, so PA1 must already hold ComboBox3's text when it runs.
        SQL_財務系統管理.SQL_營運成本收支_決算表_彙總借貸()

        ' No row clears 項_tb_2; otherwise the first row decides the text.
        If SQL_Module.dr.Read Then
            ' True maps to 貸 and False maps to 借, the same mapping as the other two boxes.
            If SQL_Module.dr("抵銷科目") = True Then
                項_tb_2.Text = "貸"
            ElseIf SQL_Module.dr("抵銷科目") = False Then
                項_tb_2.Text = "借"
            End If
        Else
            項_tb_2.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Same lookup for ComboBox4, with the result shown in 項_tb_3.
    ''' </summary>
    Private Sub ComboBox4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox4.SelectedIndexChanged
        全域變數.PA1 = ComboBox4.Text

        ' Runs after PA1 is set from ComboBox4.Text and before the shared reader is read.
        SQL_財務系統管理.SQL_營運成本收支_決算表_彙總借貸()

        ' An empty result clears 項_tb_3.
        If SQL_Module.dr.Read Then
            ' 貸 for True and 借 for False. Any other value leaves 項_tb_3 unchanged.
            If SQL_Module.dr("抵銷科目") = True Then
                項_tb_3.Text = "貸"
            ElseIf SQL_Module.dr("抵銷科目") = False Then
                項_tb_3.Text = "借"
            End If
        Else
            項_tb_3.Text = ""
        End If
    End Sub

End Class
End Namespace

' Marks group boundaries and colours rows in eight summary grids (彙總_dgv_6 to 彙總_dgv_13), keeps
' twelve grids scrolled in step with 彙總_dgv_1, and fills three 借/貸 text boxes from combo box
' choices. Each RowPostPaint handler compares the painted row with the row below it. If column 1
' changes it draws a blue line, and if only column 2 changes it draws a red line. Otherwise it
' restyles every row by its 層級 and 抵銷 values. The combo box handlers share two fields with the
' rest of the class: they assign PA1 before calling SQL_財務系統管理.SQL_營運成本收支_決算表_彙總借貸, and they read
' the shared reader dr after that call.
Imports System.Data.SqlClient
Imports System.Threading '進度條

Namespace ZENLATO
Partial Public Class 營運成本收支_決算表
    Inherits Form

    ''' <summary>
    ''' Runs after each row of 彙總_dgv_6 is painted. The handler draws a separator under e.RowIndex
    ''' by comparing it with e.RowIndex + 1, so the grid's rows must already be sorted by column 1
    ''' and then column 2 for the lines to mark whole groups.
    ''' </summary>
    Private Sub DataGridView6_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles 彙總_dgv_6.RowPostPaint
        ' Both pens are 2 pixels wide and are created on every row paint. The Using block disposes
        ' them on every exit, including the early Return just below.
        Using pen As New Pen(Color.Blue, 2), pen2 As New Pen(Color.Red, 2)
        ' The last row has no next row to compare with, so nothing is drawn under it. This Return
        ' also means the restyling loop below never runs when the last row paints.
        If e.RowIndex = 彙總_dgv_6.Rows.Count - 1 Then Return

        ' This compares column 1 as text, and a DBNull cell compares as an empty string. For
        ' example, if column 1 reads "A", "A", "B" in rows 0 to 2, the blue line appears only
        ' under row 1.
        If 彙總_dgv_6(1, e.RowIndex).Value.ToString <> 彙總_dgv_6(1, e.RowIndex + 1).Value.ToString Then
            ' The line starts after the row header when headers are shown, so it covers only the
            ' data cells. IIf returns an Object that is converted to Integer here.
            Dim startX As Integer = IIf(彙總_dgv_6.RowHeadersVisible, 彙總_dgv_6.RowHeadersWidth, 0)
            ' Top + Height - 1 is the last pixel row inside the row's bounds. For example, Top 44
            ' and Height 22 give y = 65, so the line sits on the row's own bottom edge and the
            ' next row does not paint over it.
            Dim startY As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
            ' The line ends at the right edge of the visible columns, shifted left by the
            ' horizontal scroll. For example, a header width of 41, visible columns totalling 600
            ' and a scroll offset of 100 give endX = 41 + 600 - 100 = 541.
            Dim endX As Integer = startX + 彙總_dgv_6.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 彙總_dgv_6.HorizontalScrollingOffset
            e.Graphics.DrawLine(pen, startX, startY, endX, startY)
        ElseIf 彙總_dgv_6(2, e.RowIndex).Value.ToString <> 彙總_dgv_6(2, e.RowIndex + 1).Value.ToString Then
            Dim startX As Integer = IIf(彙總_dgv_6.RowHeadersVisible, 彙總_dgv_6.RowHeadersWidth, 0)
            Dim startY As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
            Dim endX As Integer = startX + 彙總_dgv_6.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 彙總_dgv_6.HorizontalScrollingOffset
            e.Graphics.DrawLine(pen2, startX, startY, endX, startY)
        Else
            ' This branch runs when neither column changes. It restyles every row of the grid, not
            ' just e.RowIndex, so the whole grid is restyled each time such a row is painted.
            For i As Integer = 0 To 彙總_dgv_6.Rows.Count - 1
                ' 層級 1 gives a pink background and 層級 2 a light yellow one. Any other level leaves
                ' the row's existing BackColor unchanged, because there is no reset branch.
                If 彙總_dgv_6.Item("層級", i).Value = 1 Then
                    彙總_dgv_6.Rows(i).DefaultCellStyle.BackColor = Color.LightPink
                ElseIf 彙總_dgv_6.Item("層級", i).Value = 2 Then
                    彙總_dgv_6.Rows(i).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                End If
                ' An offset row (抵銷 True) gets red text and a non-offset row gets blue text. The
                ' comparison is late-bound on the cell's Object value.
                If 彙總_dgv_6.Item("抵銷", i).Value = True Then
                    彙總_dgv_6.Rows(i).DefaultCellStyle.ForeColor = Color.Red
                ElseIf 彙總_dgv_6.Item("抵銷", i).Value = False Then
                    彙總_dgv_6.Rows(i).DefaultCellStyle.ForeColor = Color.Blue
                End If
            Next
        End If
        End Using

    End Sub

    ''' <summary>
    ''' This handler applies the same boundary and colouring rules as the 彙總_dgv_6 handler, but to
    ''' 彙總_dgv_7. Each copy names its own grid directly, so any change to the rules has to be
    ''' repeated in all eight handlers.
    ''' </summary>
    Private Sub DataGridView7_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles 彙總_dgv_7.RowPostPaint
        Using pen As New Pen(Color.Blue, 2), pen2 As New Pen(Color.Red, 2)
        ' As in the other copies, the last row of 彙總_dgv_7 is skipped because it has no following
        ' row to compare with.
        If e.RowIndex = 彙總_dgv_7.Rows.Count - 1 Then Return

        If 彙總_dgv_7(1, e.RowIndex).Value.ToString <> 彙總_dgv_7(1, e.RowIndex + 1).Value.ToString Then
            Dim startX As Integer = IIf(彙總_dgv_7.RowHeadersVisible, 彙總_dgv_7.RowHeadersWidth, 0)
            Dim startY As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
            Dim endX As Integer = startX + 彙總_dgv_7.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 彙總_dgv_7.HorizontalScrollingOffset
            e.Graphics.DrawLine(pen, startX, startY, endX, startY)
        ElseIf 彙總_dgv_7(2, e.RowIndex).Value.ToString <> 彙總_dgv_7(2, e.RowIndex + 1).Value.ToString Then
            Dim startX As Integer = IIf(彙總_dgv_7.RowHeadersVisible, 彙總_dgv_7.RowHeadersWidth, 0)
            Dim startY As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
            Dim endX As Integer = startX + 彙總_dgv_7.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 彙總_dgv_7.HorizontalScrollingOffset
            e.Graphics.DrawLine(pen2, startX, startY, endX, startY)
        Else
            ' The restyling loop goes over all of 彙總_dgv_7, using its own 層級 and 抵銷 columns. Those
            ' column names must therefore exist in this grid as well.
            For i As Integer = 0 To 彙總_dgv_7.Rows.Count - 1
                If 彙總_dgv_7.Item("層級", i).Value = 1 Then
                    彙總_dgv_7.Rows(i).DefaultCellStyle.BackColor = Color.LightPink
                ElseIf 彙總_dgv_7.Item("層級", i).Value = 2 Then
                    彙總_dgv_7.Rows(i).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                End If
                If 彙總_dgv_7.Item("抵銷", i).Value = True Then
                    彙總_dgv_7.Rows(i).DefaultCellStyle.ForeColor = Color.Red
                ElseIf 彙總_dgv_7.Item("抵銷", i).Value = False Then
                    彙總_dgv_7.Rows(i).DefaultCellStyle.ForeColor = Color.Blue
                End If
            Next
        End If
        End Using

    End Sub
    ''' <summary>
    ''' This is the same logic applied to 彙總_dgv_8. A blue line marks a change in column 1 and a red
    ''' line a change in column 2 only.
    ''' </summary>
    Private Sub DataGridView8_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles 彙總_dgv_8.RowPostPaint
        Using pen As New Pen(Color.Blue, 2), pen2 As New Pen(Color.Red, 2)
        If e.RowIndex = 彙總_dgv_8.Rows.Count - 1 Then Return

        ' Columns 1 and 2 are addressed by index, so reordering the columns of 彙總_dgv_8 would
        ' change which values define the groups.
        If 彙總_dgv_8(1, e.RowIndex).Value.ToString <> 彙總_dgv_8(1, e.RowIndex + 1).Value.ToString Then
            Dim startX As Integer = IIf(彙總_dgv_8.RowHeadersVisible, 彙總_dgv_8.RowHeadersWidth, 0)
            Dim startY As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
            Dim endX As Integer = startX + 彙總_dgv_8.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 彙總_dgv_8.HorizontalScrollingOffset
            e.Graphics.DrawLine(pen, startX, startY, endX, startY)
        ElseIf 彙總_dgv_8(2, e.RowIndex).Value.ToString <> 彙總_dgv_8(2, e.RowIndex + 1).Value.ToString Then
            Dim startX As Integer = IIf(彙總_dgv_8.RowHeadersVisible, 彙總_dgv_8.RowHeadersWidth, 0)
            Dim startY As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
            Dim endX As Integer = startX + 彙總_dgv_8.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 彙總_dgv_8.HorizontalScrollingOffset
            e.Graphics.DrawLine(pen2, startX, startY, endX, startY)
        Else
            ' As in the 彙總_dgv_6 handler, 層級 values other than 1 and 2 leave the row's background
            ' as it was.
            For i As Integer = 0 To 彙總_dgv_8.Rows.Count - 1
                If 彙總_dgv_8.Item("層級", i).Value = 1 Then
                    彙總_dgv_8.Rows(i).DefaultCellStyle.BackColor = Color.LightPink
                ElseIf 彙總_dgv_8.Item("層級", i).Value = 2 Then
                    彙總_dgv_8.Rows(i).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                End If
                If 彙總_dgv_8.Item("抵銷", i).Value = True Then
                    彙總_dgv_8.Rows(i).DefaultCellStyle.ForeColor = Color.Red
                ElseIf 彙總_dgv_8.Item("抵銷", i).Value = False Then
                    彙總_dgv_8.Rows(i).DefaultCellStyle.ForeColor = Color.Blue
                End If
            Next
        End If
        End Using

    End Sub

    ''' <summary>
    ''' This is the same boundary and colouring logic applied to 彙總_dgv_9.
    ''' </summary>
    Private Sub DataGridView9_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles 彙總_dgv_9.RowPostPaint
        Using pen As New Pen(Color.Blue, 2), pen2 As New Pen(Color.Red, 2)
        If e.RowIndex = 彙總_dgv_9.Rows.Count - 1 Then Return

        If 彙總_dgv_9(1, e.RowIndex).Value.ToString <> 彙總_dgv_9(1, e.RowIndex + 1).Value.ToString Then
            Dim startX As Integer = IIf(彙總_dgv_9.RowHeadersVisible, 彙總_dgv_9.RowHeadersWidth, 0)
            Dim startY As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
            ' endX subtracts HorizontalScrollingOffset, so when 彙總_dgv_9 is scrolled sideways the
            ' line still ends at the visible right edge of its columns.
            Dim endX As Integer = startX + 彙總_dgv_9.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 彙總_dgv_9.HorizontalScrollingOffset
            e.Graphics.DrawLine(pen, startX, startY, endX, startY)
        ElseIf 彙總_dgv_9(2, e.RowIndex).Value.ToString <> 彙總_dgv_9(2, e.RowIndex + 1).Value.ToString Then
            Dim startX As Integer = IIf(彙總_dgv_9.RowHeadersVisible, 彙總_dgv_9.RowHeadersWidth, 0)
            Dim startY As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
            Dim endX As Integer = startX + 彙總_dgv_9.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 彙總_dgv_9.HorizontalScrollingOffset
            e.Graphics.DrawLine(pen2, startX, startY, endX, startY)
        Else
            For i As Integer = 0 To 彙總_dgv_9.Rows.Count - 1
                If 彙總_dgv_9.Item("層級", i).Value = 1 Then
                    彙總_dgv_9.Rows(i).DefaultCellStyle.BackColor = Color.LightPink
                ElseIf 彙總_dgv_9.Item("層級", i).Value = 2 Then
                    彙總_dgv_9.Rows(i).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                End If
                If 彙總_dgv_9.Item("抵銷", i).Value = True Then
                    彙總_dgv_9.Rows(i).DefaultCellStyle.ForeColor = Color.Red
                ElseIf 彙總_dgv_9.Item("抵銷", i).Value = False Then
                    彙總_dgv_9.Rows(i).DefaultCellStyle.ForeColor = Color.Blue
                End If
            Next
        End If
        End Using

    End Sub

    ''' <summary>
    ''' This is the same boundary and colouring logic applied to 彙總_dgv_10.
    ''' </summary>
    Private Sub DataGridView10_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles 彙總_dgv_10.RowPostPaint
        Using pen As New Pen(Color.Blue, 2), pen2 As New Pen(Color.Red, 2)
        If e.RowIndex = 彙總_dgv_10.Rows.Count - 1 Then Return

        If 彙總_dgv_10(1, e.RowIndex).Value.ToString <> 彙總_dgv_10(1, e.RowIndex + 1).Value.ToString Then
            Dim startX As Integer = IIf(彙總_dgv_10.RowHeadersVisible, 彙總_dgv_10.RowHeadersWidth, 0)
            Dim startY As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
            Dim endX As Integer = startX + 彙總_dgv_10.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 彙總_dgv_10.HorizontalScrollingOffset
            e.Graphics.DrawLine(pen, startX, startY, endX, startY)
        ElseIf 彙總_dgv_10(2, e.RowIndex).Value.ToString <> 彙總_dgv_10(2, e.RowIndex + 1).Value.ToString Then
            Dim startX As Integer = IIf(彙總_dgv_10.RowHeadersVisible, 彙總_dgv_10.RowHeadersWidth, 0)
            Dim startY As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
            Dim endX As Integer = startX + 彙總_dgv_10.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 彙總_dgv_10.HorizontalScrollingOffset
            e.Graphics.DrawLine(pen2, startX, startY, endX, startY)
        Else
            For i As Integer = 0 To 彙總_dgv_10.Rows.Count - 1
                If 彙總_dgv_10.Item("層級", i).Value = 1 Then
                    彙總_dgv_10.Rows(i).DefaultCellStyle.BackColor = Color.LightPink
                ElseIf 彙總_dgv_10.Item("層級", i).Value = 2 Then
                    彙總_dgv_10.Rows(i).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                End If
                ' Red text means 抵銷 is True and blue text means False, matching the other grids.
                If 彙總_dgv_10.Item("抵銷", i).Value = True Then
                    彙總_dgv_10.Rows(i).DefaultCellStyle.ForeColor = Color.Red
                ElseIf 彙總_dgv_10.Item("抵銷", i).Value = False Then
                    彙總_dgv_10.Rows(i).DefaultCellStyle.ForeColor = Color.Blue
                End If
            Next
        End If
        End Using

    End Sub

    ''' <summary>
    ''' This is the same boundary and colouring logic applied to 彙總_dgv_11.
    ''' </summary>
    Private Sub DataGridView11_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles 彙總_dgv_11.RowPostPaint
        Using pen As New Pen(Color.Blue, 2), pen2 As New Pen(Color.Red, 2)
        If e.RowIndex = 彙總_dgv_11.Rows.Count - 1 Then Return

        ' Here too the blue boundary needs the rows ordered by column 1, or the lines fall between
        ' rows of the same group.
        If 彙總_dgv_11(1, e.RowIndex).Value.ToString <> 彙總_dgv_11(1, e.RowIndex + 1).Value.ToString Then
            Dim startX As Integer = IIf(彙總_dgv_11.RowHeadersVisible, 彙總_dgv_11.RowHeadersWidth, 0)
            Dim startY As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
            Dim endX As Integer = startX + 彙總_dgv_11.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 彙總_dgv_11.HorizontalScrollingOffset
            e.Graphics.DrawLine(pen, startX, startY, endX, startY)
        ElseIf 彙總_dgv_11(2, e.RowIndex).Value.ToString <> 彙總_dgv_11(2, e.RowIndex + 1).Value.ToString Then
            Dim startX As Integer = IIf(彙總_dgv_11.RowHeadersVisible, 彙總_dgv_11.RowHeadersWidth, 0)
            Dim startY As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
            Dim endX As Integer = startX + 彙總_dgv_11.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 彙總_dgv_11.HorizontalScrollingOffset
            e.Graphics.DrawLine(pen2, startX, startY, endX, startY)
        Else
            For i As Integer = 0 To 彙總_dgv_11.Rows.Count - 1
                If 彙總_dgv_11.Item("層級", i).Value = 1 Then
                    彙總_dgv_11.Rows(i).DefaultCellStyle.BackColor = Color.LightPink
                ElseIf 彙總_dgv_11.Item("層級", i).Value = 2 Then
                    彙總_dgv_11.Rows(i).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                End If
                If 彙總_dgv_11.Item("抵銷", i).Value = True Then
                    彙總_dgv_11.Rows(i).DefaultCellStyle.ForeColor = Color.Red
                ElseIf 彙總_dgv_11.Item("抵銷", i).Value = False Then
                    彙總_dgv_11.Rows(i).DefaultCellStyle.ForeColor = Color.Blue
                End If
            Next
        End If
        End Using

    End Sub

    ''' <summary>
    ''' This is the same boundary and colouring logic applied to 彙總_dgv_12.
    ''' </summary>
    Private Sub DataGridView12_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles 彙總_dgv_12.RowPostPaint
        Using pen As New Pen(Color.Blue, 2), pen2 As New Pen(Color.Red, 2)
        If e.RowIndex = 彙總_dgv_12.Rows.Count - 1 Then Return

        If 彙總_dgv_12(1, e.RowIndex).Value.ToString <> 彙總_dgv_12(1, e.RowIndex + 1).Value.ToString Then
            Dim startX As Integer = IIf(彙總_dgv_12.RowHeadersVisible, 彙總_dgv_12.RowHeadersWidth, 0)
            Dim startY As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
            Dim endX As Integer = startX + 彙總_dgv_12.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 彙總_dgv_12.HorizontalScrollingOffset
            e.Graphics.DrawLine(pen, startX, startY, endX, startY)
        ElseIf 彙總_dgv_12(2, e.RowIndex).Value.ToString <> 彙總_dgv_12(2, e.RowIndex + 1).Value.ToString Then
            Dim startX As Integer = IIf(彙總_dgv_12.RowHeadersVisible, 彙總_dgv_12.RowHeadersWidth, 0)
            Dim startY As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
            Dim endX As Integer = startX + 彙總_dgv_12.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 彙總_dgv_12.HorizontalScrollingOffset
            e.Graphics.DrawLine(pen2, startX, startY, endX, startY)
        Else
            ' Every row of 彙總_dgv_12 is restyled here, as in the other copies.
            For i As Integer = 0 To 彙總_dgv_12.Rows.Count - 1
                If 彙總_dgv_12.Item("層級", i).Value = 1 Then
                    彙總_dgv_12.Rows(i).DefaultCellStyle.BackColor = Color.LightPink
                ElseIf 彙總_dgv_12.Item("層級", i).Value = 2 Then
                    彙總_dgv_12.Rows(i).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                End If
                If 彙總_dgv_12.Item("抵銷", i).Value = True Then
                    彙總_dgv_12.Rows(i).DefaultCellStyle.ForeColor = Color.Red
                ElseIf 彙總_dgv_12.Item("抵銷", i).Value = False Then
                    彙總_dgv_12.Rows(i).DefaultCellStyle.ForeColor = Color.Blue
                End If
            Next
        End If
        End Using

    End Sub

    ''' <summary>
    ''' This is the same boundary and colouring logic applied to 彙總_dgv_13, the last grid handled
    ''' this way.
    ''' </summary>
    Private Sub DataGridView13_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles 彙總_dgv_13.RowPostPaint
        Using pen As New Pen(Color.Blue, 2), pen2 As New Pen(Color.Red, 2)
        If e.RowIndex = 彙總_dgv_13.Rows.Count - 1 Then Return

        If 彙總_dgv_13(1, e.RowIndex).Value.ToString <> 彙總_dgv_13(1, e.RowIndex + 1).Value.ToString Then
            Dim startX As Integer = IIf(彙總_dgv_13.RowHeadersVisible, 彙總_dgv_13.RowHeadersWidth, 0)
            Dim startY As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
            Dim endX As Integer = startX + 彙總_dgv_13.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 彙總_dgv_13.HorizontalScrollingOffset
            e.Graphics.DrawLine(pen, startX, startY, endX, startY)
        ElseIf 彙總_dgv_13(2, e.RowIndex).Value.ToString <> 彙總_dgv_13(2, e.RowIndex + 1).Value.ToString Then
            Dim startX As Integer = IIf(彙總_dgv_13.RowHeadersVisible, 彙總_dgv_13.RowHeadersWidth, 0)
            Dim startY As Integer = e.RowBounds.Top + e.RowBounds.Height - 1
            Dim endX As Integer = startX + 彙總_dgv_13.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) - 彙總_dgv_13.HorizontalScrollingOffset
            ' A red line under a row of 彙總_dgv_13 means column 2 changes while column 1 stays the
            ' same.
            e.Graphics.DrawLine(pen2, startX, startY, endX, startY)
        Else
            For i As Integer = 0 To 彙總_dgv_13.Rows.Count - 1
                If 彙總_dgv_13.Item("層級", i).Value = 1 Then
                    彙總_dgv_13.Rows(i).DefaultCellStyle.BackColor = Color.LightPink
                ElseIf 彙總_dgv_13.Item("層級", i).Value = 2 Then
                    彙總_dgv_13.Rows(i).DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
                End If
                If 彙總_dgv_13.Item("抵銷", i).Value = True Then
                    彙總_dgv_13.Rows(i).DefaultCellStyle.ForeColor = Color.Red
                ElseIf 彙總_dgv_13.Item("抵銷", i).Value = False Then
                    彙總_dgv_13.Rows(i).DefaultCellStyle.ForeColor = Color.Blue
                End If
            Next
        End If
        End Using

    End Sub

    ''' <summary>
    ''' Only scrolling 彙總_dgv_1 moves the others: its first displayed row index is copied to
    ''' 彙總_dgv_2 through 彙總_dgv_13. Scrolling any other grid is not passed on. Each following grid
    ''' needs a displayable row at that index for the assignment to succeed.
    ''' </summary>
    Private Sub DataGridView2_Scroll(sender As Object, e As ScrollEventArgs) Handles 彙總_dgv_1.Scroll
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
    ''' Sets 項_tb_1 to 貸 or 借 for the account chosen in ComboBox2. PA1 must be assigned before the
    ''' query call, because it is the only value handed to it here.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        PA1 = ComboBox2.Text
        ' After this call the handler reads the shared dr, so the call is expected to leave dr
        ' positioned on the lookup result for PA1.
        SQL_財務系統管理.SQL_營運成本收支_決算表_彙總借貸()
        ' Only the first row is read. If no row comes back, the text box is cleared.
        If dr.Read Then
            ' An offset account (抵銷科目 True) shows 貸 and a non-offset account shows 借, matching the
            ' red and blue text used for 抵銷 in the grids.
            If dr("抵銷科目") = True Then
                項_tb_1.Text = "貸"
            ElseIf dr("抵銷科目") = False Then
                項_tb_1.Text = "借"
            End If
        Else
            項_tb_1.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Same lookup as the ComboBox2 handler, driven by ComboBox3 and writing to 項_tb_2. Because PA1
    ''' and dr are shared, each handler overwrites the previous handler's values.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox3.SelectedIndexChanged
        PA1 = ComboBox3.Text
        SQL_財務系統管理.SQL_營運成本收支_決算表_彙總借貸()
        ' If dr returns no row for ComboBox3's text, 項_tb_2 is cleared instead of keeping the
        ' previous side.
        If dr.Read Then
            If dr("抵銷科目") = True Then
                項_tb_2.Text = "貸"
            ElseIf dr("抵銷科目") = False Then
                項_tb_2.Text = "借"
            End If
        Else
            項_tb_2.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Same lookup again, driven by ComboBox4 and writing to 項_tb_3.
    ''' </summary>
    Private Sub ComboBox4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox4.SelectedIndexChanged
        PA1 = ComboBox4.Text
        SQL_財務系統管理.SQL_營運成本收支_決算表_彙總借貸()
        ' Here dr answers for ComboBox4's text, which was placed in PA1 just before the call.
        If dr.Read Then
            If dr("抵銷科目") = True Then
                項_tb_3.Text = "貸"
            ElseIf dr("抵銷科目") = False Then
                項_tb_3.Text = "借"
            End If
        Else
            項_tb_3.Text = ""
        End If
    End Sub

End Class
End Namespace

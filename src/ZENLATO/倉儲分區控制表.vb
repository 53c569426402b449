Imports System.Data.SqlClient

Namespace ZENLATO
Public Class 倉儲分區控制表


    ''' <summary>
    ''' One DataSet is reused for every reload of the grid, which is bound to its first table.
    ''' </summary>
    Dim ds As New DataSet

    ''' <summary>
    ''' Reloads the zone list. It unbinds the grid, empties ds, runs the list query and fills ds
    ''' through the shared adapter, then binds the first table and sets column weights of 50, 50 and
    ''' 100, so the query must return at least three columns.
    ''' </summary>
    Private Sub Set_清單1()
        倉編清單_dgv.DataSource = Nothing
        ' Clearing the DataSet before refilling keeps earlier rows from piling up on each reload.
        ds.Clear()
        倉編清單_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing   '設定標題可變行高
        倉編清單_dgv.ColumnHeadersHeight = 25
        倉編清單_dgv.AllowUserToAddRows = "false"
        倉編清單_dgv.RowTemplate.Height = 25

        SQL_倉儲系統管理.SQL_倉儲分區控制表清單()
        ' The shared adapter da is filled right after the list query call, so that call must leave
        ' da ready to fill.
        da.Fill(ds)
        倉編清單_dgv.DataSource = ds.Tables(0)
        ' The shared connection is closed after each query so the next helper call starts with it
        ' closed.
        conn.Close()

        倉編清單_dgv.Columns(0).FillWeight = 50
        倉編清單_dgv.Columns(1).FillWeight = 50
        倉編清單_dgv.Columns(2).FillWeight = 100
    End Sub
    ''' <summary>
    ''' Reads the latest zone code through the shared reader dr and writes the next code into the
    ''' code box, or N01 when no row exists. Only the last two characters are read, and because +
    ''' binds tighter than &amp;, "N0" &amp; 7 + 1 gives "N08".
    ''' </summary>
    Private Sub 編號推進()
        SQL_倉儲系統管理.SQL_倉儲分區控制表流水號最後一筆()
        If dr.Read = True Then
            倉明編號_tb.Text = dr("倉名編號")
            ' Worked example: "N07" gives "N08" with zero padding; "N09" reaches 9, so it becomes
            ' "N10" without the pad.
            If Val(Microsoft.VisualBasic.Right(倉明編號_tb.Text, 2)) < 9 Then
                倉明編號_tb.Text = "N0" & Val(Microsoft.VisualBasic.Right(倉明編號_tb.Text, 2)) + 1
            Else
                倉明編號_tb.Text = "N" & Val(Microsoft.VisualBasic.Right(倉明編號_tb.Text, 2)) + 1
            End If
        Else
            倉明編號_tb.Text = "N01"
        End If
        conn.Close()
    End Sub

    ''' <summary>
    ''' Load fills the list and locks the code box, so codes come only from the generator or a grid
    ''' click.
    ''' </summary>
    Private Sub 倉儲分區控制表_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Set_清單1()
        倉明編號_tb.Enabled = False

        ' Edit and delete are enabled only for one named user; everyone else can only add.
        If gUserName = "王大明" Then
            修改_bt.Enabled = True
            刪除_bt.Enabled = True
        Else
            修改_bt.Enabled = False
            刪除_bt.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Starting the timer on Shown delays the first code lookup until the form is on screen, and
    ''' the tick handler then runs it.
    ''' </summary>
    Private Sub 介面開啟_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        計算分流.Enabled = True
    End Sub

    ''' <summary>
    ''' Disabling the timer here makes the code generation run only once after the form is shown.
    ''' </summary>
    Private Sub 計算分流_Tick(sender As Object, e As EventArgs) Handles 計算分流.Tick
        Call 編號推進()
        計算分流.Enabled = False
    End Sub

    ''' <summary>
    ''' Copies columns 0, 1 and 2 of the clicked row into the level, code and name boxes, in the
    ''' order the list query returns them.
    ''' </summary>
    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 倉編清單_dgv.CellClick
        ' Row index -1 is the header row, which holds no zone data.
        If e.RowIndex = -1 Then
            Exit Sub
        End If
        倉級_cb.Text = 倉編清單_dgv.Item(0, e.RowIndex).Value.ToString
        倉明編號_tb.Text = 倉編清單_dgv.Item(1, e.RowIndex).Value.ToString
        倉名_tb.Text = 倉編清單_dgv.Item(2, e.RowIndex).Value.ToString

    End Sub

    ''' <summary>
    ''' Adding needs both a level and a name. The code is regenerated first, then both the name
    ''' (passed through the shared PA) and the code-name check must find no row before the insert
    ''' runs.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles 新增_bt.Click
        If 倉級_cb.Text = "" Or 倉名_tb.Text = "" Then
            MsgBox("資料不齊全。")
        Else

            編號推進()

            PA = 倉名_tb.Text
            SQL_跨介面共用.SQL_倉名編號取得()
            If dr.Read = True Then
                ' Each early exit closes the shared connection before showing the message.
                conn.Close()
                MsgBox("資料重複。")
            Else

                SQL_倉儲系統管理.SQL_倉儲分區控制表_倉名編號_資料重複驗證()
                If dr.Read = True Then
                    conn.Close()
                    MsgBox("資料重複。")
                Else
                    SQL_倉儲系統管理.SQL_倉儲分區控制表新增()
                    conn.Close()
                    MsgBox("新增完成。")
                    ' After an insert the code moves on to the next free value.
                    Call 編號推進()
                    倉名_tb.Text = ""
                    Set_清單1()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Editing runs the same two duplicate checks as adding, but it keeps the code taken from the
    ''' selected row and does not generate a new one.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles 修改_bt.Click
        '修改
        If 倉級_cb.Text = "" Or 倉名_tb.Text = "" Then
            MsgBox("資料不齊全。")
        Else
            PA = 倉名_tb.Text
            SQL_跨介面共用.SQL_倉名編號取得()
            If dr.Read = True Then
                conn.Close()
                MsgBox("資料重複。")
            Else

                SQL_倉儲系統管理.SQL_倉儲分區控制表_倉名編號_資料重複驗證()
                If dr.Read = True Then
                    conn.Close()
                    MsgBox("資料重複。")
                Else
                    SQL_倉儲系統管理.SQL_倉儲分區控制表修改()
                    conn.Close()
                    MsgBox("修改完成。")
                    Set_清單1()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletion runs only when the user chooses OK. Afterwards the code box advances to the next
    ''' code and the list reloads.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles 刪除_bt.Click
        Dim Ans = MsgBox("確定要刪除該筆資料?", MsgBoxStyle.OkCancel)
        If Ans = MsgBoxResult.Ok Then
            SQL_倉儲系統管理.SQL_倉儲分區控制表刪除()
            conn.Close()
            MsgBox("刪除完成。")
            Call 編號推進()
            倉名_tb.Text = ""
            Set_清單1()
        End If
    End Sub

    ''' <summary>
    ''' Each button gets its tooltip text when the mouse enters it.
    ''' </summary>
    Private Sub 新增_bt_MouseEnter(sender As Object, e As EventArgs) Handles 新增_bt.MouseEnter
        ToolTip1.SetToolTip(新增_bt, "新增")
    End Sub

    Private Sub 修改_bt_MouseEnter(sender As Object, e As EventArgs) Handles 修改_bt.MouseEnter
        ToolTip1.SetToolTip(修改_bt, "修改")
    End Sub

    Private Sub 刪除_bt_MouseEnter(sender As Object, e As EventArgs) Handles 刪除_bt.MouseEnter
        ToolTip1.SetToolTip(刪除_bt, "刪除")
    End Sub

End Class
End Namespace

' Lists FTP folder assignments in a grid, fills the edit boxes from a clicked row, and lets the
' operator add, change or delete a record through shared SQL routines. Each button runs its
' routine, closes the shared connection, and then rebuilds the grid through Set_使用者清單, which
' refills the one DataSet from da.
Imports System.Data.SqlClient
Namespace DaltaVia
Public Class FTP資料夾管理
    Private ReadOnly ds As New DataSet
    Private Sub Set_使用者清單()

        資料夾清單_dgv.DataSource = Nothing

        ' Rows are cleared first so that Fill does not add a second copy of the list to Tables(0).
        ds.Clear()

        資料夾清單_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        資料夾清單_dgv.ColumnHeadersHeight = 25
        資料夾清單_dgv.AllowUserToAddRows = False

        Call SQL_跨介面共用.SQL_FTP資料夾路徑分配()
        ' Fill uses da as the preceding call leaves it, and the width settings below need at least
        ' four result columns.
        da.Fill(ds)
        資料夾清單_dgv.DataSource = ds.Tables(0)
        conn.Close()

        資料夾清單_dgv.Columns(0).Width = 70
        資料夾清單_dgv.Columns(1).Width = 200
        資料夾清單_dgv.Columns(2).Width = 200
        資料夾清單_dgv.Columns(3).Width = 70

    End Sub

    Private Sub FTP資料夾管理_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.MdiParent = My.Forms.ZENLATO
        Me.WindowState = FormWindowState.Maximized
        Me.AutoScroll = True

        Call Set_使用者清單()

        Target1 = Target
        FTP資料夾_wb.Url = New System.Uri(Target1)
    End Sub

    ''' <summary>
    ''' The column names read here must match those the query returns.
    ''' </summary>
    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 資料夾清單_dgv.CellClick
        If e.RowIndex = -1 Then Exit Sub    '如果滑鼠點擊的是標頭列的話，就不做任何處理，離開這個Sub

        資料夾名稱_tb.Text = 資料夾清單_dgv.Item("資料夾名稱", e.RowIndex).Value.ToString
        指定頁面_tb.Text = 資料夾清單_dgv.Item("指定頁面", e.RowIndex).Value.ToString
        備註_tb.Text = 資料夾清單_dgv.Item("備註", e.RowIndex).Value.ToString
        指定_tb.Text = 資料夾清單_dgv.Item("指定", e.RowIndex).Value.ToString

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles 新增_bt.Click

        Call SQL_資料庫系統管理.SQL_FTP資料夾管理新增()

        Call SQL_Module.conn.Close()

        Call Set_使用者清單()

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles 修改_bt.Click

        Call SQL_資料庫系統管理.SQL_FTP資料夾管理修改()

        Call SQL_Module.conn.Close()

        Call Set_使用者清單()

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles 刪除_bt.Click

        Dim result As MsgBoxResult = MsgBox("確定要刪除該筆資料?", MsgBoxStyle.OkCancel)  '提醒操作員確認是否刪除

        If result = MsgBoxResult.Ok Then

            Call SQL_資料庫系統管理.SQL_FTP資料夾管理刪除()

        End If

        ' The connection is closed and the grid reloaded even when the operator cancels.
        Call SQL_Module.conn.Close()

        Call Set_使用者清單()

    End Sub


End Class
End Namespace

' Shows a staff list in a grid, copies the clicked row's name and account into disabled boxes, and
' pairs a typed ID card number with that account. Set_人員清單 rebuilds the list on load and after
' every pairing attempt, reusing one DataSet.
Namespace DaltaVia
Public Class 員工ID卡系統配置設定
    Private ReadOnly ds1 As New DataSet
    Private Sub Set_人員清單()
        使用者清單_dgv.DataSource = Nothing
        ' Emptying the reused DataSet first keeps Fill from adding new rows onto the previous
        ' load.
        ds1.Clear()
        Me.使用者清單_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        Me.使用者清單_dgv.ColumnHeadersHeight = 25
        Me.使用者清單_dgv.AllowUserToAddRows = False
        SQL_人事系統管理.SQL_人員清單()
        da.Fill(ds1)
        使用者清單_dgv.DataSource = ds1.Tables(0)
        conn.Close()
        使用者清單_dgv.Columns(0).FillWeight = 150
        使用者清單_dgv.Columns(1).FillWeight = 150
        使用者清單_dgv.Columns(2).FillWeight = 150
    End Sub

    Private Sub 員工ID卡系統配置設定_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Set_人員清單()
        姓名_tb.Enabled = False
        帳號_tb.Enabled = False
        ID卡號_tb.Focus()

    End Sub

    Private Sub DataGridView2_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles 使用者清單_dgv.CellClick
        ' Header clicks report row index -1 and are ignored.
        If e.RowIndex = -1 Then

        Else
            姓名_tb.Text = 使用者清單_dgv.Item(0, e.RowIndex).Value.ToString
            帳號_tb.Text = 使用者清單_dgv.Item(1, e.RowIndex).Value.ToString
            ID卡號_tb.Focus()
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles 卡片配對_bt.Click
        If 姓名_tb.Text = "" Or 帳號_tb.Text = "" Or ID卡號_tb.Text = "" Then
            MsgBox("輸入資料有誤")
        Else
            SQL_人事系統管理.SQL_ID卡號註冊()
            conn.Close()
            MsgBox("卡片與系統帳號配對完成")
            ID卡號_tb.Text = ""
        End If
        ' Reloads even when validation failed.
        Set_人員清單()
        ID卡號_tb.Focus()
    End Sub
End Class
End Namespace

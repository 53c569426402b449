' Pairs an employee ID card number with a system account: the grid lists users, clicking a row
' fills the disabled name and account boxes, and the pair button registers the card through
' SQL_ID卡號註冊 and reloads the list.
Namespace ZENLATO
Public Class 員工ID卡系統配置設定

    Private Sub Set_人員清單()
        使用者清單_dgv.DataSource = Nothing
        ds1.Clear()
        使用者清單_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        使用者清單_dgv.ColumnHeadersHeight = 25
        使用者清單_dgv.AllowUserToAddRows = False
        ' SQL_人員清單 runs before da.Fill and conn is closed after it, so keep this order when
        ' editing.
        Call SQL_人員清單()
        da.Fill(ds1)                                                      '因資料來源有多次查詢以免重複增加，故需再次清除DataTable
        使用者清單_dgv.DataSource = ds1.Tables(0)
        conn.Close()
        使用者清單_dgv.Columns(0).FillWeight = 150
        使用者清單_dgv.Columns(1).FillWeight = 150
        使用者清單_dgv.Columns(2).FillWeight = 150
    End Sub


    Private ReadOnly ds1 As New System.Data.DataSet

    Private Sub 員工ID卡系統配置設定_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call Set_人員清單()
        姓名_tb.Enabled = False
        帳號_tb.Enabled = False
        ID卡號_tb.Focus()
    End Sub
    Private Sub DataGridView2_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles 使用者清單_dgv.CellClick
        Dim row As Integer = e.RowIndex
        ' RowIndex is -1 for a header click, which is ignored.
        If row = -1 Then

        Else
            姓名_tb.Text = 使用者清單_dgv.Item(0, row).Value.ToString
            帳號_tb.Text = 使用者清單_dgv.Item(1, row).Value.ToString
            ID卡號_tb.Focus()

        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles 卡片配對_bt.Click
        If 姓名_tb.Text = "" Or 帳號_tb.Text = "" Or ID卡號_tb.Text = "" Then
            MsgBox("輸入資料有誤")
        Else
            Call SQL_ID卡號註冊()
            conn.Close()
            MsgBox("卡片與系統帳號配對完成")
            ID卡號_tb.Text = ""

        End If

        ' Reloads the list and refocuses the card box whether or not the input passed validation.
        Call Set_人員清單()
        ID卡號_tb.Focus()
    End Sub

End Class
End Namespace

Namespace ZENLATO
Public Class 下拉清單_1
    ' 選擇清單: lists PPBB(0 To NN1) and hands the chosen entry back in PPAA.
    Private Sub 下拉清單_1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PPAA = ""
        清單_lb.Items.Clear()
        For i As Integer = 0 To NN1
            清單_lb.Items.Add(PPBB(i))
        Next
    End Sub

    Private Sub 確認_bt_Click(sender As Object, e As EventArgs) Handles 確認_bt.Click, 清單_lb.DoubleClick
        If 清單_lb.SelectedIndex >= 0 Then
            PPAA = 清單_lb.SelectedItem.ToString
        End If
        Me.Close()
    End Sub
End Class
End Namespace

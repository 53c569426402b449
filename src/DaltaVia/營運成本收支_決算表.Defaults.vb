' Each of four combo boxes looks up its selected text through SQL_營運成本收支_決算表_彙總借貸 and shows 貸 or 借
' in its paired 項_tb box, depending on the 抵銷科目 flag of the first row read from the shared reader
' dr. The save button writes one default per grid row through shared fields PA1, 布林1 and PA2, then
' fires the refresh menu item. The refresh reloads the defaults, rebuilds the lists and reapplies
' formatting.
Namespace DaltaVia
Partial Public Class 營運成本收支_決算表
    Inherits System.Windows.Forms.Form

    '------------------------------------------------------------------------------------預設合計檢核
    Private Sub ComboBox5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox5.SelectedIndexChanged
        ' PA1 is assigned before the query call, because it is the only value this handler
        ' prepares for that call.
        PA1 = ComboBox5.Text
        SQL_營運成本收支_決算表_彙總借貸()
        ' Only the first row is used. If no row is read, the text box is blanked, so a stale 借 or
        ' 貸 never stays shown.
        If dr.Read = True Then
            If dr("抵銷科目") = True Then
                項_tb_4.Text = "貸"
            ElseIf dr("抵銷科目") = False Then
                項_tb_4.Text = "借"
            End If
        Else
            項_tb_4.Text = ""
        End If
    End Sub
    Private Sub ComboBox6_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox6.SelectedIndexChanged
        PA1 = ComboBox6.Text
        SQL_營運成本收支_決算表_彙總借貸()
        If dr.Read = True Then
            If dr("抵銷科目") = True Then
                項_tb_5.Text = "貸"
            ElseIf dr("抵銷科目") = False Then
                項_tb_5.Text = "借"
            End If
        Else
            項_tb_5.Text = ""
        End If
    End Sub
    Private Sub ComboBox7_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox7.SelectedIndexChanged
        PA1 = ComboBox7.Text
        SQL_營運成本收支_決算表_彙總借貸()
        If dr.Read = True Then
            If dr("抵銷科目") = True Then
                項_tb_6.Text = "貸"
            ElseIf dr("抵銷科目") = False Then
                項_tb_6.Text = "借"
            End If
        Else
            項_tb_6.Text = ""
        End If
    End Sub
    Private Sub ComboBox8_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox8.SelectedIndexChanged
        PA1 = ComboBox8.Text
        SQL_營運成本收支_決算表_彙總借貸()
        If dr.Read = True Then
            If dr("抵銷科目") = True Then
                項_tb_7.Text = "貸"
            ElseIf dr("抵銷科目") = False Then
                項_tb_7.Text = "借"
            End If
        Else
            項_tb_7.Text = ""
        End If
    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles 預設合計存檔_bt.Click
        ' Row i pairs ComboBox(i+2) with CheckBox(i+1) and saves with PA2 = i+1. For example, row
        ' 0 uses ComboBox2 and CheckBox1 with PA2 = 1.
        For i As Integer = 0 To 彙總預設_dgv.Rows.Count - 1
            Dim c As ComboBox = Controls.Find("ComboBox" & i + 2, True)(0)
            Dim cb As CheckBox = Controls.Find("CheckBox" & i + 1, True)(0)
            PA1 = c.Text
            布林1 = cb.Checked
            PA2 = i + 1
            SQL_財務決算表合計預設修改()
            conn.Close()
        Next
        MsgBox("存檔完畢。")
        重新整理ToolStripMenuItem.PerformClick()
    End Sub
    '------------------------------------------------------------------------------------預設合計檢核
    Private Sub 重新整理ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 重新整理ToolStripMenuItem.Click
        合計預設值()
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
End Class
End Namespace

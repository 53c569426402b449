Imports System.Data.SqlClient
Imports ZENLATO.SQL_財務系統管理
Imports ZENLATO.SQL_Module

Namespace ZENLATO
Partial Public Class 營運成本收支_決算表
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' PA1 is shared, so it is set just before the query that reads it. A true 抵銷科目 shows 貸, false
    ''' shows 借, and no row clears the box.
    ''' </summary>
    Private Sub ComboBox5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox5.SelectedIndexChanged
        PA1 = ComboBox5.Text
        SQL_營運成本收支_決算表_彙總借貸()
        If dr.Read Then
            If dr("抵銷科目") = True Then
                項_tb_4.Text = "貸"
            ElseIf dr("抵銷科目") = False Then
                項_tb_4.Text = "借"
            End If
        Else
            項_tb_4.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Same lookup as ComboBox5, writing to 項_tb_5.
    ''' </summary>
    Private Sub ComboBox6_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox6.SelectedIndexChanged
        PA1 = ComboBox6.Text
        SQL_營運成本收支_決算表_彙總借貸()
        If dr.Read Then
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
        If dr.Read Then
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
        If dr.Read Then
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
        For RW = 0 To 彙總預設_dgv.Rows.Count - 1
            ' Row RW pairs with ComboBox(RW+2) and CheckBox(RW+1), so row 0 uses ComboBox2 and
            ' CheckBox1 and is saved as item 1. Find(...)(0) throws when no control has that name,
            ' so the grid must not have more rows than these controls.
            Dim ComboBoxx As ComboBox = DirectCast(Controls.Find("ComboBox" & (RW + 2).ToString, True)(0), ComboBox)
            Dim CHECKBOX As CheckBox = DirectCast(Controls.Find("CheckBox" & (RW + 1).ToString, True)(0), CheckBox)
            PA1 = ComboBoxx.Text
            布林1 = CHECKBOX.Checked
            ' PA2 is the 1-based item number that goes to the save call along with PA1 and 布林1.
            PA2 = RW + 1
            SQL_財務決算表合計預設修改()
            conn.Close()
        Next
        MsgBox("存檔完畢。")
        重新整理ToolStripMenuItem.PerformClick()
    End Sub

    ''' <summary>
    ''' Also runs after a save, so the totals and every list reload from the stored values.
    ''' </summary>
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

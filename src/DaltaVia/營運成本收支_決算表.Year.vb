' Loads the yearly operating cost statement list into the summary grid and prepares it for
' display. Set_清單 refills ds2 through the form's da and conn and binds its first table. It then
' walks each row once: blank amounts become 0, offset rows have their summary columns negated,
' each row keeps only the amounts and labels of its own 層級, and repeated group labels are blanked.
' In the same pass, first-level groups chosen in ComboBox2 to ComboBox8, each switched on by its
' CheckBox, add level-1 amounts into 合計_tb_1 to 合計_tb_7. 合計_tb_8 then gets their sum.
Imports System.ComponentModel

Namespace DaltaVia
Partial Public Class 營運成本收支_決算表
    Inherits System.Windows.Forms.Form

    Private Sub Set_清單()
        ' Clearing ds2 before the Fill keeps a reload from appending to or merging with the
        ' previous rows. Unbinding the grid first stops it from showing the table while it is
        ' being emptied.
        ds2.Clear()
        彙總_dgv_1.DataSource = Nothing
        彙總_dgv_1.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        彙總_dgv_1.ColumnHeadersHeight = 50
        彙總_dgv_1.AllowUserToAddRows = False
        彙總_dgv_1.RowTemplate.Height = 列高
        SQL_財務系統管理.SQL_營運成本收支_決算表年清單()
        da.Fill(ds2)
        彙總_dgv_1.DataSource = ds2.Tables(0)
        ' The grid is bound to the in-memory table, so closing the connection here leaves the
        ' displayed rows in place.
        conn.Close()

        合計_tb_1.Text = "0"
        合計_tb_2.Text = "0"
        合計_tb_3.Text = "0"
        合計_tb_8.Text = "0"
        合計_tb_4.Text = "0"
        合計_tb_5.Text = "0"
        合計_tb_6.Text = "0"
        合計_tb_7.Text = "0"

        ' AllowUserToAddRows is turned off before binding, so Rows.Count counts only data rows and
        ' the loop never reaches an empty new-row line.
        For DGV_31 = 0 To 彙總_dgv_1.Rows.Count - 1

            ' Database nulls arrive as DBNull, whose ToString is empty. These checks replace them
            ' with 0 so the negation and sums below get numbers.
            If 彙總_dgv_1.Rows(DGV_31).Cells("主項金額").Value.ToString = "" Then
                彙總_dgv_1.Rows(DGV_31).Cells("主項金額").Value = 0
            End If
            If 彙總_dgv_1.Rows(DGV_31).Cells("子項金額").Value.ToString = "" Then
                彙總_dgv_1.Rows(DGV_31).Cells("子項金額").Value = 0
            End If
            If 彙總_dgv_1.Rows(DGV_31).Cells("細項金額").Value.ToString = "" Then
                彙總_dgv_1.Rows(DGV_31).Cells("細項金額").Value = 0
            End If
            If 彙總_dgv_1.Rows(DGV_31).Cells("主項彙總").Value.ToString = "" Then
                彙總_dgv_1.Rows(DGV_31).Cells("主項彙總").Value = 0
            End If
            If 彙總_dgv_1.Rows(DGV_31).Cells("子項彙總").Value.ToString = "" Then
                彙總_dgv_1.Rows(DGV_31).Cells("子項彙總").Value = 0
            End If
            If 彙總_dgv_1.Rows(DGV_31).Cells("細項彙總").Value.ToString = "" Then
                彙總_dgv_1.Rows(DGV_31).Cells("細項彙總").Value = 0
            End If

            ' Only the three 彙總 columns are negated. The 金額 columns keep their sign, so the 合計
            ' totals below are not affected by 抵銷.
            If 彙總_dgv_1.Rows(DGV_31).Cells("抵銷").Value = True Then
                彙總_dgv_1.Rows(DGV_31).Cells("主項彙總").Value = 彙總_dgv_1.Rows(DGV_31).Cells("主項彙總").Value * -1
                彙總_dgv_1.Rows(DGV_31).Cells("子項彙總").Value = 彙總_dgv_1.Rows(DGV_31).Cells("子項彙總").Value * -1
                彙總_dgv_1.Rows(DGV_31).Cells("細項彙總").Value = 彙總_dgv_1.Rows(DGV_31).Cells("細項彙總").Value * -1
            End If


            ''清除不等於該行應加總的項目
            If 彙總_dgv_1.Rows(DGV_31).Cells("層級").Value.ToString <> "1" Then
                彙總_dgv_1.Rows(DGV_31).Cells("主項彙總").Value = 0
            End If
            If 彙總_dgv_1.Rows(DGV_31).Cells("層級").Value.ToString <> "2" Then
                彙總_dgv_1.Rows(DGV_31).Cells("子項彙總").Value = 0
            End If

            ' The amounts follow the same level rule as the summaries. A level-2 row with 主項金額 500
            ' ends with 0 there, so only level-1 rows can feed the group totals.
            If 彙總_dgv_1.Rows(DGV_31).Cells("層級").Value.ToString <> "1" Then
                彙總_dgv_1.Rows(DGV_31).Cells("主項金額").Value = 0
            End If
            If 彙總_dgv_1.Rows(DGV_31).Cells("層級").Value.ToString <> "2" Then
                彙總_dgv_1.Rows(DGV_31).Cells("子項金額").Value = 0
            End If
            If 彙總_dgv_1.Rows(DGV_31).Cells("層級").Value.ToString <> "3" Then
                彙總_dgv_1.Rows(DGV_31).Cells("細項彙總").Value = 0
            End If
            If 彙總_dgv_1.Rows(DGV_31).Cells("層級").Value.ToString <> "3" Then
                彙總_dgv_1.Rows(DGV_31).Cells("細項金額").Value = 0
            End If

            If 彙總_dgv_1.Rows(DGV_31).Cells("層級").Value.ToString <> "2" Then
                彙總_dgv_1.Rows(DGV_31).Cells("子項").Value = ""
            End If
            If 彙總_dgv_1.Rows(DGV_31).Cells("層級").Value.ToString <> "3" Then
                彙總_dgv_1.Rows(DGV_31).Cells("子細項").Value = ""
            End If

            ''清除相同項目
            If DGV_31 = 0 Then
            Else
                ' Rows are compared on 第一階 and 第二階 rather than on 主項 and 子項. The previous row's
                ' labels may already be blanked, while these keys stay intact, so a group's label
                ' is shown only on its first row.
                If 彙總_dgv_1.Rows(DGV_31).Cells("第一階").Value.ToString = 彙總_dgv_1.Rows(DGV_31 - 1).Cells("第一階").Value.ToString Then
                    彙總_dgv_1.Rows(DGV_31).Cells("主項").Value = ""
                End If
                If 彙總_dgv_1.Rows(DGV_31).Cells("第二階").Value.ToString = 彙總_dgv_1.Rows(DGV_31 - 1).Cells("第二階").Value.ToString Then
                    彙總_dgv_1.Rows(DGV_31).Cells("子項").Value = ""
                End If
            End If

            ''計算主項金額
            If ComboBox2.Text = "" Then
            ElseIf ComboBox2.Text <> "" And (CheckBox1.Checked = False) Then
                合計_tb_1.Text = "0"
                合計_tb_1.Visible = False
            Else
                合計_tb_1.Visible = True
                ' With ComboBox2 empty, 合計_tb_1 keeps the "0" set before the loop and its
                ' visibility is unchanged. With CheckBox1 off, it is held at "0" and hidden.
                ' Otherwise matching rows add up: level-1 rows of that group with 100 and 250 give
                ' 350.
                If 彙總_dgv_1.Rows(DGV_31).Cells("第一階").Value.ToString = ComboBox2.Text Then
                    合計_tb_1.Text = Val(合計_tb_1.Text) + 彙總_dgv_1.Rows(DGV_31).Cells("主項金額").Value
                End If
            End If

            ' The same three-way rule repeats for each pair: ComboBox3/CheckBox2 feeds 合計_tb_2, on
            ' up to ComboBox8/CheckBox7 feeding 合計_tb_7.
            If ComboBox3.Text = "" Then
            ElseIf ComboBox3.Text <> "" And (CheckBox2.Checked = False) Then
                合計_tb_2.Text = "0"
                合計_tb_2.Visible = False
            Else
                合計_tb_2.Visible = True
                If 彙總_dgv_1.Rows(DGV_31).Cells("第一階").Value.ToString = ComboBox3.Text Then
                    合計_tb_2.Text = Val(合計_tb_2.Text) + 彙總_dgv_1.Rows(DGV_31).Cells("主項金額").Value
                End If
            End If

            If ComboBox4.Text = "" Then
            ElseIf ComboBox4.Text <> "" And (CheckBox3.Checked = False) Then
                合計_tb_3.Text = "0"
                合計_tb_3.Visible = False
            Else
                合計_tb_3.Visible = True
                If 彙總_dgv_1.Rows(DGV_31).Cells("第一階").Value.ToString = ComboBox4.Text Then
                    合計_tb_3.Text = Val(合計_tb_3.Text) + 彙總_dgv_1.Rows(DGV_31).Cells("主項金額").Value
                End If
            End If

            If ComboBox5.Text = "" Then
            ElseIf ComboBox5.Text <> "" And (CheckBox4.Checked = False) Then
                合計_tb_4.Text = "0"
                合計_tb_4.Visible = False
            Else
                合計_tb_4.Visible = True
                If 彙總_dgv_1.Rows(DGV_31).Cells("第一階").Value.ToString = ComboBox5.Text Then
                    合計_tb_4.Text = Val(合計_tb_4.Text) + 彙總_dgv_1.Rows(DGV_31).Cells("主項金額").Value
                End If
            End If

            If ComboBox6.Text = "" Then
            ElseIf ComboBox6.Text <> "" And (CheckBox5.Checked = False) Then
                合計_tb_5.Text = "0"
                合計_tb_5.Visible = False
            Else
                合計_tb_5.Visible = True
                If 彙總_dgv_1.Rows(DGV_31).Cells("第一階").Value.ToString = ComboBox6.Text Then
                    合計_tb_5.Text = Val(合計_tb_5.Text) + 彙總_dgv_1.Rows(DGV_31).Cells("主項金額").Value
                End If
            End If

            If ComboBox7.Text = "" Then
            ElseIf ComboBox7.Text <> "" And (CheckBox6.Checked = False) Then
                合計_tb_6.Text = "0"
                合計_tb_6.Visible = False
            Else
                合計_tb_6.Visible = True
                If 彙總_dgv_1.Rows(DGV_31).Cells("第一階").Value.ToString = ComboBox7.Text Then
                    合計_tb_6.Text = Val(合計_tb_6.Text) + 彙總_dgv_1.Rows(DGV_31).Cells("主項金額").Value
                End If
            End If

            If ComboBox8.Text = "" Then
                ' This is the last step of the loop body, so skipping to the next row has the same
                ' effect as the empty branches used for the other combo boxes.
                Continue For
            ElseIf ComboBox8.Text <> "" And (CheckBox7.Checked = False) Then
                合計_tb_7.Text = "0"
                合計_tb_7.Visible = False
            Else
                合計_tb_7.Visible = True
                ' After the loop, 合計_tb_8 is set to the Val sum of 合計_tb_1 to 合計_tb_7. Hidden
                ' totals hold "0" and so add nothing.
                If 彙總_dgv_1.Rows(DGV_31).Cells("第一階").Value.ToString = ComboBox8.Text Then
                    合計_tb_7.Text = Val(合計_tb_7.Text) + 彙總_dgv_1.Rows(DGV_31).Cells("主項金額").Value
                End If
            End If
        Next

        合計_tb_8.Text = Val(合計_tb_1.Text) + Val(合計_tb_2.Text) + Val(合計_tb_3.Text) + Val(合計_tb_4.Text) + Val(合計_tb_5.Text) + Val(合計_tb_6.Text) + Val(合計_tb_7.Text)
    End Sub

End Class
End Namespace

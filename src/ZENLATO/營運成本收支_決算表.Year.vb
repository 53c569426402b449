' Loads the yearly operating cost settlement list into 彙總_dgv_1 and normalizes each row for
' display. Blank amounts become 0, offset rows have their summary columns negated, and each row
' keeps only the amount and summary of its own 層級. Repeated group labels are blanked so each one
' shows once per run of rows. Up to seven category totals are then summed from level-1 rows picked
' by the ComboBox/CheckBox pairs, and 合計_tb_8 receives their sum.
Imports System.Data.SqlClient
Imports ZENLATO.SQL_Module
Imports ZENLATO.SQL_財務系統管理
Namespace ZENLATO
Partial Public Class 營運成本收支_決算表
    Inherits Form

    ''' <summary>
    ''' Dataset that receives the list; it is cleared at the start of every refresh.
    ''' </summary>
    Private ReadOnly ds2 As DataSet
    ''' <summary>
    ''' Row height applied to the grid's row template before the data is bound.
    ''' </summary>
    Private ReadOnly 列高 As Integer

    Private Sub Set_清單()
        ' Fill appends to existing tables, so clearing first keeps a refresh from showing each row
        ' twice.
        ds2.Clear()
        彙總_dgv_1.DataSource = Nothing
        彙總_dgv_1.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        彙總_dgv_1.ColumnHeadersHeight = 50
        彙總_dgv_1.AllowUserToAddRows = False
        彙總_dgv_1.RowTemplate.Height = 列高
        SQL_財務系統管理.SQL_營運成本收支_決算表年清單() '創建清單

        ' The grid binds to the first table of ds2, so the query's first result set is the one
        ' that is shown.
        da.Fill(ds2)
        彙總_dgv_1.DataSource = ds2.Tables(0)
        conn.Close()

        合計_tb_1.Text = "0"
        合計_tb_2.Text = "0"
        合計_tb_3.Text = "0"
        合計_tb_8.Text = "0"
        合計_tb_4.Text = "0"
        合計_tb_5.Text = "0"
        合計_tb_6.Text = "0"
        合計_tb_7.Text = "0"

        For i = 0 To 彙總_dgv_1.Rows.Count - 1 '抓取第一層資料
            ' DBNull turns into "" through ToString, so missing amounts become 0 here, before they
            ' are negated or summed below.
            If 彙總_dgv_1.Rows(i).Cells("主項金額").Value.ToString = "" Then 彙總_dgv_1.Rows(i).Cells("主項金額").Value = 0
            If 彙總_dgv_1.Rows(i).Cells("子項金額").Value.ToString = "" Then 彙總_dgv_1.Rows(i).Cells("子項金額").Value = 0
            If 彙總_dgv_1.Rows(i).Cells("細項金額").Value.ToString = "" Then 彙總_dgv_1.Rows(i).Cells("細項金額").Value = 0

            If 彙總_dgv_1.Rows(i).Cells("主項彙總").Value.ToString = "" Then 彙總_dgv_1.Rows(i).Cells("主項彙總").Value = 0
            If 彙總_dgv_1.Rows(i).Cells("子項彙總").Value.ToString = "" Then 彙總_dgv_1.Rows(i).Cells("子項彙總").Value = 0
            If 彙總_dgv_1.Rows(i).Cells("細項彙總").Value.ToString = "" Then 彙總_dgv_1.Rows(i).Cells("細項彙總").Value = 0

            ' Only the 彙總 columns flip sign; the 金額 columns keep theirs. For example, an offset
            ' row with 子項彙總 500 shows -500.
            If 彙總_dgv_1.Rows(i).Cells("抵銷").Value = True Then
                彙總_dgv_1.Rows(i).Cells("主項彙總").Value = 彙總_dgv_1.Rows(i).Cells("主項彙總").Value * -1
                彙總_dgv_1.Rows(i).Cells("子項彙總").Value = 彙總_dgv_1.Rows(i).Cells("子項彙總").Value * -1
                彙總_dgv_1.Rows(i).Cells("細項彙總").Value = 彙總_dgv_1.Rows(i).Cells("細項彙總").Value * -1
            End If

            ' Each row keeps only the columns that match its level. A level "2" row keeps 子項金額,
            ' 子項彙總 and 子項, while its 主項 and 細項 amounts become 0 and 子細項 is blanked.
            If 彙總_dgv_1.Rows(i).Cells("層級").Value.ToString <> "1" Then 彙總_dgv_1.Rows(i).Cells("主項彙總").Value = 0
            If 彙總_dgv_1.Rows(i).Cells("層級").Value.ToString <> "2" Then 彙總_dgv_1.Rows(i).Cells("子項彙總").Value = 0
            If 彙總_dgv_1.Rows(i).Cells("層級").Value.ToString <> "1" Then 彙總_dgv_1.Rows(i).Cells("主項金額").Value = 0
            If 彙總_dgv_1.Rows(i).Cells("層級").Value.ToString <> "2" Then 彙總_dgv_1.Rows(i).Cells("子項金額").Value = 0
            If 彙總_dgv_1.Rows(i).Cells("層級").Value.ToString <> "3" Then 彙總_dgv_1.Rows(i).Cells("細項彙總").Value = 0
            If 彙總_dgv_1.Rows(i).Cells("層級").Value.ToString <> "3" Then 彙總_dgv_1.Rows(i).Cells("細項金額").Value = 0
            If 彙總_dgv_1.Rows(i).Cells("層級").Value.ToString <> "2" Then 彙總_dgv_1.Rows(i).Cells("子項").Value = ""
            If 彙總_dgv_1.Rows(i).Cells("層級").Value.ToString <> "3" Then 彙總_dgv_1.Rows(i).Cells("子細項").Value = ""

            ' Row 0 has no predecessor, so it is not compared. Later rows blank 主項 or 子項 when 第一階
            ' or 第二階 repeats the previous row, even though the blanked cell is a different one.
            If i = 0 Then
            Else
                If 彙總_dgv_1.Rows(i).Cells("第一階").Value.ToString = 彙總_dgv_1.Rows(i - 1).Cells("第一階").Value.ToString Then 彙總_dgv_1.Rows(i).Cells("主項").Value = ""
                If 彙總_dgv_1.Rows(i).Cells("第二階").Value.ToString = 彙總_dgv_1.Rows(i - 1).Cells("第二階").Value.ToString Then 彙總_dgv_1.Rows(i).Cells("子項").Value = ""
            End If

            ' An empty combo leaves the total untouched. A filled combo with the box unchecked
            ' resets it to "0" and hides it. A filled combo with the box checked shows the total
            ' and accumulates into it. A hidden total still holds "0", so it adds nothing to
            ' 合計_tb_8.
            If ComboBox2.Text = "" Then
            ElseIf ComboBox2.Text <> "" And CheckBox1.Checked = False Then
                合計_tb_1.Text = "0"
                合計_tb_1.Visible = False
            Else
                合計_tb_1.Visible = True
                ' 主項金額 is already 0 on every row other than level 1, so only level-1 rows change
                ' the sum. Two matching rows of 1200 and 300 give 1500, carried between rows as
                ' text that Val reads back.
                If 彙總_dgv_1.Rows(i).Cells("第一階").Value.ToString = ComboBox2.Text Then
                    合計_tb_1.Text = Val(合計_tb_1.Text) + 彙總_dgv_1.Rows(i).Cells("主項金額").Value
                End If
            End If

            If ComboBox3.Text = "" Then
            ElseIf ComboBox3.Text <> "" And CheckBox2.Checked = False Then
                合計_tb_2.Text = "0"
                合計_tb_2.Visible = False
            Else
                合計_tb_2.Visible = True
                If 彙總_dgv_1.Rows(i).Cells("第一階").Value.ToString = ComboBox3.Text Then
                    合計_tb_2.Text = Val(合計_tb_2.Text) + 彙總_dgv_1.Rows(i).Cells("主項金額").Value
                End If
            End If

            If ComboBox4.Text = "" Then
            ElseIf ComboBox4.Text <> "" And CheckBox3.Checked = False Then
                合計_tb_3.Text = "0"
                合計_tb_3.Visible = False
            Else
                合計_tb_3.Visible = True
                If 彙總_dgv_1.Rows(i).Cells("第一階").Value.ToString = ComboBox4.Text Then
                    合計_tb_3.Text = Val(合計_tb_3.Text) + 彙總_dgv_1.Rows(i).Cells("主項金額").Value
                End If
            End If


            If ComboBox5.Text = "" Then
            ElseIf ComboBox5.Text <> "" And CheckBox4.Checked = False Then
                合計_tb_4.Text = "0"
                合計_tb_4.Visible = False
            Else
                合計_tb_4.Visible = True
                If 彙總_dgv_1.Rows(i).Cells("第一階").Value.ToString = ComboBox5.Text Then
                    合計_tb_4.Text = Val(合計_tb_4.Text) + 彙總_dgv_1.Rows(i).Cells("主項金額").Value
                End If
            End If


            If ComboBox6.Text = "" Then
            ElseIf ComboBox6.Text <> "" And CheckBox5.Checked = False Then
                合計_tb_5.Text = "0"
                合計_tb_5.Visible = False
            Else
                合計_tb_5.Visible = True
                If 彙總_dgv_1.Rows(i).Cells("第一階").Value.ToString = ComboBox6.Text Then
                    合計_tb_5.Text = Val(合計_tb_5.Text) + 彙總_dgv_1.Rows(i).Cells("主項金額").Value
                End If
            End If


            If ComboBox7.Text = "" Then
            ElseIf ComboBox7.Text <> "" And CheckBox6.Checked = False Then
                合計_tb_6.Text = "0"
                合計_tb_6.Visible = False
            Else
                合計_tb_6.Visible = True
                If 彙總_dgv_1.Rows(i).Cells("第一階").Value.ToString = ComboBox7.Text Then
                    合計_tb_6.Text = Val(合計_tb_6.Text) + 彙總_dgv_1.Rows(i).Cells("主項金額").Value
                End If
            End If

            ' This is the loop's last block, so skipping to the next row here leaves everything
            ' already done for the row unchanged.
            If ComboBox8.Text = "" Then
                Continue For
            ElseIf ComboBox8.Text <> "" And CheckBox7.Checked = False Then
                合計_tb_7.Text = "0"
                合計_tb_7.Visible = False
            Else
                合計_tb_7.Visible = True
                If 彙總_dgv_1.Rows(i).Cells("第一階").Value.ToString = ComboBox8.Text Then
                    合計_tb_7.Text = Val(合計_tb_7.Text) + 彙總_dgv_1.Rows(i).Cells("主項金額").Value
                End If
            End If

        Next


        合計_tb_8.Text = Val(合計_tb_1.Text) + Val(合計_tb_2.Text) + Val(合計_tb_3.Text) + Val(合計_tb_4.Text) + Val(合計_tb_5.Text) + Val(合計_tb_6.Text) + Val(合計_tb_7.Text)

    End Sub
End Class
End Namespace

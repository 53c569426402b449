' Loads three month listings into three summary grids and works out, for each grid, a display
' amount per row and a set of category totals. All three methods follow the same steps and share
' PA, da and conn: each sets PA to its own code, runs the shared query routine, fills its own
' dataset through da, then closes conn. Each row gets one 金額, taken from the amount column that
' fits its level, and a signed 彙總. Level-one amounts whose 第一階 matches a non-blank ComboBox2 to
' ComboBox8 are summed into seven boxes. The ticked CheckBox1 to CheckBox7 choose which of those
' seven sums make up the grand total.
Namespace DaltaVia
Partial Public Class 營運成本收支_決算表
    Inherits Form

    ''' <summary>
    ''' Fills 彙總_dgv_5 from ds4 using code "04" and writes totals to 合計_tb_33 through 合計_tb_40.
    ''' Set_清單5 and Set_清單6 repeat every step with other grids, datasets and boxes, so a rule
    ''' changed here has to be changed in all three.
    ''' </summary>
    Private Sub Set_清單4()
        彙總_dgv_5.DataSource = Nothing
        ' ds4 is emptied so that each call replaces the earlier listing instead of adding its rows
        ' to them.
        ds4.Clear()

        彙總_dgv_5.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        彙總_dgv_5.ColumnHeadersHeight = 50
        彙總_dgv_5.AllowUserToAddRows = False ' 隱藏第一欄空行
        彙總_dgv_5.RowTemplate.Height = 列高 'datagridview 自動高度

        ' PA is set before the shared query routine runs. This "04" is the only input to that step
        ' that differs from the "05" and "06" loads in the sibling methods.
        PA = "04"
        SQL_財務系統管理.SQL_營運成本收支_決算表月清單()
        ' da is filled as the query routine left it, and the grid is bound to the first table of
        ' the result.
        da.Fill(ds4)
        彙總_dgv_5.DataSource = ds4.Tables(0)
        ' Once conn is closed, the rest of the method reads and writes only the bound grid cells.
        conn.Close()
        合計_tb_33.Text = "0"
        合計_tb_34.Text = "0"
        合計_tb_35.Text = "0"
        合計_tb_40.Text = "0"
        合計_tb_39.Text = "0"
        合計_tb_36.Text = "0"
        合計_tb_37.Text = "0"
        合計_tb_38.Text = "0"

        ' AllowUserToAddRows is False, so Rows.Count holds only loaded rows and the loop never
        ' reaches a blank new-row placeholder.
        For i = 0 To 彙總_dgv_5.Rows.Count - 1

            ' A database null arrives as DBNull, whose ToString is empty. The three amount columns
            ' are therefore set to 0 first, so the "0" comparisons below treat missing values as
            ' zero.
            If 彙總_dgv_5.Rows(i).Cells("主項金額").Value.ToString <> "" Then
            Else
                彙總_dgv_5.Rows(i).Cells("主項金額").Value = 0
            End If
            If 彙總_dgv_5.Rows(i).Cells("子項金額").Value.ToString <> "" Then
            Else
                彙總_dgv_5.Rows(i).Cells("子項金額").Value = 0
            End If
            If 彙總_dgv_5.Rows(i).Cells("細項金額").Value.ToString <> "" Then
            Else
                彙總_dgv_5.Rows(i).Cells("細項金額").Value = 0
            End If

            ' Only level-1 rows keep 主項金額 and only level-2 rows keep 子項金額. 細項金額 is left as loaded
            ' at every level.
            If 彙總_dgv_5.Rows(i).Cells("層級").Value.ToString <> "1" Then
                彙總_dgv_5.Rows(i).Cells("主項金額").Value = 0
            End If

            If 彙總_dgv_5.Rows(i).Cells("層級").Value.ToString <> "2" Then
                彙總_dgv_5.Rows(i).Cells("子項金額").Value = 0
            End If

            ' 金額 takes the first non-zero value among the main, sub and detail amounts, compared
            ' as text against "0". Example: a level-2 row loaded with 500, 300 and 100 has its
            ' main amount zeroed above, so 金額 becomes 300. A row whose three amounts are all 0
            ' gets 0.
            If 彙總_dgv_5.Rows(i).Cells("主項金額").Value.ToString <> "0" Then
                彙總_dgv_5.Rows(i).Cells("金額").Value = 彙總_dgv_5.Rows(i).Cells("主項金額").Value
            ElseIf 彙總_dgv_5.Rows(i).Cells("子項金額").Value.ToString <> "0" Then
                彙總_dgv_5.Rows(i).Cells("金額").Value = 彙總_dgv_5.Rows(i).Cells("子項金額").Value
            ElseIf 彙總_dgv_5.Rows(i).Cells("細項金額").Value.ToString <> "0" Then
                彙總_dgv_5.Rows(i).Cells("金額").Value = 彙總_dgv_5.Rows(i).Cells("細項金額").Value
            Else
                彙總_dgv_5.Rows(i).Cells("金額").Value = 0
            End If


            彙總_dgv_5.Rows(i).Cells("彙總").Value = 彙總_dgv_5.Rows(i).Cells("金額").Value

            ' 彙總 starts as a copy of 金額 and has its sign flipped when 抵銷 is ticked, so 300 becomes
            ' -300 while 金額 keeps 300.
            If 彙總_dgv_5.Rows(i).Cells("抵銷").Value = True Then
                彙總_dgv_5.Rows(i).Cells("彙總").Value = 彙總_dgv_5.Rows(i).Cells("彙總").Value * -1
            End If

            ' Each non-blank selector adds the row's 主項金額 to its own box when 第一階 matches the
            ' selector text. Other rows' main amounts were zeroed above, so only level-1 rows
            ' change a total, and they add the unsigned amount, not 彙總. Val reads the running
            ' total back from the box text on every addition.
            If ComboBox2.Text = "" Then
            Else
                If 彙總_dgv_5.Rows(i).Cells("第一階").Value.ToString = ComboBox2.Text Then
                    合計_tb_33.Text = Val(合計_tb_33.Text) + 彙總_dgv_5.Rows(i).Cells("主項金額").Value
                End If
            End If
            If ComboBox3.Text = "" Then
            Else
                If 彙總_dgv_5.Rows(i).Cells("第一階").Value.ToString = ComboBox3.Text Then
                    合計_tb_34.Text = Val(合計_tb_34.Text) + 彙總_dgv_5.Rows(i).Cells("主項金額").Value
                End If
            End If

            ' ComboBox2 through ComboBox8 feed 合計_tb_33 through 合計_tb_39 in order, and a blank
            ' selector leaves its box at the "0" set before the loop.
            If ComboBox4.Text = "" Then
            Else
                If 彙總_dgv_5.Rows(i).Cells("第一階").Value.ToString = ComboBox4.Text Then
                    合計_tb_35.Text = Val(合計_tb_35.Text) + 彙總_dgv_5.Rows(i).Cells("主項金額").Value
                End If
            End If
            If ComboBox5.Text = "" Then
            Else
                If 彙總_dgv_5.Rows(i).Cells("第一階").Value.ToString = ComboBox5.Text Then
                    合計_tb_36.Text = Val(合計_tb_36.Text) + 彙總_dgv_5.Rows(i).Cells("主項金額").Value
                End If
            End If
            If ComboBox6.Text = "" Then
            Else
                If 彙總_dgv_5.Rows(i).Cells("第一階").Value.ToString = ComboBox6.Text Then
                    合計_tb_37.Text = Val(合計_tb_37.Text) + 彙總_dgv_5.Rows(i).Cells("主項金額").Value
                End If
            End If
            If ComboBox7.Text = "" Then
            Else
                If 彙總_dgv_5.Rows(i).Cells("第一階").Value.ToString = ComboBox7.Text Then
                    合計_tb_38.Text = Val(合計_tb_38.Text) + 彙總_dgv_5.Rows(i).Cells("主項金額").Value
                End If
            End If
            If ComboBox8.Text = "" Then
            Else
                If 彙總_dgv_5.Rows(i).Cells("第一階").Value.ToString = ComboBox8.Text Then
                    合計_tb_39.Text = Val(合計_tb_39.Text) + 彙總_dgv_5.Rows(i).Cells("主項金額").Value
                End If
            End If


        Next
        ' Dummy holds seven slots, indexes 0 to 6, one for each selector total; an unchecked box
        ' adds 0. Example: with 100 in 合計_tb_33 and 250 in 合計_tb_34, and only CheckBox1 and
        ' CheckBox2 ticked, 合計_tb_40 shows 350.
        Dim Dummy(6) As Double
        ' CheckBox7 is paired with 合計_tb_39, the ComboBox8 total, in the last slot.
        If CheckBox7.Checked = False Then
            Dummy(6) = 0
        Else
            Dummy(6) = Val(合計_tb_39.Text)
        End If

        ' CheckBox1 through CheckBox6 are paired in order with 合計_tb_33 through 合計_tb_38.
        If CheckBox1.Checked = False Then
            Dummy(0) = 0
        Else
            Dummy(0) = Val(合計_tb_33.Text)
        End If
        If CheckBox2.Checked = False Then
            Dummy(1) = 0
        Else
            Dummy(1) = Val(合計_tb_34.Text)
        End If
        If CheckBox3.Checked = False Then
            Dummy(2) = 0
        Else
            Dummy(2) = Val(合計_tb_35.Text)
        End If
        If CheckBox4.Checked = False Then
            Dummy(3) = 0
        Else
            Dummy(3) = Val(合計_tb_36.Text)
        End If
        If CheckBox5.Checked = False Then
            Dummy(4) = 0
        Else
            Dummy(4) = Val(合計_tb_37.Text)
        End If
        If CheckBox6.Checked = False Then
            Dummy(5) = 0
        Else
            Dummy(5) = Val(合計_tb_38.Text)
        End If

        合計_tb_40.Text = Dummy(0) + Dummy(1) + Dummy(2) + Dummy(3) + Dummy(4) + Dummy(5) + Dummy(6)


    End Sub
    ''' <summary>
    ''' Same steps as Set_清單4 for code "05": it loads ds5 into 彙總_dgv_6, fills 合計_tb_41 through
    ''' 合計_tb_47 from the selectors and puts the grand total in 合計_tb_48.
    ''' </summary>
    Private Sub Set_清單5()
        彙總_dgv_6.DataSource = Nothing
        ' ds5 is cleared so a reload replaces the earlier rows rather than adding to them.
        ds5.Clear()

        彙總_dgv_6.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        彙總_dgv_6.ColumnHeadersHeight = 50
        彙總_dgv_6.AllowUserToAddRows = False ' 隱藏第一欄空行
        彙總_dgv_6.RowTemplate.Height = 列高 'datagridview 自動高度

        ' "05" overwrites the shared PA, replacing whatever code the last method left there,
        ' before the query routine runs.
        PA = "05"
        SQL_財務系統管理.SQL_營運成本收支_決算表月清單()
        da.Fill(ds5)
        彙總_dgv_6.DataSource = ds5.Tables(0)
        ' conn is closed straight after the fill; the loop below touches only grid cells.
        conn.Close()
        合計_tb_41.Text = "0"
        合計_tb_42.Text = "0"
        合計_tb_43.Text = "0"
        合計_tb_48.Text = "0"
        合計_tb_47.Text = "0"
        合計_tb_44.Text = "0"
        合計_tb_45.Text = "0"
        合計_tb_46.Text = "0"

        For i = 0 To 彙總_dgv_6.Rows.Count - 1

            ' Null amounts, which show as empty text, become 0 before the level rules and the "0"
            ' tests below.
            If 彙總_dgv_6.Rows(i).Cells("主項金額").Value.ToString <> "" Then
            Else
                彙總_dgv_6.Rows(i).Cells("主項金額").Value = 0
            End If
            If 彙總_dgv_6.Rows(i).Cells("子項金額").Value.ToString <> "" Then
            Else
                彙總_dgv_6.Rows(i).Cells("子項金額").Value = 0
            End If
            If 彙總_dgv_6.Rows(i).Cells("細項金額").Value.ToString <> "" Then
            Else
                彙總_dgv_6.Rows(i).Cells("細項金額").Value = 0
            End If

            ' Level rule: the main amount is kept only at level 1 and the sub amount only at level
            ' 2.
            If 彙總_dgv_6.Rows(i).Cells("層級").Value.ToString <> "1" Then
                彙總_dgv_6.Rows(i).Cells("主項金額").Value = 0
            End If

            If 彙總_dgv_6.Rows(i).Cells("層級").Value.ToString <> "2" Then
                彙總_dgv_6.Rows(i).Cells("子項金額").Value = 0
            End If

            ' Example: a level-3 row loaded with 0, 0 and 80 keeps only its detail amount, so 金額
            ' is 80.
            If 彙總_dgv_6.Rows(i).Cells("主項金額").Value.ToString <> "0" Then
                彙總_dgv_6.Rows(i).Cells("金額").Value = 彙總_dgv_6.Rows(i).Cells("主項金額").Value
            ElseIf 彙總_dgv_6.Rows(i).Cells("子項金額").Value.ToString <> "0" Then
                彙總_dgv_6.Rows(i).Cells("金額").Value = 彙總_dgv_6.Rows(i).Cells("子項金額").Value
            ElseIf 彙總_dgv_6.Rows(i).Cells("細項金額").Value.ToString <> "0" Then
                彙總_dgv_6.Rows(i).Cells("金額").Value = 彙總_dgv_6.Rows(i).Cells("細項金額").Value
            Else
                彙總_dgv_6.Rows(i).Cells("金額").Value = 0
            End If


            彙總_dgv_6.Rows(i).Cells("彙總").Value = 彙總_dgv_6.Rows(i).Cells("金額").Value

            ' A ticked 抵銷 negates 彙總 only; the selector totals below still use the unsigned main
            ' amount.
            If 彙總_dgv_6.Rows(i).Cells("抵銷").Value = True Then
                彙總_dgv_6.Rows(i).Cells("彙總").Value = 彙總_dgv_6.Rows(i).Cells("彙總").Value * -1
            End If

            ' ComboBox2 through ComboBox8 map in order to 合計_tb_41 through 合計_tb_47. The selectors
            ' are the same controls used for the other two grids, so each box here covers the same
            ' category as its counterpart there.
            If ComboBox2.Text = "" Then
            Else
                If 彙總_dgv_6.Rows(i).Cells("第一階").Value.ToString = ComboBox2.Text Then
                    合計_tb_41.Text = Val(合計_tb_41.Text) + 彙總_dgv_6.Rows(i).Cells("主項金額").Value
                End If
            End If
            If ComboBox3.Text = "" Then
            Else
                If 彙總_dgv_6.Rows(i).Cells("第一階").Value.ToString = ComboBox3.Text Then
                    合計_tb_42.Text = Val(合計_tb_42.Text) + 彙總_dgv_6.Rows(i).Cells("主項金額").Value
                End If
            End If

            If ComboBox4.Text = "" Then
            Else
                If 彙總_dgv_6.Rows(i).Cells("第一階").Value.ToString = ComboBox4.Text Then
                    合計_tb_43.Text = Val(合計_tb_43.Text) + 彙總_dgv_6.Rows(i).Cells("主項金額").Value
                End If
            End If
            If ComboBox5.Text = "" Then
            Else
                If 彙總_dgv_6.Rows(i).Cells("第一階").Value.ToString = ComboBox5.Text Then
                    合計_tb_44.Text = Val(合計_tb_44.Text) + 彙總_dgv_6.Rows(i).Cells("主項金額").Value
                End If
            End If
            If ComboBox6.Text = "" Then
            Else
                If 彙總_dgv_6.Rows(i).Cells("第一階").Value.ToString = ComboBox6.Text Then
                    合計_tb_45.Text = Val(合計_tb_45.Text) + 彙總_dgv_6.Rows(i).Cells("主項金額").Value
                End If
            End If
            If ComboBox7.Text = "" Then
            Else
                If 彙總_dgv_6.Rows(i).Cells("第一階").Value.ToString = ComboBox7.Text Then
                    合計_tb_46.Text = Val(合計_tb_46.Text) + 彙總_dgv_6.Rows(i).Cells("主項金額").Value
                End If
            End If
            If ComboBox8.Text = "" Then
            Else
                If 彙總_dgv_6.Rows(i).Cells("第一階").Value.ToString = ComboBox8.Text Then
                    合計_tb_47.Text = Val(合計_tb_47.Text) + 彙總_dgv_6.Rows(i).Cells("主項金額").Value
                End If
            End If


        Next
        ' Seven slots, one per selector total, summed into 合計_tb_48; an unticked box contributes
        ' 0.
        Dim Dummy(6) As Double
        ' CheckBox7 reads 合計_tb_47, the ComboBox8 total.
        If CheckBox7.Checked = False Then
            Dummy(6) = 0
        Else
            Dummy(6) = Val(合計_tb_47.Text)
        End If

        ' CheckBox1 through CheckBox6 read 合計_tb_41 through 合計_tb_46 in order.
        If CheckBox1.Checked = False Then
            Dummy(0) = 0
        Else
            Dummy(0) = Val(合計_tb_41.Text)
        End If
        If CheckBox2.Checked = False Then
            Dummy(1) = 0
        Else
            Dummy(1) = Val(合計_tb_42.Text)
        End If
        If CheckBox3.Checked = False Then
            Dummy(2) = 0
        Else
            Dummy(2) = Val(合計_tb_43.Text)
        End If
        If CheckBox4.Checked = False Then
            Dummy(3) = 0
        Else
            Dummy(3) = Val(合計_tb_44.Text)
        End If
        If CheckBox5.Checked = False Then
            Dummy(4) = 0
        Else
            Dummy(4) = Val(合計_tb_45.Text)
        End If
        If CheckBox6.Checked = False Then
            Dummy(5) = 0
        Else
            Dummy(5) = Val(合計_tb_46.Text)
        End If

        合計_tb_48.Text = Dummy(0) + Dummy(1) + Dummy(2) + Dummy(3) + Dummy(4) + Dummy(5) + Dummy(6)


    End Sub
    ''' <summary>
    ''' Same steps again for code "06": it loads ds6 into 彙總_dgv_7, fills 合計_tb_49 through 合計_tb_55
    ''' and puts the grand total in 合計_tb_56.
    ''' </summary>
    Private Sub Set_清單6()
        彙總_dgv_7.DataSource = Nothing
        ' Clearing ds6 keeps repeated loads from piling rows onto the previous listing.
        ds6.Clear()

        彙總_dgv_7.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        彙總_dgv_7.ColumnHeadersHeight = 50
        彙總_dgv_7.AllowUserToAddRows = False ' 隱藏第一欄空行
        彙總_dgv_7.RowTemplate.Height = 列高 'datagridview 自動高度

        ' PA takes "06" ahead of the shared query routine and fill.
        PA = "06"
        SQL_財務系統管理.SQL_營運成本收支_決算表月清單()
        da.Fill(ds6)
        彙總_dgv_7.DataSource = ds6.Tables(0)
        conn.Close()
        合計_tb_49.Text = "0"
        合計_tb_50.Text = "0"
        合計_tb_51.Text = "0"
        合計_tb_56.Text = "0"
        合計_tb_55.Text = "0"
        合計_tb_52.Text = "0"
        合計_tb_53.Text = "0"
        合計_tb_54.Text = "0"

        ' Each pass normalises the row, sets 金額 and 彙總, then adds to the matching selector totals.
        For i = 0 To 彙總_dgv_7.Rows.Count - 1

            If 彙總_dgv_7.Rows(i).Cells("主項金額").Value.ToString <> "" Then
            Else
                彙總_dgv_7.Rows(i).Cells("主項金額").Value = 0
            End If
            If 彙總_dgv_7.Rows(i).Cells("子項金額").Value.ToString <> "" Then
            Else
                彙總_dgv_7.Rows(i).Cells("子項金額").Value = 0
            End If
            If 彙總_dgv_7.Rows(i).Cells("細項金額").Value.ToString <> "" Then
            Else
                彙總_dgv_7.Rows(i).Cells("細項金額").Value = 0
            End If

            ' After these two checks, a row's main amount is non-zero only at level 1 and its sub
            ' amount only at level 2.
            If 彙總_dgv_7.Rows(i).Cells("層級").Value.ToString <> "1" Then
                彙總_dgv_7.Rows(i).Cells("主項金額").Value = 0
            End If

            If 彙總_dgv_7.Rows(i).Cells("層級").Value.ToString <> "2" Then
                彙總_dgv_7.Rows(i).Cells("子項金額").Value = 0
            End If

            ' First non-zero wins. A level-1 row with main amount 0, sub amount 40 and detail
            ' amount 10 has its sub amount zeroed by the level rule, so 金額 falls through to 10.
            If 彙總_dgv_7.Rows(i).Cells("主項金額").Value.ToString <> "0" Then
                彙總_dgv_7.Rows(i).Cells("金額").Value = 彙總_dgv_7.Rows(i).Cells("主項金額").Value
            ElseIf 彙總_dgv_7.Rows(i).Cells("子項金額").Value.ToString <> "0" Then
                彙總_dgv_7.Rows(i).Cells("金額").Value = 彙總_dgv_7.Rows(i).Cells("子項金額").Value
            ElseIf 彙總_dgv_7.Rows(i).Cells("細項金額").Value.ToString <> "0" Then
                彙總_dgv_7.Rows(i).Cells("金額").Value = 彙總_dgv_7.Rows(i).Cells("細項金額").Value
            Else
                彙總_dgv_7.Rows(i).Cells("金額").Value = 0
            End If


            彙總_dgv_7.Rows(i).Cells("彙總").Value = 彙總_dgv_7.Rows(i).Cells("金額").Value

            If 彙總_dgv_7.Rows(i).Cells("抵銷").Value = True Then
                彙總_dgv_7.Rows(i).Cells("彙總").Value = 彙總_dgv_7.Rows(i).Cells("彙總").Value * -1
            End If

            ' ComboBox2 through ComboBox8 map in order to 合計_tb_49 through 合計_tb_55.
            If ComboBox2.Text = "" Then
            Else
                If 彙總_dgv_7.Rows(i).Cells("第一階").Value.ToString = ComboBox2.Text Then
                    合計_tb_49.Text = Val(合計_tb_49.Text) + 彙總_dgv_7.Rows(i).Cells("主項金額").Value
                End If
            End If
            If ComboBox3.Text = "" Then
            Else
                If 彙總_dgv_7.Rows(i).Cells("第一階").Value.ToString = ComboBox3.Text Then
                    合計_tb_50.Text = Val(合計_tb_50.Text) + 彙總_dgv_7.Rows(i).Cells("主項金額").Value
                End If
            End If

            If ComboBox4.Text = "" Then
            Else
                If 彙總_dgv_7.Rows(i).Cells("第一階").Value.ToString = ComboBox4.Text Then
                    合計_tb_51.Text = Val(合計_tb_51.Text) + 彙總_dgv_7.Rows(i).Cells("主項金額").Value
                End If
            End If
            If ComboBox5.Text = "" Then
            Else
                If 彙總_dgv_7.Rows(i).Cells("第一階").Value.ToString = ComboBox5.Text Then
                    合計_tb_52.Text = Val(合計_tb_52.Text) + 彙總_dgv_7.Rows(i).Cells("主項金額").Value
                End If
            End If
            If ComboBox6.Text = "" Then
            Else
                If 彙總_dgv_7.Rows(i).Cells("第一階").Value.ToString = ComboBox6.Text Then
                    合計_tb_53.Text = Val(合計_tb_53.Text) + 彙總_dgv_7.Rows(i).Cells("主項金額").Value
                End If
            End If
            If ComboBox7.Text = "" Then
            Else
                If 彙總_dgv_7.Rows(i).Cells("第一階").Value.ToString = ComboBox7.Text Then
                    合計_tb_54.Text = Val(合計_tb_54.Text) + 彙總_dgv_7.Rows(i).Cells("主項金額").Value
                End If
            End If
            If ComboBox8.Text = "" Then
            Else
                If 彙總_dgv_7.Rows(i).Cells("第一階").Value.ToString = ComboBox8.Text Then
                    合計_tb_55.Text = Val(合計_tb_55.Text) + 彙總_dgv_7.Rows(i).Cells("主項金額").Value
                End If
            End If


        Next
        ' Slot i holds the total for CheckBox i+1, or 0 when that box is clear. The sum goes to
        ' 合計_tb_56.
        Dim Dummy(6) As Double
        ' CheckBox7 reads 合計_tb_55, the ComboBox8 total.
        If CheckBox7.Checked = False Then
            Dummy(6) = 0
        Else
            Dummy(6) = Val(合計_tb_55.Text)
        End If

        ' CheckBox1 through CheckBox6 read 合計_tb_49 through 合計_tb_54 in order.
        If CheckBox1.Checked = False Then
            Dummy(0) = 0
        Else
            Dummy(0) = Val(合計_tb_49.Text)
        End If
        If CheckBox2.Checked = False Then
            Dummy(1) = 0
        Else
            Dummy(1) = Val(合計_tb_50.Text)
        End If
        If CheckBox3.Checked = False Then
            Dummy(2) = 0
        Else
            Dummy(2) = Val(合計_tb_51.Text)
        End If
        If CheckBox4.Checked = False Then
            Dummy(3) = 0
        Else
            Dummy(3) = Val(合計_tb_52.Text)
        End If
        If CheckBox5.Checked = False Then
            Dummy(4) = 0
        Else
            Dummy(4) = Val(合計_tb_53.Text)
        End If
        If CheckBox6.Checked = False Then
            Dummy(5) = 0
        Else
            Dummy(5) = Val(合計_tb_54.Text)
        End If

        合計_tb_56.Text = Dummy(0) + Dummy(1) + Dummy(2) + Dummy(3) + Dummy(4) + Dummy(5) + Dummy(6)


    End Sub
End Class
End Namespace

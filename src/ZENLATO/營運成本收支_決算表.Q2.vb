' Fills three summary grids on this form, each from the same query routine run with a different
' value in 全域變數.PA, then post-processes every grid row and builds group totals. Set_清單4, Set_清單5
' and Set_清單6 each follow one fixed order: unbind the grid, clear its dataset, set PA, call the
' query routine, fill through the shared da, rebind, close the shared conn, then walk the rows.
' They share da, conn, ComboBox2 to ComboBox8 and CheckBox1 to CheckBox7, so the same group
' choices and ticks drive all three grids. Each method keeps its own dataset and its own eight
' total text boxes.
Namespace ZENLATO
Partial Public Class 營運成本收支_決算表
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reloads 彙總_dgv_5 and recomputes its row amounts and the boxes 合計_tb_33 to 合計_tb_40; the
    ''' totals reflect the combo and check box state only as of this call.
    ''' </summary>
    Private Sub Set_清單4()
        彙總_dgv_5.DataSource = vbNullString
        ' The grid is unbound before ds4 is emptied, and ds4 is emptied before the fill. Fill adds
        ' rows to an existing table, so without the Clear a second call would show every row twice
        ' when the table has no primary key.
        ds4.Clear()
        彙總_dgv_5.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        彙總_dgv_5.ColumnHeadersHeight = 50
        彙總_dgv_5.AllowUserToAddRows = False
        彙總_dgv_5.RowTemplate.Height = 列高
        全域變數.PA = "04"
        ' PA is assigned before the query routine runs, so anything in that routine that reads
        ' 全域變數.PA sees "04"; the same routine serves the other two methods with "05" and "06".
        SQL_財務系統管理.SQL_營運成本收支_決算表月清單()
        ' da is used as the call above leaves it. The grid binds to the first table of ds4, so the
        ' query's first result set is the one shown.
        da.Fill(ds4)
        彙總_dgv_5.DataSource = ds4.Tables(0)
        ' All eight boxes start at "0" because the loop adds into them with Val(...) plus an
        ' amount; a group whose combo is empty is skipped and keeps showing 0.
        conn.Close()
        合計_tb_33.Text = "0"
        合計_tb_34.Text = "0"
        合計_tb_35.Text = "0"
        合計_tb_40.Text = "0"
        合計_tb_39.Text = "0"
        合計_tb_36.Text = "0"
        合計_tb_37.Text = "0"
        合計_tb_38.Text = "0"

        ' AllowUserToAddRows = False, set above, also keeps Rows.Count equal to the bound row
        ' count, so this loop never reaches a placeholder new row.
        For intRow As Integer = 0 To 彙總_dgv_5.Rows.Count - 1
            ' Database nulls arrive as DBNull, whose ToString is empty, so the three amount
            ' columns are set to 0 here; the level rule and the text comparisons against "0" below
            ' rely on this.
            If 彙總_dgv_5.Rows(intRow).Cells("主項金額").Value.ToString = "" Then
                彙總_dgv_5.Rows(intRow).Cells("主項金額").Value = 0
            End If
            If 彙總_dgv_5.Rows(intRow).Cells("子項金額").Value.ToString = "" Then
                彙總_dgv_5.Rows(intRow).Cells("子項金額").Value = 0
            End If
            If 彙總_dgv_5.Rows(intRow).Cells("細項金額").Value.ToString = "" Then
                彙總_dgv_5.Rows(intRow).Cells("細項金額").Value = 0
            End If
            ' From here 主項金額 survives only on level "1" rows and 子項金額 only on level "2" rows,
            ' while 細項金額 is kept at any level. A level "3" row with 主項 500, 子項 200 and 細項 80 ends
            ' with 0, 0 and 80.
            If 彙總_dgv_5.Rows(intRow).Cells("層級").Value.ToString <> "1" Then
                彙總_dgv_5.Rows(intRow).Cells("主項金額").Value = 0
            End If

            If 彙總_dgv_5.Rows(intRow).Cells("層級").Value.ToString <> "2" Then
                彙總_dgv_5.Rows(intRow).Cells("子項金額").Value = 0
            End If
            ' 金額 takes the first non-zero of 主項, 子項 and 細項, in that order. A level "2" row holding
            ' 子項 300 and 細項 100 gets 金額 300, and the 細項 branch is never reached; a row whose three
            ' amounts are all 0 gets 0.
            If 彙總_dgv_5.Rows(intRow).Cells("主項金額").Value.ToString <> "0" Then
                彙總_dgv_5.Rows(intRow).Cells("金額").Value = 彙總_dgv_5.Rows(intRow).Cells("主項金額").Value
            ElseIf 彙總_dgv_5.Rows(intRow).Cells("子項金額").Value.ToString <> "0" Then
                彙總_dgv_5.Rows(intRow).Cells("金額").Value = 彙總_dgv_5.Rows(intRow).Cells("子項金額").Value
            ElseIf 彙總_dgv_5.Rows(intRow).Cells("細項金額").Value.ToString <> "0" Then
                彙總_dgv_5.Rows(intRow).Cells("金額").Value = 彙總_dgv_5.Rows(intRow).Cells("細項金額").Value
            Else
                彙總_dgv_5.Rows(intRow).Cells("金額").Value = 0
            End If
            彙總_dgv_5.Rows(intRow).Cells("彙總").Value = 彙總_dgv_5.Rows(intRow).Cells("金額").Value
            ' 彙總 mirrors 金額 but is negated on rows flagged 抵銷, so a 金額 of 80 shows as -80 in 彙總
            ' while 金額 stays 80.
            If 彙總_dgv_5.Rows(intRow).Cells("抵銷").Value = True Then
                彙總_dgv_5.Rows(intRow).Cells("彙總").Value = 彙總_dgv_5.Rows(intRow).Cells("彙總").Value * -1
            End If


            ' An empty ComboBox2 skips this group. Each non-empty combo selects one 第一階 value and
            ' accumulates into its own box: ComboBox2 to tb_33, 3 to tb_34, 4 to tb_35, 5 to
            ' tb_36, 6 to tb_37, 7 to tb_38 and 8 to tb_39.
            If ComboBox2.Text = "" Then

            Else
                ' The sum uses 主項金額, which the level rule has zeroed except on level "1" rows, so
                ' only level-1 rows add to it, and the 抵銷 sign flip does not apply. Two matching
                ' level-1 rows of 1000 and 250 leave tb_33 at 1250.
                If (彙總_dgv_5.Rows(intRow).Cells("第一階").Value.ToString = ComboBox2.Text) Then
                    合計_tb_33.Text = Val(合計_tb_33.Text) + 彙總_dgv_5.Rows(intRow).Cells("主項金額").Value
                End If

            End If
            ' ComboBox3 works the same way into 合計_tb_34; if it holds the same text as ComboBox2,
            ' both boxes end with the same sum.
            If ComboBox3.Text = "" Then

            Else
                If (彙總_dgv_5.Rows(intRow).Cells("第一階").Value.ToString = ComboBox3.Text) Then
                    合計_tb_34.Text = Val(合計_tb_34.Text) + 彙總_dgv_5.Rows(intRow).Cells("主項金額").Value
                End If

            End If

            If ComboBox4.Text = "" Then

            Else
                If (彙總_dgv_5.Rows(intRow).Cells("第一階").Value.ToString = ComboBox4.Text) Then
                    合計_tb_35.Text = Val(合計_tb_35.Text) + 彙總_dgv_5.Rows(intRow).Cells("主項金額").Value
                End If

            End If

            If ComboBox5.Text = "" Then

            Else
                If (彙總_dgv_5.Rows(intRow).Cells("第一階").Value.ToString = ComboBox5.Text) Then
                    合計_tb_36.Text = Val(合計_tb_36.Text) + 彙總_dgv_5.Rows(intRow).Cells("主項金額").Value
                End If

            End If
            If ComboBox6.Text = "" Then

            Else
                If (彙總_dgv_5.Rows(intRow).Cells("第一階").Value.ToString = ComboBox6.Text) Then
                    合計_tb_37.Text = Val(合計_tb_37.Text) + 彙總_dgv_5.Rows(intRow).Cells("主項金額").Value
                End If

            End If

            If ComboBox7.Text = "" Then

            Else
                If (彙總_dgv_5.Rows(intRow).Cells("第一階").Value.ToString = ComboBox7.Text) Then
                    合計_tb_38.Text = Val(合計_tb_38.Text) + 彙總_dgv_5.Rows(intRow).Cells("主項金額").Value
                End If

            End If
            If ComboBox8.Text = "" Then

            Else
                If (彙總_dgv_5.Rows(intRow).Cells("第一階").Value.ToString = ComboBox8.Text) Then
                    合計_tb_39.Text = Val(合計_tb_39.Text) + 彙總_dgv_5.Rows(intRow).Cells("主項金額").Value
                End If

            End If

        Next
        ' Slots 0 to 6 hold the seven group totals gated by CheckBox1 to CheckBox7. An unticked
        ' box contributes 0, while its text box still shows the group sum.
        Dim array(6) As Double
        ' CheckBox7 pairs with 合計_tb_39, the ComboBox8 group; CheckBox1 to CheckBox6 pair in order
        ' with tb_33 to tb_38. With tb_33 = 1250, tb_34 = 400 and only CheckBox1 ticked, 合計_tb_40
        ' becomes 1250.
        If CheckBox7.Checked = False Then
            array(6) = 0
        Else
            array(6) = Val(合計_tb_39.Text)
        End If
        If CheckBox1.Checked = False Then
            array(0) = 0
        Else
            array(0) = Val(合計_tb_33.Text)
        End If
        If CheckBox2.Checked = False Then
            array(1) = 0
        Else
            array(1) = Val(合計_tb_34.Text)
        End If
        If CheckBox3.Checked = False Then
            array(2) = 0
        Else
            array(2) = Val(合計_tb_35.Text)
        End If
        If CheckBox4.Checked = False Then
            array(3) = 0
        Else
            array(3) = Val(合計_tb_36.Text)
        End If
        If CheckBox5.Checked = False Then
            array(4) = 0
        Else
            array(4) = Val(合計_tb_37.Text)
        End If
        If CheckBox6.Checked = False Then
            array(5) = 0
        Else
            array(5) = Val(合計_tb_38.Text)
        End If

        合計_tb_40.Text = array(0) + array(1) + array(2) + array(3) + array(4) + array(5) + array(6)

    End Sub
    ''' <summary>
    ''' Runs the same steps as Set_清單4 for 彙總_dgv_6 and ds5 with PA "05"; group sums go to 合計_tb_41
    ''' to 合計_tb_47, and the ticked grand total goes to 合計_tb_48.
    ''' </summary>
    Private Sub Set_清單5()
        彙總_dgv_6.DataSource = vbNullString
        ' Clearing ds5 before the fill keeps a repeated call from appending the new rows after the
        ' previous load's rows.
        ds5.Clear()
        彙總_dgv_6.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        彙總_dgv_6.ColumnHeadersHeight = 50
        彙總_dgv_6.AllowUserToAddRows = False
        彙總_dgv_6.RowTemplate.Height = 列高
        全域變數.PA = "05"
        ' The routine runs with whatever PA holds at call time, so the assignment above has to
        ' stay before this line.
        SQL_財務系統管理.SQL_營運成本收支_決算表月清單()
        da.Fill(ds5)
        彙總_dgv_6.DataSource = ds5.Tables(0)
        ' conn is closed after the fill and before the row loop, which only works on rows already
        ' held in ds5.
        conn.Close()
        合計_tb_41.Text = "0"
        合計_tb_42.Text = "0"
        合計_tb_43.Text = "0"
        合計_tb_48.Text = "0"
        合計_tb_47.Text = "0"
        合計_tb_44.Text = "0"
        合計_tb_45.Text = "0"
        合計_tb_46.Text = "0"

        ' Each row's results depend only on that row's own cells, so the order in which rows are
        ' visited does not change any total.
        For intRow As Integer = 0 To 彙總_dgv_6.Rows.Count - 1
            If 彙總_dgv_6.Rows(intRow).Cells("主項金額").Value.ToString = "" Then
                彙總_dgv_6.Rows(intRow).Cells("主項金額").Value = 0
            End If
            If 彙總_dgv_6.Rows(intRow).Cells("子項金額").Value.ToString = "" Then
                彙總_dgv_6.Rows(intRow).Cells("子項金額").Value = 0
            End If
            If 彙總_dgv_6.Rows(intRow).Cells("細項金額").Value.ToString = "" Then
                彙總_dgv_6.Rows(intRow).Cells("細項金額").Value = 0
            End If
            ' A level "1" row with 主項 500 and 子項 300 keeps 500 and loses 300. An empty 層級 (DBNull,
            ' text "") matches neither "1" nor "2", so both 主項 and 子項 are zeroed on that row.
            If 彙總_dgv_6.Rows(intRow).Cells("層級").Value.ToString <> "1" Then
                彙總_dgv_6.Rows(intRow).Cells("主項金額").Value = 0
            End If

            If 彙總_dgv_6.Rows(intRow).Cells("層級").Value.ToString <> "2" Then
                彙總_dgv_6.Rows(intRow).Cells("子項金額").Value = 0
            End If
            ' With 主項 0, 子項 0 and 細項 40 after the steps above, the chain falls to the third branch
            ' and 金額 becomes 40.
            If 彙總_dgv_6.Rows(intRow).Cells("主項金額").Value.ToString <> "0" Then
                彙總_dgv_6.Rows(intRow).Cells("金額").Value = 彙總_dgv_6.Rows(intRow).Cells("主項金額").Value
            ElseIf 彙總_dgv_6.Rows(intRow).Cells("子項金額").Value.ToString <> "0" Then
                彙總_dgv_6.Rows(intRow).Cells("金額").Value = 彙總_dgv_6.Rows(intRow).Cells("子項金額").Value
            ElseIf 彙總_dgv_6.Rows(intRow).Cells("細項金額").Value.ToString <> "0" Then
                彙總_dgv_6.Rows(intRow).Cells("金額").Value = 彙總_dgv_6.Rows(intRow).Cells("細項金額").Value
            Else
                彙總_dgv_6.Rows(intRow).Cells("金額").Value = 0
            End If
            彙總_dgv_6.Rows(intRow).Cells("彙總").Value = 彙總_dgv_6.Rows(intRow).Cells("金額").Value
            ' The 抵銷 flag affects only 彙總; 金額 and the group sums keep the unsigned amount.
            If 彙總_dgv_6.Rows(intRow).Cells("抵銷").Value = True Then
                彙總_dgv_6.Rows(intRow).Cells("彙總").Value = 彙總_dgv_6.Rows(intRow).Cells("彙總").Value * -1
            End If


            ' For this grid, ComboBox2 to ComboBox8 map in order to 合計_tb_41 to 合計_tb_47.
            If ComboBox2.Text = "" Then

            Else
                If (彙總_dgv_6.Rows(intRow).Cells("第一階").Value.ToString = ComboBox2.Text) Then
                    合計_tb_41.Text = Val(合計_tb_41.Text) + 彙總_dgv_6.Rows(intRow).Cells("主項金額").Value
                End If

            End If
            If ComboBox3.Text = "" Then

            Else
                If (彙總_dgv_6.Rows(intRow).Cells("第一階").Value.ToString = ComboBox3.Text) Then
                    合計_tb_42.Text = Val(合計_tb_42.Text) + 彙總_dgv_6.Rows(intRow).Cells("主項金額").Value
                End If

            End If

            If ComboBox4.Text = "" Then

            Else
                If (彙總_dgv_6.Rows(intRow).Cells("第一階").Value.ToString = ComboBox4.Text) Then
                    合計_tb_43.Text = Val(合計_tb_43.Text) + 彙總_dgv_6.Rows(intRow).Cells("主項金額").Value
                End If

            End If

            If ComboBox5.Text = "" Then

            Else
                If (彙總_dgv_6.Rows(intRow).Cells("第一階").Value.ToString = ComboBox5.Text) Then
                    合計_tb_44.Text = Val(合計_tb_44.Text) + 彙總_dgv_6.Rows(intRow).Cells("主項金額").Value
                End If

            End If
            If ComboBox6.Text = "" Then

            Else
                If (彙總_dgv_6.Rows(intRow).Cells("第一階").Value.ToString = ComboBox6.Text) Then
                    合計_tb_45.Text = Val(合計_tb_45.Text) + 彙總_dgv_6.Rows(intRow).Cells("主項金額").Value
                End If

            End If

            If ComboBox7.Text = "" Then

            Else
                If (彙總_dgv_6.Rows(intRow).Cells("第一階").Value.ToString = ComboBox7.Text) Then
                    合計_tb_46.Text = Val(合計_tb_46.Text) + 彙總_dgv_6.Rows(intRow).Cells("主項金額").Value
                End If

            End If
            ' ComboBox8 feeds 合計_tb_47, the box that CheckBox7 gates below; 合計_tb_48 holds only
            ' the grand total.
            If ComboBox8.Text = "" Then

            Else
                If (彙總_dgv_6.Rows(intRow).Cells("第一階").Value.ToString = ComboBox8.Text) Then
                    合計_tb_47.Text = Val(合計_tb_47.Text) + 彙總_dgv_6.Rows(intRow).Cells("主項金額").Value
                End If

            End If

        Next
        ' Slot 6 is filled first, but all seven slots are added, so the order of these blocks does
        ' not change 合計_tb_48.
        Dim array(6) As Double
        If CheckBox7.Checked = False Then
            array(6) = 0
        Else
            array(6) = Val(合計_tb_47.Text)
        End If
        If CheckBox1.Checked = False Then
            array(0) = 0
        Else
            array(0) = Val(合計_tb_41.Text)
        End If
        If CheckBox2.Checked = False Then
            array(1) = 0
        Else
            array(1) = Val(合計_tb_42.Text)
        End If
        If CheckBox3.Checked = False Then
            array(2) = 0
        Else
            array(2) = Val(合計_tb_43.Text)
        End If
        If CheckBox4.Checked = False Then
            array(3) = 0
        Else
            array(3) = Val(合計_tb_44.Text)
        End If
        If CheckBox5.Checked = False Then
            array(4) = 0
        Else
            array(4) = Val(合計_tb_45.Text)
        End If
        If CheckBox6.Checked = False Then
            array(5) = 0
        Else
            array(5) = Val(合計_tb_46.Text)
        End If

        合計_tb_48.Text = array(0) + array(1) + array(2) + array(3) + array(4) + array(5) + array(6)

    End Sub
    ''' <summary>
    ''' Runs the same steps again for 彙總_dgv_7 and ds6 with PA "06"; group sums go to 合計_tb_49 to
    ''' 合計_tb_55, and the grand total goes to 合計_tb_56.
    ''' </summary>
    Private Sub Set_清單6()
        彙總_dgv_7.DataSource = vbNullString
        ' Each of the three methods clears only its own dataset, so reloading this grid leaves ds4
        ' and ds5 as they were.
        ds6.Clear()
        彙總_dgv_7.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        彙總_dgv_7.ColumnHeadersHeight = 50
        彙總_dgv_7.AllowUserToAddRows = False
        彙總_dgv_7.RowTemplate.Height = 列高
        全域變數.PA = "06"
        ' PA is left at "06" after this call; whichever of the three methods ran last decides the
        ' value PA holds afterwards.
        SQL_財務系統管理.SQL_營運成本收支_決算表月清單()
        da.Fill(ds6)
        彙總_dgv_7.DataSource = ds6.Tables(0)
        ' The boxes are reset after loading and before the loop, so a query that returns no rows
        ' leaves all eight showing 0, including 合計_tb_56.
        conn.Close()
        合計_tb_49.Text = "0"
        合計_tb_50.Text = "0"
        合計_tb_51.Text = "0"
        合計_tb_56.Text = "0"
        合計_tb_55.Text = "0"
        合計_tb_52.Text = "0"
        合計_tb_53.Text = "0"
        合計_tb_54.Text = "0"

        ' Totals are built in each box's Text: every match reads the box back with Val, adds the
        ' amount and writes the result as text again.
        For intRow As Integer = 0 To 彙總_dgv_7.Rows.Count - 1
            If 彙總_dgv_7.Rows(intRow).Cells("主項金額").Value.ToString = "" Then
                彙總_dgv_7.Rows(intRow).Cells("主項金額").Value = 0
            End If
            If 彙總_dgv_7.Rows(intRow).Cells("子項金額").Value.ToString = "" Then
                彙總_dgv_7.Rows(intRow).Cells("子項金額").Value = 0
            End If
            If 彙總_dgv_7.Rows(intRow).Cells("細項金額").Value.ToString = "" Then
                彙總_dgv_7.Rows(intRow).Cells("細項金額").Value = 0
            End If
            ' Amount columns are zeroed by 層級 before 金額 is chosen, so a level "2" row can never
            ' take its 金額 from 主項金額.
            If 彙總_dgv_7.Rows(intRow).Cells("層級").Value.ToString <> "1" Then
                彙總_dgv_7.Rows(intRow).Cells("主項金額").Value = 0
            End If

            If 彙總_dgv_7.Rows(intRow).Cells("層級").Value.ToString <> "2" Then
                彙總_dgv_7.Rows(intRow).Cells("子項金額").Value = 0
            End If
            ' The chain compares text with "0", so a row whose only non-zero value is a 細項 of -60
            ' still yields 金額 -60.
            If 彙總_dgv_7.Rows(intRow).Cells("主項金額").Value.ToString <> "0" Then
                彙總_dgv_7.Rows(intRow).Cells("金額").Value = 彙總_dgv_7.Rows(intRow).Cells("主項金額").Value
            ElseIf 彙總_dgv_7.Rows(intRow).Cells("子項金額").Value.ToString <> "0" Then
                彙總_dgv_7.Rows(intRow).Cells("金額").Value = 彙總_dgv_7.Rows(intRow).Cells("子項金額").Value
            ElseIf 彙總_dgv_7.Rows(intRow).Cells("細項金額").Value.ToString <> "0" Then
                彙總_dgv_7.Rows(intRow).Cells("金額").Value = 彙總_dgv_7.Rows(intRow).Cells("細項金額").Value
            Else
                彙總_dgv_7.Rows(intRow).Cells("金額").Value = 0
            End If
            彙總_dgv_7.Rows(intRow).Cells("彙總").Value = 彙總_dgv_7.Rows(intRow).Cells("金額").Value
            ' A flagged row with 金額 0 keeps 彙總 at 0, since negating zero leaves it unchanged.
            If 彙總_dgv_7.Rows(intRow).Cells("抵銷").Value = True Then
                彙總_dgv_7.Rows(intRow).Cells("彙總").Value = 彙總_dgv_7.Rows(intRow).Cells("彙總").Value * -1
            End If


            ' Clearing ComboBox2 leaves 合計_tb_49 at 0, so even with CheckBox1 ticked it adds
            ' nothing to 合計_tb_56.
            If ComboBox2.Text = "" Then

            Else
                If (彙總_dgv_7.Rows(intRow).Cells("第一階").Value.ToString = ComboBox2.Text) Then
                    合計_tb_49.Text = Val(合計_tb_49.Text) + 彙總_dgv_7.Rows(intRow).Cells("主項金額").Value
                End If

            End If
            If ComboBox3.Text = "" Then

            Else
                If (彙總_dgv_7.Rows(intRow).Cells("第一階").Value.ToString = ComboBox3.Text) Then
                    合計_tb_50.Text = Val(合計_tb_50.Text) + 彙總_dgv_7.Rows(intRow).Cells("主項金額").Value
                End If

            End If

            If ComboBox4.Text = "" Then

            Else
                If (彙總_dgv_7.Rows(intRow).Cells("第一階").Value.ToString = ComboBox4.Text) Then
                    合計_tb_51.Text = Val(合計_tb_51.Text) + 彙總_dgv_7.Rows(intRow).Cells("主項金額").Value
                End If

            End If

            If ComboBox5.Text = "" Then

            Else
                If (彙總_dgv_7.Rows(intRow).Cells("第一階").Value.ToString = ComboBox5.Text) Then
                    合計_tb_52.Text = Val(合計_tb_52.Text) + 彙總_dgv_7.Rows(intRow).Cells("主項金額").Value
                End If

            End If
            If ComboBox6.Text = "" Then

            Else
                If (彙總_dgv_7.Rows(intRow).Cells("第一階").Value.ToString = ComboBox6.Text) Then
                    合計_tb_53.Text = Val(合計_tb_53.Text) + 彙總_dgv_7.Rows(intRow).Cells("主項金額").Value
                End If

            End If

            If ComboBox7.Text = "" Then

            Else
                If (彙總_dgv_7.Rows(intRow).Cells("第一階").Value.ToString = ComboBox7.Text) Then
                    合計_tb_54.Text = Val(合計_tb_54.Text) + 彙總_dgv_7.Rows(intRow).Cells("主項金額").Value
                End If

            End If
            ' ComboBox8 accumulates into 合計_tb_55, the box that CheckBox7 gates below.
            If ComboBox8.Text = "" Then

            Else
                If (彙總_dgv_7.Rows(intRow).Cells("第一階").Value.ToString = ComboBox8.Text) Then
                    合計_tb_55.Text = Val(合計_tb_55.Text) + 彙總_dgv_7.Rows(intRow).Cells("主項金額").Value
                End If

            End If

        Next
        ' 合計_tb_56 is the sum of the ticked group boxes tb_49 to tb_55. With tb_49 = 900, tb_55 =
        ' 100 and both CheckBox1 and CheckBox7 ticked, it shows 1000.
        Dim array(6) As Double
        If CheckBox7.Checked = False Then
            array(6) = 0
        Else
            array(6) = Val(合計_tb_55.Text)
        End If
        If CheckBox1.Checked = False Then
            array(0) = 0
        Else
            array(0) = Val(合計_tb_49.Text)
        End If
        If CheckBox2.Checked = False Then
            array(1) = 0
        Else
            array(1) = Val(合計_tb_50.Text)
        End If
        If CheckBox3.Checked = False Then
            array(2) = 0
        Else
            array(2) = Val(合計_tb_51.Text)
        End If
        If CheckBox4.Checked = False Then
            array(3) = 0
        Else
            array(3) = Val(合計_tb_52.Text)
        End If
        If CheckBox5.Checked = False Then
            array(4) = 0
        Else
            array(4) = Val(合計_tb_53.Text)
        End If
        If CheckBox6.Checked = False Then
            array(5) = 0
        Else
            array(5) = Val(合計_tb_54.Text)
        End If

        合計_tb_56.Text = array(0) + array(1) + array(2) + array(3) + array(4) + array(5) + array(6)

    End Sub
End Class
End Namespace

' Loads three month lists into the summary grids 彙總_dgv_8, 彙總_dgv_9 and 彙總_dgv_10, one per PA code
' ("07", "08", "09"), then computes display amounts and category totals for each grid. Set_清單7,
' Set_清單8 and Set_清單9 run the same steps and share the form-level PA, da and conn: set PA, call
' SQL_營運成本收支_決算表月清單, fill the method's own DataSet, bind it, then close conn. Each row keeps only
' the amount column that matches its 層級, and that choice sets 金額 and the signed 彙總. The category
' sums match 第一階 against ComboBox2 to ComboBox8, and CheckBox1 to CheckBox7 decide which sums
' reach each grid's grand-total textbox.
Namespace ZENLATO
Partial Class 營運成本收支_決算表
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds 彙總_dgv_8 from the "07" list. ComboBox2 to ComboBox8 feed 合計_tb_57 to 合計_tb_63 in
    ''' that order, and 合計_tb_64 holds the total of the sums whose checkbox is ticked.
    ''' </summary>
    Private Sub Set_清單7()

        彙總_dgv_8.DataSource = Nothing
        ' The grid is unbound and ds7 emptied first because DataAdapter.Fill adds rows to a table
        ' that already exists rather than replacing it, so skipping Clear would show the previous
        ' load's rows again.
        ds7.Clear()
        彙總_dgv_8.ColumnHeadersHeightSizeMode = Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        彙總_dgv_8.ColumnHeadersHeight = 50
        彙總_dgv_8.AllowUserToAddRows = False '顯示空白行
        彙總_dgv_8.RowTemplate.Height = 列高
        ' Across the three methods, this code is the only thing that changes in the load step.
        PA = "07"
        SQL_營運成本收支_決算表月清單()
        ' Fill creates or refills the first table of ds7, which is what Tables(0) binds to below.
        da.Fill(ds7)
        彙總_dgv_8.DataSource = ds7.Tables(0)
        ' The connection is closed once the rows are in ds7; everything after this works only on
        ' grid cells.
        conn.Close()

        合計_tb_63.Text = "0"
        合計_tb_64.Text = "0"
        合計_tb_59.Text = "0"
        合計_tb_58.Text = "0"
        合計_tb_57.Text = "0"
        合計_tb_60.Text = "0"
        合計_tb_61.Text = "0"
        合計_tb_62.Text = "0"

        ' AllowUserToAddRows is False, so Rows.Count is exactly the data rows and no blank new-row
        ' is visited. The eight textboxes were reset to "0" above because every match below adds
        ' onto Val of their current text; without the reset the previous load's sums would carry
        ' over.
        For Count = 0 To 彙總_dgv_8.Rows.Count - 1 '這個迴圈是為了確認沒有因為沒有值是空的，而無法計算

            ' A database null reaches the cell as DBNull, whose ToString is "", so this writes 0
            ' in its place and the "0" comparisons and the sign flip further down get a number.
            If 彙總_dgv_8.Rows(Count).Cells("主項金額").Value.ToString = "" Then
                彙總_dgv_8.Rows(Count).Cells("主項金額").Value = 0
            End If
            If 彙總_dgv_8.Rows(Count).Cells("子項金額").Value.ToString = "" Then
                彙總_dgv_8.Rows(Count).Cells("子項金額").Value = 0
            End If
            If 彙總_dgv_8.Rows(Count).Cells("細項金額").Value.ToString = "" Then
                彙總_dgv_8.Rows(Count).Cells("細項金額").Value = 0
            End If

            ' These checks must come after the null fill and before 金額 is chosen. 主項金額 survives
            ' only on 層級 "1" rows and 子項金額 only on 層級 "2" rows, while 細項金額 is never cleared here.
            If 彙總_dgv_8.Rows(Count).Cells("層級").Value.ToString <> "1" Then
                彙總_dgv_8.Rows(Count).Cells("主項金額").Value = 0
            End If
            If 彙總_dgv_8.Rows(Count).Cells("層級").Value.ToString <> "2" Then
                彙總_dgv_8.Rows(Count).Cells("子項金額").Value = 0
            End If

            ' 金額 takes the first of 主項, 子項, 細項 that is not "0". Example: 層級 "2", 主項 500, 子項 300,
            ' 細項 80; 主項 was cleared above, so 金額 = 300. A 層級 "3" row with 細項 80 gets 80. The test
            ' compares text, so only a value printing exactly "0" counts as zero.
            If 彙總_dgv_8.Rows(Count).Cells("主項金額").Value.ToString <> "0" Then
                彙總_dgv_8.Rows(Count).Cells("金額").Value = 彙總_dgv_8.Rows(Count).Cells("主項金額").Value
            ElseIf 彙總_dgv_8.Rows(Count).Cells("子項金額").Value.ToString <> "0" Then
                彙總_dgv_8.Rows(Count).Cells("金額").Value = 彙總_dgv_8.Rows(Count).Cells("子項金額").Value
            ElseIf 彙總_dgv_8.Rows(Count).Cells("細項金額").Value.ToString <> "0" Then
                彙總_dgv_8.Rows(Count).Cells("金額").Value = 彙總_dgv_8.Rows(Count).Cells("細項金額").Value
            Else
                彙總_dgv_8.Rows(Count).Cells("金額").Value = 0

            End If

            彙總_dgv_8.Rows(Count).Cells("彙總").Value = 彙總_dgv_8.Rows(Count).Cells("金額").Value '這段是為了裡有兩個金額，一個是原始的總金額（彙總）另一個是抵銷
            ' 彙總 starts as a copy of 金額 and is negated only when 抵銷 is ticked, e.g. 金額 1200 gives
            ' 彙總 -1200. 金額 keeps its sign.
            If 彙總_dgv_8.Rows(Count).Cells("抵銷").Value = True Then
                彙總_dgv_8.Rows(Count).Cells("彙總").Value = 彙總_dgv_8.Rows(Count).Cells("彙總").Value * -1  '(MA,M,F轉B單位用)更改正負號（為了避免再ＭＡ沖消後單位就相同了在二次沖消），因為放進 SQL是dgv 的值，所以必須在這裡修正
            End If


            ' Every category sum reads 主項金額, so only 層級 "1" rows add anything, and the 抵銷 sign
            ' flip never reaches these textboxes. An empty ComboBox leaves its textbox at "0". If
            ' two ComboBoxes hold the same text, both textboxes receive the same sum.
            If ComboBox2.Text = "" Then
            Else
                If 彙總_dgv_8.Rows(Count).Cells("第一階").Value.ToString = ComboBox2.Text Then
                    合計_tb_57.Text = Val(合計_tb_57.Text) + 彙總_dgv_8.Rows(Count).Cells("主項金額").Value
                End If
            End If
            If ComboBox3.Text = "" Then
            Else
                If 彙總_dgv_8.Rows(Count).Cells("第一階").Value.ToString = ComboBox3.Text Then
                    合計_tb_58.Text = Val(合計_tb_58.Text) + 彙總_dgv_8.Rows(Count).Cells("主項金額").Value
                End If
            End If

            If ComboBox4.Text = "" Then
            Else
                If 彙總_dgv_8.Rows(Count).Cells("第一階").Value.ToString = ComboBox4.Text Then
                    合計_tb_59.Text = Val(合計_tb_59.Text) + 彙總_dgv_8.Rows(Count).Cells("主項金額").Value
                End If
            End If

            If ComboBox5.Text = "" Then
            Else
                If 彙總_dgv_8.Rows(Count).Cells("第一階").Value.ToString = ComboBox5.Text Then
                    合計_tb_60.Text = Val(合計_tb_60.Text) + 彙總_dgv_8.Rows(Count).Cells("主項金額").Value
                End If
            End If

            If ComboBox6.Text = "" Then
            Else
                If 彙總_dgv_8.Rows(Count).Cells("第一階").Value.ToString = ComboBox6.Text Then
                    合計_tb_61.Text = Val(合計_tb_61.Text) + 彙總_dgv_8.Rows(Count).Cells("主項金額").Value
                End If
            End If

            If ComboBox7.Text = "" Then
            Else
                If 彙總_dgv_8.Rows(Count).Cells("第一階").Value.ToString = ComboBox7.Text Then
                    合計_tb_62.Text = Val(合計_tb_62.Text) + 彙總_dgv_8.Rows(Count).Cells("主項金額").Value
                End If
            End If

            If ComboBox8.Text = "" Then
            Else
                If 彙總_dgv_8.Rows(Count).Cells("第一階").Value.ToString = ComboBox8.Text Then
                    合計_tb_63.Text = Val(合計_tb_63.Text) + 彙總_dgv_8.Rows(Count).Cells("主項金額").Value
                End If
            End If
        Next

        ' total(6) gives seven slots, 0 to 6. CheckBox1 to CheckBox6 fill slots 0 to 5 from
        ' 合計_tb_57 to 合計_tb_62, and CheckBox7 fills slot 6 from 合計_tb_63.
        Dim total(6) As Double

        ' An unticked box contributes 0 whatever its textbox shows, so a category can be summed
        ' yet left out of the grand total.
        If CheckBox7.Checked = False Then '勾選要看的明細
            total(6) = 0
        Else
            total(6) = Val(合計_tb_63.Text)
        End If

        ' Example: with only CheckBox1 and CheckBox3 ticked, 合計_tb_57 = 100 and 合計_tb_59 = 40,
        ' 合計_tb_64 becomes 140. The Double sum is turned into text when assigned.
        If CheckBox1.Checked = False Then
            total(0) = 0
        Else
            total(0) = Val(合計_tb_57.Text)
        End If
        If CheckBox2.Checked = False Then
            total(1) = 0
        Else
            total(1) = Val(合計_tb_58.Text)
        End If
        If CheckBox3.Checked = False Then
            total(2) = 0
        Else
            total(2) = Val(合計_tb_59.Text)
        End If
        If CheckBox4.Checked = False Then
            total(3) = 0
        Else
            total(3) = Val(合計_tb_60.Text)
        End If
        If CheckBox5.Checked = False Then
            total(4) = 0
        Else
            total(4) = Val(合計_tb_61.Text)
        End If
        If CheckBox6.Checked = False Then
            total(5) = 0
        Else
            total(5) = Val(合計_tb_62.Text)
        End If


        合計_tb_64.Text = total(0) + total(1) + total(2) + total(3) + total(4) + total(5) + total(6)

    End Sub




    ''' <summary>
    ''' Same steps as Set_清單7 for PA "08" into 彙總_dgv_9 and ds8. ComboBox2 to ComboBox8 feed
    ''' 合計_tb_65 to 合計_tb_71, and 合計_tb_72 receives the ticked total.
    ''' </summary>
    Private Sub Set_清單8()

        彙總_dgv_9.DataSource = Nothing
        ' ds8 is cleared for the same reason as ds7: Fill would otherwise add to the old rows.
        ds8.Clear()
        彙總_dgv_9.ColumnHeadersHeightSizeMode = Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        彙總_dgv_9.ColumnHeadersHeight = 50
        彙總_dgv_9.AllowUserToAddRows = False '顯示空白行
        彙總_dgv_9.RowTemplate.Height = 列高
        ' The query routine is called straight after PA changes, with the same shared da as the
        ' other two lists.
        PA = "08"
        SQL_營運成本收支_決算表月清單()
        da.Fill(ds8)
        彙總_dgv_9.DataSource = ds8.Tables(0)
        conn.Close()

        合計_tb_71.Text = "0"
        合計_tb_72.Text = "0"
        合計_tb_67.Text = "0"
        合計_tb_66.Text = "0"
        合計_tb_65.Text = "0"
        合計_tb_68.Text = "0"
        合計_tb_69.Text = "0"
        合計_tb_70.Text = "0"

        ' The eight 合計 textboxes for this grid were reset to "0" above because the loop adds onto
        ' their current text.
        For Count = 0 To 彙總_dgv_9.Rows.Count - 1 '這個迴圈是為了確認沒有因為沒有值是空的，而無法計算

            If 彙總_dgv_9.Rows(Count).Cells("主項金額").Value.ToString = "" Then
                彙總_dgv_9.Rows(Count).Cells("主項金額").Value = 0
            End If
            If 彙總_dgv_9.Rows(Count).Cells("子項金額").Value.ToString = "" Then
                彙總_dgv_9.Rows(Count).Cells("子項金額").Value = 0
            End If
            If 彙總_dgv_9.Rows(Count).Cells("細項金額").Value.ToString = "" Then
                彙總_dgv_9.Rows(Count).Cells("細項金額").Value = 0
            End If

            ' As in Set_清單7, the level filter sits between the null fill and the 金額 choice; moving
            ' it later would let a 層級 "2" row's 主項金額 win.
            If 彙總_dgv_9.Rows(Count).Cells("層級").Value.ToString <> "1" Then
                彙總_dgv_9.Rows(Count).Cells("主項金額").Value = 0
            End If
            If 彙總_dgv_9.Rows(Count).Cells("層級").Value.ToString <> "2" Then
                彙總_dgv_9.Rows(Count).Cells("子項金額").Value = 0
            End If

            ' The priority is 主項, then 子項, then 細項, and all zero gives 0.
            If 彙總_dgv_9.Rows(Count).Cells("主項金額").Value.ToString <> "0" Then
                彙總_dgv_9.Rows(Count).Cells("金額").Value = 彙總_dgv_9.Rows(Count).Cells("主項金額").Value
            ElseIf 彙總_dgv_9.Rows(Count).Cells("子項金額").Value.ToString <> "0" Then
                彙總_dgv_9.Rows(Count).Cells("金額").Value = 彙總_dgv_9.Rows(Count).Cells("子項金額").Value
            ElseIf 彙總_dgv_9.Rows(Count).Cells("細項金額").Value.ToString <> "0" Then
                彙總_dgv_9.Rows(Count).Cells("金額").Value = 彙總_dgv_9.Rows(Count).Cells("細項金額").Value
            Else
                彙總_dgv_9.Rows(Count).Cells("金額").Value = 0

            End If

            彙總_dgv_9.Rows(Count).Cells("彙總").Value = 彙總_dgv_9.Rows(Count).Cells("金額").Value '這段是為了裡有兩個金額，一個是原始的總金額（彙總）另一個是抵銷
            ' Only 彙總 carries the negated value; 金額 and the category sums keep the unflipped
            ' figures.
            If 彙總_dgv_9.Rows(Count).Cells("抵銷").Value = True Then
                彙總_dgv_9.Rows(Count).Cells("彙總").Value = 彙總_dgv_9.Rows(Count).Cells("彙總").Value * -1  '(MA,M,F轉B單位用)更改正負號（為了避免再ＭＡ沖消後單位就相同了在二次沖消），因為放進 SQL是dgv 的值，所以必須在這裡修正
            End If

            ' Each ComboBox adds this grid's level-1 主項金額 into its own textbox, kept as text and
            ' re-read with Val on each match.
            If ComboBox2.Text = "" Then
            Else
                If 彙總_dgv_9.Rows(Count).Cells("第一階").Value.ToString = ComboBox2.Text Then
                    合計_tb_65.Text = Val(合計_tb_65.Text) + 彙總_dgv_9.Rows(Count).Cells("主項金額").Value
                End If
            End If
            If ComboBox3.Text = "" Then
            Else
                If 彙總_dgv_9.Rows(Count).Cells("第一階").Value.ToString = ComboBox3.Text Then
                    合計_tb_66.Text = Val(合計_tb_66.Text) + 彙總_dgv_9.Rows(Count).Cells("主項金額").Value
                End If
            End If

            If ComboBox4.Text = "" Then
            Else
                If 彙總_dgv_9.Rows(Count).Cells("第一階").Value.ToString = ComboBox4.Text Then
                    合計_tb_67.Text = Val(合計_tb_67.Text) + 彙總_dgv_9.Rows(Count).Cells("主項金額").Value
                End If
            End If

            If ComboBox5.Text = "" Then
            Else
                If 彙總_dgv_9.Rows(Count).Cells("第一階").Value.ToString = ComboBox5.Text Then
                    合計_tb_68.Text = Val(合計_tb_68.Text) + 彙總_dgv_9.Rows(Count).Cells("主項金額").Value
                End If
            End If

            If ComboBox6.Text = "" Then
            Else
                If 彙總_dgv_9.Rows(Count).Cells("第一階").Value.ToString = ComboBox6.Text Then
                    合計_tb_69.Text = Val(合計_tb_69.Text) + 彙總_dgv_9.Rows(Count).Cells("主項金額").Value
                End If
            End If

            If ComboBox7.Text = "" Then
            Else
                If 彙總_dgv_9.Rows(Count).Cells("第一階").Value.ToString = ComboBox7.Text Then
                    合計_tb_70.Text = Val(合計_tb_70.Text) + 彙總_dgv_9.Rows(Count).Cells("主項金額").Value
                End If
            End If

            If ComboBox8.Text = "" Then
            Else
                If 彙總_dgv_9.Rows(Count).Cells("第一階").Value.ToString = ComboBox8.Text Then
                    合計_tb_71.Text = Val(合計_tb_71.Text) + 彙總_dgv_9.Rows(Count).Cells("主項金額").Value
                End If
            End If
        Next

        ' Slot i holds the sum for CheckBox i+1, with slot 6 reading 合計_tb_71.
        Dim total(6) As Double

        ' The same checkboxes gate all three grids, so ticking one changes the grand total of each
        ' list once it is recomputed.
        If CheckBox7.Checked = False Then '勾選要看的明細
            total(6) = 0
        Else
            total(6) = Val(合計_tb_71.Text)
        End If

        If CheckBox1.Checked = False Then
            total(0) = 0
        Else
            total(0) = Val(合計_tb_65.Text)
        End If
        If CheckBox2.Checked = False Then
            total(1) = 0
        Else
            total(1) = Val(合計_tb_66.Text)
        End If
        If CheckBox3.Checked = False Then
            total(2) = 0
        Else
            total(2) = Val(合計_tb_67.Text)
        End If
        If CheckBox4.Checked = False Then
            total(3) = 0
        Else
            total(3) = Val(合計_tb_68.Text)
        End If
        If CheckBox5.Checked = False Then
            total(4) = 0
        Else
            total(4) = Val(合計_tb_69.Text)
        End If
        If CheckBox6.Checked = False Then
            total(5) = 0
        Else
            total(5) = Val(合計_tb_70.Text)
        End If


        合計_tb_72.Text = total(0) + total(1) + total(2) + total(3) + total(4) + total(5) + total(6)

    End Sub




    ''' <summary>
    ''' Same steps as Set_清單7 for PA "09" into 彙總_dgv_10 and ds9. ComboBox2 to ComboBox8 feed
    ''' 合計_tb_73 to 合計_tb_79, and 合計_tb_80 receives the ticked total.
    ''' </summary>
    Private Sub Set_清單9()

        彙總_dgv_10.DataSource = Nothing
        ' ds9 is emptied before the fill so reloads don't stack rows.
        ds9.Clear()
        彙總_dgv_10.ColumnHeadersHeightSizeMode = Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        彙總_dgv_10.ColumnHeadersHeight = 50
        彙總_dgv_10.AllowUserToAddRows = False '顯示空白行
        彙總_dgv_10.RowTemplate.Height = 列高
        ' Only this code distinguishes the load from the other two lists.
        PA = "09"
        SQL_營運成本收支_決算表月清單()
        da.Fill(ds9)
        彙總_dgv_10.DataSource = ds9.Tables(0)
        conn.Close()

        合計_tb_79.Text = "0"
        合計_tb_80.Text = "0"
        合計_tb_75.Text = "0"
        合計_tb_74.Text = "0"
        合計_tb_73.Text = "0"
        合計_tb_76.Text = "0"
        合計_tb_77.Text = "0"
        合計_tb_78.Text = "0"

        ' Row count equals data rows here too, since the grid allows no new-row.
        For Count = 0 To 彙總_dgv_10.Rows.Count - 1 '這個迴圈是為了確認沒有因為沒有值是空的，而無法計算

            If 彙總_dgv_10.Rows(Count).Cells("主項金額").Value.ToString = "" Then
                彙總_dgv_10.Rows(Count).Cells("主項金額").Value = 0
            End If
            If 彙總_dgv_10.Rows(Count).Cells("子項金額").Value.ToString = "" Then
                彙總_dgv_10.Rows(Count).Cells("子項金額").Value = 0
            End If
            If 彙總_dgv_10.Rows(Count).Cells("細項金額").Value.ToString = "" Then
                彙總_dgv_10.Rows(Count).Cells("細項金額").Value = 0
            End If

            ' Example: 層級 "1" with 主項 900 and 子項 200 keeps 900 and clears 子項, so 金額 becomes 900.
            If 彙總_dgv_10.Rows(Count).Cells("層級").Value.ToString <> "1" Then
                彙總_dgv_10.Rows(Count).Cells("主項金額").Value = 0
            End If
            If 彙總_dgv_10.Rows(Count).Cells("層級").Value.ToString <> "2" Then
                彙總_dgv_10.Rows(Count).Cells("子項金額").Value = 0
            End If

            ' A row whose three amounts all print "0" ends with 金額 and 彙總 at 0.
            If 彙總_dgv_10.Rows(Count).Cells("主項金額").Value.ToString <> "0" Then
                彙總_dgv_10.Rows(Count).Cells("金額").Value = 彙總_dgv_10.Rows(Count).Cells("主項金額").Value
            ElseIf 彙總_dgv_10.Rows(Count).Cells("子項金額").Value.ToString <> "0" Then
                彙總_dgv_10.Rows(Count).Cells("金額").Value = 彙總_dgv_10.Rows(Count).Cells("子項金額").Value
            ElseIf 彙總_dgv_10.Rows(Count).Cells("細項金額").Value.ToString <> "0" Then
                彙總_dgv_10.Rows(Count).Cells("金額").Value = 彙總_dgv_10.Rows(Count).Cells("細項金額").Value
            Else
                彙總_dgv_10.Rows(Count).Cells("金額").Value = 0

            End If

            彙總_dgv_10.Rows(Count).Cells("彙總").Value = 彙總_dgv_10.Rows(Count).Cells("金額").Value '這段是為了裡有兩個金額，一個是原始的總金額（彙總）另一個是抵銷
            ' Example: 金額 -50 with 抵銷 ticked gives 彙總 50.
            If 彙總_dgv_10.Rows(Count).Cells("抵銷").Value = True Then
                彙總_dgv_10.Rows(Count).Cells("彙總").Value = 彙總_dgv_10.Rows(Count).Cells("彙總").Value * -1  '(MA,M,F轉B單位用)更改正負號（為了避免再ＭＡ沖消後單位就相同了在二次沖消），因為放進 SQL是dgv 的值，所以必須在這裡修正
            End If

            ' Sums ignore 層級 "2" and "3" rows because their 主項金額 was set to 0 above.
            If ComboBox2.Text = "" Then
            Else
                If 彙總_dgv_10.Rows(Count).Cells("第一階").Value.ToString = ComboBox2.Text Then
                    合計_tb_73.Text = Val(合計_tb_73.Text) + 彙總_dgv_10.Rows(Count).Cells("主項金額").Value
                End If
            End If
            If ComboBox3.Text = "" Then
            Else
                If 彙總_dgv_10.Rows(Count).Cells("第一階").Value.ToString = ComboBox3.Text Then
                    合計_tb_74.Text = Val(合計_tb_74.Text) + 彙總_dgv_10.Rows(Count).Cells("主項金額").Value
                End If
            End If

            If ComboBox4.Text = "" Then
            Else
                If 彙總_dgv_10.Rows(Count).Cells("第一階").Value.ToString = ComboBox4.Text Then
                    合計_tb_75.Text = Val(合計_tb_75.Text) + 彙總_dgv_10.Rows(Count).Cells("主項金額").Value
                End If
            End If

            If ComboBox5.Text = "" Then
            Else
                If 彙總_dgv_10.Rows(Count).Cells("第一階").Value.ToString = ComboBox5.Text Then
                    合計_tb_76.Text = Val(合計_tb_76.Text) + 彙總_dgv_10.Rows(Count).Cells("主項金額").Value
                End If
            End If

            If ComboBox6.Text = "" Then
            Else
                If 彙總_dgv_10.Rows(Count).Cells("第一階").Value.ToString = ComboBox6.Text Then
                    合計_tb_77.Text = Val(合計_tb_77.Text) + 彙總_dgv_10.Rows(Count).Cells("主項金額").Value
                End If
            End If

            If ComboBox7.Text = "" Then
            Else
                If 彙總_dgv_10.Rows(Count).Cells("第一階").Value.ToString = ComboBox7.Text Then
                    合計_tb_78.Text = Val(合計_tb_78.Text) + 彙總_dgv_10.Rows(Count).Cells("主項金額").Value
                End If
            End If

            If ComboBox8.Text = "" Then
            Else
                If 彙總_dgv_10.Rows(Count).Cells("第一階").Value.ToString = ComboBox8.Text Then
                    合計_tb_79.Text = Val(合計_tb_79.Text) + 彙總_dgv_10.Rows(Count).Cells("主項金額").Value
                End If
            End If
        Next

        ' Seven slots; slot 6 reads 合計_tb_79, which ComboBox8 fills.
        Dim total(6) As Double

        ' An unticked box yields 0 for its slot; the textbox itself still shows its sum.
        If CheckBox7.Checked = False Then '勾選要看的明細
            total(6) = 0
        Else
            total(6) = Val(合計_tb_79.Text)
        End If

        If CheckBox1.Checked = False Then
            total(0) = 0
        Else
            total(0) = Val(合計_tb_73.Text)
        End If
        If CheckBox2.Checked = False Then
            total(1) = 0
        Else
            total(1) = Val(合計_tb_74.Text)
        End If
        If CheckBox3.Checked = False Then
            total(2) = 0
        Else
            total(2) = Val(合計_tb_75.Text)
        End If
        If CheckBox4.Checked = False Then
            total(3) = 0
        Else
            total(3) = Val(合計_tb_76.Text)
        End If
        If CheckBox5.Checked = False Then
            total(4) = 0
        Else
            total(4) = Val(合計_tb_77.Text)
        End If
        If CheckBox6.Checked = False Then
            total(5) = 0
        Else
            total(5) = Val(合計_tb_78.Text)
        End If


        合計_tb_80.Text = total(0) + total(1) + total(2) + total(3) + total(4) + total(5) + total(6)

    End Sub

End Class
End Namespace

' Three procedures call one query routine with different PA values, show each result in its own
' grid and total it. Each assigns the shared PA, calls SQL_營運成本收支_決算表月清單, calls da.Fill with its
' own dataset, binds that dataset's first table and closes conn, so PA is always set before the
' routine and the Fill run. A row loop then rewrites the bound amounts in place, choosing one 金額
' per row and a signed 彙總. The shared ComboBox2 to ComboBox8 choose which 第一階 categories are
' totalled into seven boxes per list, and CheckBox1 to CheckBox7 choose which of those totals
' enter that list's grand total.
Namespace ZENLATO
Partial Public Class 營運成本收支_決算表
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds 彙總_dgv_2 for PA "01". ComboBox2 to ComboBox8 feed 合計_tb_9 to 合計_tb_15 in that
    ''' order, and CheckBox1 to CheckBox7 decide which of those same boxes are added into 合計_tb_16.
    ''' </summary>
    Private Sub Set_清單1()

        彙總_dgv_2.DataSource = Nothing
        ' The grid is unbound and ds is emptied before the new Fill, so only rows from this call
        ' are bound.
        ds.Clear()
        彙總_dgv_2.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        彙總_dgv_2.ColumnHeadersHeight = 50
        彙總_dgv_2.AllowUserToAddRows = False '是否增加行
        彙總_dgv_2.RowTemplate.Height = 列高


        ' PA is set just before the query routine, and Set_清單2 and Set_清單3 overwrite it with "02"
        ' and "03".
        PA = "01"

        SQL_營運成本收支_決算表月清單()
        da.Fill(ds)
        彙總_dgv_2.DataSource = ds.Tables(0)
        ' conn is closed right after the Fill, and the loop below works only on the bound grid.
        conn.Close()
        合計_tb_9.Text = "0"
        合計_tb_10.Text = "0"
        合計_tb_11.Text = "0"
        合計_tb_16.Text = "0"
        合計_tb_15.Text = "0"
        合計_tb_12.Text = "0"
        合計_tb_13.Text = "0"
        合計_tb_14.Text = "0"

        ' Each pass fixes one row and writes 金額 and 彙總 back into its cells. The grid must have
        ' columns 主項金額, 子項金額, 細項金額, 層級, 金額, 彙總, 抵銷 and 第一階, because each cell is looked up by
        ' name.
        For colIn = 0 To 彙總_dgv_2.Rows.Count - 1

            ' Blank (database-null) amounts become 0, so the later tests against "0" and the
            ' arithmetic always have a number.
            If 彙總_dgv_2.Rows(colIn).Cells("主項金額").Value.ToString = "" Then
                彙總_dgv_2.Rows(colIn).Cells("主項金額").Value = 0

            End If
            If 彙總_dgv_2.Rows(colIn).Cells("子項金額").Value.ToString = "" Then
                彙總_dgv_2.Rows(colIn).Cells("子項金額").Value = 0

            End If
            If 彙總_dgv_2.Rows(colIn).Cells("細項金額").Value.ToString = "" Then
                彙總_dgv_2.Rows(colIn).Cells("細項金額").Value = 0

            End If


            ' Only level-1 rows keep 主項金額, and only level-2 rows keep 子項金額, while 細項金額 is kept at
            ' any level. Because the category totals add 主項金額, only level-1 rows feed them.
            If 彙總_dgv_2.Rows(colIn).Cells("層級").Value.ToString <> "1" Then
                彙總_dgv_2.Rows(colIn).Cells("主項金額").Value = 0
            End If

            If 彙總_dgv_2.Rows(colIn).Cells("層級").Value.ToString <> "2" Then
                彙總_dgv_2.Rows(colIn).Cells("子項金額").Value = 0
            End If
            ' 金額 takes the first amount that is not "0", in the order 主項, 子項, 細項. For example, a
            ' level-2 row with 主項 500, 子項 300 and 細項 120 has already lost its 主項 above, so 金額 =
            ' 300.
            If 彙總_dgv_2.Rows(colIn).Cells("主項金額").Value.ToString <> "0" Then

                彙總_dgv_2.Rows(colIn).Cells("金額").Value = 彙總_dgv_2.Rows(colIn).Cells("主項金額").Value
            ElseIf 彙總_dgv_2.Rows(colIn).Cells("子項金額").Value.ToString <> "0" Then

                彙總_dgv_2.Rows(colIn).Cells("金額").Value = 彙總_dgv_2.Rows(colIn).Cells("子項金額").Value
            ElseIf 彙總_dgv_2.Rows(colIn).Cells("細項金額").Value.ToString <> "0" Then

                彙總_dgv_2.Rows(colIn).Cells("金額").Value = 彙總_dgv_2.Rows(colIn).Cells("細項金額").Value
            Else
                彙總_dgv_2.Rows(colIn).Cells("金額").Value = 0
            End If

            彙總_dgv_2.Rows(colIn).Cells("彙總").Value = 彙總_dgv_2.Rows(colIn).Cells("金額").Value
            ' A row flagged 抵銷 gets a negated 彙總, so 金額 250 becomes 彙總 -250. 金額 and the category
            ' totals, which read 主項金額, keep their sign.
            If 彙總_dgv_2.Rows(colIn).Cells("抵銷").Value = True Then
                彙總_dgv_2.Rows(colIn).Cells("彙總").Value = 彙總_dgv_2.Rows(colIn).Cells("彙總").Value * -1

            End If

            ' An empty selection skips this category, so its box stays at "0".
            If ComboBox2.Text = "" Then

            Else

                ' This keeps a running total: Val reads the box's current text and the row's 主項金額
                ' is added, so "1200" plus 300 shows 1500. Two combo boxes with the same text both
                ' collect the same rows.
                If 彙總_dgv_2.Rows(colIn).Cells("第一階").Value.ToString = ComboBox2.Text Then
                    合計_tb_9.Text = Val(合計_tb_9.Text) + 彙總_dgv_2.Rows(colIn).Cells("主項金額").Value
                End If

            End If

            If ComboBox3.Text = "" Then

            Else

                If 彙總_dgv_2.Rows(colIn).Cells("第一階").Value.ToString = ComboBox3.Text Then
                    合計_tb_10.Text = Val(合計_tb_10.Text) + 彙總_dgv_2.Rows(colIn).Cells("主項金額").Value
                End If

            End If
            If ComboBox4.Text = "" Then

            Else

                If 彙總_dgv_2.Rows(colIn).Cells("第一階").Value.ToString = ComboBox4.Text Then
                    合計_tb_11.Text = Val(合計_tb_11.Text) + 彙總_dgv_2.Rows(colIn).Cells("主項金額").Value
                End If

            End If
            If ComboBox5.Text = "" Then

            Else

                If 彙總_dgv_2.Rows(colIn).Cells("第一階").Value.ToString = ComboBox5.Text Then
                    合計_tb_12.Text = Val(合計_tb_12.Text) + 彙總_dgv_2.Rows(colIn).Cells("主項金額").Value
                End If

            End If

            If ComboBox6.Text = "" Then

            Else

                If 彙總_dgv_2.Rows(colIn).Cells("第一階").Value.ToString = ComboBox6.Text Then
                    合計_tb_13.Text = Val(合計_tb_13.Text) + 彙總_dgv_2.Rows(colIn).Cells("主項金額").Value
                End If

            End If

            If ComboBox7.Text = "" Then

            Else

                If 彙總_dgv_2.Rows(colIn).Cells("第一階").Value.ToString = ComboBox7.Text Then
                    合計_tb_14.Text = Val(合計_tb_14.Text) + 彙總_dgv_2.Rows(colIn).Cells("主項金額").Value
                End If

            End If
            If ComboBox8.Text = "" Then

            Else

                If 彙總_dgv_2.Rows(colIn).Cells("第一階").Value.ToString = ComboBox8.Text Then
                    合計_tb_15.Text = Val(合計_tb_15.Text) + 彙總_dgv_2.Rows(colIn).Cells("主項金額").Value
                End If
            End If

        Next

        ' ReDim ie(6) gives seven slots, 0 to 6, one per category box. An unchecked box
        ' contributes 0.
        Dim ie As Double()
        ReDim ie(6)
        ' ie(6) is filled before the others, but this order has no effect because the seven values
        ' are only summed.
        If CheckBox7.Checked = False Then
            ie(6) = 0
        Else
            ie(6) = Val(合計_tb_15.Text)

        End If


        ' Example: 合計_tb_9 = 1500 with CheckBox1 checked and 合計_tb_10 = 800 with CheckBox2
        ' unchecked, with all other boxes unchecked, gives 合計_tb_16 = 1500.
        If CheckBox1.Checked = False Then
            ie(0) = 0
        Else
            ie(0) = Val(合計_tb_9.Text)

        End If
        If CheckBox2.Checked = False Then
            ie(1) = 0
        Else
            ie(1) = Val(合計_tb_10.Text)

        End If
        If CheckBox3.Checked = False Then
            ie(2) = 0
        Else
            ie(2) = Val(合計_tb_11.Text)

        End If
        If CheckBox4.Checked = False Then
            ie(3) = 0
        Else
            ie(3) = Val(合計_tb_12.Text)

        End If
        If CheckBox5.Checked = False Then
            ie(4) = 0
        Else
            ie(4) = Val(合計_tb_13.Text)

        End If
        If CheckBox6.Checked = False Then
            ie(5) = 0
        Else
            ie(5) = Val(合計_tb_14.Text)

        End If

        合計_tb_16.Text = ie(0) + ie(1) + ie(2) + ie(3) + ie(4) + ie(5) + ie(6)

    End Sub
    ''' <summary>
    ''' Repeats Set_清單1 for PA "02", filling ds1 into 彙總_dgv_3. ComboBox2 to ComboBox8 feed 合計_tb_17
    ''' to 合計_tb_23, and CheckBox1 to CheckBox7 gate those boxes into 合計_tb_24. The selections are
    ''' shared with the other two lists, so one choice applies to all three grids.
    ''' </summary>
    Private Sub Set_清單2()

        彙總_dgv_3.DataSource = Nothing
        ' ds1 is emptied before the Fill, so only rows fetched for PA "02" end up bound.
        ds1.Clear()
        彙總_dgv_3.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        彙總_dgv_3.ColumnHeadersHeight = 50
        彙總_dgv_3.AllowUserToAddRows = False '是否增加行
        彙總_dgv_3.RowTemplate.Height = 列高


        ' PA is reassigned here, so whatever an earlier list left in it is replaced before the
        ' query routine runs.
        PA = "02"

        SQL_營運成本收支_決算表月清單()
        da.Fill(ds1)
        彙總_dgv_3.DataSource = ds1.Tables(0)
        conn.Close()
        合計_tb_17.Text = "0"
        合計_tb_18.Text = "0"
        合計_tb_19.Text = "0"
        合計_tb_24.Text = "0"
        合計_tb_23.Text = "0"
        合計_tb_20.Text = "0"
        合計_tb_21.Text = "0"
        合計_tb_22.Text = "0"

        ' Row handling matches Set_清單1: blanks become 0, amounts are filtered by level, 金額 is
        ' picked by priority and 抵銷 sets the sign.
        For colIn = 0 To 彙總_dgv_3.Rows.Count - 1

            If 彙總_dgv_3.Rows(colIn).Cells("主項金額").Value.ToString = "" Then
                彙總_dgv_3.Rows(colIn).Cells("主項金額").Value = 0

            End If
            If 彙總_dgv_3.Rows(colIn).Cells("子項金額").Value.ToString = "" Then
                彙總_dgv_3.Rows(colIn).Cells("子項金額").Value = 0

            End If
            If 彙總_dgv_3.Rows(colIn).Cells("細項金額").Value.ToString = "" Then
                彙總_dgv_3.Rows(colIn).Cells("細項金額").Value = 0

            End If


            ' For example, a row with 層級 "1" and 主項 900 adds 900 to its matching category box
            ' below. A row with 層級 "2" and 主項 900 adds nothing.
            If 彙總_dgv_3.Rows(colIn).Cells("層級").Value.ToString <> "1" Then
                彙總_dgv_3.Rows(colIn).Cells("主項金額").Value = 0
            End If

            If 彙總_dgv_3.Rows(colIn).Cells("層級").Value.ToString <> "2" Then
                彙總_dgv_3.Rows(colIn).Cells("子項金額").Value = 0
            End If
            If 彙總_dgv_3.Rows(colIn).Cells("主項金額").Value.ToString <> "0" Then

                彙總_dgv_3.Rows(colIn).Cells("金額").Value = 彙總_dgv_3.Rows(colIn).Cells("主項金額").Value
            ElseIf 彙總_dgv_3.Rows(colIn).Cells("子項金額").Value.ToString <> "0" Then

                彙總_dgv_3.Rows(colIn).Cells("金額").Value = 彙總_dgv_3.Rows(colIn).Cells("子項金額").Value
            ElseIf 彙總_dgv_3.Rows(colIn).Cells("細項金額").Value.ToString <> "0" Then

                彙總_dgv_3.Rows(colIn).Cells("金額").Value = 彙總_dgv_3.Rows(colIn).Cells("細項金額").Value
            Else
                彙總_dgv_3.Rows(colIn).Cells("金額").Value = 0
            End If

            彙總_dgv_3.Rows(colIn).Cells("彙總").Value = 彙總_dgv_3.Rows(colIn).Cells("金額").Value
            If 彙總_dgv_3.Rows(colIn).Cells("抵銷").Value = True Then
                彙總_dgv_3.Rows(colIn).Cells("彙總").Value = 彙總_dgv_3.Rows(colIn).Cells("彙總").Value * -1

            End If

            ' An empty ComboBox2 leaves 合計_tb_17 at "0". A selected category adds the 主項金額 of
            ' every row whose 第一階 matches it.
            If ComboBox2.Text = "" Then

            Else

                If 彙總_dgv_3.Rows(colIn).Cells("第一階").Value.ToString = ComboBox2.Text Then
                    合計_tb_17.Text = Val(合計_tb_17.Text) + 彙總_dgv_3.Rows(colIn).Cells("主項金額").Value
                End If

            End If

            If ComboBox3.Text = "" Then

            Else

                If 彙總_dgv_3.Rows(colIn).Cells("第一階").Value.ToString = ComboBox3.Text Then
                    合計_tb_18.Text = Val(合計_tb_18.Text) + 彙總_dgv_3.Rows(colIn).Cells("主項金額").Value
                End If

            End If
            If ComboBox4.Text = "" Then

            Else

                If 彙總_dgv_3.Rows(colIn).Cells("第一階").Value.ToString = ComboBox4.Text Then
                    合計_tb_19.Text = Val(合計_tb_19.Text) + 彙總_dgv_3.Rows(colIn).Cells("主項金額").Value
                End If

            End If
            If ComboBox5.Text = "" Then

            Else

                If 彙總_dgv_3.Rows(colIn).Cells("第一階").Value.ToString = ComboBox5.Text Then
                    合計_tb_20.Text = Val(合計_tb_20.Text) + 彙總_dgv_3.Rows(colIn).Cells("主項金額").Value
                End If

            End If

            If ComboBox6.Text = "" Then

            Else

                If 彙總_dgv_3.Rows(colIn).Cells("第一階").Value.ToString = ComboBox6.Text Then
                    合計_tb_21.Text = Val(合計_tb_21.Text) + 彙總_dgv_3.Rows(colIn).Cells("主項金額").Value
                End If

            End If

            If ComboBox7.Text = "" Then

            Else

                If 彙總_dgv_3.Rows(colIn).Cells("第一階").Value.ToString = ComboBox7.Text Then
                    合計_tb_22.Text = Val(合計_tb_22.Text) + 彙總_dgv_3.Rows(colIn).Cells("主項金額").Value
                End If

            End If
            If ComboBox8.Text = "" Then

            Else

                If 彙總_dgv_3.Rows(colIn).Cells("第一階").Value.ToString = ComboBox8.Text Then
                    合計_tb_23.Text = Val(合計_tb_23.Text) + 彙總_dgv_3.Rows(colIn).Cells("主項金額").Value
                End If
            End If

        Next

        ' 合計_tb_24 sums only the boxes whose check box is ticked, and CheckBox7 gates 合計_tb_23
        ' through ie(6).
        Dim ie As Double()
        ReDim ie(6)
        If CheckBox7.Checked = False Then
            ie(6) = 0
        Else
            ie(6) = Val(合計_tb_23.Text)

        End If


        If CheckBox1.Checked = False Then
            ie(0) = 0
        Else
            ie(0) = Val(合計_tb_17.Text)

        End If
        If CheckBox2.Checked = False Then
            ie(1) = 0
        Else
            ie(1) = Val(合計_tb_18.Text)

        End If
        If CheckBox3.Checked = False Then
            ie(2) = 0
        Else
            ie(2) = Val(合計_tb_19.Text)

        End If
        If CheckBox4.Checked = False Then
            ie(3) = 0
        Else
            ie(3) = Val(合計_tb_20.Text)

        End If
        If CheckBox5.Checked = False Then
            ie(4) = 0
        Else
            ie(4) = Val(合計_tb_21.Text)

        End If
        If CheckBox6.Checked = False Then
            ie(5) = 0
        Else
            ie(5) = Val(合計_tb_22.Text)

        End If

        合計_tb_24.Text = ie(0) + ie(1) + ie(2) + ie(3) + ie(4) + ie(5) + ie(6)

    End Sub

    ''' <summary>
    ''' Repeats the same steps for PA "03", filling ds3 into 彙總_dgv_4. The category totals go to
    ''' 合計_tb_25 to 合計_tb_31, and the grand total goes to 合計_tb_32.
    ''' </summary>
    Private Sub Set_清單3()

        彙總_dgv_4.DataSource = Nothing
        ds3.Clear()
        彙總_dgv_4.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        彙總_dgv_4.ColumnHeadersHeight = 50
        彙總_dgv_4.AllowUserToAddRows = False '是否增加行
        彙總_dgv_4.RowTemplate.Height = 列高


        ' PA becomes "03" before the query routine, and calling Set_清單1 afterwards sets it back to
        ' "01".
        PA = "03"

        SQL_營運成本收支_決算表月清單()
        da.Fill(ds3)
        彙總_dgv_4.DataSource = ds3.Tables(0)
        conn.Close()
        合計_tb_25.Text = "0"
        合計_tb_26.Text = "0"
        合計_tb_27.Text = "0"
        合計_tb_32.Text = "0"
        合計_tb_31.Text = "0"
        合計_tb_28.Text = "0"
        合計_tb_29.Text = "0"
        合計_tb_30.Text = "0"

        For colIn = 0 To 彙總_dgv_4.Rows.Count - 1

            If 彙總_dgv_4.Rows(colIn).Cells("主項金額").Value.ToString = "" Then
                彙總_dgv_4.Rows(colIn).Cells("主項金額").Value = 0

            End If
            If 彙總_dgv_4.Rows(colIn).Cells("子項金額").Value.ToString = "" Then
                彙總_dgv_4.Rows(colIn).Cells("子項金額").Value = 0

            End If
            If 彙總_dgv_4.Rows(colIn).Cells("細項金額").Value.ToString = "" Then
                彙總_dgv_4.Rows(colIn).Cells("細項金額").Value = 0

            End If


            If 彙總_dgv_4.Rows(colIn).Cells("層級").Value.ToString <> "1" Then
                彙總_dgv_4.Rows(colIn).Cells("主項金額").Value = 0
            End If

            If 彙總_dgv_4.Rows(colIn).Cells("層級").Value.ToString <> "2" Then
                彙總_dgv_4.Rows(colIn).Cells("子項金額").Value = 0
            End If
            ' Example: a level-1 row with 主項 0, 子項 40 and 細項 15 has lost its 子項 above because its
            ' level is not 2, so 金額 falls through to 細項 15.
            If 彙總_dgv_4.Rows(colIn).Cells("主項金額").Value.ToString <> "0" Then

                彙總_dgv_4.Rows(colIn).Cells("金額").Value = 彙總_dgv_4.Rows(colIn).Cells("主項金額").Value
            ElseIf 彙總_dgv_4.Rows(colIn).Cells("子項金額").Value.ToString <> "0" Then

                彙總_dgv_4.Rows(colIn).Cells("金額").Value = 彙總_dgv_4.Rows(colIn).Cells("子項金額").Value
            ElseIf 彙總_dgv_4.Rows(colIn).Cells("細項金額").Value.ToString <> "0" Then

                彙總_dgv_4.Rows(colIn).Cells("金額").Value = 彙總_dgv_4.Rows(colIn).Cells("細項金額").Value
            Else
                彙總_dgv_4.Rows(colIn).Cells("金額").Value = 0
            End If

            彙總_dgv_4.Rows(colIn).Cells("彙總").Value = 彙總_dgv_4.Rows(colIn).Cells("金額").Value
            ' With 抵銷 set and 金額 15, 彙總 becomes -15, and 合計_tb_25 to 合計_tb_31 are unaffected.
            If 彙總_dgv_4.Rows(colIn).Cells("抵銷").Value = True Then
                彙總_dgv_4.Rows(colIn).Cells("彙總").Value = 彙總_dgv_4.Rows(colIn).Cells("彙總").Value * -1

            End If

            If ComboBox2.Text = "" Then

            Else

                If 彙總_dgv_4.Rows(colIn).Cells("第一階").Value.ToString = ComboBox2.Text Then
                    合計_tb_25.Text = Val(合計_tb_25.Text) + 彙總_dgv_4.Rows(colIn).Cells("主項金額").Value
                End If

            End If

            If ComboBox3.Text = "" Then

            Else

                If 彙總_dgv_4.Rows(colIn).Cells("第一階").Value.ToString = ComboBox3.Text Then
                    合計_tb_26.Text = Val(合計_tb_26.Text) + 彙總_dgv_4.Rows(colIn).Cells("主項金額").Value
                End If

            End If
            If ComboBox4.Text = "" Then

            Else

                If 彙總_dgv_4.Rows(colIn).Cells("第一階").Value.ToString = ComboBox4.Text Then
                    合計_tb_27.Text = Val(合計_tb_27.Text) + 彙總_dgv_4.Rows(colIn).Cells("主項金額").Value
                End If

            End If
            If ComboBox5.Text = "" Then

            Else

                If 彙總_dgv_4.Rows(colIn).Cells("第一階").Value.ToString = ComboBox5.Text Then
                    合計_tb_28.Text = Val(合計_tb_28.Text) + 彙總_dgv_4.Rows(colIn).Cells("主項金額").Value
                End If

            End If

            If ComboBox6.Text = "" Then

            Else

                If 彙總_dgv_4.Rows(colIn).Cells("第一階").Value.ToString = ComboBox6.Text Then
                    合計_tb_29.Text = Val(合計_tb_29.Text) + 彙總_dgv_4.Rows(colIn).Cells("主項金額").Value
                End If

            End If

            If ComboBox7.Text = "" Then

            Else

                If 彙總_dgv_4.Rows(colIn).Cells("第一階").Value.ToString = ComboBox7.Text Then
                    合計_tb_30.Text = Val(合計_tb_30.Text) + 彙總_dgv_4.Rows(colIn).Cells("主項金額").Value
                End If

            End If
            If ComboBox8.Text = "" Then

            Else

                ' ComboBox8 feeds 合計_tb_31 here, and CheckBox7 then gates that box as ie(6).
                If 彙總_dgv_4.Rows(colIn).Cells("第一階").Value.ToString = ComboBox8.Text Then
                    合計_tb_31.Text = Val(合計_tb_31.Text) + 彙總_dgv_4.Rows(colIn).Cells("主項金額").Value
                End If
            End If

        Next

        ' Example: checked boxes 合計_tb_25 = 200 and 合計_tb_31 = 50, with the rest unchecked, give
        ' 合計_tb_32 = 250.
        Dim ie As Double()
        ReDim ie(6)
        If CheckBox7.Checked = False Then
            ie(6) = 0
        Else
            ie(6) = Val(合計_tb_31.Text)

        End If


        If CheckBox1.Checked = False Then
            ie(0) = 0
        Else
            ie(0) = Val(合計_tb_25.Text)

        End If
        If CheckBox2.Checked = False Then
            ie(1) = 0
        Else
            ie(1) = Val(合計_tb_26.Text)

        End If
        If CheckBox3.Checked = False Then
            ie(2) = 0
        Else
            ie(2) = Val(合計_tb_27.Text)

        End If
        If CheckBox4.Checked = False Then
            ie(3) = 0
        Else
            ie(3) = Val(合計_tb_28.Text)

        End If
        If CheckBox5.Checked = False Then
            ie(4) = 0
        Else
            ie(4) = Val(合計_tb_29.Text)

        End If
        If CheckBox6.Checked = False Then
            ie(5) = 0
        Else
            ie(5) = Val(合計_tb_30.Text)

        End If

        合計_tb_32.Text = ie(0) + ie(1) + ie(2) + ie(3) + ie(4) + ie(5) + ie(6)

    End Sub

End Class
End Namespace

' Builds three parallel monthly summary grids, one for each of the codes 07, 08 and 09, and fills
' a row of total text boxes under each grid. Each Set_清單 method first clears its own grid and
' DataSet. It then sets the shared field PA, runs the shared query routine, fills its DataSet
' through the shared adapter da and closes the shared connection. Next it normalises each row's
' amounts into the 金額 and 彙總 columns and sums level-one amounts per first-tier key chosen in
' ComboBox2 to ComboBox8. The same CheckBox1 to CheckBox7 choices then decide which of those sums
' go into the grand total.
Namespace DaltaVia
Partial Public Class 營運成本收支_決算表
    Inherits Form

    ''' <summary>
    ''' Fills 彙總_dgv_8 for code 07 and writes its per-key sums into 合計_tb_57 to 合計_tb_63, with the
    ''' grand total in 合計_tb_64.
    ''' </summary>
    Private Sub Set_清單7()

        彙總_dgv_8.DataSource = Nothing 'Clear
        ' The grid is unbound and ds7 is emptied before the refill, so rows from an earlier run do
        ' not stay and mix with the new result.
        ds7.Clear()

        彙總_dgv_8.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        彙總_dgv_8.ColumnHeadersHeight = 50

        彙總_dgv_8.AllowUserToAddRows = False
        彙總_dgv_8.RowTemplate.Height = 列高

        ' PA is shared state that each list method overwrites with its own code just before the
        ' query routine and da.Fill run, so these three steps must stay together and in this
        ' order.
        PA = "07"
        'SQL中計算迄當月的累計金額
        Call SQL_營運成本收支_決算表月清單()

        ' The shared adapter fills ds7. Only its first table is bound below, so the query is
        ' expected to return the list as Tables(0).
        da.Fill(ds7)

        彙總_dgv_8.DataSource = ds7.Tables(0)

        ' The shared connection is closed once the data is in ds7. The totals are then reset to
        ' "0", because the loop adds to whatever number each box already holds.
        conn.Close()
        '單加-抓取設定第一階資料-9999.00資  
        合計_tb_63.Text = "0"
        合計_tb_64.Text = "0"
        合計_tb_59.Text = "0"
        合計_tb_58.Text = "0"
        合計_tb_57.Text = "0"
        合計_tb_60.Text = "0"
        合計_tb_61.Text = "0"
        合計_tb_62.Text = "0"
        ' Works through the rows one by one. After the loop, the grid's 金額 and 彙總 columns are
        ' filled in and each selected key's level-one sum is in its box.
        For i = 0 To 彙總_dgv_8.Rows.Count - 1
            ' A database null becomes DBNull, whose ToString is the empty string, so blank amounts
            ' are turned into 0 before the comparisons and arithmetic below.
            If 彙總_dgv_8.Rows.Item(i).Cells("主項金額").Value.ToString = "" Then 彙總_dgv_8.Rows.Item(i).Cells("主項金額").Value = 0
            If 彙總_dgv_8.Rows.Item(i).Cells("子項金額").Value.ToString = "" Then 彙總_dgv_8.Rows.Item(i).Cells("子項金額").Value = 0
            If 彙總_dgv_8.Rows.Item(i).Cells("細項金額").Value.ToString = "" Then 彙總_dgv_8.Rows.Item(i).Cells("細項金額").Value = 0
            ' A main amount counts only on level 1 rows and a sub amount only on level 2 rows.
            ' Detail amounts are kept on any level.
            If 彙總_dgv_8.Rows.Item(i).Cells("層級").Value.ToString <> "1" Then 彙總_dgv_8.Rows.Item(i).Cells("主項金額").Value = 0
            If 彙總_dgv_8.Rows.Item(i).Cells("層級").Value.ToString <> "2" Then 彙總_dgv_8.Rows.Item(i).Cells("子項金額").Value = 0

            ' 金額 takes the first non-zero of main, sub and detail. For a level 2 row with main
            ' 500, sub 300 and detail 120, main is zeroed and 金額 becomes 300. For a level 3 row,
            ' both main and sub are zeroed and 金額 becomes 120. The test compares the value's text
            ' with "0".
            If 彙總_dgv_8.Rows.Item(i).Cells("主項金額").Value.ToString <> "0" Then
                彙總_dgv_8.Rows.Item(i).Cells("金額").Value = 彙總_dgv_8.Rows.Item(i).Cells("主項金額").Value
            ElseIf 彙總_dgv_8.Rows.Item(i).Cells("子項金額").Value.ToString <> "0" Then
                彙總_dgv_8.Rows.Item(i).Cells("金額").Value = 彙總_dgv_8.Rows.Item(i).Cells("子項金額").Value
            ElseIf 彙總_dgv_8.Rows.Item(i).Cells("細項金額").Value.ToString <> "0" Then
                彙總_dgv_8.Rows.Item(i).Cells("金額").Value = 彙總_dgv_8.Rows.Item(i).Cells("細項金額").Value
            Else
                彙總_dgv_8.Rows.Item(i).Cells("金額").Value = 0
            End If
            彙總_dgv_8.Rows.Item(i).Cells("彙總").Value = 彙總_dgv_8.Rows.Item(i).Cells("金額").Value
            ' 彙總 is 金額 with its sign flipped on rows flagged 抵銷. For example, 金額 1200 gives 彙總
            ' -1200. The per-key sums below use the main amount, so this sign flip does not affect
            ' them.
            If 彙總_dgv_8.Rows.Item(i).Cells("抵銷").Value = True Then
                彙總_dgv_8.Rows.Item(i).Cells("彙總").Value = 彙總_dgv_8.Rows.Item(i).Cells("彙總").Value * (-1)
            End If

            ' An empty ComboBox2 skips this sum, and its box stays "0".
            If ComboBox2.Text = "" Then
            Else
                ' A row is added to 合計_tb_57 when its 第一階 text equals the combo text exactly.
                ' Because main amounts survive only on level 1 rows, only those rows add anything.
                ' The running total is read back with Val and written out again as text.
                If 彙總_dgv_8.Rows.Item(i).Cells("第一階").Value.ToString = ComboBox2.Text Then
                    合計_tb_57.Text = Val(合計_tb_57.Text) + 彙總_dgv_8.Rows.Item(i).Cells("主項金額").Value
                End If
            End If

            If ComboBox3.Text = "" Then
            Else
                If 彙總_dgv_8.Rows.Item(i).Cells("第一階").Value.ToString = ComboBox3.Text Then
                    合計_tb_58.Text = Val(合計_tb_58.Text) + 彙總_dgv_8.Rows.Item(i).Cells("主項金額").Value
                End If
            End If

            If ComboBox4.Text = "" Then
            Else
                If 彙總_dgv_8.Rows.Item(i).Cells("第一階").Value.ToString = ComboBox4.Text Then
                    合計_tb_59.Text = Val(合計_tb_59.Text) + 彙總_dgv_8.Rows.Item(i).Cells("主項金額").Value
                End If
            End If

            If ComboBox5.Text = "" Then
            Else
                If 彙總_dgv_8.Rows.Item(i).Cells("第一階").Value.ToString = ComboBox5.Text Then
                    合計_tb_60.Text = Val(合計_tb_60.Text) + 彙總_dgv_8.Rows.Item(i).Cells("主項金額").Value
                End If
            End If

            If ComboBox6.Text = "" Then
            Else
                If 彙總_dgv_8.Rows.Item(i).Cells("第一階").Value.ToString = ComboBox6.Text Then
                    合計_tb_61.Text = Val(合計_tb_61.Text) + 彙總_dgv_8.Rows.Item(i).Cells("主項金額").Value
                End If
            End If
            If ComboBox7.Text = "" Then
            Else
                If 彙總_dgv_8.Rows.Item(i).Cells("第一階").Value.ToString = ComboBox7.Text Then
                    合計_tb_62.Text = Val(合計_tb_62.Text) + 彙總_dgv_8.Rows.Item(i).Cells("主項金額").Value
                End If
            End If

            If ComboBox8.Text = "" Then
            Else
                If 彙總_dgv_8.Rows.Item(i).Cells("第一階").Value.ToString = ComboBox8.Text Then
                    合計_tb_63.Text = Val(合計_tb_63.Text) + 彙總_dgv_8.Rows.Item(i).Cells("主項金額").Value
                End If
            End If

        Next

        ' c holds seven values, indexed 0 to 6. Its indexes follow CheckBox1 to CheckBox7, and
        ' CheckBox7 pairs with the ComboBox8 sum in 合計_tb_63.
        Dim c(6) As Double
        ' An unchecked box adds zero, so a key can be shown with its own sum while being left out
        ' of the grand total. For example, with 1000 in 合計_tb_57 and 250 in 合計_tb_58, and only
        ' CheckBox1 and CheckBox2 checked, 合計_tb_64 becomes 1250.
        If CheckBox7.Checked = False Then
            c(6) = Val(0)
        Else
            c(6) = Val(合計_tb_63.Text)
        End If

        If CheckBox1.Checked = False Then
            c(0) = Val(0)
        Else
            c(0) = Val(合計_tb_57.Text)
        End If

        If CheckBox2.Checked = False Then
            c(1) = Val(0)
        Else
            c(1) = Val(合計_tb_58.Text)
        End If

        If CheckBox3.Checked = False Then
            c(2) = Val(0)
        Else
            c(2) = Val(合計_tb_59.Text)
        End If

        If CheckBox4.Checked = False Then
            c(3) = Val(0)
        Else
            c(3) = Val(合計_tb_60.Text)
        End If

        If CheckBox5.Checked = False Then
            c(4) = Val(0)
        Else
            c(4) = Val(合計_tb_61.Text)
        End If

        If CheckBox6.Checked = False Then
            c(5) = Val(0)
        Else
            c(5) = Val(合計_tb_62.Text)
        End If

        合計_tb_64.Text = c(0) + c(1) + c(2) + c(3) + c(4) + c(5) + c(6)

    End Sub

    ''' <summary>
    ''' Uses the same steps as Set_清單7, but for code 08, with 彙總_dgv_9 and ds8. Its per-key sums go
    ''' to 合計_tb_65 to 合計_tb_71 and the grand total to 合計_tb_72.
    ''' </summary>
    Private Sub Set_清單8()
        彙總_dgv_9.DataSource = Nothing 'Clear
        ' ds8 is emptied so the fill below starts from no rows.
        ds8.Clear()

        彙總_dgv_9.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        彙總_dgv_9.ColumnHeadersHeight = 50

        彙總_dgv_9.AllowUserToAddRows = False
        彙總_dgv_9.RowTemplate.Height = 列高

        ' PA is changed to 08 before the shared query runs, and da then fills ds8.
        PA = "08"
        'SQL中計算迄當月的累計金額
        Call SQL_營運成本收支_決算表月清單()

        da.Fill(ds8)

        彙總_dgv_9.DataSource = ds8.Tables(0)

        conn.Close()
        '單加-抓取設定第一階資料-9999.00資  

        合計_tb_71.Text = "0"
        合計_tb_72.Text = "0"
        合計_tb_67.Text = "0"
        合計_tb_66.Text = "0"
        合計_tb_65.Text = "0"
        合計_tb_68.Text = "0"
        合計_tb_69.Text = "0"
        合計_tb_70.Text = "0"
        ' The per-row rules are the same as for code 07. ComboBox2 to ComboBox8 map to 合計_tb_65
        ' through 合計_tb_71 in order.
        For i = 0 To 彙總_dgv_9.Rows.Count - 1
            If 彙總_dgv_9.Rows.Item(i).Cells("主項金額").Value.ToString = "" Then 彙總_dgv_9.Rows.Item(i).Cells("主項金額").Value = 0
            If 彙總_dgv_9.Rows.Item(i).Cells("子項金額").Value.ToString = "" Then 彙總_dgv_9.Rows.Item(i).Cells("子項金額").Value = 0
            If 彙總_dgv_9.Rows.Item(i).Cells("細項金額").Value.ToString = "" Then 彙總_dgv_9.Rows.Item(i).Cells("細項金額").Value = 0
            ' As before, a main amount is kept only on level 1 rows and a sub amount only on level
            ' 2 rows.
            If 彙總_dgv_9.Rows.Item(i).Cells("層級").Value.ToString <> "1" Then 彙總_dgv_9.Rows.Item(i).Cells("主項金額").Value = 0
            If 彙總_dgv_9.Rows.Item(i).Cells("層級").Value.ToString <> "2" Then 彙總_dgv_9.Rows.Item(i).Cells("子項金額").Value = 0

            ' 金額 again takes the first non-zero of main, sub and detail, in that order.
            If 彙總_dgv_9.Rows.Item(i).Cells("主項金額").Value.ToString <> "0" Then
                彙總_dgv_9.Rows.Item(i).Cells("金額").Value = 彙總_dgv_9.Rows.Item(i).Cells("主項金額").Value
            ElseIf 彙總_dgv_9.Rows.Item(i).Cells("子項金額").Value.ToString <> "0" Then
                彙總_dgv_9.Rows.Item(i).Cells("金額").Value = 彙總_dgv_9.Rows.Item(i).Cells("子項金額").Value
            ElseIf 彙總_dgv_9.Rows.Item(i).Cells("細項金額").Value.ToString <> "0" Then
                彙總_dgv_9.Rows.Item(i).Cells("金額").Value = 彙總_dgv_9.Rows.Item(i).Cells("細項金額").Value
            Else
                彙總_dgv_9.Rows.Item(i).Cells("金額").Value = 0
            End If
            彙總_dgv_9.Rows.Item(i).Cells("彙總").Value = 彙總_dgv_9.Rows.Item(i).Cells("金額").Value
            ' Rows flagged 抵銷 get a negated 彙總, while the main amount used for the sums keeps its
            ' sign.
            If 彙總_dgv_9.Rows.Item(i).Cells("抵銷").Value = True Then
                彙總_dgv_9.Rows.Item(i).Cells("彙總").Value = 彙總_dgv_9.Rows.Item(i).Cells("彙總").Value * (-1)
            End If

            ' The combo boxes and check boxes are shared by all three lists, so one selection
            ' drives the sums under every grid.
            If ComboBox2.Text = "" Then
            Else
                If 彙總_dgv_9.Rows.Item(i).Cells("第一階").Value.ToString = ComboBox2.Text Then
                    合計_tb_65.Text = Val(合計_tb_65.Text) + 彙總_dgv_9.Rows.Item(i).Cells("主項金額").Value
                End If
            End If

            If ComboBox3.Text = "" Then
            Else
                If 彙總_dgv_9.Rows.Item(i).Cells("第一階").Value.ToString = ComboBox3.Text Then
                    合計_tb_66.Text = Val(合計_tb_66.Text) + 彙總_dgv_9.Rows.Item(i).Cells("主項金額").Value
                End If
            End If

            If ComboBox4.Text = "" Then
            Else
                If 彙總_dgv_9.Rows.Item(i).Cells("第一階").Value.ToString = ComboBox4.Text Then
                    合計_tb_67.Text = Val(合計_tb_67.Text) + 彙總_dgv_9.Rows.Item(i).Cells("主項金額").Value
                End If
            End If

            If ComboBox5.Text = "" Then
            Else
                If 彙總_dgv_9.Rows.Item(i).Cells("第一階").Value.ToString = ComboBox5.Text Then
                    合計_tb_68.Text = Val(合計_tb_68.Text) + 彙總_dgv_9.Rows.Item(i).Cells("主項金額").Value
                End If
            End If

            If ComboBox6.Text = "" Then
            Else
                If 彙總_dgv_9.Rows.Item(i).Cells("第一階").Value.ToString = ComboBox6.Text Then
                    合計_tb_69.Text = Val(合計_tb_69.Text) + 彙總_dgv_9.Rows.Item(i).Cells("主項金額").Value
                End If
            End If
            If ComboBox7.Text = "" Then
            Else
                If 彙總_dgv_9.Rows.Item(i).Cells("第一階").Value.ToString = ComboBox7.Text Then
                    合計_tb_70.Text = Val(合計_tb_70.Text) + 彙總_dgv_9.Rows.Item(i).Cells("主項金額").Value
                End If
            End If

            If ComboBox8.Text = "" Then
            Else
                If 彙總_dgv_9.Rows.Item(i).Cells("第一階").Value.ToString = ComboBox8.Text Then
                    合計_tb_71.Text = Val(合計_tb_71.Text) + 彙總_dgv_9.Rows.Item(i).Cells("主項金額").Value
                End If
            End If

        Next

        ' c(0) to c(5) follow CheckBox1 to CheckBox6, and c(6) follows CheckBox7, which holds the
        ' ComboBox8 sum in 合計_tb_71.
        Dim c(6) As Double
        If CheckBox7.Checked = False Then
            c(6) = Val(0)
        Else
            c(6) = Val(合計_tb_71.Text)
        End If

        If CheckBox1.Checked = False Then
            c(0) = Val(0)
        Else
            c(0) = Val(合計_tb_65.Text)
        End If

        If CheckBox2.Checked = False Then
            c(1) = Val(0)
        Else
            c(1) = Val(合計_tb_66.Text)
        End If

        If CheckBox3.Checked = False Then
            c(2) = Val(0)
        Else
            c(2) = Val(合計_tb_67.Text)
        End If

        If CheckBox4.Checked = False Then
            c(3) = Val(0)
        Else
            c(3) = Val(合計_tb_68.Text)
        End If

        If CheckBox5.Checked = False Then
            c(4) = Val(0)
        Else
            c(4) = Val(合計_tb_69.Text)
        End If

        If CheckBox6.Checked = False Then
            c(5) = Val(0)
        Else
            c(5) = Val(合計_tb_70.Text)
        End If

        合計_tb_72.Text = c(0) + c(1) + c(2) + c(3) + c(4) + c(5) + c(6)

    End Sub

    ''' <summary>
    ''' Uses the same steps as Set_清單7 and Set_清單8, but for code 09, with 彙總_dgv_10 and ds9. Its
    ''' per-key sums go to 合計_tb_73 to 合計_tb_79 and the grand total to 合計_tb_80.
    ''' </summary>
    Private Sub Set_清單9()
        彙總_dgv_10.DataSource = Nothing 'Clear
        ds9.Clear()

        彙總_dgv_10.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        彙總_dgv_10.ColumnHeadersHeight = 50

        彙總_dgv_10.AllowUserToAddRows = False
        彙總_dgv_10.RowTemplate.Height = 列高

        ' PA is set to 09 last among the three lists. Any code that reads PA after this method has
        ' run sees that value.
        PA = "09"
        'SQL中計算迄當月的累計金額
        Call SQL_營運成本收支_決算表月清單()

        da.Fill(ds9)

        彙總_dgv_10.DataSource = ds9.Tables(0)

        conn.Close()
        '單加-抓取設定第一階資料-9999.00資  

        合計_tb_79.Text = "0"
        合計_tb_80.Text = "0"
        合計_tb_75.Text = "0"
        合計_tb_74.Text = "0"
        合計_tb_73.Text = "0"
        合計_tb_76.Text = "0"
        合計_tb_77.Text = "0"
        合計_tb_78.Text = "0"
        ' ComboBox2 to ComboBox8 add into 合計_tb_73 through 合計_tb_79 in order. Each box was reset
        ' to "0" just above.
        For i = 0 To 彙總_dgv_10.Rows.Count - 1
            If 彙總_dgv_10.Rows.Item(i).Cells("主項金額").Value.ToString = "" Then 彙總_dgv_10.Rows.Item(i).Cells("主項金額").Value = 0
            If 彙總_dgv_10.Rows.Item(i).Cells("子項金額").Value.ToString = "" Then 彙總_dgv_10.Rows.Item(i).Cells("子項金額").Value = 0
            If 彙總_dgv_10.Rows.Item(i).Cells("細項金額").Value.ToString = "" Then 彙總_dgv_10.Rows.Item(i).Cells("細項金額").Value = 0
            ' Zeroing by level means that a level 1 row adds to the per-key sums and any deeper
            ' row adds nothing.
            If 彙總_dgv_10.Rows.Item(i).Cells("層級").Value.ToString <> "1" Then 彙總_dgv_10.Rows.Item(i).Cells("主項金額").Value = 0
            If 彙總_dgv_10.Rows.Item(i).Cells("層級").Value.ToString <> "2" Then 彙總_dgv_10.Rows.Item(i).Cells("子項金額").Value = 0

            ' A row whose three amounts are all zero or blank ends with 金額 0.
            If 彙總_dgv_10.Rows.Item(i).Cells("主項金額").Value.ToString <> "0" Then
                彙總_dgv_10.Rows.Item(i).Cells("金額").Value = 彙總_dgv_10.Rows.Item(i).Cells("主項金額").Value
            ElseIf 彙總_dgv_10.Rows.Item(i).Cells("子項金額").Value.ToString <> "0" Then
                彙總_dgv_10.Rows.Item(i).Cells("金額").Value = 彙總_dgv_10.Rows.Item(i).Cells("子項金額").Value
            ElseIf 彙總_dgv_10.Rows.Item(i).Cells("細項金額").Value.ToString <> "0" Then
                彙總_dgv_10.Rows.Item(i).Cells("金額").Value = 彙總_dgv_10.Rows.Item(i).Cells("細項金額").Value
            Else
                彙總_dgv_10.Rows.Item(i).Cells("金額").Value = 0
            End If
            彙總_dgv_10.Rows.Item(i).Cells("彙總").Value = 彙總_dgv_10.Rows.Item(i).Cells("金額").Value
            ' The 抵銷 flag only changes the displayed 彙總 column. It does not change the sums in the
            ' total boxes.
            If 彙總_dgv_10.Rows.Item(i).Cells("抵銷").Value = True Then
                彙總_dgv_10.Rows.Item(i).Cells("彙總").Value = 彙總_dgv_10.Rows.Item(i).Cells("彙總").Value * (-1)
            End If

            ' Each key sum is built only while its combo box holds text. Clearing a combo box
            ' leaves the matching box at "0" after the next refresh.
            If ComboBox2.Text = "" Then
            Else
                If 彙總_dgv_10.Rows.Item(i).Cells("第一階").Value.ToString = ComboBox2.Text Then
                    合計_tb_73.Text = Val(合計_tb_73.Text) + 彙總_dgv_10.Rows.Item(i).Cells("主項金額").Value
                End If
            End If

            If ComboBox3.Text = "" Then
            Else
                If 彙總_dgv_10.Rows.Item(i).Cells("第一階").Value.ToString = ComboBox3.Text Then
                    合計_tb_74.Text = Val(合計_tb_74.Text) + 彙總_dgv_10.Rows.Item(i).Cells("主項金額").Value
                End If
            End If

            If ComboBox4.Text = "" Then
            Else
                If 彙總_dgv_10.Rows.Item(i).Cells("第一階").Value.ToString = ComboBox4.Text Then
                    合計_tb_75.Text = Val(合計_tb_75.Text) + 彙總_dgv_10.Rows.Item(i).Cells("主項金額").Value
                End If
            End If

            If ComboBox5.Text = "" Then
            Else
                If 彙總_dgv_10.Rows.Item(i).Cells("第一階").Value.ToString = ComboBox5.Text Then
                    合計_tb_76.Text = Val(合計_tb_76.Text) + 彙總_dgv_10.Rows.Item(i).Cells("主項金額").Value
                End If
            End If

            If ComboBox6.Text = "" Then
            Else
                If 彙總_dgv_10.Rows.Item(i).Cells("第一階").Value.ToString = ComboBox6.Text Then
                    合計_tb_77.Text = Val(合計_tb_77.Text) + 彙總_dgv_10.Rows.Item(i).Cells("主項金額").Value
                End If
            End If
            If ComboBox7.Text = "" Then
            Else
                If 彙總_dgv_10.Rows.Item(i).Cells("第一階").Value.ToString = ComboBox7.Text Then
                    合計_tb_78.Text = Val(合計_tb_78.Text) + 彙總_dgv_10.Rows.Item(i).Cells("主項金額").Value
                End If
            End If

            If ComboBox8.Text = "" Then
            Else
                If 彙總_dgv_10.Rows.Item(i).Cells("第一階").Value.ToString = ComboBox8.Text Then
                    合計_tb_79.Text = Val(合計_tb_79.Text) + 彙總_dgv_10.Rows.Item(i).Cells("主項金額").Value
                End If
            End If

        Next
        ' The grand total in 合計_tb_80 adds only the sums whose check box is checked, and it is
        ' written back as text.
        Dim c(6) As Double
        If CheckBox7.Checked = False Then
            c(6) = Val(0)
        Else
            c(6) = Val(合計_tb_79.Text)
        End If

        If CheckBox1.Checked = False Then
            c(0) = Val(0)
        Else
            c(0) = Val(合計_tb_73.Text)
        End If

        If CheckBox2.Checked = False Then
            c(1) = Val(0)
        Else
            c(1) = Val(合計_tb_74.Text)
        End If

        If CheckBox3.Checked = False Then
            c(2) = Val(0)
        Else
            c(2) = Val(合計_tb_75.Text)
        End If

        If CheckBox4.Checked = False Then
            c(3) = Val(0)
        Else
            c(3) = Val(合計_tb_76.Text)
        End If

        If CheckBox5.Checked = False Then
            c(4) = Val(0)
        Else
            c(4) = Val(合計_tb_77.Text)
        End If

        If CheckBox6.Checked = False Then
            c(5) = Val(0)
        Else
            c(5) = Val(合計_tb_78.Text)
        End If

        合計_tb_80.Text = c(0) + c(1) + c(2) + c(3) + c(4) + c(5) + c(6)
    End Sub


End Class
End Namespace

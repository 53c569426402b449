' Three routines load and total the fourth-quarter months, one each for October, November and
' December. Each one clears and refills its own grid and DataSet and normalises the amount columns
' row by row. It then derives a display amount and a signed summary amount for each row. Next it
' adds up the level-1 amounts for each category picked in ComboBox2 to ComboBox8, and finally sums
' the subtotals whose CheckBox1 to CheckBox7 are ticked. The routines share PA, da, conn, 列高 and
' the combo and check boxes with the rest of the partial class, and differ only in month value,
' grid, DataSet and target text boxes, so a change to one usually has to be repeated in the other
' two.
Namespace DaltaVia
Partial Public Class 營運成本收支_決算表
    Inherits Form

#Region "10月"

    ''' <summary>
    ''' Reloads the October grid 彙總_dgv_11 and recomputes text boxes 合計_tb_81 to 合計_tb_88; the combo
    ''' and check boxes are read fresh on every call, so it must be run again after they change.
    ''' </summary>
    Private Sub Set_清單10()
        彙總_dgv_11.DataSource = Nothing    '清空
        ' Fill adds rows to whatever the DataSet already holds, so without this clear a second
        ' call would show each row twice; the grid is unbound on the line above before its source
        ' is emptied.
        ds10.Clear()  '清空
        彙總_dgv_11.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        彙總_dgv_11.ColumnHeadersHeight = 50
        彙總_dgv_11.AllowUserToAddRows = False
        彙總_dgv_11.RowTemplate.Height = 列高

        ' PA is a shared field; it is set just before the query routine is called, and it stays
        ' "10" after this method returns.
        PA = "10"

        Call SQL_財務系統管理.SQL_營運成本收支_決算表月清單()

        ' The first table filled into ds10 becomes the grid source, and the cells read below come
        ' from it by column name, so the query result must include 主項金額, 子項金額, 細項金額, 層級, 金額, 彙總,
        ' 抵銷 and 第一階.
        da.Fill(ds10)
        彙總_dgv_11.DataSource = ds10.Tables(0)

        ' The connection is closed once the data has been copied into ds10; every later step works
        ' only on the grid.
        conn.Close()

        合計_tb_87.Text = "0"
        合計_tb_88.Text = "0"
        合計_tb_83.Text = "0"
        合計_tb_82.Text = "0"
        合計_tb_81.Text = "0"
        合計_tb_84.Text = "0"
        合計_tb_85.Text = "0"
        合計_tb_86.Text = "0"


        ' AllowUserToAddRows is off, so Rows.Count covers only the data rows and the loop never
        ' reaches an empty new-row placeholder.
        For i As Integer = 0 To 彙總_dgv_11.Rows.Count - 1
            ' A database null turns into "" through ToString, so the three checks below replace
            ' blank amounts with 0 before any text comparison or arithmetic runs.
            If 彙總_dgv_11.Rows(i).Cells("主項金額").Value.ToString = "" Then
                彙總_dgv_11.Rows(i).Cells("主項金額").Value = 0
            End If
            If 彙總_dgv_11.Rows(i).Cells("子項金額").Value.ToString = "" Then
                彙總_dgv_11.Rows(i).Cells("子項金額").Value = 0
            End If
            If 彙總_dgv_11.Rows(i).Cells("細項金額").Value.ToString = "" Then
                彙總_dgv_11.Rows(i).Cells("細項金額").Value = 0
            End If
            ' Only one amount column is kept per level: 主項金額 survives only on 層級 "1" rows and 子項金額
            ' only on 層級 "2" rows, while 細項金額 is never cleared.
            If Not 彙總_dgv_11.Rows(i).Cells("層級").Value.ToString = "1" Then
                彙總_dgv_11.Rows(i).Cells("主項金額").Value = 0
            End If
            If Not 彙總_dgv_11.Rows(i).Cells("層級").Value.ToString = "2" Then
                彙總_dgv_11.Rows(i).Cells("子項金額").Value = 0
            End If

            ' 金額 takes the first amount whose text is not exactly "0", checking 主項, then 子項, then
            ' 細項. For example, a 層級 2 row with 主項 500, 子項 300 and 細項 100 has 主項 cleared above, so
            ' 金額 becomes 300. A 層級 3 row with the same values ends up with 100.
            If 彙總_dgv_11.Rows(i).Cells("主項金額").Value.ToString <> "0" Then
                彙總_dgv_11.Rows(i).Cells("金額").Value = 彙總_dgv_11.Rows(i).Cells("主項金額").Value
            ElseIf 彙總_dgv_11.Rows(i).Cells("子項金額").Value.ToString <> "0" Then
                彙總_dgv_11.Rows(i).Cells("金額").Value = 彙總_dgv_11.Rows(i).Cells("子項金額").Value
            ElseIf 彙總_dgv_11.Rows(i).Cells("細項金額").Value.ToString <> "0" Then
                彙總_dgv_11.Rows(i).Cells("金額").Value = 彙總_dgv_11.Rows(i).Cells("細項金額").Value
            Else
                彙總_dgv_11.Rows(i).Cells("金額").Value = 0
            End If

            彙總_dgv_11.Rows(i).Cells("彙總").Value = 彙總_dgv_11.Rows(i).Cells("金額").Value

            ' 彙總 starts as a copy of 金額 and is negated for rows marked 抵銷, so a 金額 of 300 shows as
            ' -300. The category subtotals below read 主項金額, so this sign change does not reach
            ' them.
            If 彙總_dgv_11.Rows(i).Cells("抵銷").Value = True Then
                彙總_dgv_11.Rows(i).Cells("彙總").Value = 彙總_dgv_11.Rows(i).Cells("彙總").Value * -1
            End If

            ' Each empty combo box is skipped, so its subtotal stays "0". Otherwise every row
            ' whose 第一階 matches the combo text adds its 主項金額 to one box: ComboBox2 feeds tb_81,
            ' ComboBox3 tb_82, and so on up to ComboBox8 tb_87. Since 主項金額 was zeroed for other
            ' levels, only 層級 1 rows change these totals.
            If ComboBox2.Text = "" Then
            Else
                ' The running total is kept as text: Val reads the current box value, the cell
                ' amount is added, and the sum is written back as a string. This is why each box
                ' is reset to "0" before the loop.
                If 彙總_dgv_11.Rows(i).Cells("第一階").Value.ToString = ComboBox2.Text Then
                    合計_tb_81.Text = Val(合計_tb_81.Text) + 彙總_dgv_11.Rows(i).Cells("主項金額").Value
                End If
            End If

            If ComboBox3.Text = "" Then
            Else
                If 彙總_dgv_11.Rows(i).Cells("第一階").Value.ToString = ComboBox3.Text Then
                    合計_tb_82.Text = Val(合計_tb_82.Text) + 彙總_dgv_11.Rows(i).Cells("主項金額").Value
                End If
            End If

            If ComboBox4.Text = "" Then
            Else
                If 彙總_dgv_11.Rows(i).Cells("第一階").Value.ToString = ComboBox4.Text Then
                    合計_tb_83.Text = Val(合計_tb_83.Text) + 彙總_dgv_11.Rows(i).Cells("主項金額").Value
                End If
            End If

            If ComboBox5.Text = "" Then
            Else
                If 彙總_dgv_11.Rows(i).Cells("第一階").Value.ToString = ComboBox5.Text Then
                    合計_tb_84.Text = Val(合計_tb_84.Text) + 彙總_dgv_11.Rows(i).Cells("主項金額").Value
                End If
            End If

            If ComboBox6.Text = "" Then
            Else
                If 彙總_dgv_11.Rows(i).Cells("第一階").Value.ToString = ComboBox6.Text Then
                    合計_tb_85.Text = Val(合計_tb_85.Text) + 彙總_dgv_11.Rows(i).Cells("主項金額").Value
                End If
            End If

            If ComboBox7.Text = "" Then
            Else
                If 彙總_dgv_11.Rows(i).Cells("第一階").Value.ToString = ComboBox7.Text Then
                    合計_tb_86.Text = Val(合計_tb_86.Text) + 彙總_dgv_11.Rows(i).Cells("主項金額").Value
                End If
            End If

            If ComboBox8.Text = "" Then
            Else
                If 彙總_dgv_11.Rows(i).Cells("第一階").Value.ToString = ComboBox8.Text Then
                    合計_tb_87.Text = Val(合計_tb_87.Text) + 彙總_dgv_11.Rows(i).Cells("主項金額").Value
                End If
            End If
        Next

        ' The seven slots, indexes 0 to 6, hold the subtotals that count toward the grand total.
        ' CheckBox1 to CheckBox6 gate tb_81 to tb_86 in slots 0 to 5, and CheckBox7 gates tb_87 in
        ' slot 6.
        Dim sum5(6) As Double
        ' An unchecked box adds 0 to the grand total, but its subtotal stays on screen. For
        ' example, with tb_81 at 1000 and tb_82 at 400, and only CheckBox1 ticked, 合計_tb_88
        ' becomes 1000.
        If CheckBox7.Checked = False Then
            sum5(6) = 0
        Else
            sum5(6) = Val(合計_tb_87.Text)
        End If

        If CheckBox1.Checked = False Then
            sum5(0) = 0
        Else
            sum5(0) = Val(合計_tb_81.Text)
        End If

        If CheckBox2.Checked = False Then
            sum5(1) = 0
        Else
            sum5(1) = Val(合計_tb_82.Text)
        End If


        If CheckBox3.Checked = False Then
            sum5(2) = 0
        Else
            sum5(2) = Val(合計_tb_83.Text)
        End If

        If CheckBox4.Checked = False Then
            sum5(3) = 0
        Else
            sum5(3) = Val(合計_tb_84.Text)
        End If

        If CheckBox5.Checked = False Then
            sum5(4) = 0
        Else
            sum5(4) = Val(合計_tb_85.Text)
        End If

        If CheckBox6.Checked = False Then
            sum5(5) = 0
        Else
            sum5(5) = Val(合計_tb_86.Text)
        End If

        合計_tb_88.Text = sum5(0) + sum5(1) + sum5(2) + sum5(3) + sum5(4) + sum5(5) + sum5(6)

    End Sub

#End Region

#Region "11月"

    ''' <summary>
    ''' Does the same work as Set_清單10 for November. It uses grid 彙總_dgv_12 and DataSet ds11, writes
    ''' the subtotals to 合計_tb_89 to 合計_tb_95, and writes the grand total to 合計_tb_96.
    ''' </summary>
    Private Sub Set_清單11()
        彙總_dgv_12.DataSource = Nothing    '清空
        ds11.Clear()  '清空
        彙總_dgv_12.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        彙總_dgv_12.ColumnHeadersHeight = 50
        彙總_dgv_12.AllowUserToAddRows = False
        彙總_dgv_12.RowTemplate.Height = 列高

        ' The month value is set just before the shared query routine runs. Here it is "11".
        PA = "11"

        Call SQL_財務系統管理.SQL_營運成本收支_決算表月清單()

        da.Fill(ds11)
        彙總_dgv_12.DataSource = ds11.Tables(0)

        conn.Close()

        合計_tb_95.Text = "0"
        合計_tb_96.Text = "0"
        合計_tb_91.Text = "0"
        合計_tb_90.Text = "0"
        合計_tb_89.Text = "0"
        合計_tb_92.Text = "0"
        合計_tb_93.Text = "0"
        合計_tb_94.Text = "0"

        ' The row rules are the same as in October: blanks become 0, each level keeps only its own
        ' amount column, 金額 takes the first amount that is not "0", and 彙總 is negated for 抵銷 rows.
        For i As Integer = 0 To 彙總_dgv_12.Rows.Count - 1
            If 彙總_dgv_12.Rows(i).Cells("主項金額").Value.ToString = "" Then
                彙總_dgv_12.Rows(i).Cells("主項金額").Value = 0
            End If
            If 彙總_dgv_12.Rows(i).Cells("子項金額").Value.ToString = "" Then
                彙總_dgv_12.Rows(i).Cells("子項金額").Value = 0
            End If
            If 彙總_dgv_12.Rows(i).Cells("細項金額").Value.ToString = "" Then
                彙總_dgv_12.Rows(i).Cells("細項金額").Value = 0
            End If
            If Not 彙總_dgv_12.Rows(i).Cells("層級").Value.ToString = "1" Then
                彙總_dgv_12.Rows(i).Cells("主項金額").Value = 0
            End If
            If Not 彙總_dgv_12.Rows(i).Cells("層級").Value.ToString = "2" Then
                彙總_dgv_12.Rows(i).Cells("子項金額").Value = 0
            End If

            If 彙總_dgv_12.Rows(i).Cells("主項金額").Value.ToString <> "0" Then
                彙總_dgv_12.Rows(i).Cells("金額").Value = 彙總_dgv_12.Rows(i).Cells("主項金額").Value
            ElseIf 彙總_dgv_12.Rows(i).Cells("子項金額").Value.ToString <> "0" Then
                彙總_dgv_12.Rows(i).Cells("金額").Value = 彙總_dgv_12.Rows(i).Cells("子項金額").Value
            ElseIf 彙總_dgv_12.Rows(i).Cells("細項金額").Value.ToString <> "0" Then
                彙總_dgv_12.Rows(i).Cells("金額").Value = 彙總_dgv_12.Rows(i).Cells("細項金額").Value
            Else
                彙總_dgv_12.Rows(i).Cells("金額").Value = 0
            End If

            彙總_dgv_12.Rows(i).Cells("彙總").Value = 彙總_dgv_12.Rows(i).Cells("金額").Value

            If 彙總_dgv_12.Rows(i).Cells("抵銷").Value = True Then
                彙總_dgv_12.Rows(i).Cells("彙總").Value = 彙總_dgv_12.Rows(i).Cells("彙總").Value * -1
            End If

            ' The combo-to-box mapping moves up by eight: ComboBox2 feeds tb_89 and ComboBox8
            ' feeds tb_95, and only 主項金額 is added.
            If ComboBox2.Text = "" Then
            Else
                If 彙總_dgv_12.Rows(i).Cells("第一階").Value.ToString = ComboBox2.Text Then
                    合計_tb_89.Text = Val(合計_tb_89.Text) + 彙總_dgv_12.Rows(i).Cells("主項金額").Value
                End If
            End If

            If ComboBox3.Text = "" Then
            Else
                If 彙總_dgv_12.Rows(i).Cells("第一階").Value.ToString = ComboBox3.Text Then
                    合計_tb_90.Text = Val(合計_tb_90.Text) + 彙總_dgv_12.Rows(i).Cells("主項金額").Value
                End If
            End If

            If ComboBox4.Text = "" Then
            Else
                If 彙總_dgv_12.Rows(i).Cells("第一階").Value.ToString = ComboBox4.Text Then
                    合計_tb_91.Text = Val(合計_tb_91.Text) + 彙總_dgv_12.Rows(i).Cells("主項金額").Value
                End If
            End If

            If ComboBox5.Text = "" Then
            Else
                If 彙總_dgv_12.Rows(i).Cells("第一階").Value.ToString = ComboBox5.Text Then
                    合計_tb_92.Text = Val(合計_tb_92.Text) + 彙總_dgv_12.Rows(i).Cells("主項金額").Value
                End If
            End If

            If ComboBox6.Text = "" Then
            Else
                If 彙總_dgv_12.Rows(i).Cells("第一階").Value.ToString = ComboBox6.Text Then
                    合計_tb_93.Text = Val(合計_tb_93.Text) + 彙總_dgv_12.Rows(i).Cells("主項金額").Value
                End If
            End If

            If ComboBox7.Text = "" Then
            Else
                If 彙總_dgv_12.Rows(i).Cells("第一階").Value.ToString = ComboBox7.Text Then
                    合計_tb_94.Text = Val(合計_tb_94.Text) + 彙總_dgv_12.Rows(i).Cells("主項金額").Value
                End If
            End If

            If ComboBox8.Text = "" Then
            Else
                If 彙總_dgv_12.Rows(i).Cells("第一階").Value.ToString = ComboBox8.Text Then
                    合計_tb_95.Text = Val(合計_tb_95.Text) + 彙總_dgv_12.Rows(i).Cells("主項金額").Value
                End If
            End If
        Next

        ' CheckBox1 to CheckBox6 gate tb_89 to tb_94 in slots 0 to 5, and CheckBox7 gates tb_95 in
        ' slot 6. The total of the slots goes to 合計_tb_96.
        Dim sum5(6) As Double
        If CheckBox7.Checked = False Then
            sum5(6) = 0
        Else
            sum5(6) = Val(合計_tb_95.Text)
        End If

        If CheckBox1.Checked = False Then
            sum5(0) = 0
        Else
            sum5(0) = Val(合計_tb_89.Text)
        End If

        If CheckBox2.Checked = False Then
            sum5(1) = 0
        Else
            sum5(1) = Val(合計_tb_90.Text)
        End If


        If CheckBox3.Checked = False Then
            sum5(2) = 0
        Else
            sum5(2) = Val(合計_tb_91.Text)
        End If

        If CheckBox4.Checked = False Then
            sum5(3) = 0
        Else
            sum5(3) = Val(合計_tb_92.Text)
        End If

        If CheckBox5.Checked = False Then
            sum5(4) = 0
        Else
            sum5(4) = Val(合計_tb_93.Text)
        End If

        If CheckBox6.Checked = False Then
            sum5(5) = 0
        Else
            sum5(5) = Val(合計_tb_94.Text)
        End If

        合計_tb_96.Text = sum5(0) + sum5(1) + sum5(2) + sum5(3) + sum5(4) + sum5(5) + sum5(6)
    End Sub

#End Region

#Region "12月"

    ''' <summary>
    ''' Does the same work as Set_清單10 for December. It uses grid 彙總_dgv_13 and DataSet ds12, writes
    ''' the subtotals to 合計_tb_97 to 合計_tb_103, and writes the grand total to 合計_tb_104.
    ''' </summary>
    Private Sub Set_清單12()
        彙總_dgv_13.DataSource = Nothing    '清空
        ds12.Clear()  '清空
        彙總_dgv_13.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        彙總_dgv_13.ColumnHeadersHeight = 50
        彙總_dgv_13.AllowUserToAddRows = False
        彙總_dgv_13.RowTemplate.Height = 列高

        ' Here the shared month value becomes "12", and it stays so after this method returns.
        PA = "12"

        Call SQL_財務系統管理.SQL_營運成本收支_決算表月清單()

        da.Fill(ds12)
        彙總_dgv_13.DataSource = ds12.Tables(0)

        conn.Close()

        合計_tb_103.Text = "0"
        合計_tb_104.Text = "0"
        合計_tb_99.Text = "0"
        合計_tb_98.Text = "0"
        合計_tb_97.Text = "0"
        合計_tb_100.Text = "0"
        合計_tb_101.Text = "0"
        合計_tb_102.Text = "0"

        For i As Integer = 0 To 彙總_dgv_13.Rows.Count - 1
            If 彙總_dgv_13.Rows(i).Cells("主項金額").Value.ToString = "" Then
                彙總_dgv_13.Rows(i).Cells("主項金額").Value = 0
            End If
            If 彙總_dgv_13.Rows(i).Cells("子項金額").Value.ToString = "" Then
                彙總_dgv_13.Rows(i).Cells("子項金額").Value = 0
            End If
            If 彙總_dgv_13.Rows(i).Cells("細項金額").Value.ToString = "" Then
                彙總_dgv_13.Rows(i).Cells("細項金額").Value = 0
            End If
            If Not 彙總_dgv_13.Rows(i).Cells("層級").Value.ToString = "1" Then
                彙總_dgv_13.Rows(i).Cells("主項金額").Value = 0
            End If
            If Not 彙總_dgv_13.Rows(i).Cells("層級").Value.ToString = "2" Then
                彙總_dgv_13.Rows(i).Cells("子項金額").Value = 0
            End If

            ' The choice of 金額 compares text, so only an amount whose text is exactly "0" is
            ' passed over in favour of the next column.
            If 彙總_dgv_13.Rows(i).Cells("主項金額").Value.ToString <> "0" Then
                彙總_dgv_13.Rows(i).Cells("金額").Value = 彙總_dgv_13.Rows(i).Cells("主項金額").Value
            ElseIf 彙總_dgv_13.Rows(i).Cells("子項金額").Value.ToString <> "0" Then
                彙總_dgv_13.Rows(i).Cells("金額").Value = 彙總_dgv_13.Rows(i).Cells("子項金額").Value
            ElseIf 彙總_dgv_13.Rows(i).Cells("細項金額").Value.ToString <> "0" Then
                彙總_dgv_13.Rows(i).Cells("金額").Value = 彙總_dgv_13.Rows(i).Cells("細項金額").Value
            Else
                彙總_dgv_13.Rows(i).Cells("金額").Value = 0
            End If

            彙總_dgv_13.Rows(i).Cells("彙總").Value = 彙總_dgv_13.Rows(i).Cells("金額").Value

            If 彙總_dgv_13.Rows(i).Cells("抵銷").Value = True Then
                彙總_dgv_13.Rows(i).Cells("彙總").Value = 彙總_dgv_13.Rows(i).Cells("彙總").Value * -1
            End If

            ' ComboBox2 feeds tb_97 and each later combo feeds the next box, up to ComboBox8
            ' feeding tb_103. Rows from every level are compared, but only level-1 amounts are
            ' nonzero by this point.
            If ComboBox2.Text = "" Then
            Else
                If 彙總_dgv_13.Rows(i).Cells("第一階").Value.ToString = ComboBox2.Text Then
                    合計_tb_97.Text = Val(合計_tb_97.Text) + 彙總_dgv_13.Rows(i).Cells("主項金額").Value
                End If
            End If

            If ComboBox3.Text = "" Then
            Else
                If 彙總_dgv_13.Rows(i).Cells("第一階").Value.ToString = ComboBox3.Text Then
                    合計_tb_98.Text = Val(合計_tb_98.Text) + 彙總_dgv_13.Rows(i).Cells("主項金額").Value
                End If
            End If

            If ComboBox4.Text = "" Then
            Else
                If 彙總_dgv_13.Rows(i).Cells("第一階").Value.ToString = ComboBox4.Text Then
                    合計_tb_99.Text = Val(合計_tb_99.Text) + 彙總_dgv_13.Rows(i).Cells("主項金額").Value
                End If
            End If

            If ComboBox5.Text = "" Then
            Else
                If 彙總_dgv_13.Rows(i).Cells("第一階").Value.ToString = ComboBox5.Text Then
                    合計_tb_100.Text = Val(合計_tb_100.Text) + 彙總_dgv_13.Rows(i).Cells("主項金額").Value
                End If
            End If

            If ComboBox6.Text = "" Then
            Else
                If 彙總_dgv_13.Rows(i).Cells("第一階").Value.ToString = ComboBox6.Text Then
                    合計_tb_101.Text = Val(合計_tb_101.Text) + 彙總_dgv_13.Rows(i).Cells("主項金額").Value
                End If
            End If

            If ComboBox7.Text = "" Then
            Else
                If 彙總_dgv_13.Rows(i).Cells("第一階").Value.ToString = ComboBox7.Text Then
                    合計_tb_102.Text = Val(合計_tb_102.Text) + 彙總_dgv_13.Rows(i).Cells("主項金額").Value
                End If
            End If

            If ComboBox8.Text = "" Then
            Else
                If 彙總_dgv_13.Rows(i).Cells("第一階").Value.ToString = ComboBox8.Text Then
                    合計_tb_103.Text = Val(合計_tb_103.Text) + 彙總_dgv_13.Rows(i).Cells("主項金額").Value
                End If
            End If
        Next

        ' CheckBox1 to CheckBox6 gate tb_97 to tb_102 in slots 0 to 5, and CheckBox7 gates tb_103
        ' in slot 6. The total of the slots goes to 合計_tb_104.
        Dim sum5(6) As Double
        If CheckBox7.Checked = False Then
            sum5(6) = 0
        Else
            sum5(6) = Val(合計_tb_103.Text)
        End If

        If CheckBox1.Checked = False Then
            sum5(0) = 0
        Else
            sum5(0) = Val(合計_tb_97.Text)
        End If

        If CheckBox2.Checked = False Then
            sum5(1) = 0
        Else
            sum5(1) = Val(合計_tb_98.Text)
        End If


        If CheckBox3.Checked = False Then
            sum5(2) = 0
        Else
            sum5(2) = Val(合計_tb_99.Text)
        End If

        If CheckBox4.Checked = False Then
            sum5(3) = 0
        Else
            sum5(3) = Val(合計_tb_100.Text)
        End If

        If CheckBox5.Checked = False Then
            sum5(4) = 0
        Else
            sum5(4) = Val(合計_tb_101.Text)
        End If

        If CheckBox6.Checked = False Then
            sum5(5) = 0
        Else
            sum5(5) = Val(合計_tb_102.Text)
        End If

        合計_tb_104.Text = sum5(0) + sum5(1) + sum5(2) + sum5(3) + sum5(4) + sum5(5) + sum5(6)
    End Sub

#End Region

End Class
End Namespace

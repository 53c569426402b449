' Loads three grids, 彙總_dgv_2, 彙總_dgv_3 and 彙總_dgv_4. For each one, it sets PA to "01", "02" or
' "03", calls the same SQL_財務系統管理 query routine, then calls da.Fill with ds, ds1 or ds3 and binds
' the first table. Each routine then walks its rows once. It turns blank amount cells into 0,
' keeps only the amount that belongs to the row's 層級, derives one 金額 and a signed copy in 彙總, and
' adds 主項金額 per 第一階 value chosen in ComboBox2 to ComboBox8 into seven 合計 boxes. It finally sums
' the boxes whose CheckBox1 to CheckBox7 is ticked into an eighth box. The combo boxes and check
' boxes are shared by all three routines, so a changed selection shows up in a grid's totals only
' after that grid's routine runs again.
Namespace DaltaVia
Partial Public Class 營運成本收支_決算表
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds 彙總_dgv_2 and its totals 合計_tb_9 to 合計_tb_16; the grid is unbound before the refill
    ''' and rebound to the new table afterwards.
    ''' </summary>
    Private Sub Set_清單1()
        彙總_dgv_2.DataSource = Nothing
        ds.Clear()
        彙總_dgv_2.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        彙總_dgv_2.ColumnHeadersHeight = 50
        彙總_dgv_2.AllowUserToAddRows = False
        彙總_dgv_2.RowTemplate.Height = 列高

        ' This value is the only thing set differently from Set_清單2 and Set_清單3 before the shared
        ' query call, which those routines make after setting "02" and "03".
        PA = "01"
        Call SQL_財務系統管理.SQL_營運成本收支_決算表月清單()
        da.Fill(ds)
        彙總_dgv_2.DataSource = (ds.Tables(0)) '呈現DataGridView
        conn.Close()
        合計_tb_9.Text = "0"
        合計_tb_10.Text = "0"
        合計_tb_11.Text = "0"
        合計_tb_16.Text = "0"
        合計_tb_15.Text = "0"
        合計_tb_12.Text = "0"
        合計_tb_13.Text = "0"
        合計_tb_14.Text = "0"

        ' The 合計 boxes were reset to "0" just above because every match below adds onto Val of the
        ' box's current text, so without the reset a second run would stack onto the previous
        ' totals. AllowUserToAddRows was turned off above, so Rows.Count covers only the filled
        ' rows and the loop never reaches the blank new-row line.
        For i As Integer = 0 To 彙總_dgv_2.Rows.Count - 1
            ' Blank amounts become 0 so that the comparisons with "0" further down treat them as
            ' zero. For example, a 層級 "3" row with empty 主項金額 and 子項金額 ends up with both set to 0.
            If 彙總_dgv_2.Rows(i).Cells("主項金額").Value.ToString = "" Then
                彙總_dgv_2.Rows(i).Cells("主項金額").Value = 0
            End If
            If 彙總_dgv_2.Rows(i).Cells("子項金額").Value.ToString = "" Then
                彙總_dgv_2.Rows(i).Cells("子項金額").Value = 0
            End If
            If 彙總_dgv_2.Rows(i).Cells("細項金額").Value.ToString = "" Then
                彙總_dgv_2.Rows(i).Cells("細項金額").Value = 0
            End If
            ' Only the amount matching the row's 層級 survives: 主項金額 is kept only on 層級 "1" rows,
            ' 子項金額 only on 層級 "2" rows, and 細項金額 is never cleared. For example, a 層級 "2" row
            ' holding 主項金額 500 and 子項金額 300 leaves 0 and 300.
            If 彙總_dgv_2.Rows(i).Cells("層級").Value.ToString <> "1" Then
                彙總_dgv_2.Rows(i).Cells("主項金額").Value = 0
            End If
            If 彙總_dgv_2.Rows(i).Cells("層級").Value.ToString <> "2" Then
                彙總_dgv_2.Rows(i).Cells("子項金額").Value = 0
            End If
            ' 金額 takes the first non-zero value of 主項金額, 子項金額 and 細項金額, in that order, otherwise
            ' 0. Continuing the example, the 層級 "2" row gets 300. A 層級 "1" row whose 主項金額 is 0
            ' skips 子項金額, which is already zeroed, and falls through to 細項金額.
            If 彙總_dgv_2.Rows(i).Cells("主項金額").Value.ToString <> "0" Then
                彙總_dgv_2.Rows(i).Cells("金額").Value = 彙總_dgv_2.Rows(i).Cells("主項金額").Value
            ElseIf 彙總_dgv_2.Rows(i).Cells("子項金額").Value.ToString <> "0" Then
                彙總_dgv_2.Rows(i).Cells("金額").Value = 彙總_dgv_2.Rows(i).Cells("子項金額").Value
            ElseIf 彙總_dgv_2.Rows(i).Cells("細項金額").Value.ToString <> "0" Then
                彙總_dgv_2.Rows(i).Cells("金額").Value = 彙總_dgv_2.Rows(i).Cells("細項金額").Value
            Else
                彙總_dgv_2.Rows(i).Cells("金額").Value = 0
            End If
            彙總_dgv_2.Rows(i).Cells("彙總").Value = 彙總_dgv_2.Rows(i).Cells("金額").Value
            ' 彙總 copies 金額 and flips its sign when 抵銷 is ticked, so the 300 row shows -300. The
            ' per-category totals below read 主項金額 rather than 彙總, so this flip never reaches them.
            If 彙總_dgv_2.Rows(i).Cells("抵銷").Value = True Then
                彙總_dgv_2.Rows(i).Cells("彙總").Value = 彙總_dgv_2.Rows(i).Cells("彙總").Value * -1
            End If
            ' Each non-empty combo box adds the row's 主項金額 into its own box when 第一階 equals its
            ' text exactly. Because 主項金額 is already 0 on every row except 層級 "1" rows, only those
            ' rows change a total. An empty combo box leaves its box at "0", and two combo boxes
            ' with the same text each collect the same sum. For this grid, ComboBox2 through
            ' ComboBox8 feed 合計_tb_9, 10, 11, 12, 13, 14 and 15.
            If ComboBox2.Text = "" Then
            Else
                If 彙總_dgv_2.Rows(i).Cells("第一階").Value.ToString = ComboBox2.Text Then
                    合計_tb_9.Text = Val(合計_tb_9.Text) + 彙總_dgv_2.Rows(i).Cells("主項金額").Value
                End If
            End If

            If ComboBox3.Text = "" Then
            Else
                If 彙總_dgv_2.Rows(i).Cells("第一階").Value.ToString = ComboBox3.Text Then
                    合計_tb_10.Text = Val(合計_tb_10.Text) + 彙總_dgv_2.Rows(i).Cells("主項金額").Value
                End If
            End If

            If ComboBox4.Text = "" Then
            Else
                If 彙總_dgv_2.Rows(i).Cells("第一階").Value.ToString = ComboBox4.Text Then
                    合計_tb_11.Text = Val(合計_tb_11.Text) + 彙總_dgv_2.Rows(i).Cells("主項金額").Value
                End If
            End If

            If ComboBox5.Text = "" Then
            Else
                If 彙總_dgv_2.Rows(i).Cells("第一階").Value.ToString = ComboBox5.Text Then
                    合計_tb_12.Text = Val(合計_tb_12.Text) + 彙總_dgv_2.Rows(i).Cells("主項金額").Value
                End If
            End If

            If ComboBox6.Text = "" Then
            Else
                If 彙總_dgv_2.Rows(i).Cells("第一階").Value.ToString = ComboBox6.Text Then
                    合計_tb_13.Text = Val(合計_tb_13.Text) + 彙總_dgv_2.Rows(i).Cells("主項金額").Value
                End If
            End If

            If ComboBox7.Text = "" Then
            Else
                If 彙總_dgv_2.Rows(i).Cells("第一階").Value.ToString = ComboBox7.Text Then
                    合計_tb_14.Text = Val(合計_tb_14.Text) + 彙總_dgv_2.Rows(i).Cells("主項金額").Value
                End If
            End If

            If ComboBox8.Text = "" Then
            Else
                If 彙總_dgv_2.Rows(i).Cells("第一階").Value.ToString = ComboBox8.Text Then
                    合計_tb_15.Text = Val(合計_tb_15.Text) + 彙總_dgv_2.Rows(i).Cells("主項金額").Value
                End If
            End If
        Next
        ' A holds the seven totals that can enter 合計_tb_16. Each CheckBoxN pairs with the box fed
        ' by ComboBox(N+1), so CheckBox1 picks 合計_tb_9 and CheckBox7 picks 合計_tb_15, and an
        ' unticked box contributes 0. For example, with 合計_tb_9 at 1200, 合計_tb_10 at 800 and only
        ' CheckBox1 ticked, 合計_tb_16 shows 1200. If two ticked combo boxes share the same text,
        ' that sum is counted twice.
        Dim A(6) As Double
        If CheckBox7.Checked = False Then
            A(6) = 0
        Else
            A(6) = Val(合計_tb_15.Text)
        End If

        If CheckBox1.Checked = False Then
            A(0) = 0
        Else
            A(0) = Val(合計_tb_9.Text)
        End If

        If CheckBox2.Checked = False Then
            A(1) = 0
        Else
            A(1) = Val(合計_tb_10.Text)
        End If

        If CheckBox3.Checked = False Then
            A(2) = 0
        Else
            A(2) = Val(合計_tb_11.Text)
        End If

        If CheckBox4.Checked = False Then
            A(3) = 0
        Else
            A(3) = Val(合計_tb_12.Text)
        End If

        If CheckBox5.Checked = False Then
            A(4) = 0
        Else
            A(4) = Val(合計_tb_13.Text)
        End If

        If CheckBox6.Checked = False Then
            A(5) = 0
        Else
            A(5) = Val(合計_tb_14.Text)
        End If

        合計_tb_16.Text = A(0) + A(1) + A(2) + A(3) + A(4) + A(5) + A(6)
    End Sub
    ''' <summary>
    ''' Repeats the steps of Set_清單1 for 彙總_dgv_3, filling ds1 from the query run with PA set to
    ''' "02" and writing the totals to 合計_tb_17 through 合計_tb_24.
    ''' </summary>
    Private Sub Set_清單2()
        彙總_dgv_3.DataSource = Nothing
        ds1.Clear()
        彙總_dgv_3.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        彙總_dgv_3.ColumnHeadersHeight = 50
        彙總_dgv_3.AllowUserToAddRows = False
        彙總_dgv_3.RowTemplate.Height = 列高

        PA = "02"
        Call SQL_財務系統管理.SQL_營運成本收支_決算表月清單()
        da.Fill(ds1)
        彙總_dgv_3.DataSource = (ds1.Tables(0)) '呈現DataGridView
        conn.Close()
        合計_tb_17.Text = "0"
        合計_tb_18.Text = "0"
        合計_tb_19.Text = "0"
        合計_tb_24.Text = "0"
        合計_tb_23.Text = "0"
        合計_tb_20.Text = "0"
        合計_tb_21.Text = "0"
        合計_tb_22.Text = "0"

        ' The row rules below match Set_清單1 line for line. The three routines share no helper, so
        ' each keeps its own copy, and a change to how 金額 or 彙總 is derived has to be made in all
        ' three for the grids to agree.
        For i As Integer = 0 To 彙總_dgv_3.Rows.Count - 1
            If 彙總_dgv_3.Rows(i).Cells("主項金額").Value.ToString = "" Then
                彙總_dgv_3.Rows(i).Cells("主項金額").Value = 0
            End If
            If 彙總_dgv_3.Rows(i).Cells("子項金額").Value.ToString = "" Then
                彙總_dgv_3.Rows(i).Cells("子項金額").Value = 0
            End If
            If 彙總_dgv_3.Rows(i).Cells("細項金額").Value.ToString = "" Then
                彙總_dgv_3.Rows(i).Cells("細項金額").Value = 0
            End If
            If 彙總_dgv_3.Rows(i).Cells("層級").Value.ToString <> "1" Then
                彙總_dgv_3.Rows(i).Cells("主項金額").Value = 0
            End If
            If 彙總_dgv_3.Rows(i).Cells("層級").Value.ToString <> "2" Then
                彙總_dgv_3.Rows(i).Cells("子項金額").Value = 0
            End If
            If 彙總_dgv_3.Rows(i).Cells("主項金額").Value.ToString <> "0" Then
                彙總_dgv_3.Rows(i).Cells("金額").Value = 彙總_dgv_3.Rows(i).Cells("主項金額").Value
            ElseIf 彙總_dgv_3.Rows(i).Cells("子項金額").Value.ToString <> "0" Then
                彙總_dgv_3.Rows(i).Cells("金額").Value = 彙總_dgv_3.Rows(i).Cells("子項金額").Value
            ElseIf 彙總_dgv_3.Rows(i).Cells("細項金額").Value.ToString <> "0" Then
                彙總_dgv_3.Rows(i).Cells("金額").Value = 彙總_dgv_3.Rows(i).Cells("細項金額").Value
            Else
                彙總_dgv_3.Rows(i).Cells("金額").Value = 0
            End If
            彙總_dgv_3.Rows(i).Cells("彙總").Value = 彙總_dgv_3.Rows(i).Cells("金額").Value
            If 彙總_dgv_3.Rows(i).Cells("抵銷").Value = True Then
                彙總_dgv_3.Rows(i).Cells("彙總").Value = 彙總_dgv_3.Rows(i).Cells("彙總").Value * -1
            End If
            ' For this grid, ComboBox2 through ComboBox8 feed 合計_tb_17, 18, 19, 20, 21, 22 and 23,
            ' leaving 合計_tb_24 for the ticked sum.
            If ComboBox2.Text = "" Then
            Else
                If 彙總_dgv_3.Rows(i).Cells("第一階").Value.ToString = ComboBox2.Text Then
                    合計_tb_17.Text = Val(合計_tb_17.Text) + 彙總_dgv_3.Rows(i).Cells("主項金額").Value
                End If
            End If

            If ComboBox3.Text = "" Then
            Else
                If 彙總_dgv_3.Rows(i).Cells("第一階").Value.ToString = ComboBox3.Text Then
                    合計_tb_18.Text = Val(合計_tb_18.Text) + 彙總_dgv_3.Rows(i).Cells("主項金額").Value
                End If
            End If

            If ComboBox4.Text = "" Then
            Else
                If 彙總_dgv_3.Rows(i).Cells("第一階").Value.ToString = ComboBox4.Text Then
                    合計_tb_19.Text = Val(合計_tb_19.Text) + 彙總_dgv_3.Rows(i).Cells("主項金額").Value
                End If
            End If

            If ComboBox5.Text = "" Then
            Else
                If 彙總_dgv_3.Rows(i).Cells("第一階").Value.ToString = ComboBox5.Text Then
                    合計_tb_20.Text = Val(合計_tb_20.Text) + 彙總_dgv_3.Rows(i).Cells("主項金額").Value
                End If
            End If

            If ComboBox6.Text = "" Then
            Else
                If 彙總_dgv_3.Rows(i).Cells("第一階").Value.ToString = ComboBox6.Text Then
                    合計_tb_21.Text = Val(合計_tb_21.Text) + 彙總_dgv_3.Rows(i).Cells("主項金額").Value
                End If
            End If

            If ComboBox7.Text = "" Then
            Else
                If 彙總_dgv_3.Rows(i).Cells("第一階").Value.ToString = ComboBox7.Text Then
                    合計_tb_22.Text = Val(合計_tb_22.Text) + 彙總_dgv_3.Rows(i).Cells("主項金額").Value
                End If
            End If

            If ComboBox8.Text = "" Then
            Else
                If 彙總_dgv_3.Rows(i).Cells("第一階").Value.ToString = ComboBox8.Text Then
                    合計_tb_23.Text = Val(合計_tb_23.Text) + 彙總_dgv_3.Rows(i).Cells("主項金額").Value
                End If
            End If
        Next
        ' The same tick rule applies here: CheckBox1 through CheckBox7 pick 合計_tb_17 through
        ' 合計_tb_23 for the sum written to 合計_tb_24.
        Dim A(6) As Double
        If CheckBox7.Checked = False Then
            A(6) = 0
        Else
            A(6) = Val(合計_tb_23.Text)
        End If
        If CheckBox1.Checked = False Then
            A(0) = 0
        Else
            A(0) = Val(合計_tb_17.Text)
        End If

        If CheckBox2.Checked = False Then
            A(1) = 0
        Else
            A(1) = Val(合計_tb_18.Text)
        End If

        If CheckBox3.Checked = False Then
            A(2) = 0
        Else
            A(2) = Val(合計_tb_19.Text)
        End If

        If CheckBox4.Checked = False Then
            A(3) = 0
        Else
            A(3) = Val(合計_tb_20.Text)
        End If

        If CheckBox5.Checked = False Then
            A(4) = 0
        Else
            A(4) = Val(合計_tb_21.Text)
        End If

        If CheckBox6.Checked = False Then
            A(5) = 0
        Else
            A(5) = Val(合計_tb_22.Text)
        End If

        合計_tb_24.Text = A(0) + A(1) + A(2) + A(3) + A(4) + A(5) + A(6)
    End Sub
    ''' <summary>
    ''' Third copy of the same steps, this time for 彙總_dgv_4, filling ds3 from the query run with PA
    ''' set to "03" and writing the totals to 合計_tb_25 through 合計_tb_32.
    ''' </summary>
    Private Sub Set_清單3()
        彙總_dgv_4.DataSource = Nothing
        ds3.Clear()
        彙總_dgv_4.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        彙總_dgv_4.ColumnHeadersHeight = 50
        彙總_dgv_4.AllowUserToAddRows = False
        彙總_dgv_4.RowTemplate.Height = 列高

        PA = "03"
        Call SQL_財務系統管理.SQL_營運成本收支_決算表月清單()
        da.Fill(ds3)
        彙總_dgv_4.DataSource = (ds3.Tables(0)) '呈現DataGridView
        conn.Close()
        合計_tb_25.Text = "0"
        合計_tb_26.Text = "0"
        合計_tb_27.Text = "0"
        合計_tb_32.Text = "0"
        合計_tb_31.Text = "0"
        合計_tb_28.Text = "0"
        合計_tb_29.Text = "0"
        合計_tb_30.Text = "0"

        For i As Integer = 0 To 彙總_dgv_4.Rows.Count - 1
            If 彙總_dgv_4.Rows(i).Cells("主項金額").Value.ToString = "" Then
                彙總_dgv_4.Rows(i).Cells("主項金額").Value = 0
            End If
            If 彙總_dgv_4.Rows(i).Cells("子項金額").Value.ToString = "" Then
                彙總_dgv_4.Rows(i).Cells("子項金額").Value = 0
            End If
            If 彙總_dgv_4.Rows(i).Cells("細項金額").Value.ToString = "" Then
                彙總_dgv_4.Rows(i).Cells("細項金額").Value = 0
            End If
            If 彙總_dgv_4.Rows(i).Cells("層級").Value.ToString <> "1" Then
                彙總_dgv_4.Rows(i).Cells("主項金額").Value = 0
            End If
            If 彙總_dgv_4.Rows(i).Cells("層級").Value.ToString <> "2" Then
                彙總_dgv_4.Rows(i).Cells("子項金額").Value = 0
            End If
            If 彙總_dgv_4.Rows(i).Cells("主項金額").Value.ToString <> "0" Then
                彙總_dgv_4.Rows(i).Cells("金額").Value = 彙總_dgv_4.Rows(i).Cells("主項金額").Value
            ElseIf 彙總_dgv_4.Rows(i).Cells("子項金額").Value.ToString <> "0" Then
                彙總_dgv_4.Rows(i).Cells("金額").Value = 彙總_dgv_4.Rows(i).Cells("子項金額").Value
            ElseIf 彙總_dgv_4.Rows(i).Cells("細項金額").Value.ToString <> "0" Then
                彙總_dgv_4.Rows(i).Cells("金額").Value = 彙總_dgv_4.Rows(i).Cells("細項金額").Value
            Else
                彙總_dgv_4.Rows(i).Cells("金額").Value = 0
            End If
            彙總_dgv_4.Rows(i).Cells("彙總").Value = 彙總_dgv_4.Rows(i).Cells("金額").Value
            If 彙總_dgv_4.Rows(i).Cells("抵銷").Value = True Then
                彙總_dgv_4.Rows(i).Cells("彙總").Value = 彙總_dgv_4.Rows(i).Cells("彙總").Value * -1
            End If
            ' For this grid, ComboBox2 through ComboBox8 feed 合計_tb_25, 26, 27, 28, 29, 30 and 31,
            ' and 合計_tb_32 holds the ticked sum.
            If ComboBox2.Text = "" Then
            Else
                If 彙總_dgv_4.Rows(i).Cells("第一階").Value.ToString = ComboBox2.Text Then
                    合計_tb_25.Text = Val(合計_tb_25.Text) + 彙總_dgv_4.Rows(i).Cells("主項金額").Value
                End If
            End If

            If ComboBox3.Text = "" Then
            Else
                If 彙總_dgv_4.Rows(i).Cells("第一階").Value.ToString = ComboBox3.Text Then
                    合計_tb_26.Text = Val(合計_tb_26.Text) + 彙總_dgv_4.Rows(i).Cells("主項金額").Value
                End If
            End If

            If ComboBox4.Text = "" Then
            Else
                If 彙總_dgv_4.Rows(i).Cells("第一階").Value.ToString = ComboBox4.Text Then
                    合計_tb_27.Text = Val(合計_tb_27.Text) + 彙總_dgv_4.Rows(i).Cells("主項金額").Value
                End If
            End If

            If ComboBox5.Text = "" Then
            Else
                If 彙總_dgv_4.Rows(i).Cells("第一階").Value.ToString = ComboBox5.Text Then
                    合計_tb_28.Text = Val(合計_tb_28.Text) + 彙總_dgv_4.Rows(i).Cells("主項金額").Value
                End If
            End If

            If ComboBox6.Text = "" Then
            Else
                If 彙總_dgv_4.Rows(i).Cells("第一階").Value.ToString = ComboBox6.Text Then
                    合計_tb_29.Text = Val(合計_tb_29.Text) + 彙總_dgv_4.Rows(i).Cells("主項金額").Value
                End If
            End If

            If ComboBox7.Text = "" Then
            Else
                If 彙總_dgv_4.Rows(i).Cells("第一階").Value.ToString = ComboBox7.Text Then
                    合計_tb_30.Text = Val(合計_tb_30.Text) + 彙總_dgv_4.Rows(i).Cells("主項金額").Value
                End If
            End If

            If ComboBox8.Text = "" Then
            Else
                If 彙總_dgv_4.Rows(i).Cells("第一階").Value.ToString = ComboBox8.Text Then
                    合計_tb_31.Text = Val(合計_tb_31.Text) + 彙總_dgv_4.Rows(i).Cells("主項金額").Value
                End If
            End If
        Next
        ' CheckBox1 through CheckBox7 pick 合計_tb_25 through 合計_tb_31, so unticking CheckBox7 drops
        ' the ComboBox8 total from 合計_tb_32 while 合計_tb_31 still shows it.
        Dim A(6) As Double
        If CheckBox7.Checked = False Then
            A(6) = 0
        Else
            A(6) = Val(合計_tb_31.Text)
        End If
        If CheckBox1.Checked = False Then
            A(0) = 0
        Else
            A(0) = Val(合計_tb_25.Text)
        End If

        If CheckBox2.Checked = False Then
            A(1) = 0
        Else
            A(1) = Val(合計_tb_26.Text)
        End If

        If CheckBox3.Checked = False Then
            A(2) = 0
        Else
            A(2) = Val(合計_tb_27.Text)
        End If

        If CheckBox4.Checked = False Then
            A(3) = 0
        Else
            A(3) = Val(合計_tb_28.Text)
        End If

        If CheckBox5.Checked = False Then
            A(4) = 0
        Else
            A(4) = Val(合計_tb_29.Text)
        End If

        If CheckBox6.Checked = False Then
            A(5) = 0
        Else
            A(5) = Val(合計_tb_30.Text)
        End If
        合計_tb_32.Text = A(0) + A(1) + A(2) + A(3) + A(4) + A(5) + A(6)
    End Sub
End Class
End Namespace

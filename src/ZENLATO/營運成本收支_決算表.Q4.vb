' Fills three summary grids from the same query, one per procedure, then derives a per-row amount
' and grouped totals from each grid. Every procedure sets the shared PA field, calls the query
' method in SQL_財務系統管理, fills its own dataset through the shared SQL_Module adapter and closes the
' shared connection, and those steps must keep that order. Each row's main, sub and detail amounts
' are then normalised and one of them is chosen into 金額 and 彙總. Level 1 amounts are totalled into
' text boxes by matching 第一階 against ComboBox2 to ComboBox8. The totals whose CheckBox1 to
' CheckBox7 is checked are then added into one grand-total box.
Imports System.Data.SqlClient

Namespace ZENLATO
Partial Public Class 營運成本收支_決算表
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds 彙總_dgv_11 from ds10 and recomputes 合計_tb_81 to 合計_tb_88. The per-row steps run in a
    ''' fixed order because each later choice reads amounts zeroed by the earlier ones.
    ''' </summary>
    Private Sub Set_清單10()
        彙總_dgv_11.DataSource = Nothing
        ' Clearing ds10 means the fill below starts from empty tables rather than adding to rows
        ' from an earlier call. The grid is unbound first and is rebound to the freshly filled
        ' table afterwards.
        ds10.Clear()
        彙總_dgv_11.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        彙總_dgv_11.ColumnHeadersHeight = 50
        彙總_dgv_11.AllowUserToAddRows = False
        彙總_dgv_11.RowTemplate.Height = 列高
        ' PA is a shared field assigned just before the query method runs. The other two
        ' procedures set it to "11" and "12", so after several calls PA holds the value from the
        ' last one.
        PA = "10"
        SQL_財務系統管理.SQL_營運成本收支_決算表月清單()
        ' The fill goes through the shared SQL_Module.da, so it has to follow the query call
        ' above. The shared connection is closed below only after the fill has run.
        SQL_Module.da.Fill(ds10)
        彙總_dgv_11.DataSource = ds10.Tables(0)
        SQL_Module.conn.Close()

        合計_tb_87.Text = "0"
        合計_tb_88.Text = "0"
        合計_tb_83.Text = "0"
        合計_tb_82.Text = "0"
        合計_tb_81.Text = "0"
        合計_tb_84.Text = "0"
        合計_tb_85.Text = "0"
        合計_tb_86.Text = "0"

        ' Rows.Count covers only data rows because AllowUserToAddRows was turned off above. With
        ' the placeholder row present, the loop would also read that row's empty cells.
        For i = 0 To 彙總_dgv_11.Rows.Count - 1
            ' A database null gives "" through ToString, so blank amount cells become 0 here. The
            ' later comparisons with "0" rely on no amount being left blank.
            If 彙總_dgv_11.Rows(i).Cells("主項金額").Value.ToString = "" Then
                彙總_dgv_11.Rows(i).Cells("主項金額").Value = 0
            End If
            If 彙總_dgv_11.Rows(i).Cells("子項金額").Value.ToString = "" Then
                彙總_dgv_11.Rows(i).Cells("子項金額").Value = 0
            End If
            If 彙總_dgv_11.Rows(i).Cells("細項金額").Value.ToString = "" Then
                彙總_dgv_11.Rows(i).Cells("細項金額").Value = 0
            End If

            ' Only a level 1 row keeps its 主項金額 and only a level 2 row keeps its 子項金額, while 細項金額
            ' is never zeroed by level. For example, a level 2 row with 主項金額 500, 子項金額 300 and a
            ' blank 細項金額 ends up as 0, 300, 0.
            If 彙總_dgv_11.Rows(i).Cells("層級").Value.ToString <> "1" Then
                彙總_dgv_11.Rows(i).Cells("主項金額").Value = 0
            End If
            If 彙總_dgv_11.Rows(i).Cells("層級").Value.ToString <> "2" Then
                彙總_dgv_11.Rows(i).Cells("子項金額").Value = 0
            End If
            ' 金額 takes the first non-zero amount in the order main, sub, detail, so the example
            ' row gets 300. A level 3 row already has main and sub zeroed, so it takes its detail
            ' amount.
            If 彙總_dgv_11.Rows(i).Cells("主項金額").Value.ToString <> "0" Then '0=空的
                彙總_dgv_11.Rows(i).Cells("金額").Value = 彙總_dgv_11.Rows(i).Cells("主項金額").Value
            ElseIf 彙總_dgv_11.Rows(i).Cells("子項金額").Value.ToString <> "0" Then '0=空的
                彙總_dgv_11.Rows(i).Cells("金額").Value = 彙總_dgv_11.Rows(i).Cells("子項金額").Value
            ElseIf 彙總_dgv_11.Rows(i).Cells("細項金額").Value.ToString <> "0" Then '0=空的
                彙總_dgv_11.Rows(i).Cells("金額").Value = 彙總_dgv_11.Rows(i).Cells("細項金額").Value
            Else
                彙總_dgv_11.Rows(i).Cells("金額").Value = 0
            End If
            彙總_dgv_11.Rows(i).Cells("彙總").Value = 彙總_dgv_11.Rows(i).Cells("金額").Value
            ' When 抵銷 is checked, 彙總 holds the negated amount, so the example row shows -300 while
            ' 金額 stays 300.
            If 彙總_dgv_11.Rows(i).Cells("抵銷").Value = True Then
                彙總_dgv_11.Rows(i).Cells("彙總").Value = 彙總_dgv_11.Rows(i).Cells("彙總").Value * -1
            End If

            ' An empty ComboBox2 skips this total, which leaves 合計_tb_81 at the "0" set before the
            ' loop.
            If ComboBox2.Text = "" Then
            Else
                ' The totals add 主項金額, which after the level step is non-zero only on level 1
                ' rows, and they ignore 抵銷. Two level 1 rows whose 第一階 equals ComboBox2's text,
                ' with 100 and 250, give 合計_tb_81 = 350. The running value is kept as text and
                ' read back with Val on each row.
                If 彙總_dgv_11.Rows(i).Cells("第一階").Value.ToString = ComboBox2.Text Then
                    合計_tb_81.Text = Val(合計_tb_81.Text) + 彙總_dgv_11.Rows(i).Cells("主項金額").Value
                End If
            End If

            ' The remaining blocks repeat this pattern, with ComboBox3 to ComboBox8 feeding
            ' 合計_tb_82 to 合計_tb_87 in order. A row adds to several boxes when more than one combo
            ' box holds the same text.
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


        ' Each slot takes a category total only when its check box is checked and is 0 otherwise.
        ' CheckBox1 to CheckBox6 pair with 合計_tb_81 to 合計_tb_86.
        Dim tem_sum10(6) As Double
        ' CheckBox7 fills the last slot, index 6, from 合計_tb_87, which is the ComboBox8 total.
        If CheckBox7.Checked = False Then
            tem_sum10(6) = 0
        Else
            tem_sum10(6) = Val(合計_tb_87.Text)
        End If
        If CheckBox1.Checked = False Then
            tem_sum10(0) = 0
        Else
            tem_sum10(0) = Val(合計_tb_81.Text)
        End If
        If CheckBox2.Checked = False Then
            tem_sum10(1) = 0
        Else
            tem_sum10(1) = Val(合計_tb_82.Text)
        End If
        If CheckBox3.Checked = False Then
            tem_sum10(2) = 0
        Else
            tem_sum10(2) = Val(合計_tb_83.Text)
        End If
        If CheckBox4.Checked = False Then
            tem_sum10(3) = 0
        Else
            tem_sum10(3) = Val(合計_tb_84.Text)
        End If
        If CheckBox5.Checked = False Then
            tem_sum10(4) = 0
        Else
            tem_sum10(4) = Val(合計_tb_85.Text)
        End If
        If CheckBox6.Checked = False Then
            tem_sum10(5) = 0
        Else
            ' Once all seven slots are set they are added into 合計_tb_88. With only CheckBox1 and
            ' CheckBox3 checked and totals of 350 and 120, the grand total is 470 whatever the
            ' other boxes hold.
            tem_sum10(5) = Val(合計_tb_86.Text)
        End If
        合計_tb_88.Text = tem_sum10(0) + tem_sum10(1) + tem_sum10(2) + tem_sum10(3) + tem_sum10(4) + tem_sum10(5) + tem_sum10(6)


    End Sub


    ''' <summary>
    ''' Same steps as Set_清單10 but with ds11 and 彙總_dgv_12. Category totals go to 合計_tb_89 to
    ''' 合計_tb_95 and the grand total to 合計_tb_96.
    ''' </summary>
    Private Sub Set_清單11()
        彙總_dgv_12.DataSource = Nothing
        ' ds11 is cleared before the refill, so a repeated call does not add to rows from the
        ' earlier fill.
        ds11.Clear()
        彙總_dgv_12.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        彙總_dgv_12.ColumnHeadersHeight = 50
        彙總_dgv_12.AllowUserToAddRows = False
        彙總_dgv_12.RowTemplate.Height = 列高
        ' PA is set to "11" before the shared query and adapter are used, and the shared
        ' connection is closed once ds11 is filled.
        PA = "11"
        SQL_財務系統管理.SQL_營運成本收支_決算表月清單()
        SQL_Module.da.Fill(ds11)
        彙總_dgv_12.DataSource = ds11.Tables(0)
        SQL_Module.conn.Close()

        合計_tb_95.Text = "0"
        合計_tb_96.Text = "0"
        合計_tb_91.Text = "0"
        合計_tb_90.Text = "0"
        合計_tb_89.Text = "0"
        合計_tb_92.Text = "0"
        合計_tb_93.Text = "0"
        合計_tb_94.Text = "0"

        ' AllowUserToAddRows is off, so the loop visits only rows that came from ds11.
        For i = 0 To 彙總_dgv_12.Rows.Count - 1
            If 彙總_dgv_12.Rows(i).Cells("主項金額").Value.ToString = "" Then
                彙總_dgv_12.Rows(i).Cells("主項金額").Value = 0
            End If
            If 彙總_dgv_12.Rows(i).Cells("子項金額").Value.ToString = "" Then
                彙總_dgv_12.Rows(i).Cells("子項金額").Value = 0
            End If
            If 彙總_dgv_12.Rows(i).Cells("細項金額").Value.ToString = "" Then
                彙總_dgv_12.Rows(i).Cells("細項金額").Value = 0
            End If

            ' Level decides which of main and sub survive. A level 1 row keeps only 主項金額, plus any
            ' detail amount, which is never used because main is checked first.
            If 彙總_dgv_12.Rows(i).Cells("層級").Value.ToString <> "1" Then
                彙總_dgv_12.Rows(i).Cells("主項金額").Value = 0
            End If
            If 彙總_dgv_12.Rows(i).Cells("層級").Value.ToString <> "2" Then
                彙總_dgv_12.Rows(i).Cells("子項金額").Value = 0
            End If
            If 彙總_dgv_12.Rows(i).Cells("主項金額").Value.ToString <> "0" Then '0=空的
                彙總_dgv_12.Rows(i).Cells("金額").Value = 彙總_dgv_12.Rows(i).Cells("主項金額").Value
            ElseIf 彙總_dgv_12.Rows(i).Cells("子項金額").Value.ToString <> "0" Then '0=空的
                彙總_dgv_12.Rows(i).Cells("金額").Value = 彙總_dgv_12.Rows(i).Cells("子項金額").Value
            ElseIf 彙總_dgv_12.Rows(i).Cells("細項金額").Value.ToString <> "0" Then '0=空的
                彙總_dgv_12.Rows(i).Cells("金額").Value = 彙總_dgv_12.Rows(i).Cells("細項金額").Value
            Else
                彙總_dgv_12.Rows(i).Cells("金額").Value = 0
            End If
            彙總_dgv_12.Rows(i).Cells("彙總").Value = 彙總_dgv_12.Rows(i).Cells("金額").Value
            ' A checked 抵銷 flips the sign of 彙總 only; 金額 and the category totals below keep the
            ' unsigned amounts.
            If 彙總_dgv_12.Rows(i).Cells("抵銷").Value = True Then
                彙總_dgv_12.Rows(i).Cells("彙總").Value = 彙總_dgv_12.Rows(i).Cells("彙總").Value * -1
            End If

            ' ComboBox2 feeds 合計_tb_89 here, and ComboBox3 to ComboBox8 feed 合計_tb_90 to 合計_tb_95
            ' in order. An empty combo box leaves its box at "0".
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

        ' CheckBox1 to CheckBox7 select 合計_tb_89 to 合計_tb_95 for the grand total in 合計_tb_96. An
        ' unchecked box contributes 0 even when its category total is not 0.
        Dim tem_sum10(6) As Double
        If CheckBox7.Checked = False Then
            tem_sum10(6) = 0
        Else
            tem_sum10(6) = Val(合計_tb_95.Text)
        End If
        If CheckBox1.Checked = False Then
            tem_sum10(0) = 0
        Else
            tem_sum10(0) = Val(合計_tb_89.Text)
        End If
        If CheckBox2.Checked = False Then
            tem_sum10(1) = 0
        Else
            tem_sum10(1) = Val(合計_tb_90.Text)
        End If
        If CheckBox3.Checked = False Then
            tem_sum10(2) = 0
        Else
            tem_sum10(2) = Val(合計_tb_91.Text)
        End If
        If CheckBox4.Checked = False Then
            tem_sum10(3) = 0
        Else
            tem_sum10(3) = Val(合計_tb_92.Text)
        End If
        If CheckBox5.Checked = False Then
            tem_sum10(4) = 0
        Else
            tem_sum10(4) = Val(合計_tb_93.Text)
        End If
        If CheckBox6.Checked = False Then
            tem_sum10(5) = 0
        Else
            tem_sum10(5) = Val(合計_tb_94.Text)
        End If
        合計_tb_96.Text = tem_sum10(0) + tem_sum10(1) + tem_sum10(2) + tem_sum10(3) + tem_sum10(4) + tem_sum10(5) + tem_sum10(6)

    End Sub
    ''' <summary>
    ''' Same steps again with PA "12", ds12 and 彙總_dgv_13. Category totals go to 合計_tb_97 to
    ''' 合計_tb_103 and the grand total to 合計_tb_104.
    ''' </summary>
    Private Sub Set_清單12()
        彙總_dgv_13.DataSource = Nothing
        ' Clearing ds12 before the fill keeps rows from an earlier call out of the new table.
        ds12.Clear()
        彙總_dgv_13.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        彙總_dgv_13.ColumnHeadersHeight = 50
        彙總_dgv_13.AllowUserToAddRows = False
        彙總_dgv_13.RowTemplate.Height = 列高
        ' The shared PA value is assigned before the query call and adapter fill. The connection
        ' is closed before any grid row is changed.
        PA = "12"
        SQL_財務系統管理.SQL_營運成本收支_決算表月清單()
        SQL_Module.da.Fill(ds12)
        彙總_dgv_13.DataSource = ds12.Tables(0)
        SQL_Module.conn.Close()

        合計_tb_103.Text = "0"
        合計_tb_104.Text = "0"
        合計_tb_99.Text = "0"
        合計_tb_98.Text = "0"
        合計_tb_97.Text = "0"
        合計_tb_100.Text = "0"
        合計_tb_101.Text = "0"
        合計_tb_102.Text = "0"

        ' Each row is normalised, given 金額 and 彙總, and added to the category totals in one pass,
        ' so these totals are complete only after the loop ends.
        For i = 0 To 彙總_dgv_13.Rows.Count - 1
            If 彙總_dgv_13.Rows(i).Cells("主項金額").Value.ToString = "" Then
                彙總_dgv_13.Rows(i).Cells("主項金額").Value = 0
            End If
            If 彙總_dgv_13.Rows(i).Cells("子項金額").Value.ToString = "" Then
                彙總_dgv_13.Rows(i).Cells("子項金額").Value = 0
            End If
            If 彙總_dgv_13.Rows(i).Cells("細項金額").Value.ToString = "" Then
                彙總_dgv_13.Rows(i).Cells("細項金額").Value = 0
            End If

            ' A level 3 row loses both main and sub here, so its 金額 comes from 細項金額. If that is
            ' also 0, 金額 is 0.
            If 彙總_dgv_13.Rows(i).Cells("層級").Value.ToString <> "1" Then
                彙總_dgv_13.Rows(i).Cells("主項金額").Value = 0
            End If
            If 彙總_dgv_13.Rows(i).Cells("層級").Value.ToString <> "2" Then
                彙總_dgv_13.Rows(i).Cells("子項金額").Value = 0
            End If
            If 彙總_dgv_13.Rows(i).Cells("主項金額").Value.ToString <> "0" Then '0=空的
                彙總_dgv_13.Rows(i).Cells("金額").Value = 彙總_dgv_13.Rows(i).Cells("主項金額").Value
            ElseIf 彙總_dgv_13.Rows(i).Cells("子項金額").Value.ToString <> "0" Then '0=空的
                彙總_dgv_13.Rows(i).Cells("金額").Value = 彙總_dgv_13.Rows(i).Cells("子項金額").Value
            ElseIf 彙總_dgv_13.Rows(i).Cells("細項金額").Value.ToString <> "0" Then '0=空的
                彙總_dgv_13.Rows(i).Cells("金額").Value = 彙總_dgv_13.Rows(i).Cells("細項金額").Value
            Else
                彙總_dgv_13.Rows(i).Cells("金額").Value = 0
            End If
            彙總_dgv_13.Rows(i).Cells("彙總").Value = 彙總_dgv_13.Rows(i).Cells("金額").Value
            ' With 抵銷 checked, a row whose 金額 is 80 shows 彙總 -80.
            If 彙總_dgv_13.Rows(i).Cells("抵銷").Value = True Then
                彙總_dgv_13.Rows(i).Cells("彙總").Value = 彙總_dgv_13.Rows(i).Cells("彙總").Value * -1
            End If

            ' Each total starts at the "0" written before the loop and grows by 主項金額 for every
            ' level 1 row whose 第一階 equals the combo box text.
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

        ' The seven check boxes choose which of 合計_tb_97 to 合計_tb_103 count toward 合計_tb_104.
        ' CheckBox7 pairs with 合計_tb_103, the ComboBox8 total.
        Dim tem_sum10(6) As Double
        If CheckBox7.Checked = False Then
            tem_sum10(6) = 0
        Else
            tem_sum10(6) = Val(合計_tb_103.Text)
        End If
        If CheckBox1.Checked = False Then
            tem_sum10(0) = 0
        Else
            tem_sum10(0) = Val(合計_tb_97.Text)
        End If
        If CheckBox2.Checked = False Then
            tem_sum10(1) = 0
        Else
            tem_sum10(1) = Val(合計_tb_98.Text)
        End If
        If CheckBox3.Checked = False Then
            tem_sum10(2) = 0
        Else
            tem_sum10(2) = Val(合計_tb_99.Text)
        End If
        If CheckBox4.Checked = False Then
            tem_sum10(3) = 0
        Else
            tem_sum10(3) = Val(合計_tb_100.Text)
        End If
        If CheckBox5.Checked = False Then
            tem_sum10(4) = 0
        Else
            tem_sum10(4) = Val(合計_tb_101.Text)
        End If
        If CheckBox6.Checked = False Then
            tem_sum10(5) = 0
        Else
            tem_sum10(5) = Val(合計_tb_102.Text)
        End If
        合計_tb_104.Text = tem_sum10(0) + tem_sum10(1) + tem_sum10(2) + tem_sum10(3) + tem_sum10(4) + tem_sum10(5) + tem_sum10(6)


    End Sub

End Class
End Namespace

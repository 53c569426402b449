' A form lists keyword default values in a grid, copies a clicked row into the text boxes, and
' adds, edits or deletes entries. Each action writes the box values into the global PA1 to PA4
' fields, then calls an SQL_資料庫系統管理 routine and the shared CmdSet_For_dr. It also relies on the
' shared conn, da and dr objects. After each action, 式共用1 reloads the grid and clears PA.
Option Strict On
Option Explicit On

Namespace ZENLATO
Public Class 系統通用變數管理


    Private ReadOnly ds As New DataSet
    ''' <summary>
    ''' Detaches the grid and clears ds before filling from da. Without this, repeated reloads would
    ''' append rows to the earlier ones.
    ''' </summary>
    Private Sub Set_通用預設值一()

        Me.關鍵字清單_dgv.DataSource = Nothing
        ds.Clear()
        Me.關鍵字清單_dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        Me.關鍵字清單_dgv.ColumnHeadersHeight = 25 '行標頭高度
        Me.關鍵字清單_dgv.AllowUserToAddRows = False
        SQL_資料庫系統管理.SQL_通用預設值管理清單一()

        da.Fill(ds)
        Me.關鍵字清單_dgv.DataSource = ds.Tables(0)

        conn.Close()
        ' The column order matches the CellClick mapping: number, interface, description and
        ' default value.
        Me.關鍵字清單_dgv.Columns.Item(0).FillWeight = 60
        Me.關鍵字清單_dgv.Columns.Item(1).FillWeight = 100
        Me.關鍵字清單_dgv.Columns.Item(2).FillWeight = 300
        Me.關鍵字清單_dgv.Columns.Item(3).FillWeight = 100
    End Sub
    Private Sub 系統通用變數管理_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        ' The form opens as a maximized MDI child of the ZENLATO form.
        Me.MdiParent = My.Forms.ZENLATO
        Me.WindowState = FormWindowState.Maximized
        Me.AutoScroll = True
        Set_通用預設值一()

    End Sub

    Private Sub 介面關閉_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        全域變數.MyModule1.虛擬桌面開啟()

    End Sub

    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles 關鍵字清單_dgv.CellClick
        ' A header click gives row index -1, so there is no data row to copy.
        If e.RowIndex = -1 Then
            Exit Sub
        Else
            Me.關鍵字編號_tb.Text = Me.關鍵字清單_dgv.Item(0, e.RowIndex).Value.ToString
            Me.運用介面_tb.Text = Me.關鍵字清單_dgv.Item(1, e.RowIndex).Value.ToString
            Me.關鍵字說明_tb.Text = Me.關鍵字清單_dgv.Item(2, e.RowIndex).Value.ToString
            Me.關鍵字預設值.Text = Me.關鍵字清單_dgv.Item(3, e.RowIndex).Value.ToString


        End If
    End Sub

    Private Sub SET_新增按鈕程式共用2()

        CmdSet_For_dr()
        Dim msg1 As MsgBoxResult
        msg1 = vbOK
        msg1 = MsgBox("新增完成")
        conn.Close()
        dr.Close()

    End Sub
    Private Sub SET_修改按鈕程式共用1()

        CmdSet_For_dr()

        Dim msg3 As MsgBoxResult
        msg3 = vbOK
        msg3 = MsgBox("修改完成")
        conn.Close()

    End Sub
    Private Sub SET_刪除按鈕程式共用1()
        Dim msg4 As MsgBoxResult
        msg4 = vbOK
        msg4 = MsgBox("確定要刪除該筆資料?", MsgBoxStyle.OkCancel)
        ' A value of 1 is MsgBoxResult.Ok. On Cancel, the connection is still closed and the grid
        ' is still reloaded.
        If msg4 = 1 Then
            ConnOpen()
            CmdSet_For_dr()
            msg4 = MsgBox("刪除完成")
        End If
        conn.Close()
        式共用1()

    End Sub

    ''' <summary>
    ''' This runs after every add or edit, including ones rejected by validation.
    ''' </summary>
    Private Sub 式共用1()
        Call Set_通用預設值一()
        全域變數.PA = ""
    End Sub
    ''' <summary>
    ''' Closes the reader left by the serial query before reopening the connection for the insert.
    ''' </summary>
    Private Sub 式共用2()
        dr.Close()
        ConnOpen()

    End Sub

    Private Sub 式共用3()

        ConnOpen()

    End Sub
    Dim EDR As Integer = 0
    Dim ESTR As String
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles 關鍵字_新增_bt.Click

        If Me.運用介面_tb.Text = "" Or Me.關鍵字說明_tb.Text = "" Or Me.關鍵字預設值.Text = "" Then

            MsgBox("資料缺失，不可有空白")

        Else
            '取得目前最大流水號
            SQL_資料庫系統管理.SQL_系統通用變數管理流水號查詢()
            ' With no existing row, numbering starts from zero, so the first key becomes DV001.
            If dr.Read Then
                ' All characters after the two-letter prefix of the highest serial are parsed, so
                ' "DV042" gives 42 and "DV1000" gives 1000.
                EDR = CInt(Double.Parse(Strings.Mid(dr.Item("流水號").ToString, 3)))
            Else
                EDR = 0
            End If
            conn.Close()

            EDR += 1

            ' Pads the number to three digits, so 7 gives DV007, 42 gives DV042 and 1000 gives
            ' DV1000.
            If EDR < 10 Then
                ESTR = "DV00" & EDR
            ElseIf EDR > 9 And EDR < 100 Then
                ESTR = "DV0" & EDR
            ElseIf EDR > 99 Then
                ESTR = "DV" & EDR
            End If


            全域變數.PA1 = ESTR
            全域變數.PA2 = Me.運用介面_tb.Text
            全域變數.PA3 = Me.關鍵字說明_tb.Text
            全域變數.PA4 = Me.關鍵字預設值.Text
            式共用2()
            ' PA1 to PA4 must be set before this call.
            SQL_資料庫系統管理.SQL_系統通用變數管理新增()
            Call SET_新增按鈕程式共用2()

        End If
        式共用1()


    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles 關鍵字_修改_bt.Click
        If Me.關鍵字編號_tb.Text = "" Or Me.關鍵字說明_tb.Text = "" Or Me.運用介面_tb.Text = "" Or Me.關鍵字預設值.Text = "" Then
            MsgBox("資料有缺或有誤，請重新檢查")
        Else

            全域變數.PA1 = Me.關鍵字編號_tb.Text
            全域變數.PA2 = Me.運用介面_tb.Text
            全域變數.PA3 = Me.關鍵字說明_tb.Text
            全域變數.PA4 = Me.關鍵字預設值.Text
            式共用3()
            SQL_資料庫系統管理.SQL_系統通用變數管理修改()
            Call SET_修改按鈕程式共用1()

        End If
        式共用1()

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles 關鍵字_刪除_bt.Click

        全域變數.PA1 = Me.關鍵字編號_tb.Text

        ' The confirmation prompt appears only inside SET_刪除按鈕程式共用1, after this routine has run.
        SQL_資料庫系統管理.SQL_系統通用變數管理刪除()
        Call SET_刪除按鈕程式共用1()
    End Sub
End Class
End Namespace

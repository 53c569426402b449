' Shares one connection, command, adapter and reader across the program through module fields.
' ConString is built first, ConnOpen reopens conn with it, then a query placed in SQL1 is either
' bound to da or run into dr.
Imports System.Data.SqlClient

Namespace DaltaVia
Module SQL_Module

    Public ConString As String, SQL1 As String, SQL2 As String, conn As New SqlConnection, cmd As New SqlCommand, da As New SqlDataAdapter, dr As SqlDataReader, DTP As String, DTP1 As String, DTP2 As String, DTP3 As String
    ''' <summary>
    ''' The literal spans lines, so its line breaks and padding spaces are part of the column list.
    ''' </summary>
    Public 登入權限 As String = "姓名, 帳號, 密碼, CC00, CC01, CC02, CC03, CC04, CC05, CC06, CC07, CC08, CC09, CC10, CC11, CC12, CC13, CC14, CC15, CC16, CC17, CC18, CC19, CC20, CC21, CC22, CC23, 
                                 CC24, CC25, CC26, CC27, CC28, CC29, CC30, CC31, CC32, CC33, CC34, CC35, CC36, CC37, CC38, CC39, CC40, CC41, CC42, CC43, CC44, CC45, CC46, CC47, CC48, CC49, CC50, 
                                 CC51, CC52, CC53, CC54, CC55, CC56, CC57, CC58, CC59, CC60 "
    Public 權限數量 As Integer = 60

    Friend Sub SQL_連線字串_測試()
        ' Connection Timeout is left at its default, so Open gives up and raises an error.
        ConString = "Data Source=" & 登入人IP & ";Initial Catalog=LANROVIA-ERP-SYS;Persist Security Info=True;User ID=<db-user>;Password=<test-db-password>;Max pool size = 200"
        '240506因Sql SeverManagement Studio連線數量不足，新增MPS參數
    End Sub

    ''' <summary>
    ''' Same string as the routine above except the password; both read 登入人IP as the server, so it
    ''' must be set first.
    ''' </summary>
    Friend Sub SQL_連線字串_正式()
        ConString = "Data Source=" & 登入人IP & ";Initial Catalog=LANROVIA-ERP-SYS;Persist Security Info=True;User ID=<db-user>;Password=<db-password>;Max pool size = 200"
        '240506因Sql SeverManagement Studio連線數量不足，新增MPS參數
    End Sub

    Friend Sub ConnOpen()                   '連線SQL
        ' Closing first makes the reopen pick up the current ConString; any reader still open on
        ' conn ends with it.
        conn.Close()
        If conn.State = ConnectionState.Closed Then
            conn.ConnectionString = ConString
            conn.Open()
        End If
    End Sub

    ''' <summary>
    ''' Only wires SQL1 to da; a later Fill runs it.
    ''' </summary>
    Friend Sub CmdSet_For_DGV()
        cmd.Connection = conn                       '設定命令物件的連接物件
        cmd.CommandText = SQL1                        '設定命令物件的命令文字串
        da.SelectCommand = cmd
    End Sub

    Friend Sub CmdSet_For_dr()
        cmd.CommandText = SQL1                        '設定命令物件的命令文字串
        cmd.Connection = conn                       '設定命令物件的連接物件
        ' Needs conn open, so ConnOpen must come first.
        dr = cmd.ExecuteReader
    End Sub
    Friend Sub CmdSet_For_dr_pic()
        cmd.CommandText = SQL1
        cmd.Connection = conn
        ' @binary_file carries the picture file that 車輛保養紀錄表 names, from the FTP picture folder.
        cmd.Parameters.Clear()
        ' Size -1 means varbinary(max); a missing file throws before the query runs.
        cmd.Parameters.Add("@binary_file", SqlDbType.VarBinary, -1).Value = IO.File.ReadAllBytes(FTP物理位置 & AA(1) & "\" & 車輛保養紀錄表.檔案名稱_tb.Text)
        dr = cmd.ExecuteReader
        ' Later queries on the shared cmd would otherwise still carry this parameter.
        cmd.Parameters.Clear()
    End Sub
End Module
End Namespace

Namespace ZENLATO
Module SQL_總務系統管理


    Private Function 字串值(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function

    ''車輛保養
    Friend Sub SQL_車輛保養紀錄表()
        ConnOpen()

        ' With LIKE, a % or _ typed into the plate box acts as a wildcard.
        SQL1 = "SELECT 流水號, 車牌號碼, 保養日期, 預保日期, 里程數 FROM 車輛保養紀錄表 WHERE 車牌號碼 LIKE N'" & 字串值(車輛保養紀錄表.車牌號碼_cb.Text) & "' ORDER BY 保養日期 DESC"

        CmdSet_For_DGV()
    End Sub

    Friend Sub SQL_車牌號碼清單()
        ConnOpen()

        SQL1 = "SELECT 車牌號碼 FROM 車輛保養紀錄表 GROUP BY 車牌號碼 ORDER BY 車牌號碼"

        CmdSet_For_dr()
    End Sub

    Friend Sub SQL_車輛保養紀錄表流水號最後一筆()
        ConnOpen()

        ' Returns only the highest 流水號, or no row when the table is empty.
        SQL1 = "SELECT TOP (1) 流水號 FROM 車輛保養紀錄表 ORDER BY 流水號 DESC"

        CmdSet_For_dr()
    End Sub

    Friend Sub SQL_車輛保養紀錄表新增_無圖片()
        ConnOpen()

        ' The serial comes from 流水號_tb, not from the database.
        SQL1 = "INSERT INTO 車輛保養紀錄表 (流水號, 車牌號碼, 保養日期, 預保日期, 里程數) SELECT '" & 字串值(車輛保養紀錄表.流水號_tb.Text) & "', '" & 字串值(車輛保養紀錄表.車牌號碼_cb.Text) & "', '" & DTP1 & "', '" & DTP2 & "', '" & 車輛保養紀錄表.里程數_nud.Value & "'"

        CmdSet_For_dr()
    End Sub

    Friend Sub SQL_車輛保養紀錄表修改_無圖片()
        ConnOpen()

        SQL1 = "UPDATE 車輛保養紀錄表 SET 保養日期 = N'" & DTP1 & "', 預保日期 = N'" & DTP2 & "', 里程數 = N'" & 車輛保養紀錄表.里程數_nud.Value & "' 
                WHERE (流水號 = N'" & 字串值(車輛保養紀錄表.流水號_tb.Text) & "')"

        CmdSet_For_dr()
    End Sub

    Friend Sub SQL_車輛保養紀錄表圖片讀取()
        ConnOpen()

        ' Records saved without a picture yield no row.
        SQL1 = "SELECT 圖片 FROM 車輛保養紀錄表 WHERE 流水號 LIKE ('" & 字串值(車輛保養紀錄表.流水號_tb.Text) & "') AND (圖片 IS NOT NULL)"

        CmdSet_For_dr()
    End Sub

    Friend Sub SQL_車輛保養紀錄表新增_有圖片()
        ConnOpen()

        SQL1 = "INSERT INTO 車輛保養紀錄表 (流水號, 車牌號碼, 保養日期, 預保日期, 里程數, 圖片) 
                SELECT '" & 字串值(車輛保養紀錄表.流水號_tb.Text) & "', '" & 字串值(車輛保養紀錄表.車牌號碼_cb.Text) & "', '" & DTP1 & "', '" & DTP2 & "', '" & 車輛保養紀錄表.里程數_nud.Value & "', @binary_file"

        CmdSet_For_dr_pic()
    End Sub

    Friend Sub SQL_車輛保養紀錄表修改_有圖片()
        ConnOpen()

        ' Unlike the no-picture update, this matches 流水號 with LIKE and also replaces 圖片.
        SQL1 = "UPDATE 車輛保養紀錄表 SET 保養日期 = N'" & DTP1 & "', 預保日期 = N'" & DTP2 & "', 里程數 = N'" & 車輛保養紀錄表.里程數_nud.Value & "', 圖片 = @binary_file 
                WHERE (流水號 LIKE N'" & 字串值(車輛保養紀錄表.流水號_tb.Text) & "')"

        CmdSet_For_dr_pic()
    End Sub


End Module
End Namespace

' Holds application-wide state as public module fields, plus two shared helpers in MyModule1. 進度條
' advances ToolStripProgressBar1 by a step derived from 資料數 and adds it to 最終數, which nothing here
' resets, so callers set 資料數 first and zero 最終數 between runs.
Namespace ZENLATO
Module 全域變數


    ''' <summary>
    ''' VB array bounds are upper indices, so AA, BB and CC each hold 100 elements, 0 through 99.
    ''' </summary>
    Public AA(99) As String
    Public BB(99) As Boolean
    Public CC(99) As Boolean
    Public gUserName As String
    Public g_conn_type As String = ""
    Public 登入人部門 As String
    Public 登入人課別 As String
    Public 登入人組別 As String
    Public 登入人IP As String
    Public 版本號 As String
    Public 版本 As String = "2024120201"
    Public Target As String
    Public Target1 As String
    Public Target2 As String
    Public FTP帳號 As String
    Public FTP密碼 As String
    Public FTP物理位置 As String
    Public 登入判斷 As Boolean
    Public 內外網 As Boolean
    Public FTP關閉 As Boolean

    Public 列印用SQL As String
    Public 列印用SQL2 As String
    Public 公司編號 As String
    Public 公司電話 As String
    Public 公司統編 As String
    Public 公司地址 As String
    Public 關鍵字編號 As String
    Public PPAA As String
    Public PA As String
    Public PA1 As String
    Public PA2 As String
    Public PA3 As String
    Public PA4 As String
    Public PA5 As String
    Public PA6 As String
    Public PA7 As String
    Public PA8 As String
    Public PA9 As String
    Public PA10 As String
    Public PA11 As String
    Public PA12 As String
    Public PA13 As String
    Public PA14 As String
    Public PA15 As String
    Public PA16 As String
    Public PA17 As String
    Public PA18 As String
    Public PA19 As String
    Public PA49 As String
    Public 布林1 As Boolean
    Public 布林2 As Boolean
    Public 布林3 As Boolean
    Public 布林4 As Boolean
    Public NU1 As Double
    Public NU2 As Double
    Public NU3 As Double
    Public NU4 As Double
    Public NU5 As Double
    Public PPBB(3000) As String
    Public KKKJJ As String
    Public KKKJJ2 As String
    Public KKKJJ3 As String
    Public 收付應沖金額 As Double
    Public 財務單申請狀態 As String
    Public 收付對應財務單號 As String
    Public 收付對應客戶供應商編號 As String
    Public 資料數 As Integer = 0
    Public 最終數 As Integer = 0
    Public 平均數 As Integer
    Public NN1 As Integer


    Public Class MyModule1


        ''' <summary>
        ''' The step is 10000 / 資料數 rounded to Integer; 資料數 = 0 yields Infinity, whose Integer
        ''' conversion throws OverflowException.
        ''' </summary>
        Friend Shared Sub 進度條()
            平均數 = 10000 / 資料數
            最終數 += 平均數
            ' Caps 最終數 at 10000 because rounding up can overshoot, e.g. 資料數 = 6 gives steps of
            ' 1667 and 10002 after six calls.
            If 最終數 > 10000 Then
                最終數 = 10000
            End If
            ZENLATO.ToolStripProgressBar1.Value = 最終數
        End Sub

        Friend Shared Sub 虛擬桌面開啟()
            ZENLATO.流程空間_p.Visible = True
        End Sub
    End Class
End Module
End Namespace

Imports System.ComponentModel
Imports System.Data.SqlClient
Namespace ZENLATO
''' <summary>
''' This module keeps its own worker, bConnect and ServerIP, so ConnectTest2 shares no state with
''' ConnectTest1.
''' </summary>
Module SQL_連線狀態模組2

    Private BgWorker2 As New BackgroundWorker              '非同步變數區域宣告將 BackgroundWorker 命名為BgWorker2
    Private bConnect As Boolean                            '宣告一個布林型變數，用來儲存連接結果屬性
    Private ServerIP As String                             '資料庫主機名稱  

    ''' <summary>
    ''' SQLServer 連線測試
    ''' </summary>
    ''' <param name="varServerIP">伺服器IP字串</param>
    ''' <param name="varTimeout">等待時間</param>
    ''' <returns></returns>
    Public Function ConnectTest2(ByVal varServerIP As String, Optional varTimeout As Decimal = 1) As Boolean 'SQL_連線狀態2
        If BgWorker2.IsBusy Then BgWorker2 = New BackgroundWorker    '前一次作業仍在執行時改用新的背景作業
        AddHandler BgWorker2.DoWork, AddressOf BgWorker2_DoWork
        If BgWorker2.CancellationPending Then BgWorker2.CancelAsync()               '保險起見，先確認前一次是否被Cancel()
        Try
            If Not varServerIP = "" Then        '若傳入資料不是空字串才繼續執行
                ' Must be set before RunWorkerAsync, because the worker builds the connection
                ' string from it.
                ServerIP = varServerIP          'Module層級的全域變數
                ' Non-positive timeouts become 1.5 s, not this function's 1 s default.
                If varTimeout <= 0 Then         '若逾時參數小於等於 0 就將逾時時間設定為 1.5 秒
                    varTimeout = 1.5
                End If

                Dim i As Integer
                ' The 1 s default gives 10 polls of 100 ms; anything below 0.1 s gives none and
                ' returns False at once.
                Dim varTmp As Integer = CInt(Int(varTimeout * 10))     '轉換使用者輸入逾時秒數為0.1秒單位
                '將主機連接屬性設為 False
                bConnect = False                                       '將連接屬性預設為 False
                ' 設定為非同步
                BgWorker2.WorkerSupportsCancellation = True
                BgWorker2.RunWorkerAsync()  '開始執行背景作業

                '確認連線狀態
                For i = 1 To varTmp
                    '128位元Pentium CPU時間約5 ns = 0.000000005 秒 
                    '[註]1 秒 = 1000 豪秒(ms) = 1000000 微秒(us) = 1000000000 奈秒(ns)
                    System.Threading.Thread.Sleep(100)  '要求暫停 System.Threading.Thread 的執行時間為 0.1 秒
                    If bConnect = True Then
                        Return True                    '確認主機連線，用非同步處理測試結果判斷
                    End If
                Next

                '逾時
                ConnectTest2 = False
                BgWorker2.CancelAsync()
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Function

    Private Sub BgWorker2_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        ConnectMSSQLServer()
    End Sub


    Private Function ConnectMSSQLServer() As Boolean
        'Declare a SqlConnection
        Dim conMSSQL As New SqlConnection
        conMSSQL.ConnectionString = ("Data Source=" & ServerIP &
            ";Initial Catalog=ALSARO-ORANGE-ERP-SYS;Persist Security Info=True;User ID=<db_user>;Password=<db_password>;Max pool size = 200;Connection Timeout=0")
        Try

            conMSSQL.Open()         '建立資料庫連線
            '資料庫連線成功
            bConnect = True
            '資料庫連線關閉
            conMSSQL.Close()

        Catch ex As Exception
        Finally
            ' bConnect is set only after Open succeeds, so ConnectTest2 returns True only for a
            ' working connection.
        End Try


    End Function
End Module
End Namespace

Imports System.ComponentModel
Imports System.Data.SqlClient
Namespace ZENLATO
Module SQL_連線狀態模組1

    Private BgWorker1 As New BackgroundWorker              '非同步變數區域宣告將 BackgroundWorker 命名為BgWorker1
    Private bConnect As Boolean                            '宣告一個布林型變數，用來儲存連接結果屬性
    Private ServerIP As String                             '資料庫主機名稱  

    ''' <summary>
    ''' SQLServer 連線測試
    ''' </summary>
    ''' <param name="varServerIP">伺服器IP字串</param>
    ''' <param name="varTimeout">等待時間</param>
    ''' <returns></returns>
    Public Function ConnectTest1(ByVal varServerIP As String, Optional varTimeout As Decimal = 1.5) As Boolean 'SQL_連線狀態1
        If BgWorker1.IsBusy Then BgWorker1 = New BackgroundWorker   '前一次背景作業仍在執行時改用新的 BackgroundWorker
        AddHandler BgWorker1.DoWork, AddressOf BgWorker1_DoWork
        If BgWorker1.CancellationPending Then BgWorker1.CancelAsync()               '保險起見，先確認前一次是否被Cancel()
        Try
            ' An empty server name skips the test, so the function returns False, its default
            ' value.
            If Not varServerIP = "" Then        '若傳入資料不是空字串才繼續執行
                ServerIP = varServerIP          'Module層級的全域變數
                If varTimeout <= 0 Then         '若逾時參數小於等於 0 就將逾時時間設定為 1.5 秒
                    varTimeout = 1.5
                End If

                Dim i As Integer
                ' The timeout becomes a count of 0.1 s polls: 1.5 gives 15 polls, and anything
                ' below 0.1 gives none and returns False at once.
                Dim varTmp As Integer = CInt(Int(varTimeout * 10))     '轉換使用者輸入逾時秒數為0.1秒單位
                '將主機連接屬性設為 False
                bConnect = False                                       '將連接屬性預設為 False
                ' 設定為非同步
                BgWorker1.WorkerSupportsCancellation = True
                BgWorker1.RunWorkerAsync()  '開始執行背景作業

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
                ConnectTest1 = False
                BgWorker1.CancelAsync()
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Function

    Private Sub BgWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        ConnectMSSQLServer()
    End Sub


    Private Function ConnectMSSQLServer() As Boolean
        'Declare a SqlConnection
        Dim conMSSQL As New SqlConnection
        ' Connection Timeout=0 lets Open wait without limit, so only the polling loop bounds how
        ' long the caller waits.
        conMSSQL.ConnectionString = ("Data Source=" & ServerIP &
            ";Initial Catalog=ALSARO-ORANGE-ERP-SYS;Persist Security Info=True;User ID=<db_user>;Password=<db_password>;Max pool size = 200;Connection Timeout=0")
        Try

            conMSSQL.Open()         '建立資料庫連線
            '資料庫連線成功
            '資料庫連線關閉
            conMSSQL.Close()
            ' This is set only after Open succeeds, so True from ConnectTest1 means the server
            ' accepted the login within the timeout.
            bConnect = True

        Catch ex As Exception
        Finally
        End Try


    End Function
End Module
End Namespace

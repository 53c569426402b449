' Test helpers: the SQL Server stand-in for the run, one UI thread for the program's windows, and the
' answers to the program's message boxes.
Imports System.Data.SqlClient
Imports System.Diagnostics
Imports System.IO
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
<Assembly: TestCollectionOrderer("FixedOrder", "Tests")>

Public Module Repo
    Public ReadOnly Root As String = FindRoot()

    Private Function FindRoot() As String
        Dim d = New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        While Not File.Exists(Path.Combine(d.FullName, "src", "App.vbproj"))
            d = d.Parent
        End While
        Return d.FullName
    End Function
End Module

''' <summary>
''' The SQL Server stand-in over a fresh database made from src/db, for the whole run, on port 1433 or
''' $ERP_TEST_PORT; the program's server settings are pointed at it.
''' </summary>
Public Module Server
    Public ReadOnly Port As String = If(Environment.GetEnvironmentVariable("ERP_TEST_PORT"), "1433")
    Public ReadOnly ConnectionString As String = "Data Source=127.0.0.1," & Port & ";Initial Catalog=LANROVIA-ERP-SYS;User ID=test;Password=test;Connection Timeout=10"
    Private proc As Process

    Public Sub Start()
        If proc IsNot Nothing Then Return
        Dim dll = Path.Combine(Root, "stubs", "SqlServer", "bin", "Debug", "net10.0", "SqlServer.dll")
        Dim db = Path.Combine(Path.GetTempPath(), "erp-tests-" & Port & ".db")
        Dim psi As New ProcessStartInfo("dotnet", String.Format("""{0}"" --port {4} --db ""{1}"" --schema ""{2}"" --seed ""{3}"" --fresh",
            dll, db, Path.Combine(Root, "src", "db", "schema.sql"), Path.Combine(Root, "src", "db", "seed.sql"), Port)) With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
        proc = Process.Start(psi)
        If Not proc.StandardOutput.ReadLine().StartsWith("listening") Then Throw New Exception("SQL Server stand-in did not start")
        AddHandler AppDomain.CurrentDomain.DomainUnload, Sub() proc.Kill()
        My.MySettings.Default("正式伺服器IP") = "127.0.0.1," & Port
        My.MySettings.Default("設計伺服器IP") = "127.0.0.1," & Port
    End Sub

    ''' <summary>Runs SQL for a test's rows; values go in as @p0, @p1, …</summary>
    Public Function Exec(sql As String, ParamArray values() As Object) As Integer
        Using c As New SqlConnection(ConnectionString), cmd As New SqlCommand(sql, c)
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            c.Open()
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    ''' <summary>A user of the program holding the rights CC{n} whose numbers n are given, none else.</summary>
    Public Sub AddUser(name As String, account As String, password As String, ParamArray rights() As Integer)
        Dim n = Enumerable.Range(0, 權限數量 + 1)
        Exec("INSERT INTO 使用者權限管理表 (姓名, 帳號, 密碼, " & String.Join(", ", n.Select(Function(i) "CC" & i.ToString("00"))) &
             ") VALUES (@p0, @p1, @p2, " & String.Join(", ", n.Select(Function(i) "@p" & (i + 3))) & ")",
             New Object() {name, account, password}.Concat(n.Select(Function(i) CObj(rights.Contains(i)))).ToArray())
    End Sub

    Public Function Scalar(sql As String, ParamArray values() As Object) As Object
        Using c As New SqlConnection(ConnectionString), cmd As New SqlCommand(sql, c)
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            c.Open()
            Return cmd.ExecuteScalar()
        End Using
    End Function
End Module

''' <summary>
''' The program's windows live on one thread with a message loop. Message boxes that the program shows
''' are answered from Answers (OK when empty) and their texts kept in Messages.
''' </summary>
Public Module UI
    Public ReadOnly Messages As New List(Of String)
    Public ReadOnly Answers As New Queue(Of DialogResult)
    ''' <summary>Exceptions that the program's event handlers threw into the message loop.</summary>
    Public ReadOnly Errors As New List(Of Exception)
    Private host As Control

    Private Sub Start()
        If host IsNot Nothing Then Return
        Server.Start()
        Dim ready As New ManualResetEvent(False)
        Dim t As New Thread(
            Sub()
                AddHandler Application.ThreadException, Sub(s, e) Errors.Add(e.Exception)
                host = New Control()
                host.CreateControl()
                Dim timer As New System.Windows.Forms.Timer() With {.Interval = 50}
                AddHandler timer.Tick, AddressOf AnswerMessageBoxes
                timer.Start()
                ready.Set()
                Application.Run()
            End Sub) With {.IsBackground = True}
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        ready.WaitOne()
        ' Windows left open are disposed on their thread: Mono's finalizers fail on them once the display is gone.
        AddHandler AppDomain.CurrentDomain.DomainUnload,
            Sub() host.Invoke(Sub()
                                  Dim forms = My.MyProject.Forms ' the program's default instances, hidden ones too
                                  Dim kept = forms.GetType().GetFields(Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Select(Function(x) TryCast(x.GetValue(forms), Form))
                                  For Each f In Application.OpenForms.Cast(Of Form)().Concat(kept).Where(Function(x) x IsNot Nothing).Distinct().ToList()
                                      f.Dispose()
                                  Next
                              End Sub)
    End Sub

    Public Sub Run(a As Action)
        Start()
        Dim err As Exception = Nothing
        host.Invoke(Sub()
                        Try
                            a()
                        Catch ex As Exception
                            err = ex
                        End Try
                    End Sub)
        If err IsNot Nothing Then Throw New Exception(err.Message, err)
    End Sub

    Public Function Run(Of T)(f As Func(Of T)) As T
        Dim r As T
        Run(Sub() r = f())
        Return r
    End Function

    ''' <summary>Lets the program's timers and Shown events run for a while.</summary>
    Public Sub Pump(Optional ms As Integer = 500)
        Run(Sub()
                Dim sw = Stopwatch.StartNew()
                While sw.ElapsedMilliseconds < ms
                    Application.DoEvents()
                    Thread.Sleep(10)
                End While
            End Sub)
    End Sub

    ''' <summary>The user's pointer passes over a control and comes back to rest on it (the screens set a tip in
    ''' MouseEnter, which the ToolTip follows from the next entering on): whether the tip pops up over it.</summary>
    Public Function TipShows(tip As ToolTip, c As Control) As Boolean
        Dim shown = False
        Dim popped As PopupEventHandler = Sub(s, e) shown = shown OrElse e.AssociatedControl Is c
        Run(Sub()
                AddHandler tip.Popup, popped
                For Each m In {"OnMouseEnter", "OnMouseLeave", "OnMouseEnter"}
                    GetType(Control).GetMethod(m, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
                Next
            End Sub)
        Pump(tip.InitialDelay + 300)
        Run(Sub() RemoveHandler tip.Popup, popped)
        Return shown
    End Function

    Public Function LastMessage() As String
        SyncLock Messages
            Return If(Messages.Count = 0, "", Messages(Messages.Count - 1))
        End SyncLock
    End Function

    Private Sub AnswerMessageBoxes(sender As Object, e As EventArgs)
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            If f.GetType().Name = "MessageBoxForm" AndAlso f.Visible Then
                Dim text = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                SyncLock Messages
                    Messages.Add(If(text Is Nothing, f.Text, CStr(text.GetValue(f))))
                End SyncLock
                f.DialogResult = If(Answers.Count > 0, Answers.Dequeue(), DialogResult.OK)
            End If
        Next
    End Sub
End Module

''' <summary>
''' Runs the test classes in one fixed order, so that every run meets the shared database in the same state
''' (RepairOrderTests still depends on running before rows some other classes leave).
''' </summary>
Public Class FixedOrder
    Implements ITestCollectionOrderer

    Public Function OrderTestCollections(collections As IEnumerable(Of Abstractions.ITestCollection)) As IEnumerable(Of Abstractions.ITestCollection) Implements ITestCollectionOrderer.OrderTestCollections
        Dim order = {"RepairOrderTests", "PurchaseOrderTests", "ReturnsTests", "SettingsTests", "MaterialTests", "MiscScreensTests", "ChequeTests", "LoginTests"}
        Return collections.OrderBy(Function(c) Array.FindIndex(order, Function(n) c.DisplayName.EndsWith(" " & n)))
    End Function
End Class

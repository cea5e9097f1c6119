Imports System.Reflection
Imports System.Threading
Imports MySql.Data.MySqlClient

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs each test on one UI thread with a message loop (as the program runs), answers the message
''' boxes that the jobs show, drives the grids' clicks and builds the test schema.
''' </summary>
Public Module UiSupport
    Public Const Db As String = "syrinia_test"
    ''' <summary>The texts of the message boxes shown so far, newest last.</summary>
    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly _host As Control = StartUiThread()

    Private Function StartUiThread() As Control
        Dim ready As New ManualResetEventSlim()
        Dim host As Control = Nothing
        Dim th As New Thread(
            Sub()
                SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
                host = New Control()
                Dim unused = host.Handle
                Dim closer As New Windows.Forms.Timer With {.Interval = 100}
                AddHandler closer.Tick, AddressOf AnswerMessageBoxes
                closer.Start()
                ready.Set()
                Do ' frmBokgu's 종료 ends the loop with Application.Exit; the next test needs it again.
                    Application.Run()
                Loop
            End Sub)
        th.SetApartmentState(ApartmentState.STA)
        th.IsBackground = True
        th.Start()
        ready.Wait()
        Return host
    End Function

    Private Sub AnswerMessageBoxes(sender As Object, e As EventArgs)
        For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name.Contains("MessageBox")).ToList()
            Messages.Add(String.Join(" ", box.GetType().GetFields(BindingFlags.Instance Or BindingFlags.NonPublic) _
                .Where(Function(fi) fi.FieldType Is GetType(String)).Select(Function(fi) fi.GetValue(box))))
            box.Close()
        Next
    End Sub

    ''' <summary>Runs body on the UI thread and waits for it, two minutes at most.</summary>
    Public Sub RunUi(body As Func(Of Task))
        Dim done As New TaskCompletionSource(Of Object)
        _host.BeginInvoke(New Action(
            Async Sub()
                Try
                    Await body()
                    done.SetResult(Nothing)
                Catch ex As Exception
                    done.SetException(ex)
                End Try
            End Sub))
        If Task.WhenAny(done.Task, Task.Delay(TimeSpan.FromMinutes(2))).Result IsNot done.Task Then Throw New TimeoutException()
        done.Task.GetAwaiter().GetResult()
    End Sub

    ''' <summary>Lets the message loop run until cond holds.</summary>
    Public Async Function Until(cond As Func(Of Boolean), Optional seconds As Integer = 60) As Task
        Dim limit As Date = Now.AddSeconds(seconds)
        Do Until cond()
            If Now > limit Then Throw New TimeoutException("the form never reached the expected state")
            Await Task.Delay(50)
        Loop
    End Function

    ''' <summary>A user's click on a grid cell, or on a column header when row is -1.</summary>
    Public Sub ClickCell(sp As FpSpread, row As Integer, column As Integer, Optional button As MouseButtons = MouseButtons.Left)
        Dim grid As DataGridView = sp.Controls.OfType(Of DataGridView)().Single()
        Dim e As New DataGridViewCellMouseEventArgs(column, row, 1, 1, New MouseEventArgs(button, 1, 1, 1, 0))
        Raise(grid, If(row < 0, "OnColumnHeaderMouseClick", "OnCellMouseClick"), e)
    End Sub

    ''' <summary>Calls a control's protected On... method, as a user's mouse or key does.</summary>
    Public Sub Raise(target As Control, method As String, e As EventArgs)
        target.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {e.GetType()}, Nothing).Invoke(target, {e})
    End Sub

    Public Function Column(sv As SheetView, label As String) As String()
        Return Enumerable.Range(0, sv.RowCount).Select(Function(r) CStr(CellX(sv, r, label).Value)).ToArray()
    End Function

    ''' <summary>Runs SQL as the program's login on a connection of the test's own.</summary>
    Public Function Connect() As MySqlConnection
        Dim con As New MySqlConnection("Server=localhost;User ID=syrinia;Password=syrinia;SslMode=Disabled")
        con.Open()
        Return con
    End Function

    Public Function Sql(text As String, ParamArray values As Object()) As Object
        Using con = Connect()
            Dim cmd As New MySqlCommand(text, con)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue($"@p{i}", values(i))
            Next
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ''' <summary>The statements like pattern that reached the server since the test began, oldest first.</summary>
    Public Function Sent(pattern As String) As String()
        Dim list As New List(Of String)
        Using con = Connect()
            Dim cmd As New MySqlCommand("SELECT CONVERT(argument USING utf8mb4) FROM mysql.general_log WHERE command_type = 'Query' AND argument LIKE @p0 ORDER BY event_time", con)
            cmd.Parameters.AddWithValue("@p0", pattern)
            Using dr = cmd.ExecuteReader()
                While dr.Read()
                    list.Add(dr.GetString(0))
                End While
            End Using
        End Using
        Return list.ToArray()
    End Function

    Public Function Engine(table As String) As String
        Return CStr(Sql("SELECT ENGINE FROM information_schema.TABLES WHERE TABLE_SCHEMA = @p0 AND TABLE_NAME = @p1", Db, table))
    End Function
End Module

Public MustInherit Class SchemaTest
    Implements IDisposable

    ''' <summary>A fresh schema with three MyISAM tables and a view; connects as Program.Main does.</summary>
    Protected Sub New()
        Sql($"DROP DATABASE IF EXISTS {Db}; CREATE DATABASE {Db}; USE {Db};
CREATE TABLE t1 (id INT) ENGINE=MyISAM; CREATE TABLE t2 (id INT) ENGINE=MyISAM; CREATE TABLE t3 (id INT) ENGINE=MyISAM;
CREATE VIEW v1 AS SELECT 1 AS x;
SET GLOBAL log_output = 'TABLE'; SET GLOBAL general_log = 'ON'; TRUNCATE TABLE mysql.general_log;")
        Assert.True(DbConLoad(True))
        Messages.Clear()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        My_EXECUTE(myCon, "UNLOCK TABLES", "mysql")
        Sql($"DROP DATABASE IF EXISTS {Db}; SET GLOBAL general_log = 'OFF'")
    End Sub
End Class

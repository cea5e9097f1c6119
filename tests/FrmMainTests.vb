Imports FarPoint.Win.Spread

''' <summary>The main window's jobs, through FrmMain and MainController as Program.Main joins them.</summary>
Public Class FrmMainTests
    Inherits SchemaTest

    ''' <summary>
    ''' The controller is never stored; it is built from the view only so that it hooks up the
    ''' view's events, as Program.Main does.
    ''' </summary>
    Private Shared Function OpenMain(Optional chooseDb As Boolean = True) As FrmMain
        Dim view As New FrmMain()
        Dim controller As New MainController(view)
        view.Show()
        If chooseDb Then view.cmbDB.EditValue = Db
        Return view
    End Function

    Private Shared Function Tables(f As FrmMain) As String()
        Return Column(f.sprTbls_Sheet1, "테이블명")
    End Function

    Private Shared Sub Tick(f As FrmMain, tables As String())
        For Each table As String In tables
            ' Ticks go into the "C" column of each table's row; a table missing from the list
            ' would give row -1.
            CellX(f.sprTbls_Sheet1, Array.IndexOf(FrmMainTests.Tables(f), table), "C").Value = True
        Next
    End Sub

    ''' <summary>Ticks the tables, clicks 시작 and waits for the run to end.</summary>
    Private Shared Async Function RunStart(f As FrmMain, ParamArray tables As String()) As Task
        Tick(f, tables)
        f.btnStart.PerformClick()
        ' The run goes on after the click returns and re-enables btnStart only at its end, so the
        ' wait polls that button, for 60 seconds at most.
        Await Until(Function() f.btnStart.Enabled)
    End Function

    ''' <summary>
    ''' Sorting makes the comparison ignore the order in which the grid lists the rows.
    ''' </summary>
    Private Shared Function Sorted(values As IEnumerable(Of String)) As String()
        Return values.OrderBy(Function(v) v).ToArray()
    End Function

    <Fact>
    Public Sub Job01_StartConnectsOrSaysWhyAndFails()
        RunUi(Async Function()
                  Dim settings = Global.syriNia.My.MySettings.Default
                  ' Closing the shared connection forces DbConLoad to connect anew with the
                  ' changed password.
                  myCon.Close()
                  settings("Password") = "wrong"
                  Try
                      Assert.False(DbConLoad(True))
                      Assert.Contains("Access denied", Messages.Last())
                  Finally
                      ' Restoring the password in Finally keeps the later DbConLoad, and the next
                      ' test's setup, able to connect even when an assertion here fails.
                      settings("Password") = "syrinia"
                  End Try
                  Assert.True(DbConLoad(True))
                  Assert.Equal(ConnectionState.Open, myCon.State)
              End Function)
    End Sub

    <Fact>
    Public Sub Job02_DatabaseListLeavesOutSystemSchemas()
        ' The test database is created only so that its absence from the list can be checked; it
        ' is dropped in Finally outside RunUi so it is gone even after a timeout.
        Sql("CREATE DATABASE IF NOT EXISTS test")
        Try
            RunUi(Async Function()
                      Using f = OpenMain(False)
                          Dim dbs = f.cmbDB.Items.Cast(Of String)().ToList()
                          Assert.Contains(Db, dbs)
                          Assert.Empty(dbs.Intersect({"information_schema", "mysql", "test"}))
                      End Using
                  End Function)
        Finally
            Sql("DROP DATABASE test")
        End Try
    End Sub

    <Fact>
    Public Sub Job03_ChoosingDatabaseListsItsTablesAndClearsResults()
        RunUi(Async Function()
                  Using f = OpenMain()
                      ' Unlike frmBokgu, this window lists the view v1 with the tables.
                      Assert.Equal({"t1", "t2", "t3", "v1"}, Sorted(Tables(f)))
                      Await RunStart(f, "t1")
                      Assert.Equal(1, f.sprRepair_Sheet1.RowCount)
                      ' Moving to the next database in the list must empty the results grid from
                      ' the earlier run.
                      f.cmbDB.SelectedIndex = (f.cmbDB.SelectedIndex + 1) Mod f.cmbDB.Items.Count
                      Assert.Equal(0, f.sprRepair_Sheet1.RowCount)
                  End Using
              End Function)
    End Sub

    <Fact>
    Public Sub Job04_KindChoiceRebuildsOptions()
        RunUi(Async Function()
                  Using f = OpenMain()
                      Dim options = Function() f.cmbOption.Items.Cast(Of String)().ToArray()
                      ' The default check options are five keywords plus an empty first entry for
                      ' no option.
                      Assert.Equal({"", "QUICK", "FAST", "MEDIUM", "EXTENDED", "CHANGED"}, options())
                      ' Ticking repair unticks check and narrows the options to QUICK and
                      ' EXTENDED; optimize and analyze take none.
                      f.chkRepair.Checked = True
                      Assert.False(f.chkCheck.Checked)
                      Assert.Equal({"", "QUICK", "EXTENDED"}, options())
                      f.chkOptimize.Checked = True
                      Assert.Empty(options())
                      f.chkAnalyze.Checked = True
                      Assert.Empty(options())
                  End Using
              End Function)
    End Sub

    <Fact>
    Public Sub Job05_StartChecksTickedTablesWithProgress()
        RunUi(Async Function()
                  Using f = OpenMain()
                      ' With nothing ticked, the run shows its message and still ends by
                      ' re-enabling btnStart, or the wait would time out.
                      f.btnStart.PerformClick()
                      Await Until(Function() f.btnStart.Enabled)
                      Assert.Contains("체크할 항목이 없습니다.!!", Messages.Last())

                      f.cmbOption.EditValue = "QUICK"
                      Await RunStart(f, "t1", "t2")
                      Assert.Equal({"t1", "t2"}, Sorted(Column(f.sprRepair_Sheet1, "테이블명")))
                      Assert.Equal({"OK", "OK"}, Column(f.sprRepair_Sheet1, "처리사항"))
                      ' The statements are sent in mixed case; the LIKE pattern matches them
                      ' because the comparison ignores case.
                      Assert.Equal({"Check TABLE `t1` QUICK", "Check TABLE `t2` QUICK"}, Sorted(Sent("CHECK TABLE%")))
                      Assert.Empty(Sent("REPAIR TABLE%"))
                      ' When both tables are done, the panel reads "2/2 …" and the bar reads 100.
                      Assert.StartsWith("2/2 ", f.prgPnl.Description)
                      Assert.EndsWith(" 체크 중", f.prgPnl.Caption)
                      Assert.Equal(100, f.prgBar.Position)

                      ' Switching away and back reloads the table list before the database is
                      ' dropped, so t1 is still tickable.
                      f.cmbDB.SelectedIndex = (f.cmbDB.SelectedIndex + 1) Mod f.cmbDB.Items.Count
                      f.cmbDB.EditValue = Db
                      Sql($"DROP DATABASE {Db}")
                      Await RunStart(f, "t1") ' the check throws, and the run still ends
                  End Using
              End Function)
    End Sub

    <Fact>
    Public Sub FailedCheckIsRepairedAndListedAsCrashed()
        RunUi(Async Function()
                  Using f = OpenMain()
                      ' t2 is dropped after the list was loaded, so it is still listed and ticked
                      ' but its check fails.
                      Sql($"DROP TABLE {Db}.t2")
                      f.cmbOption.EditValue = "MEDIUM" ' REPAIR TABLE does not take it
                      Await RunStart(f, "t1", "t2")
                      ' Both checks carry MEDIUM, but the repair of t2 is sent without it.
                      Assert.Equal(2, Sent("CHECK TABLE% MEDIUM").Length)
                      Assert.Equal({"Repair TABLE `t2`"}, Sent("REPAIR TABLE%"))
                      Dim sv = f.sprRepair_Sheet1
                      Dim row = Array.IndexOf(Column(sv, "테이블명"), "t2")
                      Assert.Contains("doesn't exist", CStr(CellX(sv, row, "상태").Value))
                      ' With two rows, 1 - row is the index of the other table's row, t1, which
                      ' must show OK.
                      Assert.Equal("OK", CellX(sv, 1 - row, "처리사항").Value)
                      ' The failing table appears twice in the crashed list.
                      Assert.Equal({"t2", "t2"}, Column(f.sprCrashed_Sheet1, "테이블명"))
                  End Using
              End Function)
    End Sub

    <Fact>
    Public Sub Job06_PauseKeepsFinishedRowsAndResumePutsThemBack()
        ' A separate connection holds the lock, so the program's own connection is the one that
        ' waits.
        Using locker = Connect()
            RunUi(Async Function()
                      Using f = OpenMain()
                          ' The view is left out, so the three table names are the ones to tick;
                          ' first is the grid row of the first of them.
                          Dim names = Tables(f).Where(Function(t) t <> "v1").ToArray()
                          Dim first = Array.IndexOf(Tables(f), names(0))
                          ' The second table waits for this lock, so the pause falls between tables.
                          Call New MySql.Data.MySqlClient.MySqlCommand($"LOCK TABLES {Db}.`{names(1)}` WRITE", locker).ExecuteNonQuery()
                          Tick(f, names)
                          f.btnStart.PerformClick()
                          ' The pause is clicked only after the first table reports OK, while the
                          ' second is still blocked on the lock.
                          Await Until(Function() CStr(CellX(f.sprRepair_Sheet1, 0, "처리사항").Value) = "OK")
                          f.btnStop.PerformClick()
                          Assert.Equal("재개", f.btnStop.Text)
                          ' Pausing clears the tick of a table that has already finished.
                          Assert.False(CBool(CellX(f.sprTbls_Sheet1, first, "C").Value))
                          Call New MySql.Data.MySqlClient.MySqlCommand("UNLOCK TABLES", locker).ExecuteNonQuery()
                          Await Until(Function() CStr(CellX(f.sprRepair_Sheet1, 1, "처리사항").Value) = "OK")
                          ' The extra second gives the run time to reach the third table; its cell
                          ' staying empty shows the pause stopped the run before it.
                          Await Task.Delay(1000)
                          Assert.Null(CellX(f.sprRepair_Sheet1, 2, "처리사항").Value) ' skipped after the pause

                          ' Clicking the same button again resumes. The run then ends with all
                          ' three rows OK in tick order, the button's text back to 일시정지 and the
                          ' first tick restored.
                          f.btnStop.PerformClick()
                          Await Until(Function() f.btnStart.Enabled AndAlso f.sprRepair_Sheet1.RowCount = 3)
                          Assert.Equal("일시정지", f.btnStop.Text)
                          Assert.Equal(names, Column(f.sprRepair_Sheet1, "테이블명"))
                          Assert.Equal({"OK", "OK", "OK"}, Column(f.sprRepair_Sheet1, "처리사항"))
                          Assert.True(CBool(CellX(f.sprTbls_Sheet1, first, "C").Value))
                      End Using
                  End Function)
        End Using
    End Sub

    <Fact>
    Public Sub Job07_RetryRunsCrashedTablesThatAreNotOk()
        RunUi(Async Function()
                  Using f = OpenMain()
                      Sql($"DROP TABLE {Db}.t2")
                      Tick(f, {"t2"})
                      f.btnStart.PerformClick()
                      ' The pause comes right after the start, but the table already being
                      ' processed still completes and lands in the crashed list.
                      f.btnStop.PerformClick() ' paused; t2 still finishes
                      Await Until(Function() f.sprCrashed_Sheet1.RowCount = 2)
                      Await Task.Delay(500)
                      ' Recreating t2 lets the retry succeed.
                      Sql($"CREATE TABLE {Db}.t2 (id INT) ENGINE=MyISAM")
                      Dim crashed = f.sprCrashed_Sheet1
                      ' A hand-added t1 row already marked OK checks that retry skips rows whose
                      ' result is OK.
                      crashed.RowCount += 1
                      CellX(crashed, crashed.RowCount - 1, "테이블명").Value = "t1"
                      CellX(crashed, crashed.RowCount - 1, "처리사항").Value = "OK"
                      f.btnReStart.PerformClick()
                      ' The retry resets the pause button's text before the run even ends.
                      Assert.Equal("일시정지", f.btnStop.Text)
                      Await Until(Function() f.btnStart.Enabled)
                      ' Each of the two crashed t2 rows is run again, and the t1 row is not.
                      Assert.Equal({"t2", "t2"}, Column(f.sprRepair_Sheet1, "테이블명"))
                      Assert.Equal({"OK", "OK"}, Column(f.sprRepair_Sheet1, "처리사항"))
                  End Using
              End Function)
    End Sub

    <Fact>
    Public Sub Job08_FlushMenuSendsEachStatement()
        RunUi(Async Function()
                  Using f = OpenMain(False)
                      For Each item In {f.bBtnHosts, f.bBtnLogs, f.bBtnPrivileges, f.bBtnTables, f.bBtnTwrl, f.bBtnStatus}
                          item.PerformClick()
                      Next
                      ' This window sends the FLUSH statements in these cases, unlike frmBokgu's,
                      ' and shows one completion message for each of them.
                      Assert.Equal({"FLUSH Hosts", "FLUSH Logs", "FLUSH Privileges", "FLUSH Tables", "FLUSH TABLES WITH READ LOCK", "FLUSH Status"}, Sent("FLUSH%"))
                      Assert.Equal(6, Messages.Where(Function(m) m.Contains("완료되었습니다.!!!")).Count())
                  End Using
              End Function)
    End Sub

    <Fact>
    Public Sub Job09_UnlockReadonlyTurnsTableToAria()
        RunUi(Async Function()
                  Using f = OpenMain()
                      ' A right click on t2's row picks the table that the menu item applies to.
                      ClickCell(f.sprTbls, Array.IndexOf(Tables(f), "t2"), 1, MouseButtons.Right)
                      f.bBtnUnlockReadonly.PerformClick()
                      Assert.Contains("성공했습니다.", Messages.Last())
                      Assert.Equal("Aria", Engine("t2"))
                  End Using
              End Function)
    End Sub

    <Fact>
    Public Sub Job10_HeaderClickTicksThenUnticksAll()
        RunUi(Async Function()
                  Using f = OpenMain()
                      ClickCell(f.sprTbls, -1, 0)
                      Assert.All(Column(f.sprTbls_Sheet1, "C"), Sub(v) Assert.Equal("True", v))
                      ClickCell(f.sprTbls, -1, 0)
                      Assert.All(Column(f.sprTbls_Sheet1, "C"), Sub(v) Assert.Equal("False", v))
                  End Using
              End Function)
    End Sub

    <Fact>
    Public Sub Job11_HeaderRightClickSearchesTheColumn()
        RunUi(Async Function()
                  Using f = OpenMain()
                      ClickCell(f.sprTbls, -1, 1, MouseButtons.Right)
                      ' Single fails unless the right click opened exactly one search window,
                      ' titled with the column's label.
                      Using search = Application.OpenForms.OfType(Of FrmSpreadSearch)().Single()
                          Assert.Equal("테이블명", search.Text)
                          search.txtFind.Text = "t3"
                          search.btnFind.PerformClick()
                          Assert.Equal(Array.IndexOf(Tables(f), "t3"), f.sprTbls_Sheet1.ActiveRowIndex)
                          search.txtFind.Text = "nothing"
                          search.btnFind.PerformClick()
                          Assert.Equal("찾는 항목이 없습니다.", search.lblResult.Text)
                      End Using
                  End Using
              End Function)
    End Sub

    <Fact>
    Public Sub Job12_ExitClosesTheWindow()
        RunUi(Async Function()
                  Dim f = OpenMain(False)
                  f.btnExit.PerformClick()
                  ' Unlike frmBokgu's exit, the form is already disposed when the click returns,
                  ' so nothing waits.
                  Assert.True(f.IsDisposed)
              End Function)
    End Sub
End Class

''' <summary>The older screen's jobs, through frmBokgu as Program.Main starts it with `bokgu`.</summary>
Public Class FrmBokguTests
    Inherits SchemaTest

    ''' <summary>
    ''' Showing the form first matters because cmbDB only has its database names once the form is
    ''' shown, as Job13 checks; chooseDb False leaves the form with no database chosen.
    ''' </summary>
    Private Shared Function OpenBokgu(Optional chooseDb As Boolean = True) As frmBokgu
        Dim f As New frmBokgu()
        f.Show()
        If chooseDb Then f.cmbDB.SelectedItem = Db
        Return f
    End Function

    ''' <summary>
    ''' Gives the grid row of a table by its 테이블명 cell, or -1 when the list lacks that table.
    ''' </summary>
    Private Shared Function Row(f As frmBokgu, table As String) As Integer
        Return Array.IndexOf(Column(f.sprTableList_Sheet1, "테이블명"), table)
    End Function

    ''' <summary>Ticks the tables and clicks 시작, which runs to its end.</summary>
    Private Shared Sub RunStart(f As frmBokgu, ParamArray tables As String())
        ' Each tick goes into column 0 of that table's row; the table must be listed or the row
        ' index is -1.
        For Each table As String In tables
            f.sprTableList_Sheet1.Cells(Row(f, table), 0).Value = True
        Next
        ' Unlike the FrmMain tests, nothing waits after the click: the run finishes before
        ' PerformClick returns, so any exception it throws reaches the caller.
        f.btnStart.PerformClick()
    End Sub

    <Fact>
    Public Sub Job13_LoadListsDatabasesAndOptions()
        RunUi(Async Function()
                  Using f = OpenBokgu(False)
                      Assert.Contains(Db, f.cmbDB.Items.Cast(Of String)())
                      Assert.DoesNotContain("mysql", f.cmbDB.Items.Cast(Of String)())
                      ' Six check options and three repair options are the counts the form is
                      ' expected to offer.
                      Assert.Equal(6, f.cmbCheck.Items.Count)
                      Assert.Equal(3, f.cmbBokgu.Items.Count)
                  End Using
              End Function)
    End Sub

    <Fact>
    Public Sub Job14_ChoosingDatabaseListsTablesButNoViews()
        RunUi(Async Function()
                  Using f = OpenBokgu()
                      ' The schema also holds view v1, which this screen must leave out of the
                      ' list.
                      Assert.Equal({"t1", "t2", "t3"}, Column(f.sprTableList_Sheet1, "테이블명").OrderBy(Function(t) t))
                      Assert.Equal("100%", f.bar.Text)
                  End Using
              End Function)
    End Sub

    <Fact>
    Public Sub Job15_HeaderTicksAllAndSearchBoxFindsTable()
        RunUi(Async Function()
                  Using f = OpenBokgu()
                      Dim ticks = Function() Column(f.sprTableList_Sheet1, "C")
                      ' Row -1 means a click on the header; clicking column 0's header twice first
                      ' ticks every row, then unticks every row.
                      ClickCell(f.sprTableList, -1, 0)
                      Assert.All(ticks(), Sub(v) Assert.Equal("True", v))
                      ClickCell(f.sprTableList, -1, 0)
                      Assert.All(ticks(), Sub(v) Assert.Equal("False", v))

                      ' A header click on column 1 brings up the search box; narrowing the grid
                      ' afterwards checks that the box stays lined up with that column's header.
                      ClickCell(f.sprTableList, -1, 1)
                      Assert.True(f.txtCode.Visible)
                      f.sprTableList.Width -= 20
                      Assert.Equal(f.sprTableList.Left + f.sprTableList.GetColumnHeaderRectangle(1).Left, f.txtCode.Left)
                      f.txtCode.Text = "t3"
                      Raise(f.txtCode, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                      Assert.Equal(Row(f, "t3"), f.sprTableList_Sheet1.ActiveRowIndex)
                  End Using
              End Function)
    End Sub

    <Fact>
    Public Sub Job16_StartRepairsTickedTables()
        RunUi(Async Function()
                  Using f = OpenBokgu()
                      ' With chk2 ticked the run repairs the tables instead of checking them.
                      f.chk2.Checked = True
                      RunStart(f, "t1", "t2")
                      Assert.Equal(2, Sent("REPAIR TABLE%").Length)
                      Assert.Equal({"t1", "t2"}, Column(f.sprRepairList_Sheet1, "테이블명").OrderBy(Function(t) t))
                      Assert.Equal({"OK", "OK"}, Column(f.sprRepairList_Sheet1, "처리사항"))
                      ' After the run, bar holds 3, the number of listed tables, rather than a
                      ' percentage.
                      Assert.Equal(3, f.bar.Value)
                      Assert.Contains("자료 복구 작업이 완료되었습니다.!!", Messages.Last())

                      ' Choosing another database and then the test database again fires the
                      ' change twice, which sets bar back to a value within its range.
                      f.cmbDB.SelectedIndex = (f.cmbDB.SelectedIndex + 1) Mod f.cmbDB.Items.Count
                      f.cmbDB.SelectedItem = Db
                      Assert.InRange(f.bar.Value, 0, f.bar.Maximum) ' a percentage again, not a row count

                      ' With the database gone, the next run throws MySqlException out of the
                      ' click, and the form must still be enabled afterwards.
                      Sql($"DROP DATABASE {Db}")
                      Assert.Throws(Of MySql.Data.MySqlClient.MySqlException)(Sub() RunStart(f, "t1"))
                      Assert.True(f.Enabled)
                  End Using
              End Function)
    End Sub

    <Fact>
    Public Sub StartChecksTheOnlyTable()
        ' The other tables are dropped before the form opens, so t1 is the only row the list
        ' shows.
        Sql($"DROP TABLE {Db}.t2, {Db}.t3")
        RunUi(Async Function()
                  Using f = OpenBokgu()
                      RunStart(f, "t1")
                      ' With no repair box ticked and no option chosen, CHECK is sent with the
                      ' name in backticks and nothing after it.
                      Assert.Equal({"CHECK TABLE `t1`"}, Sent("CHECK TABLE%"))
                      Assert.Contains("자료 체크 작업이 완료되었습니다.!!", Messages.Last())
                  End Using
              End Function)
    End Sub

    <Fact>
    Public Sub OptionWithOtherThanLettersIsDropped()
        RunUi(Async Function()
                  Using f = OpenBokgu()
                      f.chk2.Checked = True
                      ' The hyphen makes the option fail the letters-only rule, so REPAIR is sent
                      ' bare.
                      f.cmbBokgu.Text = "QUICK-EXTENDED"
                      RunStart(f, "t1")
                      Assert.Equal({"REPAIR TABLE `t1`"}, Sent("REPAIR TABLE%"))
                  End Using
              End Function)
    End Sub

    <Fact>
    Public Sub Job17_FlushItemsSendTheirStatements()
        RunUi(Async Function()
                  Using f = OpenBokgu(False)
                      Try
                          For Each item In {f.btnFlush1, f.btnFlush2, f.btnFlush3, f.btnFlush4, f.btnFlush5, f.btnFlush6}
                              item.RaiseClick()
                          Next
                      Finally
                          ' One of the six items takes a global read lock, so the lock is released
                          ' even when an assertion fails and later statements are not blocked.
                          My_EXECUTE(f.DBCon, "UNLOCK TABLES")
                      End Try
                      Assert.Equal({"Flush Hosts", "Flush Logs", "Flush Privileges", "Flush Tables", "Flush Tables with read lock", "Flush Status"}, Sent("Flush%"))
                      ' The label shows the last statement sent, padded with a space on each side.
                      Assert.Equal(" Flush Status ", f.lblInfo.Text)
                  End Using
              End Function)
    End Sub

    <Fact>
    Public Sub Job18_ChangeEngineToAria()
        RunUi(Async Function()
                  Using f = OpenBokgu()
                      ' A right click on a cell in t2's row makes t2 the table that the context
                      ' menu's engine change applies to.
                      ClickCell(f.sprTableList, Row(f, "t2"), 1, MouseButtons.Right)
                      f.ChangeEngineAriaToolStripMenuItem.PerformClick()
                      Assert.Contains("완료되었습니다.", Messages.Last())
                      Assert.Equal("Aria", Engine("t2"))
                  End Using
              End Function)
    End Sub

    <Fact>
    Public Sub Job19_ExitClosesConnectionAndEnds()
        RunUi(Async Function()
                  Dim f = OpenBokgu(False)
                  f.btnExit.PerformClick()
                  ' DBCon is cleared as soon as the button's click returns. The form closes later,
                  ' because Application.Exit ends the loop that UiSupport then restarts.
                  Assert.Null(f.DBCon)
                  Await Until(Function() f.IsDisposed OrElse Not f.Visible)
              End Function)
    End Sub
End Class

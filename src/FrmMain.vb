' Lets the user pick a database, tick tables from it, and run a check, optimize, analyze or repair
' over them through a MainController. The controller reports back through the IMain members: table
' lists go to sprRepair, progress to the panel, and failed tables to sprCrashed. Every callback
' that touches controls wraps its work in Me.Invoke. Pausing stops the controller and keeps the
' finished rows in IngDatas; resuming runs the still-ticked tables and then puts those rows back.
' SetController must run before Load, because the Load handler already calls into _cont.
Option Explicit On

Imports FarPoint.Win.Spread
Imports cspModComSpread
Imports cspModCommon

Public Class FrmMain
    Implements IMain

    ''' <summary>
    ''' A copy of one sprRepair row, read by column header name, so the sheet must have the columns
    ''' 테이블명, 상태 and 처리사항 or the lookup fails.
    ''' </summary>
    Private Class RecoverList
        Public Property table As String = ""
        Public Property state As String = ""
        Public Property cheori As String = ""

        Public Sub New(sv As SheetView, row As Integer)
            Me.table = CStr(sv.Cells(row, sv.Columns("테이블명").Index).Value)
            Me.state = CStr(sv.Cells(row, sv.Columns("상태").Index).Value)
            Me.cheori = CStr(sv.Cells(row, sv.Columns("처리사항").Index).Value)
        End Sub
    End Class

    ''' <summary>
    ''' Assigned only through IMain_SetController; nearly every handler dereferences it.
    ''' </summary>
    Private _cont As MainController
    ''' <summary>
    ''' Rows saved across pauses; TempPause rebuilds it, and starting, restarting or changing
    ''' database empties it.
    ''' </summary>
    Private IngDatas As New List(Of RecoverList)

    Public Sub New()
        ' 이 호출은 디자이너에 필요합니다.
        Call InitializeComponent()
        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.
        Call SpreadSetCursor(Me)
        ' Starts idle with empty grids; the table list fills only once a database is chosen.
        pnlProcess.Visible = False
        Me.sprTbls.Sheets(0).RowCount = 0
        ClearRepairSpread()

        ' The database list is loaded at Load rather than in the constructor, so the controller
        ' can be set between construction and showing the form.
        AddHandler Load,
            Sub(s As Object, e As EventArgs)
                SetComboBox(ComboBoxSetting.Database)
                SetComboBoxOptions()
            End Sub
    End Sub

    Private ReadOnly Property Database As String Implements IMain.Database
        Get
            Return CStr(cmbDB.EditValue)
        End Get
    End Property

    Private ReadOnly Property Options As String Implements IMain.Options
        Get
            Return CStr(cmbOption.EditValue)
        End Get
    End Property

    Private ReadOnly Property Kind As RepairKind Implements IMain.Kind
        Get
            ' The boxes are tested in a fixed order, so the first ticked one wins: with both Check
            ' and Optimize ticked the result is Check. With none of the first three ticked the
            ' result is Repair, even if chkRepair is also unticked.
            Select Case True
                Case chkCheck.Checked
                    Return RepairKind.Check
                Case chkOptimize.Checked
                    Return RepairKind.Optimize
                Case chkAnalyze.Checked
                    Return RepairKind.Analyze
                Case Else
                    Return RepairKind.Repair
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Any change to the four kind boxes rebuilds the option list, which clears the current option
    ''' choice.
    ''' </summary>
    Private Sub Check_CheckedChanged(sender As Object, e As EventArgs) Handles chkOptimize.CheckedChanged, chkRepair.CheckedChanged, chkCheck.CheckedChanged, chkAnalyze.CheckedChanged
        SetComboBoxOptions()
    End Sub

    Private Sub CmbDB_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDB.SelectedIndexChanged
        ' Saved pause rows and both result grids belong to the old database, so they are dropped
        ' before the new table list is loaded.
        IngDatasClear()
        ClearRepairSpread()
        SetTableListInSpread(_cont.GetTables(Database))
    End Sub

    Private Sub SetTableListInSpread(tables As IEnumerable(Of String))
        Dim sv As SheetView = sprTbls.Sheets(0)
        ' Zeroing the row count first discards the old cell values instead of leaving them under
        ' the new rows.
        sv.RowCount = 0
        sv.RowCount = tables.Count

        ' Starts at 0 by default, so the first table goes to row 0.
        Dim i As Integer
        For Each table As String In tables
            CellX(sv, i, "테이블명").Value = table
            i += 1
        Next
    End Sub

    Private Sub sprTbls_CellClick(sender As Object, e As CellClickEventArgs) Handles sprTbls.CellClick
        Dim sv As SheetView = sprTbls.Sheets(0)
        ' Any header click stops here, so right-clicks on headers are left to sprTbls_CellClick_1.
        ' A left or right click on the "C" header ticks or unticks every row.
        If e.ColumnHeader Then
            If e.Column = sv.Columns("C").Index Then
                CheckAll_SpreadHeader(sprTbls, e)
            End If
            Return
        End If

        If e.Button = MouseButtons.Right Then
            ' The right-clicked cell becomes active first, because popup actions such as the
            ' read-only unlock act on the active row.
            sv.SetActiveCell(e.Row, e.Column)
            popList.ShowPopup(Cursor.Position)
        End If
    End Sub

    ''' <summary>
    ''' Spread Header 우클릭시 검색 대화상자 표시
    ''' </summary>
    ''' <param name="sender">The sender.</param>
    ''' <param name="e">The <see cref="CellClickEventArgs"/> instance containing the event data.</param>
    Private Sub sprTbls_CellClick_1(sender As Object, e As CellClickEventArgs) Handles sprTbls.CellClick, sprRepair.CellClick
        ' Both grids share this handler; only a right-click on a column header opens the search,
        ' which uses that header's text as its title.
        If Not (e.ColumnHeader AndAlso e.Button = MouseButtons.Right) Then Return
        Dim sp As FpSpread = CType(sender, FpSpread)
        Dim title As String = sp.Sheets(0).ColumnHeader.Cells(0, e.Column).Text
        SprSearchShow(sp, sp.ActiveSheetIndex, e.Column, title, 0, FrmSpreadSearch.SelectInfo.Row, ImeMode.Alpha)
    End Sub

    Private Sub bmFlush_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bmFlush.ItemClick
        ' Selection is by caption text, so the menu captions must match these strings exactly. Any
        ' other caption returns without flushing.
        Dim selectedKind As FlushKind = Nothing
        Select Case e.Item.Caption
            Case "Hosts"
                selectedKind = FlushKind.Hosts
            Case "Logs"
                selectedKind = FlushKind.Logs
            Case "Privileges"
                selectedKind = FlushKind.Privileges
            Case "Tables"
                selectedKind = FlushKind.Tables
            Case "Tables With Read Lock"
                selectedKind = FlushKind.TablesWithReadLock
            Case "Status"
                selectedKind = FlushKind.Status
            Case Else
                Return
        End Select

        _cont.RunFlush(selectedKind)
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Call Close()
    End Sub

    Private Sub Running(bool As Boolean)
        ' btnStop is not among the locked controls, so pause stays usable while a run is active.
        pnlProcess.Visible = bool
        LockControls(Not bool)
    End Sub

    Private Sub LockControls(bool As Boolean)
        btnStart.Enabled = bool
        btnReStart.Enabled = bool
        ddBtnFlush.Enabled = bool
        cmbDB.Enabled = bool
        cmbOption.Enabled = bool
    End Sub

    Private Function GetSelectedTables() As IEnumerable(Of String)
        Dim sv As SheetView = sprTbls.Sheets(0)
        Dim tables As New List(Of String)
        For i As Integer = 0 To sv.RowCount - 1
            ' An empty check cell converts to False, so unticked and never-touched rows are both
            ' skipped.
            If CBool(CellX(sv, i, "C").Value) Then
                Dim table As String = Trim(CStr(CellX(sv, i, "테이블명").Value))
                If Not String.IsNullOrWhiteSpace(table) Then tables.Add(table)
            End If
        Next
        Return tables
    End Function

    Private Function GetCrashedTables() As IEnumerable(Of String)
        Dim sv As SheetView = sprCrashed.Sheets(0)
        Dim tables As New List(Of String)
        For i As Integer = 0 To sv.RowCount - 1
            Dim table As String = Trim(CStr(CellX(sv, i, "테이블명").Value))
            Dim result As String = Trim(CStr(CellX(sv, i, "처리사항").Value))
            ' A crashed row is run again unless its result reads exactly "OK". For example, "Table
            ' is marked as crashed" is retried.
            If Not String.IsNullOrWhiteSpace(table) AndAlso result <> "OK" Then tables.Add(table)
        Next
        Return tables
    End Function

    Private Sub SetComboBoxOptions()
        Select Case True
            Case chkCheck.Checked
                SetComboBox(ComboBoxSetting.Options_Check)
            Case chkRepair.Checked
                SetComboBox(ComboBoxSetting.Options_Repair)
            Case Else
                SetComboBox(ComboBoxSetting.Options_None)
        End Select
    End Sub

    Private Sub SetComboBox(comboSet As ComboBoxSetting)
        Select Case comboSet
            Case ComboBoxSetting.Database
                ' Database names are appended without clearing the list, so this is meant to run
                ' once, from Load.
                For Each db As String In _cont.GetDatabases()
                    cmbDB.Properties.Items.Add(db)
                Next
            Case ComboBoxSetting.Options_Check, ComboBoxSetting.Options_Repair, ComboBoxSetting.Options_None
                ' The old choice is cleared with the items, so Options reads empty until the user
                ' picks again. Options_None leaves the list empty for optimize and analyze.
                cmbOption.Properties.Items.Clear()
                cmbOption.SelectedIndex = -1
                Select Case comboSet
                    Case ComboBoxSetting.Options_Check
                        ' The leading empty string lets the user pick no option at all.
                        cmbOption.Properties.Items.AddRange(New String() _
                                {"", "QUICK", "FAST", "MEDIUM", "EXTENDED", "CHANGED"})
                    Case ComboBoxSetting.Options_Repair
                        cmbOption.Properties.Items.AddRange(New String() _
                                {"", "QUICK", "EXTENDED"})
                End Select
        End Select
    End Sub

    Private Sub DisplayProgress(repairKind As RepairKind, tableName As String, count As Integer, maxCount As Integer, progress As Single) Implements IMain.DisplayProgress
        ' The controller can call this from outside the UI thread, so all control updates are
        ' marshalled through Invoke.
        Me.Invoke(
            Sub()
                ' Overall percentage is count over maxCount, for example 3 of 12 gives 25. The
                ' "#.00" format drops a leading zero, so 0.5 shows as ".50".
                Dim percentage As Single = count / maxCount * 100

                prgPnl.Caption = $"{tableName} {GetKindText(repairKind)} 중"
                prgPnl.Description = $"{count}/{maxCount} 전체 진행률: {percentage:#.00}%" &
                        $"   현재 테이블 진행률: {progress:0.##}%"
                prgBar.Properties.ShowTitle = True
                ' The bar shows the current table's progress, not the overall progress; CInt
                ' rounds 42.6 to 43.
                prgBar.Position = CInt(progress)
            End Sub
        )
    End Sub

    Private Sub DisplayResultToSpread(row As Integer, result As RepairModel) Implements IMain.DisplayResultToSpread
        Me.Invoke(
            Sub()
                Dim sv As SheetView = sprRepair.Sheets(0)
                ' "OK" goes to the 처리사항 column and any other message to 상태. GetListDatas later
                ' relies on 처리사항 being filled to mark a row as finished.
                Dim title As String = If(result.Msg_text = "OK", "처리사항", "상태")
                CellX(sv, row, title).Value = result.Msg_text
                ' Scrolls so the updated row sits about five rows below the top of the view.
                sprRepair.SetViewportTopRow(0, row - 5)
            End Sub
        )
    End Sub

    Private Sub DisplayCrashedResultToSpread(result As RepairModel) Implements IMain.DisplayCrashedResultToSpread
        Me.Invoke(
            Sub()
                Dim sv As SheetView = sprCrashed.Sheets(0)
                Dim i As Integer = sv.RowCount
                sv.RowCount += 1
                ' The server names the table with its database ("db.table"); the row keeps the bare
                ' name, which 재시도 runs again.
                CellX(sv, i, "테이블명").Value = Mid(result.Table, Len(Database) + 2)
                CellX(sv, i, "처리사항").Value = result.Msg_text
                sprCrashed.SetViewportTopRow(0, i - 5)
            End Sub
        )
    End Sub

    Private Sub ClearRepairSpread() Implements IMain.ClearRepairSpread
        sprRepair.Sheets(0).RowCount = 0
        sprCrashed.Sheets(0).RowCount = 0
    End Sub

    Private Sub bBtnUnlockReadonly_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bBtnUnlockReadonly.ItemClick
        Try
            Dim db As String = CStr(cmbDB.EditValue)
            Dim sv As SheetView = sprTbls.Sheets(0)
            Dim table As String = CStr(CellX(sv, sv.ActiveRowIndex, "테이블명").Value)
            Dim alter As String =
                    $"ALTER TABLE `{Replace(table, "`", "``")}` ENGINE ARIA"
            ' Acts on the sprTbls active row, set by the right-click, on the database picked in
            ' cmbDB. Success or failure is reported by a message box.
            My_EXECUTE(myCon, alter, db)
            Msg("성공했습니다.", MessageBoxButtons.OK, 1, "")
        Catch ex As Exception
            Msg($"실패했습니다. err: {ex.Message}", MessageBoxButtons.OK, 1, "")
        End Try
    End Sub

    Private Sub btnStop_Click(sender As Object, e As EventArgs) Handles btnStop.Click
        ' When the form is idle (Start enabled) with the button showing 일시정지, there is no run to
        ' pause, so the click is ignored. Otherwise it toggles between pause and resume.
        If btnStart.Enabled And btnStop.Text = "일시정지" Then Return
        TempPause()
    End Sub

    Private Sub GetIngDataListLoad(datas As List(Of RecoverList))
        Dim sv As SheetView = sprRepair.Sheets(0)
        ' Saved rows are inserted above the rows of the run that just finished, in saved order.
        sv.AddRows(0, datas.Count)
        Dim i As Integer
        With sv
            For Each data As RecoverList In datas
                .Cells(i, .Columns("테이블명").Index).Value = data.table
                .Cells(i, .Columns("상태").Index).Value = data.state
                .Cells(i, .Columns("처리사항").Index).Value = data.cheori
                i += 1
            Next
        End With
    End Sub

    Private Sub SetTableListCheck(datas As List(Of RecoverList), CheckBool As Boolean)
        Dim sv As SheetView = sprTbls.Sheets(0)

        ' Marks the saved tables in the table list by name. Only the first row with a matching
        ' name is changed. Unticking them at pause keeps the resume run from repeating finished
        ' tables.
        If sv.RowCount = 0 Then Return

        For Each data As RecoverList In datas
            For j As Integer = 0 To sv.RowCount - 1
                If sv.Cells(j, sv.Columns("테이블명").Index).Value = data.table Then
                    sv.Cells(j, sv.Columns("C").Index).Value = CheckBool
                    Exit For
                End If
            Next
        Next
    End Sub

    Private Sub IngDatasClear()
        If IngDatas.Count > 0 Then IngDatas.Clear()
    End Sub

    Private Sub PauseButtonImageChange(ByRef Pause As Boolean)
        ' The button text holds the pause state. Pause is set only for the two known texts, so
        ' with any other text the caller's value (False) stays.
        Select Case btnStop.Text
            Case "일시정지"
                btnStop.Text = "재개"
                btnStop.ImageOptions.SvgImage = My.Resources._Next
                Pause = True
            Case "재개"
                btnStop.Text = "일시정지"
                btnStop.ImageOptions.SvgImage = My.Resources.Pause
                Pause = False
        End Select
    End Sub

    Private Function GetListDatas() As List(Of RecoverList)
        Dim datas As New List(Of RecoverList)
        Dim sv As SheetView = sprRepair.Sheets(0)

        For i As Integer = 0 To sv.RowCount - 1
            Dim table As String = Trim(CStr(CellX(sv, i, "테이블명").Value))
            Dim cheori As String = Trim(CStr(CellX(sv, i, "처리사항").Value))
            ' Keeps rows whose name is blank or whose 처리사항 has text, which are the rows that
            ' finished with "OK". Rows with only a 상태 message are not kept.
            If table = "" OrElse cheori <> "" Then
                Dim data As New RecoverList(sv, i)
                datas.Add(data)
            End If
        Next

        Return datas
    End Function

    Private Async Sub btnStart_Click(sender As Object, e As EventArgs) Handles btnStart.Click
        IngDatasClear()
        ' A fresh run always starts with the button in its pause state.
        btnStop.Text = "일시정지"
        btnStop.ImageOptions.SvgImage = My.Resources.Pause

        ' Runs only the rows ticked in sprTbls.
        Await Start(GetSelectedTables())
    End Sub

    Private Async Sub btnReStart_Click(sender As Object, e As EventArgs) Handles btnReStart.Click
        IngDatasClear()
        btnStop.Text = "일시정지"
        btnStop.ImageOptions.SvgImage = My.Resources.Pause

        ' Runs the crashed list again, not the ticked tables.
        Await Start(GetCrashedTables())
    End Sub

    Private Async Function Start(tables As IEnumerable(Of String)) As Task
        Call Running(True)
        Try
            ' A False result from the controller means there was nothing to run, and the user is
            ' told so.
            If Not Await _cont.Start(tables) Then
                Msg("체크할 항목이 없습니다.!!", MessageBoxButtons.OK, 1, "")
            End If
        Finally
            ' In Finally, so the controls unlock even when the controller throws.
            Call Running(False)
        End Try
    End Function

    Private Async Sub TempPause()
        Dim blnPause As Boolean
        PauseButtonImageChange(blnPause)
        If blnPause Then
            ' Pause branch: finished rows from this run are merged with any from earlier pauses,
            ' kept in IngDatas, and unticked in the table list. The controls are then unlocked.
            _cont.Stop()
            Dim datas As List(Of RecoverList)
            If IngDatas.Count = 0 Then
                datas = GetListDatas()
            Else
                datas = GetListDatas()
                datas.AddRange(IngDatas)
            End If
            IngDatas = datas
            SetTableListCheck(IngDatas, False)
            Running(False)
        Else
            ' Resume branch: runs the still-ticked tables, then, unless _cont.CancelBool is set,
            ' restores the saved rows at the top of sprRepair and ticks them again.
            Await Start(GetSelectedTables())
            If IngDatas.Count > 0 And Not _cont.CancelBool Then
                GetIngDataListLoad(IngDatas)
                SetTableListCheck(IngDatas, True)
            End If
        End If
    End Sub

    Private Function GetKindText(repairKind As RepairKind) As String
        Dim kindText As String
        ' Labels for the progress caption; any kind not listed reads as 복구.
        Select Case repairKind
            Case RepairKind.Check
                kindText = "체크"
            Case RepairKind.Optimize
                kindText = "최적화"
            Case RepairKind.Analyze
                kindText = "분석"
            Case Else
                kindText = "복구"
        End Select
        Return kindText
    End Function

    Private Sub IMain_SetController(controller As MainController) Implements IMain.SetController
        _cont = controller
    End Sub

    Private Sub IMain_Display(tables As IEnumerable(Of String)) Implements IMain.Display
        Dim sv As SheetView = sprRepair.Sheets(0)
        ' Replaces the result grid with one row per table, in the order given, with only the name
        ' column filled.
        sv.RowCount = 0
        sv.RowCount = tables.Count

        Dim i As Integer
        For Each table As String In tables
            CellX(sv, i, "테이블명").Value = table
            i += 1
        Next
    End Sub
End Class

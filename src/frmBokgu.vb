' Provides a MySQL maintenance screen that checks, repairs or optimizes the tables of one chosen
' database over the single connection held in DBCon. Loading the form connects, lists the
' databases and fills the option combos, then sets FormLoad so that picking a database can fill
' sprTableList with that schema's base tables. The start button reads the mode from the check
' boxes and runs the chosen statement for each ticked table row, writing each CHECK or REPAIR
' message into sprRepairList. Flush buttons and a context-menu engine change send single
' statements.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Imports cspModCommon.modCommon
Imports cspModComSpread.modComSpread

Imports MySql.Data.MySqlClient


Public Class frmBokgu
    '------------------------------------------------------------------------------
    '   DataBase 
    '------------------------------------------------------------------------------
    Public DBCon As New MySqlConnection

    ''' <summary>
    ''' Stays False until frmBokgu_Load has finished, so that filling cmbDB does not trigger a table
    ''' lookup before the form is ready.
    ''' </summary>
    Private FormLoad As Boolean = False

    '------------------------------------------------------------------------------
    '   화면 Form_Load
    '   화면 Form_Closed
    '------------------------------------------------------------------------------
    Private Sub frmBokgu_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim SQuery As String
        Dim dt As DataTable

        '화면 기본 설정
        Call cmbDB.Items.Clear()
        lblInfo.Text = ""

        '데이터 베이스 연결
        If DbConLoad(True) = False Then
            End
            Exit Sub
        End If


        'All Database List 로딩 -------------------
        SQuery = " SHOW DATABASES "
        dt = My_SELECT(DBCon, SQuery, "")
        If dt.Rows.Count > 0 Then
            For Each DR1 As DataRow In dt.Rows
                ' The comparison is upper-cased, so the system schema is left out whatever its
                ' case.
                If DR1.Item(0).ToString.ToUpper <> "MYSQL" Then
                    cmbDB.Items.Add(DR1.Item(0))
                End If
            Next
        End If
        dt = Nothing
        '------------------------------------------

        '콤보박스 초기화 ---------------------------
        With cmbCheck
            .Items.Clear()
            ' The blank first entry stands for no option, so CHECK TABLE or REPAIR TABLE is sent
            ' with no mode word.
            .Items.Add("")
            .Items.Add("QUICK")
            .Items.Add("FAST")
            .Items.Add("MEDIUM")
            .Items.Add("EXTENDED")
            .Items.Add("CHANGED")
        End With

        With cmbBokgu
            .Items.Clear()
            .Items.Add("")
            .Items.Add("QUICK")
            .Items.Add("EXTENDED")
        End With
        '------------------------------------------

        '테이블 검색
        AddHandler sprTableList.Resize, AddressOf tableSearch
        AddHandler sprTableList.LeftChange, AddressOf tableSearch
        AddHandler sprTableList.ColumnWidthChanged, AddressOf tableSearch

        Call SpreadSetCursor(Me)
        FormLoad = True
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        DBCon.Close()
        DBCon = Nothing
        Application.Exit()
    End Sub

    Private Sub sprTableList_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprTableList.CellClick

        ' Clicking the header of column 0 sets every row's tick at once. Column 0's Tag holds the
        ' next action: when it is empty or "U", all rows are ticked and the Tag becomes "C"; when
        ' it is "C", all rows are cleared and the Tag goes back to "U".
        If e.ColumnHeader = True Then
            If e.Column = 0 Then
                Dim IsBool As Boolean = False

                With sprTableList.Sheets(0)
                    If .Columns(0).Tag = "U" Or .Columns(0).Tag = "" Then
                        IsBool = True
                    Else
                        IsBool = False
                    End If

                    For i As Integer = 0 To .RowCount - 1
                        .Cells(i, 0).Value = IsBool
                    Next

                    If .Columns(0).Tag = "U" Or .Columns(0).Tag = "" Then
                        .Columns(0).Tag = "C"
                    Else
                        .Columns(0).Tag = "U"
                    End If
                End With

            ElseIf e.Column = 1 Then
                txtCode.Visible = True
                txtCode.Focus()
            End If

        ElseIf e.Button = MouseButtons.Right Then

            ' Right-clicking makes the clicked cell active before the menu opens, because the
            ' engine-change item acts on the sheet's ActiveRowIndex.
            sprTableList.Sheets(0).SetActiveCell(e.Row, e.Column)
            ctms.Show(MousePosition)
        End If
    End Sub

    Private Sub btnStart_Click(sender As Object, e As EventArgs) Handles btnStart.Click

        ' Nothing runs until a database is chosen and the table sheet has at least one row holding
        ' data.
        If cmbDB.Text = "" OrElse sprTableList.Sheets(0).GetLastNonEmptyRow(NonEmptyItemFlag.Data) < 0 Then Exit Sub

        Dim DBNm As String
        Dim GB As Integer

        Me.Enabled = False

        DBNm = Trim(cmbDB.Text)
        ' The check boxes are read in order, so the first ticked one sets the mode. If none is
        ' ticked, GB keeps its default of 0, which is check mode.
        If chk1.CheckState = CheckState.Checked Then
            GB = 0 : '자료체크
        ElseIf chk2.CheckState = CheckState.Checked Then
            GB = 1 : '자료복구
        ElseIf chk3.CheckState = CheckState.Checked Then
            GB = 2 : '자료최적화
        End If

        ' Finally enables the form again even when a statement throws, because the whole form was
        ' disabled for the run.
        Try
            Call TableRecover(DBNm, GB)
        Finally
            Me.Enabled = True
        End Try
    End Sub

    Private Sub TableRecover(ByVal dbName As String, ByVal Recover As Integer)

        With sprRepairList.Sheets(0)
            ' Results from any earlier run are cleared before new rows are appended below the last
            ' non-empty row.
            If .RowCount > 0 Then .ClearRange(0, 0, .RowCount, .ColumnCount, True)
            .RowCount = 0
        End With

        bar.Value = 0
        bar.Text = "0%"

        Dim rCnt As Integer

        With sprTableList.Sheets(0)
            rCnt = .RowCount
            bar.Maximum = rCnt

            For i As Integer = 0 To rCnt - 1
                ' DoEvents lets the label and progress bar repaint between tables while the long
                ' statements run on the UI thread.
                Application.DoEvents()

                ' Only ticked rows get a statement, but the progress bar still moves on for every
                ' row.
                If .Cells(i, 0).Value = True Then
                    Dim TbNm As String = .Cells(i, 1).Value

                    Select Case Recover
                        Case 0 : '자료체크
                            lblInfo.Text = TbNm & " 테이블 자료 체크 중..... "

                            ' In check mode, the repair step runs only when CheckAndRepairTbl
                            ' returns True; otherwise control jumps to loopNext.
                            If CheckAndRepairTbl(TbNm, dbName, i, True) = False Then GoTo loopNext
                            lblInfo.Text = TbNm & " 테이블 자료 복구 중..... "
                            CheckAndRepairTbl(TbNm, dbName, i, False)

                        Case 1 : '자료복구
                            lblInfo.Text = TbNm & " 테이블 자료 복구 중..... "
                            CheckAndRepairTbl(TbNm, dbName, i, False)

                        Case 2 : '자료최적화
                            lblInfo.Text = TbNm & " 테이블 자료 최적화 중..... "
                            ' The table name is wrapped in backticks, and any backtick inside it
                            ' is doubled, so the name stays one identifier.
                            Dim SQuery As String = " OPTIMIZE TABLE `" & Replace(TbNm, "`", "``") & "` "
                            My_EXECUTE(DBCon, SQuery, dbName)
                    End Select
                End If

loopNext:
                bar.Value += 1
                ' The percentage uses the zero-based index. For example, with rCnt = 4, the text
                ' after row index 2 is 2 / 4 * 100 = "50%".
                bar.Text = CLng(i / rCnt * 100) & "%"
            Next
        End With

        Select Case Recover
            Case 0 : '자료체크
                Msg("자료 체크 작업이 완료되었습니다.!!", MessageBoxButtons.OK, 1, "")
            Case 1 : '자료복구
                Msg("자료 복구 작업이 완료되었습니다.!!", MessageBoxButtons.OK, 1, "")
            Case Else : '자료최적화
                Msg("자료 최적화 작업이 완료되었습니다.!!", MessageBoxButtons.OK, 1, "")
        End Select
    End Sub

    Private Function CheckAndRepairTbl(ByVal TbName As String, ByVal DBNm As String,
                                       ByRef Row As Integer, ByVal Gubun As Boolean) As Boolean
        Dim SQuery As String
        Dim SBoKgu As String

        ' Gubun True builds CHECK TABLE with the cmbCheck option, and False builds REPAIR TABLE
        ' with the cmbBokgu option.
        If Gubun = True Then
            SBoKgu = Trim(cmbCheck.Text & "")
            ' An option holding any character other than a letter or a space is dropped, so only
            ' plain keyword text is added after the table name.
            If SBoKgu Like "*[!A-Za-z ]*" Then SBoKgu = ""
            SQuery = " CHECK TABLE `" & Replace(TbName, "`", "``") & "` " & SBoKgu
        Else
            SBoKgu = Trim(cmbBokgu.Text & "")
            If SBoKgu Like "*[!A-Za-z ]*" Then SBoKgu = ""
            SQuery = " REPAIR TABLE `" & Replace(TbName, "`", "``") & "` " & SBoKgu
        End If

        Dim dt As DataTable = My_SELECT_Bokgu(DBCon, SQuery, DBNm)
        If dt.Rows.Count > 0 Then
            With sprRepairList.Sheets(0)
                Dim CRow As Integer
                Dim GNo As Integer

                ' The message goes into a new row below the last row holding data. Column 0 holds
                ' the table name, column 1 the check message and column 2 the repair message.
                CRow = .GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
                If Gubun = True Then
                    GNo = 1
                Else
                    GNo = 2
                End If

                .RowCount = CRow + 1
                .Cells(CRow, 0).Value = TbName
                ' Only the msg_text of the first result row is shown, even when the server returns
                ' several rows.
                .Cells(CRow, GNo).Value = dt.Rows(0).Item("msg_text")
                ' The new row is made 10% taller than its preferred height, and the view then
                ' scrolls to it.
                .Rows(CRow).Height = .GetPreferredRowHeight(CRow) * 1.1
                sprRepairList.SetViewportTopRow(0, CRow)

            End With
        End If

        Return False
    End Function

    Private Sub btnFlush1_Click(sender As Object, e As EventArgs) Handles btnFlush1.Click, btnFlush2.Click, btnFlush3.Click, btnFlush4.Click, btnFlush5.Click, btnFlush6.Click

        Dim SQuery As String = ""
        ' One handler serves all six flush buttons, and the last character of the clicked button's
        ' name picks the statement. Any other character leaves SQuery empty, so nothing is sent.
        Dim cng As String = Microsoft.VisualBasic.Right(sender.name.ToString, 1)

        Select Case cng
            Case "1" : SQuery = " Flush Hosts "
            Case "2" : SQuery = " Flush Logs "
            Case "3" : SQuery = " Flush Privileges  "
            Case "4" : SQuery = " Flush Tables "
            Case "5" : SQuery = " Flush Tables with read lock "
            Case "6" : SQuery = " Flush Status "
        End Select

        If Trim(SQuery) <> "" Then
            lblInfo.Text = SQuery
            My_EXECUTE(DBCon, SQuery, "")
        End If
    End Sub

    Private Sub cmbDB_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbDB.SelectedValueChanged
        ' Selection changes are ignored until frmBokgu_Load has finished.
        If FormLoad = False Then Exit Sub

        '초기화
        With sprTableList.Sheets(0)
            If .RowCount > 0 Then .ClearRange(0, 0, .RowCount, .ColumnCount, True)
            .RowCount = 0
        End With

        With sprRepairList.Sheets(0)
            If .RowCount > 0 Then .ClearRange(0, 0, .RowCount, .ColumnCount, True)
            .RowCount = 0
        End With

        bar.Value = 0
        bar.Maximum = 100
        bar.Text = "0%"

        Dim SQuery As String
        Dim rCnt As Integer = 0
        Dim gCnt As Long
        Dim tCnt As Integer

        SQuery = "SELECT TABLE_NAME FROM INFORMATION_SCHEMA.tables "
        ' The schema name is escaped with MySqlHelper.EscapeString before it goes into the quoted
        ' literal, and views are left out because they are not checked like tables.
        SQuery += vbLf & "WHERE table_schema ='" & MySqlHelper.EscapeString(cmbDB.Text) & "' AND table_type <> 'VIEW' "
        Dim dt As DataTable = My_SELECT(DBCon, SQuery, "")

        If dt.Rows.Count > 0 Then

            tCnt = dt.Rows.Count

            With sprTableList.Sheets(0)
                .RowCount = tCnt

                For Each DR1 As DataRow In dt.Rows
                    .Cells(rCnt, 1).Value = DR1(0)
                    rCnt += 1
                    ' Progress rounds the share of rows filled so far. For example, with tCnt = 3
                    ' the bar reads 33, then 67, then 100.
                    gCnt = CLng(rCnt / tCnt * 100)
                    bar.Value = gCnt
                    bar.Text = gCnt & "%"
                Next
            End With
        End If
        dt = Nothing
    End Sub


    '------------------------------------------------------------------------------
    '   데이터 검색
    '------------------------------------------------------------------------------
    Private Sub tableSearch()
        SprHeader_Ctrl(sprTableList, 1, txtCode, 0, -1)
    End Sub

    Private Sub txtCode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCode.KeyDown
        If e.KeyCode = Keys.Enter Then
            SpreadSeek(sprTableList, 1, txtCode.Text, False, False)
        End If
    End Sub

    '------------------------------------------------------------------------------
    '   복구 조회
    '------------------------------------------------------------------------------
    Private Function My_SELECT_Bokgu(ByVal tCon As MySqlConnection, ByVal SQuery As String, Optional ByVal DBNm As String = "") As DataTable
        Dim SqlAdt As New MySqlDataAdapter
        ' A CommandTimeout of 0 means no time limit, so a long CHECK or REPAIR is not cut off.
        Dim Sqlcmd As New MySqlCommand With {.CommandTimeout = 0}
        Dim DT As New DataTable

        ' An empty database name falls back to WSREC.DBDir.
        If Trim(DBNm) = "" Then DBNm = WSREC.DBDir

        Sqlcmd.Connection = tCon

        ' The shared connection is switched to the target database only when the names differ
        ' ignoring case, and it stays on that database after the call.
        If UCase(tCon.Database) <> UCase(DBNm) Then tCon.ChangeDatabase(DBNm)

        Sqlcmd.CommandText = SQuery
        SqlAdt.SelectCommand = Sqlcmd
        SqlAdt.Fill(DT)
        Sqlcmd = Nothing

        My_SELECT_Bokgu = DT
        DT = Nothing
    End Function

    '------------------------------------------------------------------------------
    '   테이블 엔진 변경
    '------------------------------------------------------------------------------
    Private Sub ChangeEngineAriaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ChangeEngineAriaToolStripMenuItem.Click

        Dim SQuery As String

        Dim DBNm As String
        Dim TbNm As String

        With sprTableList.Sheets(0)
            DBNm = Trim(cmbDB.Text)
            ' The table name comes from the active row, in the column whose key is "테이블명", so it
            ' follows the row chosen by the right-click.
            TbNm = Trim(.Cells(.ActiveRowIndex, .Columns.Item("테이블명").Index).Value)

            Try

                SQuery = " ALTER TABLE `" & Replace(TbNm, "`", "``") & "`"
                SQuery += " ENGINE = Aria "

                ' This statement goes through myCon, not DBCon, and any error is shown with its
                ' full text.
                My_EXECUTE(myCon, SQuery, DBNm)

                Msg("완료되었습니다.", MessageBoxButtons.OK, 1, "")


            Catch ex As Exception
                Msg(ex.ToString, MessageBoxButtons.OK, 1, "")
            End Try
        End With
    End Sub

End Class

Option Explicit On
Imports FarPoint.Win.Spread

Namespace Global.cspModComSpread

    ''' <summary>Helpers for the FarPoint grids of every screen.</summary>
    Public Module modComSpread

        ''' <summary>The cell of row in the column whose Label is the given name.</summary>
        Public Function CellX(ByVal sv As SheetView, ByVal row As Integer, ByVal label As String) As Cell
            Return sv.Cells(row, sv.Columns(label).Index)
        End Function

        ''' <summary>
        ''' A click on a check box column's header ticks every row; when all are ticked already, it
        ''' unticks them all.
        ''' </summary>
        Public Sub CheckAll_SpreadHeader(ByVal sp As FpSpread, ByVal e As CellClickEventArgs)
            Dim sv As SheetView = sp.ActiveSheet
            Dim tick As Boolean = False
            For i As Integer = 0 To sv.RowCount - 1
                If Not CBool(sv.Cells(i, e.Column).Value) Then tick = True
            Next
            For i As Integer = 0 To sv.RowCount - 1
                sv.Cells(i, e.Column).Value = tick
            Next
        End Sub

        ''' <summary>
        ''' Opens the search dialog for one column of the sheet; its first search starts at startRow.
        ''' </summary>
        Public Sub SprSearchShow(ByVal sp As FpSpread, ByVal sheetIndex As Integer, ByVal column As Integer, ByVal title As String,
                                 ByVal startRow As Integer, ByVal selectInfo As FrmSpreadSearch.SelectInfo, ByVal ime As ImeMode)
            sp.ActiveSheetIndex = sheetIndex
            Dim frm As New FrmSpreadSearch(sp, column, startRow, selectInfo) With {.Text = title}
            frm.txtFind.ImeMode = ime
            frm.Show(sp.FindForm())
        End Sub

        ''' <summary>
        ''' Finds the next row after the active one whose cell in column holds text (the whole text
        ''' when exact; letter case counts when matchCase) and makes it the active, visible row.
        ''' </summary>
        Public Function SpreadSeek(ByVal sp As FpSpread, ByVal column As Integer, ByVal text As String,
                                   ByVal exact As Boolean, ByVal matchCase As Boolean) As Boolean
            Dim sv As SheetView = sp.ActiveSheet
            Dim row As Integer = SeekRow(sv, column, text, sv.ActiveRowIndex + 1, exact, matchCase)
            If row < 0 Then Return False
            ShowRow(sp, row, column, FrmSpreadSearch.SelectInfo.Cell)
            Return True
        End Function

        ''' <summary>The first matching row from startRow on, going round to the top; -1 when none.</summary>
        Friend Function SeekRow(ByVal sv As SheetView, ByVal column As Integer, ByVal text As String, ByVal startRow As Integer,
                                ByVal exact As Boolean, ByVal matchCase As Boolean) As Integer
            Dim find As String = If(matchCase, text, UCase(text))
            For n As Integer = 0 To sv.RowCount - 1
                Dim row As Integer = (Math.Max(startRow, 0) + n) Mod sv.RowCount
                Dim cell As String = sv.Cells(row, column).Text
                If Not matchCase Then cell = UCase(cell)
                If If(exact, cell = find, cell.Contains(find)) Then Return row
            Next
            Return -1
        End Function

        Friend Sub ShowRow(ByVal sp As FpSpread, ByVal row As Integer, ByVal column As Integer, ByVal selectInfo As FrmSpreadSearch.SelectInfo)
            Dim sv As SheetView = sp.ActiveSheet
            sv.SetActiveCell(row, column)
            sp.SetViewportTopRow(0, row)
            If selectInfo = FrmSpreadSearch.SelectInfo.Row Then sv.AddSelection(row, -1, 1, -1)
        End Sub

        ''' <summary>
        ''' Places ctl over the header cell of column, moved by xGap and yGap pixels, in front of the grid.
        ''' </summary>
        Public Sub SprHeader_Ctrl(ByVal sp As FpSpread, ByVal column As Integer, ByVal ctl As Control, ByVal xGap As Integer, ByVal yGap As Integer)
            Dim rect As Rectangle = sp.GetColumnHeaderRectangle(column)
            Dim pos As Point = ctl.Parent.PointToClient(sp.PointToScreen(rect.Location))
            ctl.SetBounds(pos.X + xGap, pos.Y + yGap, rect.Width, ctl.Height)
            ctl.BringToFront()
        End Sub

        ''' <summary>Gives every grid on the form the arrow cursor.</summary>
        Public Sub SpreadSetCursor(ByVal parent As Control)
            For Each ctl As Control In parent.Controls
                If TypeOf ctl Is FpSpread Then ctl.Cursor = Cursors.Arrow
                SpreadSetCursor(ctl)
            Next
        End Sub
    End Module

    ''' <summary>The search dialog of a grid column: each 찾기 (or Enter) finds the next matching row.</summary>
    Public Class FrmSpreadSearch
        Inherits Form

        Public Enum SelectInfo
            Cell
            Row
        End Enum

        Friend ReadOnly txtFind As New TextBox With {.Location = New Point(10, 12), .Width = 180}
        Friend ReadOnly btnFind As New Button With {.Location = New Point(200, 10), .Text = "찾기"}
        Friend ReadOnly lblResult As New Label With {.Location = New Point(10, 42), .AutoSize = True}
        Private ReadOnly _sp As FpSpread
        Private ReadOnly _column As Integer
        Private ReadOnly _selectInfo As SelectInfo
        Private _nextRow As Integer

        Public Sub New(ByVal sp As FpSpread, ByVal column As Integer, ByVal startRow As Integer, ByVal selectInfo As SelectInfo)
            _sp = sp
            _column = column
            _nextRow = startRow
            _selectInfo = selectInfo
            ClientSize = New Size(290, 70)
            FormBorderStyle = FormBorderStyle.FixedToolWindow
            StartPosition = FormStartPosition.CenterParent
            Controls.AddRange(New Control() {txtFind, btnFind, lblResult})
            AcceptButton = btnFind
            AddHandler btnFind.Click, AddressOf btnFind_Click
        End Sub

        Private Sub btnFind_Click(sender As Object, e As EventArgs)
            Dim row As Integer = SeekRow(_sp.ActiveSheet, _column, txtFind.Text, _nextRow, False, False)
            If row < 0 Then
                lblResult.Text = "찾는 항목이 없습니다."
                Return
            End If
            lblResult.Text = ""
            ShowRow(_sp, row, _column, _selectInfo)
            _nextRow = row + 1
        End Sub
    End Class
End Namespace

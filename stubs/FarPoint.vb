' Stand-in for FarPoint Spread for Windows Forms (FarPoint.Win.Spread), which no registry serves.
' Written for this project from the way syriNia's forms, their designers and cspModComSpread use
' it; not the vendor's code. FpSpread shows its active SheetView through a DataGridView: the
' SheetView holds the data, the grid only shows it and hands the user's ticks back.
Imports System.ComponentModel

Namespace FarPoint.Win.Spread.Model
    Public Enum ReferenceStyle
        A1
        R1C1
    End Enum
End Namespace

Namespace FarPoint.Win.Spread.CellType
    Public Class CheckBoxCellType
    End Class
End Namespace

Namespace FarPoint.Win.Spread

    Public Enum CellHorizontalAlignment
        General
        Left
        Center
        Right
    End Enum

    Public Enum CellVerticalAlignment
        General
        Top
        Center
        Bottom
    End Enum

    Public Enum OperationMode
        Normal
        [ReadOnly]
        RowMode
    End Enum

    Public Enum NonEmptyItemFlag
        Data
    End Enum

    ''' <summary>Designer-only style settings.</summary>
    Public Class StyleInfo
        Public Property BackColor As Color
        Public Property ForeColor As Color
        Public Property Locked As Boolean
        Public Property HorizontalAlignment As CellHorizontalAlignment
        Public Property VerticalAlignment As CellVerticalAlignment
        Public Property Parent As String
    End Class

    Public Class HeaderColumn
        Public Property Resizable As Boolean = True
        Public Property Width As Single = 40
    End Class

    Public Class HeaderColumns
        Public ReadOnly Property [Default] As New HeaderColumn
        ''' <summary>
        ''' Every index gives the same Default object in this stub, so a setting made through one
        ''' index shows on every other index, unlike Spread, which returns the header column at the
        ''' index given.
        ''' </summary>
        Public Function [Get](index As Integer) As HeaderColumn
            Return [Default]
        End Function
    End Class

    ''' <summary>A header, footer or filter bar of a sheet; only the column header holds cells.</summary>
    Public Class SheetArea
        Public ReadOnly Property DefaultStyle As New StyleInfo
        Public ReadOnly Property Columns As New HeaderColumns
        Public Property Cells As Cells
    End Class

    Public Class FlatScrollBarRenderer
        Public Property ArrowColor As Color
        Public Property BackColor As Color
        Public Property BorderActiveColor As Color
        Public Property TrackBarBackColor As Color
    End Class

    Public Class FpScrollBarButtonCollection
        Public ReadOnly Property Names As String
        Public Sub New(names As String)
            Me.Names = names
        End Sub
    End Class

    Public Class ScrollBarSettings
        Public Property Buttons As FpScrollBarButtonCollection
        Public Property Name As String
        Public Property Renderer As FlatScrollBarRenderer
    End Class

    Friend Class RowData
        Friend Values As Object() = {}
        Friend Height As Single = 20

        Friend Function GetValue(column As Integer) As Object
            Return If(column < Values.Length, Values(column), Nothing)
        End Function

        Friend Sub SetValue(column As Integer, value As Object)
            If column >= Values.Length Then ReDim Preserve Values(column)
            Values(column) = value
        End Sub
    End Class

    Public Class Cell
        Private ReadOnly _sheet As SheetView
        Private ReadOnly _header As Boolean
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer

        Friend Sub New(sheet As SheetView, header As Boolean, row As Integer, column As Integer)
            _sheet = sheet
            _header = header
            Me.Row = row
            Me.Column = column
        End Sub

        Public Property Value As Object
            Get
                Return _sheet.GetValue(_header, Row, Column)
            End Get
            Set(value As Object)
                _sheet.SetValue(_header, Row, Column, value)
            End Set
        End Property

        Public Property Text As String
            Get
                Return If(Value Is Nothing, "", Value.ToString())
            End Get
            Set(value As String)
                Me.Value = value
            End Set
        End Property
    End Class

    Public Class Cells
        Private ReadOnly _sheet As SheetView
        Private ReadOnly _header As Boolean

        Friend Sub New(sheet As SheetView, header As Boolean)
            _sheet = sheet
            _header = header
        End Sub

        Default Public ReadOnly Property Item(row As Integer, column As Integer) As Cell
            Get
                Return New Cell(_sheet, _header, row, column)
            End Get
        End Property

        Public Function [Get](row As Integer, column As Integer) As Cell
            Return Item(row, column)
        End Function
    End Class

    Public Class Column
        Private ReadOnly _sheet As SheetView
        Private _width As Single = 60
        Private _locked As Boolean
        Private _cellType As Object
        Public ReadOnly Property Index As Integer
        Public Property Tag As Object
        Public Property HorizontalAlignment As CellHorizontalAlignment
        Public Property VerticalAlignment As CellVerticalAlignment

        Friend Sub New(sheet As SheetView, index As Integer)
            _sheet = sheet
            Me.Index = index
        End Sub

        ''' <summary>The text of the column's header cell.</summary>
        Public Property Label As String
            Get
                Return _sheet.ColumnHeader.Cells(0, Index).Text
            End Get
            Set(value As String)
                _sheet.ColumnHeader.Cells(0, Index).Value = value
            End Set
        End Property

        Public Property Width As Single
            Get
                Return _width
            End Get
            Set(value As Single)
                _width = value
                _sheet.LayoutChanged()
            End Set
        End Property

        Friend Sub SetWidthFromView(value As Single)
            _width = value
        End Sub

        Public Property Locked As Boolean
            Get
                Return _locked
            End Get
            Set(value As Boolean)
                _locked = value
                _sheet.LayoutChanged()
            End Set
        End Property

        Public Property CellType As Object
            Get
                Return _cellType
            End Get
            Set(value As Object)
                _cellType = value
                _sheet.LayoutChanged()
            End Set
        End Property
    End Class

    Public Class Columns
        Private ReadOnly _list As List(Of Column)

        Friend Sub New(list As List(Of Column))
            _list = list
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As Column
            Get
                Return _list(index)
            End Get
        End Property

        ''' <summary>The first column whose Label is the given text; Nothing when there is none.</summary>
        Default Public ReadOnly Property Item(label As String) As Column
            Get
                Return _list.Find(Function(c) c.Label = label)
            End Get
        End Property

        Public Function [Get](index As Integer) As Column
            Return _list(index)
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return _list.Count
            End Get
        End Property
    End Class

    Public Class Row
        Private ReadOnly _sheet As SheetView
        Private ReadOnly _index As Integer

        Friend Sub New(sheet As SheetView, index As Integer)
            _sheet = sheet
            _index = index
        End Sub

        Public Property Height As Single
            Get
                Return _sheet.RowAt(_index).Height
            End Get
            Set(value As Single)
                _sheet.RowAt(_index).Height = value
                _sheet.DataChanged()
            End Set
        End Property
    End Class

    Public Class Rows
        Private ReadOnly _sheet As SheetView

        Friend Sub New(sheet As SheetView)
            _sheet = sheet
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As Row
            Get
                Return New Row(_sheet, index)
            End Get
        End Property
    End Class

    Public Class SheetView
        Implements ISupportInitialize

        Friend Owner As FpSpread
        Private ReadOnly _rowList As New List(Of RowData)
        Private ReadOnly _header As New RowData
        Private ReadOnly _columnList As New List(Of Column)
        Private _operationMode As OperationMode

        Public ReadOnly Property Cells As Cells
        Public ReadOnly Property Columns As Columns
        Public ReadOnly Property Rows As Rows
        Public ReadOnly Property ColumnHeader As New SheetArea
        Public ReadOnly Property RowHeader As New SheetArea
        Public ReadOnly Property ColumnFooter As New SheetArea
        Public ReadOnly Property FilterBar As New SheetArea
        Public ReadOnly Property DefaultStyle As New StyleInfo
        Public ReadOnly Property ColumnFooterSheetCornerStyle As New StyleInfo
        Public ReadOnly Property FilterBarHeaderStyle As New StyleInfo
        Public ReadOnly Property SheetCornerStyle As New StyleInfo
        Public Property SheetName As String
        Public Property ReferenceStyle As Model.ReferenceStyle
        Public Property Protect As Boolean = True
        Public Property ActiveRowIndex As Integer
        Public Property ActiveColumnIndex As Integer

        Public Sub New()
            Cells = New Cells(Me, False)
            Columns = New Columns(_columnList)
            Rows = New Rows(Me)
            ColumnHeader.Cells = New Cells(Me, True)
        End Sub

        Public Property OperationMode As OperationMode
            Get
                Return _operationMode
            End Get
            Set(value As OperationMode)
                _operationMode = value
                LayoutChanged()
            End Set
        End Property

        Public Property RowCount As Integer
            Get
                Return _rowList.Count
            End Get
            Set(value As Integer)
                If value < _rowList.Count Then _rowList.RemoveRange(value, _rowList.Count - value)
                Do While _rowList.Count < value
                    _rowList.Add(New RowData)
                Loop
                Owner?.ShowRowCount(Me)
            End Set
        End Property

        Public Property ColumnCount As Integer
            Get
                Return _columnList.Count
            End Get
            Set(value As Integer)
                If value < _columnList.Count Then _columnList.RemoveRange(value, _columnList.Count - value)
                Do While _columnList.Count < value
                    _columnList.Add(New Column(Me, _columnList.Count))
                Loop
                LayoutChanged()
            End Set
        End Property

        Friend Function RowAt(index As Integer) As RowData
            Return _rowList(index)
        End Function

        Friend Function GetValue(header As Boolean, row As Integer, column As Integer) As Object
            Return If(header, _header, _rowList(row)).GetValue(column)
        End Function

        Friend Sub SetValue(header As Boolean, row As Integer, column As Integer, value As Object)
            If header Then
                _header.SetValue(column, value)
                LayoutChanged()
            Else
                _rowList(row).SetValue(column, value)
                Owner?.ShowCell(Me, row, column)
            End If
        End Sub

        ''' <summary>A value the user changed in the grid; the grid already shows it.</summary>
        Friend Sub SetValueFromView(row As Integer, column As Integer, value As Object)
            _rowList(row).SetValue(column, value)
        End Sub

        Friend Sub LayoutChanged()
            Owner?.ShowLayout(Me)
        End Sub

        Friend Sub DataChanged()
            Owner?.ShowData(Me)
        End Sub

        ''' <summary>Empties the sheet: no rows, no columns, no header texts.</summary>
        Public Sub Reset()
            _rowList.Clear()
            _columnList.Clear()
            _header.Values = {}
            LayoutChanged()
        End Sub

        ''' <summary>Inserts count empty rows before row.</summary>
        Public Sub AddRows(row As Integer, count As Integer)
            For i As Integer = 1 To count
                _rowList.Insert(row, New RowData)
            Next
            DataChanged()
        End Sub

        ''' <summary>
        ''' The dataOnly argument is ignored in this stub, and only values are cleared because the
        ''' stub keeps no cell formatting; in Spread, passing False also clears the formatting of
        ''' the range.
        ''' </summary>
        Public Sub ClearRange(row As Integer, column As Integer, rowCount As Integer, columnCount As Integer, dataOnly As Boolean)
            For r As Integer = row To Math.Min(row + rowCount, _rowList.Count) - 1
                For c As Integer = column To column + columnCount - 1
                    _rowList(r).SetValue(c, Nothing)
                Next
            Next
            DataChanged()
        End Sub

        ''' <summary>The last row holding a value other than Nothing or ""; -1 when there is none.</summary>
        Public Function GetLastNonEmptyRow(flag As NonEmptyItemFlag) As Integer
            For r As Integer = _rowList.Count - 1 To 0 Step -1
                If _rowList(r).Values.Any(Function(v) v IsNot Nothing AndAlso v.ToString() <> "") Then Return r
            Next
            Return -1
        End Function

        ''' <summary>
        ''' The row argument is ignored in this stub: the height comes from the owning control's
        ''' font alone, or 20 without an owner, unlike Spread, which measures the contents of that
        ''' row's cells.
        ''' </summary>
        Public Function GetPreferredRowHeight(row As Integer) As Single
            Return If(Owner Is Nothing, 20, Owner.Font.Height + 6)
        End Function

        Public Sub SetActiveCell(row As Integer, column As Integer)
            ActiveRowIndex = row
            ActiveColumnIndex = column
            Owner?.ShowActiveCell(Me)
        End Sub

        ''' <summary>Selects rowCount rows from row; a column of -1 means the whole rows.</summary>
        Public Sub AddSelection(row As Integer, column As Integer, rowCount As Integer, columnCount As Integer)
            Owner?.ShowSelection(Me, row, column, rowCount, columnCount)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class SheetViewCollection
        Private ReadOnly _owner As FpSpread
        Private ReadOnly _list As New List(Of SheetView)

        Friend Sub New(owner As FpSpread)
            _owner = owner
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As SheetView
            Get
                Return _list(index)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return _list.Count
            End Get
        End Property

        Public Sub AddRange(sheets As SheetView())
            For Each sheet As SheetView In sheets
                sheet.Owner = _owner
                _list.Add(sheet)
            Next
            _owner.ShowLayout(_owner.ActiveSheet)
        End Sub
    End Class

    Public Class CellClickEventArgs
        Inherits EventArgs
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
        Public ReadOnly Property Button As MouseButtons
        Public ReadOnly Property ColumnHeader As Boolean

        Public Sub New(row As Integer, column As Integer, button As MouseButtons, columnHeader As Boolean)
            Me.Row = row
            Me.Column = column
            Me.Button = button
            Me.ColumnHeader = columnHeader
        End Sub
    End Class

    Public Delegate Sub CellClickEventHandler(sender As Object, e As CellClickEventArgs)

    Public Class FpSpread
        Inherits Control
        Implements ISupportInitialize

        Private ReadOnly _grid As New DataGridView
        Private _initializing As Boolean
        Private _syncing As Boolean
        Private _activeSheetIndex As Integer

        Public ReadOnly Property Sheets As SheetViewCollection
        Public ReadOnly Property HorizontalScrollBar As New ScrollBarSettings
        Public ReadOnly Property VerticalScrollBar As New ScrollBarSettings

        ''' <summary>Left and right clicks on cells and on column headers.</summary>
        Public Event CellClick As CellClickEventHandler
        ''' <summary>The grid scrolled sideways.</summary>
        Public Event LeftChange As EventHandler
        Public Event ColumnWidthChanged As EventHandler

        Public Sub New()
            Sheets = New SheetViewCollection(Me)
            With _grid
                .Dock = DockStyle.Fill
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .AllowUserToResizeRows = False
                .RowHeadersWidth = 45
                .BackgroundColor = Color.White
            End With
            Controls.Add(_grid)
            AddHandler _grid.CellMouseClick, AddressOf Grid_CellMouseClick
            AddHandler _grid.ColumnHeaderMouseClick, Sub(s, e) Grid_CellMouseClick(Nothing, e)
            AddHandler _grid.CurrentCellDirtyStateChanged, Sub() If _grid.IsCurrentCellDirty Then _grid.CommitEdit(DataGridViewDataErrorContexts.Commit)
            AddHandler _grid.CellValueChanged, AddressOf Grid_CellValueChanged
            AddHandler _grid.CurrentCellChanged, AddressOf Grid_CurrentCellChanged
            AddHandler _grid.Scroll, Sub(s, e) If e.ScrollOrientation = ScrollOrientation.HorizontalScroll Then RaiseEvent LeftChange(Me, EventArgs.Empty)
            AddHandler _grid.ColumnWidthChanged, AddressOf Grid_ColumnWidthChanged
        End Sub

        Public Property BorderStyle As BorderStyle
            Get
                Return _grid.BorderStyle
            End Get
            Set(value As BorderStyle)
                _grid.BorderStyle = value
            End Set
        End Property

        Public Property ActiveSheetIndex As Integer
            Get
                Return _activeSheetIndex
            End Get
            Set(value As Integer)
                _activeSheetIndex = value
                ShowLayout(ActiveSheet)
            End Set
        End Property

        Public ReadOnly Property ActiveSheet As SheetView
            Get
                Return If(_activeSheetIndex < Sheets.Count, Sheets(_activeSheetIndex), Nothing)
            End Get
        End Property

        ''' <summary>Scrolls so that row is the first one shown; a row below 0 means the top.</summary>
        Public Sub SetViewportTopRow(rowViewportIndex As Integer, row As Integer)
            ' The rowViewportIndex argument is ignored because this stub shows a single viewport;
            ' in Spread it picks the viewport pane to scroll.
            row = Math.Max(row, 0)
            If row < _grid.RowCount Then _grid.FirstDisplayedScrollingRowIndex = row
        End Sub

        ''' <summary>The bounds of a column's header cell, in this control's coordinates.</summary>
        Public Function GetColumnHeaderRectangle(column As Integer) As Rectangle
            Return _grid.GetCellDisplayRectangle(column, -1, False)
        End Function

        Private Function Shows(sheet As SheetView) As Boolean
            Return Not _initializing AndAlso Not _syncing AndAlso sheet IsNot Nothing AndAlso sheet Is ActiveSheet
        End Function

        Friend Sub ShowLayout(sheet As SheetView)
            If Not Shows(sheet) Then Return
            _syncing = True
            _grid.Rows.Clear()
            _grid.Columns.Clear()
            For c As Integer = 0 To sheet.ColumnCount - 1
                Dim col As Column = sheet.Columns(c)
                Dim gc As DataGridViewColumn = If(TypeOf col.CellType Is CellType.CheckBoxCellType,
                    New DataGridViewCheckBoxColumn(), CType(New DataGridViewTextBoxColumn(), DataGridViewColumn))
                gc.HeaderText = col.Label
                gc.Width = Math.Max(CInt(col.Width), 5)
                gc.ReadOnly = col.Locked
                gc.SortMode = DataGridViewColumnSortMode.NotSortable
                _grid.Columns.Add(gc)
            Next
            ' Only RowMode changes the grid in this stub; OperationMode.ReadOnly still leaves
            ' unlocked cells editable here, while in Spread it stops the user from editing cells.
            _grid.SelectionMode = If(sheet.OperationMode = OperationMode.RowMode,
                DataGridViewSelectionMode.FullRowSelect, DataGridViewSelectionMode.CellSelect)
            _syncing = False
            ShowData(sheet)
        End Sub

        Friend Sub ShowRowCount(sheet As SheetView)
            If Not Shows(sheet) OrElse _grid.ColumnCount = 0 Then Return
            _syncing = True
            Dim first As Integer = Math.Min(_grid.RowCount, sheet.RowCount)
            _grid.RowCount = sheet.RowCount
            For r As Integer = first To sheet.RowCount - 1
                ShowRow(sheet, r)
            Next
            _syncing = False
        End Sub

        Friend Sub ShowData(sheet As SheetView)
            If Not Shows(sheet) OrElse _grid.ColumnCount = 0 Then Return
            _syncing = True
            _grid.RowCount = sheet.RowCount
            For r As Integer = 0 To sheet.RowCount - 1
                ShowRow(sheet, r)
            Next
            _syncing = False
        End Sub

        Private Sub ShowRow(sheet As SheetView, r As Integer)
            Dim gridRow As DataGridViewRow = _grid.Rows(r)
            gridRow.HeaderCell.Value = (r + 1).ToString()
            gridRow.Height = Math.Max(CInt(sheet.RowAt(r).Height), 5)
            For c As Integer = 0 To _grid.ColumnCount - 1
                gridRow.Cells(c).Value = sheet.GetValue(False, r, c)
            Next
        End Sub

        Friend Sub ShowCell(sheet As SheetView, row As Integer, column As Integer)
            If Not Shows(sheet) OrElse row >= _grid.RowCount OrElse column >= _grid.ColumnCount Then Return
            _syncing = True
            _grid.Rows(row).Cells(column).Value = sheet.GetValue(False, row, column)
            _syncing = False
        End Sub

        Friend Sub ShowActiveCell(sheet As SheetView)
            If Not Shows(sheet) OrElse sheet.ActiveRowIndex >= _grid.RowCount OrElse sheet.ActiveColumnIndex >= _grid.ColumnCount Then Return
            _syncing = True
            _grid.CurrentCell = _grid.Rows(sheet.ActiveRowIndex).Cells(Math.Max(sheet.ActiveColumnIndex, 0))
            _syncing = False
        End Sub

        Friend Sub ShowSelection(sheet As SheetView, row As Integer, column As Integer, rowCount As Integer, columnCount As Integer)
            If Not Shows(sheet) Then Return
            For r As Integer = row To Math.Min(row + rowCount, _grid.RowCount) - 1
                If column < 0 Then
                    _grid.Rows(r).Selected = True
                Else
                    For c As Integer = column To Math.Min(column + columnCount, _grid.ColumnCount) - 1
                        _grid.Rows(r).Cells(c).Selected = True
                    Next
                End If
            Next
        End Sub

        ''' <summary>Cell clicks come from CellMouseClick, header clicks from ColumnHeaderMouseClick.</summary>
        Private Sub Grid_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs)
            If e.ColumnIndex < 0 OrElse (e.RowIndex < 0) <> (sender Is Nothing) Then Return
            RaiseEvent CellClick(Me, New CellClickEventArgs(Math.Max(e.RowIndex, 0), e.ColumnIndex, e.Button, e.RowIndex < 0))
        End Sub

        Private Sub Grid_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs)
            If _syncing OrElse e.RowIndex < 0 OrElse ActiveSheet Is Nothing Then Return
            ActiveSheet.SetValueFromView(e.RowIndex, e.ColumnIndex, _grid.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)
        End Sub

        Private Sub Grid_CurrentCellChanged(sender As Object, e As EventArgs)
            If _syncing OrElse _grid.CurrentCell Is Nothing OrElse ActiveSheet Is Nothing Then Return
            ActiveSheet.ActiveRowIndex = _grid.CurrentCell.RowIndex
            ActiveSheet.ActiveColumnIndex = _grid.CurrentCell.ColumnIndex
        End Sub

        Private Sub Grid_ColumnWidthChanged(sender As Object, e As DataGridViewColumnEventArgs)
            If _syncing OrElse ActiveSheet Is Nothing Then Return
            ActiveSheet.Columns(e.Column.Index).SetWidthFromView(e.Column.Width)
            RaiseEvent ColumnWidthChanged(Me, EventArgs.Empty)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _initializing = False
            ShowLayout(ActiveSheet)
        End Sub
    End Class
End Namespace

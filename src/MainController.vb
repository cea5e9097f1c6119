' Drives table maintenance for the view. It registers itself with the view, lists databases and
' tables through the information-schema queries, and runs each chosen table through RepairLogic in
' turn. Results and progress go back to the view through callbacks bound to that table's row.
' Start must run before Stop, because Stop cancels the token source that Start creates.
Option Explicit On

Imports pelnodexModCommon
Imports System.Threading

Public Class MainController
	Private ReadOnly _view As IMain

	Private tokenSource As CancellationTokenSource
	Public CancelBool As Boolean = False

	''' <summary>
	''' Check is followed by Repair as a fallback, and any other kind runs alone.
	''' </summary>
	Private ReadOnly Property RepairKinds As RepairKind()
		Get
			If _view.Kind = RepairKind.Check Then
				Return New RepairKind() {RepairKind.Check, RepairKind.Repair}
			Else
				Return New RepairKind() {_view.Kind}
			End If
		End Get
	End Property

	Public Sub New(view As IMain)
		_view = view
		_view.SetController(Me)
	End Sub

	Friend Function GetDatabases() As IEnumerable(Of String)
		Return InformationSchemaRepository.GetDatabases()
	End Function

	Friend Function GetTables(database As String) As IEnumerable(Of String)
		Return InformationSchemaRepository.GetTables(database)
	End Function

	Friend Sub RunFlush(flushKind As FlushKind)
		SqlRepository.RunFlush(flushKind)
		Msg("완료되었습니다.!!!", MessageBoxButtons.OK, 1, "")
	End Sub

	Friend Sub [Stop]()
		tokenSource.Cancel()
	End Sub

	Private Async Function RunRepair(kind As RepairKind, table As String, row As Integer, maxCount As Integer, isSecondRepair As Boolean) As Task(Of Boolean)
		' The progress callback reports row + 1, so the first table shows as 1 of maxCount.
		Dim logic = New RepairLogic(_view, kind, table, isSecondRepair,
		         Sub(rp) _view.DisplayResultToSpread(row, rp),
		         Sub(rp) _view.DisplayCrashedResultToSpread(rp),
		         Sub(repairKind, progress) _view.DisplayProgress(repairKind, table, row + 1, maxCount, progress))
		Return Await logic.Run()
	End Function

	''' <summary>
	''' Returns False only for an empty table list. After cancellation, the remaining tables are
	''' skipped and not counted, and CancelBool records that a cancellation happened.
	''' </summary>
	Friend Async Function Start(tables As IEnumerable(Of String)) As Task(Of Boolean)
		tokenSource = New CancellationTokenSource()
		Dim maxCount = tables.Count

		If maxCount = 0 Then
			Return False
		End If

		_view.ClearRepairSpread()
		_view.Display(tables)
		Dim count As Integer = 0
		For Each table In tables
			Dim token As CancellationToken = tokenSource.Token
			If token.IsCancellationRequested Then
				Continue For
			End If

			Dim isSecondRepair As Boolean = False
			' Kinds run in order until one returns True. A False result moves on to the next kind
			' with isSecondRepair set. For example, if Check returns False, Repair then runs with
			' isSecondRepair True.
			For Each repairKind As RepairKind In RepairKinds
				If Not Await RunRepair(repairKind, table, count, maxCount, isSecondRepair) Then
					isSecondRepair = True
				Else
					Exit For
				End If
			Next
			count += 1
		Next
		CancelBool = tokenSource.Token.IsCancellationRequested
		Return True
	End Function


End Class

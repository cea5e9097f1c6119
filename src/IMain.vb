''' <summary>
''' Form contract the controller drives: it reads the chosen database, options and kind, and
''' receives table lists, per-table progress, result rows and crash results to show.
''' </summary>
Public Interface IMain
	ReadOnly Property Database As String
	ReadOnly Property Options As String
	ReadOnly Property Kind As RepairKind


	Sub SetController(controller As MainController)

	Sub Display(tables As IEnumerable(Of String))
	Sub DisplayProgress(repairKind As RepairKind, tableName As String, count As Integer, maxCount As Integer, progress As Single)
	Sub DisplayResultToSpread(row As Integer, result As RepairModel)
	Sub DisplayCrashedResultToSpread(result As RepairModel)
	Sub ClearRepairSpread()
End Interface

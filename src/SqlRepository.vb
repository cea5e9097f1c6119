' Builds and runs table maintenance and FLUSH statements on the shared connection.
Option Explicit On
Imports pelnodexModCommon
Imports MySql.Data.MySqlClient

Public Class SqlRepository

	Public Shared Function GetRepairResult(kind As String, database As String, tableName As String, options As String) As RepairModel
		' Backticks are doubled so the name stays a single quoted identifier. For example, a`b
		' gives CHECK TABLE `a``b`. The options are appended unchanged.
		Dim SQL As String = $"{kind} TABLE `{If(tableName, "").Replace("`", "``")}` {options}"
		Using dr As MySqlDataReader = MyReader(myCon, SQL, database)
			' Only the first row becomes a model, and no rows gives Nothing.
			If dr.Read() Then
				Return New RepairModel(dr)
			End If
		End Using
		Return Nothing
	End Function

	Public Shared Sub RunFlush(kind As FlushKind)
		Dim SQL As String = $"FLUSH {If(kind = FlushKind.TablesWithReadLock, "TABLES WITH READ LOCK", kind.ToString())}"
		My_EXECUTE(myCon, SQL, "mysql")
	End Sub
End Class

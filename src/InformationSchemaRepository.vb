' Reads server metadata from information_schema: the schema names other than the system ones, the
' tables of one schema, and the PROGRESS value of one connection in the process list.
Option Explicit On
Imports System.Data
Imports pelnodexModCommon
Imports MySql.Data.MySqlClient

Public Class InformationSchemaRepository

	Friend Shared Function GetDatabases() As IEnumerable(Of String)
		Dim list As List(Of String) = New List(Of String)()

		Dim SQL As String = " 
SELECT SCHEMA_NAME FROM information_schema.SCHEMATA
WHERE SCHEMA_NAME NOT IN ('information_schema', 'mysql', 'test')"
		Using dr As MySqlDataReader = MyReader(myCon, SQL, "mysql")
			While dr.Read()
				list.Add(dr("SCHEMA_NAME"))
			End While
		End Using
		Return list
	End Function

	Friend Shared Function GetTables(database As String) As IEnumerable(Of String)
		Dim list As List(Of String) = New List(Of String)()
		' The database name is escaped before it goes into the string literal, and Nothing is
		' passed as an empty string.
		Dim SQL As String = $" 
SELECT TABLE_NAME FROM information_schema.TABLES
WHERE TABLE_SCHEMA = '{MySqlHelper.EscapeString(If(database, ""))}'"
		Using dr As MySqlDataReader = MyReader(myCon, SQL, "mysql")
			While dr.Read()
				list.Add(dr("TABLE_NAME"))
			End While
		End Using
		Return list
	End Function

	Friend Shared Function GetProgressFromAnotherConnection(ID As Integer) As Single
		Dim progress As Single = 0
		Dim SQL As String = $"
SELECT PROGRESS FROM PROCESSLIST
WHERE ID = {ID} "
		' Uses its own CsMaria connection rather than myCon, and returns 0 when no process row has
		' that ID.
		Using maria = New CsMaria("information_schema")
			Using reader As IDataReader = maria.GetReader(SQL)
				If reader.Read() Then
					progress = reader("PROGRESS")
				End If
			End Using
		End Using
		Return progress
	End Function
End Class

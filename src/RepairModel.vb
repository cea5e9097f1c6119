' Holds one result row of a table maintenance statement, copying its Table, Op, Msg_type and
' Msg_text columns from the reader's current row.
Imports System.Data
Imports ConvenientLib.Common.Extensions

Public Class RepairModel
	Property Table As String
	Property Op As String
	Property Msg_type As String
	Property Msg_text As String
	Public Sub New(dr As IDataReader)
		Table = dr.Get(Of String)("Table")
		Op = dr.Get(Of String)("Op")
		Msg_type = dr.Get(Of String)("Msg_type")
		Msg_text = dr.Get(Of String)("Msg_text")
	End Sub
End Class

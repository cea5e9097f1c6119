Option Explicit On
Imports MySql.Data.MySqlClient

Namespace Global.cspModCommon

    ''' <summary>The workstation's record: DBDir is the default database.</summary>
    Public Class WorkStationRecord
        Public DBDir As String
    End Class

    ''' <summary>
    ''' The shared connection and the helpers every screen uses to reach the database.
    ''' </summary>
    Public Module modCommon
        Public myCon As New MySqlConnection
        Public WSREC As New WorkStationRecord

        ''' <summary>The connection string built from the program's settings (App.config).</summary>
        Friend Function ConString(database As String) As String
            Dim s = Global.syriNia.My.MySettings.Default
            Return New MySqlConnectionStringBuilder With {
                .Server = s.Server, .Port = s.Port, .UserID = s.User, .Password = s.Password,
                .Database = database, .SslMode = MySqlSslMode.Disabled, .CharacterSet = "utf8mb4"}.ConnectionString
        End Function

        ''' <summary>
        ''' Opens myCon with the program's settings. When the server cannot be reached the reason is
        ''' shown (if ShowMsg) and False is returned.
        ''' </summary>
        Public Function DbConLoad(ByVal ShowMsg As Boolean) As Boolean
            Try
                WSREC.DBDir = Global.syriNia.My.MySettings.Default.Database
                If myCon.State <> ConnectionState.Open Then
                    myCon.ConnectionString = ConString(WSREC.DBDir)
                    myCon.Open()
                End If
                Return True
            Catch ex As Exception
                If ShowMsg Then Msg($"데이터베이스에 연결할 수 없습니다. err: {ex.Message}", MessageBoxButtons.OK, 3, "")
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Opens tCon when it is not open yet and makes DBNm (WSREC.DBDir when blank) its database.
        ''' </summary>
        Private Function Ready(ByVal tCon As MySqlConnection, ByVal SQuery As String, ByVal DBNm As String) As MySqlCommand
            If Trim(DBNm) = "" Then DBNm = WSREC.DBDir
            If tCon.State <> ConnectionState.Open Then
                If tCon.ConnectionString = "" Then tCon.ConnectionString = ConString(DBNm)
                tCon.Open()
            End If
            If UCase(tCon.Database) <> UCase(DBNm) Then tCon.ChangeDatabase(DBNm)
            ' No time limit: checking or repairing a large table can run long.
            Return New MySqlCommand(SQuery, tCon) With {.CommandTimeout = 0}
        End Function

        Public Function MyReader(ByVal tCon As MySqlConnection, ByVal SQuery As String, Optional ByVal DBNm As String = "") As MySqlDataReader
            Return Ready(tCon, SQuery, DBNm).ExecuteReader()
        End Function

        Public Function My_SELECT(ByVal tCon As MySqlConnection, ByVal SQuery As String, Optional ByVal DBNm As String = "") As DataTable
            Dim DT As New DataTable
            Using SqlAdt As New MySqlDataAdapter(Ready(tCon, SQuery, DBNm))
                SqlAdt.Fill(DT)
            End Using
            Return DT
        End Function

        Public Function My_EXECUTE(ByVal tCon As MySqlConnection, ByVal SQuery As String, Optional ByVal DBNm As String = "") As Integer
            Return Ready(tCon, SQuery, DBNm).ExecuteNonQuery()
        End Function

        ''' <summary>Shows a message box; icon 1 is information, 2 a question, 3 an error.</summary>
        Public Function Msg(ByVal text As String, ByVal buttons As MessageBoxButtons, ByVal icon As Integer, ByVal caption As String) As DialogResult
            Dim icons As MessageBoxIcon() = {MessageBoxIcon.None, MessageBoxIcon.Information, MessageBoxIcon.Question, MessageBoxIcon.Error}
            Return MessageBox.Show(text, caption, buttons, icons(If(icon >= 0 AndAlso icon < icons.Length, icon, 0)))
        End Function
    End Module
End Namespace

Namespace Global.pelnodexModCommon

    ''' <summary>A connection of its own to one database, closed on Dispose.</summary>
    Public Class CsMaria
        Implements IDisposable
        Private ReadOnly _con As MySqlConnection

        Public Sub New(ByVal database As String)
            _con = New MySqlConnection(cspModCommon.ConString(database))
            _con.Open()
        End Sub

        Public Function GetReader(ByVal SQuery As String) As IDataReader
            Return New MySqlCommand(SQuery, _con).ExecuteReader()
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            _con.Dispose()
        End Sub
    End Class
End Namespace

Namespace Global.ConvenientLib.Common.Extensions
    Public Module DataReaderExtensions
        ''' <summary>The named column of the current row; DBNull gives Nothing.</summary>
        <Runtime.CompilerServices.Extension>
        Public Function [Get](Of T)(ByVal reader As IDataReader, ByVal column As String) As T
            Dim value As Object = reader(column)
            Return If(Convert.IsDBNull(value), Nothing, CType(value, T))
        End Function
    End Module
End Namespace

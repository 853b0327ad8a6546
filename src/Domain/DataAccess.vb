Imports System.Configuration
Imports Mono.Data.Sqlite

Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>
    ''' Opens the module's SQLite database (setting DatabaseFile) and runs parameterised
    ''' queries for the business classes.
    ''' </summary>
    Friend Module DataAccess

        Friend Function OpenConnection() As SqliteConnection
            ' A path under the site (~/...) or a file path.
            Dim file As String = ConfigurationManager.AppSettings("DatabaseFile")
            If file.StartsWith("~") Then file = HttpContext.Current.Server.MapPath(file)
            Dim connection As New SqliteConnection("Data Source=" & file & ";Version=3;")
            connection.Open()
            Return connection
        End Function

        ''' <summary>
        ''' Builds a command; parameters are given as name, value pairs.
        ''' </summary>
        Friend Function NewCommand(ByVal connection As SqliteConnection, ByVal sql As String, ByVal ParamArray parameters() As Object) As SqliteCommand
            Dim command As New SqliteCommand(sql, connection)
            For i As Integer = 0 To parameters.Length - 2 Step 2
                command.Parameters.AddWithValue(CStr(parameters(i)), parameters(i + 1))
            Next
            Return command
        End Function

        Friend Function FillTable(ByVal connection As SqliteConnection, ByVal sql As String, ByVal ParamArray parameters() As Object) As DataTable
            Dim table As New DataTable
            Using adapter As New SqliteDataAdapter(NewCommand(connection, sql, parameters))
                adapter.Fill(table)
            End Using
            Return table
        End Function

        Friend Function Query(ByVal sql As String, ByVal ParamArray parameters() As Object) As DataTable
            Using connection As SqliteConnection = OpenConnection()
                Return FillTable(connection, sql, parameters)
            End Using
        End Function

        ''' <summary>
        ''' Dates are stored as yyyy-MM-dd text, so that they compare in order.
        ''' </summary>
        Friend Function DbDate(ByVal value As Date) As String
            Return value.ToString("yyyy-MM-dd", Globalization.CultureInfo.InvariantCulture)
        End Function

    End Module

End Namespace

Imports Npgsql

''' <summary>
''' The database layer: PostgreSQL through Npgsql, with the connection settings from the settings
''' file beside the exe. Parameters added with AddParam go with the next ExecQuery and are cleared.
''' </summary>
Public Class SQLControl
    Public objIniFile As New clsINI(Application.StartupPath & "\RalreMex.ini")
    ''' <summary>
    ''' The connection string is built once, when SQLControl is created, so later edits to the
    ''' settings file take effect only for a new instance.
    ''' </summary>
    Public DBCon As New NpgsqlConnection(String.Format("Host={0};Port={1};Database={2};Username={3};Password={4}",
                                                      objIniFile.GetString("Database", "Server", "127.0.0.1"),
                                                      objIniFile.GetInteger("Database", "Port", 5432),
                                                      objIniFile.GetString("Database", "Database", "ralremex"),
                                                      objIniFile.GetString("Database", "Username", "ralremex"),
                                                      objIniFile.GetString("Database", "Password", "")))
    ''' <summary>
    ''' DBDT is replaced only once the command is built, so if Open fails it still holds the
    ''' previous query's table.
    ''' </summary>
    Public DBDT As DataTable
    Public Params As New List(Of NpgsqlParameter)
    Public RecordCount As Integer
    Public Exception As String

    Public Sub ExecQuery(ByVal Query As String, Optional ByVal ReturnIdentity As Boolean = False)
        ' Both are reset first so that RecordCount and HasException reflect only this call.
        RecordCount = 0
        Exception = ""
        Try
            DBCon.Open()
            Dim DBCmd As New NpgsqlCommand(Query, DBCon)
            ' Parameters must be added with AddParam before the call that uses them.
            Params.ForEach(Sub(p) DBCmd.Parameters.Add(p))
            DBDT = New DataTable
            RecordCount = New NpgsqlDataAdapter(DBCmd).Fill(DBDT)
        Catch ex As System.Exception
            Exception = "ExecQuery Error: " & vbNewLine & ex.Message
        Finally
            ' Params is cleared even on failure, so a failed query's parameters never reach the
            ' next one.
            Params.Clear()
            ' The shared connection is closed each time because the next call opens it again.
            If DBCon.State = ConnectionState.Open Then DBCon.Close()
        End Try
    End Sub

    Public Sub AddParam(ByVal Name As String, ByVal Value As Object)
        Params.Add(New NpgsqlParameter(Name, Value))
    End Sub

    Public Function HasException(Optional ByVal Report As Boolean = False) As Boolean
        If String.IsNullOrEmpty(Exception) Then Return False
        If Report = True Then MsgBox(Exception, MsgBoxStyle.Critical, "Exception:")
        Return True
    End Function

    ''' <summary>
    ''' Unlike ExecQuery, errors here are not caught and reach the caller, and Exception is not set.
    ''' </summary>
    Public Function truyvan(ByVal Query As String, ByVal Con As NpgsqlConnection) As DataTable
        Dim dt As New DataTable
        Try
            Con.Open()
            Dim da As New NpgsqlDataAdapter(Query, Con)
            da.Fill(dt)
        Finally
            If Con.State = ConnectionState.Open Then Con.Close()
        End Try
        Return dt
    End Function
End Class

' Stand-in for Oracle.DataAccess.Client (ODP.NET, which needs Oracle's native client; neither it nor
' an Oracle server can be had here): the classes behave as a client that reaches no server, every
' attempt to open a connection fails with an exception the callers catch. No data is made up.
Namespace Oracle.DataAccess.Client
    Public Class OracleConnection
        Public Property ConnectionString As String

        Public Sub New(connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Sub Open()
            Throw New InvalidOperationException("Cannot connect to the Oracle database: no Oracle client is installed.")
        End Sub

        Public Sub Close()
        End Sub
    End Class

    Public Class OracleCommand
        Public Property CommandText As String
        Public Property Connection As OracleConnection

        Public Sub New(commandText As String, connection As OracleConnection)
            Me.CommandText = commandText
            Me.Connection = connection
        End Sub
    End Class

    Public Class OracleDataAdapter
        Public Property SelectCommand As OracleCommand

        Public Sub New(selectCommand As OracleCommand)
            Me.SelectCommand = selectCommand
        End Sub

        Public Sub New(selectCommandText As String, connection As OracleConnection)
            SelectCommand = New OracleCommand(selectCommandText, connection)
        End Sub

        ' Filling opens the connection first, as a data adapter does; that is where it fails.
        Public Function Fill(dataSet As DataSet, srcTable As String) As Integer
            Return Fill(dataSet, 0, 0, srcTable)
        End Function

        Public Function Fill(dataTable As DataTable) As Integer
            SelectCommand.Connection.Open()
            Return 0
        End Function

        Public Function Fill(dataSet As DataSet, startRecord As Integer, maxRecords As Integer, srcTable As String) As Integer
            SelectCommand.Connection.Open()
            Return 0
        End Function
    End Class
End Namespace

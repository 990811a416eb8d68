    Public Function binary_insert(ByVal conn As System.Data.Common.DbConnection) As Integer
        Dim cmd As System.Data.Common.DbCommand = conn.CreateCommand()
        cmd.CommandText = "{sql}"
{field_param}
        Return cmd.ExecuteNonQuery()
    End Function

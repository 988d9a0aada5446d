Namespace Cylaza.Mediware.CAS.Core
    ''' <summary>The one connection to the PostgreSQL database named "OPToken" in web.config.
    ''' Values are bound in order as the parameters @p0, @p1, ...; Nothing is bound as NULL.</summary>
    Public Class DataAccess
        Private Shared Function NewCommand(ByVal Sql As String, ByVal Values() As Object) As Npgsql.NpgsqlCommand
            Dim _Con As New Npgsql.NpgsqlConnection(System.Configuration.ConfigurationManager.ConnectionStrings("OPToken").ConnectionString)
            Dim _Cmd As New Npgsql.NpgsqlCommand(Sql, _Con)
            For i As Integer = 0 To Values.Length - 1
                _Cmd.Parameters.AddWithValue("p" & i, If(Values(i), DBNull.Value))
            Next
            _Con.Open()
            Return _Cmd
        End Function

        Public Shared Function GetDataTable(ByVal Sql As String, ByVal ParamArray Values() As Object) As DataTable
            Using _Cmd As Npgsql.NpgsqlCommand = NewCommand(Sql, Values), _Con As Npgsql.NpgsqlConnection = _Cmd.Connection
                Dim _Dt As New DataTable
                _Dt.Load(_Cmd.ExecuteReader())
                Return _Dt
            End Using
        End Function

        ''' <summary>Runs a statement and returns the number of rows it wrote.</summary>
        Public Shared Function Execute(ByVal Sql As String, ByVal ParamArray Values() As Object) As Integer
            Using _Cmd As Npgsql.NpgsqlCommand = NewCommand(Sql, Values), _Con As Npgsql.NpgsqlConnection = _Cmd.Connection
                Return _Cmd.ExecuteNonQuery()
            End Using
        End Function
    End Class
End Namespace

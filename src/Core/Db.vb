Imports System.Configuration
Imports Npgsql

''' <summary>Runs the business layer's SQL on the database of the connection string "CAS"; values go in as @p0, @p1, ….</summary>
Friend Module Db
    Friend Function Connect() As NpgsqlConnection
        Dim cn As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("CAS").ConnectionString)
        cn.Open()
        Return cn
    End Function

    Friend Function Command(cn As NpgsqlConnection, sql As String, args() As Object) As NpgsqlCommand
        Dim cmd As New NpgsqlCommand(sql, cn)
        For i As Integer = 0 To args.Length - 1
            cmd.Parameters.AddWithValue("p" & i, If(args(i), DBNull.Value))
        Next
        Return cmd
    End Function

    Friend Function Table(sql As String, ParamArray args() As Object) As DataTable
        Dim dt As New DataTable
        Using cn As NpgsqlConnection = Connect(), cmd As NpgsqlCommand = Command(cn, sql, args), da As New NpgsqlDataAdapter(cmd)
            da.Fill(dt)
        End Using
        Return dt
    End Function

    ''' <summary>The first column of the first row as text; "" when there is none.</summary>
    Friend Function Text(sql As String, ParamArray args() As Object) As String
        Using cn As NpgsqlConnection = Connect(), cmd As NpgsqlCommand = Command(cn, sql, args)
            Return Convert.ToString(cmd.ExecuteScalar())
        End Using
    End Function

    ''' <summary>The up-to time that the page keeps as text (dd/MM/yyyy h:mm:ss tt).</summary>
    Friend Function ParseUpTo(upto As String) As Date
        Return Date.ParseExact(upto.Trim(), {"dd/MM/yyyy h:mm:ss tt", "dd/MM/yyyy"}, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.AllowInnerWhite)
    End Function
End Module

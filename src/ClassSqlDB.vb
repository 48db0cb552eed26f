Imports System.Data.SqlClient
Imports System.Configuration

Namespace Global.Manager.ClassSqlDB

    ''' <summary>
    ''' The connection to SQL Server. The connection string is the appSettings key "StringConexao"
    ''' of the program's .config, read again on each call, so a change saved by
    ''' ConfiguraBD.UpdateAppSettings takes effect at once. Each member opens and closes its own
    ''' connection; values always go as SqlParameter.
    ''' </summary>
    Public Class ClassSqlDB

        ''' <summary>
        ''' The appSettings key "StringConexao", read from the .config file itself: Mono's
        ''' ConfigurationManager.RefreshSection does not refresh ConfigurationManager.AppSettings.
        ''' </summary>
        Public Shared Function StringConexao() As String
            Dim Chave As KeyValueConfigurationElement = _
                ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None).AppSettings.Settings("StringConexao")
            If Chave Is Nothing Then Return ""
            Return Chave.Value
        End Function

        Private Shared Function Conexao() As SqlConnection
            Return New SqlConnection(StringConexao())
        End Function

        Private Shared Function Comando(ByVal con As SqlConnection, ByVal SQL As String, ByVal Parametros() As SqlParameter) As SqlCommand
            Dim cmd As New SqlCommand(SQL, con)
            For Each p As SqlParameter In Parametros
                ' Nothing (e.g. an empty field turned into Nothing) goes as NULL.
                If p.Value Is Nothing Then p.Value = DBNull.Value
                cmd.Parameters.Add(p)
            Next
            Return cmd
        End Function

        ''' <summary>Runs a query and returns its rows.</summary>
        Public Shared Function ConsultaTabela(ByVal SQL As String, ByVal ParamArray Parametros() As SqlParameter) As DataTable
            Dim Tabela As New DataTable
            Using con As SqlConnection = Conexao()
                Using da As New SqlDataAdapter(Comando(con, SQL, Parametros))
                    da.Fill(Tabela)
                End Using
            End Using
            Return Tabela
        End Function

        ''' <summary>Runs a command (INSERT, UPDATE, DELETE) and returns the rows affected.</summary>
        Public Shared Function ExecutaComando(ByVal SQL As String, ByVal ParamArray Parametros() As SqlParameter) As Integer
            Using con As SqlConnection = Conexao()
                con.Open()
                Using cmd As SqlCommand = Comando(con, SQL, Parametros)
                    Return cmd.ExecuteNonQuery()
                End Using
            End Using
        End Function

        ''' <summary>Runs a query and returns the first column of its first row (Nothing when none).</summary>
        Public Shared Function ExecutaEscalar(ByVal SQL As String, ByVal ParamArray Parametros() As SqlParameter) As Object
            Using con As SqlConnection = Conexao()
                con.Open()
                Using cmd As SqlCommand = Comando(con, SQL, Parametros)
                    Dim Valor As Object = cmd.ExecuteScalar()
                    If Valor Is DBNull.Value Then Return Nothing
                    Return Valor
                End Using
            End Using
        End Function

        ''' <summary>Runs an INSERT into a table with an IDENTITY column and returns the new code.</summary>
        Public Shared Function ExecutaIdentidade(ByVal SQL As String, ByVal ParamArray Parametros() As SqlParameter) As Integer
            Return CInt(ExecutaEscalar(SQL & "; SELECT SCOPE_IDENTITY()", Parametros))
        End Function

    End Class

End Namespace

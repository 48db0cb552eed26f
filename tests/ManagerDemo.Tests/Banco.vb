Imports System.Data.SqlClient
Imports System.IO
Imports System.Text.RegularExpressions

''' <summary>
''' The tests' database: the system database of the program's connection string (the test
''' stand-in that .ci/test starts), made anew from the program's creation script.
''' </summary>
Public Module Banco

    Private ReadOnly Property Conexao As SqlConnectionStringBuilder
        Get
            Return New SqlConnectionStringBuilder(Global.Manager.ClassSqlDB.ClassSqlDB.StringConexao())
        End Get
    End Property

    ''' <summary>Drops the system database, creates it again and runs the creation script on it.</summary>
    Public Sub Novo()
        Dim csb = Conexao
        Dim nome = csb.InitialCatalog
        csb.InitialCatalog = "master"
        SqlConnection.ClearAllPools()
        Using con As New SqlConnection(csb.ConnectionString)
            con.Open()
            Dim cmd As New SqlCommand("IF EXISTS (SELECT name FROM sys.databases WHERE name = '" & nome & "') DROP DATABASE [" & nome & "]", con)
            cmd.ExecuteNonQuery()
            cmd.CommandText = "CREATE DATABASE [" & nome & "]"
            cmd.ExecuteNonQuery()
        End Using
        Dim script = File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Script", "CriaBanco.sql"))
        For Each lote In Regex.Split(script, "^\s*GO\s*$", RegexOptions.Multiline Or RegexOptions.IgnoreCase)
            If lote.Trim() <> "" Then Executar(lote)
        Next
    End Sub

    ''' <summary>Runs a command on the system database.</summary>
    Public Function Executar(ByVal SQL As String, ByVal ParamArray Parametros() As SqlParameter) As Integer
        Return Global.Manager.ClassSqlDB.ClassSqlDB.ExecutaComando(SQL, Parametros)
    End Function

    ''' <summary>The rows of a query on the system database.</summary>
    Public Function Consultar(ByVal SQL As String, ByVal ParamArray Parametros() As SqlParameter) As DataTable
        Return Global.Manager.ClassSqlDB.ClassSqlDB.ConsultaTabela(SQL, Parametros)
    End Function

    ''' <summary>The first value of a query on the system database.</summary>
    Public Function Valor(ByVal SQL As String, ByVal ParamArray Parametros() As SqlParameter) As Object
        Return Global.Manager.ClassSqlDB.ClassSqlDB.ExecutaEscalar(SQL, Parametros)
    End Function
End Module

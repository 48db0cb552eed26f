Imports System.Data.SqlClient

Namespace Global.Manager.ClassManagerDAO

    ''' <summary>
    ''' Queries that several screens share (combos of attendants, sessions and payment types, the
    ''' stock of an item).
    ''' </summary>
    Public Class ClassManagerDAO

        ''' <summary>Active users (the attendants): CodUsuario, NomUsuario.</summary>
        Public Shared Function Usuarios() As DataTable
            Return Global.Manager.ClassSqlDB.ClassSqlDB.ConsultaTabela(
                "SELECT CodUsuario, NomUsuario FROM Usuario WHERE StaUsuario = 1 ORDER BY NomUsuario")
        End Function

        ''' <summary>
        ''' Sessions, newest first: CodMovimento, DatAbertura, DatFechamento, StaMovimento, QtdCarros,
        ''' ValTotalGeral. Status 0 gives all; 1 the open ones, 2 the closed ones, 3 those written off.
        ''' </summary>
        Public Shared Function Movimentos(Optional ByVal Status As Integer = 0) As DataTable
            Return Global.Manager.ClassSqlDB.ClassSqlDB.ConsultaTabela(
                "SELECT CodMovimento, DatAbertura, DatFechamento, StaMovimento, QtdCarros, ValTotalGeral " &
                "FROM Movimento WHERE (@StaMovimento = 0 OR StaMovimento = @StaMovimento) ORDER BY CodMovimento DESC",
                New SqlParameter("@StaMovimento", Status))
        End Function

        ''' <summary>Active payment types: CodTipoPagamento, NomTipoPagamento.</summary>
        Public Shared Function TiposPagamento() As DataTable
            Return Global.Manager.ClassSqlDB.ClassSqlDB.ConsultaTabela(
                "SELECT CodTipoPagamento, NomTipoPagamento FROM TipoPagamento WHERE StaTipoPagamento = 1 ORDER BY NomTipoPagamento")
        End Function

        ''' <summary>
        ''' Stock of an item: its entries ('E') less its exits ('S') in HistoricoEstoque. The one
        ''' place the stock is computed.
        ''' </summary>
        Public Shared Function ObterEstoque(ByVal CodItem As Integer) As Decimal
            Return CDec(Global.Manager.ClassSqlDB.ClassSqlDB.ExecutaEscalar(
                "SELECT ISNULL(SUM(CASE WHEN StaAcao = 'E' THEN QtdItem ELSE -QtdItem END), 0) FROM HistoricoEstoque WHERE CodItem = @CodItem",
                New SqlParameter("@CodItem", CodItem)))
        End Function

    End Class

End Namespace

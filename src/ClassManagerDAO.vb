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

        ''' <summary>How many of a session's comandas have the status (1 Aberta, 2 Fechada, 3 Cancelada).</summary>
        Public Shared Function QtdComandas(ByVal CodMovimento As Integer, ByVal StaComanda As Integer) As Integer
            Return CInt(Global.Manager.ClassSqlDB.ClassSqlDB.ExecutaEscalar(
                "SELECT COUNT(*) FROM Comanda WHERE CodMovimento = @CodMovimento AND StaComanda = @StaComanda",
                New SqlParameter("@CodMovimento", CodMovimento), New SqlParameter("@StaComanda", StaComanda)))
        End Function

        ''' <summary>
        ''' A session's figures: QtdComandas (all its comandas) and, of its closed comandas, QtdCarros,
        ''' ValDesconto, ValAcrescimo, ValTotalGeral, ValTroco (paid over the total) and ValPago.
        ''' </summary>
        Public Shared Function ResumoMovimento(ByVal CodMovimento As Integer) As DataRow
            Return Global.Manager.ClassSqlDB.ClassSqlDB.ConsultaTabela("SELECT COUNT(*) AS QtdComandas, " &
                "ISNULL(SUM(CASE WHEN StaComanda = 2 THEN 1 ELSE 0 END), 0) AS QtdCarros, " &
                "ISNULL(SUM(CASE WHEN StaComanda = 2 THEN ValDesconto ELSE 0 END), 0) AS ValDesconto, " &
                "ISNULL(SUM(CASE WHEN StaComanda = 2 THEN ValAcrescimo ELSE 0 END), 0) AS ValAcrescimo, " &
                "ISNULL(SUM(CASE WHEN StaComanda = 2 THEN ValTotal ELSE 0 END), 0) AS ValTotalGeral, " &
                "ISNULL(SUM(CASE WHEN StaComanda = 2 THEN ValPago - ValTotal ELSE 0 END), 0) AS ValTroco, " &
                "ISNULL(SUM(CASE WHEN StaComanda = 2 THEN ValPago ELSE 0 END), 0) AS ValPago " &
                "FROM Comanda WHERE CodMovimento = @CodMovimento", New SqlParameter("@CodMovimento", CodMovimento)).Rows(0)
        End Function

        ''' <summary>The items sold in a session's closed comandas: NomItem, QtdItem, ValTotal.</summary>
        Public Shared Function ItensVendidos(ByVal CodMovimento As Integer) As DataTable
            Return Global.Manager.ClassSqlDB.ClassSqlDB.ConsultaTabela("SELECT Item.NomItem, SUM(ComandaItem.QtdItem) AS QtdItem, SUM(ComandaItem.QtdItem * ComandaItem.ValItem) AS ValTotal " &
                "FROM ComandaItem INNER JOIN Comanda ON Comanda.CodComanda = ComandaItem.CodComanda INNER JOIN Item ON Item.CodItem = ComandaItem.CodItem " &
                "WHERE Comanda.CodMovimento = @CodMovimento AND Comanda.StaComanda = 2 GROUP BY Item.NomItem ORDER BY Item.NomItem", New SqlParameter("@CodMovimento", CodMovimento))
        End Function

        ''' <summary>A session's closed comandas per payment type: NomTipoPagamento, QtdComandas, ValTotal.</summary>
        Public Shared Function TotaisPorPagamento(ByVal CodMovimento As Integer) As DataTable
            Return Global.Manager.ClassSqlDB.ClassSqlDB.ConsultaTabela("SELECT TipoPagamento.NomTipoPagamento, COUNT(*) AS QtdComandas, SUM(Comanda.ValTotal) AS ValTotal " &
                "FROM Comanda INNER JOIN TipoPagamento ON TipoPagamento.CodTipoPagamento = Comanda.CodTipoPagamento " &
                "WHERE Comanda.CodMovimento = @CodMovimento AND Comanda.StaComanda = 2 GROUP BY TipoPagamento.NomTipoPagamento ORDER BY TipoPagamento.NomTipoPagamento", New SqlParameter("@CodMovimento", CodMovimento))
        End Function

        ''' <summary>A session's cash entries: CodLancamento, DesLancamento, ValLancamento, DatLancamento.</summary>
        Public Shared Function LancamentosMovimento(ByVal CodMovimento As Integer) As DataTable
            Return Global.Manager.ClassSqlDB.ClassSqlDB.ConsultaTabela("SELECT CodLancamento, DesLancamento, ValLancamento, DatLancamento FROM Lancamento WHERE CodMovimento = @CodMovimento ORDER BY CodLancamento",
                New SqlParameter("@CodMovimento", CodMovimento))
        End Function

    End Class

End Namespace

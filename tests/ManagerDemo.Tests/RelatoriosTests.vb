Imports System.Data.SqlClient
Imports System.IO
Imports System.Reflection
Imports System.Xml.Linq
Imports Manager.Demo

''' <summary>Closing report (frmRelFechamento), comanda query (frmConsultaComanda) and the explorer tree.</summary>
Public Class RelatoriosTests

    ' Sessions 1 and 2 closed on 10 and 11/03/2024, 3 closed before them, 4 open. Comandas (session,
    ' status, total; item "Lavagem" at 10 each): 1 (1, 2, 20), 2 (1, 2, 30), 3 (1, canceled),
    ' 4 (2, 2, 30), 5 (3, 2, 20), 6 (4, open). Entries: 10 in session 1, 5 in session 2.
    Private Shared Sub Dados()
        Banco.Novo()
        Banco.Executar("INSERT INTO Patio (NomPatio, StaPatio) VALUES ('Patio A', 1); INSERT INTO Box (NomBox, StaBox, ChkDefault) VALUES ('Box 1', 1, 0); " &
                       "INSERT INTO TipoPagamento (NomTipoPagamento, StaTipoPagamento) VALUES ('Dinheiro', 1); " &
                       "INSERT INTO Item (NomItem, StaItem, ValItem, ChkEstoque, ChkItemPendente) VALUES ('Lavagem', 1, 10, 0, 0)")
        For Each m In {New Object() {#3/10/2024 8:00#, #3/10/2024 20:00#, 2, 2, 50D}, New Object() {#3/11/2024 8:00#, #3/11/2024 20:00#, 2, 1, 30D},
                       New Object() {#2/1/2024 8:00#, #2/1/2024 20:00#, 3, 1, 20D}, New Object() {#3/12/2024 8:00#, Nothing, 1, 0, 0D}}
            Banco.Executar("INSERT INTO Movimento (DatAbertura, DatFechamento, StaMovimento, QtdCarros, ValTotalGeral) VALUES (@A, @F, @S, @Q, @V)",
                           New SqlParameter("@A", m(0)), New SqlParameter("@F", m(1)), New SqlParameter("@S", m(2)), New SqlParameter("@Q", m(3)), New SqlParameter("@V", m(4)))
        Next
        For Each c In {New Object() {1, 2, 20D}, New Object() {1, 2, 30D}, New Object() {1, 3, 10D}, New Object() {2, 2, 30D}, New Object() {3, 2, 20D}, New Object() {4, 1, 10D}}
            Dim cod = Banco.Valor("INSERT INTO Comanda (CodMovimento, CodPatio, CodBox, CodTipoPagamento, DatEntrada, StaComanda, ValTotal, ValPago) " &
                                  "VALUES (@M, 1, 1, 1, GETDATE(), @S, @V, @V); SELECT SCOPE_IDENTITY()", New SqlParameter("@M", c(0)), New SqlParameter("@S", c(1)), New SqlParameter("@V", c(2)))
            Banco.Executar("INSERT INTO ComandaItem (CodComanda, CodItem, QtdItem, ValItem, StaItemEntregue, DatComandaItem) VALUES (@C, 1, @Q, 10, 1, GETDATE())",
                           New SqlParameter("@C", CInt(cod)), New SqlParameter("@Q", c(2) / 10))
        Next
        Banco.Executar("INSERT INTO Lancamento (CodMovimento, DesLancamento, ValLancamento, DatLancamento) VALUES (1, 'Troco', 10, GETDATE()), (2, 'Gelo', 5, GETDATE())")
    End Sub

    ' Clicks Exportar and returns the number of rows (headers included) of the file the message names.
    Private Shared Function LinhasExportadas(ByVal Botao As Button) As Integer
        Botao.PerformClick()
        Dim Arquivo = UltimaMensagem().Replace("Planilha gravada em: ", "")
        Dim Linhas = XDocument.Load(Arquivo).Descendants("{urn:schemas-microsoft-com:office:spreadsheet}Row").Count
        File.Delete(Arquivo)
        Return Linhas
    End Function

    ' Opens a comanda by the double-click handler, checking it comes up read-only.
    Private Shared Sub AbreSomenteLeitura(ByVal Tela As Form, ByVal Handler As String, ByVal Args As Object(), ByVal CodComanda As String)
        Dim aberta As String = Nothing
        AoAbrir(Of frmComandaItem)(Sub(f)
                                       Assert.False(f.btnFechar.Enabled Or f.btnAdicionar.Enabled Or f.lstItens.Enabled)
                                       aberta = f.lblComanda.Text
                                   End Sub)
        Tela.GetType().GetMethod(Handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Tela, Args)
        Assert.Equal(CodComanda, aberta)
        Telas.frmComandaItem = Nothing
    End Sub

    <Fact>
    Public Sub RelatorioFechamentoSomaOPeriodoEUmFechamentoPorDuploClique()
        Dados()
        Tela.Executar(Sub()
                          Limpar()
                          Dim f = Telas.frmRelFechamento
                          f.Show()
                          f.dtIni.Value = #3/10/2024#
                          f.dtFim.Value = #3/11/2024#
                          f.btnPesquisar.PerformClick()
                          ' Sessions 1 and 2 only: 3 cars, 80 collected, comanda 3 canceled, items of closed comandas only.
                          Assert.Equal(2, f.dtgFechamento.Rows.Count)
                          Assert.Equal({"3", "80,00", "1", "4"}, {f.lblQtdComanda.Text, f.lblValor.Text, f.lblQtdCanceladas.Text, f.lblComandasTotal.Text})
                          Assert.Equal(8D, CDec(f.dtgItens.Rows(0).Cells("QtdItem").Value))
                          Assert.Equal(80D, CDec(f.dtgFormaPagamento.Rows(0).Cells("ValTotal").Value))
                          Assert.Equal(2, f.dtgLancamentos.Rows.Count)
                          Assert.Equal(3, LinhasExportadas(f.btnExcel))

                          Dim i = f.dtgFechamento.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("CodMovimento").Value = 2).Index
                          f.GetType().GetMethod("dtgFechamento_CellContentDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {f.dtgFechamento, New DataGridViewCellEventArgs(0, i)})
                          Assert.Equal(3D, CDec(f.dtgItens.Rows(0).Cells("QtdItem").Value))
                          Assert.Equal(30D, CDec(f.dtgFormaPagamento.Rows(0).Cells("ValTotal").Value))
                          Assert.Equal(1, f.dtgLancamentos.Rows.Count)
                          f.Close()
                      End Sub)
    End Sub

    <Fact>
    Public Sub ConsultaComandaFiltraPorMovimentoEStatusEAbreSomenteLeitura()
        Dados()
        Tela.Executar(Sub()
                          Limpar()
                          Dim f = Telas.frmConsultaComanda
                          f.Show()
                          Assert.Equal(5, f.cboMovimento.Items.Count)
                          Dim Codigos = Function() String.Join(",", f.dtgPesquisa.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("CodComanda").Value))
                          f.cboMovimento.SelectedValue = 1
                          f.btnPesquisar.PerformClick()
                          Assert.Equal("1,2,3", Codigos())
                          f.cboStatus.SelectedValue = 3
                          f.btnPesquisar.PerformClick()
                          Assert.Equal("3", Codigos())
                          f.cboMovimento.SelectedValue = 0
                          f.cboStatus.SelectedValue = 2
                          f.btnPesquisar.PerformClick()
                          Assert.Equal("1,2,4,5", Codigos())
                          Assert.Equal(5, LinhasExportadas(f.btnExcel))
                          f.txtBox.Text = "Outro"
                          f.btnPesquisar.PerformClick()
                          Assert.Equal("", Codigos())
                          f.btnLimpar.PerformClick()
                          f.btnPesquisar.PerformClick()
                          AbreSomenteLeitura(f, "dtgPesquisa_CellContentDoubleClick", {f.dtgPesquisa, New DataGridViewCellEventArgs(0, 3)}, "5")
                          f.Close()
                      End Sub)
    End Sub

    <Fact>
    Public Sub ExplorerMostraOsMovimentosPorMesComSuasComandas()
        Dados()
        Tela.Executar(Sub()
                          Limpar()
                          Dim f = Telas.frmManagerExplorer
                          f.Show()
                          Dim Movimentos = f.TreeView.Nodes(0).Nodes.Cast(Of TreeNode).First(Function(n) n.Text = "Movimentos")
                          Dim Marco = Movimentos.Nodes("2024").Nodes("Março")
                          Assert.Equal({"Movimento 4 - 12/03/2024", "Movimento 2 - 11/03/2024", "Movimento 1 - 10/03/2024"}, Marco.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
                          Assert.Equal("Movimento 3 - 01/02/2024", Movimentos.Nodes("2024").Nodes("Fevereiro").Nodes(0).Text)
                          Dim Comandas = Marco.Nodes(2).Nodes
                          Assert.Equal({"1", "2", "3"}, Comandas.Cast(Of TreeNode).Select(Function(n) n.Text))
                          AbreSomenteLeitura(f, "TreeView_NodeMouseDoubleClick", {f.TreeView, New TreeNodeMouseClickEventArgs(Comandas(1), MouseButtons.Left, 2, 0, 0)}, "2")
                          f.Close()
                      End Sub)
    End Sub
End Class

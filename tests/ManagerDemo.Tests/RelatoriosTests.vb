Imports System.Data.SqlClient
Imports System.IO
Imports System.Xml.Linq
Imports Manager.Demo

''' <summary>Closing report (frmRelFechamento), comanda query (frmConsultaComanda) and the explorer tree.</summary>
Public Class RelatoriosTests

    ' Made through the main window, the comanda and closing the cash: session 1 with comandas 1 (2
    ' Lavagem at 10, closed), 2 (3, closed), 3 (canceled) and an entry of 10; session 2 with comanda
    ' 4 (3, closed) and an entry of 5; both closed today; session 3 open with comanda 5.
    Private Shared Sub Dados()
        Banco.Novo()
        Banco.Executar("INSERT INTO Patio (NomPatio, StaPatio) VALUES ('Patio A', 1); INSERT INTO Box (NomBox, StaBox) VALUES ('Box 1', 1), ('Box 2', 1); " &
                       "INSERT INTO PatioBox (CodPatio, CodBox, StaPatioBox) VALUES (1, 1, 1), (1, 2, 1); " &
                       "INSERT INTO TipoPagamento (NomTipoPagamento, StaTipoPagamento) VALUES ('Dinheiro', 1); INSERT INTO Item (NomItem, StaItem, ValItem) VALUES ('Lavagem', 1, 10)")
        ' The third call leaves comanda 3 open on Box 1 through btnFechar instead of
        ' btnFecharComanda, so the cancel dialog below has an open comanda to cancel.
        Comanda(1, 2) : Comanda(2, 3) : Comanda(1, 1, False)
        ' The steps are queued before the menu click because the menu opens frmCancelarComanda
        ' with ShowDialog, which blocks; the timer in Tela runs them once the dialog is visible.
        AoAbrir(Of frmCancelarComanda)(Sub(f)
                                           f.cboPatioDe.SelectedIndex = 0
                                           f.btnGravar.PerformClick()
                                       End Sub)
        Telas.Inicial.mnuCancelarComanda.PerformClick()
        ' Both entries are inserted directly with GETDATE(), so they carry today's date: the 10 is
        ' booked on session 1 and the 5 on session 2.
        Banco.Executar("INSERT INTO Lancamento (CodMovimento, DesLancamento, ValLancamento, DatLancamento) VALUES (1, 'Troco', 10, GETDATE()), (2, 'Gelo', 5, GETDATE())")
        ' Any confirmation prompt here gets its first button (Yes or OK), because no Responder
        ' answers were queued after Limpar.
        FecharCaixa()
        Comanda(2, 3) : FecharCaixa()
        Comanda(1, 1, False)
    End Sub

    ''' <summary>
    ''' Fechar True settles the comanda with payment, while False only closes the window and leaves
    ''' the comanda open on its box.
    ''' </summary>
    Private Shared Sub Comanda(ByVal CodBox As Integer, ByVal Qtd As Integer, Optional ByVal Fechar As Boolean = True)
        ' Show and Atualizar make sure the box buttons exist and match the database before one is
        ' searched for.
        Telas.Inicial.Show()
        Telas.Inicial.Atualizar()
        ' These steps are queued before the box button is clicked, since that button opens
        ' frmComandaItem modally.
        AoAbrir(Of frmComandaItem)(Sub(f)
                                       f.txtNome.Text = "Cliente"
                                       f.lstItens.SelectedValue = 1
                                       f.txtQtd.Value = Qtd
                                       f.btnAdicionar.PerformClick()
                                       ' The amount paid is Qtd times the Lavagem price of 10, so
                                       ' Comanda(2, 3) pays FormatNumber(30, 2).
                                       f.txtValor.Text = FormatNumber(Qtd * 10, 2)
                                       f.cboTipoPagamento.SelectedValue = 1
                                       If Fechar Then f.btnFecharComanda.PerformClick() Else f.btnFechar.PerformClick()
                                   End Sub)
        ' Find with True also searches nested containers, and (0) throws if no button with that
        ' name exists.
        CType(Telas.Inicial.Controls.Find("btnBox1_" & CodBox, True)(0), Button).PerformClick()
    End Sub

    Private Shared Sub FecharCaixa()
        Telas.frmFecharCaixa.Show()
        Telas.frmFecharCaixa.btnGravar.PerformClick()
        Telas.frmFecharCaixa.Close()
    End Sub

    ' Clicks Exportar and returns the number of rows (headers included) of the file the message names.
    Private Shared Function LinhasExportadas(ByVal Botao As Button) As Integer
        Botao.PerformClick()
        ' The message reads "Planilha gravada em: " followed by the path, so removing the prefix
        ' leaves only the file name.
        Dim Arquivo = UltimaMensagem().Replace("Planilha gravada em: ", "")
        ' Rows are counted in the SpreadsheetML namespace anywhere in the document, so the header
        ' row is counted too.
        Dim Linhas = XDocument.Load(Arquivo).Descendants("{urn:schemas-microsoft-com:office:spreadsheet}Row").Count
        ' The file is deleted so that repeated runs leave no exported sheets behind.
        File.Delete(Arquivo)
        Return Linhas
    End Function

    ' Opens a comanda by a double-click, checking it comes up read-only.
    Private Shared Sub AbreSomenteLeitura(ByVal Abrir As Action, ByVal CodComanda As String)
        Dim aberta As String = Nothing
        AoAbrir(Of frmComandaItem)(Sub(f)
                                       ' Or evaluates all three flags, so the assert passes only
                                       ' when every one of them is disabled.
                                       Assert.False(f.btnFechar.Enabled Or f.btnAdicionar.Enabled Or f.lstItens.Enabled)
                                       aberta = f.lblComanda.Text
                                   End Sub)
        Abrir()
        Assert.Equal(CodComanda, aberta)
        ' This drops the default instance so that a later test gets a fresh frmComandaItem.
        Telas.frmComandaItem = Nothing
    End Sub

    <Fact>
    Public Sub RelatorioFechamentoSomaOPeriodoEUmFechamentoPorDuploClique()
        Tela.Executar(Sub()
                          Limpar()
                          Dados()
                          Dim f = Telas.frmRelFechamento
                          f.Show()
                          ' Both sessions were closed today, so a range limited to yesterday must
                          ' return nothing.
                          f.dtIni.Value = Today.AddDays(-1)
                          f.dtFim.Value = Today.AddDays(-1)
                          f.btnPesquisar.PerformClick()
                          Assert.Equal(0, f.dtgFechamento.Rows.Count)
                          f.dtFim.Value = Today
                          f.btnPesquisar.PerformClick()
                          ' Sessions 1 and 2: 3 cars, 80 collected, comanda 3 canceled, items of closed comandas only.
                          Assert.Equal(2, f.dtgFechamento.Rows.Count)
                          ' The values are 20+30+30 = 80 from comandas 1, 2 and 4; comanda 5 is in
                          ' the open session and is left out.
                          Assert.Equal({"3", "80,00", "1", "4"}, {f.lblQtdComanda.Text, f.lblValor.Text, f.lblQtdCanceladas.Text, f.lblComandasTotal.Text})
                          ' 2+3+3 = 8; the single Lavagem of canceled comanda 3 is not counted.
                          Assert.Equal(8D, CDec(f.dtgItens.Rows(0).Cells("QtdItem").Value))
                          Assert.Equal(80D, CDec(f.dtgFormaPagamento.Rows(0).Cells("ValTotal").Value))
                          ' The two rows are the Troco of 10 and the Gelo of 5.
                          Assert.Equal(2, f.dtgLancamentos.Rows.Count)
                          ' 3 = a header row plus one row for each of the two sessions.
                          Assert.Equal(3, LinhasExportadas(f.btnExcel))

                          ' The row is found by its CodMovimento, so the test does not depend on
                          ' the order of the grid.
                          Dim i = f.dtgFechamento.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("CodMovimento").Value = 2).Index
                          ' After the double-click, the grids show only session 2: comanda 4 with
                          ' 3 items and 30, plus its single entry of 5.
                          DuploClique(f, f.dtgFechamento, i)
                          Assert.Equal(3D, CDec(f.dtgItens.Rows(0).Cells("QtdItem").Value))
                          Assert.Equal(30D, CDec(f.dtgFormaPagamento.Rows(0).Cells("ValTotal").Value))
                          Assert.Equal(1, f.dtgLancamentos.Rows.Count)
                          f.Close()
                      End Sub)
    End Sub

    <Fact>
    Public Sub ConsultaComandaFiltraPorMovimentoEStatusEAbreSomenteLeitura()
        Tela.Executar(Sub()
                          Limpar()
                          Dados()
                          Dim f = Telas.frmConsultaComanda
                          f.Show()
                          ' The four entries are the three sessions plus a value-0 entry, which
                          ' searches across all sessions.
                          Assert.Equal(4, f.cboMovimento.Items.Count)
                          Dim Codigos = Function() String.Join(",", f.dtgPesquisa.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("CodComanda").Value))
                          f.cboMovimento.SelectedValue = 1
                          f.btnPesquisar.PerformClick()
                          Assert.Equal("1,2,3", Codigos())
                          ' Status 3 keeps only comanda 3, the canceled one.
                          f.cboStatus.SelectedValue = 3
                          f.btnPesquisar.PerformClick()
                          Assert.Equal("3", Codigos())
                          f.cboMovimento.SelectedValue = 0
                          ' Status 2 across all sessions gives the closed comandas 1, 2 and 4;
                          ' open comanda 5 is excluded.
                          f.cboStatus.SelectedValue = 2
                          f.btnPesquisar.PerformClick()
                          Assert.Equal("1,2,4", Codigos())
                          ' 4 = a header row plus the three comandas listed.
                          Assert.Equal(4, LinhasExportadas(f.btnExcel))
                          ' No box matches "Outro", so the grid ends up empty.
                          f.txtBox.Text = "Outro"
                          f.btnPesquisar.PerformClick()
                          Assert.Equal("", Codigos())
                          f.btnLimpar.PerformClick()
                          f.btnPesquisar.PerformClick()
                          AbreSomenteLeitura(Sub() DuploClique(f, f.dtgPesquisa, 2), "4")
                          f.Close()
                      End Sub)
    End Sub

    <Fact>
    Public Sub ExplorerMostraOsMovimentosPorMesComSuasComandas()
        Tela.Executar(Sub()
                          Limpar()
                          Dados()
                          Dim f = Telas.frmManagerExplorer
                          f.Show()
                          ' "Movimentos" is a child of the first root node, found by its text.
                          Dim Movimentos = f.TreeView.Nodes(0).Nodes.Cast(Of TreeNode).First(Function(n) n.Text = "Movimentos")
                          ' The year node is reached by its key, the year as a string, and its
                          ' first child is the current month.
                          Dim Mes = Movimentos.Nodes(Today.Year.ToString).Nodes(0)
                          Assert.Equal(StrConv(MonthName(Today.Month), VbStrConv.ProperCase), Mes.Text)
                          ' Sessions are listed newest first, and all three are dated today.
                          Assert.Equal({3, 2, 1}.Select(Function(m) "Movimento " & m & " - " & Format(Today, "dd/MM/yyyy")), Mes.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
                          ' Nodes(2) is session 1, so its comandas include canceled comanda 3.
                          Dim Comandas = Mes.Nodes(2).Nodes
                          Assert.Equal({"1", "2", "3"}, Comandas.Cast(Of TreeNode).Select(Function(n) n.Text))
                          ' The private handler is invoked with a click count of 2 on the node of
                          ' comanda 2, as a double-click would raise it.
                          AbreSomenteLeitura(Sub() Evento(f, "TreeView_NodeMouseDoubleClick", f.TreeView, New TreeNodeMouseClickEventArgs(Comandas(1), MouseButtons.Left, 2, 0, 0)), "2")
                          f.Close()
                      End Sub)
    End Sub
End Class

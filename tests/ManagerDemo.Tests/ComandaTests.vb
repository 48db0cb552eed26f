Imports System.Data.SqlClient
Imports Manager.Demo

''' <summary>The yard of the main window, the comanda (frmComandaItem) and its side screens.</summary>
Public Class ComandaTests

    ''' <summary>A patio with two boxes; items: 1 Refri (stock), 2 Lanche (compound: 2 × 3 Pao), 3 Pao (stock), 4 Lavagem (no stock).</summary>
    Private Shared Sub Patio()
        ' The tests use box codes 1 and 2, item codes 1 to 4 and payment type 1, and rely on rows
        ' being numbered in the order inserted.
        Banco.Novo()
        ' Lanche has StaItem 5 and a recipe row taking 2 of item 3 (Pao) per unit. Refri and Pao
        ' have ChkEstoque 1, so they move stock; Lanche and Lavagem have 0.
        For Each s In {"INSERT INTO Patio (NomPatio, StaPatio) VALUES ('Patio A', 1)",
                         "INSERT INTO Box (NomBox, StaBox) VALUES ('Box 1', 1)", "INSERT INTO Box (NomBox, StaBox) VALUES ('Box 2', 1)",
                         "INSERT INTO PatioBox (CodPatio, CodBox, StaPatioBox) VALUES (1, 1, 1)", "INSERT INTO PatioBox (CodPatio, CodBox, StaPatioBox) VALUES (1, 2, 1)",
                         "INSERT INTO Item (NomItem, StaItem, ValItem, ChkEstoque) VALUES ('Refri', 1, 5, 1)",
                         "INSERT INTO Item (NomItem, StaItem, ValItem, ChkEstoque) VALUES ('Lanche', 5, 10, 0)",
                         "INSERT INTO Item (NomItem, StaItem, ValItem, ChkEstoque) VALUES ('Pao', 1, 1, 1)",
                         "INSERT INTO Item (NomItem, StaItem, ValItem, ChkEstoque) VALUES ('Lavagem', 1, 20, 0)",
                         "INSERT INTO ItemComposto (CodItemDerivado, CodItem, QtdPreparo) VALUES (2, 3, 2)",
                         "INSERT INTO TipoPagamento (NomTipoPagamento, StaTipoPagamento) VALUES ('Dinheiro', 1)",
                         "INSERT INTO Usuario (NomUsuario, StaUsuario) VALUES ('Ana', 1)"}
            Banco.Executar(s)
        Next
    End Sub

    ''' <summary>Clicks a box of the yard; Passos run on the comanda it shows.</summary>
    Private Shared Sub AbrirBox(ByVal CodBox As Integer, ByVal Passos As Action(Of frmComandaItem))
        ' The main window is shown and refreshed before its box button is looked up. The steps are
        ' registered before the click that opens the comanda.
        Telas.Inicial.Show()
        Telas.Inicial.Atualizar()
        AoAbrir(Of frmComandaItem)(Passos)
        CType(Telas.Inicial.Controls.Find("btnBox1_" & CodBox, True)(0), Button).PerformClick()
    End Sub

    ''' <summary>
    ''' Picks an item by code, sets the quantity and presses Adicionar, as a user would.
    ''' </summary>
    Private Shared Sub Adicionar(ByVal f As frmComandaItem, ByVal CodItem As Integer, ByVal Qtd As Integer)
        f.lstItens.SelectedValue = CodItem
        f.txtQtd.Value = Qtd
        f.btnAdicionar.PerformClick()
    End Sub

    <Fact>
    Public Sub BoxLivreAbreComandaQueOcupaOBox()
        Tela.Executar(Sub()
                          Limpar()
                          Patio()
                          AbrirBox(1, Sub(f)
                                          Assert.Equal("Box 1", f.lblBox.Text)
                                          Assert.Equal("Patio A", f.lblPatio.Text)
                                          f.txtNome.Text = "Joao"
                                          ' 2 × Lavagem at 20,00 = 40,00.
                                          Adicionar(f, 4, 2)
                                          Assert.Equal("40,00", f.lblTotal.Text)
                                          ' Closing without paying keeps the comanda open with
                                          ' status 1.
                                          f.btnFechar.PerformClick()
                                      End Sub)
                          Dim c = Banco.Consultar("SELECT * FROM Comanda").Rows(0)
                          Assert.Equal("Joao", c("NomCliente"))
                          Assert.Equal(1, CInt(c("StaComanda")))
                          Assert.Equal(40D, CDec(c("ValTotal")))
                          ' Opening the first comanda also leaves exactly one open movement.
                          Assert.Equal(1, CInt(Banco.Valor("SELECT COUNT(*) FROM Movimento WHERE StaMovimento = 1")))
                          Dim b = Telas.Inicial.Controls.Find("btnBox1_1", True)(0)
                          Assert.Contains("Joao", b.Text)
                          ' One car is in the yard, and one of the two boxes is still free.
                          Assert.Equal("1", Telas.Inicial.lblQtdPatio.Text)
                          Assert.Equal("1", Telas.Inicial.lblBoxDisponivel.Text)
                          ' The taken box shows the same comanda again, in the same window.
                          AbrirBox(1, Sub(f)
                                          Assert.Equal("Joao", f.txtNome.Text)
                                          Assert.Equal("40,00", f.lblTotal.Text)
                                          Assert.True(f.btnAdicionar.Enabled)
                                      End Sub)
                          ' Reopening the taken box did not create a second comanda.
                          Assert.Equal(1, CInt(Banco.Valor("SELECT COUNT(*) FROM Comanda")))
                      End Sub)
    End Sub

    <Fact>
    Public Sub ItensMovemEstoqueETotalComDescontoETaxa()
        Tela.Executar(Sub()
                          Limpar()
                          Patio()
                          AbrirBox(1, Sub(f)
                                          Adicionar(f, 1, 2)
                                          Adicionar(f, 2, 1)
                                          Adicionar(f, 4, 1)
                                          ' 2 Refri (10) + 1 Lanche (10) + 1 Lavagem (20) = 40.
                                          Assert.Equal("40,00", f.lblTotal.Text)
                                          f.porDesconto.Value = 10
                                          ' The Leave handler is called directly so that the 10%
                                          ' turns into the discount.
                                          f.porDesconto_Leave(Nothing, Nothing)
                                          f.chkPorcentagemA.Checked = False
                                          f.txtAcrescimo.Text = "3,00"
                                          f.btnCalcular.PerformClick()
                                          ' 40 − 4 (10%) + 3 = 39.
                                          Assert.Equal("39,00", f.lblTotal.Text)
                                          ' Removing the 10,00 of Refri: 30 less 10% plus 3.
                                          ' A double-click on the order removes its line, as Remover does.
                                          f.dtgPedido.CurrentCell = f.dtgPedido.Rows(0).Cells("NomItem")
                                          DuploClique(f, f.dtgPedido, 0)
                                          Assert.Equal("30,00", f.lblTotal.Text)
                                          ' A percentage set back to 0 leaves no discount.
                                          f.porDesconto.Value = 0
                                          f.btnCalcular.PerformClick()
                                          ' 30 + 3 of surcharge = 33.
                                          Assert.Equal("33,00", f.lblTotal.Text)
                                          ' A typed discount after the percentage stays as typed when an item is added.
                                          f.chkPorcentagemD.Checked = False
                                          f.txtValor.Text = "60,00"
                                          f.txtDesconto.Text = "1,00"
                                          ' The change follows the new total when the discount is left and when an item is added.
                                          Evento(f, "txtDesconto_Leave", f.txtDesconto, EventArgs.Empty)
                                          Assert.Equal({"32,00", "28,00"}, {f.lblTotal.Text, f.lblTroco.Text})
                                          Adicionar(f, 4, 1)
                                          ' Another Lavagem gives 50 − 1 + 3 = 52 and 60 − 52 = 8.
                                          ' The typed 1,00 is kept, not recomputed as a
                                          ' percentage.
                                          Assert.Equal({"52,00", "8,00"}, {f.lblTotal.Text, f.lblTroco.Text})
                                      End Sub)
                          ' Ordered by CodHistorico, each row gives item code, action letter and
                          ' quantity, joined as 1S2 and so on.
                          Dim h = Banco.Consultar("SELECT CodItem, StaAcao, QtdItem FROM HistoricoEstoque ORDER BY CodHistorico").Rows.Cast(Of DataRow)
                          ' Refri out and back, the compound Lanche takes 2 Pao, Lavagem keeps no stock.
                          Assert.Equal("1S2 3S2 1E2", String.Join(" ", h.Select(Function(r) r("CodItem") & r("StaAcao") & CInt(r("QtdItem")))))
                          ' Pao had no stock entered, so the 2 taken for the Lanche leave it at
                          ' −2.
                          Assert.Equal(-2D, Global.Manager.ClassManagerDAO.ClassManagerDAO.ObterEstoque(3))
                      End Sub)
    End Sub

    <Fact>
    Public Sub FecharRecusaPagamentoCurtoESemTipoEFechaComBom()
        Tela.Executar(Sub()
                          Limpar()
                          Patio()
                          AbrirBox(2, Sub(f)
                                          f.txtNome.Text = "Maria"
                                          Adicionar(f, 4, 1)
                                          ' 10,00 is less than the 20,00 total, so closing is
                                          ' refused.
                                          f.txtValor.Text = "10,00"
                                          f.btnFecharComanda.PerformClick()
                                          Assert.StartsWith("Voce nao informou", UltimaMensagem())
                                          f.txtValor.Text = "25,00"
                                          ' The amount is enough, but with no payment type closing
                                          ' is still refused.
                                          f.btnFecharComanda.PerformClick()
                                          Assert.Equal("Selecione um tipo de pagamento na comanda deste cliente!", UltimaMensagem())
                                          f.cboTipoPagamento.SelectedValue = 1
                                          f.btnFecharComanda.PerformClick()
                                          Assert.Equal("Comanda fechada com sucesso!", UltimaMensagem())
                                      End Sub)
                          Dim c = Banco.Consultar("SELECT * FROM Comanda").Rows(0)
                          ' A closed comanda has status 2, its payment type and amount paid
                          ' stored, and an exit time set.
                          Assert.Equal(2, CInt(c("StaComanda")))
                          Assert.Equal(1, CInt(c("CodTipoPagamento")))
                          Assert.Equal(25D, CDec(c("ValPago")))
                          Assert.False(IsDBNull(c("DatSaida")))
                          ' Closing frees box 2, so both boxes are available again.
                          Assert.Equal("2", Telas.Inicial.lblBoxDisponivel.Text)
                      End Sub)
    End Sub

    <Fact>
    Public Sub CupomTemItensETotal()
        ' The receipt for port COM1 lands in this file. Any old copy is removed first, so the
        ' check reads only this run's output.
        Dim arquivo = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Impressora", "COM1.txt")
        If IO.File.Exists(arquivo) Then IO.File.Delete(arquivo)
        Tela.Executar(Sub()
                          Limpar()
                          Patio()
                          ' The configured port, header line and footer line all show up in the
                          ' receipt.
                          Banco.Executar("INSERT INTO Configuracao (Chave, Valor) VALUES ('cboPortaComunicacao', 'COM1'), ('txtLinhaCabecalho1', 'Lava Rapido'), ('txtLinhaRodape1', 'Volte sempre')")
                          AbrirBox(1, Sub(f)
                                          Adicionar(f, 4, 2)
                                          f.btnImprimir.PerformClick()
                                          Assert.Equal("Cupom impresso com sucesso!", UltimaMensagem())
                                      End Sub)
                      End Sub)
        Dim cupom = IO.File.ReadAllText(arquivo)
        ' Header, box, item, the 2 × 20,00 line, the total and the footer must all appear.
        For Each trecho In {"Lava Rapido", "Box: Box 1", "Lavagem", "2 x 20,00 = 40,00", "Total: R$ 40,00", "Volte sempre"}
            Assert.Contains(trecho, cupom)
        Next
    End Sub

    <Fact>
    Public Sub ItemOutrosEntraNaComanda()
        Tela.Executar(Sub()
                          Limpar()
                          Patio()
                          AbrirBox(1, Sub(f)
                                          ' frmAddOutros adds to the comanda that is open behind
                                          ' it.
                                          Telas.frmAddOutros.Show()
                                          Telas.frmAddOutros.txtItem.Text = "Cera"
                                          Telas.frmAddOutros.txtValor.Text = "7,50"
                                          Telas.frmAddOutros.chkAdd.Checked = True
                                          Telas.frmAddOutros.txtQtdInc.Value = 2
                                          ' 7,50 × 2 = 15,00, added as a new line named Cera.
                                          Telas.frmAddOutros.btnAdd.PerformClick()
                                          Assert.Equal("15,00", f.lblTotal.Text)
                                          Assert.Equal("Cera", f.dtgPedido.Rows(0).Cells("NomItem").Value)
                                      End Sub)
                          ' The free-text item is saved in Item with StaItem 6.
                          Assert.Equal(6, CInt(Banco.Valor("SELECT StaItem FROM Item WHERE NomItem = 'Cera'")))
                      End Sub)
    End Sub

    <Fact>
    Public Sub ClienteAchadoPelaPlacaEPeloNome()
        Tela.Executar(Sub()
                          Limpar()
                          Patio()
                          ' A comanda is written directly for box 2 with plate ABC-1234.
                          Banco.Executar("INSERT INTO Comanda (CodMovimento, CodPatio, CodBox, NomCliente, DesPlaca, DatEntrada, StaComanda) VALUES (1, 1, 2, 'Pedro', 'ABC-1234', GETDATE(), 1)")
                          Dim b = Telas.frmBuscaCliente
                          b.Show()
                          ' The plate typed without the hyphen still finds it. SubItem 3 holds the
                          ' client name.
                          b.txtPlaca.Text = "ABC1234"
                          b.btnBusca.PerformClick()
                          Assert.Equal("Pedro", b.ListViewResult.Items(0).SubItems(3).Text)
                          b.optPessoas.Checked = True
                          ' The name search uses optPessoas. Lowercase "ped" still matches Pedro,
                          ' and SubItem 2 holds the box.
                          b.txtNome.Text = "ped"
                          b.btnBusca.PerformClick()
                          Assert.Equal("Box 2", b.ListViewResult.Items.Cast(Of ListViewItem).Single().SubItems(2).Text)
                          ' A click on the Cliente header sorts the results by that column.
                          Banco.Executar("INSERT INTO Comanda (CodMovimento, CodPatio, CodBox, NomCliente, DesPlaca, DatEntrada, StaComanda) VALUES (1, 1, 1, 'Abel', 'XYZ-9876', GETDATE(), 1)")
                          ' "e" matches both Pedro and Abel.
                          b.txtNome.Text = "e"
                          b.btnBusca.PerformClick()
                          ' OnColumnClick is protected, so reflection raises ColumnClick for
                          ' column 3, the client name, as a header click would.
                          GetType(ListView).GetMethod("OnColumnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(b.ListViewResult, {New ColumnClickEventArgs(3)})
                          ' Abel now comes before Pedro, sorted ascending by client.
                          Assert.Equal({"Abel", "Pedro"}, b.ListViewResult.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(3).Text).ToArray())
                          b.Close()
                      End Sub)
    End Sub
End Class

Imports Manager.Demo

''' <summary>Yard operations: cancel a comanda, move a client, deactivate/activate boxes, pending items.</summary>
Public Class PatioTests

    ''' <summary>
    ''' Patio 1 with Box 1 (an open comanda: Refri x2 with stock, Lanche x1 consuming 2 Pão, Lavagem
    ''' pending) and Box 2 free; the yard's counts as the main window shows them.
    ''' </summary>
    Private Shared Sub Patio()
        Banco.Novo()
        Banco.Executar("INSERT INTO Patio (NomPatio, StaPatio) VALUES ('Patio 1', 1);" &
            "INSERT INTO Box (NomBox, StaBox) VALUES ('Box 1', 1); INSERT INTO Box (NomBox, StaBox) VALUES ('Box 2', 1);" &
            "INSERT INTO PatioBox (CodPatio, CodBox, StaPatioBox) VALUES (1, 1, 1); INSERT INTO PatioBox (CodPatio, CodBox, StaPatioBox) VALUES (1, 2, 1);" &
            "INSERT INTO Item (NomItem, StaItem, ValItem, ChkEstoque) VALUES ('Refri', 1, 5, 1); INSERT INTO Item (NomItem, StaItem, ValItem, ChkEstoque) VALUES ('Pão', 1, 1, 1);" &
            "INSERT INTO Item (NomItem, StaItem, ValItem, ChkEstoque) VALUES ('Lanche', 5, 10, 1); INSERT INTO Item (NomItem, StaItem, ValItem, ChkItemPendente) VALUES ('Lavagem', 1, 30, 1);" &
            "INSERT INTO ItemComposto (CodItemDerivado, CodItem, QtdPreparo) VALUES (3, 2, 2);" &
            "INSERT INTO HistoricoEstoque (CodItem, QtdItem, StaAcao, DatHistorico) VALUES (1, 10, 'E', GETDATE()); INSERT INTO HistoricoEstoque (CodItem, QtdItem, StaAcao, DatHistorico) VALUES (2, 10, 'E', GETDATE());" &
            "INSERT INTO Usuario (NomUsuario, StaUsuario) VALUES ('Ana', 1); INSERT INTO Movimento (DatAbertura, StaMovimento) VALUES (GETDATE(), 1);" &
            "INSERT INTO Comanda (CodMovimento, CodPatio, CodBox, CodUsuario, DatEntrada, StaComanda) VALUES (1, 1, 1, 1, GETDATE(), 1);" &
            "INSERT INTO ComandaItem (CodComanda, CodItem, QtdItem, ValItem, StaItemEntregue, DatComandaItem) VALUES (1, 1, 2, 5, 1, GETDATE());" &
            "INSERT INTO ComandaItem (CodComanda, CodItem, QtdItem, ValItem, StaItemEntregue, DatComandaItem) VALUES (1, 3, 1, 10, 1, GETDATE());" &
            "INSERT INTO ComandaItem (CodComanda, CodItem, QtdItem, ValItem, StaItemEntregue, DatComandaItem) VALUES (1, 4, 1, 30, 0, GETDATE());" &
            "INSERT INTO HistoricoEstoque (CodItem, QtdItem, StaAcao, DatHistorico) VALUES (1, 2, 'S', GETDATE()); INSERT INTO HistoricoEstoque (CodItem, QtdItem, StaAcao, DatHistorico) VALUES (2, 2, 'S', GETDATE())")
        Telas.Inicial.lblQtdPatio.Text = "1"
        Telas.Inicial.lblBoxDisponivel.Text = "1"
        Telas.Inicial.Atualizar()
    End Sub

    Private Shared Function Estoque(ByVal CodItem As Integer) As Decimal
        Return Global.Manager.ClassManagerDAO.ClassManagerDAO.ObterEstoque(CodItem)
    End Function

    Private Shared Sub Escolher(ByVal cbo As ComboBox, ByVal Texto As String)
        cbo.SelectedIndex = cbo.FindStringExact(Texto)
        Assert.NotEqual(-1, cbo.SelectedIndex)
    End Sub

    <Fact>
    Public Sub CancelarComandaLiberaBoxEDevolveEstoque()
        Tela.Executar(Sub()
                          Limpar()
                          Patio()
                          AoAbrir(Of frmCancelarComanda)(Sub(f)
                                                             Escolher(f.cboPatioDe, "Patio 1 / Box 1")
                                                             f.btnGravar.PerformClick()
                                                             Assert.Equal(0, f.cboPatioDe.Items.Count)
                                                         End Sub)
                          Telas.Inicial.mnuCancelarComanda.PerformClick()
                          Assert.Equal(3, CInt(Banco.Valor("SELECT StaComanda FROM Comanda WHERE CodComanda = 1")))
                          Assert.Equal(10D, Estoque(1))
                          Assert.Equal(10D, Estoque(2))
                          Assert.Equal(0D, Estoque(3)) ' a compound item gives back its parts, not itself
                      End Sub)
    End Sub

    <Fact>
    Public Sub AlterarCarroBoxMudaOClienteDeBox()
        Tela.Executar(Sub()
                          Limpar()
                          Patio()
                          AoAbrir(Of frmAlterarCarroBox)(Sub(f)
                                                             Assert.Equal(1, f.cboPatioPara.Items.Count)
                                                             Escolher(f.cboPatioDe, "Patio 1 / Box 1")
                                                             Escolher(f.cboPatioPara, "Patio 1 / Box 2")
                                                             f.btnGravar.PerformClick()
                                                             Assert.Equal("Troca efetuada com sucesso!", UltimaMensagem())
                                                             Escolher(f.cboPatioPara, "Patio 1 / Box 1")
                                                         End Sub)
                          Telas.Inicial.mnuAlterarCarroBox.PerformClick()
                          Assert.Equal(2, CInt(Banco.Valor("SELECT CodBox FROM Comanda WHERE CodComanda = 1")))
                      End Sub)
    End Sub

    <Fact>
    Public Sub DesativarBoxSaiDoPatioEVoltaAoAtivar()
        Tela.Executar(Sub()
                          Limpar()
                          Patio()
                          AoAbrir(Of frmDesativarBox)(Sub(f)
                                                          Escolher(f.cboPatioDe, "Patio 1 / Box 2")
                                                          f.txtMensagem.Text = "Em manutenção"
                                                          f.btnGravar.PerformClick()
                                                          Assert.Equal(0, f.cboPatioDe.Items.Count)
                                                          Assert.Equal("Em manutenção", Banco.Valor("SELECT DesMensagem FROM PatioBox WHERE StaPatioBox = 2 AND CodBox = 2"))
                                                          Escolher(f.cboPatioPara, "Patio 1 / Box 2 - Em manutenção")
                                                          f.btnAtivar.PerformClick()
                                                          Assert.Equal(0, f.cboPatioPara.Items.Count)
                                                      End Sub)
                          Telas.Inicial.mnuDesativarBox.PerformClick()
                          Assert.Equal(1, CInt(Banco.Valor("SELECT StaPatioBox FROM PatioBox WHERE CodBox = 2")))
                      End Sub)
    End Sub

    <Fact>
    Public Sub ItemPendenteEntregue()
        Tela.Executar(Sub()
                          Limpar()
                          Patio()
                          AoAbrir(Of frmItemPendente)(Sub(f)
                                                          Assert.Equal(1, f.dtgPesquisa.Rows.Count)
                                                          Assert.Equal("Pendente", f.dtgPesquisa.Rows(0).Cells("StaItemEntregue").FormattedValue)
                                                          f.dtgPesquisa.Rows(0).Selected = True
                                                          f.btnGravar.PerformClick()
                                                          Assert.Equal(0, f.dtgPesquisa.Rows.Count)
                                                          f.cboStatus.SelectedIndex = 0
                                                          f.btnFiltrar.PerformClick()
                                                          f.dtgPesquisa.Rows(0).Selected = True
                                                          f.btnGravar.PerformClick()
                                                          Assert.Equal("Este item não esta mais pendente!", UltimaMensagem())
                                                          f.txtBox.Text = "Box 2"
                                                          f.btnFiltrar.PerformClick()
                                                          Assert.Equal(0, f.dtgPesquisa.Rows.Count)
                                                      End Sub)
                          Telas.Inicial.mnuItemPendente.PerformClick()
                          Assert.Equal(1, CInt(Banco.Valor("SELECT StaItemEntregue FROM ComandaItem WHERE CodItem = 4")))
                      End Sub)
    End Sub

    <Fact>
    Public Sub RecusasSemSelecaoEPatioVazio()
        Tela.Executar(Sub()
                          Limpar()
                          Patio()
                          ' Nothing selected: each screen refuses and the yard stays as it was.
                          AoAbrir(Of frmCancelarComanda)(Sub(f) f.btnGravar.PerformClick())
                          Telas.Inicial.mnuCancelarComanda.PerformClick()
                          Assert.Equal("Selecione a comanda a ser cancelada", UltimaMensagem())
                          AoAbrir(Of frmAlterarCarroBox)(Sub(f)
                                                             f.btnGravar.PerformClick()
                                                             Assert.Equal("Selecio o(a) Box origem", UltimaMensagem())
                                                             Escolher(f.cboPatioDe, "Patio 1 / Box 1")
                                                             f.btnGravar.PerformClick()
                                                         End Sub)
                          Telas.Inicial.mnuAlterarCarroBox.PerformClick()
                          Assert.Equal("Selecio o(a) Box Destino", UltimaMensagem())
                          AoAbrir(Of frmDesativarBox)(Sub(f)
                                                          f.btnGravar.PerformClick()
                                                          Assert.Equal("Selecione o(a) Box a ser desativado", UltimaMensagem())
                                                          f.btnAtivar.PerformClick()
                                                      End Sub)
                          Telas.Inicial.mnuDesativarBox.PerformClick()
                          Assert.Equal("Selecione o(a) Box a ser ativado ", UltimaMensagem())
                          ' Answering No to the cancel keeps the comanda open.
                          Responder(MsgBoxResult.No)
                          AoAbrir(Of frmCancelarComanda)(Sub(f)
                                                             Escolher(f.cboPatioDe, "Patio 1 / Box 1")
                                                             f.btnGravar.PerformClick()
                                                         End Sub)
                          Telas.Inicial.mnuCancelarComanda.PerformClick()
                          Assert.Equal(1, CInt(Banco.Valor("SELECT StaComanda FROM Comanda WHERE CodComanda = 1")))
                          Assert.Equal(1, CInt(Banco.Valor("SELECT COUNT(*) FROM PatioBox WHERE StaPatioBox = 1 AND CodBox = 2")))
                          ' An empty yard: no client to cancel or move, no free box to deactivate.
                          Telas.Inicial.lblQtdPatio.Text = "0"
                          Telas.Inicial.lblBoxDisponivel.Text = "0"
                          Limpar()
                          Telas.Inicial.mnuCancelarComanda.PerformClick()
                          Telas.Inicial.mnuAlterarCarroBox.PerformClick()
                          Telas.Inicial.mnuDesativarBox.PerformClick()
                          Assert.Equal({"Não há clientes no Patio, impossivel efetuar cancelamento de comanda",
                                        "Não há clientes no Patio, impossivel efetuar a troca de Box",
                                        "Não há Box disponivel para ser desativado!"}, Mensagens.ToArray())
                      End Sub)
    End Sub
End Class

Imports Manager.Demo

''' <summary>Yard operations: cancel a comanda, move a client, deactivate/activate boxes, pending items.</summary>
Public Class PatioTests

    ''' <summary>
    ''' Patio 1 with Box 1 and Box 2; a comanda opened on Box 1 through the yard with Refri x2 (stock),
    ''' Lanche x1 (compound: 2 Pão) and Lavagem x1 (pending item).
    ''' </summary>
    Private Shared Sub Patio()
        Banco.Novo()
        ' The keys follow insertion order: Refri 1, Pão 2, Lanche 3 and Lavagem 4. The
        ' ItemComposto row (3, 2, 2) makes each Lanche use 2 Pão. Refri and Pão each start with 10
        ' in stock.
        Banco.Executar("INSERT INTO Patio (NomPatio, StaPatio) VALUES ('Patio 1', 1);" &
            "INSERT INTO Box (NomBox, StaBox) VALUES ('Box 1', 1); INSERT INTO Box (NomBox, StaBox) VALUES ('Box 2', 1);" &
            "INSERT INTO PatioBox (CodPatio, CodBox, StaPatioBox) VALUES (1, 1, 1); INSERT INTO PatioBox (CodPatio, CodBox, StaPatioBox) VALUES (1, 2, 1);" &
            "INSERT INTO Item (NomItem, StaItem, ValItem, ChkEstoque) VALUES ('Refri', 1, 5, 1); INSERT INTO Item (NomItem, StaItem, ValItem, ChkEstoque) VALUES ('Pão', 1, 1, 1);" &
            "INSERT INTO Item (NomItem, StaItem, ValItem, ChkEstoque) VALUES ('Lanche', 5, 10, 1); INSERT INTO Item (NomItem, StaItem, ValItem, ChkItemPendente) VALUES ('Lavagem', 1, 30, 1);" &
            "INSERT INTO ItemComposto (CodItemDerivado, CodItem, QtdPreparo) VALUES (3, 2, 2); INSERT INTO Usuario (NomUsuario, StaUsuario) VALUES ('Ana', 1);" &
            "INSERT INTO HistoricoEstoque (CodItem, QtdItem, StaAcao, DatHistorico) VALUES (1, 10, 'E', GETDATE()); INSERT INTO HistoricoEstoque (CodItem, QtdItem, StaAcao, DatHistorico) VALUES (2, 10, 'E', GETDATE())")
        Telas.Inicial.Show()
        ' Atualizar rebuilds the yard from the rows just inserted, so the box buttons exist before
        ' Box is called.
        Telas.Inicial.Atualizar()
        ' When Box 1 is clicked it opens frmComandaItem, and this callback fills it: client Joao,
        ' Refri x2, Lanche x1 and Lavagem x1.
        AoAbrir(Of frmComandaItem)(Sub(f)
                                       f.txtNome.Text = "Joao"
                                       For Each i In {1, 3, 4}
                                           f.lstItens.SelectedValue = i
                                           f.txtQtd.Value = If(i = 1, 2, 1)
                                           f.btnAdicionar.PerformClick()
                                       Next
                                       f.btnFechar.PerformClick()
                                   End Sub)
        Box(1).PerformClick()
        ' Pão goes from 10 to 8, because one Lanche uses 2 Pão, so adding a compound item takes
        ' stock from its parts.
        Assert.Equal(8D, Estoque(2))
    End Sub

    Private Shared Function Box(ByVal CodBox As Integer) As Button
        ' Box buttons are named "btnBox1_" followed by the box key and are searched through all
        ' child controls. The result is Nothing when the box is not shown.
        Return CType(Telas.Inicial.Controls.Find("btnBox1_" & CodBox, True).FirstOrDefault(), Button)
    End Function

    Private Shared Function Estoque(ByVal CodItem As Integer) As Decimal
        Return Global.Manager.ClassManagerDAO.ClassManagerDAO.ObterEstoque(CodItem)
    End Function

    Private Shared Sub Escolher(ByVal cbo As ComboBox, ByVal Texto As String)
        ' Selects by exact text and fails here if the entry is missing, rather than letting a
        ' later validation message hide the cause.
        cbo.SelectedIndex = cbo.FindStringExact(Texto)
        Assert.NotEqual(-1, cbo.SelectedIndex)
    End Sub

    <Fact>
    Public Sub CancelarComandaLiberaBoxEDevolveEstoque()
        Tela.Executar(Sub()
                          Limpar()
                          Patio()
                          ' The callback is registered before the menu click that opens the form.
                          AoAbrir(Of frmCancelarComanda)(Sub(f)
                                                             Escolher(f.cboPatioDe, "Patio 1 / Box 1")
                                                             f.btnGravar.PerformClick()
                                                             ' After the cancel the list is empty, because Joao
                                                             ' was the only client.
                                                             Assert.Equal(0, f.cboPatioDe.Items.Count)
                                                         End Sub)
                          Telas.Inicial.mnuCancelarComanda.PerformClick()
                          ' A cancelled comanda has StaComanda 3; the refusal test shows an open
                          ' one has 1.
                          Assert.Equal(3, CInt(Banco.Valor("SELECT StaComanda FROM Comanda WHERE CodComanda = 1")))
                          Assert.Equal("2", Telas.Inicial.lblBoxDisponivel.Text)
                          ' Refri goes back from 8 to 10, and Pão goes back to 10 through Lanche's
                          ' recipe.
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
                                                             ' Box 2 is the only free box, so the destination
                                                             ' list has one entry.
                                                             Assert.Equal(1, f.cboPatioPara.Items.Count)
                                                             Escolher(f.cboPatioDe, "Patio 1 / Box 1")
                                                             Escolher(f.cboPatioPara, "Patio 1 / Box 2")
                                                             f.btnGravar.PerformClick()
                                                             Assert.Equal("Troca efetuada com sucesso!", UltimaMensagem())
                                                         End Sub)
                          Telas.Inicial.mnuAlterarCarroBox.PerformClick()
                          ' The comanda now points at Box 2; Box 1's button reads Livre and Box
                          ' 2's shows the client.
                          Assert.Equal(2, CInt(Banco.Valor("SELECT CodBox FROM Comanda WHERE CodComanda = 1")))
                          Assert.Contains("Livre", Box(1).Text)
                          Assert.Contains("Joao", Box(2).Text)
                      End Sub)
    End Sub

    <Fact>
    Public Sub DesativarBoxSaiDoPatioEVoltaAoAtivar()
        Tela.Executar(Sub()
                          Limpar()
                          Patio()
                          AoAbrir(Of frmDesativarBox)(Sub(f)
                                                          ' Only a free box can be deactivated, and Box 2 is
                                                          ' free.
                                                          Escolher(f.cboPatioDe, "Patio 1 / Box 2")
                                                          f.txtMensagem.Text = "Em manutenção"
                                                          f.btnGravar.PerformClick()
                                                          Assert.Equal(0, f.cboPatioDe.Items.Count)
                                                          ' The deactivated box disappears from the yard, so
                                                          ' its button is no longer found.
                                                          Assert.Null(Box(2))
                                                          ' Deactivation sets StaPatioBox to 2 and saves the
                                                          ' typed text as DesMensagem.
                                                          Assert.Equal("Em manutenção", Banco.Valor("SELECT DesMensagem FROM PatioBox WHERE StaPatioBox = 2 AND CodBox = 2"))
                                                          ' Inactive boxes are listed for activation with
                                                          ' their message added after the name.
                                                          Escolher(f.cboPatioPara, "Patio 1 / Box 2 - Em manutenção")
                                                          f.btnAtivar.PerformClick()
                                                          Assert.Equal(0, f.cboPatioPara.Items.Count)
                                                      End Sub)
                          Telas.Inicial.mnuDesativarBox.PerformClick()
                          Assert.Contains("Livre", Box(2).Text)
                      End Sub)
    End Sub

    <Fact>
    Public Sub ItemPendenteEntregue()
        Tela.Executar(Sub()
                          Limpar()
                          Patio()
                          AoAbrir(Of frmItemPendente)(Sub(f)
                                                          ' Lavagem is the only item with ChkItemPendente, so
                                                          ' there is one pending row.
                                                          Assert.Equal(1, f.dtgPesquisa.Rows.Count)
                                                          Assert.Equal("Pendente", f.dtgPesquisa.Rows(0).Cells("StaItemEntregue").FormattedValue)
                                                          f.dtgPesquisa.Rows(0).Selected = True
                                                          f.btnGravar.PerformClick()
                                                          ' Once delivered, the row leaves the default view.
                                                          Assert.Equal(0, f.dtgPesquisa.Rows.Count)
                                                          ' Index 0 of cboStatus brings the delivered row
                                                          ' back, and saving it again is refused.
                                                          f.cboStatus.SelectedIndex = 0
                                                          f.btnFiltrar.PerformClick()
                                                          f.dtgPesquisa.Rows(0).Selected = True
                                                          f.btnGravar.PerformClick()
                                                          Assert.Equal("Este item não esta mais pendente!", UltimaMensagem())
                                                          f.txtBox.Text = "Box 2"
                                                          f.btnFiltrar.PerformClick()
                                                          ' The box filter "Box 2" finds nothing, because the
                                                          ' comanda is on Box 1.
                                                          Assert.Equal(0, f.dtgPesquisa.Rows.Count)
                                                      End Sub)
                          Telas.Inicial.mnuItemPendente.PerformClick()
                          ' Delivery set StaItemEntregue to 1 for Lavagem.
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
                                                             ' An origin is chosen but no destination, so the
                                                             ' refusal read after the form closes is about the
                                                             ' destination.
                                                             f.btnGravar.PerformClick()
                                                         End Sub)
                          Telas.Inicial.mnuAlterarCarroBox.PerformClick()
                          Assert.Equal("Selecio o(a) Box Destino", UltimaMensagem())
                          AoAbrir(Of frmDesativarBox)(Sub(f)
                                                          f.btnGravar.PerformClick()
                                                          Assert.Equal("Selecione o(a) Box a ser desativado", UltimaMensagem())
                                                          ' With nothing selected, activation is refused as
                                                          ' well.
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
                          ' Box 2 is still active after the earlier refusals.
                          Assert.Equal(1, CInt(Banco.Valor("SELECT COUNT(*) FROM PatioBox WHERE StaPatioBox = 1 AND CodBox = 2")))
                          ' An empty yard: no client to cancel or move, no free box to deactivate.
                          Banco.Novo()
                          Telas.Inicial.Atualizar()
                          Limpar()
                          Telas.Inicial.mnuCancelarComanda.PerformClick()
                          Telas.Inicial.mnuAlterarCarroBox.PerformClick()
                          Telas.Inicial.mnuDesativarBox.PerformClick()
                          ' Each menu refuses before its form opens, and the messages appear in
                          ' the order the menus were clicked.
                          Assert.Equal({"Não há clientes no Patio, impossivel efetuar cancelamento de comanda",
                                        "Não há clientes no Patio, impossivel efetuar a troca de Box",
                                        "Não há Box disponivel para ser desativado!"}, Mensagens.ToArray())
                      End Sub)
    End Sub
End Class

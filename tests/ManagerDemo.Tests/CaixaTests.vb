Imports System.Data.SqlClient
Imports System.IO
Imports Manager.Demo

''' <summary>The cash: entries, the current cash, closing with its report, writing off a session.</summary>
Public Class CaixaTests

    ''' <summary>
    ''' A day made through the yard and the comanda: box 1 left open, box 2 Dinheiro 2 × 20 less 5 plus 3
    ''' paid 50, box 3 Cartão 20 paid 20, box 4 canceled, an entry of 10.
    ''' </summary>
    Private Shared Sub Dia()
        Banco.Novo()
        Banco.Executar("INSERT INTO Patio (NomPatio, StaPatio) VALUES ('Patio A', 1)")
        For b = 1 To 4
            ' @B links PatioBox to box code b, so each box is assumed to get codes 1 to 4 in the
            ' order inserted.
            Banco.Executar("INSERT INTO Box (NomBox, StaBox) VALUES (@N, 1); INSERT INTO PatioBox (CodPatio, CodBox, StaPatioBox) VALUES (1, @B, 1)",
                           New SqlParameter("@N", "Box " & b), New SqlParameter("@B", b))
        Next
        Banco.Executar("INSERT INTO TipoPagamento (NomTipoPagamento, StaTipoPagamento) VALUES ('Dinheiro', 1), ('Cartão', 1)")
        Banco.Executar("INSERT INTO Item (NomItem, StaItem, ValItem, ChkEstoque) VALUES ('Lavagem', 1, 20, 0)")
        ' Each row is box number (also the client name suffix), Lavagem quantity at 20,00,
        ' discount, surcharge, payment type and amount paid. A payment type of 0 leaves the
        ' comanda open. Worked for box 2: 2 × 20 = 40, less 5 plus 3 = 38, and 50 paid leaves
        ' 12,00 of change.
        For Each c In {({1, 1, 0, 0, 0, 0}), ({2, 2, 5, 3, 1, 50}), ({3, 1, 0, 0, 2, 20}), ({4, 1, 0, 0, 0, 0})}
            Telas.Inicial.Show()
            Telas.Inicial.Atualizar()
            ' The steps are registered before the box click below, which opens the comanda window
            ' they run on.
            AoAbrir(Of frmComandaItem)(Sub(f)
                                           f.txtNome.Text = "Cliente " & c(0)
                                           f.lstItens.SelectedValue = 1 : f.txtQtd.Value = c(1) : f.btnAdicionar.PerformClick()
                                           ' With no payment type the window is only closed, so
                                           ' the comanda stays open (box 1, and box 4 until it is
                                           ' canceled below). The payment steps are skipped.
                                           If c(4) = 0 Then f.btnFechar.PerformClick() : Exit Sub
                                           ' Both percentage boxes are cleared so the discount and
                                           ' surcharge are read as amounts, not as percentages.
                                           f.chkPorcentagemD.Checked = False : f.chkPorcentagemA.Checked = False
                                           f.txtDesconto.Text = FormatNumber(c(2), 2) : f.txtAcrescimo.Text = FormatNumber(c(3), 2)
                                           f.cboTipoPagamento.SelectedValue = c(4) : f.txtValor.Text = FormatNumber(c(5), 2)
                                           f.btnFecharComanda.PerformClick()
                                       End Sub)
            ' Buttons are found by name across nested controls. Index 0 throws if the yard has no
            ' button for that box.
            CType(Telas.Inicial.Controls.Find("btnBox1_" & c(0), True)(0), Button).PerformClick()
        Next
        ' Box 4 is canceled by setting status 3 in the table directly, not through a screen.
        Banco.Executar("UPDATE Comanda SET StaComanda = 3 WHERE CodBox = 4")
        ' This 10,00 entry raises the cash total from the 58,00 collected to 68,00.
        Banco.Executar("INSERT INTO Lancamento (CodMovimento, DesLancamento, ValLancamento, DatLancamento) VALUES (1, 'Fundo', 10, GETDATE())")
    End Sub

    <Fact>
    Public Sub LancamentosGravadosAlteradosExcluidosESomados()
        Tela.Executar(Sub()
                          Limpar()
                          Banco.Novo()
                          ' An open movement (status 1, code 1) gives the entries a session to
                          ' belong to.
                          Banco.Executar("INSERT INTO Movimento (DatAbertura, StaMovimento) VALUES (GETDATE(), 1)")
                          Dim f = Telas.frmLancamento
                          f.Show()
                          ' With no entry picked, Excluir only warns and deletes nothing.
                          f.btnExcluir.PerformClick()
                          Assert.Equal("Selecione um Lançamento", UltimaMensagem())
                          ' Three entries are added, one of them negative. The third is deleted
                          ' further down.
                          For Each v In {({"Fundo", "50,00"}), ({"Sangria", "-10,00"}), ({"Errado", "1,00"})}
                              f.txtItem.Text = v(0) : f.txtValor.Text = v(1)
                              f.btnGravar.PerformClick()
                          Next
                          Assert.Equal(3, f.dtgPesquisa.Rows.Count)
                          ' Row 0 is Fundo, which the double click loads for editing. Saving 60,00
                          ' updates it rather than adding a row, since the count later drops from
                          ' 3 to 2.
                          DuploClique(f, f.dtgPesquisa, 0)
                          Assert.Equal("50,00", f.txtValor.Text)
                          f.txtValor.Text = "60,00"
                          f.btnGravar.PerformClick()
                          ' Row 2, Errado, is loaded and then deleted.
                          DuploClique(f, f.dtgPesquisa, 2)
                          f.btnExcluir.PerformClick()
                          Assert.Equal(2, f.dtgPesquisa.Rows.Count)
                          f.Close()
                          ' 60 − 10 = 50: the edit replaced 50 with 60, and the deleted 1,00 is no
                          ' longer counted.
                          Assert.Equal(50D, CDec(Banco.Valor("SELECT SUM(ValLancamento) FROM Lancamento WHERE CodMovimento = 1")))
                          Telas.frmCaixaAtual.Show()
                          ' The current-cash screen shows the same sum of entries.
                          Assert.Equal("50,00", Telas.frmCaixaAtual.lblLancamentos.Text)
                          Telas.frmCaixaAtual.Close()
                      End Sub)
    End Sub

    <Fact>
    Public Sub CaixaAtualConfereComAsComandas()
        Tela.Executar(Sub()
                          Limpar()
                          Dia()
                          Dim f = Telas.frmCaixaAtual
                          f.Show()
                          ' Open 1 (box 1), total 4, canceled 1 (box 4), closed 2; collected 58 =
                          ' 38 + 20; change 12 = 50 − 38; paid 70 = 50 + 20; cash 68 = 58 + 10 of
                          ' entries.
                          Assert.Equal({"1", "4", "1", "2", "5,00", "3,00", "58,00", "12,00", "70,00", "10,00", "68,00"},
                                       {f.lblComandasAbertas, f.lblComandasTotal, f.lblQtdCanceladas, f.lblQtdDia, f.lblDescontos, f.lblAcrescimos,
                                        f.lblTotalGeral, f.lblTroco, f.lblValor, f.lblLancamentos, f.lblTotalGeralCaixa}.Select(Function(l) l.Text).ToArray())
                          ' Totals per payment type count what each comanda cost, not what was
                          ' handed over: Dinheiro shows 38, not 50.
                          Assert.Equal("Cartão 20,00 Dinheiro 38,00", String.Join(" ", f.dtgFormaPagamento.Rows.Cast(Of DataGridViewRow).Select(
                                       Function(r) r.Cells("NomTipoPagamento").Value & " " & FormatNumber(r.Cells("ValTotal").Value, 2))))
                          ' 3 equals the Lavagem quantities of the two closed comandas, 2 + 1.
                          Assert.Equal(3D, CDec(f.dtgItens.Rows(0).Cells("QtdItem").Value))
                          f.Close()
                      End Sub)
    End Sub

    <Fact>
    Public Sub FecharCaixaImprimeEGravaOsTotais()
        ' The report for port COM9 ends up in this file, so it is removed first and read after the
        ' window work.
        Dim impressora = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Impressora", "COM9.txt")
        File.Delete(impressora)
        Tela.Executar(Sub()
                          Limpar()
                          Dia()
                          Dim f = Telas.frmFecharCaixa
                          f.Show()
                          f.btnImprimir.PerformClick()
                          ' With no port configured, printing fails and the error text is shown.
                          Assert.StartsWith("Ocorreu um erro: ", UltimaMensagem())
                          Banco.Executar("INSERT INTO Configuracao (Chave, Valor) VALUES ('cboPortaComunicacao', 'COM9')")
                          f.btnImprimir.PerformClick()
                          Assert.Equal("Relatorio impresso com sucesso!", UltimaMensagem())
                          ' Gravar closes movement 1 and stores the totals checked below.
                          f.btnGravar.PerformClick()
                          f.Close()
                      End Sub)
        Dim texto = File.ReadAllText(impressora)
        ' Dinheiro (1) is the single cash comanda with its 38,00.
        For Each linha In {"Comandas Fechadas: 2", "Valor Total R$: 70,00", "Valor Arrecadado Total R$: 58,00", "Troco no Caixa R$: 12,00", "Valor Total no Caixa R$: 68,00", "Dinheiro (1): R$ 38,00"}
            Assert.Contains(linha, texto)
        Next
        Dim m = Banco.Consultar("SELECT * FROM Movimento WHERE CodMovimento = 1").Rows(0)
        ' Movement 1 ends with status 2 and the same figures the current-cash screen showed.
        ' QtdCarros 2 matches the closed comandas.
        Assert.Equal("2 4 1 1 2 5,00 3,00 58,00 12,00 70,00 10,00 68,00", String.Join(" ",
                     {"StaMovimento", "QtdComandas", "QtdAbertas", "QtdCanceladas", "QtdCarros", "ValDesconto", "ValAcrescimo", "ValTotalGeral",
                      "ValTroco", "ValPago", "ValLancamentos", "ValTotalCaixa"}.Select(Function(c) m(c).ToString)))
        ' Movement 1 now has status 2, so the one open movement counted here is another row.
        Assert.Equal(1, CInt(Banco.Valor("SELECT COUNT(*) FROM Movimento WHERE StaMovimento = 1")))
    End Sub

    <Fact>
    Public Sub MovimentoBaixadoSaiDaLista()
        Tela.Executar(Sub()
                          Limpar()
                          Banco.Novo()
                          ' Movement 1 is closed (status 2, 7 cars), and movement 2 is still open.
                          Banco.Executar("INSERT INTO Movimento (DatAbertura, DatFechamento, StaMovimento, QtdCarros) VALUES (GETDATE(), GETDATE(), 2, 7), (GETDATE(), NULL, 1, 0)")
                          Dim f = Telas.frmBaixaMovimento
                          f.Show()
                          Assert.Equal(2, f.cboMovimento.Items.Count)
                          f.btnBaixar.PerformClick()
                          Assert.Equal("Selecione um movimento para efetuar a baixa", UltimaMensagem())
                          f.cboMovimento.SelectedIndex = 1
                          ' The chosen entry ends with movement code 1 and its 7 cars.
                          Assert.EndsWith(" / 1 / 7", CStr(f.cboMovimento.SelectedItem))
                          ' Answered No, the session is not written off.
                          Responder(MsgBoxResult.No)
                          f.btnBaixar.PerformClick()
                          ' After the No answer, movement 1 keeps status 2.
                          Assert.Equal(2, CInt(Banco.Valor("SELECT StaMovimento FROM Movimento WHERE CodMovimento = 1")))
                          f.cboMovimento.SelectedIndex = 1
                          ' Clicked again with no No queued, the write-off goes through and the
                          ' list shrinks by one entry.
                          f.btnBaixar.PerformClick()
                          Assert.Equal(1, f.cboMovimento.Items.Count)
                          f.Close()
                      End Sub)
        ' The written-off movement 1 now has status 3.
        Assert.Equal(3, CInt(Banco.Valor("SELECT StaMovimento FROM Movimento WHERE CodMovimento = 1")))
    End Sub
End Class

Imports System.IO
Imports Manager.Demo

''' <summary>The registries: patios, boxes, patio x box, payment types.</summary>
Public Class CadastrosTests

    ''' <summary>
    ''' The patio screen goes through its whole cycle on a fresh database. With no name or no
    ''' selection, both buttons refuse. It then saves, loads the record by double click, changes the
    ''' name and status, and deletes, checking the grid and the Patio table after each step.
    ''' </summary>
    <Fact>
    Public Sub PatioGravaListaCarregaAlteraEExclui()
        Banco.Novo()
        Tela.Executar(Sub()
                          Limpar()
                          Dim f = Telas.frmPatio
                          f.Show()
                          f.btnGravar.PerformClick()
                          Assert.Equal("Digite o nome do(a) Patio", UltimaMensagem())
                          f.btnExcluir.PerformClick()
                          Assert.Equal("Selecione um registro", UltimaMensagem())
                          f.txtPatio.Text = "Patio A"
                          f.btnGravar.PerformClick()
                          ' Saving with only a name gives one row shown as Ativo, so a new patio
                          ' gets the active status without cboStatus being set.
                          Assert.Equal(1, f.dtgPesquisa.Rows.Count)
                          Assert.Equal("Ativo", f.dtgPesquisa.Rows(0).Cells("Status").FormattedValue)
                          ' The double click loads row 0 into the form. The next Gravar must then
                          ' update that record rather than add one, which the single-row check on
                          ' the Patio table confirms.
                          DuploClique(f, f.dtgPesquisa, 0)
                          Assert.Equal("Patio A", f.txtPatio.Text)
                          f.txtPatio.Text = "Patio B"
                          ' Status 2 is what the grid shows as Inativo and what StaPatio stores,
                          ' as the checks that follow show.
                          f.cboStatus.SelectedValue = 2
                          f.btnGravar.PerformClick()
                          Assert.Equal("Inativo", f.dtgPesquisa.Rows(0).Cells("Status").FormattedValue)
                          Dim r = Banco.Consultar("SELECT NomPatio, StaPatio FROM Patio").Rows
                          Assert.Equal(1, r.Count)
                          Assert.Equal("Patio B", r(0)("NomPatio"))
                          Assert.Equal(2, CInt(r(0)("StaPatio")))
                          DuploClique(f, f.dtgPesquisa, 0)
                          Assert.Equal(2, CInt(f.cboStatus.SelectedValue))
                          f.btnExcluir.PerformClick()
                          Assert.Equal(0, f.dtgPesquisa.Rows.Count)
                          ' Both the grid and the table end up empty, so Excluir removes the row
                          ' rather than only changing its status.
                          Assert.Equal(0, CInt(Banco.Valor("SELECT COUNT(*) FROM Patio")))
                          f.Close()
                      End Sub)
    End Sub

    <Fact>
    Public Sub BoxGravaComItemDePrecoListaCarregaAlteraEExclui()
        Banco.Novo()
        ' Hora and Diaria have status 4 and Sabao has 1. On the fresh database the rows take codes
        ' 1 to 3 in insert order, and the SelectedValue settings 3 and 1 below rely on that.
        Banco.Executar("INSERT INTO Item (NomItem, StaItem, ValItem) VALUES ('Hora', 4, 5), ('Sabao', 1, 2), ('Diaria', 4, 30)")
        Tela.Executar(Sub()
                          Limpar()
                          Dim f = Telas.frmBox
                          f.Show()
                          ' Only the items whose status is 4 (Preço do Box).
                          Assert.Equal(2, f.cboItem.Items.Count)
                          f.btnGravar.PerformClick()
                          Assert.Equal("Digite o nome ou numero do Box", UltimaMensagem())
                          f.btnExcluir.PerformClick()
                          Assert.Equal("Selecione um registro", UltimaMensagem())
                          f.txtBox.Text = "Box 1"
                          f.cboItem.SelectedValue = 3
                          f.chkDefault.Checked = False
                          f.btnGravar.PerformClick()
                          Assert.Equal(1, f.dtgPesquisa.Rows.Count)
                          Assert.Equal("Ativo", f.dtgPesquisa.Rows(0).Cells("Status").FormattedValue)
                          ' chkDefault was cleared before saving, yet it is checked afterwards.
                          ' The loaded record then shows it unchecked, so the form resets the box
                          ' after Gravar while the table keeps the value set before.
                          Assert.True(f.chkDefault.Checked)
                          DuploClique(f, f.dtgPesquisa, 0)
                          Assert.Equal("Box 1", f.txtBox.Text)
                          Assert.Equal("Diaria", f.cboItem.Text)
                          Assert.False(f.chkDefault.Checked)
                          f.txtBox.Text = "Box 2"
                          f.cboStatus.SelectedValue = 2
                          f.cboItem.SelectedValue = 1
                          f.chkDefault.Checked = True
                          f.btnGravar.PerformClick()
                          Dim r = Banco.Consultar("SELECT NomBox, StaBox, CodItem, ChkDefault FROM Box").Rows
                          Assert.Equal(1, r.Count)
                          Assert.Equal("Box 2", r(0)("NomBox"))
                          Assert.Equal(2, CInt(r(0)("StaBox")))
                          Assert.Equal(1, CInt(r(0)("CodItem")))
                          ' CBool accepts the stored flag whether the column comes back as a bit
                          ' or as an integer.
                          Assert.True(CBool(r(0)("ChkDefault")))
                          DuploClique(f, f.dtgPesquisa, 0)
                          Assert.Equal(2, CInt(f.cboStatus.SelectedValue))
                          f.btnExcluir.PerformClick()
                          Assert.Equal(0, f.dtgPesquisa.Rows.Count)
                          Assert.Equal(0, CInt(Banco.Valor("SELECT COUNT(*) FROM Box")))
                          f.Close()
                      End Sub)
    End Sub

    <Fact>
    Public Sub PatioBoxGravaUmaVezCarregaEExclui()
        Banco.Novo()
        ' The seed gives one patio with code 1 and two boxes with codes 1 and 2. No pair links
        ' them yet, which is why the home screen first shows 0 available boxes.
        Banco.Executar("INSERT INTO Patio (NomPatio, StaPatio) VALUES ('Patio A', 1)")
        Banco.Executar("INSERT INTO Box (NomBox, StaBox) VALUES ('Box 1', 1), ('Box 2', 1)")
        Tela.Executar(Sub()
                          Limpar()
                          Telas.Inicial.Show()
                          Telas.Inicial.Atualizar()
                          Assert.Equal("0", Telas.Inicial.lblBoxDisponivel.Text)
                          ' The checks in this handler run against the frmPatioBox instance passed
                          ' to it, which the mnuPatioBox click further down is expected to open.
                          AoAbrir(Of frmPatioBox)(Sub(f)
                                                      f.btnGravar.PerformClick()
                                                      Assert.Equal("Selecione o Patio e o Box", UltimaMensagem())
                                                      f.btnExcluir.PerformClick()
                                                      Assert.Equal("Selecione um registro", UltimaMensagem())
                                                      f.cboPatio.SelectedValue = 1
                                                      f.cboBox.SelectedValue = 2
                                                      f.btnGravar.PerformClick()
                                                      Assert.Equal(1, f.dtgPesquisa.Rows.Count)
                                                      ' The same pair is stored once.
                                                      f.btnGravar.PerformClick()
                                                      Assert.Equal("Este Box já está associado a este Patio", UltimaMensagem())
                                                      ' The filter includes StaPatioBox = 1, so the count
                                                      ' checks for one active pair, not just one row.
                                                      Assert.Equal(1, CInt(Banco.Valor("SELECT COUNT(*) FROM PatioBox WHERE CodPatio = 1 AND CodBox = 2 AND StaPatioBox = 1")))
                                                      f.cboBox.SelectedValue = 1
                                                      f.btnGravar.PerformClick()
                                                      Assert.Equal(2, f.dtgPesquisa.Rows.Count)
                                                      ' Row 1 holds the Box 2 pair although that pair was
                                                      ' saved first, so the grid does not list pairs in
                                                      ' save order. Loading a pair disables cboBox, so its
                                                      ' box cannot be changed while it is loaded.
                                                      DuploClique(f, f.dtgPesquisa, 1)
                                                      Assert.Equal("Box 2", f.cboBox.Text)
                                                      Assert.False(f.cboBox.Enabled)
                                                      f.btnExcluir.PerformClick()
                                                      Assert.Equal(1, CInt(Banco.Valor("SELECT COUNT(*) FROM PatioBox")))
                                                      ' After the delete, one row is left and its box is
                                                      ' 1, so Excluir removed only the loaded pair.
                                                      Assert.Equal(1, CInt(Banco.Valor("SELECT CodBox FROM PatioBox")))
                                                      ' Exibir ends the edit of the loaded pair and
                                                      ' enables cboBox again.
                                                      f.btnExibir.PerformClick()
                                                      Assert.True(f.cboBox.Enabled)
                                                  End Sub)
                          Telas.Inicial.mnuPatioBox.PerformClick()
                          ' The yard shows the pair left once the screen closes.
                          Assert.Equal("1", Telas.Inicial.lblBoxDisponivel.Text)
                          ' Controls.Find with True searches child controls as well. Assert.Single
                          ' then requires exactly one control with this name anywhere on the home
                          ' screen.
                          Assert.Single(Telas.Inicial.Controls.Find("btnBox1_1", True))
                      End Sub)
    End Sub

    <Fact>
    Public Sub TipoPagamentoGravaListaCarregaAlteraEExclui()
        Banco.Novo()
        Tela.Executar(Sub()
                          Limpar()
                          Dim f = Telas.frmtipoPagamento
                          f.Show()
                          f.btnGravar.PerformClick()
                          Assert.Equal("Digite o nome do tipo de pagamento", UltimaMensagem())
                          f.btnExcluir.PerformClick()
                          Assert.Equal("Selecione um registro", UltimaMensagem())
                          f.txtTipoPagamento.Text = "Dinheiro"
                          f.btnGravar.PerformClick()
                          ' The grid lists the new payment type with the active status, though
                          ' cboStatus was never set.
                          Assert.Equal("Ativo", f.dtgPesquisa.Rows(0).Cells("Status").FormattedValue)
                          DuploClique(f, f.dtgPesquisa, 0)
                          Assert.Equal("Dinheiro", f.txtTipoPagamento.Text)
                          f.txtTipoPagamento.Text = "Cartão"
                          f.cboStatus.SelectedValue = 2
                          f.btnGravar.PerformClick()
                          Assert.Equal("Inativo", f.dtgPesquisa.Rows(0).Cells("Status").FormattedValue)
                          Dim r = Banco.Consultar("SELECT NomTipoPagamento, StaTipoPagamento FROM TipoPagamento").Rows
                          Assert.Equal(1, r.Count)
                          Assert.Equal("Cartão", r(0)("NomTipoPagamento"))
                          Assert.Equal(2, CInt(r(0)("StaTipoPagamento")))
                          DuploClique(f, f.dtgPesquisa, 0)
                          Assert.Equal(2, CInt(f.cboStatus.SelectedValue))
                          f.btnExcluir.PerformClick()
                          Assert.Equal(0, CInt(Banco.Valor("SELECT COUNT(*) FROM TipoPagamento")))
                          f.Close()
                      End Sub)
    End Sub

    <Fact>
    Public Sub ErroQueATelaTrataVaiParaOLogDeErros()
        Banco.Novo()
        ' Dropping Patio makes the patio screen fail while it loads. The test expects that error
        ' to be shown as a message starting with "Ocorreu um erro: " and to be appended to
        ' Erros.log.
        Banco.Executar("DROP TABLE Patio")
        Dim log = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Erros.log")
        ' Only text written after this length is searched, so entries left by earlier runs cannot
        ' satisfy the check. A missing log counts as length 0.
        Dim antes = If(File.Exists(log), File.ReadAllText(log).Length, 0)
        Try
            Tela.Executar(Sub()
                              Limpar()
                              Telas.frmPatio.Show()
                              Assert.StartsWith("Ocorreu um erro: ", UltimaMensagem())
                              Telas.frmPatio.Close()
                          End Sub)
            ' The log entry must name the screen and its Load event, where the error was raised.
            Assert.Contains("Cadastro de Patio - Load", File.ReadAllText(log).Substring(antes))
        Finally
            ' The database is rebuilt in Finally, so the dropped Patio table does not reach later
            ' tests even when an assertion fails.
            Banco.Novo()
        End Try
    End Sub
End Class

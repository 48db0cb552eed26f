Imports System.Data.SqlClient
Imports System.IO
Imports Manager.Demo

''' <summary>Items and stock: frmItem, frmEstoque, frmEstoqueComposto, frmConsultaEstoque.</summary>
Public Class EstoqueTests

    ''' <summary>
    ''' Inserts an item with price 1 and returns its key. Status goes to StaItem, Estoque goes to
    ''' ChkEstoque, and Medida defaults to "Unidade", which the Excel test looks for in the sheet.
    ''' </summary>
    Private Shared Function NovoItem(ByVal Nome As String, ByVal Status As Integer, ByVal Estoque As Boolean, Optional ByVal Medida As String = "Unidade") As Integer
        Return Global.Manager.ClassSqlDB.ClassSqlDB.ExecutaIdentidade("INSERT INTO Item (NomItem, StaItem, DesMedida, ValItem, ChkEstoque) VALUES (@N, @S, @M, 1, @E)",
            New SqlParameter("@N", Nome), New SqlParameter("@S", Status), New SqlParameter("@M", Medida), New SqlParameter("@E", Estoque))
    End Function

    ''' <summary>
    ''' Writes an entry ('E') of Qtd straight into HistoricoEstoque, so a test can give an item
    ''' stock before any screen opens.
    ''' </summary>
    Private Shared Sub Entrada(ByVal CodItem As Integer, ByVal Qtd As Decimal)
        Banco.Executar("INSERT INTO HistoricoEstoque (CodItem, QtdItem, StaAcao, DatHistorico) VALUES (@C, @Q, 'E', GETDATE())", New SqlParameter("@C", CodItem), New SqlParameter("@Q", Qtd))
    End Sub

    ''' <summary>
    ''' Reads the current stock through the DAO, the same figure the screens show; after a 2,50
    ''' entry it returns 2.5D.
    ''' </summary>
    Private Shared Function Estoque(ByVal CodItem As Integer) As Decimal
        Return Global.Manager.ClassManagerDAO.ClassManagerDAO.ObterEstoque(CodItem)
    End Function

    ''' <summary>
    ''' Returns each row's cell in column Nome as it is displayed, so numbers come back formatted
    ''' (for example "3,00") and an empty cell comes back as "".
    ''' </summary>
    Private Shared Function Coluna(ByVal Grade As DataGridView, ByVal Nome As String) As List(Of String)
        Return Grade.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(Nome).FormattedValue)).ToList()
    End Function

    <Fact>
    Public Sub ItemGravadoAlteradoFiltradoEExcluido()
        Banco.Novo()
        Tela.Executar(Sub()
                          Limpar()
                          Dim f = Telas.frmItem
                          f.Show()
                          f.btnGravar.PerformClick()
                          Assert.Equal("Digite o nome do Item", UltimaMensagem())
                          f.txtItem.Text = "Cerveja"
                          f.btnGravar.PerformClick()
                          ' Saving checks the name first and then the value.
                          Assert.Equal("Digite o valor do Item", UltimaMensagem())
                          f.btnExcluir.PerformClick()
                          Assert.Equal("Selecione um registro", UltimaMensagem())
                          ' Values are typed with a comma as the decimal separator, and the query
                          ' below finds them stored as 7.5, so the form parses them that way.
                          f.cboMedida.Text = "Litro" : f.txtValor.Text = "7,50" : f.txtCodBarras.Text = "789" : f.ChkEstoque.Checked = True
                          f.btnGravar.PerformClick()
                          ' The lookup matches every field the form saved, including StaItem = 1,
                          ' which the form wrote even though the status was never touched.
                          Dim cod = CInt(Banco.Valor("SELECT CodItem FROM Item WHERE NomItem = 'Cerveja' AND StaItem = 1 AND DesMedida = 'Litro' AND ValItem = 7.5 AND CodBarras = '789' AND ChkEstoque = 1"))
                          ' Three units of stock are added so Cerveja's Estoque cell has a value
                          ' to show.
                          Entrada(cod, 3)
                          ' The form is used again after the save, and this creates a second item
                          ' with status 3.
                          f.txtItem.Text = "Lavagem" : f.txtValor.Text = "20,00" : f.cboStatus.SelectedValue = 3
                          f.btnGravar.PerformClick()
                          Assert.Equal({"Cerveja", "Lavagem"}, Coluna(f.dtgPesquisa, "NomItem"))
                          ' Status 3 shows as "Padrao" in the grid.
                          Assert.Equal({"Ativo", "Padrao"}, Coluna(f.dtgPesquisa, "Status"))
                          ' Cerveja shows its 3 units; Lavagem's stock cell is blank.
                          Assert.Equal({"3,00", ""}, Coluna(f.dtgPesquisa, "Estoque"))
                          ' Loaded by double-click, changed and saved again.
                          DuploClique(f, f.dtgPesquisa, 0)
                          Assert.Equal("Cerveja", f.txtItem.Text)
                          Assert.Equal("7,50", f.txtValor.Text)
                          Assert.True(f.ChkEstoque.Checked)
                          f.txtValor.Text = "8,00"
                          f.btnGravar.PerformClick()
                          ' Gravar after the double-click updated Cerveja in place: its price is
                          ' now 8 under the same key.
                          Assert.Equal(8D, CDec(Banco.Valor("SELECT ValItem FROM Item WHERE CodItem = @C", New SqlParameter("@C", cod))))
                          f.cboFiltro.SelectedValue = 3 : f.btnFiltrar.PerformClick()
                          Assert.Equal({"Lavagem"}, Coluna(f.dtgPesquisa, "NomItem"))
                          ' SelectedValue 0 drops the status filter, and "erv" matches inside the
                          ' name "Cerveja".
                          f.cboFiltro.SelectedValue = 0 : f.txtFiltroDescricao.Text = "erv" : f.btnFiltrar.PerformClick()
                          Assert.Equal({"Cerveja"}, Coluna(f.dtgPesquisa, "NomItem"))
                          ' Deleted: the item's stock rows go with it.
                          DuploClique(f, f.dtgPesquisa, 0)
                          f.btnExcluir.PerformClick()
                          Assert.Equal(0, CInt(Banco.Valor("SELECT COUNT(*) FROM Item WHERE CodItem = @C", New SqlParameter("@C", cod))))
                          ' The only stock row belonged to Cerveja, so a count of zero shows that
                          ' deleting the item also removed its stock history.
                          Assert.Equal(0, CInt(Banco.Valor("SELECT COUNT(*) FROM HistoricoEstoque")))
                          Assert.Empty(Coluna(f.dtgPesquisa, "NomItem"))
                          f.Close()
                      End Sub)
    End Sub

    <Fact>
    Public Sub ExcelGravaAsLinhasDaGrade()
        Banco.Novo()
        NovoItem("Refrigerante", 1, True)
        Tela.Executar(Sub()
                          Limpar()
                          Dim f = Telas.frmItem
                          f.Show()
                          f.btnExcel.PerformClick()
                          ' The export reports the file path after the prefix "Planilha gravada
                          ' em: ", so removing the prefix leaves the path.
                          Dim arquivo = UltimaMensagem().Replace("Planilha gravada em: ", "")
                          ' The message is passed as the failure text, so a refused export shows
                          ' what it said.
                          Assert.True(File.Exists(arquivo), UltimaMensagem())
                          Dim texto = File.ReadAllText(arquivo)
                          ' The file is deleted before the content checks, so a failed check does
                          ' not leave it behind.
                          File.Delete(arquivo)
                          Assert.Contains("Refrigerante", texto)
                          Assert.Contains("Unidade", texto)
                          f.Close()
                      End Sub)
    End Sub

    <Fact>
    Public Sub EntradaERetiradaDeEstoque()
        Banco.Novo()
        Dim cod = NovoItem("Agua", 1, True)
        Tela.Executar(Sub()
                          Limpar()
                          Dim f = Telas.frmEstoque
                          f.Show()
                          f.btnGravar.PerformClick()
                          Assert.Equal("Selecione um produto", UltimaMensagem())
                          f.cboItens.SelectedValue = cod
                          ' The Leave handler is raised directly because no focus change happens
                          ' in the test. The quantity is then blanked so the next save has to
                          ' refuse for the quantity.
                          Evento(f, "cboItens_Leave", f.cboItens, EventArgs.Empty)
                          f.txtValor.Text = ""
                          f.btnGravar.PerformClick()
                          Assert.Equal("Selecione uma quantidade", UltimaMensagem())
                          ' The refused save wrote no stock row.
                          Assert.Equal(0, CInt(Banco.Valor("SELECT COUNT(*) FROM HistoricoEstoque")))
                          f.txtValor.Text = "2,50"
                          f.btnGravar.PerformClick()
                          ' One entry of 2,50 makes the stock 2.5, and the label and the grid both
                          ' show "2,50".
                          Assert.Equal(2.5D, Estoque(cod))
                          Assert.Equal("2,50", f.lblQtdAtual.Text)
                          Assert.Equal({"2,50"}, Coluna(f.dtgPesquisa, "Estoque"))
                          f.dtgPesquisa.Rows(0).Selected = True
                          f.btnExcluir.PerformClick()
                          ' Taking out the selected entry brings the stock from 2.5 back to 0.
                          Assert.Equal(0D, Estoque(cod))
                          ' The 'S' row just written cannot be taken out.
                          f.dtgPesquisa.Rows(0).Selected = True
                          f.btnExcluir.PerformClick()
                          Assert.Equal("Este item não pode ser Retirado, somente os 'E' ", UltimaMensagem())
                          f.Close()
                      End Sub)
    End Sub

    <Fact>
    Public Sub ParComposto()
        Banco.Novo()
        Dim limao = NovoItem("Limao", 1, True)
        ' Suco has status 5 and measure "Copo"; Limao keeps the default "Unidade".
        Dim suco = NovoItem("Suco", 5, True, "Copo")
        Tela.Executar(Sub()
                          Limpar()
                          Dim f = Telas.frmEstoqueComposto
                          f.Show()
                          f.btnExcluir.PerformClick()
                          Assert.Equal("Selecione um registro", UltimaMensagem())
                          f.cboItens.SelectedValue = limao
                          f.btnGravar.PerformClick()
                          Assert.Equal("Selecione um Derivado", UltimaMensagem())
                          f.cboComposto.SelectedValue = suco
                          ' Leaving the derived combo puts Suco's measure, "Copo", into lblMedida.
                          Evento(f, "cboComposto_Leave", f.cboComposto, EventArgs.Empty)
                          Assert.Equal("Copo", f.lblMedida.Text)
                          f.txtValor.Text = "0,50"
                          f.btnGravar.PerformClick()
                          ' One ItemComposto row is saved: 0.5 of Limao to prepare Suco.
                          Assert.Equal(0.5D, CDec(Banco.Valor("SELECT QtdPreparo FROM ItemComposto WHERE CodItemDerivado = @D AND CodItem = @I", New SqlParameter("@D", suco), New SqlParameter("@I", limao))))
                          ' The Preparo column shows the quantity with the component's measure
                          ' ("Unidade"), not the derived item's measure.
                          Assert.Equal({"0,50 Unidade"}, Coluna(f.dtgPesquisa, "Preparo"))
                          f.cboComposto.SelectedValue = suco : f.txtValor.Text = "1,00"
                          f.btnGravar.PerformClick()
                          ' The same pair is refused even with a different quantity, rather than
                          ' being updated.
                          Assert.Equal("Este item já faz parte deste derivado!", UltimaMensagem())
                          DuploClique(f, f.dtgPesquisa, 0)
                          ' The row loads with 0,50, which confirms the refused 1,00 was not
                          ' saved.
                          Assert.Equal("0,50", f.txtValor.Text)
                          f.btnExcluir.PerformClick()
                          Assert.Equal(0, CInt(Banco.Valor("SELECT COUNT(*) FROM ItemComposto")))
                          f.Close()
                      End Sub)
    End Sub

    <Fact>
    Public Sub ConsultaOrdenadaPelaQuantidade()
        Banco.Novo()
        Dim a = NovoItem("Arroz", 1, True), b = NovoItem("Bala", 1, True)
        ' Servico has stock control off and must not appear in the query's rows.
        NovoItem("Servico", 1, False)
        Entrada(a, 5) : Entrada(b, 2)
        Tela.Executar(Sub()
                          Limpar()
                          Dim f = Telas.frmConsultaEstoque
                          f.Show()
                          ' With Arroz at 5 and Bala at 2, the default order puts the smaller
                          ' quantity first.
                          Assert.Equal({"Bala", "Arroz"}, Coluna(f.dtgPesquisa, "NomItem"))
                          Assert.Equal({"2,00", "5,00"}, Coluna(f.dtgPesquisa, "Qtd"))
                          ' Order index 1 gives Arroz before Bala, the reverse of the default
                          ' order for these two items.
                          f.cboOrder.SelectedIndex = 1 : f.btnBuscar.PerformClick()
                          Assert.Equal({"Arroz", "Bala"}, Coluna(f.dtgPesquisa, "NomItem"))
                          ' "bal" finds "Bala" even though the case differs.
                          f.txtItem.Text = "bal" : f.btnBuscar.PerformClick()
                          Assert.Equal({"Bala"}, Coluna(f.dtgPesquisa, "NomItem"))
                          f.Close()
                      End Sub)
    End Sub
End Class

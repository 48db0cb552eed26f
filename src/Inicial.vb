''' <summary>
''' The main window: its menu opens every screen, and it shows the yard with its counts.
''' </summary>
Public Class Inicial

    ''' <summary>Shows each active patio's boxes, free or taken, with the yard counts.</summary>
    Public Sub Atualizar()
    End Sub

    ''' <summary>Makes sure there is an open session (movimento) for the comandas.</summary>
    Public Sub VerificaMovimento(ByVal Abrir As Boolean)
    End Sub

    Private Sub mnuPatio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPatio.Click
        frmPatio.ShowDialog()
    End Sub

    Private Sub mnuBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBox.Click
        frmBox.ShowDialog()
    End Sub

    Private Sub mnuPatioBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPatioBox.Click
        frmPatioBox.ShowDialog()
    End Sub

    Private Sub mnuTipoPagamento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTipoPagamento.Click
        frmtipoPagamento.ShowDialog()
    End Sub

    Private Sub mnuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuItem.Click
        frmItem.ShowDialog()
    End Sub

    Private Sub mnuEstoqueItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEstoqueItem.Click
        frmEstoque.ShowDialog()
    End Sub

    Private Sub mnuEstoqueComposto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEstoqueComposto.Click
        frmEstoqueComposto.ShowDialog()
    End Sub

    Private Sub mnuConsultaEstoque_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuConsultaEstoque.Click
        frmConsultaEstoque.ShowDialog()
    End Sub

    Private Sub mnuItemPendente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuItemPendente.Click
        frmItemPendente.ShowDialog()
    End Sub

    Private Sub mnuCancelarComanda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCancelarComanda.Click
        frmCancelarComanda.ShowDialog()
    End Sub

    Private Sub mnuAlterarCarroBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAlterarCarroBox.Click
        frmAlterarCarroBox.ShowDialog()
    End Sub

    Private Sub mnuDesativarBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDesativarBox.Click
        frmDesativarBox.ShowDialog()
    End Sub

    Private Sub mnuConsultaComanda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuConsultaComanda.Click
        frmConsultaComanda.ShowDialog()
    End Sub

    Private Sub mnuLancamento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLancamento.Click
        frmLancamento.ShowDialog()
    End Sub

    Private Sub mnuCaixaAtual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCaixaAtual.Click
        frmCaixaAtual.ShowDialog()
    End Sub

    Private Sub mnuFecharCaixa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFecharCaixa.Click
        frmFecharCaixa.ShowDialog()
    End Sub

    Private Sub mnuBaixaMovimento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBaixaMovimento.Click
        frmBaixaMovimento.ShowDialog()
    End Sub

    Private Sub mnuRelFechamento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRelFechamento.Click
        frmRelFechamento.ShowDialog()
    End Sub

    Private Sub mnuConfiguracoes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuConfiguracoes.Click
        frmConfiguracao.ShowDialog()
    End Sub

    Private Sub mnuAssociacaoMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAssociacaoMenu.Click
        AssociacaoMenu.ShowDialog()
    End Sub

    Private Sub mnuManagerExplorer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuManagerExplorer.Click
        frmManagerExplorer.ShowDialog()
    End Sub

End Class

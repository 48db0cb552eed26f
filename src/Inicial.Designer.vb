<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Inicial
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.mnuCadastros = New System.Windows.Forms.MenuItem()
        Me.mnuPatio = New System.Windows.Forms.MenuItem()
        Me.mnuBox = New System.Windows.Forms.MenuItem()
        Me.mnuPatioBox = New System.Windows.Forms.MenuItem()
        Me.mnuTipoPagamento = New System.Windows.Forms.MenuItem()
        Me.mnuEstoque = New System.Windows.Forms.MenuItem()
        Me.mnuItem = New System.Windows.Forms.MenuItem()
        Me.mnuEstoqueItem = New System.Windows.Forms.MenuItem()
        Me.mnuEstoqueComposto = New System.Windows.Forms.MenuItem()
        Me.mnuConsultaEstoque = New System.Windows.Forms.MenuItem()
        Me.mnuComandas = New System.Windows.Forms.MenuItem()
        Me.mnuItemPendente = New System.Windows.Forms.MenuItem()
        Me.mnuCancelarComanda = New System.Windows.Forms.MenuItem()
        Me.mnuAlterarCarroBox = New System.Windows.Forms.MenuItem()
        Me.mnuDesativarBox = New System.Windows.Forms.MenuItem()
        Me.mnuConsultaComanda = New System.Windows.Forms.MenuItem()
        Me.mnuCaixa = New System.Windows.Forms.MenuItem()
        Me.mnuLancamento = New System.Windows.Forms.MenuItem()
        Me.mnuCaixaAtual = New System.Windows.Forms.MenuItem()
        Me.mnuFecharCaixa = New System.Windows.Forms.MenuItem()
        Me.mnuBaixaMovimento = New System.Windows.Forms.MenuItem()
        Me.mnuRelFechamento = New System.Windows.Forms.MenuItem()
        Me.mnuConfiguracao = New System.Windows.Forms.MenuItem()
        Me.mnuConfiguracoes = New System.Windows.Forms.MenuItem()
        Me.mnuAssociacaoMenu = New System.Windows.Forms.MenuItem()
        Me.mnuManagerExplorer = New System.Windows.Forms.MenuItem()
        Me.lblTelaAtiva = New System.Windows.Forms.Label()
        Me.lblRotQtdPatio = New System.Windows.Forms.Label()
        Me.lblQtdPatio = New System.Windows.Forms.Label()
        Me.lblRotBoxDisponivel = New System.Windows.Forms.Label()
        Me.lblBoxDisponivel = New System.Windows.Forms.Label()
        Me.pnlPatios = New System.Windows.Forms.FlowLayoutPanel()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuCadastros, Me.mnuEstoque, Me.mnuComandas, Me.mnuCaixa, Me.mnuConfiguracao})
        '
        'mnuCadastros
        '
        Me.mnuCadastros.Index = 0
        Me.mnuCadastros.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuPatio, Me.mnuBox, Me.mnuPatioBox, Me.mnuTipoPagamento})
        Me.mnuCadastros.Name = "mnuCadastros"
        Me.mnuCadastros.Text = "&Cadastros"
        '
        'mnuPatio
        '
        Me.mnuPatio.Index = 0
        Me.mnuPatio.Name = "mnuPatio"
        Me.mnuPatio.Text = "Patio"
        '
        'mnuBox
        '
        Me.mnuBox.Index = 1
        Me.mnuBox.Name = "mnuBox"
        Me.mnuBox.Text = "Box"
        '
        'mnuPatioBox
        '
        Me.mnuPatioBox.Index = 2
        Me.mnuPatioBox.Name = "mnuPatioBox"
        Me.mnuPatioBox.Text = "Patio x Box"
        '
        'mnuTipoPagamento
        '
        Me.mnuTipoPagamento.Index = 3
        Me.mnuTipoPagamento.Name = "mnuTipoPagamento"
        Me.mnuTipoPagamento.Text = "Tipo de Pagamento"
        '
        'mnuEstoque
        '
        Me.mnuEstoque.Index = 1
        Me.mnuEstoque.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuItem, Me.mnuEstoqueItem, Me.mnuEstoqueComposto, Me.mnuConsultaEstoque})
        Me.mnuEstoque.Name = "mnuEstoque"
        Me.mnuEstoque.Text = "&Estoque"
        '
        'mnuItem
        '
        Me.mnuItem.Index = 0
        Me.mnuItem.Name = "mnuItem"
        Me.mnuItem.Text = "Itens"
        '
        'mnuEstoqueItem
        '
        Me.mnuEstoqueItem.Index = 1
        Me.mnuEstoqueItem.Name = "mnuEstoqueItem"
        Me.mnuEstoqueItem.Text = "Estoque"
        '
        'mnuEstoqueComposto
        '
        Me.mnuEstoqueComposto.Index = 2
        Me.mnuEstoqueComposto.Name = "mnuEstoqueComposto"
        Me.mnuEstoqueComposto.Text = "Estoque Composto"
        '
        'mnuConsultaEstoque
        '
        Me.mnuConsultaEstoque.Index = 3
        Me.mnuConsultaEstoque.Name = "mnuConsultaEstoque"
        Me.mnuConsultaEstoque.Text = "Consulta Estoque"
        '
        'mnuComandas
        '
        Me.mnuComandas.Index = 2
        Me.mnuComandas.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuItemPendente, Me.mnuCancelarComanda, Me.mnuAlterarCarroBox, Me.mnuDesativarBox, Me.mnuConsultaComanda})
        Me.mnuComandas.Name = "mnuComandas"
        Me.mnuComandas.Text = "C&omandas"
        '
        'mnuItemPendente
        '
        Me.mnuItemPendente.Index = 0
        Me.mnuItemPendente.Name = "mnuItemPendente"
        Me.mnuItemPendente.Text = "Itens Pendentes"
        '
        'mnuCancelarComanda
        '
        Me.mnuCancelarComanda.Index = 1
        Me.mnuCancelarComanda.Name = "mnuCancelarComanda"
        Me.mnuCancelarComanda.Text = "Cancelar Comanda"
        '
        'mnuAlterarCarroBox
        '
        Me.mnuAlterarCarroBox.Index = 2
        Me.mnuAlterarCarroBox.Name = "mnuAlterarCarroBox"
        Me.mnuAlterarCarroBox.Text = "Trocar Cliente de Box"
        '
        'mnuDesativarBox
        '
        Me.mnuDesativarBox.Index = 3
        Me.mnuDesativarBox.Name = "mnuDesativarBox"
        Me.mnuDesativarBox.Text = "Desativar / Ativar Box"
        '
        'mnuConsultaComanda
        '
        Me.mnuConsultaComanda.Index = 4
        Me.mnuConsultaComanda.Name = "mnuConsultaComanda"
        Me.mnuConsultaComanda.Text = "Consulta Comanda"
        '
        'mnuCaixa
        '
        Me.mnuCaixa.Index = 3
        Me.mnuCaixa.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuLancamento, Me.mnuCaixaAtual, Me.mnuFecharCaixa, Me.mnuBaixaMovimento, Me.mnuRelFechamento})
        Me.mnuCaixa.Name = "mnuCaixa"
        Me.mnuCaixa.Text = "C&aixa"
        '
        'mnuLancamento
        '
        Me.mnuLancamento.Index = 0
        Me.mnuLancamento.Name = "mnuLancamento"
        Me.mnuLancamento.Text = "Lançamentos"
        '
        'mnuCaixaAtual
        '
        Me.mnuCaixaAtual.Index = 1
        Me.mnuCaixaAtual.Name = "mnuCaixaAtual"
        Me.mnuCaixaAtual.Text = "Caixa Atual"
        '
        'mnuFecharCaixa
        '
        Me.mnuFecharCaixa.Index = 2
        Me.mnuFecharCaixa.Name = "mnuFecharCaixa"
        Me.mnuFecharCaixa.Text = "Fechar Caixa"
        '
        'mnuBaixaMovimento
        '
        Me.mnuBaixaMovimento.Index = 3
        Me.mnuBaixaMovimento.Name = "mnuBaixaMovimento"
        Me.mnuBaixaMovimento.Text = "Baixa de Movimento"
        '
        'mnuRelFechamento
        '
        Me.mnuRelFechamento.Index = 4
        Me.mnuRelFechamento.Name = "mnuRelFechamento"
        Me.mnuRelFechamento.Text = "Relatório de Fechamento"
        '
        'mnuConfiguracao
        '
        Me.mnuConfiguracao.Index = 4
        Me.mnuConfiguracao.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuConfiguracoes, Me.mnuAssociacaoMenu, Me.mnuManagerExplorer})
        Me.mnuConfiguracao.Name = "mnuConfiguracao"
        Me.mnuConfiguracao.Text = "Con&figuração"
        '
        'mnuConfiguracoes
        '
        Me.mnuConfiguracoes.Index = 0
        Me.mnuConfiguracoes.Name = "mnuConfiguracoes"
        Me.mnuConfiguracoes.Text = "Configurações"
        '
        'mnuAssociacaoMenu
        '
        Me.mnuAssociacaoMenu.Index = 1
        Me.mnuAssociacaoMenu.Name = "mnuAssociacaoMenu"
        Me.mnuAssociacaoMenu.Text = "Menus por Usuário"
        '
        'mnuManagerExplorer
        '
        Me.mnuManagerExplorer.Index = 2
        Me.mnuManagerExplorer.Name = "mnuManagerExplorer"
        Me.mnuManagerExplorer.Text = "Manager Explorer"
        '
        'lblTelaAtiva
        '
        Me.lblTelaAtiva.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblTelaAtiva.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblTelaAtiva.Name = "lblTelaAtiva"
        Me.lblTelaAtiva.Size = New System.Drawing.Size(784, 24)
        Me.lblTelaAtiva.Text = "Tela inicial Sistema"
        '
        'lblRotQtdPatio
        '
        Me.lblRotQtdPatio.AutoSize = True
        Me.lblRotQtdPatio.Location = New System.Drawing.Point(12, 9)
        Me.lblRotQtdPatio.Name = "lblRotQtdPatio"
        Me.lblRotQtdPatio.Text = "Clientes no patio:"
        '
        'lblQtdPatio
        '
        Me.lblQtdPatio.AutoSize = True
        Me.lblQtdPatio.Location = New System.Drawing.Point(120, 9)
        Me.lblQtdPatio.Name = "lblQtdPatio"
        Me.lblQtdPatio.Text = "0"
        '
        'lblRotBoxDisponivel
        '
        Me.lblRotBoxDisponivel.AutoSize = True
        Me.lblRotBoxDisponivel.Location = New System.Drawing.Point(180, 9)
        Me.lblRotBoxDisponivel.Name = "lblRotBoxDisponivel"
        Me.lblRotBoxDisponivel.Text = "Box disponíveis:"
        '
        'lblBoxDisponivel
        '
        Me.lblBoxDisponivel.AutoSize = True
        Me.lblBoxDisponivel.Location = New System.Drawing.Point(285, 9)
        Me.lblBoxDisponivel.Name = "lblBoxDisponivel"
        Me.lblBoxDisponivel.Text = "0"
        '
        'pnlPatios
        '
        Me.pnlPatios.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlPatios.AutoScroll = True
        Me.pnlPatios.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.pnlPatios.Location = New System.Drawing.Point(12, 30)
        Me.pnlPatios.Name = "pnlPatios"
        Me.pnlPatios.Size = New System.Drawing.Size(760, 484)
        Me.pnlPatios.WrapContents = False
        '
        'Inicial
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 541)
        Me.Controls.Add(Me.pnlPatios)
        Me.Controls.Add(Me.lblBoxDisponivel)
        Me.Controls.Add(Me.lblRotBoxDisponivel)
        Me.Controls.Add(Me.lblQtdPatio)
        Me.Controls.Add(Me.lblRotQtdPatio)
        Me.Controls.Add(Me.lblTelaAtiva)
        Me.Menu = Me.MainMenu1
        Me.Name = "Inicial"
        Me.Text = "Manager"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents mnuCadastros As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPatio As System.Windows.Forms.MenuItem
    Friend WithEvents mnuBox As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPatioBox As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTipoPagamento As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEstoque As System.Windows.Forms.MenuItem
    Friend WithEvents mnuItem As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEstoqueItem As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEstoqueComposto As System.Windows.Forms.MenuItem
    Friend WithEvents mnuConsultaEstoque As System.Windows.Forms.MenuItem
    Friend WithEvents mnuComandas As System.Windows.Forms.MenuItem
    Friend WithEvents mnuItemPendente As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCancelarComanda As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAlterarCarroBox As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDesativarBox As System.Windows.Forms.MenuItem
    Friend WithEvents mnuConsultaComanda As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCaixa As System.Windows.Forms.MenuItem
    Friend WithEvents mnuLancamento As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCaixaAtual As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFecharCaixa As System.Windows.Forms.MenuItem
    Friend WithEvents mnuBaixaMovimento As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRelFechamento As System.Windows.Forms.MenuItem
    Friend WithEvents mnuConfiguracao As System.Windows.Forms.MenuItem
    Friend WithEvents mnuConfiguracoes As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAssociacaoMenu As System.Windows.Forms.MenuItem
    Friend WithEvents mnuManagerExplorer As System.Windows.Forms.MenuItem
    Friend WithEvents lblTelaAtiva As System.Windows.Forms.Label
    Friend WithEvents lblRotQtdPatio As System.Windows.Forms.Label
    Friend WithEvents lblQtdPatio As System.Windows.Forms.Label
    Friend WithEvents lblRotBoxDisponivel As System.Windows.Forms.Label
    Friend WithEvents lblBoxDisponivel As System.Windows.Forms.Label
    Friend WithEvents pnlPatios As System.Windows.Forms.FlowLayoutPanel
End Class

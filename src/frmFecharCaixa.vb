' Shows the figures of a till movement chosen in a combo box, lets the user close that movement in
' the database, and prints the figures on a non-fiscal mini printer. Load clears every label and
' grid, then binds the combo, and selecting a movement runs the refresh handler. That handler
' fills the labels from ResumoMovimento and related queries, and fills the three grids from their
' own queries. The labels then act as the form's state: closing reads them back with CInt and CDec
' into the UPDATE, and printing reads them as text, so both depend on a refresh for the selected
' movement.
Imports Manager.ClassSqlDB.ClassSqlDB
Imports Manager.ClassManagerDAO.ClassManagerDAO
Imports Bematech.MiniImpressoras
Imports Bematech.Texto
Public Class frmFecharCaixa
    ''' <summary>
    ''' One printer object lives as long as the form; its port is read from the database again
    ''' before every report, so a changed setting takes effect on the next print.
    ''' </summary>
    Public miniPrinter As New ImpressoraNaoFiscal

#Region "Eventos"
    'Volta o nome da tela ativa ao fechar
    Private Sub frmFecharCaixa_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Restores the caption on the main form that the Load handler set to this screen's name.
        Inicial.lblTelaAtiva.Text = "Tela inicial Sistema"
    End Sub

    'Fecha caixa com ESC
    Private Sub frmFecharCaixa_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Escape Then
            Me.Close()
        End If
    End Sub

    'Carrega Combo e o grid
    Private Sub frmFecharCaixa_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Clearing first leaves every label at 0 and every grid empty even when the loading below
        ' fails.
        limpar()
        Try
            CarregaConfigInicial()
            Movimentos()

        Catch ex As Exception
            Dim Ocorre As New oUtil
            Ocorre.GravaErro("Fechar Caixa - Load", ex.Message, ex.StackTrace)
            MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
            ' Leaving here skips the caption change below, so after a failed load the main form
            ' keeps its previous screen name.
            Exit Sub
        End Try
        Inicial.lblTelaAtiva.Text = "Fechar caixa"
    End Sub

#End Region

#Region "Metodos"

    Private Sub limpar()
        ' Zero is written to every summary label so the later CInt and CDec conversions find a
        ' number even before any movement has been loaded.
        lblComandasAbertas.Text = 0
        lblComandasTotal.Text = 0
        lblDescontos.Text = 0
        lblAcrescimos.Text = 0
        lblQtdCanceladas.Text = 0
        lblQtdDia.Text = 0
        lblTotalGeral.Text = 0
        lblTroco.Text = 0
        lblValor.Text = 0
        lblLancamentos.Text = 0
        lblTotalGeralCaixa.Text = 0

        ' Each grid is unbound and redrawn empty; CalculaLancamentos and the print loop read grid
        ' rows, so stale rows would otherwise reach the totals and the report.
        dtgItens.DataSource = Nothing
        dtgItens.Refresh()

        dtgFormaPagamento.DataSource = Nothing
        dtgFormaPagamento.Refresh()

        dtgLancamentos.DataSource = Nothing
        dtgLancamentos.Refresh()
    End Sub

    'Carrega configurações iniciais
    Public Sub CarregaConfigInicial()

        btnImprimir.Enabled = True
        ' This caption is printed beside lblAcrescimos in the report, so the printed line matches
        ' the screen.
        lblAcrescimo.Text = "Taxa de Serviço R$:"

    End Sub

    'Verifica se há um movimento selecionado para fechar caixa
    Public Sub VerificaMovimentoAberto()

        ' IsNumeric fails when nothing is selected or when the combo is not yet bound to
        ' CodMovimento values.
        If IsNumeric(cboMovimentoAtual.SelectedValue) = False Then
            MsgBox("Selecione um movimento para fechar", MsgBoxStyle.Critical)
            cboMovimentoAtual.Focus()
            Exit Sub
        End If


    End Sub

    Private Sub VerificaCanceladas()
        lblQtdCanceladas.Text = QtdComandas(cboMovimentoAtual.SelectedValue, 3)
    End Sub

    Private Sub ListarItens()

        ' Clearing the columns first lets the grid build them again from the new source instead of
        ' keeping columns from an earlier binding; the other two grids follow the same pattern.
        dtgItens.Columns.Clear()
        dtgItens.DataSource = ItensVendidos(cboMovimentoAtual.SelectedValue)
    End Sub

    Private Sub ListarFormaPagamento()

        dtgFormaPagamento.Columns.Clear()
        dtgFormaPagamento.DataSource = TotaisPorPagamento(cboMovimentoAtual.SelectedValue)
    End Sub


    Private Function CalculaComandasAbertas(ByVal iCodMovimento As Integer) As Integer
        Return QtdComandas(iCodMovimento, 1)
    End Function

    'Configura a impressora com a porta salva em frmConfiguracao
    Private Sub ConfiguraImpressora()
        ' Reads the value stored under key cboPortaComunicacao in table Configuracao and uses it
        ' as the printer port.
        miniPrinter.NomePorta = ExecutaEscalar("SELECT Valor FROM Configuracao WHERE Chave = @Chave", New SqlClient.SqlParameter("@Chave", "cboPortaComunicacao"))
    End Sub

    Private Sub Imprimir(ByVal Valor As String)
        ' Each call prints one centred line of normal size, with a line break added so that
        ' successive calls stack vertically.
        Dim texto As New TextoFormatado(Valor & vbCrLf, TextoFormatado.TamanhoCaracter.Normal, TextoFormatado.FormatoCaracter.Normal, TextoFormatado.TipoAlinhamento.Centro)
        ' The text takes the printer's own character table, so it is encoded with the same table
        ' the printer uses.
        texto.TabelaCaracteres = miniPrinter.TabelaCaracteres
        miniPrinter.Imprimir(texto)
    End Sub

#End Region

#Region "Botões"

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Me.Close()
    End Sub


    Private Sub btnAtualizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAtualizar.Click
        limpar()
        Try
            VerificaMovimentoAberto()
            ' The selected CodMovimento is captured once and passed to every query below, so all
            ' figures refer to the same movement.
            Dim Codigo As Object = cboMovimentoAtual.SelectedValue
            Dim Resumo As DataRow = ResumoMovimento(Codigo)
            lblComandasAbertas.Text = CalculaComandasAbertas(Codigo)
            lblComandasTotal.Text = Resumo("QtdComandas")
            VerificaCanceladas()
            lblQtdDia.Text = Resumo("QtdCarros")
            lblDescontos.Text = FormatNumber(Resumo("ValDesconto"), 2)
            lblAcrescimos.Text = FormatNumber(Resumo("ValAcrescimo"), 2)
            lblTotalGeral.Text = FormatNumber(Resumo("ValTotalGeral"), 2)
            lblTroco.Text = FormatNumber(Resumo("ValTroco"), 2)
            lblValor.Text = FormatNumber(Resumo("ValPago"), 2)
            ListarItens()
            ListarFormaPagamento()
            ' Lancamentos must fill dtgLancamentos before CalculaLancamentos runs, because the sum
            ' is taken from the grid rows rather than from the database.
            Lancamentos(Codigo)
            lblLancamentos.Text = FormatNumber(CalculaLancamentos(), 2)
            ' The till total is the movement total plus the sum of entries, for example 150.00 +
            ' 20.00 gives 170.00; both operands are read back from the already formatted labels.
            lblTotalGeralCaixa.Text = FormatNumber(CDec(lblTotalGeral.Text) + CDec(lblLancamentos.Text), 2)

        Catch ex As Exception
            Dim Ocorre As New oUtil
            Ocorre.GravaErro("Fechar Caixa - btnAtualizar click", ex.Message, ex.StackTrace)
            MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    'Calcula o valor de lancamentos
    Private Function CalculaLancamentos() As String

        Dim _Valor As Decimal = 0.0

        For Each RO As DataGridViewRow In dtgLancamentos.Rows
            ' Adds the ValLancamento cell of every row, so rows of 20.00 and -5.00 give 15.00; an
            ' empty grid gives 0, and a null or DBNull cell throws, which the caller's Catch
            ' reports.
            _Valor = _Valor + CDec(RO.Cells("ValLancamento").Value.ToString)
        Next

        Return _Valor

    End Function

    'Faz a troca de movimentos 
    Private Sub cboMovimentoAtual_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMovimentoAtual.SelectedIndexChanged
        ' A refresh runs only for a numeric selection; calls made while the combo holds no
        ' CodMovimento number do nothing.
        If IsNumeric(cboMovimentoAtual.SelectedValue) = False Then
        Else
            btnAtualizar_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub Lancamentos(ByVal Codigo As Integer)

        dtgLancamentos.Columns.Clear()
        dtgLancamentos.DataSource = LancamentosMovimento(Codigo)
    End Sub


    Public Sub Movimentos()
        'Seleciona o primeiro movimento da lista
        cboMovimentoAtual.Text = ""
        ' DisplayMember and ValueMember are set before DataSource so that, once bound, the combo
        ' shows DatAbertura and SelectedValue yields CodMovimento.
        cboMovimentoAtual.DisplayMember = "DatAbertura"
        cboMovimentoAtual.ValueMember = "CodMovimento"
        cboMovimentoAtual.DataSource = Global.Manager.ClassManagerDAO.ClassManagerDAO.Movimentos(1)
        If cboMovimentoAtual.Items.Count > 0 Then
            cboMovimentoAtual.SelectedIndex = 0
            ' Calling the handler directly makes sure the first movement's figures load even when
            ' setting the index raises no change event.
            cboMovimentoAtual_SelectedIndexChanged(Nothing, Nothing)
        End If
    End Sub

    Private Sub btnGravar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGravar.Click

        If IsNumeric(cboMovimentoAtual.SelectedValue) = False Then
            MsgBox("Selecione um movimento para fechar", MsgBoxStyle.Critical)
            cboMovimentoAtual.Focus()
            Exit Sub
        End If

        ' Refreshing just before closing makes the labels, and so the values saved below, match
        ' the database's current figures for the movement.
        btnAtualizar_Click(Nothing, Nothing)

        If MsgBox("Deseja realmente fechar o caixa?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Try
                ' Sets StaMovimento to 2, stamps DatFechamento with the server clock, and stores
                ' every summary figure; because the labels hold text, each value is converted with
                ' CInt or CDec.
                ExecutaComando("UPDATE Movimento SET StaMovimento = 2, DatFechamento = GETDATE(), QtdComandas = @QtdComandas, QtdAbertas = @QtdAbertas, " & _
                    "QtdCanceladas = @QtdCanceladas, QtdCarros = @QtdCarros, ValDesconto = @ValDesconto, ValAcrescimo = @ValAcrescimo, ValTotalGeral = @ValTotalGeral, " & _
                    "ValTroco = @ValTroco, ValPago = @ValPago, ValLancamentos = @ValLancamentos, ValTotalCaixa = @ValTotalCaixa WHERE CodMovimento = @CodMovimento", _
                    New SqlClient.SqlParameter("@QtdComandas", CInt(lblComandasTotal.Text)), New SqlClient.SqlParameter("@QtdAbertas", CInt(lblComandasAbertas.Text)), _
                    New SqlClient.SqlParameter("@QtdCanceladas", CInt(lblQtdCanceladas.Text)), New SqlClient.SqlParameter("@QtdCarros", CInt(lblQtdDia.Text)), _
                    New SqlClient.SqlParameter("@ValDesconto", CDec(lblDescontos.Text)), New SqlClient.SqlParameter("@ValAcrescimo", CDec(lblAcrescimos.Text)), _
                    New SqlClient.SqlParameter("@ValTotalGeral", CDec(lblTotalGeral.Text)), New SqlClient.SqlParameter("@ValTroco", CDec(lblTroco.Text)), _
                    New SqlClient.SqlParameter("@ValPago", CDec(lblValor.Text)), New SqlClient.SqlParameter("@ValLancamentos", CDec(lblLancamentos.Text)), _
                    New SqlClient.SqlParameter("@ValTotalCaixa", CDec(lblTotalGeralCaixa.Text)), New SqlClient.SqlParameter("@CodMovimento", cboMovimentoAtual.SelectedValue))
                ' After the update, the main form checks the movement state again, then this form
                ' clears itself and reloads the combo from the changed table.
                Inicial.VerificaMovimento(True)
                limpar()
                Movimentos()
            Catch ex As Exception
                Dim Ocorre As New oUtil
                Ocorre.GravaErro("Fechar Caixa - btnGravar click", ex.Message, ex.StackTrace)
                MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
            End Try
        End If

    End Sub

    'Imprimir um relatório do movimento selecionado
    Private Sub btnImprimir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnImprimir.Click

        If IsNumeric(cboMovimentoAtual.SelectedValue) = False Then
            MsgBox("Selecione um movimento para imprimir", MsgBoxStyle.Critical)
            cboMovimentoAtual.Focus()
            Exit Sub
        End If

        Try
            ' The port must be set before the first Imprimir call of the report.
            ConfiguraImpressora()
            Imprimir("----------------------------------------")
            Imprimir("Fechamento de Caixa - Movimento Nº: " & cboMovimentoAtual.SelectedValue)
            Imprimir("Abertura: " & cboMovimentoAtual.Text)
            Imprimir("Data: " & Date.Now)
            Imprimir("----------------------------------------")
            ' Each pair joins a caption label with its value label, and the pairs print as
            ' "caption value" in this fixed order.
            For Each Linha As Label() In {({Label6, lblComandasAbertas}), ({Label2, lblQtdDia}), ({Label5, lblQtdCanceladas}), ({Label8, lblComandasTotal}), _
                                          ({Label9, lblDescontos}), ({lblAcrescimo, lblAcrescimos}), ({Label1, lblValor}), ({Label10, lblTroco}), _
                                          ({Label12, lblTotalGeral}), ({Label7, lblLancamentos}), ({Label14, lblTotalGeralCaixa})}
                Imprimir(Linha(0).Text & " " & Linha(1).Text)
            Next
            Imprimir("----------------------------------------")
            For Each Forma As DataGridViewRow In dtgFormaPagamento.Rows
                ' Prints one line per payment type: its name, its QtdComandas count in parentheses
                ' and its total with two decimals, taken from the grid filled by
                ' ListarFormaPagamento.
                Imprimir(Forma.Cells("NomTipoPagamento").Value & " (" & Forma.Cells("QtdComandas").Value & "): R$ " & FormatNumber(Forma.Cells("ValTotal").Value, 2))
            Next
            ' The trailing blank lines feed the paper past the printed text before the cut.
            Imprimir("----------------------------------------" & vbCrLf & vbCrLf & vbCrLf & vbCrLf)
        Catch ex As Exception
            Dim Ocorre As New oUtil
            Ocorre.GravaErro("Fechar Caixa - btnImprimir click", ex.Message, ex.StackTrace)
            MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
            ' On a print error, leaving here skips both the cut and the success message.
            Exit Sub
        End Try

        ' A failure while cutting is ignored, since the report has already been printed.
        Try
            miniPrinter.CortarPapel(False)
        Catch ex As Exception
        End Try
        MsgBox("Relatorio impresso com sucesso!", MsgBoxStyle.Information)


    End Sub

#End Region


End Class

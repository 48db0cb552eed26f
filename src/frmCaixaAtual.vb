Imports System.Data.OleDb
Imports Manager.ClassSqlDB.ClassSqlDB
Imports Manager.ClassManagerDAO.ClassManagerDAO
Public Class frmCaixaAtual
    ''' <summary>
    ''' Runs on every close, whether by Escape, the Cancel button or the window itself, and resets
    ''' the main form's active-screen label.
    ''' </summary>
    Private Sub frmCaixaAtual_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Inicial.lblTelaAtiva.Text = "Tela inicial Sistema"
    End Sub

    Private Sub frmCaixaAtual_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' KeyPreview on the form lets Escape close it whichever control has focus.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' CarregaConfigInicial sets the caption, then Movimentos fills the session list and, by
    ''' selecting the first entry, runs the whole refresh in btnAtualizar_Click. If either call
    ''' throws, the error is logged through oUtil.GravaErro and shown to the user.
    ''' </summary>
    Private Sub frmCaixaAtual_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Cleared before loading so the counters read 0 even if loading fails.
        limpar()
        Try
            CarregaConfigInicial()
            Movimentos()
        Catch ex As Exception
            Dim objUtil As New oUtil
            objUtil.GravaErro("Fechar Caixa - Load", ex.Message, ex.StackTrace)
            MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        End Try
        ' Only reached when loading succeeded, since the Catch exits first.
        Inicial.lblTelaAtiva.Text = "Consultar Movimento Atual"
    End Sub

    ''' <summary>
    ''' Sets the eleven counter labels to 0 and unbinds the three grids. Load and btnAtualizar_Click
    ''' both call it first, so figures from a previously shown session never survive a refresh that
    ''' fails partway.
    ''' </summary>
    Private Sub limpar()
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

        dtgItens.DataSource = Nothing
        dtgItens.Refresh()
        dtgFormaPagamento.DataSource = Nothing
        dtgFormaPagamento.Refresh()
        dtgLancamentos.DataSource = Nothing
        dtgLancamentos.Refresh()
    End Sub

    ''' <summary>
    ''' Only sets the caption of lblAcrescimo, which is a different label from the lblAcrescimos
    ''' value label.
    ''' </summary>
    Public Sub CarregaConfigInicial()
        lblAcrescimo.Text = "Taxa de serviço R$:"
    End Sub

    Public Sub VerificaMovimentoAberto()
        ' Exit Sub leaves only this method, so callers carry on after the warning.
        If IsNumeric(cboMovimentoAtual.SelectedValue) = False Then
            MsgBox("Selecione um caixa para consultar", MsgBoxStyle.Critical)
            cboMovimentoAtual.Focus()
            Exit Sub
        End If
    End Sub

    Private Sub VerificaCanceladas()
        ' Uses the same QtdComandas call as CalculaComandasAbertas, but with 3 as the second
        ' argument where that method passes 1.
        lblQtdCanceladas.Text = QtdComandas(cboMovimentoAtual.SelectedValue, 3)
    End Sub
    
    Private Sub ListarItens()
        ' Columns are cleared before rebinding, so the grid shows only the columns generated from
        ' the new source.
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

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fills the summary labels from the single DataRow returned by ResumoMovimento, then binds the
    ''' three grids and derives the entry and grand totals from them. Any exception is logged and
    ''' shown, and the labels keep whatever was set before it.
    ''' </summary>
    Private Sub btnAtualizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAtualizar.Click
        limpar()
        Try
            VerificaMovimentoAberto()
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
            ' The entries grid must be bound here, before CalculaLancamentos, because that method
            ' sums the grid's rows rather than querying the data.
            Lancamentos(Codigo)
            lblLancamentos.Text = FormatNumber(CalculaLancamentos(), 2)
            ' Both operands are parsed back from the label texts formatted above. For example, a
            ' general total of 150.00 and entries of 8.50 give 158.50.
            lblTotalGeralCaixa.Text = FormatNumber(CDec(lblTotalGeral.Text) + CDec(lblLancamentos.Text), 2)
        Catch ex As Exception
            Dim objUtil As New oUtil
            objUtil.GravaErro("Fechar Caixa - btnAtualizar click", ex.Message, ex.StackTrace)
            MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        End Try
    End Sub

    Private Function CalculaLancamentos() As String
        Dim TotalLanc As Decimal = 0
        For Each oRow As DataGridViewRow In dtgLancamentos.Rows
            ' Each row needs a ValLancamento value readable as Decimal in the current culture. An
            ' empty grid gives "0", and rows of 10.50 and -2.00 give "8.50".
            TotalLanc += CDec(oRow.Cells("ValLancamento").Value.ToString)
        Next

        ' The sum is returned as text, and the caller passes it through FormatNumber before
        ' display.
        Return CStr(TotalLanc)
    End Function

    Private Sub cboMovimentoAtual_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMovimentoAtual.SelectedIndexChanged
        ' Nothing is loaded until a numeric session code is selected.
        If IsNumeric(cboMovimentoAtual.SelectedValue) = False Then
            Exit Sub
        End If
        ' The click handler ignores its sender and args, so passing Nothing reruns the full
        ' refresh for the new selection.
        btnAtualizar_Click(Nothing, Nothing)
    End Sub

    Private Sub Lancamentos(ByVal Codigo As Integer)
        dtgLancamentos.Columns.Clear()
        dtgLancamentos.DataSource = LancamentosMovimento(Codigo)
    End Sub

    ''' <summary>
    ''' Fills the session combo with the result of Movimentos(1), showing DatAbertura and using
    ''' CodMovimento as each item's value.
    ''' </summary>
    Public Sub Movimentos()
        ' With an empty list nothing is selected and the screen stays cleared.
        cboMovimentoAtual.Text = ""
        ' DisplayMember and ValueMember are set before DataSource. As a result, any
        ' SelectedIndexChanged raised during binding already sees CodMovimento in SelectedValue.
        cboMovimentoAtual.DisplayMember = "DatAbertura"
        cboMovimentoAtual.ValueMember = "CodMovimento"
        cboMovimentoAtual.DataSource = Global.Manager.ClassManagerDAO.ClassManagerDAO.Movimentos(1)
        If cboMovimentoAtual.Items.Count > 0 Then
            cboMovimentoAtual.SelectedIndex = 0
            ' Called directly because setting SelectedIndex to the index already selected raises
            ' no SelectedIndexChanged, so the first session still loads.
            cboMovimentoAtual_SelectedIndexChanged(Nothing, Nothing)
        End If
    End Sub

End Class

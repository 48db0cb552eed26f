Imports System.Data.OleDb
Imports Manager.ClassSqlDB.ClassSqlDB
Public Class frmCaixaAtual
    Private Sub frmFecharCaixa_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Inicial.lblTelaAtiva.Text = "Tela inicial Sistema"
    End Sub

    Private Sub frmFecharCaixa_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' KeyPreview on the form lets Escape close it whichever control has focus.
        Dim tKey As Int16 = e.KeyCode

        If tKey = Keys.Escape Then
            Me.Close()
        End If

    End Sub

    Private Sub frmFecharCaixavb_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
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
        lblQtdCanceladas.Text = ExecutaEscalar("SELECT COUNT(*) FROM Comanda WHERE CodMovimento = @CodMovimento AND StaComanda = 3", New SqlClient.SqlParameter("@CodMovimento", cboMovimentoAtual.SelectedValue))
    End Sub
    
    Private Sub ListarItens()
        dtgItens.Columns.Clear()
        dtgItens.DataSource = ConsultaTabela("SELECT Item.NomItem, SUM(ComandaItem.QtdItem) AS QtdItem, SUM(ComandaItem.QtdItem * ComandaItem.ValItem) AS ValTotal " & _
            "FROM ComandaItem INNER JOIN Comanda ON Comanda.CodComanda = ComandaItem.CodComanda INNER JOIN Item ON Item.CodItem = ComandaItem.CodItem " & _
            "WHERE Comanda.CodMovimento = @CodMovimento AND Comanda.StaComanda = 2 GROUP BY Item.NomItem ORDER BY Item.NomItem", New SqlClient.SqlParameter("@CodMovimento", cboMovimentoAtual.SelectedValue))
    End Sub

    Private Sub ListarFormaPagamento()
        dtgFormaPagamento.Columns.Clear()
        dtgFormaPagamento.DataSource = ConsultaTabela("SELECT TipoPagamento.NomTipoPagamento, COUNT(*) AS QtdComandas, SUM(Comanda.ValTotal) AS ValTotal " & _
            "FROM Comanda INNER JOIN TipoPagamento ON TipoPagamento.CodTipoPagamento = Comanda.CodTipoPagamento " & _
            "WHERE Comanda.CodMovimento = @CodMovimento AND Comanda.StaComanda = 2 GROUP BY TipoPagamento.NomTipoPagamento ORDER BY TipoPagamento.NomTipoPagamento", New SqlClient.SqlParameter("@CodMovimento", cboMovimentoAtual.SelectedValue))
    End Sub

    Private Function CalculaComandasAbertas(ByVal iCodMovimento As Integer) As Integer
        Return CInt(ExecutaEscalar("SELECT COUNT(*) FROM Comanda WHERE CodMovimento = @CodMovimento AND StaComanda = 1", New SqlClient.SqlParameter("@CodMovimento", iCodMovimento)))
    End Function

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Me.Close()
    End Sub

    Private Sub btnAtualizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAtualizar.Click
        limpar()
        Try
            VerificaMovimentoAberto()
            Dim Codigo As Object = cboMovimentoAtual.SelectedValue
            ' Money figures come from the closed comandas; the change is what was paid over the total.
            Dim Tabela As DataTable = ConsultaTabela("SELECT COUNT(*) AS QtdComandas, " & _
                "ISNULL(SUM(CASE WHEN StaComanda = 2 THEN 1 ELSE 0 END), 0) AS QtdCarros, " & _
                "ISNULL(SUM(CASE WHEN StaComanda = 2 THEN ValDesconto ELSE 0 END), 0) AS ValDesconto, " & _
                "ISNULL(SUM(CASE WHEN StaComanda = 2 THEN ValAcrescimo ELSE 0 END), 0) AS ValAcrescimo, " & _
                "ISNULL(SUM(CASE WHEN StaComanda = 2 THEN ValTotal ELSE 0 END), 0) AS ValTotalGeral, " & _
                "ISNULL(SUM(CASE WHEN StaComanda = 2 THEN ValPago - ValTotal ELSE 0 END), 0) AS ValTroco, " & _
                "ISNULL(SUM(CASE WHEN StaComanda = 2 THEN ValPago ELSE 0 END), 0) AS ValPago " & _
                "FROM Comanda WHERE CodMovimento = @CodMovimento", New SqlClient.SqlParameter("@CodMovimento", Codigo))
            lblComandasAbertas.Text = CalculaComandasAbertas(Codigo)
            lblComandasTotal.Text = Tabela.Rows(0)("QtdComandas")
            VerificaCanceladas()
            lblQtdDia.Text = Tabela.Rows(0)("QtdCarros")
            lblDescontos.Text = FormatNumber(Tabela.Rows(0)("ValDesconto"), 2)
            lblAcrescimos.Text = FormatNumber(Tabela.Rows(0)("ValAcrescimo"), 2)
            lblTotalGeral.Text = FormatNumber(Tabela.Rows(0)("ValTotalGeral"), 2)
            lblTroco.Text = FormatNumber(Tabela.Rows(0)("ValTroco"), 2)
            lblValor.Text = FormatNumber(Tabela.Rows(0)("ValPago"), 2)
            ListarItens()
            ListarFormaPagamento()
            Lancamentos(Codigo)
            lblLancamentos.Text = FormatNumber(CalculaLancamentos(), 2)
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

        Return CStr(TotalLanc)
    End Function

    Private Sub cboMovimentoAtual_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMovimentoAtual.SelectedIndexChanged
        ' Nothing is loaded until a numeric session code is selected.
        If IsNumeric(cboMovimentoAtual.SelectedValue) = False Then
            Exit Sub
        End If
        btnAtualizar_Click(Nothing, Nothing)
    End Sub

    Private Sub Lancamentos(ByVal Codigo As Integer)
        dtgLancamentos.Columns.Clear()
        dtgLancamentos.DataSource = ConsultaTabela("SELECT CodLancamento, DesLancamento, ValLancamento, DatLancamento FROM Lancamento WHERE CodMovimento = @CodMovimento ORDER BY CodLancamento", _
                                                   New SqlClient.SqlParameter("@CodMovimento", Codigo))
    End Sub

    Public Sub Movimentos()
        ' With an empty list nothing is selected and the screen stays cleared.
        cboMovimentoAtual.Text = ""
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

Imports System.Data.SqlClient
Imports Manager.ClassSqlDB.ClassSqlDB
Imports System.Windows.Forms
Imports System.Drawing.Brushes
Imports System.Drawing.Drawing2D
Imports Manager.ClassManagerDAO.ClassManagerDAO
''' <summary>
''' Sets the main window's active-screen label on load and restores it on close.
''' </summary>
Public Class frmRelFechamento
    ''' <summary>
    ''' Holds the session last double-clicked in dtgFechamento. It stays 0 until a row is
    ''' double-clicked, and a new search does not reset it.
    ''' </summary>
    Public CodMovimento As Integer = 0

    ' The sessions of the report: the one double-clicked (@CodMovimento), or with @CodMovimento 0
    ' those closed (or written off) in the period dtIni-dtFim.
    Private Const Sessoes As String = "SELECT CodMovimento FROM Movimento WHERE CodMovimento = @CodMovimento " & _
        "OR (@CodMovimento = 0 AND StaMovimento IN (2, 3) AND DatFechamento >= @Ini AND DatFechamento < @Fim)"

    Private Function Parametros(ByVal Codigo As Integer) As SqlParameter()
        Return {New SqlParameter("@CodMovimento", Codigo), New SqlParameter("@Ini", dtIni.Value.Date), New SqlParameter("@Fim", dtFim.Value.Date.AddDays(1))}
    End Function

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    Private Sub frmRelFechamento_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Inicial.lblTelaAtiva.Text = "Tela inicial Sistema"
    End Sub

    ''' <summary>
    ''' Escape closes the form the same way btnSair does.
    ''' </summary>
    Private Sub frmRelFechamento_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub

    Private Sub frmRelFechamento_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Inicial.lblTelaAtiva.Text = "Consulta Comandas"

    End Sub

    ''' <summary>
    ''' Lists closed comandas (StaComanda 2) grouped by payment type, with their count and summed
    ''' total. Codigo 0 covers the whole period; any other value covers that one session.
    ''' </summary>
    Private Sub ListarFormaPagamento(Optional ByVal Codigo As Integer = 0)
        ' Clearing the columns first drops those built for the previous result, so the grid shows
        ' only the columns of the new table.
        dtgFormaPagamento.Columns.Clear()
        Try
            dtgFormaPagamento.DataSource = ConsultaTabela("SELECT t.NomTipoPagamento, COUNT(*) AS QtdComandas, SUM(c.ValTotal) AS ValTotal " & _
                "FROM Comanda c INNER JOIN TipoPagamento t ON t.CodTipoPagamento = c.CodTipoPagamento " & _
                "WHERE c.StaComanda = 2 AND c.CodMovimento IN (" & Sessoes & ") GROUP BY t.NomTipoPagamento ORDER BY t.NomTipoPagamento", Parametros(Codigo))
        Catch ex As Exception
            ' On failure the error is logged under this method's tag and then shown, and the grid
            ' gets no new data source.
            Dim oUtil As New oUtil
            oUtil.GravaErro("Relatorio Fechamento - ListarFormaPagamento", ex.Message, ex.StackTrace)
            MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub btnPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPesquisar.Click


        ' The search is blocked only when both pickers hold the default DateTime value; one set
        ' date is enough to run it.
        If dtIni.Value = New DateTime And dtFim.Value = New DateTime Then
            MsgBox("Selecione um periodo", MsgBoxStyle.Critical)
            dtIni.Select()
        Else
            ' Each loader here runs without a session code, so a search always returns every view
            ' to the whole period and undoes a double-click selection.
            CarregaFechamentosGrid()
            CarregaItensGrid()

            ListarFormaPagamento()

            CarregaLancamentosGrid()

            ' Must follow CarregaFechamentosGrid, since the totals are read back from the rows it
            ' loaded.
            TotalComandas()

        End If

    End Sub

    ''' <summary>
    ''' Adds up QtdCarros and ValTotalGeral over the rows dtgFechamento holds. For example, sessions
    ''' with 10, 12 and 8 cars give 30, and with 2 canceled comandas lblComandasTotal shows 32.
    ''' </summary>
    Private Sub TotalComandas()

        Dim TotalCarros As Integer
        Dim ValorTotal As Double = 0
        TotalCarros = 0
        For i = 0 To dtgFechamento.Rows.Count - 1
            ' Every row needs QtdCarros and ValTotalGeral columns with non-null values; a DBNull
            ' cell makes CInt or CDbl throw.
            TotalCarros += CInt(dtgFechamento.Rows(i).Cells("QtdCarros").Value)
            ValorTotal += CDbl(dtgFechamento.Rows(i).Cells("ValTotalGeral").Value)
        Next i

        ' Two decimals with digit grouping, e.g. 1234.5 shows as 1,234.50 under en-US settings.
        lblValor.Text = FormatNumber(ValorTotal, 2)
        ' The label for comandas shows the summed count of cars.
        lblQtdComanda.Text = TotalCarros

        ' Canceled comandas are counted across the whole period, because ComandasCanceladas passes
        ' no session code.
        ComandasCanceladas()

        ' The sum converts the label text to a number, so ComandasCanceladas must run first and
        ' leave numeric text there; any other text throws InvalidCastException.
        lblComandasTotal.Text = TotalCarros + lblQtdCanceladas.Text

    End Sub

    ''' <summary>
    ''' Loads the sessions of the period, earliest closing first. It always passes 0, so a
    ''' double-clicked session has no effect on it.
    ''' </summary>
    Private Sub CarregaFechamentosGrid()
        dtgFechamento.Columns.Clear()
        Try
            dtgFechamento.DataSource = ConsultaTabela("SELECT CodMovimento, DatAbertura, DatFechamento, QtdComandas, QtdCarros, QtdCanceladas, " & _
                "ValDesconto, ValAcrescimo, ValTotalGeral, ValLancamentos, ValTotalCaixa FROM Movimento " & _
                "WHERE CodMovimento IN (" & Sessoes & ") ORDER BY DatFechamento", Parametros(0))
        Catch ex As Exception
            Dim oUtil As New oUtil
            oUtil.GravaErro("Relatorio Fechamento - CarregaFechamentosGrid", ex.Message, ex.StackTrace)
            MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub


    Private Sub ComandasCanceladas()
        Try
            ' COUNT(*) yields 0 rather than null when no comanda matches. On failure the label
            ' keeps its previous text, which TotalComandas then adds.
            lblQtdCanceladas.Text = ExecutaEscalar("SELECT COUNT(*) FROM Comanda WHERE StaComanda = 3 AND CodMovimento IN (" & Sessoes & ")", Parametros(0))
        Catch ex As Exception
            Dim oUtil As New oUtil
            oUtil.GravaErro("Relatorio Fechamento - ComandasCanceladas", ex.Message, ex.StackTrace)
            MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Sums, per item over closed comandas, the quantity and the quantity times the unit value. For
    ''' example, 3 units at 4.50 add 13.50 to ValTotal.
    ''' </summary>
    Private Sub CarregaItensGrid(Optional ByVal CodMovimento As Integer = 0)
        Try
            dtgItens.DataSource = ConsultaTabela("SELECT i.CodItem, i.NomItem, SUM(ci.QtdItem) AS QtdItem, SUM(ci.QtdItem * ci.ValItem) AS ValTotal " & _
                "FROM ComandaItem ci INNER JOIN Comanda c ON c.CodComanda = ci.CodComanda INNER JOIN Item i ON i.CodItem = ci.CodItem " & _
                "WHERE c.StaComanda = 2 AND c.CodMovimento IN (" & Sessoes & ") GROUP BY i.CodItem, i.NomItem ORDER BY i.NomItem", Parametros(CodMovimento))
        Catch ex As Exception
            Dim oUtil As New oUtil
            oUtil.GravaErro("Relatorio Fechamento - CarregaItensGrid", ex.Message, ex.StackTrace)
            MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Lists the cash entries of the selected sessions by date, with no filter on status.
    ''' </summary>
    Private Sub CarregaLancamentosGrid(Optional ByVal CodMovimento As Integer = 0)
        Try
            dtgLancamentos.DataSource = ConsultaTabela("SELECT CodLancamento, CodMovimento, DesLancamento, ValLancamento, DatLancamento " & _
                "FROM Lancamento WHERE CodMovimento IN (" & Sessoes & ") ORDER BY DatLancamento", Parametros(CodMovimento))
        Catch ex As Exception
            Dim oUtil As New oUtil
            oUtil.GravaErro("Relatorio Fechamento - CarregaLancamentosGrid", ex.Message, ex.StackTrace)
            MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub btnAtualizaGridItens_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAtualizaGridItens.Click
        ' The search handler ignores sender and e, so passing Nothing reruns the whole search.
        btnPesquisar_Click(Nothing, Nothing)
    End Sub

    Private Sub dtgFechamento_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtgFechamento.CellDoubleClick
        ' A double-click on the header row gives a RowIndex of -1 and is ignored.
        If e.RowIndex < 0 Then Exit Sub
        ' The grids beside show the double-clicked session alone.
        CodMovimento = dtgFechamento.Rows(e.RowIndex).Cells("CodMovimento").Value
        ' dtgFechamento and the total labels are not reloaded here, so they keep showing the whole
        ' period while the other grids show one session.
        CarregaItensGrid(CodMovimento)
        ListarFormaPagamento(CodMovimento)
        CarregaLancamentosGrid(CodMovimento)
    End Sub

    Private Sub btnVerComanda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVerComanda.Click
        ' Opens the comanda lookup modally, so this form waits until that form is closed.
        frmConsultaComanda.ShowDialog()
    End Sub

    ''' <summary>
    ''' File names have one-second resolution, so two exports within the same second get the same
    ''' name.
    ''' </summary>
    Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        Try
            ' Written to the user's Documents folder, named after the screen and the time (as frmItem).
            Dim Arquivo As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "RelatorioFechamento_" & Format(Now, "yyyyMMdd_HHmmss") & ".xls")
            ' Only dtgFechamento is exported; the items, payment and entries grids are not written
            ' to the sheet.
            Bematech.Utilitarios.ExportaExcel.Planilha.Exportar(dtgFechamento, Arquivo)
            MsgBox("Planilha gravada em: " & Arquivo, MsgBoxStyle.Information)
        Catch ex As Exception
            Dim oUtil As New oUtil
            oUtil.GravaErro("Relatorio Fechamento - btnExcel Click", ex.Message, ex.StackTrace)
            MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Empties the sessions, items and payment grids and sets both ends of the period to today, so
    ''' a search right after covers only the current day.
    ''' </summary>
    Private Sub btnLimpar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLimpar.Click
        dtgFechamento.DataSource = Nothing
        dtgFechamento.Refresh()

        dtgItens.DataSource = Nothing
        dtgItens.Refresh()

        dtgFormaPagamento.DataSource = Nothing
        dtgFormaPagamento.Refresh()

        dtIni.Value = Now.Date
        dtFim.Value = Now.Date

        ' Resetting to 0 keeps the canceled label numeric for the sum in TotalComandas.
        lblComandasTotal.Text = 0
        lblQtdCanceladas.Text = 0
        lblQtdComanda.Text = 0
        lblValor.Text = 0
    End Sub

End Class

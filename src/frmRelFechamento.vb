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
    Public CodMovimento As Integer = 0

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    Private Sub frmRelFechamento_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Inicial.lblTelaAtiva.Text = "Tela inicial Sistema"
    End Sub

    Private Sub frmRelFechamento_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub

    Private Sub frmRelFechamento_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Inicial.lblTelaAtiva.Text = "Consulta Comandas"

    End Sub

    Private Sub ListarFormaPagamento(Optional ByVal Codigo As Integer = 0)
        dtgFormaPagamento.Columns.Clear()

    End Sub

    Private Sub btnPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPesquisar.Click


        If dtIni.Value = New DateTime And dtFim.Value = New DateTime Then
            MsgBox("Selecione um periodo", MsgBoxStyle.Critical)
            dtIni.Select()
        Else
            CarregaFechamentosGrid()
            CarregaItensGrid()

            ListarFormaPagamento()

            CarregaLancamentosGrid()

            ' Must follow CarregaFechamentosGrid, since the totals are read back from the rows it
            ' loaded.
            TotalComandas()

        End If

    End Sub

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
        lblQtdComanda.Text = TotalCarros

        ComandasCanceladas()

        ' The sum converts the label text to a number, so ComandasCanceladas must run first and
        ' leave numeric text there; any other text throws InvalidCastException.
        lblComandasTotal.Text = TotalCarros + lblQtdCanceladas.Text

    End Sub

    Private Sub CarregaFechamentosGrid()
        dtgFechamento.Columns.Clear()
    End Sub


    Private Sub ComandasCanceladas()

    End Sub

    Private Sub CarregaItensGrid(Optional ByVal CodMovimento As Integer = 0)

    End Sub

    Private Sub CarregaLancamentosGrid(Optional ByVal CodMovimento As Integer = 0)

    End Sub

    Private Sub btnAtualizaGridItens_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAtualizaGridItens.Click
        ' The search handler ignores sender and e, so passing Nothing reruns the whole search.
        btnPesquisar_Click(Nothing, Nothing)
    End Sub

    Private Sub dtgFechamento_CellContentDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtgFechamento.CellContentDoubleClick

    End Sub

    Private Sub btnVerComanda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVerComanda.Click
        frmConsultaComanda.ShowDialog()
    End Sub

    Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click

    End Sub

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

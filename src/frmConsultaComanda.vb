' Lets the user search comandas by session (movimento), status, patio name and box name, and shows
' the result in a grid that can be opened row by row or exported to a spreadsheet. Load sets the
' label captions and fills both filter combos. The search button reads those combos and text boxes
' and binds the query result to dtgPesquisa, which the double-click and export handlers then read.
' A combo value of 0 means "no filter", and the query's WHERE clause relies on that.
Imports Manager.ClassSqlDB.ClassSqlDB
Imports Manager.ClassManagerDAO.ClassManagerDAO

Public Class frmConsultaComanda

    ''' <summary>
    ''' Caption texts for the box and patio labels, set once by CarregaConfigInicial.
    ''' </summary>
    Dim sRotBox, sRotPatio As Object

    Public Sub CarregaConfigInicial()
        '
        ' Identificar as alteracao de rotulo
        '
        sRotBox = "Box"
        sRotPatio = "Patio"
        '
        lblRotBox.Text = sRotBox & ":"
        lblRotPatio.Text = sRotPatio & ":"

    End Sub

    Private Sub frmConsultaComanda_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Restores the main window's active-screen caption that Load replaced.
        Inicial.lblTelaAtiva.Text = "Tela inicial Sistema"
    End Sub


    Private Sub frmConsultaComanda_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' KeyPreview is set on the form, so Escape closes the screen even while a filter control
        ' has focus.
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select

    End Sub

    Private Sub frmConsultaComanda_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Inicial.lblTelaAtiva.Text = "Consulta Comandas"
        Try

            ' An error in any of these three steps is logged and shown. A failure in
            ' AtualizaCombos skips CarregaCombo, which leaves the status combo unfilled.
            CarregaConfigInicial()
            AtualizaCombos()

            CarregaCombo()

        Catch ex As Exception
            Dim objUtil As New oUtil
            objUtil.GravaErro("Consulta Comanda - Load", ex.Message, ex.StackTrace)
            MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    Private Sub AtualizaCombos()
        ' Data / Codigo Movimento / Qtd Carros of each session, newest first; "Todos" searches all.
        Dim Lista As New ArrayList
        ' The query treats value 0 as every movimento.
        Lista.Add(New oDrop.Drop("Todos", 0))
        For Each Linha As DataRow In Movimentos().Rows
            ' Each entry's value is CodMovimento, which btnPesquisar_Click sends as @CodMovimento.
            Lista.Add(New oDrop.Drop(Format(Linha("DatAbertura"), "dd/MM/yyyy HH:mm") & " / " & Linha("CodMovimento") & " / " & Linha("QtdCarros"), Linha("CodMovimento")))
        Next
        cboMovimento.DataSource = Lista
        cboMovimento.DisplayMember = "nome"
        cboMovimento.ValueMember = "valor"
    End Sub


    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        '
        ' Tela fecha
        '
        Me.Close()
    End Sub

    Public Sub btnPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPesquisar.Click
        Try
            Dim CodMovimento As Integer = 0
            ' SelectedValue is checked first, so an empty or non-numeric selection falls back to
            ' 0, which means all movimentos.
            If IsNumeric(cboMovimento.SelectedValue) Then CodMovimento = cboMovimento.SelectedValue
            ' A value of 0 turns off the movimento or status test. An empty patio or box text
            ' gives LIKE '%%', which matches every row, and ISNULL lets comandas with no patio or
            ' box still match it. Typing "A" in txtPatio keeps only rows whose patio name contains
            ' A and drops rows without a patio. The CASE labels must stay in step with the values
            ' in CarregaCombo.
            dtgPesquisa.DataSource = ConsultaTabela("SELECT c.CodComanda, c.CodMovimento, p.NomPatio, b.NomBox, c.NomCliente, c.DesPlaca, c.DatEntrada, c.DatSaida, " & _
                "CASE c.StaComanda WHEN 1 THEN 'Aberta' WHEN 2 THEN 'Fechada' WHEN 3 THEN 'Cancelada' END AS Status, t.NomTipoPagamento, c.ValTotal, c.ValPago " & _
                "FROM Comanda c LEFT JOIN Patio p ON p.CodPatio = c.CodPatio LEFT JOIN Box b ON b.CodBox = c.CodBox " & _
                "LEFT JOIN TipoPagamento t ON t.CodTipoPagamento = c.CodTipoPagamento " & _
                "WHERE (@CodMovimento = 0 OR c.CodMovimento = @CodMovimento) AND (@StaComanda = 0 OR c.StaComanda = @StaComanda) " & _
                "AND ISNULL(p.NomPatio, '') LIKE '%' + @NomPatio + '%' AND ISNULL(b.NomBox, '') LIKE '%' + @NomBox + '%' ORDER BY c.CodComanda", _
                New SqlClient.SqlParameter("@CodMovimento", CodMovimento), New SqlClient.SqlParameter("@StaComanda", CInt(cboStatus.SelectedValue)), _
                New SqlClient.SqlParameter("@NomPatio", txtPatio.Text), New SqlClient.SqlParameter("@NomBox", txtBox.Text))
        Catch ex As Exception
            Dim objUtil As New oUtil
            objUtil.GravaErro("Consulta Comanda - btnPesquisar Click", ex.Message, ex.StackTrace)
            MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub CarregaCombo()

        Try
            ' Clearing Items throws once a DataSource is bound. On a repeat call, the empty Catch
            ' lets the rebind below replace the list.
            cboStatus.Items.Clear()
        Catch ex As Exception

        End Try

        Dim Filtro As New ArrayList
        ' Values 1 to 3 match the StaComanda codes that the query's CASE decodes, and 0 turns the
        ' status filter off.
        Filtro.Add(New oDrop.Drop("Todos", 0))
        Filtro.Add(New oDrop.Drop("Aberta", 1))
        Filtro.Add(New oDrop.Drop("Fechada", 2))
        Filtro.Add(New oDrop.Drop("Cancelada", 3))

        cboStatus.DataSource = Filtro

        cboStatus.DisplayMember = "nome"
        cboStatus.ValueMember = "valor"
        cboStatus.Refresh()

    End Sub

    Private Sub dtgPesquisa_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtgPesquisa.CellDoubleClick
        ' Row index -1 is the column header.
        If e.RowIndex < 0 Then Exit Sub
        ' Opens the comanda read-only, as the Manager Explorer does.
        frmComandaItem.lblComanda.Text = dtgPesquisa.Rows(e.RowIndex).Cells("CodComanda").Value
        ' These controls are disabled before ShowDialog, so the item screen opens without its edit
        ' actions.
        frmComandaItem.btnFechar.Enabled = False
        frmComandaItem.btnAdicionar.Enabled = False
        frmComandaItem.btnRemover.Enabled = False
        frmComandaItem.btnCalcular.Enabled = False
        frmComandaItem.lstItens.Enabled = False
        frmComandaItem.txtQtd.Enabled = False
        frmComandaItem.ShowDialog()
    End Sub

    Private Sub btnLimpar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLimpar.Click
        '
        ' Preparar tela para uma nova pesquisa
        '
        txtBox.Text = ""
        ' Only the text filters are reset. Both combos keep their selection and the grid keeps its
        ' last result.
        txtPatio.Text = ""

    End Sub

    Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        Try
            ' Written to the user's Documents folder, named after the screen and the time (as frmItem).
            Dim Arquivo As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "ConsultaComanda_" & Format(Now, "yyyyMMdd_HHmmss") & ".xls")
            Bematech.Utilitarios.ExportaExcel.Planilha.Exportar(dtgPesquisa, Arquivo)
            MsgBox("Planilha gravada em: " & Arquivo, MsgBoxStyle.Information)
        Catch ex As Exception
            Dim objUtil As New oUtil
            objUtil.GravaErro("Consulta Comanda - btnExcel Click", ex.Message, ex.StackTrace)
            MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
End Class

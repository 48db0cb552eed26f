Imports Manager.ClassSqlDB.ClassSqlDB

Public Class frmtipoPagamento
    Private Sub btnGravar_Click(sender As System.Object, e As System.EventArgs) Handles btnGravar.Click
        ' Trim makes a whitespace-only description count as empty.
        If txtTipoPagamento.Text.Trim = "" Then
            MsgBox("Digite o nome do tipo de pagamento", MsgBoxStyle.Critical)
            txtTipoPagamento.Focus()
            Exit Sub
        End If

        Try
            ' lblCodigo holds the key of the loaded record as text. Limpar sets it back to 0, and
            ' Consultar fills it from the selected row.
            If CInt(lblCodigo.Text) = 0 Then
                ' The status saved is the combo's SelectedValue, which is the "valor" of the
                ' chosen Drop item: 1 for Ativo, 2 for Inativo.
                ExecutaComando("INSERT INTO TipoPagamento (NomTipoPagamento, StaTipoPagamento) VALUES (@NomTipoPagamento, @StaTipoPagamento)",
                               New SqlClient.SqlParameter("@NomTipoPagamento", txtTipoPagamento.Text.Trim), New SqlClient.SqlParameter("@StaTipoPagamento", cboStatus.SelectedValue))
            Else
                ExecutaComando("UPDATE TipoPagamento SET NomTipoPagamento = @NomTipoPagamento, StaTipoPagamento = @StaTipoPagamento WHERE CodTipoPagamento = @CodTipoPagamento",
                               New SqlClient.SqlParameter("@NomTipoPagamento", txtTipoPagamento.Text.Trim), New SqlClient.SqlParameter("@StaTipoPagamento", cboStatus.SelectedValue),
                               New SqlClient.SqlParameter("@CodTipoPagamento", CInt(lblCodigo.Text)))
            End If
            ' Listar runs before Limpar so the grid shows the saved row, and then the form returns
            ' to new-record mode.
            Listar()
            Limpar()
        Catch ex As Exception
            ' Each handler in this form logs the failure through oUtil.GravaErro with a context
            ' label, then shows the message.
            Dim oUtil As New oUtil
            oUtil.GravaErro("Cadastro de Tipo Pagamento - btnGravar Click", ex.Message, ex.StackTrace)
            MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub

    ''' <summary>
    ''' Returns the form to new-record mode. Because lblCodigo is set to 0, the next save inserts
    ''' and Excluir refuses to run.
    ''' </summary>
    Private Sub Limpar()
        txtTipoPagamento.Text = ""
        ' Index 0 needs the combo filled first, which Load does.
        cboStatus.SelectedIndex = 0
        txtTipoPagamento.Focus()
        lblCodigo.Text = 0
    End Sub

    ''' <summary>
    ''' Adds an unbound Status column with no data of its own. CellFormatting supplies its text from
    ''' the hidden StaTipoPagamento column.
    ''' </summary>
    Private Sub CriarColuna()
        Dim dataGridVCol As New System.Windows.Forms.DataGridViewTextBoxColumn

        dataGridVCol.Name = "Status"
        dataGridVCol.HeaderText = "Status"
        dataGridVCol.Visible = True
        dataGridVCol.Width = 80
        ' DisplayIndex 2 shows Status as the third column, after the code and description.
        dataGridVCol.DisplayIndex = 2
        dtgPesquisa.Columns.Add(dataGridVCol)
    End Sub

    Private Sub Listar()
        dtgPesquisa.Columns.Clear()      'limpa o grid, para nao duplicar a coluna Status
        ' Rebinding the DataSource regenerates the three query columns, so the header and
        ' visibility settings below must be reapplied on every reload.
        dtgPesquisa.DataSource = ConsultaTabela("SELECT CodTipoPagamento, NomTipoPagamento, StaTipoPagamento FROM TipoPagamento ORDER BY NomTipoPagamento")
        dtgPesquisa.Columns("CodTipoPagamento").HeaderText = "Codigo"
        dtgPesquisa.Columns("NomTipoPagamento").HeaderText = "Descrição"
        ' The status code column stays in the grid, hidden, because CellFormatting reads it to
        ' fill the Status column.
        dtgPesquisa.Columns("StaTipoPagamento").Visible = False
        CriarColuna()
    End Sub

    Private Sub CarregaCombo()

        Try
            ' Clearing Items throws once a DataSource is bound, so a repeat load ignores that
            ' failure.
            cboStatus.Items.Clear()
        Catch ex As Exception

        End Try

        ' There are only two fixed options. Their values 1 and 2 are the codes stored in
        ' StaTipoPagamento and tested in CellFormatting.
        Dim MyArray As ArrayList = New ArrayList
        MyArray.Add(New oDrop.Drop("Ativo", 1))
        MyArray.Add(New oDrop.Drop("Inativo", 2))
        cboStatus.DataSource = MyArray
        ' These names must match members of oDrop.Drop for binding to work.
        cboStatus.DisplayMember = "nome"
        cboStatus.ValueMember = "valor"
        cboStatus.Refresh()

    End Sub

    ''' <summary>
    ''' Loads one record into the form by its key. If no row matches, the form is left as it was.
    ''' </summary>
    Private Sub Consultar(ByVal Codigo As Integer)
        Dim dt As DataTable = ConsultaTabela("SELECT CodTipoPagamento, NomTipoPagamento, StaTipoPagamento FROM TipoPagamento WHERE CodTipoPagamento = @CodTipoPagamento",
                                             New SqlClient.SqlParameter("@CodTipoPagamento", Codigo))
        If dt.Rows.Count > 0 Then
            ' Filling lblCodigo with a non-zero key switches the next save to UPDATE and enables
            ' Excluir.
            lblCodigo.Text = dt.Rows(0)("CodTipoPagamento").ToString
            txtTipoPagamento.Text = dt.Rows(0)("NomTipoPagamento").ToString
            ' Setting SelectedValue selects the combo item whose valor equals the stored code.
            ' This needs CarregaCombo to have run already.
            cboStatus.SelectedValue = CInt(dt.Rows(0)("StaTipoPagamento"))
        End If
    End Sub

    Private Sub frmtipoPagamento_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Inicial.lblTelaAtiva.Text = "Tela inicial Sistema"
    End Sub

    ''' <summary>
    ''' Escape reaches this handler because KeyPreview is set on the form, even when a child control
    ''' has focus.
    ''' </summary>
    Private Sub frmtipoPagamento_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub

    Private Sub frmtipoPagamento_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        ' Caption is reset in FormClosed; the two must stay paired.
        Inicial.lblTelaAtiva.Text = "Cadastro de tipo de pagamento"
        Try
            ' The grid loads before the combo is filled. Limpar is not called here, so lblCodigo
            ' keeps its designer value.
            Listar()
            CarregaCombo()
        Catch ex As Exception
            Dim oUtil As New oUtil
            oUtil.GravaErro("Cadastro de Tipo Pagamento - Load", ex.Message, ex.StackTrace)
            MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        End Try
    End Sub

    Private Sub lstDados_SelectedIndexChanged(sender As Object, e As System.EventArgs)

    End Sub

    Private Sub btnExcluir_Click(sender As System.Object, e As System.EventArgs) Handles btnExcluir.Click

        ' A code of 0 means no record is loaded; the designer and Limpar both set it.
        If lblCodigo.Text = 0 Then
            MsgBox("Selecione um registro", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Try
            ' Deletes by the loaded key. Listar and Limpar then refresh the grid and return
            ' lblCodigo to 0.
            ExecutaComando("DELETE FROM TipoPagamento WHERE CodTipoPagamento = @CodTipoPagamento", New SqlClient.SqlParameter("@CodTipoPagamento", CInt(lblCodigo.Text)))
            Listar()
            Limpar()
        Catch ex As Exception
            Dim oUtil As New oUtil
            oUtil.GravaErro("Cadastro de Tipo Pagamento - btnExcluir Click", ex.Message, ex.StackTrace)
            MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub

    ''' <summary>
    ''' This button is labelled Cancelar.
    ''' </summary>
    Private Sub btnExibir_Click(sender As System.Object, e As System.EventArgs) Handles btnExibir.Click
        Limpar()
    End Sub

    Private Sub dtgPesquisa_CellDoubleClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtgPesquisa.CellDoubleClick
        Try
            ' A RowIndex of -1 is the column header row.
            If e.RowIndex > -1 Then
                ' The CodTipoPagamento cell value is converted to Integer when it is passed to
                ' Consultar.
                Consultar(dtgPesquisa.Rows(e.RowIndex).Cells("CodTipoPagamento").Value)
            End If
        Catch ex As Exception
            Dim oUtil As New oUtil
            oUtil.GravaErro("Cadastro de Tipo Pagamento - dtgPesquisa DoubleClick", ex.Message, ex.StackTrace)
            MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub dtgPesquisa_CellFormatting(sender As Object, e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dtgPesquisa.CellFormatting
        ' A coluna Status mostra o texto do codigo StaTipoPagamento (1 Ativo, 2 Inativo).
        If e.RowIndex > -1 AndAlso dtgPesquisa.Columns(e.ColumnIndex).Name = "Status" Then
            ' Only the code "1" shows Ativo. Any other value, such as 2, shows Inativo.
            If dtgPesquisa.Rows(e.RowIndex).Cells("StaTipoPagamento").Value.ToString = "1" Then
                e.Value = "Ativo"
            Else
                e.Value = "Inativo"
            End If
        End If

    End Sub

    Private Sub btnSair_Click(sender As System.Object, e As System.EventArgs) Handles btnSair.Click
        ' Closing raises FormClosed, which restores the main screen's caption.
        Me.Close()
    End Sub

End Class

Imports Manager.ClassSqlDB.ClassSqlDB
Imports Manager.ClassManagerDAO.ClassManagerDAO
''' <summary>
''' Lists the comanda items whose item is flagged as pending, filtered by session, attendant,
''' delivery status, patio and box, and lets the user mark a selected pending item as delivered.
''' Every refresh of the grid goes through Listar, which reads all filter controls at the moment it
''' is called.
''' </summary>
Public Class frmItemPendente

    ''' <summary>
    ''' Escape reaches the form because KeyPreview is True.
    ''' </summary>
    Private Sub frmItemPendente_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Only Escape is handled here, and other keys reach the focused control unchanged.
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub

    Private Sub Atendentes()
        ' The users, with "Todos" as -1 (Load selects it).
        Dim Tabela As DataTable = Usuarios()
        Dim Linha As DataRow = Tabela.NewRow()
        Linha("CodUsuario") = -1
        Linha("NomUsuario") = "Todos"
        Tabela.Rows.InsertAt(Linha, 0)
        cboAtendente.DataSource = Tabela
        cboAtendente.DisplayMember = "NomUsuario"
        cboAtendente.ValueMember = "CodUsuario"
    End Sub

    ''' <summary>
    ''' Listar reads cboQtd.Text and cboStatus.SelectedIndex, so these defaults must be set before
    ''' Load calls Listar.
    ''' </summary>
    Public Sub CarregaConfigInicial()

        ' The designer starts this timer enabled at 500000 ms (500 s); turning it off here means
        ' Timer_Tick never fires unless something enables it again.
        TimerAtualizacao.Enabled = False

        lblRotBox.Text = "Box:"
        lblRotLocal.Text = "Patio:"
        ' Index 2 is "20" in the designer's list, and status index 1 is "Pendente".
        cboQtd.SelectedIndex = 2
        ' Listar sends SelectedIndex - 1 as @StaItemEntregue, so index 1 gives 0 and the first
        ' list shows only pending items, while index 0 gives -1, which matches any status.
        cboStatus.SelectedIndex = 1

    End Sub

    Private Sub frmItemPendente_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' This runs outside the Try, so its errors bypass the logged message.
        CarregaConfigInicial()

        ' Atendentes and Movimentos bind the combos before Listar reads their SelectedValue, so
        ' this order must be kept.
        Try
            Atendentes()
            Movimentos()
            Listar()
            ' The first Listar has already run with whatever the binding selected; a non-numeric
            ' attendant value falls back to -1 there anyway.
            cboAtendente.SelectedValue = -1

        Catch ex As Exception
            ' Failures are logged with a context label and the form stays open with whatever was
            ' already bound.
            Dim oUtil As New oUtil
            oUtil.GravaErro("Item Pendente - form load", ex.Message, ex.StackTrace)
            MsgBox("Erro ao carregar tela!", MsgBoxStyle.Critical)
        End Try

    End Sub

    Public Sub Movimentos()

        cboMovimentoAtual.Text = ""
        ' The sessions, newest first, shown by number and opening date.
        Dim Tabela As DataTable = Global.Manager.ClassManagerDAO.ClassManagerDAO.Movimentos()
        Tabela.Columns.Add("DesMovimento", GetType(String))
        For Each Linha As DataRow In Tabela.Rows
            Linha("DesMovimento") = Linha("CodMovimento").ToString & " - " & Format(Linha("DatAbertura"), "dd/MM/yyyy HH:mm")
        Next
        cboMovimentoAtual.DataSource = Tabela
        cboMovimentoAtual.DisplayMember = "DesMovimento"
        ' CodMovimento is what Listar sends as @CodMovimento, and a non-numeric SelectedValue
        ' becomes 0, which the query treats as every session.
        cboMovimentoAtual.ValueMember = "CodMovimento"

    End Sub
    
    Private Sub Listar()

        Try
            ' The grid's column names come from the SELECT list, and btnGravar and CellFormatting
            ' look up StaItemEntregue and CodComandaItem by name, so renaming them in the query
            ' breaks both.
            dtgPesquisa.Columns.Clear()
            ' Comanda items of pending items; cboQtd "Todos" lists every row, cboStatus index 1 is 0 (pendente), 2 is 1 (entregue).
            dtgPesquisa.DataSource = ConsultaTabela("SELECT " & If(cboQtd.Text = "Todos", "", "TOP (@Qtd) ") &
                "CI.CodComandaItem, CI.CodComanda, P.NomPatio, B.NomBox, I.NomItem, CI.QtdItem, U.NomUsuario, CI.DatComandaItem, CI.StaItemEntregue " &
                "FROM ComandaItem CI INNER JOIN Comanda C ON C.CodComanda = CI.CodComanda INNER JOIN Item I ON I.CodItem = CI.CodItem " &
                "INNER JOIN Patio P ON P.CodPatio = C.CodPatio INNER JOIN Box B ON B.CodBox = C.CodBox LEFT JOIN Usuario U ON U.CodUsuario = C.CodUsuario " &
                "WHERE I.ChkItemPendente = 1 AND C.StaComanda <> 3 AND (@CodMovimento = 0 OR C.CodMovimento = @CodMovimento) " &
                "AND (@CodUsuario = -1 OR C.CodUsuario = @CodUsuario) AND (@StaItemEntregue = -1 OR CI.StaItemEntregue = @StaItemEntregue) " &
                "AND P.NomPatio LIKE @NomPatio AND B.NomBox LIKE @NomBox ORDER BY CI.CodComandaItem",
                New SqlClient.SqlParameter("@Qtd", If(IsNumeric(cboQtd.Text), CInt(Val(cboQtd.Text)), 0)),
                New SqlClient.SqlParameter("@CodMovimento", If(IsNumeric(cboMovimentoAtual.SelectedValue), CInt(cboMovimentoAtual.SelectedValue), 0)),
                New SqlClient.SqlParameter("@CodUsuario", If(IsNumeric(cboAtendente.SelectedValue), CInt(cboAtendente.SelectedValue), -1)),
                New SqlClient.SqlParameter("@StaItemEntregue", cboStatus.SelectedIndex - 1),
                New SqlClient.SqlParameter("@NomPatio", "%" & txtLocal.Text.Trim & "%"),
                New SqlClient.SqlParameter("@NomBox", "%" & txtBox.Text.Trim & "%"))

        Catch ex As Exception
            ' A failed query is logged and the user is asked to refresh, with no retry.
            Dim oUtil As New oUtil
            oUtil.GravaErro("Item Pendente - Listar", ex.Message, ex.StackTrace)
            MsgBox("Atualize novamente!", MsgBoxStyle.Exclamation)

        End Try

    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    Private Sub btnFiltrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFiltrar.Click

        Listar()

    End Sub

    ''' <summary>
    ''' The pending check uses the value already loaded in the grid, not a fresh read from the
    ''' database.
    ''' </summary>
    Private Sub btnGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGravar.Click

        Try
            ' SelectedRows(0) throws when no row is selected, so the catch doubles as the "nothing
            ' selected" check and leaves early.
            Dim line As Integer = dtgPesquisa.SelectedRows(0).Index

        Catch ex As Exception
            MsgBox("Selecione um item para ser excluido!", MsgBoxStyle.Critical)
            Exit Sub

        End Try

        ' A value of "0" marks the item as still pending; any other value is rejected.
        If dtgPesquisa.Rows(dtgPesquisa.SelectedRows(0).Index).Cells("StaItemEntregue").Value.ToString = "0" Then

            ' The id is read as text from the grid cell and converted with CInt for the parameter.
            Dim CodComandaItem As String = dtgPesquisa.Rows(dtgPesquisa.SelectedRows(0).Index).Cells("CodComandaItem").Value.ToString()
            Try
                ' The update is keyed only by CodComandaItem, and on failure the error is logged
                ' and shown and the list is not refreshed.
                ExecutaComando("UPDATE ComandaItem SET StaItemEntregue = 1 WHERE CodComandaItem = @CodComandaItem",
                    New SqlClient.SqlParameter("@CodComandaItem", CInt(CodComandaItem)))
            Catch ex As Exception
                Dim oUtil As New oUtil
                oUtil.GravaErro("Item Pendente - btnGravar Click", ex.Message, ex.StackTrace)
                MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
                Exit Sub
            End Try

            ' With the status filter on "Pendente", the updated row drops out of the refreshed
            ' list.
            Listar()

        Else
            MsgBox("Este item não esta mais pendente!", MsgBoxStyle.Exclamation)

        End If

    End Sub

    ''' <summary>
    ''' Only the displayed text changes, and the cell's Value stays 0 or 1. This is why btnGravar
    ''' compares against "0" and not "Pendente".
    ''' </summary>
    Private Sub dtgPesquisa_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dtgPesquisa.CellFormatting
        ' StaItemEntregue: 0 pendente, 1 entregue.
        If dtgPesquisa.Columns(e.ColumnIndex).Name = "StaItemEntregue" AndAlso e.Value IsNot Nothing Then
            ' DBNull passes the Nothing check but turns into an empty string, so no case matches
            ' and default formatting applies.
            Select Case e.Value.ToString
                Case "0"
                    e.Value = "Pendente"
                    e.FormattingApplied = True
                Case "1"
                    e.Value = "Entregue"
                    e.FormattingApplied = True
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Each tick reruns the same Listar as Filtrar, using the filters as they stand at that moment
    ''' and rebuilding the grid.
    ''' </summary>
    Private Sub Timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerAtualizacao.Tick

        Listar()

    End Sub

End Class

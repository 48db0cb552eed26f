' Maintains Item records in a Windows form: the name and value are checked, then a row is inserted
' when lblCodigo holds 0 or updated otherwise, and deleting an item first clears its
' HistoricoEstoque rows. lblCodigo.Text is the shared edit state: Consultar fills it from a
' double-clicked grid row and Limpar resets it to 0. Listar rebinds the grid after every save,
' delete or filter change and adds two unbound columns, Status and Estoque, whose text
' CellFormatting supplies from the hidden StaItem column and from ObterEstoque. cboStatus_Leave
' sets which stock and pending controls are usable for the chosen status and is called again after
' loading or clearing. Load fills both combos before Listar, because Listar reads
' cboFiltro.SelectedValue.
Imports System.Data.SqlClient
Imports Bematech.Utilitarios.ExportaExcel
Imports Manager.ClassSqlDB.ClassSqlDB
Public Class frmItem
    ''' <summary>An item that goes takes its stock rows with it.</summary>
    Private Sub VerificaEstoque(ByVal Codigo As Integer)
        ' ExcluiEstoque runs only when the count is above zero, so an item with no history rows
        ' issues no DELETE; btnExcluir_Click calls this before deleting the Item row.
        If CInt(ExecutaEscalar("SELECT COUNT(*) FROM HistoricoEstoque WHERE CodItem = @CodItem", New SqlParameter("@CodItem", Codigo))) > 0 Then
            Call ExcluiEstoque(Codigo)
        End If
    End Sub

    Private Sub ExcluiEstoque(ByVal Codigo As Integer)
        ExecutaComando("DELETE FROM HistoricoEstoque WHERE CodItem = @CodItem", New SqlParameter("@CodItem", Codigo))
    End Sub

    Private Sub btnGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGravar.Click
        ' Whitespace-only input counts as empty. The name is checked before the value, so focus
        ' goes to the first missing field.
        If txtItem.Text.Trim = "" Then
            MsgBox("Digite o nome do Item", MsgBoxStyle.Critical)
            txtItem.Focus()
            Exit Sub
        End If

        If txtValor.Text.Trim = "" Then
            MsgBox("Digite o valor do Item", MsgBoxStyle.Critical)
            txtValor.Focus()
            Exit Sub
        End If

        Try
            ' One parameter array serves both statements; @CodItem is only referenced by the
            ' UPDATE. A status or value that CInt or CDec cannot convert throws here and is
            ' reported by the Catch below.
            Dim Parametros() As SqlParameter = {New SqlParameter("@NomItem", txtItem.Text.Trim), New SqlParameter("@StaItem", CInt(cboStatus.SelectedValue)),
                New SqlParameter("@DesMedida", cboMedida.Text), New SqlParameter("@ValItem", CDec(txtValor.Text)), New SqlParameter("@CodBarras", txtCodBarras.Text.Trim),
                New SqlParameter("@ChkEstoque", ChkEstoque.Checked), New SqlParameter("@ChkItemPendente", chkItemPendente.Checked), New SqlParameter("@CodItem", CInt(lblCodigo.Text))}
            ' Limpar sets 0, so 0 means a new item; any other number was set by Consultar and
            ' selects the UPDATE.
            If CInt(lblCodigo.Text) = 0 Then
                ExecutaComando("INSERT INTO Item (NomItem, StaItem, DesMedida, ValItem, CodBarras, ChkEstoque, ChkItemPendente) " &
                               "VALUES (@NomItem, @StaItem, @DesMedida, @ValItem, @CodBarras, @ChkEstoque, @ChkItemPendente)", Parametros)
            Else
                ExecutaComando("UPDATE Item SET NomItem = @NomItem, StaItem = @StaItem, DesMedida = @DesMedida, ValItem = @ValItem, CodBarras = @CodBarras, " &
                               "ChkEstoque = @ChkEstoque, ChkItemPendente = @ChkItemPendente WHERE CodItem = @CodItem", Parametros)
            End If
            ' Clearing and relisting with the current filter show the saved row and return the
            ' form to new-item mode.
            Call Limpar()
            Call Listar(cboFiltro.SelectedValue, txtFiltroDescricao.Text)
        Catch ex As Exception
            ' On failure the fields are not cleared, so the user's input stays on screen for
            ' another try.
            Dim Util As New oUtil
            Util.GravaErro("Cadastro de Item - btnGravar Click", ex.Message, ex.StackTrace)
            MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub Limpar()
        txtItem.Text = ""
        cboStatus.SelectedIndex = 0
        cboMedida.SelectedIndex = 0
        txtValor.Text = ""
        txtItem.Focus()
        ' Back to 0, the next save inserts and btnExcluir_Click refuses to delete.
        lblCodigo.Text = 0
        ChkEstoque.Checked = False
        ' Calling the handler directly disables groupEstoque even when the box was already
        ' unchecked and no CheckedChanged event fires.
        ChkEstoque_CheckedChanged(Nothing, Nothing)
        ChkEstoque.Enabled = True
        txtCodBarras.Text = ""
        cboMedida.Text = ""
        chkItemPendente.Checked = False
        ' Index 0 of cboStatus is Ativo (1), so this enables ChkEstoque and chkItemPendente and
        ' checks optSimples.
        cboStatus_Leave(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Both columns are unbound and hold no data; their text comes only from
    ''' dtgPesquisa_CellFormatting. They must be added after DataSource is set, because Listar
    ''' clears all columns first.
    ''' </summary>
    Private Sub CriarColuna()
        Dim Col As New DataGridViewTextBoxColumn
        Col.Name = "Status"
        Col.HeaderText = "Status"
        Col.Visible = True
        Col.Width = 100
        Col.DisplayIndex = 3
        dtgPesquisa.Columns.Add(Col)

        Dim Col1 As New DataGridViewTextBoxColumn
        Col1.Name = "Estoque"
        Col1.HeaderText = "Estoque"
        Col1.Visible = True
        Col1.Width = 135
        Col1.DisplayIndex = 5
        dtgPesquisa.Columns.Add(Col1)

    End Sub


    Private Sub Listar(ByVal FilterBy As String, Optional ByVal Nome As String = "")

        Try
            ' Clearing first keeps CriarColuna from adding a second Status and Estoque column on
            ' every refresh.
            dtgPesquisa.Columns.Clear()
            dtgPesquisa.DataSource = ConsultaTabela("SELECT CodItem, NomItem, ValItem, DesMedida, CodBarras, ChkEstoque, ChkItemPendente, StaItem FROM Item " &
                "WHERE (@StaItem = 0 OR StaItem = @StaItem) AND NomItem LIKE @NomItem ORDER BY NomItem",
                New SqlParameter("@StaItem", CInt(FilterBy)), New SqlParameter("@NomItem", "%" & Nome.Trim & "%"))
            Call CriarColuna()
            ' StaItem stays in the grid, hidden, because CellFormatting reads it to fill Status.
            dtgPesquisa.Columns("StaItem").Visible = False
        Catch ex As Exception
            Dim Util As New oUtil
            Util.GravaErro("Cadastro de Item - Listar", ex.Message, ex.StackTrace)
            MsgBox("Atualize novamente!", vbExclamation)
        End Try

    End Sub


    Private Sub CarregaCombo()

        Try
            ' Clearing Items throws once a DataSource is bound; the empty Catch lets later calls
            ' go on to rebind.
            cboStatus.Items.Clear()
        Catch ex As Exception

        End Try

        ' Values 1 to 6 are the same codes that CellFormatting turns back into text and that
        ' cboStatus_Leave tests.
        Dim col As New ArrayList
        col.Add(New oDrop.Drop("Ativo", 1))
        col.Add(New oDrop.Drop("Inativo", 2))
        col.Add(New oDrop.Drop("Padrao", 3))
        col.Add(New oDrop.Drop("Preço do Box", 4))
        col.Add(New oDrop.Drop("Derivado", 5))
        col.Add(New oDrop.Drop("Outros", 6))

        cboStatus.DataSource = col
        cboStatus.DisplayMember = "nome"
        cboStatus.ValueMember = "valor"
        cboStatus.Refresh()

    End Sub


    Private Sub CarregaComboFiltro()

        Try
            cboFiltro.Items.Clear()
        Catch ex As Exception

        End Try
        Dim col As New ArrayList
        col.Add(New oDrop.Drop("Todos", 0))
        col.Add(New oDrop.Drop("Ativo", 1))
        col.Add(New oDrop.Drop("Inativo", 2))
        col.Add(New oDrop.Drop("Padrao", 3))
        col.Add(New oDrop.Drop("Preço do Box", 4))
        col.Add(New oDrop.Drop("Derivado", 5))
        col.Add(New oDrop.Drop("Outros", 6))

        cboFiltro.DataSource = col
        cboFiltro.DisplayMember = "nome"
        cboFiltro.ValueMember = "valor"
        cboFiltro.Refresh()

    End Sub

    Private Sub Consultar(ByVal Codigo As Integer)
        Dim Tabela As DataTable = ConsultaTabela("SELECT * FROM Item WHERE CodItem = @CodItem", New SqlParameter("@CodItem", Codigo))
        ' An unknown code leaves the form exactly as it was.
        If Tabela.Rows.Count = 0 Then Exit Sub
        Dim Linha As DataRow = Tabela.Rows(0)
        lblCodigo.Text = Linha("CodItem")
        txtItem.Text = Linha("NomItem").ToString
        cboStatus.SelectedValue = CInt(Linha("StaItem"))
        ' The handler is called by hand because setting SelectedValue in code does not raise
        ' Leave, so the checkbox rules would otherwise follow the previous status.
        Call cboStatus_Leave(Nothing, Nothing)
        cboMedida.Text = Linha("DesMedida").ToString
        ' Two decimals: a stored 12.5 shows as 12,50 under a comma-decimal culture, the same shape
        ' txtValor_KeyUp produces.
        txtValor.Text = FormatNumber(Linha("ValItem"), 2)
        txtCodBarras.Text = Linha("CodBarras").ToString
        ' Assigned after cboStatus_Leave, so the stored flags show even where that call has just
        ' disabled and unchecked the boxes.
        ChkEstoque.Checked = CBool(Linha("ChkEstoque"))
        chkItemPendente.Checked = CBool(Linha("ChkItemPendente"))
    End Sub

    Private Sub frmItem_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Inicial.lblTelaAtiva.Text = "Tela inicial Sistema"
    End Sub

    Private Sub frmItem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If

    End Sub

    Private Sub frmItem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Inicial.lblTelaAtiva.Text = "Cadastro de Itens"
        Try
            Call CarregaCombo()
            Call CarregaComboFiltro()
            Call Listar(cboFiltro.SelectedValue, "")
        Catch ex As Exception
            Dim Util As New oUtil
            Util.GravaErro("Cadastro de Item - Load", ex.Message, ex.StackTrace)
            MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        End Try
        ' Skipped when loading failed, because the Catch exits first.
        Call Limpar()
    End Sub

    Private Sub lstDados_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click
        ' 0 means no record is loaded, which is the state Limpar leaves.
        If CDbl(lblCodigo.Text) = 0 Then
            MsgBox("Selecione um registro", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Try
            ' History and item are removed by separate commands, so if the item DELETE fails, the
            ' history rows are already gone.
            Call VerificaEstoque(CInt(lblCodigo.Text))
            ExecutaComando("DELETE FROM Item WHERE CodItem = @CodItem", New SqlParameter("@CodItem", CInt(lblCodigo.Text)))
            Call Limpar()
            Call Listar(cboFiltro.SelectedValue, txtFiltroDescricao.Text)
        Catch ex As Exception
            Dim Util As New oUtil
            Util.GravaErro("Cadastro de Item - btnExcluir Click", ex.Message, ex.StackTrace)
            MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub btnExibir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExibir.Click
        Call Limpar()
    End Sub

    Private Sub dtgPesquisa_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtgPesquisa.CellDoubleClick
        Try
            ' RowIndex -1 is the column header row.
            If e.RowIndex > -1 Then
                Call Consultar(dtgPesquisa.Rows(e.RowIndex).Cells("CodItem").Value.ToString())
            End If
        Catch ex As Exception
            Dim Util As New oUtil
            Util.GravaErro("Cadastro de Item - dtgPesquisa DoubleClick", ex.Message, ex.StackTrace)
            MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Runs for each cell as it is painted, so the Estoque lookup happens again for every visible
    ''' row on each repaint.
    ''' </summary>
    Private Sub dtgPesquisa_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dtgPesquisa.CellFormatting
        If e.RowIndex < 0 Then Exit Sub
        Dim Linha As DataGridViewRow = dtgPesquisa.Rows(e.RowIndex)
        Dim iQtd As Decimal
        Select Case dtgPesquisa.Columns(e.ColumnIndex).Name
            Case "Status"
                ' A StaItem outside 1 to 6 leaves the Status cell blank.
                Select Case Linha.Cells("StaItem").Value.ToString
                    Case "1" : e.Value = "Ativo"
                    Case "2" : e.Value = "Inativo"
                    Case "3" : e.Value = "Padrao"
                    Case "4" : e.Value = "Preço do Box"
                    Case "5" : e.Value = "Derivado"
                    Case "6" : e.Value = "Outros"
                End Select
            Case "Estoque"
                ' Only items flagged ChkEstoque get a quantity; the rest stay blank.
                If CBool(Linha.Cells("ChkEstoque").Value) Then e.Value = ObterEstoque(Linha.Cells("CodItem").Value.ToString, iQtd)
        End Select
    End Sub

    ''' <summary>
    ''' Returns the quantity with two decimals and also writes the raw value back through iQtd.
    ''' </summary>
    Private Function ObterEstoque(ByVal Codigo As String, ByRef iQtd As Decimal) As String
        iQtd = Global.Manager.ClassManagerDAO.ClassManagerDAO.ObterEstoque(CInt(Codigo))
        Return FormatNumber(iQtd, 2)
    End Function

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    Private Sub txtValor_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtValor.KeyUp
        ' Strips the comma and puts it back before the last two digits, so typing 1, 2, 5, 0 goes
        ' 1 to ,12 to 1,25 to 12,50: the value is always read as cents.
        txtValor.Text = txtValor.Text.Replace(",", "")
        Application.DoEvents()

        If txtValor.Text.Length >= 2 Then
            txtValor.Text = txtValor.Text.Substring(0, txtValor.Text.Length - 2) + "," + txtValor.Text.Substring(txtValor.Text.Length - 2, 2)
        End If

    End Sub

    Private Sub txtValor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValor.KeyPress
        ' Chamando a classe
        Dim classeAtribuida As classeMascaraJa
        classeAtribuida = atribuiMascara(e.KeyChar, txtValor.Text)
        ' Setting SelectionStart past the end puts the caret at the end, so the next digit is
        ' appended after KeyUp has rewritten the text.
        txtValor.SelectionStart = txtValor.Text.Length + 1
    End Sub

    Private Sub txtValor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValor.Click
        txtValor.SelectionStart = txtValor.Text.Length + 1
    End Sub

    Private Sub txtValor_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValor.Leave

        ' An empty value is let through here; btnGravar_Click is what rejects it.
        If txtValor.Text <> "" Then
            If Not IsNumeric(txtValor.Text) Then
                MsgBox("Somente Numeros", MsgBoxStyle.Critical)
                txtValor.Text = ""
                txtValor.Focus()
                Exit Sub
            End If
        Else
            Exit Sub
        End If
    End Sub

    Private Function atribuiMascara(ByVal caractere As Char, ByVal texto As String) As classeMascaraJa
        Dim classeAtribuida As New classeMascaraJa
        ' The key goes in before the text, on a new instance for each keystroke.
        classeAtribuida.recebeTecla(caractere)
        classeAtribuida.recebePalavra(texto)
        Return classeAtribuida
    End Function

    Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        Try
            ' Written to the user's Documents folder, named after the screen and the time.
            Dim Arquivo As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "Itens_" & Format(Now, "yyyyMMdd_HHmmss") & ".xls")
            Planilha.Exportar(dtgPesquisa, Arquivo)
            MsgBox("Planilha gravada em: " & Arquivo, MsgBoxStyle.Information)
        Catch ex As Exception
            Dim Util As New oUtil
            Util.GravaErro("Cadastro de Item - btnExcel Click", ex.Message, ex.StackTrace)
            MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub cboStatus_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboStatus.Leave
        ' Ativo enables both checkboxes, Derivado (5) enables stock but clears and locks pending,
        ' and every other status clears and locks both. ChkEstoque's checked state is left alone
        ' in the first two branches.
        If cboStatus.SelectedValue = "1" Then
            ChkEstoque.Enabled = True
            optSimples.Checked = True
            optComposto.Checked = False
            chkItemPendente.Enabled = True
        ElseIf cboStatus.SelectedValue = "5" Then 'Derivado
            ChkEstoque.Enabled = True
            optSimples.Checked = False
            optComposto.Checked = True
            chkItemPendente.Enabled = False
            chkItemPendente.Checked = False
        Else
            ChkEstoque.Enabled = False
            ChkEstoque.Checked = False
            ' Called directly so groupEstoque is disabled even when the box was already unchecked.
            ChkEstoque_CheckedChanged(Nothing, Nothing)
            chkItemPendente.Enabled = False
            chkItemPendente.Checked = False
        End If
    End Sub

    Private Sub ChkEstoque_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkEstoque.CheckedChanged
        ' groupEstoque is enabled exactly when ChkEstoque is checked.
        If ChkEstoque.Checked Then
            groupEstoque.Enabled = True
        Else
            groupEstoque.Enabled = False
        End If
    End Sub

    Private Sub cboFiltro_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFiltro.Leave
        ' Leaving the combo reloads the grid, so the status filter takes effect without pressing
        ' btnFiltrar; the name filter is applied too.
        Call Listar(cboFiltro.SelectedValue, txtFiltroDescricao.Text)
    End Sub

    Private Sub btnFiltrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFiltrar.Click
        Call Listar(cboFiltro.SelectedValue, txtFiltroDescricao.Text)
    End Sub
End Class

Imports System.Data.SqlClient
Imports Manager.ClassSqlDB.ClassSqlDB
Public Class frmEstoqueComposto

    ''' <summary>
    ''' Stores the stock value from ClassManagerDAO.ObterEstoque in iQtd by reference and also
    ''' returns it as text with two decimals. CInt throws when Codigo is not a whole number.
    ''' </summary>
    Private Function ObterEstoque(ByVal Codigo As String, ByRef iQtd As Decimal) As String
        iQtd = Global.Manager.ClassManagerDAO.ClassManagerDAO.ObterEstoque(CInt(Codigo))
        Return FormatNumber(iQtd, 2)
    End Function


    ''' <summary>
    ''' Runs only after the item, the derived item and the quantity are all filled in. It then
    ''' either inserts a new pair or updates the quantity of the pair loaded by Consultar.
    ''' </summary>
    Private Sub btnGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGravar.Click

        ' Each check focuses the first missing field and stops before the next one.
        If cboItens.SelectedIndex < 0 Then
            MsgBox("Selecione um Item", vbCritical)
            cboItens.Focus()
            Exit Sub
        End If

        If cboComposto.SelectedIndex < 0 Then
            MsgBox("Selecione um Derivado", vbCritical)
            cboComposto.Focus()
            Exit Sub
        End If

        If txtValor.Text.Trim = "" Then
            MsgBox("Digite um valor necessario para o preparo!", vbCritical)
            txtValor.Focus()
            Exit Sub
        End If

        Try
            ' A "0" here means no row was loaded, so the pair is inserted. Any other value is the
            ' CodComposto of a loaded row, and only its QtdPreparo is updated.
            If lblCodComposto.Text = "0" Then
                ' The duplicate check runs only on insert. An update cannot change the pair,
                ' because Consultar disables both combos.
                If VerificaDuplicidade(cboComposto.SelectedValue, cboItens.SelectedValue) Then
                    MsgBox("Este item já faz parte deste derivado!", vbCritical)
                    Exit Sub
                End If
                ' CDec reads txtValor with the current culture, the same rule IsNumeric applies in
                ' txtValor_Leave.
                ExecutaComando("INSERT INTO ItemComposto (CodItemDerivado, CodItem, QtdPreparo) VALUES (@CodItemDerivado, @CodItem, @QtdPreparo)",
                               New SqlParameter("@CodItemDerivado", CInt(cboComposto.SelectedValue)), New SqlParameter("@CodItem", CInt(cboItens.SelectedValue)),
                               New SqlParameter("@QtdPreparo", CDec(txtValor.Text)))
            Else
                ExecutaComando("UPDATE ItemComposto SET QtdPreparo = @QtdPreparo WHERE CodComposto = @CodComposto",
                               New SqlParameter("@QtdPreparo", CDec(txtValor.Text)), New SqlParameter("@CodComposto", CInt(lblCodComposto.Text)))
            End If
            ' Limpar keeps the item selection, so Listar can still reload the grid for the same
            ' item after the save.
            Limpar()
            Listar(cboItens.SelectedValue)
        Catch ex As Exception
            Dim oErros As New oUtil
            oErros.GravaErro("Estoque de Itens Composto - btnGravar Click", ex.Message, ex.StackTrace)
            MsgBox("Ocorreu um erro: " & ex.Message, vbCritical)
        End Try

    End Sub

    ''' <summary>
    ''' Counts the ItemComposto rows for this derived-item and item pair. Any count above zero means
    ''' the pair already exists.
    ''' </summary>
    Private Function VerificaDuplicidade(ByVal Composto As Integer, ByVal Item As Integer) As Boolean
        Return CInt(ExecutaEscalar("SELECT COUNT(*) FROM ItemComposto WHERE CodItemDerivado = @CodItemDerivado AND CodItem = @CodItem",
                                   New SqlParameter("@CodItemDerivado", Composto), New SqlParameter("@CodItem", Item))) > 0
    End Function

    ''' <summary>
    ''' Returns the editor to insert mode. It clears the derived item, quantity and measure,
    ''' re-enables both combos and sets lblCodComposto back to "0". The item combo keeps its
    ''' selection.
    ''' </summary>
    Private Sub Limpar()
        Try
            ' Any exception from clearing the selection is swallowed, so the rest of the reset
            ' still runs.
            cboComposto.SelectedIndex = -1
        Catch ex As Exception

        End Try

        txtValor.Text = ""
        cboItens.Enabled = True
        cboComposto.Enabled = True
        cboItens.Focus()
        lblMedida.Text = ""
        lblCodComposto.Text = "0"

    End Sub


    ''' <summary>
    ''' Fills the item combo with Item rows whose StaItem is 1, ordered by name. CodItem is the
    ''' value and NomItem is the text.
    ''' </summary>
    Private Sub CarregarItensAtivo()
        cboItens.DataSource = ConsultaTabela("SELECT CodItem, NomItem FROM Item WHERE StaItem = 1 ORDER BY NomItem")
        cboItens.DisplayMember = "NomItem"
        cboItens.ValueMember = "CodItem"
    End Sub


    ''' <summary>
    ''' Fills the derived-item combo the same way, from Item rows whose StaItem is 5.
    ''' </summary>
    Private Sub CarregarItensComposto()
        cboComposto.DataSource = ConsultaTabela("SELECT CodItem, NomItem FROM Item WHERE StaItem = 5 ORDER BY NomItem")
        cboComposto.DisplayMember = "NomItem"
        cboComposto.ValueMember = "CodItem"
    End Sub


    ''' <summary>
    ''' Adds the unbound "Preparo" column. It has no data of its own; dtgPesquisa_CellFormatting
    ''' supplies its text from the hidden QtdPreparo and DesMedida cells.
    ''' </summary>
    Private Sub CriarColuna()
        Dim coluna As System.Windows.Forms.DataGridViewTextBoxColumn

        coluna = New System.Windows.Forms.DataGridViewTextBoxColumn
        coluna.Name = "Preparo"
        coluna.HeaderText = "Qtd Preparo"
        coluna.Visible = True
        coluna.Width = 135
        coluna.DisplayIndex = 5

        dtgPesquisa.Columns.Add(coluna)

    End Sub

    ''' <summary>
    ''' Shows every derived item that uses the given item. The filter is on c.CodItem, and Item is
    ''' joined twice: d gives the derived item's name and i gives the component's name and measure.
    ''' </summary>
    Private Sub Listar(ByVal Codigo As Integer)
        'Definindo Nome Coluna
        dtgPesquisa.Columns.Clear()

        Try
            dtgPesquisa.DataSource = ConsultaTabela("SELECT c.CodComposto, c.CodItemDerivado, d.NomItem AS Derivado, c.CodItem, i.NomItem AS Item, c.QtdPreparo, i.DesMedida " &
                "FROM ItemComposto c INNER JOIN Item d ON d.CodItem = c.CodItemDerivado INNER JOIN Item i ON i.CodItem = c.CodItem " &
                "WHERE c.CodItem = @CodItem ORDER BY d.NomItem", New SqlParameter("@CodItem", Codigo))
            CriarColuna()
            ' These two columns stay in the grid, only hidden, because CellFormatting reads their
            ' cells by name.
            dtgPesquisa.Columns("QtdPreparo").Visible = False
            dtgPesquisa.Columns("DesMedida").Visible = False
        Catch ex As Exception
            Dim oErros As New oUtil
            oErros.GravaErro("Estoque de Itens Composto - Listar", ex.Message, ex.StackTrace)
            MsgBox("Ocorreu um erro: " & ex.Message, vbCritical)
        End Try

    End Sub


    ''' <summary>
    ''' Loads one pair into the editor. If no row matches, it returns and leaves the form as it was.
    ''' </summary>
    Private Sub Consultar(ByVal CodItemDerivado As Integer, ByVal CodItem As Integer)
        Dim Tabela As DataTable = ConsultaTabela("SELECT CodComposto, QtdPreparo FROM ItemComposto WHERE CodItemDerivado = @CodItemDerivado AND CodItem = @CodItem",
                                                 New SqlParameter("@CodItemDerivado", CodItemDerivado), New SqlParameter("@CodItem", CodItem))
        If Tabela.Rows.Count = 0 Then Exit Sub

        cboItens.SelectedValue = CodItem
        cboComposto.SelectedValue = CodItemDerivado
        ' The measure label shows the derived item's DesMedida, not the component's.
        VerificaMedida(CodItemDerivado)
        txtValor.Text = FormatNumber(Tabela.Rows(0)("QtdPreparo"), 2)
        ' A non-zero code here switches btnGravar to update and enables btnExcluir.
        lblCodComposto.Text = Tabela.Rows(0)("CodComposto")
        ' A loaded pair only changes its quantity; Limpar enables the combos again.
        cboItens.Enabled = False
        cboComposto.Enabled = False
    End Sub

    Private Sub frmEstoqueComposto_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Sets the shared status label on Inicial back to its idle text. frmEstoqueComposto_Load
        ' sets that label when the form opens.
        Inicial.lblTelaAtiva.Text = "Tela inicial Sistema"
    End Sub

    Private Sub frmEstoqueComposto_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            ' KeyPreview is on, so the form sees Escape before the focused control.
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Loads both combos and preselects the first item. Any failure is logged through
    ''' oUtil.GravaErro and shown to the user.
    ''' </summary>
    Private Sub frmEstoqueComposto_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Inicial.lblTelaAtiva.Text = "Cadastro de Estoque composto"

        Try
            CarregarItensAtivo()
            CarregarItensComposto()

            Try
                ' On an empty list this throws, and the item then stays unselected instead of
                ' failing the whole load.
                cboItens.SelectedIndex = 0
            Catch ex As Exception

            End Try

            ' Limpar leaves the item selection set above and resets the derived item and quantity.
            Limpar()

        Catch ex As Exception

            Dim oErros As New oUtil

            oErros.GravaErro("Estoque de Itens Composto - Load", ex.Message, ex.StackTrace)

            MsgBox("Ocorreu um erro: " & ex.Message, vbCritical)
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Resets the editor and empties the grid. The item combo keeps its selection.
    ''' </summary>
    Private Sub btnExibir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExibir.Click
        Limpar()
        dtgPesquisa.DataSource = Nothing
        dtgPesquisa.Refresh()

    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The grid reloads each time focus leaves the item combo, not when the selection changes.
    ''' </summary>
    Private Sub cboItens_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboItens.Leave

        ' With no item selected there is nothing to list.
        If cboItens.SelectedIndex < 0 Then
            Exit Sub
        End If

        'RECARREGAR DADOS 
        Listar(cboItens.SelectedValue)

    End Sub

    ''' <summary>
    ''' Deletes only the row loaded through a grid double-click. The confirmation names the item and
    ''' derived item by their combo text.
    ''' </summary>
    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click

        If lblCodComposto.Text = "0" Then
            MsgBox("Selecione um registro", vbCritical)
            Exit Sub
        End If

        If MsgBox("Deseja realmente retirar o item " & cboItens.Text & " do derivado " & cboComposto.Text & "?", vbQuestion + vbYesNo) = MsgBoxResult.Yes Then
            Try
                ' The row is deleted by its CodComposto key, not by the pair.
                ExecutaComando("DELETE FROM ItemComposto WHERE CodComposto = @CodComposto", New SqlParameter("@CodComposto", CInt(lblCodComposto.Text)))
                Limpar()
                Listar(cboItens.SelectedValue)
            Catch ex As Exception
                Dim oErros As New oUtil
                oErros.GravaErro("Estoque de Itens Composto - btnExcluir Click", ex.Message, ex.StackTrace)
                MsgBox("Ocorreu um erro: " & ex.Message, vbCritical)
            End Try
        End If

    End Sub

    Private Sub txtValor_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtValor.KeyUp

        ' Rebuilds the text as a fixed two-decimal value on every key: commas are stripped, then
        ' one is put back before the last two digits. Typing 1, 2, 3, 4 shows "12,34"; a further 5
        ' gives "12345" and then "123,45". A single digit stays without a comma. MaxLength 10
        ' counts the comma.
        txtValor.Text = txtValor.Text.Replace(",", "")
        ' DoEvents lets pending messages run between the comma strip and the rebuild.
        Application.DoEvents()

        If txtValor.Text.Length >= 2 Then
            txtValor.Text = txtValor.Text.Substring(0, txtValor.Text.Length - 2) & "," & txtValor.Text.Substring(txtValor.Text.Length - 2, 2)
        End If


    End Sub
    Private Sub txtValor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValor.KeyPress
        Dim Mascara As classeMascaraJa
        ' Builds the mask object from the key and the text before the key is applied. The returned
        ' object is not read again in this handler.
        Mascara = atribuiMascara(e.KeyChar, txtValor.Text)
        ' Setting Text moves the caret, so it is put back at the end. The new digit must append on
        ' the right for the comma shift above to read correctly.
        txtValor.SelectionStart = txtValor.Text.Length + 1
    End Sub

    Private Sub txtValor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValor.Click
        ' Moves the caret to the end when the box is clicked, so new digits append on the right as
        ' the KeyUp rebuild expects.
        txtValor.SelectionStart = txtValor.Text.Length + 1
    End Sub
    Private Sub txtValor_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValor.Leave

        ' IsNumeric follows the current culture, so "12,34" passes only where the comma is the
        ' decimal separator.
        If txtValor.Text <> "" Then
            ' Non-numeric text is cleared and focus stays in the box, so the user cannot leave it
            ' with bad text. Empty text is allowed here, and btnGravar rejects it later.
            If (Not IsNumeric(txtValor.Text)) Then
                MsgBox("Somente Numeros", MsgBoxStyle.Critical)
                txtValor.Text = ""
                txtValor.Focus()
                Exit Sub
            Else

            End If
        Else

        End If

    End Sub
    ''' <summary>
    ''' Passes the key and the current text to a new classeMascaraJa and returns it.
    ''' </summary>
    Private Function atribuiMascara(ByVal caractere As Char, ByVal texto As String) As classeMascaraJa
        Dim Mascara As New classeMascaraJa

        Mascara.recebeTecla(caractere)
        Mascara.recebePalavra(texto)

        Return Mascara

    End Function


    ''' <summary>
    ''' Updates the measure label when focus leaves the derived-item combo with a selection.
    ''' </summary>
    Private Sub cboComposto_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboComposto.Leave
        If cboComposto.SelectedIndex < 0 Then
            Exit Sub
        End If

        VerificaMedida(cboComposto.SelectedValue)
    End Sub

    Private Sub VerificaMedida(ByVal iCodigo As Integer)
        ' Concatenating with "" makes the result a string, so an item with no row gives an empty
        ' label.
        lblMedida.Text = ExecutaEscalar("SELECT DesMedida FROM Item WHERE CodItem = @CodItem", New SqlParameter("@CodItem", iCodigo)) & ""
    End Sub

    Private Sub dtgPesquisa_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtgPesquisa.CellDoubleClick

        Try
            ' RowIndex -1 is the header row, so a double-click there loads nothing.
            If e.RowIndex > -1 Then
                ' Both codes come from the row's hidden-by-layout key cells, and Consultar then
                ' re-reads the pair from the database.
                Consultar(dtgPesquisa.Rows(e.RowIndex).Cells("CodItemDerivado").Value, dtgPesquisa.Rows(e.RowIndex).Cells("CodItem").Value)
            End If
        Catch ex As Exception
            Dim oErros As New oUtil
            oErros.GravaErro("Estoque de Itens Composto - dtgPesquisa DoubleClick", ex.Message, ex.StackTrace)
            MsgBox("Ocorreu um erro: " & ex.Message, vbCritical)
        End Try

    End Sub

    Private Sub dtgPesquisa_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dtgPesquisa.CellFormatting
        ' Builds the Preparo text as the quantity with two decimals, a space, then the component's
        ' measure. For example, QtdPreparo 1.5 with DesMedida "KG" shows "1.50 KG", with the
        ' current culture's decimal separator.
        If e.RowIndex > -1 AndAlso dtgPesquisa.Columns(e.ColumnIndex).Name = "Preparo" Then
            e.Value = FormatNumber(dtgPesquisa.Rows(e.RowIndex).Cells("QtdPreparo").Value, 2) & " " & dtgPesquisa.Rows(e.RowIndex).Cells("DesMedida").Value.ToString
        End If
    End Sub
End Class

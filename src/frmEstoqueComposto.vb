Public Class frmEstoqueComposto

    Private Function ObterEstoque(ByVal Codigo As String, ByRef iQtd As Decimal) As String

    End Function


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

    End Sub

    Private Function VerificaDuplicidade(ByVal Composto As Integer, ByVal Item As Integer) As Boolean

    End Function

    Private Sub Limpar()
        Try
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


    Private Sub CarregarItensAtivo()

    End Sub


    Private Sub CarregarItensComposto()

    End Sub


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

    Private Sub Listar(ByVal Codigo As Integer)
        'Definindo Nome Coluna
        dtgPesquisa.Columns.Clear()
        CriarColuna()

    End Sub


    Private Sub Consultar(ByVal CodItemDerivado As Integer, ByVal CodItem As Integer)

    End Sub

    Private Sub frmPatioBox_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Inicial.lblTelaAtiva.Text = "Tela inicial Sistema"
    End Sub

    Private Sub frmPatioBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            ' 27 is Escape. KeyPreview is on, so the form sees the key before the focused control.
            Case 27
                Me.Close()
        End Select
    End Sub

    Private Sub Teste_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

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

    Private Sub btnExibir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExibir.Click
        Limpar()
        dtgPesquisa.DataSource = Nothing
        dtgPesquisa.Refresh()

    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    Private Sub cboItens_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboItens.Leave

        ' With no item selected there is nothing to list.
        If cboItens.SelectedIndex < 0 Then
            Exit Sub
        End If

        'RECARREGAR DADOS 
        Listar(cboItens.SelectedValue)

    End Sub

    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click


    End Sub

    Private Sub txtValor_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtValor.KeyUp

        ' Rebuilds the text as a fixed two-decimal value on every key: commas are stripped, then
        ' one is put back before the last two digits. Typing 1, 2, 3, 4 shows "12,34"; a further 5
        ' gives "12345" and then "123,45". A single digit stays without a comma. MaxLength 10
        ' counts the comma.
        txtValor.Text = txtValor.Text.Replace(",", "")
        Application.DoEvents()

        If txtValor.Text.Length >= 2 Then
            txtValor.Text = txtValor.Text.Substring(0, txtValor.Text.Length - 2) & "," & txtValor.Text.Substring(txtValor.Text.Length - 2, 2)
        End If


    End Sub
    Private Sub txtValor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValor.KeyPress
        Dim Mascara As classeMascaraJa
        Mascara = atribuiMascara(e.KeyChar, txtValor.Text)
        ' Setting Text moves the caret, so it is put back at the end. The new digit must append on
        ' the right for the comma shift above to read correctly.
        txtValor.SelectionStart = txtValor.Text.Length + 1
    End Sub

    Private Sub txtValor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValor.Click
        txtValor.SelectionStart = txtValor.Text.Length + 1
    End Sub
    Private Sub txtValor_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValor.Leave

        ' IsNumeric follows the current culture, so "12,34" passes only where the comma is the
        ' decimal separator.
        If txtValor.Text <> "" Then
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
    Private Function atribuiMascara(ByVal caractere As Char, ByVal texto As String) As classeMascaraJa
        Dim Mascara As New classeMascaraJa

        Mascara.recebeTecla(caractere)
        Mascara.recebePalavra(texto)

        Return Mascara

    End Function


    Private Sub cboComposto_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboComposto.Leave
        If cboComposto.SelectedIndex < 0 Then
            Exit Sub
        End If

        VerificaMedida(cboComposto.SelectedValue)
    End Sub

    Private Sub VerificaMedida(ByVal iCodigo As Integer)

    End Sub

    Private Sub dtgPesquisa_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtgPesquisa.CellDoubleClick


    End Sub

    Private Sub dtgPesquisa_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dtgPesquisa.CellFormatting

    End Sub
End Class

' Records money entries against a movement chosen in the combo box. It lists that movement's
' entries in the grid, loads one into the edit fields on a double-click, and inserts, updates or
' deletes entries through the ExecutaComando and ConsultaTabela helpers. lblCodigo holds the
' shared state: 0 means a new entry, and any other value is the code of the entry that is loaded.
' Limpar resets lblCodigo to 0 after each save or delete, and Listar then reloads the grid. The
' value box reformats keystrokes into a two-decimal comma mask. Handler failures are logged
' through oUtil.GravaErro before they are shown.
Imports System.Data.SqlClient
Imports Manager.ClassSqlDB.ClassSqlDB
Public Class frmLancamento

    ''' <summary>
    ''' Checks the movement, then the description, then the value, and stops at the first one that
    ''' is missing. It then inserts or updates depending on lblCodigo.
    ''' </summary>
    Private Sub btnGravar_Click(sender As System.Object, e As System.EventArgs) Handles btnGravar.Click

        If cboMovimentoAtual.SelectedValue <= 0 Then
            MsgBox("Selecione o movimento!", MsgBoxStyle.Critical)
            txtItem.Focus()
            Exit Sub
        End If
        'Verifica se o Nome está Preenchido
        If txtItem.Text.Trim = "" Then
            MsgBox("Digite o nome do Lançamento", MsgBoxStyle.Critical)
            txtItem.Focus()
            Exit Sub
        End If

        If txtValor.Text.Trim = "" Then
            MsgBox("Digite o valor do Lançamento", MsgBoxStyle.Critical)
            txtValor.Focus()
            Exit Sub
        End If

        Try
            ' 0 is the new-entry marker set by Limpar. Any other value is the CodLancamento loaded
            ' by Consultar, so the UPDATE targets that row and leaves its movement and date
            ' unchanged.
            If lblCodigo.Text = 0 Then
                ' The date comes from the database server's GETDATE() rather than the client
                ' clock. CDec converts the masked text according to the current culture.
                ExecutaComando("INSERT INTO Lancamento (CodMovimento, DesLancamento, ValLancamento, DatLancamento) VALUES (@CodMovimento, @DesLancamento, @ValLancamento, GETDATE())", _
                               New SqlParameter("@CodMovimento", cboMovimentoAtual.SelectedValue), New SqlParameter("@DesLancamento", txtItem.Text.Trim), New SqlParameter("@ValLancamento", CDec(txtValor.Text)))
            Else
                ExecutaComando("UPDATE Lancamento SET DesLancamento = @DesLancamento, ValLancamento = @ValLancamento WHERE CodLancamento = @CodLancamento", _
                               New SqlParameter("@DesLancamento", txtItem.Text.Trim), New SqlParameter("@ValLancamento", CDec(txtValor.Text)), New SqlParameter("@CodLancamento", CInt(lblCodigo.Text)))
            End If
            ' Clearing first returns the form to insert mode, so the next save does not overwrite
            ' the entry just saved.
            Limpar()
            Listar(cboMovimentoAtual.SelectedValue)
        Catch ex As Exception
            Dim Errodao As New oUtil
            Errodao.GravaErro("Cadastro de lançamentos - btnGravar Click", ex.Message, ex.StackTrace)
            MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Sets lblCodigo back to 0, which btnGravar and btnExcluir read as "no entry loaded".
    ''' </summary>
    Private Sub Limpar()
        txtItem.Text = ""
        txtValor.Text = ""
        txtItem.Focus()
        lblCodigo.Text = 0

    End Sub

    Private Sub Listar(ByVal Codigo As Integer)
        ' Columns are cleared before rebinding, so the grid builds its columns again from the
        ' query result instead of keeping the earlier ones.
        dtgPesquisa.Columns.Clear()
        dtgPesquisa.DataSource = ConsultaTabela("SELECT CodLancamento, DesLancamento, ValLancamento FROM Lancamento WHERE CodMovimento = @CodMovimento ORDER BY CodLancamento", _
                                                New SqlParameter("@CodMovimento", Codigo))
    End Sub

    ''' <summary>
    ''' Fills the edit fields from one entry. If the code matches no row, the fields and lblCodigo
    ''' keep their previous values.
    ''' </summary>
    Private Sub Consultar(ByVal Codigo As Integer)
        Dim Tabela As DataTable = ConsultaTabela("SELECT CodLancamento, DesLancamento, ValLancamento FROM Lancamento WHERE CodLancamento = @CodLancamento", _
                                                 New SqlParameter("@CodLancamento", Codigo))
        If Tabela.Rows.Count > 0 Then
            lblCodigo.Text = Tabela.Rows(0)("CodLancamento")
            txtItem.Text = Tabela.Rows(0)("DesLancamento")
            ' Shown with two decimals, so 12.5 becomes "12.50" using the current culture's
            ' separator, in the same shape the value mask produces.
            txtValor.Text = Format(Tabela.Rows(0)("ValLancamento"), "0.00")
        End If
    End Sub

    Private Sub frmLancamento_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Inicial.lblTelaAtiva.Text = "Tela inicial Sistema"
    End Sub

    Private Sub frmLancamento_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        'Trata o escape para fechar o form
        Select Case e.KeyCode
            ' Escape reaches the form before the focused control because KeyPreview is on.
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub

    Private Sub frmLancamento_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Inicial.lblTelaAtiva.Text = "Cadastro de Lançamentos"

        Try
            ' Movimentos binds the combo first and returns its selected code, so the grid starts
            ' on the movement the combo shows.
            Listar(Me.Movimentos)
        Catch ex As Exception
            Dim Errodao As New oUtil
            Errodao.GravaErro("Cadastro de lançamentos - Load", ex.Message, ex.StackTrace)
            MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub

    Private Sub lstDados_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click

        ' Deleting requires an entry that was loaded by a grid double-click; 0 means none is
        ' loaded.
        If lblCodigo.Text = 0 Then
            MsgBox("Selecione um Lançamento", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Try
            ' Nothing is deleted unless the user answers Yes.
            If MsgBox("Deseja realmente excluir este Lançamento?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                ExecutaComando("DELETE FROM Lancamento WHERE CodLancamento = @CodLancamento", New SqlParameter("@CodLancamento", CInt(lblCodigo.Text)))
                Limpar()
                Listar(cboMovimentoAtual.SelectedValue)
            End If
        Catch ex As Exception
            Dim Errodao As New oUtil
            Errodao.GravaErro("Cadastro de lançamentos - btnExcluir Click", ex.Message, ex.StackTrace)
            MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub btnExibir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExibir.Click
        Limpar()
    End Sub

    ''' <summary>
    ''' Rebinds the combo to the movement list, showing DatAbertura and keyed by CodMovimento, then
    ''' returns the selected code. It has no declared return type, so the value comes back as
    ''' Object.
    ''' </summary>
    Public Function Movimentos()
        cboMovimentoAtual.Text = ""
        ' Only the open sessions take entries.
        cboMovimentoAtual.DisplayMember = "DatAbertura"
        cboMovimentoAtual.ValueMember = "CodMovimento"
        cboMovimentoAtual.DataSource = Global.Manager.ClassManagerDAO.ClassManagerDAO.Movimentos(1)
        Movimentos = cboMovimentoAtual.SelectedValue
    End Function

    Private Sub dtgPesquisa_CellDoubleClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtgPesquisa.CellDoubleClick
        Try
            ' RowIndex is -1 for the header row, which holds no entry.
            If e.RowIndex > -1 Then
                ' The code is passed as a string and is converted to Integer for the Consultar
                ' parameter.
                Consultar(dtgPesquisa.Rows(e.RowIndex).Cells("CodLancamento").Value.ToString)
            End If
        Catch ex As Exception
            Dim Errodao As New oUtil
            Errodao.GravaErro("Cadastro de lançamentos - dtgPesquisa DoubleClick", ex.Message, ex.StackTrace)
            MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub btnSair_Click(sender As System.Object, e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the mask after every key by removing commas and placing one before the last two
    ''' digits. For example, "12" becomes ",12", typing 3 then gives ",123", which becomes "1,23",
    ''' and "12345" becomes "123,45".
    ''' </summary>
    Private Sub txtValor_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtValor.KeyUp
        'Elimina as virgulas para que se  crie a mascara
        txtValor.Text = txtValor.Text.Replace(",", "")
        ' DoEvents lets pending window messages be processed before the text is reformatted.
        System.Windows.Forms.Application.DoEvents()
        If txtValor.Text.Length >= 2 Then
            'Forma lo com os centavos
            txtValor.Text = txtValor.Text.Substring(0, txtValor.Text.Length - 2) & "," & txtValor.Text.Substring(txtValor.Text.Length - 2, 2)

        End If
    End Sub

    Private Sub txtValor_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtValor.KeyPress

        Dim caracteres As classeMascaraJa = atribuiMascara(e.KeyChar, txtValor.Text)
        ' Moves the caret past the last character so each key is added at the end, which is where
        ' the KeyUp mask expects new digits.
        txtValor.SelectionStart = txtValor.Text.Length + 1
    End Sub

    Private Sub txtValor_Click(sender As Object, e As System.EventArgs) Handles txtValor.Click
        txtValor.SelectionStart = txtValor.Text.Length + 1
    End Sub

    Private Sub txtValor_Leave(sender As Object, e As System.EventArgs) Handles txtValor.Leave
        'Evita alguem colocar valores nao numericos
        If txtValor.Text = "" Then
        Else
            ' IsNumeric judges the masked text under the current culture. Text it rejects is
            ' cleared and focus goes back to the box.
            If Not IsNumeric(txtValor.Text) Then
                MsgBox("Somente Numeros", MsgBoxStyle.Critical)
                txtValor.Text = ""
                txtValor.Focus()
            End If
        End If


    End Sub
    ''' <summary>
    ''' Returns a classeMascaraJa that has been given the pressed key and the current text.
    ''' </summary>
    Private Function atribuiMascara(ByVal caractere As Char, ByVal texto As String) As classeMascaraJa
        Dim geraMascara As New classeMascaraJa
        geraMascara.recebeTecla(caractere)
        geraMascara.recebePalavra(texto)

        Return geraMascara
    End Function

    ''' <summary>
    ''' Reloads the grid whenever a different movement is chosen, so the list follows the combo.
    ''' </summary>
    Private Sub cboMovimentoAtual_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboMovimentoAtual.SelectedIndexChanged
        Try
            Listar(cboMovimentoAtual.SelectedValue)
        Catch ex As Exception
            Dim Errodao As New oUtil
            Errodao.GravaErro("Cadastro de lançamentos - cboMovimentoAtual SelectedIndexChanged", ex.Message, ex.StackTrace)
            MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub


End Class

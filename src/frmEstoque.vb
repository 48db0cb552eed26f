' Windows Forms screen that records stock movements for items flagged for stock control. Leaving
' the item combo lists that item's history in the grid and shows its current balance. Gravar
' inserts an entry row ('E') with the typed quantity. Excluir reverses a selected entry by
' inserting an exit row ('S') of the same quantity, leaving the original row in place. Listar
' writes the item code into lblCodHistorico, and both buttons check that label before writing, so
' an item must be listed first. The quantity box is kept in a comma two-decimal form by its key
' handlers.
Imports System.Data.SqlClient
Imports Manager.ClassSqlDB.ClassSqlDB
Public Class frmEstoque

    Private Sub btnGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGravar.Click
        ' An empty label or "0" means no item has been listed yet, so nothing is saved.
        If lblCodHistorico.Text = "0" Or lblCodHistorico.Text = "" Then
            MsgBox("Selecione um produto", MsgBoxStyle.Critical)
            cboItens.Focus()
        ElseIf txtValor.Text = "" OrElse CDbl(txtValor.Text) <= 0 Then
            MsgBox("Selecione uma quantidade", MsgBoxStyle.Critical)
            txtValor.Focus()
        Else
            Try
                AlterarEstoque(CInt(lblCodHistorico.Text))
                txtValor.Text = 0
                ' Relisting the same code makes the grid and balance label show the row just
                ' inserted.
                Listar(CInt(lblCodHistorico.Text))
            Catch ex As Exception
                Dim oUtil As New oUtil
                oUtil.GravaErro("Estoque - btnGravar Click", ex.Message, ex.StackTrace)
                MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
            End Try
        End If
    End Sub

    Private Sub Limpar()
        Try
            ' Setting index 0 throws when the combo has no items, and the empty Catch ignores
            ' that.
            cboItens.SelectedIndex = 0
        Catch ex As Exception

        End Try

        cboItens.Enabled = True
        txtValor.Text = 0
        cboItens.Focus()
    End Sub

    ''' <summary>Operacao 0 enters the quantity in txtValor ('E'); 1 takes Retirada out ('S').</summary>
    Private Sub AlterarEstoque(ByVal Codigo As Integer, Optional ByVal Operacao As Integer = 0, Optional ByVal Retirada As Decimal = 0)
        ' For exits the quantity is Retirada; otherwise it is txtValor parsed by CDec under the
        ' current culture. GETDATE stamps the row with the database server's time.
        ExecutaComando("INSERT INTO HistoricoEstoque (CodItem, QtdItem, StaAcao, DatHistorico) VALUES (@CodItem, @QtdItem, @StaAcao, GETDATE())",
                       New SqlParameter("@CodItem", Codigo), New SqlParameter("@QtdItem", If(Operacao = 1, Retirada, CDec(txtValor.Text))),
                       New SqlParameter("@StaAcao", If(Operacao = 1, "S", "E")))
    End Sub

    Private Sub CarregarItens()
        ' Only items with ChkEstoque = 1 and StaItem = 1 are offered, sorted by name, and CodItem
        ' becomes the SelectedValue that cboItens_Leave reads.
        cboItens.DataSource = ConsultaTabela("SELECT CodItem, NomItem FROM Item WHERE ChkEstoque = 1 AND StaItem = 1 ORDER BY NomItem")
        cboItens.DisplayMember = "NomItem"
        cboItens.ValueMember = "CodItem"
    End Sub

    Private Sub CriarColuna()
        Dim colEstoque As New DataGridViewTextBoxColumn()
        colEstoque.Name = "Estoque"
        colEstoque.HeaderText = "Estoque"
        colEstoque.Visible = True
        colEstoque.Width = 120
        ' The column is unbound, so its values come only from dtgPesquisa_CellFormatting.
        colEstoque.DisplayIndex = 5
        dtgPesquisa.Columns.Add(colEstoque)
    End Sub

    Private Sub Listar(ByVal Codigo As Integer)
        ' Clearing first drops the previous unbound Estoque column, so CriarColuna does not add a
        ' second one on each relist.
        dtgPesquisa.Columns.Clear()
        Try
            ' Rows come newest first, and CodHistorico breaks ties between rows with the same
            ' timestamp.
            dtgPesquisa.DataSource = ConsultaTabela("SELECT CodHistorico, CodItem, StaAcao, QtdItem, DatHistorico FROM HistoricoEstoque " &
                "WHERE CodItem = @CodItem ORDER BY DatHistorico DESC, CodHistorico DESC", New SqlParameter("@CodItem", Codigo))
            CriarColuna()
            lblCodHistorico.Text = Codigo
            Dim iQtd As Decimal
            ' The label gets the two-decimal text; the numeric balance put into iQtd is not used
            ' here.
            lblQtdAtual.Text = ObterEstoque(Codigo, iQtd)
        Catch ex As Exception
            Dim oUtil As New oUtil
            oUtil.GravaErro("Estoque - Listar", ex.Message, ex.StackTrace)
            MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Codigo is a String because CellFormatting passes cell text, and CInt turns it back into the
    ''' item code.
    ''' </summary>
    Private Function ObterEstoque(ByVal Codigo As String, ByRef iQtd As Decimal) As String
        iQtd = Global.Manager.ClassManagerDAO.ClassManagerDAO.ObterEstoque(CInt(Codigo))
        Return FormatNumber(iQtd, 2)
    End Function

    Private Sub Consultar(ByVal CodigoPatio As Integer, ByVal CodigoBox As Integer)
    End Sub

    Private Sub frmEstoque_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Puts back the main window's status text that the Load handler replaced.
        Inicial.lblTelaAtiva.Text = "Tela inicial Sistema"
    End Sub

    Private Sub frmEstoque_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub frmEstoque_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Inicial.lblTelaAtiva.Text = "Estoque de Itens"
        Try
            CarregarItens()
            CarregaConfigInicial()
        Catch ex As Exception
            Dim oUtil As New oUtil
            oUtil.GravaErro("Estoque de Itens - Load", ex.Message, ex.StackTrace)
            MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub btnExibir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExibir.Click
        ' Limpar resets the combo and quantity, and the grid is then unbound so no history stays
        ' on screen.
        Limpar()
        dtgPesquisa.DataSource = Nothing
        dtgPesquisa.Refresh()
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    Private Sub cboItens_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboItens.Leave
        ' SelectedIndex is -1 when nothing is chosen, and then no listing is loaded.
        If cboItens.SelectedIndex < 0 Then
            Exit Sub
        End If
        Carregar(CInt(cboItens.SelectedValue))
    End Sub

    Private Sub Carregar(ByVal icodigo As Integer)
        Listar(icodigo)
    End Sub

    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click
        Dim iId As Integer
        Try
            ' SelectedRows(0) throws when no row is selected, and the Catch turns that into a
            ' prompt.
            iId = Me.dtgPesquisa.SelectedRows(0).Index
        Catch ex As Exception
            MsgBox("Selecione um item para ser excluido!", MsgBoxStyle.Critical)
            Exit Sub
        End Try

        If lblCodHistorico.Text = "0" Or lblCodHistorico.Text = "" Then
            MsgBox("Selecione um produto", MsgBoxStyle.Critical)
            cboItens.Focus()
        ElseIf Me.dtgPesquisa.Rows(Me.dtgPesquisa.SelectedRows(0).Index).Cells("StaAcao").Value.ToString() = "E" Then

            If MsgBox("Deseja realmente Retirar do estoque o item " & cboItens.Text & " de " & Me.dtgPesquisa.Rows(Me.dtgPesquisa.SelectedRows(0).Index).Cells("QtdItem").Value.ToString() & " Unidades?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Try
                    ' Reversal writes a new 'S' row rather than deleting the entry. For example,
                    ' an 'E' row of 10 adds an 'S' row of 10.
                    AlterarEstoque(CInt(lblCodHistorico.Text), Operacao:=1, Retirada:=CDec(Me.dtgPesquisa.Rows(Me.dtgPesquisa.SelectedRows(0).Index).Cells("QtdItem").Value))
                    txtValor.Text = 0
                    Listar(CInt(cboItens.SelectedValue))

                Catch ex As Exception
                    Dim oUtil As New oUtil
                    oUtil.GravaErro("Estoque - btnExcluir Click", ex.Message, ex.StackTrace)
                    MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
                    Exit Sub
                End Try

            End If
        Else
            MsgBox("Este item não pode ser Retirado, somente os 'E' ", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub txtValor_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtValor.KeyUp

        ' All commas are stripped, then one is put back before the last two characters. For
        ' example, "1234" becomes "12,34", "50" becomes ",50", and "5" stays "5".
        txtValor.Text = txtValor.Text.Replace(",", "")
        Application.DoEvents()

        If txtValor.Text.Length >= 2 Then
            txtValor.Text = txtValor.Text.Substring(0, txtValor.Text.Length - 2) & "," & txtValor.Text.Substring(txtValor.Text.Length - 2, 2)
        End If
    End Sub

    Private Sub txtValor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValor.KeyPress
        Dim mascara As classeMascaraJa

        mascara = atribuiMascara(e.KeyChar, txtValor.Text)
        ' Moving the caret past the end keeps new keystrokes appended at the right, which the
        ' reformatting in KeyUp relies on.
        txtValor.SelectionStart = txtValor.Text.Length + 1
    End Sub

    Private Sub txtValor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValor.Click
        txtValor.SelectionStart = txtValor.Text.Length + 1
    End Sub

    Private Sub txtValor_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValor.Leave
        If txtValor.Text <> "" Then
            ' Text that IsNumeric rejects is cleared, and focus returns to the box.
            If Not IsNumeric(txtValor.Text) Then
                MsgBox("Somente Numeros", MsgBoxStyle.Critical)
                txtValor.Text = ""
                txtValor.Focus()
            Else
            End If
        Else
        End If
    End Sub

    'Este metodo retorna a classe classeMascaraJa com a tecla e o texto recebidos
    Private Function atribuiMascara(ByVal caractere As Char, ByVal texto As String) As classeMascaraJa

        'Atribui char testada
        Dim mascara As New classeMascaraJa
        ' The mask object receives the pressed key and the current text.
        mascara.recebeTecla(caractere)
        mascara.recebePalavra(texto)

        Return mascara
    End Function
    Sub CarregaConfigInicial()
    End Sub
    Private Sub dtgPesquisa_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dtgPesquisa.CellFormatting
        Dim iQtd As Decimal
        ' RowIndex -1 is the header row. Each Estoque cell looks up the balance for its row's
        ' CodItem on every format pass. All rows belong to one item, so each shows the same
        ' current balance, not a running total.
        If e.RowIndex > -1 AndAlso dtgPesquisa.Columns(e.ColumnIndex).Name = "Estoque" Then
            e.Value = ObterEstoque(dtgPesquisa.Rows(e.RowIndex).Cells("CodItem").Value.ToString, iQtd)
        End If
    End Sub
End Class

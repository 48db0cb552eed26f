' Maintains the Box table: a grid lists every box with its linked price item, and an editor holds
' one box's name, status, price item and default flag. lblCodigo holds the key of the box in the
' editor, and 0 means a new record, so saving inserts when it is 0 and updates otherwise.
' Double-clicking a grid row loads that box through Consultar, while Limpar returns the editor to
' new-record mode. Load fills the grid and both combos before any record can be opened, because
' Consultar selects values inside those combos.
Imports Manager.ClassSqlDB.ClassSqlDB

Public Class frmBox

    Public Sub CarregaConfigInicial()
        Me.Text = "Cadastro de Box"
        Inicial.lblTelaAtiva.Text = "Cadastro  de Box"
    End Sub

    Private Sub frmBox_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Puts the main screen's label back when this form closes.
        Inicial.lblTelaAtiva.Text = "Tela inicial Sistema"
    End Sub

    Private Sub btnGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGravar.Click
        If txtBox.Text.Trim = "" Then
            MsgBox("Digite o nome ou numero do Box", MsgBoxStyle.Critical)
            txtBox.Focus()
            Exit Sub
        End If

        Try
            ' A code of 0 means no box was loaded, so this inserts a new row; any other code
            ' updates that box.
            If CInt(lblCodigo.Text) = 0 Then
                ExecutaComando("INSERT INTO Box (NomBox, StaBox, CodItem, ChkDefault) VALUES (@NomBox, @StaBox, @CodItem, @ChkDefault)",
                               New SqlClient.SqlParameter("@NomBox", txtBox.Text.Trim), New SqlClient.SqlParameter("@StaBox", cboStatus.SelectedValue),
                               New SqlClient.SqlParameter("@CodItem", cboItem.SelectedValue), New SqlClient.SqlParameter("@ChkDefault", chkDefault.Checked))
            Else
                ExecutaComando("UPDATE Box SET NomBox = @NomBox, StaBox = @StaBox, CodItem = @CodItem, ChkDefault = @ChkDefault WHERE CodBox = @CodBox",
                               New SqlClient.SqlParameter("@NomBox", txtBox.Text.Trim), New SqlClient.SqlParameter("@StaBox", cboStatus.SelectedValue),
                               New SqlClient.SqlParameter("@CodItem", cboItem.SelectedValue), New SqlClient.SqlParameter("@ChkDefault", chkDefault.Checked),
                               New SqlClient.SqlParameter("@CodBox", CInt(lblCodigo.Text)))
            End If
            ' Refreshes the grid before Limpar clears the editor, so the next save starts as an
            ' insert.
            Listar()
            Limpar()
        Catch ex As Exception
            Dim objError As New oUtil
            objError.GravaErro("Cadastro de Box - btnGravar Click", ex.Message, ex.StackTrace)
            MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub

    Private Sub Limpar()
        txtBox.Text = ""
        ' The integer 0 becomes the text "0", which is the new-record marker that btnGravar and
        ' btnExcluir check.
        lblCodigo.Text = 0
        ' Same default as on Load.
        chkDefault.Checked = True
    End Sub

    Private Sub CriarColuna()
        ' Use o metodo Add para adicionar uma coluna
        Dim columnStatus As New DataGridViewTextBoxColumn
        columnStatus.Name = "Status"
        columnStatus.HeaderText = "Status"
        columnStatus.Visible = True
        columnStatus.Width = 80
        ' The hidden StaBox column moves down, so the visible order is Codigo, Descrição, Status,
        ' Tipo.
        columnStatus.DisplayIndex = 2
        ' The column is not bound to data. Its text comes from dtgPesquisa_CellFormatting.
        dtgPesquisa.Columns.Add(columnStatus)

    End Sub

    Private Sub Listar()

        ' This also drops the Status column, so CriarColuna can add it again without making a
        ' second copy.
        dtgPesquisa.Columns.Clear()      'limpa o grid, para nao duplicar após pesquisas
        dtgPesquisa.DataSource = ConsultaTabela("SELECT Box.CodBox, Box.NomBox, Box.StaBox, Item.NomItem FROM Box LEFT JOIN Item ON Item.CodItem = Box.CodItem ORDER BY Box.NomBox")
        dtgPesquisa.Columns("CodBox").HeaderText = "Codigo"
        dtgPesquisa.Columns("NomBox").HeaderText = "Descrição"
        dtgPesquisa.Columns("NomItem").HeaderText = "Tipo"
        ' Kept but hidden, because CellFormatting reads it to fill the Status column.
        dtgPesquisa.Columns("StaBox").Visible = False
        CriarColuna()

    End Sub

    Private Sub CarregaCombo()
        Try
            cboStatus.Items.Clear()
        Catch ex As Exception

        End Try
        Dim lista As New ArrayList()
        ' The values 1 and 2 are the StaBox codes saved from cboStatus.SelectedValue and shown as
        ' text in the grid.
        lista.Add(New oDrop.Drop("Ativo", 1))
        lista.Add(New oDrop.Drop("Inativo", 2))

        cboStatus.DataSource = lista
        cboStatus.DisplayMember = "nome"
        cboStatus.ValueMember = "valor"
        cboStatus.Refresh()

    End Sub

    Private Sub Consultar(ByVal Codigo As Integer)
        Dim dt As DataTable = ConsultaTabela("SELECT CodBox, NomBox, StaBox, CodItem, ChkDefault FROM Box WHERE CodBox = @CodBox",
                                             New SqlClient.SqlParameter("@CodBox", Codigo))
        ' When no row matches, the editor keeps what it already shows.
        If dt.Rows.Count > 0 Then
            lblCodigo.Text = dt.Rows(0)("CodBox").ToString
            txtBox.Text = dt.Rows(0)("NomBox").ToString
            ' Selects the Drop entry whose valor equals the stored code.
            cboStatus.SelectedValue = CInt(dt.Rows(0)("StaBox"))
            ' Sem item de preço, nada fica selecionado.
            If IsDBNull(dt.Rows(0)("CodItem")) Then cboItem.SelectedIndex = -1 Else cboItem.SelectedValue = CInt(dt.Rows(0)("CodItem"))
            ' Loads the stored flag into the default checkbox.
            chkDefault.Checked = CBool(dt.Rows(0)("ChkDefault"))
        End If
    End Sub

    Private Sub frmBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case System.Windows.Forms.Keys.Escape
                Me.Close()
        End Select
    End Sub

    Private Sub frmBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' CarregaConfigInicial changes this label again at once.
        Inicial.lblTelaAtiva.Text = "Cadastro de box"
        Try
            CarregaConfigInicial()
            Listar()
            CarregaCombo()
            ' Must run before any Consultar call, so that a stored CodItem can be selected.
            CarregaPrecos()
            chkDefault.Checked = True
        Catch ex As Exception
            Dim objError As New oUtil
            objError.GravaErro("Cadastro de Box - Load", ex.Message, ex.StackTrace)
            MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub lstDados_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click
        ' The label text is compared as the number 0, so "0" means no box is loaded.
        If lblCodigo.Text = 0 Then
            MsgBox("Selecione um registro", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Try
            ' Deletes only the box in the editor; the grid is then refreshed and the editor
            ' cleared.
            ExecutaComando("DELETE FROM Box WHERE CodBox = @CodBox", New SqlClient.SqlParameter("@CodBox", CInt(lblCodigo.Text)))
            Listar()
            Limpar()
        Catch ex As Exception
            Dim objError As New oUtil
            objError.GravaErro("Cadastro de Box - btnExcluir Click", ex.Message, ex.StackTrace)
            MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub btnExibir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExibir.Click
        ' Clears the editor, so the next save creates a new box.
        Limpar()
    End Sub

    Private Sub dtgPesquisa_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtgPesquisa.CellDoubleClick
        Try
            ' A row index of -1 is the header row, so a double-click there is ignored.
            If e.RowIndex > -1 Then
                ' The CodBox cell value becomes the Integer argument.
                Consultar(dtgPesquisa.Rows(e.RowIndex).Cells("CodBox").Value)
            End If
        Catch ex As Exception
            Dim objError As New oUtil
            objError.GravaErro("Cadastro de Box - dtgPesquisa DoubleClick", ex.Message, ex.StackTrace)
            MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub CarregaPrecos()
        ' Itens com status 4, Preço do Box.
        cboItem.DataSource = ConsultaTabela("SELECT CodItem, NomItem FROM Item WHERE StaItem = @StaItem ORDER BY NomItem", New SqlClient.SqlParameter("@StaItem", 4))
        ' Shows the item name and keeps CodItem as the value saved into Box.CodItem.
        cboItem.DisplayMember = "NomItem"
        cboItem.ValueMember = "CodItem"
    End Sub

    Private Sub dtgPesquisa_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dtgPesquisa.CellFormatting
        ' A coluna Status mostra o texto do codigo StaBox (1 Ativo, 2 Inativo).
        If e.RowIndex > -1 AndAlso dtgPesquisa.Columns(e.ColumnIndex).Name = "Status" Then
            ' "1" shows as Ativo. Any other code, 2 for example, shows as Inativo.
            If dtgPesquisa.Rows(e.RowIndex).Cells("StaBox").Value.ToString = "1" Then
                e.Value = "Ativo"
            Else
                e.Value = "Inativo"
            End If
        End If
    End Sub


    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        ' Closes the form, which also runs the FormClosed handler.
        Me.Close()
    End Sub
End Class

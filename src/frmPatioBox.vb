' Maintains the pairs of patio and box codes stored in the PatioBox table. On load the form sets
' its captions, fills both combos with a "Selecione" placeholder at index 0 (value 0) and lists
' the stored pairs in the grid. Saving inserts the selected pair if it is not already there.
' Double-clicking a grid row loads that pair into the combos and locks them, and deleting removes
' the pair the combos show. After each write the grid is reloaded and the combos unlocked, and
' each failure is logged through oUtil.GravaErro and shown in a message box.
Imports Manager.ClassSqlDB.ClassSqlDB

Public Class frmPatioBox

    ''' <summary>
    ''' Sets the window title, the shared active-screen label on Inicial and the two field captions;
    ''' Load calls it right after setting that label, so "Associação de Patio x Box" replaces
    ''' "Cadastro de Patio x Box".
    ''' </summary>
    Public Sub CarregaConfigInicial()
        If ("Patio".Trim <> "") = True Then
            Me.Text = "Associação de Patio x Box"
            Inicial.lblTelaAtiva.Text = "Associação de Patio x Box"
        End If
        If ("Patio".Trim <> "") = True Then
            Me.lblRotLocal.Text = "Patio"
        End If
        If ("Box" <> "") = True Then
            Me.lblRotBox.Text = "Box"
        End If
    End Sub

    Private Sub btnGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGravar.Click
        ' O item 0 dos combos é "Selecione", como em btnExcluir.
        If (cboPatio.SelectedIndex <= 0) Or (cboBox.SelectedIndex <= 0) Then
            ' Because the test uses Or, leaving either combo on the placeholder (index 0) or with
            ' no selection at all (index -1) stops the save before any database call.
            MsgBox("Selecione o Patio e o Box", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Try
            ' Cada par Patio x Box é gravado uma vez só.
            If ExecutaEscalar("SELECT COUNT(*) FROM PatioBox WHERE CodPatio = @CodPatio AND CodBox = @CodBox",
                              New SqlClient.SqlParameter("@CodPatio", cboPatio.SelectedValue), New SqlClient.SqlParameter("@CodBox", cboBox.SelectedValue)) > 0 Then
                MsgBox("Este Box já está associado a este Patio", MsgBoxStyle.Critical)
                Exit Sub
            End If
            ' New pairs are stored with StaPatioBox = 1; Listar then shows the new row, and Limpar
            ' unlocks the combos but leaves the current selections in place.
            ExecutaComando("INSERT INTO PatioBox (CodPatio, CodBox, StaPatioBox) VALUES (@CodPatio, @CodBox, 1)",
                           New SqlClient.SqlParameter("@CodPatio", cboPatio.SelectedValue), New SqlClient.SqlParameter("@CodBox", cboBox.SelectedValue))
            Listar()
            Limpar()
        Catch ex As Exception
            ' The context string names the form and handler so the logged entry can be traced to
            ' this button.
            Dim obj_Erro = New oUtil
            obj_Erro.GravaErro("Cadastro de Patio x Box - btnGravar Click", ex.Message, ex.StackTrace)
            MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub Limpar()
        ' Undoes the lock set by Consultar and returns focus to the patio combo; the selected
        ' values stay as they are.
        cboBox.Enabled = True
        cboPatio.Enabled = True
        cboPatio.Focus()
    End Sub

    Private Sub CarregarComboPatio()
        Dim dt As DataTable = ConsultaTabela("SELECT CodPatio, NomPatio FROM Patio ORDER BY NomPatio")
        ' Inserting a row with code 0 at position 0 makes "Selecione" index 0, which the index
        ' checks in btnGravar and btnExcluir rely on; with patios A and B from the query, A
        ' becomes index 1 and B index 2.
        dt.Rows.InsertAt(dt.NewRow(), 0)
        dt.Rows(0)("CodPatio") = 0
        dt.Rows(0)("NomPatio") = "Selecione"
        cboPatio.DataSource = dt
        cboPatio.DisplayMember = "NomPatio"
        cboPatio.ValueMember = "CodPatio"
    End Sub

    Private Sub CarregarComboBox()
        Dim dt As DataTable = ConsultaTabela("SELECT CodBox, NomBox FROM Box ORDER BY NomBox")
        ' Same placeholder layout as the patio combo, with CodBox 0 at index 0.
        dt.Rows.InsertAt(dt.NewRow(), 0)
        dt.Rows(0)("CodBox") = 0
        dt.Rows(0)("NomBox") = "Selecione"
        cboBox.DataSource = dt
        cboBox.DisplayMember = "NomBox"
        cboBox.ValueMember = "CodBox"
    End Sub

    Private Sub Listar()
        ' The inner joins list only pairs whose patio and box both still exist; the codes stay in
        ' the grid, though hidden, so the double-click handler can read them.
        dtgPesquisa.DataSource = ConsultaTabela("SELECT PatioBox.CodPatio, Patio.NomPatio, PatioBox.CodBox, Box.NomBox FROM PatioBox " &
                                                "INNER JOIN Patio ON Patio.CodPatio = PatioBox.CodPatio INNER JOIN Box ON Box.CodBox = PatioBox.CodBox ORDER BY Patio.NomPatio, Box.NomBox")
        dtgPesquisa.Columns("CodPatio").Visible = False
        dtgPesquisa.Columns("CodBox").Visible = False
        dtgPesquisa.Columns("NomPatio").HeaderText = "Patio"
        dtgPesquisa.Columns("NomBox").HeaderText = "Box"
    End Sub

    Private Sub Consultar(ByVal CodigoPatio As Integer, ByVal CodigoBox As Integer)
        ' O par carregado fica travado até Cancelar (Limpar).
        cboPatio.SelectedValue = CodigoPatio
        ' SelectedValue picks the combo row whose code matches, so the combos must already be
        ' bound by Load.
        cboBox.SelectedValue = CodigoBox
        cboPatio.Enabled = False
        cboBox.Enabled = False
    End Sub

    Private Sub frmPatioBox_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Inicial.lblTelaAtiva.Text = "Tela inicial Sistema"
    End Sub
    Private Sub frmPatioBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            ' Esc closes the form, which raises FormClosed and restores the home caption.
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub

    Private Sub frmPatioBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Inicial.lblTelaAtiva.Text = "Cadastro de Patio x Box"
        Try
            ' Any exception stops the rest of the sequence; if the box query fails, the patio
            ' combo and grid stay unfilled.
            CarregaConfigInicial()
            CarregarComboBox()
            CarregarComboPatio()
            Listar()
        Catch ex As Exception
            Dim obj_Erro = New oUtil
            obj_Erro.GravaErro("Cadastro de Patio x Box - Load", ex.Message, ex.StackTrace)
            MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click
        If (cboPatio.SelectedIndex <= 0) And (cboBox.SelectedIndex <= 0) Then
            MsgBox("Selecione um registro", MsgBoxStyle.Critical)
        Else
            Try
                ' Both parameters come from the combos' current values, normally the pair loaded
                ' from the grid by Consultar.
                ExecutaComando("DELETE FROM PatioBox WHERE CodPatio = @CodPatio AND CodBox = @CodBox",
                               New SqlClient.SqlParameter("@CodPatio", cboPatio.SelectedValue), New SqlClient.SqlParameter("@CodBox", cboBox.SelectedValue))
                Listar()
                Limpar()
            Catch ex As Exception
                Dim obj_Erro = New oUtil
                obj_Erro.GravaErro("Cadastro de Patio x Box - btnExcluir Click", ex.Message, ex.StackTrace)
                MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
            End Try
        End If
    End Sub

    Private Sub btnExibir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExibir.Click
        ' Acts as the cancel action: it only unlocks the combos.
        Limpar()

    End Sub
    Private Sub dtgPesquisa_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtgPesquisa.CellDoubleClick
        Try
            ' RowIndex is -1 when the header is double-clicked, which is ignored; the cell values
            ' are converted to Integer when passed to Consultar.
            If e.RowIndex > -1 Then
                Consultar(dtgPesquisa.Rows(e.RowIndex).Cells("CodPatio").Value, dtgPesquisa.Rows(e.RowIndex).Cells("CodBox").Value)
            End If
        Catch ex As Exception
            Dim obj_Erro = New oUtil
            obj_Erro.GravaErro("Cadastro de Patio x Box - dtgPesquisa DoubleClick", ex.Message, ex.StackTrace)
            MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub
End Class

' Maintains the Patio table through a form: the grid lists every record, a double-click loads one
' into the edit fields, and the buttons insert, update or delete it. lblCodigo holds the code of
' the loaded record and is the form's shared state. A value of 0 there means a new record, and any
' other value means the save updates that code. Load fills the grid first and the status combo
' second. Each save or delete then relists the grid and clears the fields.
Imports Manager.ClassSqlDB.ClassSqlDB

Public Class frmPatio
    Public Sub New()
        ' Esta chamada é exigida pelo Windows Form Designer.
        InitializeComponent()

    End Sub
    ''' <summary>
    ''' Called from Load to set the window title and the label on the main screen.
    ''' </summary>
    Sub CarregaConfigInicial()
        Me.Text = "Cadastro de Patio"
        Inicial.lblTelaAtiva.Text = "Cadastro  de Patio"

    End Sub

    Private Sub btnGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGravar.Click

        ' A blank or whitespace-only name stops the save before any database call and returns
        ' focus to the name box.
        If txtPatio.Text.Trim = "" Then
            If True Then
                MsgBox("Digite o nome do(a) Patio", MsgBoxStyle.Critical)
            Else
                MsgBox("Digite o nome  do Patio", MsgBoxStyle.Critical)
            End If
            txtPatio.Focus()
            Exit Sub
        End If

        Try
            ' Consultar sets lblCodigo and Limpar resets it. If the text is not numeric, CInt
            ' throws, and the Catch below logs and shows the error.
            If CInt(lblCodigo.Text) = 0 Then
                ' SelectedValue is the valor of the chosen combo item, 1 for Ativo or 2 for
                ' Inativo.
                ExecutaComando("INSERT INTO Patio (NomPatio, StaPatio) VALUES (@NomPatio, @StaPatio)",
                               New SqlClient.SqlParameter("@NomPatio", txtPatio.Text.Trim), New SqlClient.SqlParameter("@StaPatio", cboStatus.SelectedValue))
            Else
                ExecutaComando("UPDATE Patio SET NomPatio = @NomPatio, StaPatio = @StaPatio WHERE CodPatio = @CodPatio",
                               New SqlClient.SqlParameter("@NomPatio", txtPatio.Text.Trim), New SqlClient.SqlParameter("@StaPatio", cboStatus.SelectedValue),
                               New SqlClient.SqlParameter("@CodPatio", CInt(lblCodigo.Text)))
            End If
            ' Relisting before clearing shows the new or renamed record, and Limpar then puts
            ' lblCodigo back to 0 so the next save inserts.
            Listar()
            Limpar()
        Catch ex As Exception
            ' The error is logged with a context label, and the entered data stays on the form so
            ' the user can retry.
            Dim oUtil As New oUtil
            oUtil.GravaErro("Cadastro de Patio - btnGravar Click", ex.Message, ex.StackTrace)
            MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub


    '****************************************************
    'metodo para limpar os dados de patio
    '****************************************************
    Private Sub Limpar()
        txtPatio.Text = ""

        ' Index 0 is Ativo because CarregaCombo adds it first.
        cboStatus.SelectedIndex = 0
        txtPatio.Focus()
        ' Assigning 0 to Text stores "0", which btnGravar and btnExcluir read as no record loaded.
        lblCodigo.Text = 0

    End Sub

    '****************************************************
    'cria a coluna para verificar o status
    '****************************************************
    Private Sub CriarColuna()
        Dim column As DataGridViewTextBoxColumn

        ' This column is unbound and has no stored values, and dtgPesquisa_CellFormatting supplies
        ' its text for each row.
        column = New DataGridViewTextBoxColumn()
        column.Name = "Status"
        column.HeaderText = "Status"
        column.Visible = True
        column.Width = 80
        'para exibir as colunas na ordem que queremos
        column.DisplayIndex = 2

        ' DisplayIndex 2 puts the column third in the grid, after Codigo and Descrição, since
        ' StaPatio is hidden.
        dtgPesquisa.Columns.Add(column)

    End Sub

    Private Sub Listar()

        dtgPesquisa.Columns.Clear()      'limpa o grid, para nao duplicar a coluna Status
        dtgPesquisa.DataSource = ConsultaTabela("SELECT CodPatio, NomPatio, StaPatio FROM Patio ORDER BY NomPatio")
        dtgPesquisa.Columns("CodPatio").HeaderText = "Codigo"
        dtgPesquisa.Columns("NomPatio").HeaderText = "Descrição"
        ' StaPatio stays in the grid, hidden, because CellFormatting reads its code to fill the
        ' Status column.
        dtgPesquisa.Columns("StaPatio").Visible = False
        CriarColuna()

    End Sub

    '****************************************************
    'Carregar Combo
    '****************************************************
    Private Sub CarregaCombo()

        Try
            ' Items.Clear throws when a DataSource is already bound, and the empty Catch swallows
            ' that error.
            cboStatus.Items.Clear()

        Catch ex As Exception

        End Try


        Dim ArrayDrop As New ArrayList
        'criando opções do combo
        ArrayDrop.Add(New oDrop.Drop("Ativo", 1))
        ArrayDrop.Add(New oDrop.Drop("Inativo", 2))

        'carregando combo
        cboStatus.DataSource = ArrayDrop
        ' These strings must match property names on oDrop.Drop for the combo to show nome and
        ' return valor.
        cboStatus.DisplayMember = "nome"
        cboStatus.ValueMember = "valor"
        ' resetando o combo
        cboStatus.Refresh()

    End Sub

    ''' <summary>
    ''' If no row matches the code, the fields keep their current values. Otherwise, setting
    ''' lblCodigo makes the next save an update.
    ''' </summary>
    Private Sub Consultar(ByVal Codigo As Integer)
        Dim dt As DataTable = ConsultaTabela("SELECT CodPatio, NomPatio, StaPatio FROM Patio WHERE CodPatio = @CodPatio",
                                             New SqlClient.SqlParameter("@CodPatio", Codigo))
        If dt.Rows.Count > 0 Then
            lblCodigo.Text = dt.Rows(0)("CodPatio").ToString
            txtPatio.Text = dt.Rows(0)("NomPatio").ToString
            ' This selects the combo item whose valor equals the stored status code.
            cboStatus.SelectedValue = CInt(dt.Rows(0)("StaPatio"))
        End If
    End Sub

    '*********************************************
    ' trata a passagem entre os objetos do form
    '*********************************************
    Private Sub frmPatio_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Resets the main screen's label when this form closes, whatever the reason.
        Inicial.lblTelaAtiva.Text = "Tela inicial Sistema"

    End Sub

    '******************************************
    'le os teclas digitadas e determina vários atalhos 
    '******************************************
    Private Sub frmPatio_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                ' Closing here raises FormClosed, which resets the main screen's label.
                Me.Close()
        End Select
    End Sub


    Private Sub frmPatio_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Inicial.lblTelaAtiva.Text = "Cadastro de Patio"
        Try

            CarregaConfigInicial()
            Listar()
            CarregaCombo()

        Catch ex As Exception
            Dim oUtil As New oUtil
            oUtil.GravaErro("Cadastro de Patio - Load", ex.Message, ex.StackTrace)
            MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub

    Private Sub lstDados_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click
        ' A zero code means no record was loaded by double-click. The delete uses lblCodigo
        ' directly and asks for no confirmation.
        If CDbl(lblCodigo.Text) = 0 Then
            MsgBox("Selecione um registro", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Try
            ExecutaComando("DELETE FROM Patio WHERE CodPatio = @CodPatio", New SqlClient.SqlParameter("@CodPatio", CInt(lblCodigo.Text)))
            Listar()
            Limpar()
        Catch ex As Exception
            Dim oUtil As New oUtil
            oUtil.GravaErro("Cadastro de Patio - btnExcluir Click", ex.Message, ex.StackTrace)
            MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub

    Private Sub btnExibir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExibir.Click
        ' Returns the form to new-record mode without touching the database.
        Limpar()

    End Sub

    Private Sub dtgPesquisa_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtgPesquisa.CellDoubleClick
        Try
            ' A RowIndex of -1 is the header row, so double-clicking a header is ignored.
            If e.RowIndex > -1 Then
                ' The cell value is an Object and is converted implicitly to the Integer
                ' parameter.
                Consultar(dtgPesquisa.Rows(e.RowIndex).Cells("CodPatio").Value)
            End If
        Catch ex As Exception
            Dim oUtil As New oUtil
            oUtil.GravaErro("Cadastro de Patio - dtgPesquisa DoubleClick", ex.Message, ex.StackTrace)
            MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub


    Private Sub dtgPesquisa_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dtgPesquisa.CellFormatting
        ' A coluna Status mostra o texto do codigo StaPatio (1 Ativo, 2 Inativo).
        If e.RowIndex > -1 AndAlso dtgPesquisa.Columns(e.ColumnIndex).Name = "Status" Then
            ' For example, a StaPatio of 1 shows Ativo. A value of 2, or any value other than 1,
            ' shows Inativo.
            If dtgPesquisa.Rows(e.RowIndex).Cells("StaPatio").Value.ToString = "1" Then
                e.Value = "Ativo"
            Else
                e.Value = "Inativo"
            End If
        End If

    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        ' Closing here also runs frmPatio_FormClosed.
        Me.Close()
    End Sub
End Class

Public Class frmPatioBox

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

    End Sub

    ''' <summary>
    ''' Only enables the combos and focuses the yard; current selections are kept.
    ''' </summary>
    Private Sub Limpar()
        cboBox.Enabled = True
        cboPatio.Enabled = True
        cboPatio.Focus()
    End Sub

    Private Sub CarregarComboPatio()

    End Sub

    Private Sub CarregarComboBox()

    End Sub

    Private Sub Listar()

    End Sub

    Private Sub Consultar(ByVal CodigoPatio As Integer, ByVal CodigoBox As Integer)

    End Sub

    ''' <summary>
    ''' This runs however the form closes (Esc, Sair or the title bar), so the main caption is
    ''' always restored.
    ''' </summary>
    Private Sub frmPatioBox_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Inicial.lblTelaAtiva.Text = "Tela inicial Sistema"
    End Sub
    Private Sub frmPatioBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' This handler sees Esc even when a child control has focus because KeyPreview is True on
        ' the form.
        Select Case CShort(e.KeyCode)
            Case 27 'ESC
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' The main window caption is set before the Try, so it changes even if loading fails;
    ''' CarregaConfigInicial then replaces it with the form's own title. Load errors are logged and
    ''' shown, and the form stays open.
    ''' </summary>
    Private Sub Teste_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Inicial.lblTelaAtiva.Text = "Cadastro de Patio x Box"
        Try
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
        ' Index 0 counts as no selection, like -1, and the message appears only when neither combo
        ' has a selection.
        If (cboPatio.SelectedIndex <= 0) And (cboBox.SelectedIndex <= 0) Then
            MsgBox("Selecione um registro", MsgBoxStyle.Critical)
        Else

        End If
    End Sub

    Private Sub btnExibir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExibir.Click
        Limpar()

    End Sub
    Private Sub dtgPesquisa_CellContentDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtgPesquisa.CellContentDoubleClick

    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub
End Class

Imports System.Data.SqlClient

''' <summary>
''' Two tabs: the first tests a connection and unlocks the setup steps, the second tests an existing
''' database and unlocks its save button.
''' </summary>
Public Class ConfiguraBD

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub btnTeste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTeste.Click

        ' An empty server list is taken to mean SQL Server is not installed, so this check runs
        ' before the server-name check.
        If cboServidor.Items.Count <= 0 Then
            MsgBox("Voce ainda nao instalou o SQL Server", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If cboServidor.Text = "" Then
            MsgBox("Preencha com o nome do servidor", MsgBoxStyle.Information)
            cboServidor.Focus()
            Exit Sub
        End If

        If txtBD.Text = "" Then
            MsgBox("Preencha com o nome do banco de dados padrao", MsgBoxStyle.Information)
            txtBD.Focus()
            Exit Sub
        End If

        ' The password is not checked, so an empty password is allowed and passed on as is.
        If txtUsuario.Text = "" Then
            MsgBox("Preencha com o nome do usuario do banco", MsgBoxStyle.Information)
            txtUsuario.Focus()
            Exit Sub
        End If

        Dim con As New SqlConnection
        '' verificar os dados para conexao
        Dim sStrTeste As String = ""
        Try
            ' The builder escapes each value, so a semicolon or quote typed in a field cannot add
            ' extra connection keywords. Setting UserID and Password means SQL Server
            ' authentication, not Windows authentication.
            Dim csb As New SqlConnectionStringBuilder()
            csb.InitialCatalog = txtBD.Text
            csb.DataSource = Me.cboServidor.Text
            csb.UserID = txtUsuario.Text
            csb.Password = txtSenha.Text
            sStrTeste = csb.ConnectionString

            con.ConnectionString = sStrTeste
            'Deu certo , Teste conexao
            con.Open()
            ' Open throws on failure, so the setup steps unlock only after a real connection. The
            ' input fields lock so later steps use the values just tested.
            gpSistema.Enabled = True
            gpAtual.Enabled = False
            con.Close()
            MsgBox("Conectado com sucesso, por favor siga os passos abaixo", MsgBoxStyle.Information)
        Catch ex As Exception
            'Deu erro na conexao, verifica usuario, senha
            MsgBox("Dados informados estao incorretos!", MsgBoxStyle.Critical)
            ' Any exception lands here with the same message, and the exception text is not shown.
            gpSistema.Enabled = False
            gpAtual.Enabled = True
            cboServidor.Focus()
        End Try

    End Sub

    Private Sub btnAdicionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCriarBD.Click

    End Sub

    Private Function ExecutaComando(ByVal Comando As String, ByVal BD As String) As Boolean

    End Function

    Private Sub RodarScript()

    End Sub

    ''EXCLUI

    Private Sub btnRemover_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluirBD.Click

        If MsgBox("Deseja realmente executar esta ação?  voce ira excluir seu banco de dados, e está ação nao terá volta", _
                  MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then

            If MsgBox("Se realmente excluir, voce ira perder inclusive sua licença, deseja realmente prosseguir?", _
                      MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then

            End If

        End If

    End Sub

    Private Sub btnSalvarSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvarSair.Click
        txtErro.Text = ""
    End Sub

    Private Sub btnScript_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScript.Click

    End Sub

    Private Sub AddUser()

    End Sub

    Private Sub btnAddUsuarios_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddUsuarios.Click

    End Sub

    Public Shared Sub UpdateAppSettings(ByVal KeyName As String, ByVal KeyValue As String)

    End Sub

    Private Sub ConfiguraBD_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
    End Sub

    ''' <summary>
    ''' Escape reaches the form even when a child control has focus, because KeyPreview is True.
    ''' </summary>
    Private Sub ConfiguraBD_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub

    Private Sub btnSair2_Click(sender As System.Object, e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub btnTestar_Click(sender As System.Object, e As System.EventArgs) Handles btnTestar.Click

        If txtServidor2.Text = "" Then
            MsgBox("Preencha com o nome do servidor", MsgBoxStyle.Information)
            txtServidor2.Focus()
            Exit Sub
        End If

        If txtBD2.Text = "" Then
            MsgBox("Preencha com o nome do banco de dados padrao", MsgBoxStyle.Information)
            txtBD2.Focus()
            Exit Sub
        End If

        If txtUsuario2.Text = "" Then
            MsgBox("Preencha com o nome do usuario do banco", MsgBoxStyle.Information)
            txtUsuario2.Focus()
            Exit Sub
        End If

        Dim con As New SqlConnection
        Dim sStrTeste As String = ""

        Try
            Dim csb As New SqlConnectionStringBuilder()
            csb.InitialCatalog = txtBD2.Text
            csb.DataSource = txtServidor2.Text
            csb.UserID = txtUsuario2.Text
            csb.Password = txtSenha2.Text
            sStrTeste = csb.ConnectionString

            con.ConnectionString = sStrTeste

            con.Open()
            ' Saving unlocks only after Open succeeds, and gpEdit locks so the saved values are
            ' the tested ones.
            btnSalvarSair2.Enabled = True
            gpEdit.Enabled = False

            con.Close()

            MsgBox("Conectado com sucesso, Caso queira apontar esta configuração acima clique no botão abaixo", MsgBoxStyle.Information)

        Catch ex As Exception
            'Deu erro na conexao, verifica usuario, senha

            MsgBox("Dados informados estao incorretos!", MsgBoxStyle.Critical)
            gpSistema.Enabled = False
            gpAtual.Enabled = True
            cboServidor.Focus()
        End Try
    End Sub

    Private Sub btnSalvarSair2_Click(sender As System.Object, e As System.EventArgs) Handles btnSalvarSair2.Click

    End Sub

    Private Sub btnSair2_Click_1(sender As System.Object, e As System.EventArgs) Handles btnSair2.Click
        Me.Close()
    End Sub
End Class

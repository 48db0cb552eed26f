' A setup form that connects to a SQL Server with a SQL login, then either prepares the system
' database step by step or points the program at another database. The first panel tests server,
' default database, user and password; success unlocks the setup steps, each of which opens its
' own connection through ExecutaComando using whatever the fields hold when clicked. The steps are
' create database, run the script, add the administrator, drop and save, and the script and user
' steps need the database to exist first. The second panel tests its own fields and, once
' connected, allows saving them. Saving writes the "StringConexao" appSetting and closes the form,
' and errors are logged through oUtil and shown in txtErro.
Imports System.Data.SqlClient

Public Class ConfiguraBD

    ' Name of the system database that the setup steps create, fill, delete and save.
    Private Const BancoSistema As String = "Manager"

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Checks run in order: empty server list, then empty server, default database and user. The
    ''' first failure shows its message and stops. An empty password is accepted.
    ''' </summary>
    Private Sub btnTeste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTeste.Click

        ' Items is filled only by Load from the saved connection string, so zero items means no
        ' saved Data Source was found.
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

        If txtUsuario.Text = "" Then
            MsgBox("Preencha com o nome do usuario do banco", MsgBoxStyle.Information)
            txtUsuario.Focus()
            Exit Sub
        End If

        Dim con As New SqlConnection
        '' verificar os dados para conexao
        Dim sStrTeste As String = ""
        Try
            ' The builder quotes values holding separators such as ';', so any typed password
            ' still yields one valid connection string.
            Dim csb As New SqlConnectionStringBuilder()
            csb.InitialCatalog = txtBD.Text
            csb.DataSource = Me.cboServidor.Text
            csb.UserID = txtUsuario.Text
            csb.Password = txtSenha.Text
            sStrTeste = csb.ConnectionString

            con.ConnectionString = sStrTeste
            'Deu certo , Teste conexao
            con.Open()
            ' Success enables gpSistema and disables gpAtual, and the catch reverses both, so a
            ' later failed test locks the steps again.
            gpSistema.Enabled = True
            gpAtual.Enabled = False
            con.Close()
            MsgBox("Conectado com sucesso, por favor siga os passos abaixo", MsgBoxStyle.Information)
        Catch ex As Exception
            'Deu erro na conexao, verifica usuario, senha
            MsgBox("Dados informados estao incorretos!", MsgBoxStyle.Critical)
            gpSistema.Enabled = False
            gpAtual.Enabled = True
            cboServidor.Focus()
        End Try

    End Sub

    ''' <summary>
    ''' CREATE DATABASE runs against the default database from txtBD, since the system database may
    ''' not exist yet. Its name comes from the constant, not from user input.
    ''' </summary>
    Private Sub btnCriarBD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCriarBD.Click
        txtErro.Text = ""
        If ExecutaComando("CREATE DATABASE " & BancoSistema, txtBD.Text) Then
            lblStaCriacao.Text = "Banco de dados " & BancoSistema & " criado com sucesso"
        Else
            lblStaCriacao.Text = "Erro ao criar o banco de dados, veja a mensagem"
        End If
    End Sub

    ''' <summary>
    ''' Runs Comando on database BD of the tested server with the tested user and password; an
    ''' error goes into txtErro and the result is False.
    ''' </summary>
    Private Function ExecutaComando(ByVal Comando As String, ByVal BD As String) As Boolean
        ' The Finally closes the connection on both outcomes, including when Open itself failed.
        ' Closing an unopened SqlConnection does nothing.
        Dim con As New SqlConnection
        Try
            Dim csb As New SqlConnectionStringBuilder()
            csb.InitialCatalog = BD
            csb.DataSource = Me.cboServidor.Text
            csb.UserID = txtUsuario.Text
            csb.Password = txtSenha.Text

            con.ConnectionString = csb.ConnectionString
            con.Open()
            Dim cmd As New SqlCommand(Comando, con)
            ' The command runs with SqlCommand's default timeout, so a long batch in the script
            ' can fail with a timeout error here.
            cmd.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            Dim oUtil As New oUtil
            oUtil.GravaErro("Configura BD - ExecutaComando", ex.Message, ex.StackTrace)
            txtErro.Text = ex.Message
            Return False
        Finally
            con.Close()
        End Try
    End Function

    ''' <summary>
    ''' Runs Script\CriaBanco.sql (beside the program) on the system database, one batch per GO
    ''' line, and stops at the first batch that fails.
    ''' </summary>
    Private Sub RodarScript()
        txtErro.Text = ""
        Dim Blocos() As String
        Try
            ' The path is built from BaseDirectory rather than the current directory, so it
            ' resolves however the program was launched.
            Dim Arquivo As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Script", "CriaBanco.sql")
            ' The server rejects GO, so the text is split on lines holding only GO, in any case,
            ' with optional surrounding whitespace. Multiline makes ^ and $ match per line. For
            ' example "CREATE TABLE A(...)\nGO\nCREATE TABLE B(...)" gives two blocks. A line such
            ' as "GO 5" is not a separator and stays in its block.
            Blocos = System.Text.RegularExpressions.Regex.Split(IO.File.ReadAllText(Arquivo), "^\s*GO\s*$", _
                     System.Text.RegularExpressions.RegexOptions.Multiline Or System.Text.RegularExpressions.RegexOptions.IgnoreCase)
        Catch ex As Exception
            Dim oUtil As New oUtil
            oUtil.GravaErro("Configura BD - RodarScript", ex.Message, ex.StackTrace)
            txtErro.Text = ex.Message
            lblStatusScript.Text = "Erro ao executar o script, veja a mensagem"
            Exit Sub
        End Try

        ' Blocks run in file order, each on a new connection to the system database. That database
        ' must already exist, and blocks that ran before a failing one stay applied.
        For Each Bloco As String In Blocos
            ' Whitespace-only pieces, such as the text after a trailing GO, are skipped rather
            ' than sent to the server.
            If Bloco.Trim <> "" Then
                If Not ExecutaComando(Bloco, BancoSistema) Then
                    lblStatusScript.Text = "Erro ao executar o script, veja a mensagem"
                    Exit Sub
                End If
            End If
        Next
        lblStatusScript.Text = "Script executado com sucesso"
    End Sub

    ''EXCLUI

    Private Sub btnExcluirBD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluirBD.Click

        ' Both confirmations must be answered Yes, and a No at either leaves everything untouched.
        If MsgBox("Deseja realmente executar esta ação?  voce ira excluir seu banco de dados, e está ação nao terá volta", _
                  MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then

            If MsgBox("Se realmente excluir, voce ira perder inclusive sua licença, deseja realmente prosseguir?", _
                      MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then

                txtErro.Text = ""
                ' Pooled connections would keep the database in use.
                SqlConnection.ClearAllPools()
                ' The command connects to the default database, because a database cannot be
                ' dropped while the dropping connection is using it.
                If ExecutaComando("DROP DATABASE " & BancoSistema, txtBD.Text) Then
                    lblStaDelBD.Text = "Banco de dados " & BancoSistema & " excluido com sucesso"
                Else
                    lblStaDelBD.Text = "Erro ao excluir o banco de dados, veja a mensagem"
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' The saved string always targets the system database, not txtBD, combined with the current
    ''' server and credentials. The form closes only when the save succeeds.
    ''' </summary>
    Private Sub btnSalvarSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvarSair.Click
        txtErro.Text = ""
        Try
            Dim csb As New SqlConnectionStringBuilder()
            csb.InitialCatalog = BancoSistema
            csb.DataSource = Me.cboServidor.Text
            csb.UserID = txtUsuario.Text
            csb.Password = txtSenha.Text
            UpdateAppSettings("StringConexao", csb.ConnectionString)
        Catch ex As Exception
            Dim oUtil As New oUtil
            oUtil.GravaErro("Configura BD - btnSalvarSair Click", ex.Message, ex.StackTrace)
            txtErro.Text = ex.Message
            MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        End Try
        Me.Close()
    End Sub

    Private Sub btnScript_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScript.Click
        RodarScript()
    End Sub

    ''' <summary>
    ''' Creates the system's user, the manager "Administrador", once; the screens list the users
    ''' as attendants.
    ''' </summary>
    Private Sub AddUser()
        txtErro.Text = ""
        ' The WHERE NOT EXISTS makes the step repeatable. A second click inserts nothing and still
        ' reports success, since ExecuteNonQuery does not fail on zero rows.
        If ExecutaComando("INSERT INTO Usuario (NomUsuario, StaUsuario, TipUsuario) SELECT N'Administrador', 1, 2 " & _
                          "WHERE NOT EXISTS (SELECT 1 FROM Usuario WHERE NomUsuario = N'Administrador')", BancoSistema) Then
            lblStaUser.Text = "Usuarios do sistema criados com sucesso"
        Else
            lblStaUser.Text = "Erro ao criar os usuarios, veja a mensagem"
        End If
    End Sub

    Private Sub btnAddUsuarios_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddUsuarios.Click
        AddUser()
    End Sub

    ''' <summary>
    ''' Writes an appSettings key into the program's .config and refreshes the section, so the
    ''' running program reads the new value at once.
    ''' </summary>
    Public Shared Sub UpdateAppSettings(ByVal KeyName As String, ByVal KeyValue As String)
        Dim Config As System.Configuration.Configuration = _
            System.Configuration.ConfigurationManager.OpenExeConfiguration(System.Configuration.ConfigurationUserLevel.None)
        ' A missing key is added and an existing one is overwritten, so the call works on a fresh
        ' .config too.
        If Config.AppSettings.Settings(KeyName) Is Nothing Then
            Config.AppSettings.Settings.Add(KeyName, KeyValue)
        Else
            Config.AppSettings.Settings(KeyName).Value = KeyValue
        End If
        ' Save can throw, for example when the .config folder is not writable. Both callers catch
        ' this and keep the form open.
        Config.Save(System.Configuration.ConfigurationSaveMode.Modified)
        ' Without the refresh, ConfigurationManager.AppSettings would keep returning the cached
        ' value read at startup.
        System.Configuration.ConfigurationManager.RefreshSection("appSettings")
    End Sub

    Private Sub ConfiguraBD_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' The server list is the server this install points at: the Data Source of the saved
        ' connection string (SqlDataSourceEnumerator does not work under Mono).
        cboServidor.Items.Clear()
        Try
            ' If the saved string cannot be parsed, the error is logged and the combo stays empty,
            ' which makes the test button report that SQL Server is not installed.
            Dim csb As New SqlConnectionStringBuilder(Global.Manager.ClassSqlDB.ClassSqlDB.StringConexao())
            ' An empty Data Source adds nothing, with the same result as an unparsable string.
            If csb.DataSource <> "" Then
                cboServidor.Items.Add(csb.DataSource)
                cboServidor.SelectedIndex = 0
            End If
        Catch ex As Exception
            Dim oUtil As New oUtil
            oUtil.GravaErro("Configura BD - Load", ex.Message, ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Escape closes the form without saving anything.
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

    ''' <summary>
    ''' This applies the same checks as the first test to the second panel's typed fields, without
    ''' the server-list check. Success enables btnSalvarSair2 and disables gpEdit, and failure
    ''' reverses both.
    ''' </summary>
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
            btnSalvarSair2.Enabled = True
            gpEdit.Enabled = False

            con.Close()

            MsgBox("Conectado com sucesso, Caso queira apontar esta configuração acima clique no botão abaixo", MsgBoxStyle.Information)

        Catch ex As Exception
            'Deu erro na conexao, verifica usuario, senha

            MsgBox("Dados informados estao incorretos!", MsgBoxStyle.Critical)
            btnSalvarSair2.Enabled = False
            gpEdit.Enabled = True
            txtServidor2.Focus()
        End Try
    End Sub

    ''' <summary>
    ''' This saves exactly the second panel's fields, including its own database name, unlike
    ''' btnSalvarSair, which forces the system database. It leaves txtErro as it is.
    ''' </summary>
    Private Sub btnSalvarSair2_Click(sender As System.Object, e As System.EventArgs) Handles btnSalvarSair2.Click
        Try
            Dim csb As New SqlConnectionStringBuilder()
            csb.InitialCatalog = txtBD2.Text
            csb.DataSource = txtServidor2.Text
            csb.UserID = txtUsuario2.Text
            csb.Password = txtSenha2.Text
            UpdateAppSettings("StringConexao", csb.ConnectionString)
        Catch ex As Exception
            Dim oUtil As New oUtil
            oUtil.GravaErro("Configura BD - btnSalvarSair2 Click", ex.Message, ex.StackTrace)
            MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        End Try
        Me.Close()
    End Sub

    Private Sub btnSair2_Click_1(sender As System.Object, e As System.EventArgs) Handles btnSair2.Click
        Me.Close()
    End Sub
End Class

Imports System.Data.SqlClient
Imports Manager.Demo

''' <summary>
''' ConfiguraBD against the stand-in: the connection test of each tab and the setup steps of a new
''' install (create, script, users, save, delete).
''' </summary>
Public Class ConfiguraBDTests

    ''' <summary>
    ''' These are the tables the setup script must create. After the script, each must exist and be
    ''' empty.
    ''' </summary>
    Private Shared ReadOnly Tabelas() As String = {"Patio", "Box", "PatioBox", "Item", "HistoricoEstoque", "ItemComposto",
        "TipoPagamento", "Usuario", "UsuarioMenu", "Movimento", "Comanda", "ComandaItem", "Lancamento", "Configuracao"}

    ''' <summary>The tests' connection string (the system database on the test stand-in).</summary>
    Private Shared Function Conexao() As SqlConnectionStringBuilder
        ' The setting is read on every call, so after a save this returns the new catalog.
        Return New SqlConnectionStringBuilder(Global.Manager.ClassSqlDB.ClassSqlDB.StringConexao())
    End Function

    ''' <summary>ConfiguraBD shown, after "Testar Conexão" on master as sa with this password.</summary>
    Private Shared Function Testar(ByVal Senha As String) As ConfiguraBD
        ' A new form is made each time. The caller closes it, or Salvar hides it.
        Dim frm As New ConfiguraBD
        frm.Show()
        frm.txtSenha.Text = Senha
        ' Only the password is set; the other fields keep what the form loaded, and the server
        ' combo is checked against the tests' DataSource.
        frm.btnTeste.PerformClick()
        Return frm
    End Function

    Private Shared Function Existe(ByVal BD As String) As Boolean
        Dim csb = Conexao()
        ' Same server and login, with only the catalog changed.
        csb.InitialCatalog = BD
        ' With pooling off, each check opens its own physical connection.
        csb.Pooling = False
        Try
            Using con As New SqlConnection(csb.ConnectionString)
                con.Open()
            End Using
            Return True
        Catch ex As SqlException
            ' Only a SqlException counts as a missing database. Any other exception propagates.
            Return False
        End Try
    End Function

    Private Shared Sub SemBancoDoSistema()
        Dim csb = Conexao()
        csb.InitialCatalog = "master"
        ' Clearing the pools closes idle connections to Manager, which would otherwise make DROP
        ' DATABASE fail.
        SqlConnection.ClearAllPools()
        Using con As New SqlConnection(csb.ConnectionString)
            con.Open()
            ' Dropping only when present lets this run whether Manager exists or not.
            Call New SqlCommand("IF EXISTS (SELECT name FROM sys.databases WHERE name = 'Manager') DROP DATABASE Manager", con).ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>Runs Passos with the connection setting pointed at master, then puts it back.</summary>
    Private Shared Sub ComConexaoNoMaster(ByVal Passos As Action)
        ' The current setting is saved so the Finally can restore it, even when an assertion
        ' inside Passos fails.
        Dim original = Conexao().ConnectionString
        Dim master = Conexao()
        master.InitialCatalog = "master"
        ' Pointing the setting at master lets the checks inside show that saving switched it to
        ' Manager.
        ConfiguraBD.UpdateAppSettings("StringConexao", master.ConnectionString)
        Try
            Passos()
        Finally
            ConfiguraBD.UpdateAppSettings("StringConexao", original)
        End Try
    End Sub

    <Fact>
    Public Sub TestarConexaoComASenhaDoSaLiberaOsPassos()
        Tela.Executar(Sub()
                          Limpar()
                          ' The password from the tests' own connection string is the right one
                          ' for sa.
                          Dim frm = Testar(Conexao().Password)
                          Assert.Equal(Conexao().DataSource, frm.cboServidor.Text)
                          Assert.StartsWith("Conectado com sucesso", UltimaMensagem())
                          ' A good test enables the setup group.
                          Assert.True(frm.gpSistema.Enabled)
                          frm.Close()
                      End Sub)
    End Sub

    <Fact>
    Public Sub TestarConexaoRecusaSenhaErradaECamposVazios()
        Tela.Executar(Sub()
                          Limpar()
                          Dim frm = Testar("errada")
                          ' A wrong password leaves the setup group disabled.
                          Assert.Equal("Dados informados estao incorretos!", UltimaMensagem())
                          Assert.False(frm.gpSistema.Enabled)
                          frm.txtSenha.Text = Conexao().Password
                          ' Each required field is blanked in turn, checked, then restored, so
                          ' only one field is empty per click.
                          For Each caso In {New Tuple(Of Control, String)(frm.cboServidor, "Preencha com o nome do servidor"),
                                            New Tuple(Of Control, String)(frm.txtBD, "Preencha com o nome do banco de dados padrao"),
                                            New Tuple(Of Control, String)(frm.txtUsuario, "Preencha com o nome do usuario do banco")}
                              Dim texto = caso.Item1.Text
                              caso.Item1.Text = ""
                              frm.btnTeste.PerformClick()
                              Assert.Equal(caso.Item2, UltimaMensagem())
                              Assert.False(frm.gpSistema.Enabled)
                              caso.Item1.Text = texto
                          Next
                          frm.Close()
                      End Sub)
    End Sub

    <Fact>
    Public Sub NovaInstalacaoCriaBancoRodaScriptCriaUsuariosESalva()
        Tela.Executar(Sub()
                          Limpar()
                          ' Manager is dropped so that creating it can succeed.
                          SemBancoDoSistema()
                          Dim frm = Testar(Conexao().Password)

                          frm.btnCriarBD.PerformClick()
                          Assert.Equal("Banco de dados Manager criado com sucesso", frm.lblStaCriacao.Text)
                          Assert.True(Existe("Manager"))

                          frm.btnScript.PerformClick()
                          Assert.Equal("Script executado com sucesso", frm.lblStatusScript.Text)
                          For Each tabela In Tabelas
                              ' Each table exists after the script and has no rows.
                              Assert.Equal(0, CInt(Banco.Valor("SELECT COUNT(*) FROM " & tabela)))
                          Next

                          ' Pressed twice, the users are still created once.
                          frm.btnAddUsuarios.PerformClick()
                          frm.btnAddUsuarios.PerformClick()
                          Assert.Equal("Usuarios do sistema criados com sucesso", frm.lblStaUser.Text)

                          ComConexaoNoMaster(Sub()
                                                 ' Salvar e Sair hides the form and points the
                                                 ' setting at Manager.
                                                 frm.btnSalvarSair.PerformClick()
                                                 Assert.False(frm.Visible)
                                                 Assert.Equal("Manager", Conexao().InitialCatalog)
                                                 Dim usuarios = Global.Manager.ClassManagerDAO.ClassManagerDAO.Usuarios()
                                                 ' Only Administrador exists, and only once, though
                                                 ' users were added twice.
                                                 Assert.Equal({"Administrador"}, usuarios.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("NomUsuario"))).ToArray())
                                             End Sub)
                      End Sub)
    End Sub

    <Fact>
    Public Sub CriarBancoQueJaExisteMostraOErro()
        Tela.Executar(Sub()
                          Limpar()
                          Banco.Novo()
                          Dim frm = Testar(Conexao().Password)
                          ' Manager already exists here, so creation fails and SQL Server's
                          ' "already exists" text is shown in txtErro.
                          frm.btnCriarBD.PerformClick()
                          Assert.Equal("Erro ao criar o banco de dados, veja a mensagem", frm.lblStaCriacao.Text)
                          Assert.Contains("already exists", frm.txtErro.Text)
                          frm.Close()
                      End Sub)
    End Sub

    <Fact>
    Public Sub ExcluirBancoSoAposAsDuasConfirmacoes()
        Tela.Executar(Sub()
                          Limpar()
                          Banco.Novo()
                          Dim frm = Testar(Conexao().Password)
                          ' Two answers are queued for the two confirmations: Yes then No keeps
                          ' the database.
                          Responder(MsgBoxResult.Yes, MsgBoxResult.No)
                          frm.btnExcluirBD.PerformClick()
                          Assert.True(Existe("Manager"))
                          ' Yes to both deletes it.
                          Responder(MsgBoxResult.Yes, MsgBoxResult.Yes)
                          frm.btnExcluirBD.PerformClick()
                          Assert.Equal("Banco de dados Manager excluido com sucesso", frm.lblStaDelBD.Text)
                          Assert.False(Existe("Manager"))
                          frm.Close()
                      End Sub)
    End Sub

    <Fact>
    Public Sub SegundaAbaTestaUmBancoExistenteESalva()
        Tela.Executar(Sub()
                          Limpar()
                          Banco.Novo()
                          ' A failed test on this tab leaves the first tab's earlier successful test as it was.
                          Dim frm = Testar(Conexao().Password)
                          ' The second tab tests an existing database named in its own fields.
                          frm.TabControl1.SelectedIndex = 1
                          frm.txtServidor2.Text = Conexao().DataSource
                          frm.txtUsuario2.Text = "sa"
                          frm.txtSenha2.Text = Conexao().Password
                          frm.txtBD2.Text = "NaoExiste"
                          frm.btnTestar.PerformClick()
                          Assert.Equal("Dados informados estao incorretos!", UltimaMensagem())
                          Assert.False(frm.btnSalvarSair2.Enabled)
                          Assert.True(frm.gpSistema.Enabled)

                          frm.txtBD2.Text = "Manager"
                          frm.btnTestar.PerformClick()
                          Assert.StartsWith("Conectado com sucesso", UltimaMensagem())
                          ' Only a successful test on this tab enables its save button.
                          Assert.True(frm.btnSalvarSair2.Enabled)
                          ComConexaoNoMaster(Sub()
                                                 frm.btnSalvarSair2.PerformClick()
                                                 Assert.False(frm.Visible)
                                                 Assert.Equal("Manager", Conexao().InitialCatalog)
                                                 ' The Manager database that Banco.Novo prepared has
                                                 ' no users, so no rows come back.
                                                 Assert.Equal(0, Global.Manager.ClassManagerDAO.ClassManagerDAO.Usuarios().Rows.Count)
                                             End Sub)
                      End Sub)
    End Sub
End Class

Imports System.IO
Imports Manager.Demo

''' <summary>Settings (frmConfiguracao) and the menus allowed per user (AssociacaoMenu).</summary>
Public Class ConfiguracaoTests

    Private Shared Function NovoUsuario(ByVal Nome As String) As Integer
        Return CInt(Banco.Valor("INSERT INTO Usuario (NomUsuario, SenUsuario, StaUsuario, TipUsuario) VALUES (@Nome, '1', 1, 1); SELECT SCOPE_IDENTITY()",
                                New SqlClient.SqlParameter("@Nome", Nome)))
    End Function

    <Fact>
    Public Sub ConfiguracaoSalvaVoltaAoReabrir()
        ' The later lookups, and the empty-table check in the next test, rely on the database
        ' starting without rows from earlier tests.
        Banco.Novo()
        ' Ana's key is kept so the user combo can be set and checked by value, and so the saved
        ' row can be compared with it as text.
        Dim Ana = NovoUsuario("Ana")
        ' Shown directly: Load pumps events (DoEvents) before it ends, so a dialog hook would run mid-Load.
        Tela.Executar(Sub()
                          ' Limpar runs before the form is shown, so Mensagens, which is compared
                          ' whole after the save, holds only what this save produces.
                          Limpar()
                          Dim f = Telas.frmConfiguracao
                          f.Show()
                          ' Load must fill the application code even on an empty database; the
                          ' test checks only that it is not blank.
                          Assert.NotEqual("", f.txtCodigoAplicacao.Text)
                          f.optPessoas.Checked = True
                          f.chkPlaca.Checked = True
                          f.rdbPlacaFechar.Checked = True
                          f.chkReload.Checked = False
                          f.chkLoginDefault.Checked = True
                          ' The user is chosen by SelectedValue (the user key), so the saved
                          ' cboUsuario row holds that key as text rather than the name.
                          f.cboUsuario.SelectedValue = Ana
                          f.cboRecepcao.Text = "Lava-jato"
                          f.txtBox.Value = 6
                          f.cboPortaComunicacao.SelectedItem = "COM3"
                          f.cboImpressora.SelectedIndex = 2
                          f.txtLinhaCabecalho1.Text = "Lava Rapido"
                          f.optLivre3.Checked = True
                          f.optOcupado7.Checked = True
                          ' Gravar stores values in Configuracao keyed by control name, as the
                          ' queries after this block show by reading Chave = 'cboPortaComunicacao'
                          ' and 'cboUsuario'.
                          f.btnGravar.PerformClick()
                          Assert.Equal({"Configuração salva com sucesso"}, Mensagens)
                          ' The second block gets the form again through Telas after this Close,
                          ' so its checks cover what comes back from the saved rows.
                          f.Close()
                      End Sub)
        Assert.Equal("COM3", Banco.Valor("SELECT Valor FROM Configuracao WHERE Chave = 'cboPortaComunicacao'"))
        Assert.Equal(Ana.ToString, Banco.Valor("SELECT Valor FROM Configuracao WHERE Chave = 'cboUsuario'"))
        Tela.Executar(Sub()
                          Dim f = Telas.frmConfiguracao
                          f.Show()
                          Assert.True(f.optPessoas.Checked AndAlso f.chkPlaca.Checked AndAlso f.rdbPlacaFechar.Checked)
                          ' The two placa radio buttons are a pair, so saving Fechar must bring
                          ' Abrir back unchecked; chkReload was saved False and must stay False.
                          Assert.False(f.rdbPlacaAbrir.Checked OrElse f.chkReload.Checked)
                          ' txtMinuto was never set in the first block, so with reload off it
                          ' comes back as 0.
                          Assert.Equal(0D, f.txtMinuto.Value)
                          Assert.True(f.chkLoginDefault.Checked)
                          Assert.Equal(Ana, CInt(f.cboUsuario.SelectedValue))
                          Assert.Equal("Lava-jato", f.cboRecepcao.Text)
                          Assert.Equal(6D, f.txtBox.Value)
                          Assert.Equal("COM3", f.cboPortaComunicacao.Text)
                          Assert.Equal(2, f.cboImpressora.SelectedIndex)
                          Assert.Equal("Lava Rapido", f.txtLinhaCabecalho1.Text)
                          ' optLivre3 and optOcupado7 are restored together, and restoring
                          ' optLivre3 must also clear the optLivre1 option.
                          Assert.True(f.optLivre3.Checked AndAlso f.optOcupado7.Checked AndAlso Not f.optLivre1.Checked)
                          f.Close()
                      End Sub)
    End Sub

    <Fact>
    Public Sub GravarRecusaCadaCampoQueFalta()
        Banco.Novo()
        Tela.Executar(Sub()
                          Limpar()
                          Dim f = Telas.frmConfiguracao
                          f.Show()
                          ' Each step leaves one field missing; the previous ones were mended.
                          Dim Passos As New List(Of KeyValuePair(Of Action, String)) From {
                              New KeyValuePair(Of Action, String)(Sub() f.txtMinuto.Value = 0, "Selecione o tempo do refresh automatico"),
                              New KeyValuePair(Of Action, String)(Sub()
                                                                       ' Setting the minute to 5 satisfies the first check;
                                                                       ' checking the default login with no user chosen
                                                                       ' makes the login check fail next.
                                                                       f.txtMinuto.Value = 5
                                                                       f.chkLoginDefault.Checked = True
                                                                   End Sub, "Selecione um login"),
                              New KeyValuePair(Of Action, String)(Sub() f.chkLoginDefault.Checked = False, "Selecione a porta da impressora!"),
                              New KeyValuePair(Of Action, String)(Sub() f.cboPortaComunicacao.SelectedIndex = 0, "Selecione o nome da impressora!"),
                              New KeyValuePair(Of Action, String)(Sub()
                                                                       ' Index 0 supplies a printer name; unchecking both
                                                                       ' alert types leaves the alert-type check as the
                                                                       ' next failure.
                                                                       f.cboImpressora.SelectedIndex = 0
                                                                       f.chkAvisoListagem.Checked = False
                                                                       f.chkAvisoMensagem.Checked = False
                                                                   End Sub, "Escolha pelo menos 1 tipo da mensagem de alerta!"),
                              New KeyValuePair(Of Action, String)(Sub()
                                                                       f.chkAvisoMensagem.Checked = True
                                                                       ' The pending-items minute reuses the first step's
                                                                       ' message text, so only the step order tells the two
                                                                       ' refresh checks apart.
                                                                       f.txtMinutoItensPendentes.Value = 0
                                                                   End Sub, "Selecione o tempo do refresh automatico")}
                          ' Each key is run and then a save is attempted; the order matters
                          ' because each step mends the field the previous step reported. For
                          ' example, step three unchecks the default login, so the next missing
                          ' field, the printer port, is reported.
                          For Each Passo In Passos
                              Passo.Key.Invoke()
                              f.btnGravar.PerformClick()
                              ' Only the latest message is compared, so earlier refusals left in
                              ' the list do not affect later steps.
                              Assert.Equal(Passo.Value, UltimaMensagem())
                          Next
                          ' After the last refusal the TabControl has moved to index 3, the tab
                          ' holding the pending-items setting that was refused.
                          Assert.Equal(3, f.TabControl1.SelectedIndex)
                          f.Close()
                      End Sub)
        ' Every save in the loop was refused, so Configuracao must still have no rows.
        Assert.Equal(0, CInt(Banco.Valor("SELECT COUNT(*) FROM Configuracao")))
    End Sub

    <Fact>
    Public Sub TesteDaImpressoraImprimeNoArquivoDaPorta()
        Banco.Novo()
        ' The printer test writes to a file named after the port, in an Impressora folder beside
        ' the test binaries. It is deleted first so a file left by an earlier run cannot satisfy
        ' the reads below.
        Dim Arquivo = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Impressora", "COM4.txt")
        File.Delete(Arquivo)
        Tela.Executar(Sub()
                          Limpar()
                          Dim f = Telas.frmConfiguracao
                          f.Show()
                          f.TabControl1.SelectedIndex = 2
                          f.btnTesteImpressora.PerformClick()
                          ' Tab 2 is selected and the test button is pressed with no port chosen,
                          ' so the port check refuses before anything is printed.
                          Assert.Equal("Selecione a porta da impressora!", UltimaMensagem())
                          f.cboPortaComunicacao.SelectedItem = "COM4"
                          f.cboImpressora.SelectedIndex = 0
                          ' With port COM4 and printer index 0, the test print goes to COM4.txt.
                          f.btnTesteImpressora.PerformClick()
                          f.Close()
                      End Sub)
        Dim Impresso = File.ReadAllText(Arquivo)
        Assert.Contains("Impressora configurada com sucesso!", Impresso)
        ' The print must finish with the cut marker and a newline, so nothing is written after the
        ' cut.
        Assert.EndsWith("----- CORTE -----" & Environment.NewLine, Impresso)
    End Sub

    <Fact>
    Public Sub MenusSalvosVoltamSoParaSeuUsuario()
        Banco.Novo()
        Dim Ana = NovoUsuario("Ana")
        Dim Beto = NovoUsuario("Beto")
        ' Joins the names of the checked menu items in list order, giving for example
        ' "mnuPatio,mnuFecharCaixa"; with nothing checked it gives "".
        Dim Marcados = Function(f As AssociacaoMenu) String.Join(",", f.chkMenu.CheckedItems.Cast(Of MenuItem).Select(Function(m) m.Name))
        Tela.Executar(Sub()
                          Limpar()
                          Dim f = Telas.AssociacaoMenu
                          f.Show()
                          ' The check list holds the main form's own MenuItem objects. Item 0's
                          ' text therefore matches mnuPatio, and IndexOf can find mnuFecharCaixa
                          ' by reference.
                          Assert.Equal(Telas.Inicial.mnuPatio.Text, f.chkMenu.GetItemText(f.chkMenu.Items(0)))
                          f.cboAtendente.SelectedValue = Ana
                          f.chkMenu.SetItemChecked(0, True)
                          f.chkMenu.SetItemChecked(f.chkMenu.Items.IndexOf(Telas.Inicial.mnuFecharCaixa), True)
                          f.btnGravar.PerformClick()
                          Assert.Equal("Usuario atualizado com sucesso!", UltimaMensagem())
                          f.cboAtendente.SelectedValue = Beto
                          ' Switching to Beto reloads the checks from Beto's saved menus, and he
                          ' has none, so none of Ana's checks may remain.
                          Assert.Equal("", Marcados(f))
                          f.Close()
                          f = Telas.AssociacaoMenu
                          f.Show()
                          f.cboAtendente.SelectedValue = Ana
                          ' Ana's two menus come back after reopening, in the list's order.
                          Assert.Equal("mnuPatio,mnuFecharCaixa", Marcados(f))
                          ' Saving again replaces the user's menus.
                          f.chkMenu.SetItemChecked(0, False)
                          f.btnGravar.PerformClick()
                          f.Close()
                      End Sub)
        ' Ana has one row left and the whole table has one row, so saving replaces the user's old
        ' rows rather than adding to them.
        Assert.Equal("mnuFecharCaixa", Banco.Valor("SELECT NomMenu FROM UsuarioMenu WHERE CodUsuario = @Cod", New SqlClient.SqlParameter("@Cod", Ana)))
        Assert.Equal(1, CInt(Banco.Valor("SELECT COUNT(*) FROM UsuarioMenu")))
    End Sub
End Class

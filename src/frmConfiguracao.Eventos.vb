' Loads and saves this machine's system settings. On load it reads the motherboard serial through
' WMI as the application code, binds the attendant list and restores each control from the
' Configuracao table, where every row pairs a control name with a value. Saving walks TabControl1
' recursively and rewrites one row per value-bearing control. Check-box handlers enable or clear
' the controls that depend on them. The printer tab sets up a Bematech non-fiscal printer, checks
' its status and prints a test slip.
Imports System.Management
Imports Bematech
Imports Bematech.MiniImpressoras
Imports Bematech.Texto
Imports Bematech.Texto.TextoFormatado
Imports Manager.ClassSqlDB.ClassSqlDB
Imports Manager.ClassManagerDAO.ClassManagerDAO

Partial Public Class frmConfiguracao
    Inherits System.Windows.Forms.Form

#Region "Impressão"
#End Region

    ''' <summary>
    ''' Runs however the form closes (Escape, the window button or code), so the main screen's
    ''' status label is always reset.
    ''' </summary>
    Private Sub frmConfiguracao_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Inicial.lblTelaAtiva.Text = "Tela inicial Sistema"
    End Sub

    ''' <summary>
    ''' Escape closes the form, which also triggers the FormClosed handler above.
    ''' </summary>
    Private Sub frmConfiguracao_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub

#Region "Configurações iniciais do sistema"
    Private Sub frmConfiguracao_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Order matters here. Atendentes must bind cboUsuario before CarregaConfigSalva matches a
        ' stored user code against SelectedValue. InicializaProcessador must fill Processor before
        ' it is copied into txtCodigoAplicacao. The index-0 defaults are set first so any stored
        ' value can override them.
        Try
            cboRecepcao.SelectedIndex = 0
            cboLocal.SelectedIndex = 0
            cboBox.SelectedIndex = 0

            InicializaProcessador()
            Atendentes()
            CarregaConfigSalva()

        Catch ex As Exception
            Dim metodos As New oUtil
            Call metodos.GravaErro("Configuração - Load", ex.Message, ex.StackTrace)
            MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        End Try
        ' Reached only when every load step succeeded. After a logged error the status label keeps
        ' its previous text.
        Inicial.lblTelaAtiva.Text = "Configuração inicial do sitema"

    End Sub
#End Region

#Region "Processador"
    ''' <summary>
    ''' Queries WMI for Win32_baseboard and leaves the serial in Processor for CarregaConfigSalva.
    ''' DoEvents between the steps lets the form keep painting while the query runs.
    ''' </summary>
    Private Sub InicializaProcessador()
        Application.DoEvents()
        Dim processador As String = String.Empty
        Dim searcher As ManagementObjectSearcher
        Dim mo As ManagementObject
        Dim query As SelectQuery
        query = New SelectQuery("Win32_baseboard")
        searcher = New ManagementObjectSearcher(query)
        Application.DoEvents()
        ' When the query returns several boards, the last serial read wins. When it returns none,
        ' or a board without a serial, Processor stays an empty string.
        For Each mo In searcher.Get
            processador = Convert.ToString(mo("SerialNumber"))
        Next
        Application.DoEvents()
        Processor = processador
        Application.DoEvents()
    End Sub

#End Region

    Private Sub CarregaConfigSalva()
        ' The application code is the board serial that InicializaProcessador read.
        txtCodigoAplicacao.Text = Processor
        ' Each row is visited once per pass, six passes in all. Controls.Find with True searches
        ' nested containers, so a key matches a control at any depth by its Name. A key that
        ' matches no control is ignored.
        Dim Config As DataTable = ConsultaTabela("SELECT Chave, Valor FROM Configuracao")
        ' Radio buttons first (optPessoas/optPlaca clear chkPlaca), then the check boxes, the radio
        ' buttons again (chkPlaca resets rdbPlaca*), and the values last (chkReload clears txtMinuto).
        For Each Tipo As Type In New Type() {GetType(RadioButton), GetType(CheckBox), GetType(RadioButton), GetType(NumericUpDown), GetType(ComboBox), GetType(TextBox)}
            For Each Linha As DataRow In Config.Rows
                ' A NULL value becomes an empty string. A check box, radio button or numeric box
                ' cannot convert that string, so CBool or CDec throws and the exception ends the
                ' whole restore inside Load's catch.
                Dim Valor As String = If(IsDBNull(Linha("Valor")), "", CStr(Linha("Valor")))
                For Each Controle As Control In Me.Controls.Find(CStr(Linha("Chave")), True)
                    If Not Tipo.IsInstanceOfType(Controle) Then Continue For
                    If TypeOf Controle Is CheckBox Then
                        ' Accepts the "True"/"False" text that SalvarControles writes. Setting
                        ' Checked raises the CheckedChanged handlers, which is why the passes run
                        ' in the order given above.
                        DirectCast(Controle, CheckBox).Checked = CBool(Valor)
                    ElseIf TypeOf Controle Is RadioButton Then
                        DirectCast(Controle, RadioButton).Checked = CBool(Valor)
                    ElseIf TypeOf Controle Is NumericUpDown Then
                        ' CDec and the Decimal.ToString used when saving both follow the current
                        ' culture. A stored number outside the box's Minimum..Maximum range throws
                        ' instead of being clamped.
                        DirectCast(Controle, NumericUpDown).Value = CDec(Valor)
                    ElseIf Controle Is cboUsuario Then
                        ' cboUsuario stores the user code from its ValueMember, not the displayed
                        ' name. An empty value clears the selection.
                        If Valor = "" Then cboUsuario.SelectedIndex = -1 Else cboUsuario.SelectedValue = CInt(Valor)
                    ElseIf TypeOf Controle Is ComboBox Then
                        Dim Combo As ComboBox = DirectCast(Controle, ComboBox)
                        ' FindStringExact gives -1 when no item matches, which clears the
                        ' selection. Editable combos then take the text directly, so a stored
                        ' "COM9" missing from the list still shows.
                        Combo.SelectedIndex = Combo.FindStringExact(Valor)
                        If Combo.DropDownStyle <> ComboBoxStyle.DropDownList Then Combo.Text = Valor
                    Else
                        ' Only the TextBox pass reaches this branch.
                        Controle.Text = Valor
                    End If
                Next
            Next
        Next
        ' The alert boxes answer Click only: their group follows them here.
        chkAlertaAVencer_CheckedChanged(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' DisplayMember and ValueMember are set before DataSource so the binding uses them at once.
    ''' Resetting to -1 undoes the automatic selection of the first user.
    ''' </summary>
    Private Sub Atendentes()
        cboUsuario.DisplayMember = "NomUsuario"
        cboUsuario.ValueMember = "CodUsuario"
        cboUsuario.DataSource = Usuarios()
        cboUsuario.SelectedIndex = -1
    End Sub

#Region "Geral"
    ''' <summary>
    ''' Unchecking zeroes txtMinuto, so a disabled reload is saved as 0. btnGravar refuses a checked
    ''' reload with 0.
    ''' </summary>
    Private Sub chkReload_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkReload.CheckedChanged
        If chkReload.Checked = True Then
            txtMinuto.Enabled = True
            txtMinuto.Focus()
        Else
            txtMinuto.Value = 0
            txtMinuto.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Turning the default login off also clears and disables chkSenha and empties cboUsuario, so a
    ''' user or password flag is never left set without a default login.
    ''' </summary>
    Private Sub chkLoginDefault_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLoginDefault.CheckedChanged
        If chkLoginDefault.Checked = True Then
            cboUsuario.Enabled = True
            chkSenha.Enabled = True
            lblRotuloUsuario.Enabled = True
            cboUsuario.Focus()
        Else
            cboUsuario.Enabled = False
            chkSenha.Checked = False
            chkSenha.Enabled = False
            lblRotuloUsuario.Enabled = False
            cboUsuario.SelectedIndex = -1
        End If
    End Sub

#End Region

#Region "btnGravar"
    Private Sub btnGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGravar.Click
        ' The rules are tried in order. The first failing one shows its message, switches to its
        ' tab (0 general, 2 printer, 3 alerts) and focuses the control. Nothing is saved in that
        ' case.
        If chkReload.Checked = True And (txtMinuto.Value <= 0) Then
            MsgBox("Selecione o tempo do refresh automatico", MsgBoxStyle.Critical)
            TabControl1.SelectedIndex = 0
            txtMinuto.Focus()
        ElseIf chkLoginDefault.Checked = True And cboUsuario.SelectedIndex = -1 Then
            MsgBox("Selecione um login", MsgBoxStyle.Critical)
            TabControl1.SelectedIndex = 0
            cboUsuario.Focus()
        Else
            If chkImpressao.Checked = True Then
                If cboPortaComunicacao.SelectedIndex < 0 Then
                    MsgBox("Selecione a porta da impressora!", MsgBoxStyle.Critical)
                    TabControl1.SelectedIndex = 2
                    cboPortaComunicacao.Focus()
                    Exit Sub
                ElseIf cboImpressora.SelectedIndex < 0 Then
                    MsgBox("Selecione o nome da impressora!", MsgBoxStyle.Critical)
                    TabControl1.SelectedIndex = 2
                    cboImpressora.Focus()
                    Exit Sub
                End If
            End If

            ' With either alert enabled, at least one delivery type (listing or message) must be
            ' chosen.
            If (chkAlertaAVencer.Checked = True Or chkAlertaVencido.Checked = True) And chkAvisoListagem.Checked = False And chkAvisoMensagem.Checked = False Then
                MsgBox("Escolha pelo menos 1 tipo da mensagem de alerta!", MsgBoxStyle.Critical)
                TabControl1.SelectedIndex = 3
                chkAvisoMensagem.Focus()
            ElseIf chkItensPendentes.Checked = True And (txtMinutoItensPendentes.Value <= 0) Then
                MsgBox("Selecione o tempo do refresh automatico", MsgBoxStyle.Critical)
                TabControl1.SelectedIndex = 3
                txtMinutoItensPendentes.Focus()
            Else
                Try
                    ' Each control is written by its own command. A failure part-way leaves the
                    ' rows already written in place, and the error is logged and shown.
                    Salvar()
                Catch ex As Exception
                    Dim metodos As New oUtil
                    Call metodos.GravaErro("Configuração - btnGravar Click", ex.Message, ex.StackTrace)
                    MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
                    Exit Sub
                End Try

                MsgBox("Configuração salva com sucesso", MsgBoxStyle.Information)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Only controls inside TabControl1 are stored. Anything placed outside it is neither saved
    ''' here nor expected on load.
    ''' </summary>
    Private Sub Salvar()
        SalvarControles(TabControl1)
    End Sub

    ''' <summary>Stores each setting of Pai and of the containers inside it, one row per control name.</summary>
    Private Sub SalvarControles(ByVal Pai As Control)
        ' A control that is not a value type, such as a tab page, group box, label or button, is
        ' descended into. Controls without children add nothing. NumericUpDown and ComboBox are
        ' tested before TextBox, so their inner parts are never visited.
        For Each Controle As Control In Pai.Controls
            Dim Valor As Object
            If TypeOf Controle Is CheckBox Then
                Valor = DirectCast(Controle, CheckBox).Checked.ToString
            ElseIf TypeOf Controle Is RadioButton Then
                Valor = DirectCast(Controle, RadioButton).Checked.ToString
            ElseIf TypeOf Controle Is NumericUpDown Then
                Valor = DirectCast(Controle, NumericUpDown).Value.ToString
            ElseIf Controle Is cboUsuario Then
                ' Holds the selected user code, or Nothing when no user is selected.
                Valor = cboUsuario.SelectedValue
            ElseIf TypeOf Controle Is ComboBox OrElse (TypeOf Controle Is TextBox AndAlso Controle IsNot txtCodigoAplicacao) Then
                Valor = Controle.Text
            Else
                SalvarControles(Controle)
                Continue For
            End If
            ' Delete-then-insert keeps exactly one row per key. Control names must therefore be
            ' unique across the tabs, or the later control overwrites the earlier one. For
            ' example, a checked chkReload stores ("chkReload", "True").
            ExecutaComando("DELETE FROM Configuracao WHERE Chave = @Chave; INSERT INTO Configuracao (Chave, Valor) VALUES (@Chave, @Valor)",
                           New SqlClient.SqlParameter("@Chave", Controle.Name), New SqlClient.SqlParameter("@Valor", Valor))
        Next
    End Sub

#End Region

#Region "Geral - Fechamento de Contas"
    ''' <summary>
    ''' Checking always selects rdbPlacaAbrir, and unchecking clears both options. That is why load
    ''' restores the radio buttons again after the check boxes.
    ''' </summary>
    Private Sub chkPlaca_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPlaca.CheckedChanged
        If chkPlaca.Checked = True Then
            gbPlaca.Enabled = True
            rdbPlacaAbrir.Checked = True
            rdbPlacaFechar.Checked = False
        Else
            gbPlaca.Enabled = False
            rdbPlacaAbrir.Checked = False
            rdbPlacaFechar.Checked = False
        End If
    End Sub

    Private Sub chkFechamento_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If chkFechamento.Checked = True Then
            lblRotFechamento.Enabled = False
        Else
            lblRotFechamento.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The direct call updates gbPlaca even when chkPlaca was already unchecked, since no change
    ''' event fires in that case. Switching options raises both handlers, so the reset runs twice.
    ''' </summary>
    Private Sub optPessoas_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optPessoas.CheckedChanged
        If optPlaca.Checked = True Then
            chkPlaca.Text = "Obrigar a digitação da placa?"
        Else
            chkPlaca.Text = "Obrigar a digitação do nome da pessoa?"
        End If
        chkPlaca.Checked = False
        chkPlaca_CheckedChanged(Nothing, Nothing)
    End Sub
    Private Sub optPlaca_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optPlaca.CheckedChanged
        If optPlaca.Checked = True Then
            chkPlaca.Text = "Obrigar a digitação da placa?"
        Else
            chkPlaca.Text = "Obrigar a digitação do nome da pessoa?"
        End If
        chkPlaca.Checked = False
        chkPlaca_CheckedChanged(Nothing, Nothing)
    End Sub
#End Region

#Region "Geral - Impressoras"
    Private Sub chkImpressao_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkImpressao.CheckedChanged
        If chkImpressao.Checked = False Then
            gbImpressao.Enabled = False
        Else
            gbImpressao.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Copies the application code, which is the board serial, so the user can paste it elsewhere.
    ''' </summary>
    Private Sub btnCopiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopiar.Click
        Clipboard.SetDataObject(txtCodigoAplicacao.Text)
        MsgBox("Chave Copiada para area de transferencia, para utilizar de o comando CTRL + V ", MsgBoxStyle.Information)
    End Sub


    Private Sub btnTesteImpressora_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTesteImpressora.Click


        ' Repeats btnGravar's printer checks against the values on screen, without switching tabs
        ' and without requiring a save first.
        If chkImpressao.Checked = True Then
            'somente teste bematech
            If cboPortaComunicacao.SelectedIndex < 0 Then
                MsgBox("Selecione a porta da impressora!", MsgBoxStyle.Critical)
                cboPortaComunicacao.Focus()
                Exit Sub
            ElseIf cboImpressora.SelectedIndex < 0 Then
                MsgBox("Selecione o nome da impressora!", MsgBoxStyle.Critical)
                cboImpressora.Focus()
                Exit Sub
            End If

        Else
            MsgBox("Habilite a impressão de Cupons na comanda!", MsgBoxStyle.Critical)
            chkImpressao.Focus()
            Exit Sub
        End If


        'bse teste bematech
        ConfiguraImpressora()
        ' An error in ConfiguraImpressora is only shown. The status check still runs and stops the
        ' test if the printer is not ready.
        If Not ChecaImpressora() Then
            Exit Sub
        End If

        'Teste bematech
        Imprimir("----------------------------------------", TamanhoCaracter.Normal, FormatoCaracter.Normal, TipoAlinhamento.Centro)
        Imprimir("Impressora configurada com sucesso!", TamanhoCaracter.Normal, FormatoCaracter.Normal, TipoAlinhamento.Centro)
        Imprimir("Data: " & DateTime.Now, TamanhoCaracter.Normal, FormatoCaracter.Normal, TipoAlinhamento.Centro)
        Imprimir("----------------------------------------", TamanhoCaracter.Normal, FormatoCaracter.Normal, TipoAlinhamento.Centro)
        ' Eight line breaks here plus the one Imprimir appends advance the paper before the cut.
        Imprimir("" & vbNewLine & "" & vbNewLine & "" & vbNewLine & "" & vbNewLine & "" & vbNewLine & "" & vbNewLine & "" & vbNewLine & "" & vbNewLine & "", TamanhoCaracter.Normal, FormatoCaracter.Normal, TipoAlinhamento.Centro)

        Try
            ' Any failure to cut is ignored, so the test still counts as done.
            miniPrinter.CortarPapel(False)
        Catch ex As Exception
            'Apenas teste 
        End Try

    End Sub
#End Region

#Region "Funções bematech"

    Private Sub ConfiguraImpressora()
        Try
            ' The port name is the text of the selected item.
            miniPrinter.NomePorta = CStr(cboPortaComunicacao.SelectedItem)

            ' The model follows the item's position in cboImpressora, so reordering that list
            ' changes which model each entry selects.
            DefineModelo(miniPrinter, cboImpressora.SelectedIndex)
        Catch ex As Exception
            Dim metodos As New oUtil
            Call metodos.GravaErro("Tela Inicial - ConfiguraImpressora() ", ex.Message, ex.StackTrace)
            MessageBox.Show(ex.Message, "Impressão", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>Sets the printer's model from the index of its item in cboImpressora (frmComandaItem's receipt too).</summary>
    Friend Shared Sub DefineModelo(ByVal miniPrinter As Bematech.MiniImpressoras.ImpressoraNaoFiscal, ByVal Indice As Integer)
        ' Any index outside 0..5, including -1 for no selection, leaves Modelo as it was. For
        ' example, index 4 selects MP2100THNFCe.
        Select Case Indice
            Case 0
                miniPrinter.Modelo = ModeloImpressoraNaoFiscal.MP4200TH
            Case 1
                miniPrinter.Modelo = ModeloImpressoraNaoFiscal.MP4000TH
            Case 2
                miniPrinter.Modelo = ModeloImpressoraNaoFiscal.MP2500TH
            Case 3
                miniPrinter.Modelo = ModeloImpressoraNaoFiscal.MP2100TH
            Case 4
                miniPrinter.Modelo = ModeloImpressoraNaoFiscal.MP2100THNFCe
            Case 5
                miniPrinter.Modelo = ModeloImpressoraNaoFiscal.EPSON
        End Select
    End Sub

    ''' <summary>
    ''' Returns True only when the printer is online, has paper and has its head down. When several
    ''' faults exist, the first one in that order is reported.
    ''' </summary>
    Private Function ChecaImpressora() As Boolean

        Application.DoEvents()
        Dim status As StatusMiniImpressora
        Try
            Try
                ' Any exception while reading the status is reported as printer not found, without
                ' being logged.
                status = miniPrinter.LerStatus
            Catch ex As Exception
                MsgBox("Impressora nao encontrada, verifique!", MsgBoxStyle.Critical)
                Return False
            End Try

            ' Example: OffLine False and SemPapel True fails this test, skips the OffLine branch
            ' and reports no paper.
            If Not status.OffLine And Not status.SemPapel And Not status.HeadUp Then
                Return True
            ElseIf status.OffLine Then
                MsgBox("Impressora está Off-line, verifique", MsgBoxStyle.Critical)
                Return False
            ElseIf status.SemPapel Then
                MsgBox("Impressora está Sem papel, verifique", MsgBoxStyle.Critical)
                Return False
            ElseIf status.HeadUp Then
                MsgBox("Impressora está com a tampa levantada, verifique", MsgBoxStyle.Critical)
                Return False
            End If
            Application.DoEvents()
        Catch ex As BematechException
            Dim metodos As New oUtil
            Call metodos.GravaErro("Tela Inicial - ChecaImpressora() ", ex.Message, ex.StackTrace)
            MessageBox.Show(ex.Message, "Impressão", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Prints Valor as one line in the given size, style and alignment, using the printer's own
    ''' character table. A MiniImpressoraException is logged and shown but not rethrown, so the test
    ''' slip keeps printing its remaining lines. Other exception types propagate to the caller.
    ''' </summary>
    Private Sub Imprimir(ByVal Valor As String, ByVal TamanhoCaracter As TamanhoCaracter, ByVal formato As FormatoCaracter, ByVal alinhamento As TipoAlinhamento)
        Dim mensagem As New TextoFormatado(Valor & vbNewLine, TamanhoCaracter, formato, alinhamento)
        mensagem.TabelaCaracteres = miniPrinter.TabelaCaracteres
        Try
            miniPrinter.Imprimir(mensagem)
        Catch ex As Bematech.MiniImpressoras.MiniImpressoraException
            Dim metodos As New oUtil
            Call metodos.GravaErro("Tela Inicial - Imprimir() ", ex.Message, ex.StackTrace)
            MessageBox.Show(ex.Message, "Impressão", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region "Geral - Vencimento do planos"
    ''' <summary>
    ''' Wired to Click rather than CheckedChanged, so setting Checked from code (as on load) does
    ''' not run it. Clearing both alerts unchecks both delivery types, so btnGravar's alert rule can
    ''' only fail while one alert is on.
    ''' </summary>
    Private Sub chkAlertaAVencer_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAlertaVencido.Click, chkAlertaAVencer.Click
        If chkAlertaAVencer.Checked = True Or chkAlertaVencido.Checked = True Then
            GroupAviso.Enabled = True
        Else
            GroupAviso.Enabled = False
            chkAvisoListagem.Checked = False
            chkAvisoMensagem.Checked = False
        End If
    End Sub
#End Region

#Region "Pedidos Alterações"

    ''' <summary>
    ''' Unchecking clears cboAcrescimo, so the next save stores an empty value for it.
    ''' </summary>
    Private Sub chkAcrescimos_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAcrescimos.CheckedChanged
        If chkAcrescimos.Checked = True Then
            cboAcrescimo.Enabled = True
        Else
            cboAcrescimo.SelectedIndex = -1
            cboAcrescimo.Enabled = False
        End If
    End Sub

#End Region

#Region "Itens Pendentes"
    ''' <summary>
    ''' Unlike chkReload, unchecking keeps txtMinutoItensPendentes' value, and that value is still
    ''' saved.
    ''' </summary>
    Private Sub chkItensPendentes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkItensPendentes.CheckedChanged
        If chkItensPendentes.Checked = True Then
            txtMinutoItensPendentes.Enabled = True
        Else
            txtMinutoItensPendentes.Enabled = False
        End If
    End Sub
#End Region

    Private Sub btnRestaurarBD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestaurarBD.Click
        Dim resp As Integer = MsgBox("Tem certeza que deseja realmente entrar nesta opção? isso pode ocasionar na perda do banco de dados ...", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical)

        ' ConfiguraBD opens modally, and only after an explicit Yes.
        If resp = MsgBoxResult.Yes Then
            Call ConfiguraBD.ShowDialog()
        End If
    End Sub
End Class

Partial Class frmConfiguracao
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConfiguracao))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.chkAbrirComandaAuto = New System.Windows.Forms.CheckBox()
        Me.chkBuscaCliente = New System.Windows.Forms.CheckBox()
        Me.chkAddOutros = New System.Windows.Forms.CheckBox()
        Me.cboAcrescimo = New System.Windows.Forms.ComboBox()
        Me.chkMensagemFechar = New System.Windows.Forms.CheckBox()
        Me.ChkAtivarBox = New System.Windows.Forms.CheckBox()
        Me.chkMensagemAbrir = New System.Windows.Forms.CheckBox()
        Me.gbCampoInicial = New System.Windows.Forms.GroupBox()
        Me.optPessoas = New System.Windows.Forms.RadioButton()
        Me.chkPlaca = New System.Windows.Forms.CheckBox()
        Me.optPlaca = New System.Windows.Forms.RadioButton()
        Me.gbPlaca = New System.Windows.Forms.GroupBox()
        Me.rdbPlacaFechar = New System.Windows.Forms.RadioButton()
        Me.rdbPlacaAbrir = New System.Windows.Forms.RadioButton()
        Me.chkAcrescimos = New System.Windows.Forms.CheckBox()
        Me.chkDesconto = New System.Windows.Forms.CheckBox()
        Me.chkBotaoAtualizar = New System.Windows.Forms.CheckBox()
        Me.chkTipoPagamento = New System.Windows.Forms.CheckBox()
        Me.txtMinuto = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkReload = New System.Windows.Forms.CheckBox()
        Me.chkObrigarValor = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chkLockSystemButton = New System.Windows.Forms.CheckBox()
        Me.chkLockSystem = New System.Windows.Forms.CheckBox()
        Me.chkSenha = New System.Windows.Forms.CheckBox()
        Me.cboUsuario = New System.Windows.Forms.ComboBox()
        Me.lblRotuloUsuario = New System.Windows.Forms.Label()
        Me.chkLoginDefault = New System.Windows.Forms.CheckBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.ConfigInicial = New System.Windows.Forms.TabPage()
        Me.Detalhes = New System.Windows.Forms.TabPage()
        Me.cboAbas = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.chkIconesStatus = New System.Windows.Forms.CheckBox()
        Me.lblStatusSerial = New System.Windows.Forms.Label()
        Me.txtCodigoAplicacao = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtEstabelecimento = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtBox = New System.Windows.Forms.NumericUpDown()
        Me.txtVertical = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.pnlImag2 = New System.Windows.Forms.Panel()
        Me.optOcupado10 = New System.Windows.Forms.RadioButton()
        Me.PictureBox20 = New System.Windows.Forms.PictureBox()
        Me.optOcupado9 = New System.Windows.Forms.RadioButton()
        Me.PictureBox18 = New System.Windows.Forms.PictureBox()
        Me.optOcupado8 = New System.Windows.Forms.RadioButton()
        Me.PictureBox17 = New System.Windows.Forms.PictureBox()
        Me.optOcupado7 = New System.Windows.Forms.RadioButton()
        Me.PictureBox14 = New System.Windows.Forms.PictureBox()
        Me.optOcupado6 = New System.Windows.Forms.RadioButton()
        Me.PictureBox12 = New System.Windows.Forms.PictureBox()
        Me.optOcupado5 = New System.Windows.Forms.RadioButton()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.optOcupado4 = New System.Windows.Forms.RadioButton()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.optOcupado1 = New System.Windows.Forms.RadioButton()
        Me.optOcupado2 = New System.Windows.Forms.RadioButton()
        Me.optOcupado3 = New System.Windows.Forms.RadioButton()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.pnlImag1 = New System.Windows.Forms.Panel()
        Me.optLivre10 = New System.Windows.Forms.RadioButton()
        Me.PictureBox19 = New System.Windows.Forms.PictureBox()
        Me.optLivre9 = New System.Windows.Forms.RadioButton()
        Me.PictureBox16 = New System.Windows.Forms.PictureBox()
        Me.optLivre8 = New System.Windows.Forms.RadioButton()
        Me.PictureBox15 = New System.Windows.Forms.PictureBox()
        Me.optLivre7 = New System.Windows.Forms.RadioButton()
        Me.PictureBox13 = New System.Windows.Forms.PictureBox()
        Me.optLivre6 = New System.Windows.Forms.RadioButton()
        Me.PictureBox11 = New System.Windows.Forms.PictureBox()
        Me.optLivre5 = New System.Windows.Forms.RadioButton()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.optLivre4 = New System.Windows.Forms.RadioButton()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.optLivre1 = New System.Windows.Forms.RadioButton()
        Me.optLivre2 = New System.Windows.Forms.RadioButton()
        Me.optLivre3 = New System.Windows.Forms.RadioButton()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cboLocal = New System.Windows.Forms.ComboBox()
        Me.cboBox = New System.Windows.Forms.ComboBox()
        Me.cboRecepcao = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnCopiar = New System.Windows.Forms.Button()
        Me.Impressão = New System.Windows.Forms.TabPage()
        Me.gbImpressao = New System.Windows.Forms.GroupBox()
        Me.chkReImpressao = New System.Windows.Forms.CheckBox()
        Me.chkNaoFiscal = New System.Windows.Forms.CheckBox()
        Me.btnTesteImpressora = New System.Windows.Forms.Button()
        Me.chkAvisoImpressao = New System.Windows.Forms.CheckBox()
        Me.chkPerguntaImpressao = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cboImpressora = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cboPortaComunicacao = New System.Windows.Forms.ComboBox()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.txtLinhaRodape3 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtLinhaRodape2 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtLinhaRodape1 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.txtLinhaCabecalho3 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtLinhaCabecalho2 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtLinhaCabecalho1 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.chkImpressao = New System.Windows.Forms.CheckBox()
        Me.Outras = New System.Windows.Forms.TabPage()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.chkVenderDerivados = New System.Windows.Forms.CheckBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.chkVenderEstoque = New System.Windows.Forms.CheckBox()
        Me.txtEstoque = New System.Windows.Forms.NumericUpDown()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.chkItensPendentes = New System.Windows.Forms.CheckBox()
        Me.txtMinutoItensPendentes = New System.Windows.Forms.NumericUpDown()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.chkCaixaAberto = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.lblRotFechamento = New System.Windows.Forms.Label()
        Me.chkFechamento = New System.Windows.Forms.CheckBox()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.GroupAviso = New System.Windows.Forms.GroupBox()
        Me.chkAvisoListagem = New System.Windows.Forms.CheckBox()
        Me.chkAvisoMensagem = New System.Windows.Forms.CheckBox()
        Me.chkAlertaVencido = New System.Windows.Forms.CheckBox()
        Me.chkAlertaAVencer = New System.Windows.Forms.CheckBox()
        Me.btnPadrao = New System.Windows.Forms.Button()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.btnGravar = New System.Windows.Forms.Button()
        Me.btnRestaurarBD = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.gbCampoInicial.SuspendLayout()
        Me.gbPlaca.SuspendLayout()
        CType(Me.txtMinuto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.ConfigInicial.SuspendLayout()
        Me.Detalhes.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.txtBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVertical, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        Me.pnlImag2.SuspendLayout()
        CType(Me.PictureBox20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.pnlImag1.SuspendLayout()
        CType(Me.PictureBox19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Impressão.SuspendLayout()
        Me.gbImpressao.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.Outras.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        CType(Me.txtEstoque, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox13.SuspendLayout()
        CType(Me.txtMinutoItensPendentes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupAviso.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox4)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox1.Location = New System.Drawing.Point(3, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(407, 552)
        Me.GroupBox1.TabIndex = 22
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Config Inicial"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.chkAbrirComandaAuto)
        Me.GroupBox4.Controls.Add(Me.chkBuscaCliente)
        Me.GroupBox4.Controls.Add(Me.chkAddOutros)
        Me.GroupBox4.Controls.Add(Me.cboAcrescimo)
        Me.GroupBox4.Controls.Add(Me.chkMensagemFechar)
        Me.GroupBox4.Controls.Add(Me.ChkAtivarBox)
        Me.GroupBox4.Controls.Add(Me.chkMensagemAbrir)
        Me.GroupBox4.Controls.Add(Me.gbCampoInicial)
        Me.GroupBox4.Controls.Add(Me.chkAcrescimos)
        Me.GroupBox4.Controls.Add(Me.chkDesconto)
        Me.GroupBox4.Controls.Add(Me.chkBotaoAtualizar)
        Me.GroupBox4.Controls.Add(Me.chkTipoPagamento)
        Me.GroupBox4.Controls.Add(Me.txtMinuto)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.chkReload)
        Me.GroupBox4.Controls.Add(Me.chkObrigarValor)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(19, 21)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(375, 382)
        Me.GroupBox4.TabIndex = 23
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Patio, Box e Comandas"
        '
        'chkAbrirComandaAuto
        '
        Me.chkAbrirComandaAuto.AutoSize = True
        Me.chkAbrirComandaAuto.Checked = True
        Me.chkAbrirComandaAuto.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAbrirComandaAuto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAbrirComandaAuto.ForeColor = System.Drawing.Color.Black
        Me.chkAbrirComandaAuto.Location = New System.Drawing.Point(17, 204)
        Me.chkAbrirComandaAuto.Name = "chkAbrirComandaAuto"
        Me.chkAbrirComandaAuto.Size = New System.Drawing.Size(360, 17)
        Me.chkAbrirComandaAuto.TabIndex = 50
        Me.chkAbrirComandaAuto.Text = "Abrir a tela de comanda automaticamente apos abrir 1 nova comanda?"
        Me.chkAbrirComandaAuto.UseVisualStyleBackColor = True
        '
        'chkBuscaCliente
        '
        Me.chkBuscaCliente.AutoSize = True
        Me.chkBuscaCliente.Checked = True
        Me.chkBuscaCliente.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkBuscaCliente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBuscaCliente.ForeColor = System.Drawing.Color.Black
        Me.chkBuscaCliente.Location = New System.Drawing.Point(16, 341)
        Me.chkBuscaCliente.Name = "chkBuscaCliente"
        Me.chkBuscaCliente.Size = New System.Drawing.Size(190, 17)
        Me.chkBuscaCliente.TabIndex = 49
        Me.chkBuscaCliente.Text = "Botão de busca Cliente habilitado?"
        Me.chkBuscaCliente.UseVisualStyleBackColor = True
        '
        'chkAddOutros
        '
        Me.chkAddOutros.AutoSize = True
        Me.chkAddOutros.Checked = True
        Me.chkAddOutros.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAddOutros.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAddOutros.ForeColor = System.Drawing.Color.Black
        Me.chkAddOutros.Location = New System.Drawing.Point(16, 358)
        Me.chkAddOutros.Name = "chkAddOutros"
        Me.chkAddOutros.Size = New System.Drawing.Size(279, 17)
        Me.chkAddOutros.TabIndex = 48
        Me.chkAddOutros.Text = "Permitir adicionar Itens [Outros] atravez da Comanda?"
        Me.chkAddOutros.UseVisualStyleBackColor = True
        '
        'cboAcrescimo
        '
        Me.cboAcrescimo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAcrescimo.Enabled = False
        Me.cboAcrescimo.Items.AddRange(New Object() {"Acrescimo", "Caixinhas", "Mão de Obra", "Outros", "Serviços", "Taxa Garçon", "Taxa Servico"})
        Me.cboAcrescimo.Location = New System.Drawing.Point(203, 239)
        Me.cboAcrescimo.Name = "cboAcrescimo"
        Me.cboAcrescimo.Size = New System.Drawing.Size(160, 21)
        Me.cboAcrescimo.Sorted = True
        Me.cboAcrescimo.TabIndex = 47
        '
        'chkMensagemFechar
        '
        Me.chkMensagemFechar.AutoSize = True
        Me.chkMensagemFechar.Checked = True
        Me.chkMensagemFechar.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMensagemFechar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMensagemFechar.ForeColor = System.Drawing.Color.Black
        Me.chkMensagemFechar.Location = New System.Drawing.Point(17, 184)
        Me.chkMensagemFechar.Name = "chkMensagemFechar"
        Me.chkMensagemFechar.Size = New System.Drawing.Size(255, 17)
        Me.chkMensagemFechar.TabIndex = 36
        Me.chkMensagemFechar.Text = "Perguntar antes de fechar uma nova comanda ?"
        Me.chkMensagemFechar.UseVisualStyleBackColor = True
        '
        'ChkAtivarBox
        '
        Me.ChkAtivarBox.AutoSize = True
        Me.ChkAtivarBox.Checked = True
        Me.ChkAtivarBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkAtivarBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkAtivarBox.ForeColor = System.Drawing.Color.Black
        Me.ChkAtivarBox.Location = New System.Drawing.Point(16, 322)
        Me.ChkAtivarBox.Name = "ChkAtivarBox"
        Me.ChkAtivarBox.Size = New System.Drawing.Size(236, 17)
        Me.ChkAtivarBox.TabIndex = 35
        Me.ChkAtivarBox.Text = "Botão de ativar Box habilitado na Comanda?"
        Me.ChkAtivarBox.UseVisualStyleBackColor = True
        '
        'chkMensagemAbrir
        '
        Me.chkMensagemAbrir.AutoSize = True
        Me.chkMensagemAbrir.Checked = True
        Me.chkMensagemAbrir.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMensagemAbrir.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMensagemAbrir.ForeColor = System.Drawing.Color.Black
        Me.chkMensagemAbrir.Location = New System.Drawing.Point(17, 166)
        Me.chkMensagemAbrir.Name = "chkMensagemAbrir"
        Me.chkMensagemAbrir.Size = New System.Drawing.Size(245, 17)
        Me.chkMensagemAbrir.TabIndex = 8
        Me.chkMensagemAbrir.Text = "Perguntar antes de abrir uma nova comanda ?"
        Me.chkMensagemAbrir.UseVisualStyleBackColor = True
        '
        'gbCampoInicial
        '
        Me.gbCampoInicial.Controls.Add(Me.optPessoas)
        Me.gbCampoInicial.Controls.Add(Me.chkPlaca)
        Me.gbCampoInicial.Controls.Add(Me.optPlaca)
        Me.gbCampoInicial.Controls.Add(Me.gbPlaca)
        Me.gbCampoInicial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbCampoInicial.Location = New System.Drawing.Point(5, 14)
        Me.gbCampoInicial.Name = "gbCampoInicial"
        Me.gbCampoInicial.Size = New System.Drawing.Size(364, 111)
        Me.gbCampoInicial.TabIndex = 34
        Me.gbCampoInicial.TabStop = False
        Me.gbCampoInicial.Text = "Exibir"
        '
        'optPessoas
        '
        Me.optPessoas.AutoSize = True
        Me.optPessoas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPessoas.ForeColor = System.Drawing.Color.Black
        Me.optPessoas.Location = New System.Drawing.Point(162, 19)
        Me.optPessoas.Name = "optPessoas"
        Me.optPessoas.Size = New System.Drawing.Size(111, 17)
        Me.optPessoas.TabIndex = 2
        Me.optPessoas.Text = "Nome da Pessoas"
        Me.optPessoas.UseVisualStyleBackColor = True
        '
        'chkPlaca
        '
        Me.chkPlaca.AutoSize = True
        Me.chkPlaca.Checked = True
        Me.chkPlaca.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPlaca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPlaca.ForeColor = System.Drawing.Color.Black
        Me.chkPlaca.Location = New System.Drawing.Point(44, 42)
        Me.chkPlaca.Name = "chkPlaca"
        Me.chkPlaca.Size = New System.Drawing.Size(202, 17)
        Me.chkPlaca.TabIndex = 3
        Me.chkPlaca.Text = "Obrigar digitação da placa ou Nome?"
        Me.chkPlaca.UseVisualStyleBackColor = True
        '
        'optPlaca
        '
        Me.optPlaca.AutoSize = True
        Me.optPlaca.Checked = True
        Me.optPlaca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPlaca.ForeColor = System.Drawing.Color.Black
        Me.optPlaca.Location = New System.Drawing.Point(11, 19)
        Me.optPlaca.Name = "optPlaca"
        Me.optPlaca.Size = New System.Drawing.Size(145, 17)
        Me.optPlaca.TabIndex = 1
        Me.optPlaca.TabStop = True
        Me.optPlaca.Text = "Placa do carro XXX-0000"
        Me.optPlaca.UseVisualStyleBackColor = True
        '
        'gbPlaca
        '
        Me.gbPlaca.Controls.Add(Me.rdbPlacaFechar)
        Me.gbPlaca.Controls.Add(Me.rdbPlacaAbrir)
        Me.gbPlaca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbPlaca.Location = New System.Drawing.Point(55, 62)
        Me.gbPlaca.Name = "gbPlaca"
        Me.gbPlaca.Size = New System.Drawing.Size(303, 43)
        Me.gbPlaca.TabIndex = 26
        Me.gbPlaca.TabStop = False
        Me.gbPlaca.Text = "em que momento"
        '
        'rdbPlacaFechar
        '
        Me.rdbPlacaFechar.AutoSize = True
        Me.rdbPlacaFechar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbPlacaFechar.ForeColor = System.Drawing.Color.Black
        Me.rdbPlacaFechar.Location = New System.Drawing.Point(170, 19)
        Me.rdbPlacaFechar.Name = "rdbPlacaFechar"
        Me.rdbPlacaFechar.Size = New System.Drawing.Size(133, 17)
        Me.rdbPlacaFechar.TabIndex = 5
        Me.rdbPlacaFechar.Text = "Ao fechar a comanda?"
        Me.rdbPlacaFechar.UseVisualStyleBackColor = True
        '
        'rdbPlacaAbrir
        '
        Me.rdbPlacaAbrir.AutoSize = True
        Me.rdbPlacaAbrir.Checked = True
        Me.rdbPlacaAbrir.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbPlacaAbrir.ForeColor = System.Drawing.Color.Black
        Me.rdbPlacaAbrir.Location = New System.Drawing.Point(50, 19)
        Me.rdbPlacaAbrir.Name = "rdbPlacaAbrir"
        Me.rdbPlacaAbrir.Size = New System.Drawing.Size(114, 17)
        Me.rdbPlacaAbrir.TabIndex = 4
        Me.rdbPlacaAbrir.TabStop = True
        Me.rdbPlacaAbrir.Text = "Ao abrir comanda?"
        Me.rdbPlacaAbrir.UseVisualStyleBackColor = True
        '
        'chkAcrescimos
        '
        Me.chkAcrescimos.AutoSize = True
        Me.chkAcrescimos.Checked = True
        Me.chkAcrescimos.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAcrescimos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAcrescimos.ForeColor = System.Drawing.Color.Black
        Me.chkAcrescimos.Location = New System.Drawing.Point(17, 244)
        Me.chkAcrescimos.Name = "chkAcrescimos"
        Me.chkAcrescimos.Size = New System.Drawing.Size(184, 17)
        Me.chkAcrescimos.TabIndex = 10
        Me.chkAcrescimos.Text = "Permitir acrescimos na comanda?"
        Me.chkAcrescimos.UseVisualStyleBackColor = True
        '
        'chkDesconto
        '
        Me.chkDesconto.AutoSize = True
        Me.chkDesconto.Checked = True
        Me.chkDesconto.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDesconto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDesconto.ForeColor = System.Drawing.Color.Black
        Me.chkDesconto.Location = New System.Drawing.Point(17, 224)
        Me.chkDesconto.Name = "chkDesconto"
        Me.chkDesconto.Size = New System.Drawing.Size(180, 17)
        Me.chkDesconto.TabIndex = 9
        Me.chkDesconto.Text = "Permitir descontos na comanda?"
        Me.chkDesconto.UseVisualStyleBackColor = True
        '
        'chkBotaoAtualizar
        '
        Me.chkBotaoAtualizar.AutoSize = True
        Me.chkBotaoAtualizar.Checked = True
        Me.chkBotaoAtualizar.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkBotaoAtualizar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBotaoAtualizar.ForeColor = System.Drawing.Color.Black
        Me.chkBotaoAtualizar.Location = New System.Drawing.Point(16, 304)
        Me.chkBotaoAtualizar.Name = "chkBotaoAtualizar"
        Me.chkBotaoAtualizar.Size = New System.Drawing.Size(176, 17)
        Me.chkBotaoAtualizar.TabIndex = 13
        Me.chkBotaoAtualizar.Text = "Botão atualizar patio habilitado?"
        Me.chkBotaoAtualizar.UseVisualStyleBackColor = True
        '
        'chkTipoPagamento
        '
        Me.chkTipoPagamento.AutoSize = True
        Me.chkTipoPagamento.Checked = True
        Me.chkTipoPagamento.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTipoPagamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTipoPagamento.ForeColor = System.Drawing.Color.Black
        Me.chkTipoPagamento.Location = New System.Drawing.Point(17, 147)
        Me.chkTipoPagamento.Name = "chkTipoPagamento"
        Me.chkTipoPagamento.Size = New System.Drawing.Size(212, 17)
        Me.chkTipoPagamento.TabIndex = 7
        Me.chkTipoPagamento.Text = "Obrigar seleção de tipo de pagamento?"
        Me.chkTipoPagamento.UseVisualStyleBackColor = True
        '
        'txtMinuto
        '
        Me.txtMinuto.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMinuto.Location = New System.Drawing.Point(211, 275)
        Me.txtMinuto.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.txtMinuto.Name = "txtMinuto"
        Me.txtMinuto.Size = New System.Drawing.Size(58, 30)
        Me.txtMinuto.TabIndex = 12
        Me.txtMinuto.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(36, 286)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(169, 13)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "De quantos em quantos Minutos ?"
        '
        'chkReload
        '
        Me.chkReload.AutoSize = True
        Me.chkReload.Checked = True
        Me.chkReload.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkReload.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkReload.ForeColor = System.Drawing.Color.Black
        Me.chkReload.Location = New System.Drawing.Point(17, 266)
        Me.chkReload.Name = "chkReload"
        Me.chkReload.Size = New System.Drawing.Size(188, 17)
        Me.chkReload.TabIndex = 11
        Me.chkReload.Text = "Atualizar Patios automaticamente?"
        Me.chkReload.UseVisualStyleBackColor = True
        '
        'chkObrigarValor
        '
        Me.chkObrigarValor.AutoSize = True
        Me.chkObrigarValor.Checked = True
        Me.chkObrigarValor.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkObrigarValor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkObrigarValor.ForeColor = System.Drawing.Color.Black
        Me.chkObrigarValor.Location = New System.Drawing.Point(17, 127)
        Me.chkObrigarValor.Name = "chkObrigarValor"
        Me.chkObrigarValor.Size = New System.Drawing.Size(327, 17)
        Me.chkObrigarValor.TabIndex = 6
        Me.chkObrigarValor.Text = "Obrigar digitacao de valor pago antes de fechar uma comanda?"
        Me.chkObrigarValor.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkLockSystemButton)
        Me.GroupBox2.Controls.Add(Me.chkLockSystem)
        Me.GroupBox2.Controls.Add(Me.chkSenha)
        Me.GroupBox2.Controls.Add(Me.cboUsuario)
        Me.GroupBox2.Controls.Add(Me.lblRotuloUsuario)
        Me.GroupBox2.Controls.Add(Me.chkLoginDefault)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(24, 409)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(377, 135)
        Me.GroupBox2.TabIndex = 21
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Login"
        '
        'chkLockSystemButton
        '
        Me.chkLockSystemButton.AutoSize = True
        Me.chkLockSystemButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLockSystemButton.ForeColor = System.Drawing.Color.Black
        Me.chkLockSystemButton.Location = New System.Drawing.Point(16, 112)
        Me.chkLockSystemButton.Name = "chkLockSystemButton"
        Me.chkLockSystemButton.Size = New System.Drawing.Size(192, 17)
        Me.chkLockSystemButton.TabIndex = 20
        Me.chkLockSystemButton.Text = "Botão bloqueia sistema habilitado? "
        Me.chkLockSystemButton.UseVisualStyleBackColor = True
        '
        'chkLockSystem
        '
        Me.chkLockSystem.AutoSize = True
        Me.chkLockSystem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLockSystem.ForeColor = System.Drawing.Color.Black
        Me.chkLockSystem.Location = New System.Drawing.Point(16, 90)
        Me.chkLockSystem.Name = "chkLockSystem"
        Me.chkLockSystem.Size = New System.Drawing.Size(363, 17)
        Me.chkLockSystem.TabIndex = 19
        Me.chkLockSystem.Text = "Permitir bloquear o sistema ao pressionar [ CTRL + Barra de Espaço ] ? "
        Me.chkLockSystem.UseVisualStyleBackColor = True
        '
        'chkSenha
        '
        Me.chkSenha.AutoSize = True
        Me.chkSenha.Enabled = False
        Me.chkSenha.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSenha.ForeColor = System.Drawing.Color.Black
        Me.chkSenha.Location = New System.Drawing.Point(28, 58)
        Me.chkSenha.Name = "chkSenha"
        Me.chkSenha.Size = New System.Drawing.Size(154, 17)
        Me.chkSenha.TabIndex = 16
        Me.chkSenha.Text = "Imputar senha automatica?"
        Me.chkSenha.UseVisualStyleBackColor = True
        '
        'cboUsuario
        '
        Me.cboUsuario.Enabled = False
        Me.cboUsuario.FormattingEnabled = True
        Me.cboUsuario.Location = New System.Drawing.Point(104, 36)
        Me.cboUsuario.Name = "cboUsuario"
        Me.cboUsuario.Size = New System.Drawing.Size(220, 21)
        Me.cboUsuario.TabIndex = 15
        '
        'lblRotuloUsuario
        '
        Me.lblRotuloUsuario.AutoSize = True
        Me.lblRotuloUsuario.Enabled = False
        Me.lblRotuloUsuario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRotuloUsuario.ForeColor = System.Drawing.Color.Black
        Me.lblRotuloUsuario.Location = New System.Drawing.Point(25, 39)
        Me.lblRotuloUsuario.Name = "lblRotuloUsuario"
        Me.lblRotuloUsuario.Size = New System.Drawing.Size(80, 13)
        Me.lblRotuloUsuario.TabIndex = 18
        Me.lblRotuloUsuario.Text = "Selecione qual:"
        '
        'chkLoginDefault
        '
        Me.chkLoginDefault.AutoSize = True
        Me.chkLoginDefault.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLoginDefault.ForeColor = System.Drawing.Color.Black
        Me.chkLoginDefault.Location = New System.Drawing.Point(16, 19)
        Me.chkLoginDefault.Name = "chkLoginDefault"
        Me.chkLoginDefault.Size = New System.Drawing.Size(155, 17)
        Me.chkLoginDefault.TabIndex = 14
        Me.chkLoginDefault.Text = "Exibir um login Automatico?"
        Me.chkLoginDefault.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.ConfigInicial)
        Me.TabControl1.Controls.Add(Me.Detalhes)
        Me.TabControl1.Controls.Add(Me.Impressão)
        Me.TabControl1.Controls.Add(Me.Outras)
        Me.TabControl1.Location = New System.Drawing.Point(9, 6)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(434, 593)
        Me.TabControl1.TabIndex = 0
        '
        'ConfigInicial
        '
        Me.ConfigInicial.Controls.Add(Me.GroupBox1)
        Me.ConfigInicial.Location = New System.Drawing.Point(4, 22)
        Me.ConfigInicial.Name = "ConfigInicial"
        Me.ConfigInicial.Padding = New System.Windows.Forms.Padding(3)
        Me.ConfigInicial.Size = New System.Drawing.Size(426, 567)
        Me.ConfigInicial.TabIndex = 0
        Me.ConfigInicial.Text = "Configurações Inicial"
        Me.ConfigInicial.UseVisualStyleBackColor = True
        '
        'Detalhes
        '
        Me.Detalhes.Controls.Add(Me.cboAbas)
        Me.Detalhes.Controls.Add(Me.Label12)
        Me.Detalhes.Controls.Add(Me.chkIconesStatus)
        Me.Detalhes.Controls.Add(Me.lblStatusSerial)
        Me.Detalhes.Controls.Add(Me.txtCodigoAplicacao)
        Me.Detalhes.Controls.Add(Me.Label9)
        Me.Detalhes.Controls.Add(Me.txtEstabelecimento)
        Me.Detalhes.Controls.Add(Me.Label8)
        Me.Detalhes.Controls.Add(Me.GroupBox5)
        Me.Detalhes.Controls.Add(Me.GroupBox7)
        Me.Detalhes.Controls.Add(Me.GroupBox6)
        Me.Detalhes.Controls.Add(Me.Label7)
        Me.Detalhes.Controls.Add(Me.cboLocal)
        Me.Detalhes.Controls.Add(Me.cboBox)
        Me.Detalhes.Controls.Add(Me.cboRecepcao)
        Me.Detalhes.Controls.Add(Me.Label6)
        Me.Detalhes.Controls.Add(Me.Label5)
        Me.Detalhes.Controls.Add(Me.Label4)
        Me.Detalhes.Controls.Add(Me.btnCopiar)
        Me.Detalhes.Location = New System.Drawing.Point(4, 22)
        Me.Detalhes.Name = "Detalhes"
        Me.Detalhes.Padding = New System.Windows.Forms.Padding(3)
        Me.Detalhes.Size = New System.Drawing.Size(426, 567)
        Me.Detalhes.TabIndex = 1
        Me.Detalhes.Text = "Detalhes da aplicação"
        Me.Detalhes.UseVisualStyleBackColor = True
        '
        'cboAbas
        '
        Me.cboAbas.FormattingEnabled = True
        Me.cboAbas.Items.AddRange(New Object() {"Base", "Direita", "Esquerda", "Topo"})
        Me.cboAbas.Location = New System.Drawing.Point(289, 432)
        Me.cboAbas.Name = "cboAbas"
        Me.cboAbas.Size = New System.Drawing.Size(121, 21)
        Me.cboAbas.Sorted = True
        Me.cboAbas.TabIndex = 42
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(286, 415)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(95, 13)
        Me.Label12.TabIndex = 41
        Me.Label12.Text = "Posição das Abas:"
        '
        'chkIconesStatus
        '
        Me.chkIconesStatus.AutoSize = True
        Me.chkIconesStatus.Checked = True
        Me.chkIconesStatus.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIconesStatus.Location = New System.Drawing.Point(14, 497)
        Me.chkIconesStatus.Name = "chkIconesStatus"
        Me.chkIconesStatus.Size = New System.Drawing.Size(134, 17)
        Me.chkIconesStatus.TabIndex = 33
        Me.chkIconesStatus.Text = "Exibir Icones de Status"
        Me.chkIconesStatus.UseVisualStyleBackColor = True
        '
        'lblStatusSerial
        '
        Me.lblStatusSerial.AutoSize = True
        Me.lblStatusSerial.ForeColor = System.Drawing.Color.Green
        Me.lblStatusSerial.Location = New System.Drawing.Point(116, 547)
        Me.lblStatusSerial.Name = "lblStatusSerial"
        Me.lblStatusSerial.Size = New System.Drawing.Size(43, 13)
        Me.lblStatusSerial.TabIndex = 39
        Me.lblStatusSerial.Text = "[Status]"
        '
        'txtCodigoAplicacao
        '
        Me.txtCodigoAplicacao.Location = New System.Drawing.Point(118, 524)
        Me.txtCodigoAplicacao.MaxLength = 200
        Me.txtCodigoAplicacao.Name = "txtCodigoAplicacao"
        Me.txtCodigoAplicacao.Size = New System.Drawing.Size(277, 20)
        Me.txtCodigoAplicacao.TabIndex = 38
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(12, 528)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(108, 13)
        Me.Label9.TabIndex = 37
        Me.Label9.Text = "Numero do Serial:"
        '
        'txtEstabelecimento
        '
        Me.txtEstabelecimento.Location = New System.Drawing.Point(116, 7)
        Me.txtEstabelecimento.MaxLength = 100
        Me.txtEstabelecimento.Name = "txtEstabelecimento"
        Me.txtEstabelecimento.Size = New System.Drawing.Size(284, 20)
        Me.txtEstabelecimento.TabIndex = 19
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(22, 14)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(88, 13)
        Me.Label8.TabIndex = 35
        Me.Label8.Text = "Estabelecimento:"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label2)
        Me.GroupBox5.Controls.Add(Me.txtBox)
        Me.GroupBox5.Controls.Add(Me.txtVertical)
        Me.GroupBox5.Controls.Add(Me.Label3)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(13, 406)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(267, 86)
        Me.GroupBox5.TabIndex = 34
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Posição dos box  na Recepção"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(11, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(170, 13)
        Me.Label2.TabIndex = 27
        Me.Label2.Text = "Montar quantos box na horizontal?"
        '
        'txtBox
        '
        Me.txtBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBox.Location = New System.Drawing.Point(195, 15)
        Me.txtBox.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.txtBox.Minimum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.txtBox.Name = "txtBox"
        Me.txtBox.Size = New System.Drawing.Size(58, 30)
        Me.txtBox.TabIndex = 31
        Me.txtBox.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'txtVertical
        '
        Me.txtVertical.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVertical.Location = New System.Drawing.Point(195, 48)
        Me.txtVertical.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.txtVertical.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtVertical.Name = "txtVertical"
        Me.txtVertical.Size = New System.Drawing.Size(58, 30)
        Me.txtVertical.TabIndex = 32
        Me.txtVertical.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(11, 59)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(172, 13)
        Me.Label3.TabIndex = 30
        Me.Label3.Text = "Mostrar quantos boxes na vertical?"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.pnlImag2)
        Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(213, 114)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(205, 291)
        Me.GroupBox7.TabIndex = 23
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Imagem Box Ocupado"
        '
        'pnlImag2
        '
        Me.pnlImag2.AutoScroll = True
        Me.pnlImag2.Controls.Add(Me.optOcupado10)
        Me.pnlImag2.Controls.Add(Me.PictureBox20)
        Me.pnlImag2.Controls.Add(Me.optOcupado9)
        Me.pnlImag2.Controls.Add(Me.PictureBox18)
        Me.pnlImag2.Controls.Add(Me.optOcupado8)
        Me.pnlImag2.Controls.Add(Me.PictureBox17)
        Me.pnlImag2.Controls.Add(Me.optOcupado7)
        Me.pnlImag2.Controls.Add(Me.PictureBox14)
        Me.pnlImag2.Controls.Add(Me.optOcupado6)
        Me.pnlImag2.Controls.Add(Me.PictureBox12)
        Me.pnlImag2.Controls.Add(Me.optOcupado5)
        Me.pnlImag2.Controls.Add(Me.PictureBox10)
        Me.pnlImag2.Controls.Add(Me.optOcupado4)
        Me.pnlImag2.Controls.Add(Me.PictureBox8)
        Me.pnlImag2.Controls.Add(Me.optOcupado1)
        Me.pnlImag2.Controls.Add(Me.optOcupado2)
        Me.pnlImag2.Controls.Add(Me.optOcupado3)
        Me.pnlImag2.Controls.Add(Me.PictureBox4)
        Me.pnlImag2.Controls.Add(Me.PictureBox5)
        Me.pnlImag2.Controls.Add(Me.PictureBox6)
        Me.pnlImag2.Location = New System.Drawing.Point(2, 16)
        Me.pnlImag2.Name = "pnlImag2"
        Me.pnlImag2.Size = New System.Drawing.Size(198, 267)
        Me.pnlImag2.TabIndex = 8
        '
        'optOcupado10
        '
        Me.optOcupado10.AutoSize = True
        Me.optOcupado10.Location = New System.Drawing.Point(1, 613)
        Me.optOcupado10.Name = "optOcupado10"
        Me.optOcupado10.Size = New System.Drawing.Size(14, 13)
        Me.optOcupado10.TabIndex = 50
        Me.optOcupado10.UseVisualStyleBackColor = True
        '
        'PictureBox20
        '
        Me.PictureBox20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox20.Image = CType(resources.GetObject("PictureBox20.Image"), System.Drawing.Image)
        Me.PictureBox20.InitialImage = CType(resources.GetObject("PictureBox20.InitialImage"), System.Drawing.Image)
        Me.PictureBox20.Location = New System.Drawing.Point(19, 593)
        Me.PictureBox20.Name = "PictureBox20"
        Me.PictureBox20.Size = New System.Drawing.Size(150, 60)
        Me.PictureBox20.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox20.TabIndex = 49
        Me.PictureBox20.TabStop = False
        '
        'optOcupado9
        '
        Me.optOcupado9.AutoSize = True
        Me.optOcupado9.Location = New System.Drawing.Point(2, 547)
        Me.optOcupado9.Name = "optOcupado9"
        Me.optOcupado9.Size = New System.Drawing.Size(14, 13)
        Me.optOcupado9.TabIndex = 48
        Me.optOcupado9.UseVisualStyleBackColor = True
        '
        'PictureBox18
        '
        Me.PictureBox18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox18.Image = CType(resources.GetObject("PictureBox18.Image"), System.Drawing.Image)
        Me.PictureBox18.InitialImage = CType(resources.GetObject("PictureBox18.InitialImage"), System.Drawing.Image)
        Me.PictureBox18.Location = New System.Drawing.Point(20, 527)
        Me.PictureBox18.Name = "PictureBox18"
        Me.PictureBox18.Size = New System.Drawing.Size(150, 60)
        Me.PictureBox18.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox18.TabIndex = 47
        Me.PictureBox18.TabStop = False
        '
        'optOcupado8
        '
        Me.optOcupado8.AutoSize = True
        Me.optOcupado8.Location = New System.Drawing.Point(2, 481)
        Me.optOcupado8.Name = "optOcupado8"
        Me.optOcupado8.Size = New System.Drawing.Size(14, 13)
        Me.optOcupado8.TabIndex = 46
        Me.optOcupado8.UseVisualStyleBackColor = True
        '
        'PictureBox17
        '
        Me.PictureBox17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox17.Image = CType(resources.GetObject("PictureBox17.Image"), System.Drawing.Image)
        Me.PictureBox17.InitialImage = CType(resources.GetObject("PictureBox17.InitialImage"), System.Drawing.Image)
        Me.PictureBox17.Location = New System.Drawing.Point(20, 461)
        Me.PictureBox17.Name = "PictureBox17"
        Me.PictureBox17.Size = New System.Drawing.Size(150, 60)
        Me.PictureBox17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox17.TabIndex = 45
        Me.PictureBox17.TabStop = False
        '
        'optOcupado7
        '
        Me.optOcupado7.AutoSize = True
        Me.optOcupado7.Location = New System.Drawing.Point(1, 415)
        Me.optOcupado7.Name = "optOcupado7"
        Me.optOcupado7.Size = New System.Drawing.Size(14, 13)
        Me.optOcupado7.TabIndex = 44
        Me.optOcupado7.UseVisualStyleBackColor = True
        '
        'PictureBox14
        '
        Me.PictureBox14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox14.Image = CType(resources.GetObject("PictureBox14.Image"), System.Drawing.Image)
        Me.PictureBox14.InitialImage = CType(resources.GetObject("PictureBox14.InitialImage"), System.Drawing.Image)
        Me.PictureBox14.Location = New System.Drawing.Point(19, 395)
        Me.PictureBox14.Name = "PictureBox14"
        Me.PictureBox14.Size = New System.Drawing.Size(150, 60)
        Me.PictureBox14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox14.TabIndex = 43
        Me.PictureBox14.TabStop = False
        '
        'optOcupado6
        '
        Me.optOcupado6.AutoSize = True
        Me.optOcupado6.Location = New System.Drawing.Point(2, 349)
        Me.optOcupado6.Name = "optOcupado6"
        Me.optOcupado6.Size = New System.Drawing.Size(14, 13)
        Me.optOcupado6.TabIndex = 42
        Me.optOcupado6.UseVisualStyleBackColor = True
        '
        'PictureBox12
        '
        Me.PictureBox12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox12.Image = CType(resources.GetObject("PictureBox12.Image"), System.Drawing.Image)
        Me.PictureBox12.InitialImage = CType(resources.GetObject("PictureBox12.InitialImage"), System.Drawing.Image)
        Me.PictureBox12.Location = New System.Drawing.Point(20, 329)
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Size = New System.Drawing.Size(150, 60)
        Me.PictureBox12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox12.TabIndex = 41
        Me.PictureBox12.TabStop = False
        '
        'optOcupado5
        '
        Me.optOcupado5.AutoSize = True
        Me.optOcupado5.Location = New System.Drawing.Point(2, 283)
        Me.optOcupado5.Name = "optOcupado5"
        Me.optOcupado5.Size = New System.Drawing.Size(14, 13)
        Me.optOcupado5.TabIndex = 40
        Me.optOcupado5.UseVisualStyleBackColor = True
        '
        'PictureBox10
        '
        Me.PictureBox10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox10.Image = CType(resources.GetObject("PictureBox10.Image"), System.Drawing.Image)
        Me.PictureBox10.InitialImage = CType(resources.GetObject("PictureBox10.InitialImage"), System.Drawing.Image)
        Me.PictureBox10.Location = New System.Drawing.Point(20, 263)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(150, 60)
        Me.PictureBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox10.TabIndex = 39
        Me.PictureBox10.TabStop = False
        '
        'optOcupado4
        '
        Me.optOcupado4.AutoSize = True
        Me.optOcupado4.Location = New System.Drawing.Point(3, 219)
        Me.optOcupado4.Name = "optOcupado4"
        Me.optOcupado4.Size = New System.Drawing.Size(14, 13)
        Me.optOcupado4.TabIndex = 38
        Me.optOcupado4.UseVisualStyleBackColor = True
        '
        'PictureBox8
        '
        Me.PictureBox8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        Me.PictureBox8.InitialImage = CType(resources.GetObject("PictureBox8.InitialImage"), System.Drawing.Image)
        Me.PictureBox8.Location = New System.Drawing.Point(20, 199)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(150, 60)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox8.TabIndex = 34
        Me.PictureBox8.TabStop = False
        '
        'optOcupado1
        '
        Me.optOcupado1.AutoSize = True
        Me.optOcupado1.Checked = True
        Me.optOcupado1.Location = New System.Drawing.Point(3, 28)
        Me.optOcupado1.Name = "optOcupado1"
        Me.optOcupado1.Size = New System.Drawing.Size(14, 13)
        Me.optOcupado1.TabIndex = 35
        Me.optOcupado1.TabStop = True
        Me.optOcupado1.UseVisualStyleBackColor = True
        '
        'optOcupado2
        '
        Me.optOcupado2.AutoSize = True
        Me.optOcupado2.Location = New System.Drawing.Point(3, 89)
        Me.optOcupado2.Name = "optOcupado2"
        Me.optOcupado2.Size = New System.Drawing.Size(14, 13)
        Me.optOcupado2.TabIndex = 36
        Me.optOcupado2.UseVisualStyleBackColor = True
        '
        'optOcupado3
        '
        Me.optOcupado3.AutoSize = True
        Me.optOcupado3.Location = New System.Drawing.Point(3, 155)
        Me.optOcupado3.Name = "optOcupado3"
        Me.optOcupado3.Size = New System.Drawing.Size(14, 13)
        Me.optOcupado3.TabIndex = 37
        Me.optOcupado3.UseVisualStyleBackColor = True
        '
        'PictureBox4
        '
        Me.PictureBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.InitialImage = CType(resources.GetObject("PictureBox4.InitialImage"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(20, 71)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(150, 60)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox4.TabIndex = 33
        Me.PictureBox4.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.InitialImage = CType(resources.GetObject("PictureBox5.InitialImage"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(20, 135)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(150, 60)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox5.TabIndex = 32
        Me.PictureBox5.TabStop = False
        '
        'PictureBox6
        '
        Me.PictureBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.InitialImage = CType(resources.GetObject("PictureBox6.InitialImage"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(19, 7)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(150, 60)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox6.TabIndex = 31
        Me.PictureBox6.TabStop = False
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.pnlImag1)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(4, 114)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(205, 291)
        Me.GroupBox6.TabIndex = 8
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Imagem Box Livre"
        '
        'pnlImag1
        '
        Me.pnlImag1.AutoScroll = True
        Me.pnlImag1.Controls.Add(Me.optLivre10)
        Me.pnlImag1.Controls.Add(Me.PictureBox19)
        Me.pnlImag1.Controls.Add(Me.optLivre9)
        Me.pnlImag1.Controls.Add(Me.PictureBox16)
        Me.pnlImag1.Controls.Add(Me.optLivre8)
        Me.pnlImag1.Controls.Add(Me.PictureBox15)
        Me.pnlImag1.Controls.Add(Me.optLivre7)
        Me.pnlImag1.Controls.Add(Me.PictureBox13)
        Me.pnlImag1.Controls.Add(Me.optLivre6)
        Me.pnlImag1.Controls.Add(Me.PictureBox11)
        Me.pnlImag1.Controls.Add(Me.optLivre5)
        Me.pnlImag1.Controls.Add(Me.PictureBox9)
        Me.pnlImag1.Controls.Add(Me.optLivre4)
        Me.pnlImag1.Controls.Add(Me.PictureBox7)
        Me.pnlImag1.Controls.Add(Me.optLivre1)
        Me.pnlImag1.Controls.Add(Me.optLivre2)
        Me.pnlImag1.Controls.Add(Me.optLivre3)
        Me.pnlImag1.Controls.Add(Me.PictureBox3)
        Me.pnlImag1.Controls.Add(Me.PictureBox2)
        Me.pnlImag1.Controls.Add(Me.PictureBox1)
        Me.pnlImag1.Location = New System.Drawing.Point(2, 16)
        Me.pnlImag1.Name = "pnlImag1"
        Me.pnlImag1.Size = New System.Drawing.Size(198, 267)
        Me.pnlImag1.TabIndex = 8
        '
        'optLivre10
        '
        Me.optLivre10.AutoSize = True
        Me.optLivre10.Location = New System.Drawing.Point(3, 608)
        Me.optLivre10.Name = "optLivre10"
        Me.optLivre10.Size = New System.Drawing.Size(14, 13)
        Me.optLivre10.TabIndex = 49
        Me.optLivre10.UseVisualStyleBackColor = True
        '
        'PictureBox19
        '
        Me.PictureBox19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox19.Image = My.Resources.Resources.Bicicletaria_desocupada
        Me.PictureBox19.InitialImage = CType(resources.GetObject("PictureBox19.InitialImage"), System.Drawing.Image)
        Me.PictureBox19.Location = New System.Drawing.Point(19, 588)
        Me.PictureBox19.Name = "PictureBox19"
        Me.PictureBox19.Size = New System.Drawing.Size(150, 60)
        Me.PictureBox19.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox19.TabIndex = 48
        Me.PictureBox19.TabStop = False
        '
        'optLivre9
        '
        Me.optLivre9.AutoSize = True
        Me.optLivre9.Location = New System.Drawing.Point(3, 545)
        Me.optLivre9.Name = "optLivre9"
        Me.optLivre9.Size = New System.Drawing.Size(14, 13)
        Me.optLivre9.TabIndex = 47
        Me.optLivre9.UseVisualStyleBackColor = True
        '
        'PictureBox16
        '
        Me.PictureBox16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox16.Image = My.Resources.Resources.lavarapido_desocupada
        Me.PictureBox16.InitialImage = CType(resources.GetObject("PictureBox16.InitialImage"), System.Drawing.Image)
        Me.PictureBox16.Location = New System.Drawing.Point(19, 525)
        Me.PictureBox16.Name = "PictureBox16"
        Me.PictureBox16.Size = New System.Drawing.Size(150, 60)
        Me.PictureBox16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox16.TabIndex = 46
        Me.PictureBox16.TabStop = False
        '
        'optLivre8
        '
        Me.optLivre8.AutoSize = True
        Me.optLivre8.Location = New System.Drawing.Point(3, 479)
        Me.optLivre8.Name = "optLivre8"
        Me.optLivre8.Size = New System.Drawing.Size(14, 13)
        Me.optLivre8.TabIndex = 45
        Me.optLivre8.UseVisualStyleBackColor = True
        '
        'PictureBox15
        '
        Me.PictureBox15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox15.Image = My.Resources.Resources.assistencia_desocupada
        Me.PictureBox15.InitialImage = CType(resources.GetObject("PictureBox15.InitialImage"), System.Drawing.Image)
        Me.PictureBox15.Location = New System.Drawing.Point(19, 459)
        Me.PictureBox15.Name = "PictureBox15"
        Me.PictureBox15.Size = New System.Drawing.Size(150, 60)
        Me.PictureBox15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox15.TabIndex = 44
        Me.PictureBox15.TabStop = False
        '
        'optLivre7
        '
        Me.optLivre7.AutoSize = True
        Me.optLivre7.Location = New System.Drawing.Point(3, 413)
        Me.optLivre7.Name = "optLivre7"
        Me.optLivre7.Size = New System.Drawing.Size(14, 13)
        Me.optLivre7.TabIndex = 43
        Me.optLivre7.UseVisualStyleBackColor = True
        '
        'PictureBox13
        '
        Me.PictureBox13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox13.Image = My.Resources.Resources.Mecanico_desocupado
        Me.PictureBox13.InitialImage = CType(resources.GetObject("PictureBox13.InitialImage"), System.Drawing.Image)
        Me.PictureBox13.Location = New System.Drawing.Point(19, 393)
        Me.PictureBox13.Name = "PictureBox13"
        Me.PictureBox13.Size = New System.Drawing.Size(150, 60)
        Me.PictureBox13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox13.TabIndex = 42
        Me.PictureBox13.TabStop = False
        '
        'optLivre6
        '
        Me.optLivre6.AutoSize = True
        Me.optLivre6.Location = New System.Drawing.Point(3, 347)
        Me.optLivre6.Name = "optLivre6"
        Me.optLivre6.Size = New System.Drawing.Size(14, 13)
        Me.optLivre6.TabIndex = 41
        Me.optLivre6.UseVisualStyleBackColor = True
        '
        'PictureBox11
        '
        Me.PictureBox11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox11.Image = My.Resources.Resources.Sem_Cliente
        Me.PictureBox11.InitialImage = CType(resources.GetObject("PictureBox11.InitialImage"), System.Drawing.Image)
        Me.PictureBox11.Location = New System.Drawing.Point(19, 327)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(150, 60)
        Me.PictureBox11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox11.TabIndex = 40
        Me.PictureBox11.TabStop = False
        '
        'optLivre5
        '
        Me.optLivre5.AutoSize = True
        Me.optLivre5.Location = New System.Drawing.Point(3, 281)
        Me.optLivre5.Name = "optLivre5"
        Me.optLivre5.Size = New System.Drawing.Size(14, 13)
        Me.optLivre5.TabIndex = 39
        Me.optLivre5.UseVisualStyleBackColor = True
        '
        'PictureBox9
        '
        Me.PictureBox9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox9.Image = My.Resources.Resources.cadeira_desocupada
        Me.PictureBox9.InitialImage = CType(resources.GetObject("PictureBox9.InitialImage"), System.Drawing.Image)
        Me.PictureBox9.Location = New System.Drawing.Point(19, 261)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(150, 60)
        Me.PictureBox9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox9.TabIndex = 38
        Me.PictureBox9.TabStop = False
        '
        'optLivre4
        '
        Me.optLivre4.AutoSize = True
        Me.optLivre4.Location = New System.Drawing.Point(3, 215)
        Me.optLivre4.Name = "optLivre4"
        Me.optLivre4.Size = New System.Drawing.Size(14, 13)
        Me.optLivre4.TabIndex = 37
        Me.optLivre4.UseVisualStyleBackColor = True
        '
        'PictureBox7
        '
        Me.PictureBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox7.Image = My.Resources.Resources.mesa_descupada1
        Me.PictureBox7.InitialImage = CType(resources.GetObject("PictureBox7.InitialImage"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(19, 195)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(150, 60)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox7.TabIndex = 34
        Me.PictureBox7.TabStop = False
        '
        'optLivre1
        '
        Me.optLivre1.AutoSize = True
        Me.optLivre1.Checked = True
        Me.optLivre1.Location = New System.Drawing.Point(3, 24)
        Me.optLivre1.Name = "optLivre1"
        Me.optLivre1.Size = New System.Drawing.Size(14, 13)
        Me.optLivre1.TabIndex = 33
        Me.optLivre1.TabStop = True
        Me.optLivre1.UseVisualStyleBackColor = True
        '
        'optLivre2
        '
        Me.optLivre2.AutoSize = True
        Me.optLivre2.Location = New System.Drawing.Point(3, 85)
        Me.optLivre2.Name = "optLivre2"
        Me.optLivre2.Size = New System.Drawing.Size(14, 13)
        Me.optLivre2.TabIndex = 35
        Me.optLivre2.UseVisualStyleBackColor = True
        '
        'optLivre3
        '
        Me.optLivre3.AutoSize = True
        Me.optLivre3.Location = New System.Drawing.Point(3, 151)
        Me.optLivre3.Name = "optLivre3"
        Me.optLivre3.Size = New System.Drawing.Size(14, 13)
        Me.optLivre3.TabIndex = 36
        Me.optLivre3.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox3.Image = My.Resources.Resources.cama_desocupada1
        Me.PictureBox3.InitialImage = CType(resources.GetObject("PictureBox3.InitialImage"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(19, 67)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(150, 60)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 32
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox2.Image = My.Resources.Resources.garagem_desocupada1
        Me.PictureBox2.InitialImage = CType(resources.GetObject("PictureBox2.InitialImage"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(19, 131)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(150, 60)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 31
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Image = My.Resources.Resources.BoxLivre2
        Me.PictureBox1.InitialImage = CType(resources.GetObject("PictureBox1.InitialImage"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(19, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(150, 60)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 30
        Me.PictureBox1.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(5, 547)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(115, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Serial de Ativação:"
        '
        'cboLocal
        '
        Me.cboLocal.FormattingEnabled = True
        Me.cboLocal.Items.AddRange(New Object() {"Ala", "Andar", "Estante", "Galpão", "Oficina", "Patio", "Quiosque", "Sala", "Salão", "Setor"})
        Me.cboLocal.Location = New System.Drawing.Point(117, 60)
        Me.cboLocal.Name = "cboLocal"
        Me.cboLocal.Size = New System.Drawing.Size(283, 21)
        Me.cboLocal.Sorted = True
        Me.cboLocal.TabIndex = 21
        '
        'cboBox
        '
        Me.cboBox.FormattingEnabled = True
        Me.cboBox.Items.AddRange(New Object() {"Apartamento", "Atendente", "Box", "Cabeleleira", "Cabeleleiro", "Cabine", "Cadeira", "Gabinete", "Garagem", "Mecanico", "Mesa", "Numero", "Prisma", "Quarto", "Suite", "Supervisor", "Tecnico"})
        Me.cboBox.Location = New System.Drawing.Point(117, 87)
        Me.cboBox.Name = "cboBox"
        Me.cboBox.Size = New System.Drawing.Size(283, 21)
        Me.cboBox.Sorted = True
        Me.cboBox.TabIndex = 22
        '
        'cboRecepcao
        '
        Me.cboRecepcao.FormattingEnabled = True
        Me.cboRecepcao.Items.AddRange(New Object() {"Albergue", "Auto-Eletrico", "Auto-Peças", "Bar", "Bicicletaria", "Cabeleleira", "Cabeleleiro", "Cantina", "Central", "Chale", "Drive-In", "Drivein", "Eletrico", "Funilaria", "Hotel", "Lanchonete", "Mecanico", "Motel", "Ofic. Mecanica", "Oficina", "Pizzaria", "Pousada", "Quiosque", "Restaurante", "Salão", "Salão de Beleza"})
        Me.cboRecepcao.Location = New System.Drawing.Point(117, 33)
        Me.cboRecepcao.Name = "cboRecepcao"
        Me.cboRecepcao.Size = New System.Drawing.Size(283, 21)
        Me.cboRecepcao.Sorted = True
        Me.cboRecepcao.TabIndex = 20
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(51, 90)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 13)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Nome Box:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(43, 63)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(67, 13)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Nome Local:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(19, 36)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(91, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Nome Recepção:"
        '
        'btnCopiar
        '
        Me.btnCopiar.Image = My.Resources.Resources.copiar
        Me.btnCopiar.Location = New System.Drawing.Point(397, 522)
        Me.btnCopiar.Name = "btnCopiar"
        Me.btnCopiar.Size = New System.Drawing.Size(25, 23)
        Me.btnCopiar.TabIndex = 40
        Me.btnCopiar.UseVisualStyleBackColor = True
        '
        'Impressão
        '
        Me.Impressão.Controls.Add(Me.gbImpressao)
        Me.Impressão.Controls.Add(Me.chkImpressao)
        Me.Impressão.Location = New System.Drawing.Point(4, 22)
        Me.Impressão.Name = "Impressão"
        Me.Impressão.Size = New System.Drawing.Size(426, 567)
        Me.Impressão.TabIndex = 2
        Me.Impressão.Text = "Impressão"
        Me.Impressão.UseVisualStyleBackColor = True
        '
        'gbImpressao
        '
        Me.gbImpressao.Controls.Add(Me.chkReImpressao)
        Me.gbImpressao.Controls.Add(Me.chkNaoFiscal)
        Me.gbImpressao.Controls.Add(Me.btnTesteImpressora)
        Me.gbImpressao.Controls.Add(Me.chkAvisoImpressao)
        Me.gbImpressao.Controls.Add(Me.chkPerguntaImpressao)
        Me.gbImpressao.Controls.Add(Me.Label11)
        Me.gbImpressao.Controls.Add(Me.cboImpressora)
        Me.gbImpressao.Controls.Add(Me.Label10)
        Me.gbImpressao.Controls.Add(Me.cboPortaComunicacao)
        Me.gbImpressao.Controls.Add(Me.GroupBox11)
        Me.gbImpressao.Controls.Add(Me.GroupBox9)
        Me.gbImpressao.ForeColor = System.Drawing.Color.Navy
        Me.gbImpressao.Location = New System.Drawing.Point(33, 22)
        Me.gbImpressao.Name = "gbImpressao"
        Me.gbImpressao.Size = New System.Drawing.Size(374, 414)
        Me.gbImpressao.TabIndex = 9
        Me.gbImpressao.TabStop = False
        Me.gbImpressao.Text = "Configurações Impressão ( Bematech )"
        '
        'chkReImpressao
        '
        Me.chkReImpressao.AutoSize = True
        Me.chkReImpressao.Checked = True
        Me.chkReImpressao.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkReImpressao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkReImpressao.ForeColor = System.Drawing.Color.Black
        Me.chkReImpressao.Location = New System.Drawing.Point(22, 146)
        Me.chkReImpressao.Name = "chkReImpressao"
        Me.chkReImpressao.Size = New System.Drawing.Size(309, 17)
        Me.chkReImpressao.TabIndex = 54
        Me.chkReImpressao.Text = "Permitir Reimpressão de um cupom com comanda fechada?"
        Me.chkReImpressao.UseVisualStyleBackColor = True
        '
        'chkNaoFiscal
        '
        Me.chkNaoFiscal.AutoSize = True
        Me.chkNaoFiscal.Checked = True
        Me.chkNaoFiscal.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkNaoFiscal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNaoFiscal.ForeColor = System.Drawing.Color.Black
        Me.chkNaoFiscal.Location = New System.Drawing.Point(22, 123)
        Me.chkNaoFiscal.Name = "chkNaoFiscal"
        Me.chkNaoFiscal.Size = New System.Drawing.Size(310, 17)
        Me.chkNaoFiscal.TabIndex = 53
        Me.chkNaoFiscal.Text = "Imprimir aviso sobre Cupom não fiscal no final da impressão?"
        Me.chkNaoFiscal.UseVisualStyleBackColor = True
        '
        'btnTesteImpressora
        '
        Me.btnTesteImpressora.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTesteImpressora.ForeColor = System.Drawing.Color.Black
        Me.btnTesteImpressora.Image = My.Resources.Resources.Teste_Impressora
        Me.btnTesteImpressora.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTesteImpressora.Location = New System.Drawing.Point(203, 367)
        Me.btnTesteImpressora.Name = "btnTesteImpressora"
        Me.btnTesteImpressora.Size = New System.Drawing.Size(160, 41)
        Me.btnTesteImpressora.TabIndex = 52
        Me.btnTesteImpressora.Text = "Testar Impressora"
        Me.btnTesteImpressora.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnTesteImpressora.UseVisualStyleBackColor = True
        '
        'chkAvisoImpressao
        '
        Me.chkAvisoImpressao.AutoSize = True
        Me.chkAvisoImpressao.Checked = True
        Me.chkAvisoImpressao.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAvisoImpressao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAvisoImpressao.ForeColor = System.Drawing.Color.Black
        Me.chkAvisoImpressao.Location = New System.Drawing.Point(22, 100)
        Me.chkAvisoImpressao.Name = "chkAvisoImpressao"
        Me.chkAvisoImpressao.Size = New System.Drawing.Size(204, 17)
        Me.chkAvisoImpressao.TabIndex = 51
        Me.chkAvisoImpressao.Text = "Avisar sobre o termino da impressão ?"
        Me.chkAvisoImpressao.UseVisualStyleBackColor = True
        '
        'chkPerguntaImpressao
        '
        Me.chkPerguntaImpressao.AutoSize = True
        Me.chkPerguntaImpressao.Checked = True
        Me.chkPerguntaImpressao.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPerguntaImpressao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPerguntaImpressao.ForeColor = System.Drawing.Color.Black
        Me.chkPerguntaImpressao.Location = New System.Drawing.Point(22, 77)
        Me.chkPerguntaImpressao.Name = "chkPerguntaImpressao"
        Me.chkPerguntaImpressao.Size = New System.Drawing.Size(212, 17)
        Me.chkPerguntaImpressao.TabIndex = 50
        Me.chkPerguntaImpressao.Text = "Perguntar se deseja realmente imprimir?"
        Me.chkPerguntaImpressao.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(74, 46)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(64, 23)
        Me.Label11.TabIndex = 49
        Me.Label11.Text = "Impressora:"
        '
        'cboImpressora
        '
        Me.cboImpressora.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboImpressora.Items.AddRange(New Object() {"MP20 CI", "MP20 MI", "MP20 TH", "MP2000 CI", "MP2000 TH", "MP2100 TH"})
        Me.cboImpressora.Location = New System.Drawing.Point(147, 48)
        Me.cboImpressora.Name = "cboImpressora"
        Me.cboImpressora.Size = New System.Drawing.Size(182, 21)
        Me.cboImpressora.TabIndex = 48
        '
        'Label10
        '
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(19, 25)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(120, 23)
        Me.Label10.TabIndex = 47
        Me.Label10.Text = "Porta de comunicação:"
        '
        'cboPortaComunicacao
        '
        Me.cboPortaComunicacao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPortaComunicacao.Items.AddRange(New Object() {"COM1", "COM2", "COM3", "COM4", "COM5", "COM6", "LPT1", "LPT2", "USB"})
        Me.cboPortaComunicacao.Location = New System.Drawing.Point(147, 21)
        Me.cboPortaComunicacao.Name = "cboPortaComunicacao"
        Me.cboPortaComunicacao.Size = New System.Drawing.Size(182, 21)
        Me.cboPortaComunicacao.TabIndex = 46
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.txtLinhaRodape3)
        Me.GroupBox11.Controls.Add(Me.Label19)
        Me.GroupBox11.Controls.Add(Me.txtLinhaRodape2)
        Me.GroupBox11.Controls.Add(Me.Label20)
        Me.GroupBox11.Controls.Add(Me.txtLinhaRodape1)
        Me.GroupBox11.Controls.Add(Me.Label21)
        Me.GroupBox11.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox11.Location = New System.Drawing.Point(13, 266)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(349, 100)
        Me.GroupBox11.TabIndex = 44
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Rodape do Cupom"
        '
        'txtLinhaRodape3
        '
        Me.txtLinhaRodape3.Location = New System.Drawing.Point(59, 74)
        Me.txtLinhaRodape3.MaxLength = 40
        Me.txtLinhaRodape3.Name = "txtLinhaRodape3"
        Me.txtLinhaRodape3.Size = New System.Drawing.Size(284, 20)
        Me.txtLinhaRodape3.TabIndex = 46
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(6, 77)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(45, 13)
        Me.Label19.TabIndex = 45
        Me.Label19.Text = "Linha 3:"
        '
        'txtLinhaRodape2
        '
        Me.txtLinhaRodape2.Location = New System.Drawing.Point(59, 48)
        Me.txtLinhaRodape2.MaxLength = 40
        Me.txtLinhaRodape2.Name = "txtLinhaRodape2"
        Me.txtLinhaRodape2.Size = New System.Drawing.Size(284, 20)
        Me.txtLinhaRodape2.TabIndex = 44
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(6, 51)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(45, 13)
        Me.Label20.TabIndex = 43
        Me.Label20.Text = "Linha 2:"
        '
        'txtLinhaRodape1
        '
        Me.txtLinhaRodape1.Location = New System.Drawing.Point(59, 22)
        Me.txtLinhaRodape1.MaxLength = 40
        Me.txtLinhaRodape1.Name = "txtLinhaRodape1"
        Me.txtLinhaRodape1.Size = New System.Drawing.Size(284, 20)
        Me.txtLinhaRodape1.TabIndex = 42
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(6, 25)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(45, 13)
        Me.Label21.TabIndex = 41
        Me.Label21.Text = "Linha 1:"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.txtLinhaCabecalho3)
        Me.GroupBox9.Controls.Add(Me.Label18)
        Me.GroupBox9.Controls.Add(Me.txtLinhaCabecalho2)
        Me.GroupBox9.Controls.Add(Me.Label17)
        Me.GroupBox9.Controls.Add(Me.txtLinhaCabecalho1)
        Me.GroupBox9.Controls.Add(Me.Label16)
        Me.GroupBox9.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox9.Location = New System.Drawing.Point(13, 166)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(349, 100)
        Me.GroupBox9.TabIndex = 43
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Cabeçalho do Cupom"
        '
        'txtLinhaCabecalho3
        '
        Me.txtLinhaCabecalho3.Location = New System.Drawing.Point(59, 74)
        Me.txtLinhaCabecalho3.MaxLength = 40
        Me.txtLinhaCabecalho3.Name = "txtLinhaCabecalho3"
        Me.txtLinhaCabecalho3.Size = New System.Drawing.Size(284, 20)
        Me.txtLinhaCabecalho3.TabIndex = 46
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(6, 77)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(45, 13)
        Me.Label18.TabIndex = 45
        Me.Label18.Text = "Linha 3:"
        '
        'txtLinhaCabecalho2
        '
        Me.txtLinhaCabecalho2.Location = New System.Drawing.Point(59, 48)
        Me.txtLinhaCabecalho2.MaxLength = 40
        Me.txtLinhaCabecalho2.Name = "txtLinhaCabecalho2"
        Me.txtLinhaCabecalho2.Size = New System.Drawing.Size(284, 20)
        Me.txtLinhaCabecalho2.TabIndex = 44
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(6, 51)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(45, 13)
        Me.Label17.TabIndex = 43
        Me.Label17.Text = "Linha 2:"
        '
        'txtLinhaCabecalho1
        '
        Me.txtLinhaCabecalho1.Location = New System.Drawing.Point(59, 22)
        Me.txtLinhaCabecalho1.MaxLength = 40
        Me.txtLinhaCabecalho1.Name = "txtLinhaCabecalho1"
        Me.txtLinhaCabecalho1.Size = New System.Drawing.Size(284, 20)
        Me.txtLinhaCabecalho1.TabIndex = 42
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(6, 25)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(45, 13)
        Me.Label16.TabIndex = 41
        Me.Label16.Text = "Linha 1:"
        '
        'chkImpressao
        '
        Me.chkImpressao.AutoSize = True
        Me.chkImpressao.Checked = True
        Me.chkImpressao.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkImpressao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkImpressao.ForeColor = System.Drawing.Color.Black
        Me.chkImpressao.Location = New System.Drawing.Point(14, 6)
        Me.chkImpressao.Name = "chkImpressao"
        Me.chkImpressao.Size = New System.Drawing.Size(245, 17)
        Me.chkImpressao.TabIndex = 7
        Me.chkImpressao.Text = "Habilitar impressão de cupom nas comandas ?"
        Me.chkImpressao.UseVisualStyleBackColor = True
        '
        'Outras
        '
        Me.Outras.Controls.Add(Me.btnRestaurarBD)
        Me.Outras.Controls.Add(Me.GroupBox14)
        Me.Outras.Controls.Add(Me.GroupBox10)
        Me.Outras.Controls.Add(Me.GroupBox13)
        Me.Outras.Controls.Add(Me.GroupBox8)
        Me.Outras.Controls.Add(Me.GroupBox3)
        Me.Outras.Controls.Add(Me.GroupBox12)
        Me.Outras.Location = New System.Drawing.Point(4, 22)
        Me.Outras.Name = "Outras"
        Me.Outras.Size = New System.Drawing.Size(426, 567)
        Me.Outras.TabIndex = 3
        Me.Outras.Text = "Outras Configurações"
        Me.Outras.UseVisualStyleBackColor = True
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.chkVenderDerivados)
        Me.GroupBox14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox14.Location = New System.Drawing.Point(15, 429)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(397, 52)
        Me.GroupBox14.TabIndex = 61
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Derivados"
        '
        'chkVenderDerivados
        '
        Me.chkVenderDerivados.AutoSize = True
        Me.chkVenderDerivados.Checked = True
        Me.chkVenderDerivados.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVenderDerivados.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVenderDerivados.ForeColor = System.Drawing.Color.Black
        Me.chkVenderDerivados.Location = New System.Drawing.Point(18, 19)
        Me.chkVenderDerivados.Name = "chkVenderDerivados"
        Me.chkVenderDerivados.Size = New System.Drawing.Size(172, 17)
        Me.chkVenderDerivados.TabIndex = 18
        Me.chkVenderDerivados.Text = "Permitir a venda de derivados?"
        Me.chkVenderDerivados.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.chkVenderEstoque)
        Me.GroupBox10.Controls.Add(Me.txtEstoque)
        Me.GroupBox10.Controls.Add(Me.Label15)
        Me.GroupBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox10.Location = New System.Drawing.Point(15, 349)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(397, 65)
        Me.GroupBox10.TabIndex = 60
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Estoque"
        '
        'chkVenderEstoque
        '
        Me.chkVenderEstoque.AutoSize = True
        Me.chkVenderEstoque.Checked = True
        Me.chkVenderEstoque.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVenderEstoque.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVenderEstoque.ForeColor = System.Drawing.Color.Black
        Me.chkVenderEstoque.Location = New System.Drawing.Point(29, 42)
        Me.chkVenderEstoque.Name = "chkVenderEstoque"
        Me.chkVenderEstoque.Size = New System.Drawing.Size(165, 17)
        Me.chkVenderEstoque.TabIndex = 51
        Me.chkVenderEstoque.Text = "Vender mesmo sem estoque?"
        Me.chkVenderEstoque.UseVisualStyleBackColor = True
        '
        'txtEstoque
        '
        Me.txtEstoque.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEstoque.Location = New System.Drawing.Point(200, 12)
        Me.txtEstoque.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.txtEstoque.Minimum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.txtEstoque.Name = "txtEstoque"
        Me.txtEstoque.Size = New System.Drawing.Size(58, 30)
        Me.txtEstoque.TabIndex = 40
        Me.txtEstoque.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(38, 23)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(156, 13)
        Me.Label15.TabIndex = 39
        Me.Label15.Text = "Quantidade minima do estoque:"
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.chkItensPendentes)
        Me.GroupBox13.Controls.Add(Me.txtMinutoItensPendentes)
        Me.GroupBox13.Controls.Add(Me.Label13)
        Me.GroupBox13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox13.Location = New System.Drawing.Point(15, 257)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(397, 81)
        Me.GroupBox13.TabIndex = 59
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Itens Pendentes"
        '
        'chkItensPendentes
        '
        Me.chkItensPendentes.AutoSize = True
        Me.chkItensPendentes.Checked = True
        Me.chkItensPendentes.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkItensPendentes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkItensPendentes.ForeColor = System.Drawing.Color.Black
        Me.chkItensPendentes.Location = New System.Drawing.Point(16, 25)
        Me.chkItensPendentes.Name = "chkItensPendentes"
        Me.chkItensPendentes.Size = New System.Drawing.Size(234, 17)
        Me.chkItensPendentes.TabIndex = 56
        Me.chkItensPendentes.Text = "Atualizar itens pendentes automaticamente?"
        Me.chkItensPendentes.UseVisualStyleBackColor = True
        '
        'txtMinutoItensPendentes
        '
        Me.txtMinutoItensPendentes.Enabled = False
        Me.txtMinutoItensPendentes.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMinutoItensPendentes.Location = New System.Drawing.Point(210, 42)
        Me.txtMinutoItensPendentes.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.txtMinutoItensPendentes.Name = "txtMinutoItensPendentes"
        Me.txtMinutoItensPendentes.Size = New System.Drawing.Size(58, 30)
        Me.txtMinutoItensPendentes.TabIndex = 57
        Me.txtMinutoItensPendentes.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(35, 45)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(169, 13)
        Me.Label13.TabIndex = 58
        Me.Label13.Text = "De quantos em quantos Minutos ?"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.chkCaixaAberto)
        Me.GroupBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(15, 190)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(397, 52)
        Me.GroupBox8.TabIndex = 55
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Abertura do Caixa"
        '
        'chkCaixaAberto
        '
        Me.chkCaixaAberto.AutoSize = True
        Me.chkCaixaAberto.Checked = True
        Me.chkCaixaAberto.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCaixaAberto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCaixaAberto.ForeColor = System.Drawing.Color.Black
        Me.chkCaixaAberto.Location = New System.Drawing.Point(18, 19)
        Me.chkCaixaAberto.Name = "chkCaixaAberto"
        Me.chkCaixaAberto.Size = New System.Drawing.Size(183, 17)
        Me.chkCaixaAberto.TabIndex = 18
        Me.chkCaixaAberto.Text = "Permitir mais de um caixa aberto?"
        Me.chkCaixaAberto.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lblRotFechamento)
        Me.GroupBox3.Controls.Add(Me.chkFechamento)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(15, 105)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(397, 62)
        Me.GroupBox3.TabIndex = 54
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Fechamento de Caixa"
        '
        'lblRotFechamento
        '
        Me.lblRotFechamento.AutoSize = True
        Me.lblRotFechamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRotFechamento.ForeColor = System.Drawing.Color.Black
        Me.lblRotFechamento.Location = New System.Drawing.Point(23, 35)
        Me.lblRotFechamento.Name = "lblRotFechamento"
        Me.lblRotFechamento.Size = New System.Drawing.Size(348, 13)
        Me.lblRotFechamento.TabIndex = 22
        Me.lblRotFechamento.Text = "nesta opção todas comandas abertas serão automaticamente fechadas!"
        '
        'chkFechamento
        '
        Me.chkFechamento.AutoSize = True
        Me.chkFechamento.Checked = True
        Me.chkFechamento.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFechamento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFechamento.ForeColor = System.Drawing.Color.Black
        Me.chkFechamento.Location = New System.Drawing.Point(16, 19)
        Me.chkFechamento.Name = "chkFechamento"
        Me.chkFechamento.Size = New System.Drawing.Size(349, 17)
        Me.chkFechamento.TabIndex = 17
        Me.chkFechamento.Text = "Obrigar fechamento de todas as comandas antes de fechar o caixa?"
        Me.chkFechamento.UseVisualStyleBackColor = True
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.GroupAviso)
        Me.GroupBox12.Controls.Add(Me.chkAlertaVencido)
        Me.GroupBox12.Controls.Add(Me.chkAlertaAVencer)
        Me.GroupBox12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox12.Location = New System.Drawing.Point(15, 17)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(397, 65)
        Me.GroupBox12.TabIndex = 53
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Alerta do periodo"
        '
        'GroupAviso
        '
        Me.GroupAviso.Controls.Add(Me.chkAvisoListagem)
        Me.GroupAviso.Controls.Add(Me.chkAvisoMensagem)
        Me.GroupAviso.Location = New System.Drawing.Point(174, 9)
        Me.GroupAviso.Name = "GroupAviso"
        Me.GroupAviso.Size = New System.Drawing.Size(199, 44)
        Me.GroupAviso.TabIndex = 55
        Me.GroupAviso.TabStop = False
        Me.GroupAviso.Text = "Tipo do aviso"
        '
        'chkAvisoListagem
        '
        Me.chkAvisoListagem.AutoSize = True
        Me.chkAvisoListagem.Checked = True
        Me.chkAvisoListagem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAvisoListagem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAvisoListagem.ForeColor = System.Drawing.Color.Black
        Me.chkAvisoListagem.Location = New System.Drawing.Point(93, 19)
        Me.chkAvisoListagem.Name = "chkAvisoListagem"
        Me.chkAvisoListagem.Size = New System.Drawing.Size(68, 17)
        Me.chkAvisoListagem.TabIndex = 55
        Me.chkAvisoListagem.Text = "Listagem"
        Me.chkAvisoListagem.UseVisualStyleBackColor = True
        '
        'chkAvisoMensagem
        '
        Me.chkAvisoMensagem.AutoSize = True
        Me.chkAvisoMensagem.Checked = True
        Me.chkAvisoMensagem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAvisoMensagem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAvisoMensagem.ForeColor = System.Drawing.Color.Black
        Me.chkAvisoMensagem.Location = New System.Drawing.Point(9, 19)
        Me.chkAvisoMensagem.Name = "chkAvisoMensagem"
        Me.chkAvisoMensagem.Size = New System.Drawing.Size(78, 17)
        Me.chkAvisoMensagem.TabIndex = 54
        Me.chkAvisoMensagem.Text = "Mensagem"
        Me.chkAvisoMensagem.UseVisualStyleBackColor = True
        '
        'chkAlertaVencido
        '
        Me.chkAlertaVencido.AutoSize = True
        Me.chkAlertaVencido.Checked = True
        Me.chkAlertaVencido.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAlertaVencido.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAlertaVencido.ForeColor = System.Drawing.Color.Black
        Me.chkAlertaVencido.Location = New System.Drawing.Point(13, 35)
        Me.chkAlertaVencido.Name = "chkAlertaVencido"
        Me.chkAlertaVencido.Size = New System.Drawing.Size(141, 17)
        Me.chkAlertaVencido.TabIndex = 54
        Me.chkAlertaVencido.Text = "Alertar periodo vencido?"
        Me.chkAlertaVencido.UseVisualStyleBackColor = True
        '
        'chkAlertaAVencer
        '
        Me.chkAlertaAVencer.AutoSize = True
        Me.chkAlertaAVencer.Checked = True
        Me.chkAlertaAVencer.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAlertaAVencer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAlertaAVencer.ForeColor = System.Drawing.Color.Black
        Me.chkAlertaAVencer.Location = New System.Drawing.Point(13, 19)
        Me.chkAlertaAVencer.Name = "chkAlertaAVencer"
        Me.chkAlertaAVencer.Size = New System.Drawing.Size(151, 17)
        Me.chkAlertaAVencer.TabIndex = 53
        Me.chkAlertaAVencer.Text = "Alertar periodo vencendo?"
        Me.chkAlertaAVencer.UseVisualStyleBackColor = True
        '
        'btnPadrao
        '
        Me.btnPadrao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPadrao.Image = My.Resources.Resources.refresh
        Me.btnPadrao.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPadrao.Location = New System.Drawing.Point(153, 605)
        Me.btnPadrao.Name = "btnPadrao"
        Me.btnPadrao.Size = New System.Drawing.Size(160, 41)
        Me.btnPadrao.TabIndex = 35
        Me.btnPadrao.Text = "Restaurar Padrão"
        Me.btnPadrao.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPadrao.UseVisualStyleBackColor = True
        '
        'btnSair
        '
        Me.btnSair.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSair.Image = My.Resources.Resources.Sairw2
        Me.btnSair.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSair.Location = New System.Drawing.Point(324, 605)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(115, 41)
        Me.btnSair.TabIndex = 36
        Me.btnSair.Text = "&Sair"
        Me.btnSair.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'btnGravar
        '
        Me.btnGravar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGravar.Image = My.Resources.Resources.Gravar_1
        Me.btnGravar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGravar.Location = New System.Drawing.Point(9, 605)
        Me.btnGravar.Name = "btnGravar"
        Me.btnGravar.Size = New System.Drawing.Size(131, 41)
        Me.btnGravar.TabIndex = 34
        Me.btnGravar.Text = "Gravar"
        Me.btnGravar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnGravar.UseVisualStyleBackColor = True
        '
        'btnRestaurarBD
        '
        Me.btnRestaurarBD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRestaurarBD.Image = My.Resources.Resources._7666_64x64_alerta
        Me.btnRestaurarBD.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRestaurarBD.Location = New System.Drawing.Point(15, 504)
        Me.btnRestaurarBD.Name = "btnRestaurarBD"
        Me.btnRestaurarBD.Size = New System.Drawing.Size(258, 41)
        Me.btnRestaurarBD.TabIndex = 62
        Me.btnRestaurarBD.Text = "Configurações do Banco de Dados"
        Me.btnRestaurarBD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRestaurarBD.UseVisualStyleBackColor = True
        '
        'frmConfiguracao
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(448, 649)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btnPadrao)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.btnGravar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConfiguracao"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configuracao do sistema"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.gbCampoInicial.ResumeLayout(False)
        Me.gbCampoInicial.PerformLayout()
        Me.gbPlaca.ResumeLayout(False)
        Me.gbPlaca.PerformLayout()
        CType(Me.txtMinuto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.ConfigInicial.ResumeLayout(False)
        Me.Detalhes.ResumeLayout(False)
        Me.Detalhes.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.txtBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVertical, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.pnlImag2.ResumeLayout(False)
        Me.pnlImag2.PerformLayout()
        CType(Me.PictureBox20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.pnlImag1.ResumeLayout(False)
        Me.pnlImag1.PerformLayout()
        CType(Me.PictureBox19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Impressão.ResumeLayout(False)
        Me.Impressão.PerformLayout()
        Me.gbImpressao.ResumeLayout(False)
        Me.gbImpressao.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.Outras.ResumeLayout(False)
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        CType(Me.txtEstoque, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        CType(Me.txtMinutoItensPendentes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupAviso.ResumeLayout(False)
        Me.GroupAviso.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class

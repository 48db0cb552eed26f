<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConfiguraBD
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ConfiguraBD))
        Me.gpAtual = New System.Windows.Forms.GroupBox()
        Me.cboServidor = New System.Windows.Forms.ComboBox()
        Me.btnTeste = New System.Windows.Forms.Button()
        Me.txtSenha = New System.Windows.Forms.TextBox()
        Me.txtUsuario = New System.Windows.Forms.TextBox()
        Me.txtBD = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.gpSistema = New System.Windows.Forms.GroupBox()
        Me.lblStaUser = New System.Windows.Forms.Label()
        Me.btnAddUsuarios = New System.Windows.Forms.Button()
        Me.lblStatusScript = New System.Windows.Forms.Label()
        Me.btnScript = New System.Windows.Forms.Button()
        Me.lblStaDelBD = New System.Windows.Forms.Label()
        Me.btnExcluirBD = New System.Windows.Forms.Button()
        Me.btnSalvarSair = New System.Windows.Forms.Button()
        Me.lblStaCriacao = New System.Windows.Forms.Label()
        Me.btnCriarBD = New System.Windows.Forms.Button()
        Me.txtErro = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.gpEdit = New System.Windows.Forms.GroupBox()
        Me.txtServidor2 = New System.Windows.Forms.TextBox()
        Me.btnTestar = New System.Windows.Forms.Button()
        Me.txtSenha2 = New System.Windows.Forms.TextBox()
        Me.txtUsuario2 = New System.Windows.Forms.TextBox()
        Me.txtBD2 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btnSalvarSair2 = New System.Windows.Forms.Button()
        Me.btnSair2 = New System.Windows.Forms.Button()
        Me.gpAtual.SuspendLayout()
        Me.gpSistema.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.gpEdit.SuspendLayout()
        Me.SuspendLayout()
        '
        'gpAtual
        '
        Me.gpAtual.Controls.Add(Me.cboServidor)
        Me.gpAtual.Controls.Add(Me.btnTeste)
        Me.gpAtual.Controls.Add(Me.txtSenha)
        Me.gpAtual.Controls.Add(Me.txtUsuario)
        Me.gpAtual.Controls.Add(Me.txtBD)
        Me.gpAtual.Controls.Add(Me.Label4)
        Me.gpAtual.Controls.Add(Me.Label3)
        Me.gpAtual.Controls.Add(Me.Label2)
        Me.gpAtual.Controls.Add(Me.Label1)
        Me.gpAtual.Location = New System.Drawing.Point(6, 3)
        Me.gpAtual.Name = "gpAtual"
        Me.gpAtual.Size = New System.Drawing.Size(420, 210)
        Me.gpAtual.TabIndex = 8
        Me.gpAtual.TabStop = False
        Me.gpAtual.Text = "Banco de Dados Padrão - MASTER"
        '
        'cboServidor
        '
        Me.cboServidor.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboServidor.FormattingEnabled = True
        Me.cboServidor.Location = New System.Drawing.Point(114, 32)
        Me.cboServidor.Name = "cboServidor"
        Me.cboServidor.Size = New System.Drawing.Size(300, 24)
        Me.cboServidor.TabIndex = 45
        '
        'btnTeste
        '
        Me.btnTeste.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTeste.Image = My.Resources.Resources._7671_32x321
        Me.btnTeste.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTeste.Location = New System.Drawing.Point(114, 155)
        Me.btnTeste.Name = "btnTeste"
        Me.btnTeste.Size = New System.Drawing.Size(156, 41)
        Me.btnTeste.TabIndex = 22
        Me.btnTeste.Text = "&Testar Conexão"
        Me.btnTeste.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnTeste.UseVisualStyleBackColor = True
        '
        'txtSenha
        '
        Me.txtSenha.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSenha.Location = New System.Drawing.Point(114, 123)
        Me.txtSenha.Name = "txtSenha"
        Me.txtSenha.Size = New System.Drawing.Size(300, 26)
        Me.txtSenha.TabIndex = 15
        Me.txtSenha.UseSystemPasswordChar = True
        '
        'txtUsuario
        '
        Me.txtUsuario.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUsuario.Location = New System.Drawing.Point(114, 91)
        Me.txtUsuario.Name = "txtUsuario"
        Me.txtUsuario.Size = New System.Drawing.Size(300, 26)
        Me.txtUsuario.TabIndex = 14
        Me.txtUsuario.Text = "sa"
        '
        'txtBD
        '
        Me.txtBD.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBD.Location = New System.Drawing.Point(114, 59)
        Me.txtBD.Name = "txtBD"
        Me.txtBD.Size = New System.Drawing.Size(300, 26)
        Me.txtBD.TabIndex = 13
        Me.txtBD.Text = "Master"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(59, 136)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 13)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Senha:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(59, 104)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Usuario:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(18, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Banco de Dados:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(59, 41)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Servidor:"
        '
        'gpSistema
        '
        Me.gpSistema.Controls.Add(Me.lblStaUser)
        Me.gpSistema.Controls.Add(Me.btnAddUsuarios)
        Me.gpSistema.Controls.Add(Me.lblStatusScript)
        Me.gpSistema.Controls.Add(Me.btnScript)
        Me.gpSistema.Controls.Add(Me.lblStaDelBD)
        Me.gpSistema.Controls.Add(Me.btnExcluirBD)
        Me.gpSistema.Controls.Add(Me.btnSalvarSair)
        Me.gpSistema.Controls.Add(Me.lblStaCriacao)
        Me.gpSistema.Controls.Add(Me.btnCriarBD)
        Me.gpSistema.Enabled = False
        Me.gpSistema.Location = New System.Drawing.Point(6, 214)
        Me.gpSistema.Name = "gpSistema"
        Me.gpSistema.Size = New System.Drawing.Size(420, 260)
        Me.gpSistema.TabIndex = 9
        Me.gpSistema.TabStop = False
        Me.gpSistema.Text = "Configurações Banco de Dados do sistema"
        '
        'lblStaUser
        '
        Me.lblStaUser.AutoSize = True
        Me.lblStaUser.ForeColor = System.Drawing.Color.Red
        Me.lblStaUser.Location = New System.Drawing.Point(211, 95)
        Me.lblStaUser.Name = "lblStaUser"
        Me.lblStaUser.Size = New System.Drawing.Size(16, 13)
        Me.lblStaUser.TabIndex = 44
        Me.lblStaUser.Text = "..."
        '
        'btnAddUsuarios
        '
        Me.btnAddUsuarios.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddUsuarios.Image = My.Resources.Resources.login
        Me.btnAddUsuarios.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAddUsuarios.Location = New System.Drawing.Point(6, 67)
        Me.btnAddUsuarios.Name = "btnAddUsuarios"
        Me.btnAddUsuarios.Size = New System.Drawing.Size(188, 41)
        Me.btnAddUsuarios.TabIndex = 43
        Me.btnAddUsuarios.Text = "&Criar Usuarios Sistema"
        Me.btnAddUsuarios.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAddUsuarios.UseVisualStyleBackColor = True
        '
        'lblStatusScript
        '
        Me.lblStatusScript.AutoSize = True
        Me.lblStatusScript.ForeColor = System.Drawing.Color.Red
        Me.lblStatusScript.Location = New System.Drawing.Point(211, 142)
        Me.lblStatusScript.Name = "lblStatusScript"
        Me.lblStatusScript.Size = New System.Drawing.Size(16, 13)
        Me.lblStatusScript.TabIndex = 42
        Me.lblStatusScript.Text = "..."
        '
        'btnScript
        '
        Me.btnScript.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnScript.Image = My.Resources.Resources.BotaoComandaNova
        Me.btnScript.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnScript.Location = New System.Drawing.Point(6, 114)
        Me.btnScript.Name = "btnScript"
        Me.btnScript.Size = New System.Drawing.Size(188, 41)
        Me.btnScript.TabIndex = 41
        Me.btnScript.Text = "&Executar Script Criação"
        Me.btnScript.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnScript.UseVisualStyleBackColor = True
        '
        'lblStaDelBD
        '
        Me.lblStaDelBD.AutoSize = True
        Me.lblStaDelBD.ForeColor = System.Drawing.Color.Red
        Me.lblStaDelBD.Location = New System.Drawing.Point(211, 189)
        Me.lblStaDelBD.Name = "lblStaDelBD"
        Me.lblStaDelBD.Size = New System.Drawing.Size(16, 13)
        Me.lblStaDelBD.TabIndex = 40
        Me.lblStaDelBD.Text = "..."
        '
        'btnExcluirBD
        '
        Me.btnExcluirBD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExcluirBD.Image = My.Resources.Resources.excluir
        Me.btnExcluirBD.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExcluirBD.Location = New System.Drawing.Point(6, 161)
        Me.btnExcluirBD.Name = "btnExcluirBD"
        Me.btnExcluirBD.Size = New System.Drawing.Size(188, 41)
        Me.btnExcluirBD.TabIndex = 39
        Me.btnExcluirBD.Text = "&Excluir Banco de Dados"
        Me.btnExcluirBD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExcluirBD.UseVisualStyleBackColor = True
        '
        'btnSalvarSair
        '
        Me.btnSalvarSair.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSalvarSair.Image = My.Resources.Resources.Sairw2
        Me.btnSalvarSair.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSalvarSair.Location = New System.Drawing.Point(6, 209)
        Me.btnSalvarSair.Name = "btnSalvarSair"
        Me.btnSalvarSair.Size = New System.Drawing.Size(190, 41)
        Me.btnSalvarSair.TabIndex = 38
        Me.btnSalvarSair.Text = "&Salvar Config e Sair"
        Me.btnSalvarSair.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSalvarSair.UseVisualStyleBackColor = True
        '
        'lblStaCriacao
        '
        Me.lblStaCriacao.AutoSize = True
        Me.lblStaCriacao.ForeColor = System.Drawing.Color.Red
        Me.lblStaCriacao.Location = New System.Drawing.Point(211, 48)
        Me.lblStaCriacao.Name = "lblStaCriacao"
        Me.lblStaCriacao.Size = New System.Drawing.Size(16, 13)
        Me.lblStaCriacao.TabIndex = 36
        Me.lblStaCriacao.Text = "..."
        '
        'btnCriarBD
        '
        Me.btnCriarBD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCriarBD.Image = My.Resources.Resources.ReportOk_Atualizar
        Me.btnCriarBD.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCriarBD.Location = New System.Drawing.Point(6, 20)
        Me.btnCriarBD.Name = "btnCriarBD"
        Me.btnCriarBD.Size = New System.Drawing.Size(188, 41)
        Me.btnCriarBD.TabIndex = 34
        Me.btnCriarBD.Text = "&Criar Banco de Dados"
        Me.btnCriarBD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCriarBD.UseVisualStyleBackColor = True
        '
        'txtErro
        '
        Me.txtErro.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtErro.Location = New System.Drawing.Point(6, 490)
        Me.txtErro.Multiline = True
        Me.txtErro.Name = "txtErro"
        Me.txtErro.ReadOnly = True
        Me.txtErro.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtErro.Size = New System.Drawing.Size(420, 72)
        Me.txtErro.TabIndex = 15
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(5, 474)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 13)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "Mensagem"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(8, 4)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(440, 595)
        Me.TabControl1.TabIndex = 17
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.gpAtual)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.gpSistema)
        Me.TabPage1.Controls.Add(Me.txtErro)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(432, 569)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Nova Conexão / Banco de Dados"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.gpEdit)
        Me.TabPage2.Controls.Add(Me.btnSalvarSair2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(432, 569)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Se Conectar a um Banco de Dados já Existente"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'gpEdit
        '
        Me.gpEdit.Controls.Add(Me.txtServidor2)
        Me.gpEdit.Controls.Add(Me.btnTestar)
        Me.gpEdit.Controls.Add(Me.txtSenha2)
        Me.gpEdit.Controls.Add(Me.txtUsuario2)
        Me.gpEdit.Controls.Add(Me.txtBD2)
        Me.gpEdit.Controls.Add(Me.Label6)
        Me.gpEdit.Controls.Add(Me.Label7)
        Me.gpEdit.Controls.Add(Me.Label8)
        Me.gpEdit.Controls.Add(Me.Label9)
        Me.gpEdit.Location = New System.Drawing.Point(6, 16)
        Me.gpEdit.Name = "gpEdit"
        Me.gpEdit.Size = New System.Drawing.Size(420, 210)
        Me.gpEdit.TabIndex = 40
        Me.gpEdit.TabStop = False
        Me.gpEdit.Text = "Banco de Dados já Existente "
        '
        'txtServidor2
        '
        Me.txtServidor2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtServidor2.Location = New System.Drawing.Point(114, 28)
        Me.txtServidor2.Name = "txtServidor2"
        Me.txtServidor2.Size = New System.Drawing.Size(300, 26)
        Me.txtServidor2.TabIndex = 40
        '
        'btnTestar
        '
        Me.btnTestar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTestar.Image = My.Resources.Resources._7671_32x321
        Me.btnTestar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTestar.Location = New System.Drawing.Point(114, 155)
        Me.btnTestar.Name = "btnTestar"
        Me.btnTestar.Size = New System.Drawing.Size(156, 41)
        Me.btnTestar.TabIndex = 44
        Me.btnTestar.Text = "&Testar Conexão"
        Me.btnTestar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnTestar.UseVisualStyleBackColor = True
        '
        'txtSenha2
        '
        Me.txtSenha2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSenha2.Location = New System.Drawing.Point(114, 123)
        Me.txtSenha2.Name = "txtSenha2"
        Me.txtSenha2.Size = New System.Drawing.Size(300, 26)
        Me.txtSenha2.TabIndex = 43
        Me.txtSenha2.UseSystemPasswordChar = True
        '
        'txtUsuario2
        '
        Me.txtUsuario2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUsuario2.Location = New System.Drawing.Point(114, 91)
        Me.txtUsuario2.Name = "txtUsuario2"
        Me.txtUsuario2.Size = New System.Drawing.Size(300, 26)
        Me.txtUsuario2.TabIndex = 42
        '
        'txtBD2
        '
        Me.txtBD2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBD2.Location = New System.Drawing.Point(114, 59)
        Me.txtBD2.Name = "txtBD2"
        Me.txtBD2.Size = New System.Drawing.Size(300, 26)
        Me.txtBD2.TabIndex = 41
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(59, 136)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(41, 13)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Senha:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(59, 104)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(46, 13)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "Usuario:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(18, 72)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(90, 13)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "Banco de Dados:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(59, 41)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(49, 13)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Servidor:"
        '
        'btnSalvarSair2
        '
        Me.btnSalvarSair2.Enabled = False
        Me.btnSalvarSair2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSalvarSair2.Image = My.Resources.Resources.Gravar_1
        Me.btnSalvarSair2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSalvarSair2.Location = New System.Drawing.Point(120, 241)
        Me.btnSalvarSair2.Name = "btnSalvarSair2"
        Me.btnSalvarSair2.Size = New System.Drawing.Size(270, 41)
        Me.btnSalvarSair2.TabIndex = 39
        Me.btnSalvarSair2.Text = "&Salvar a  Configuração acima  e Sair"
        Me.btnSalvarSair2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSalvarSair2.UseVisualStyleBackColor = True
        '
        'btnSair2
        '
        Me.btnSair2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSair2.Image = My.Resources.Resources.Sairw2
        Me.btnSair2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSair2.Location = New System.Drawing.Point(318, 601)
        Me.btnSair2.Name = "btnSair2"
        Me.btnSair2.Size = New System.Drawing.Size(130, 41)
        Me.btnSair2.TabIndex = 40
        Me.btnSair2.Text = "Fechar Tela"
        Me.btnSair2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSair2.UseVisualStyleBackColor = True
        '
        'ConfiguraBD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(457, 646)
        Me.Controls.Add(Me.btnSair2)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ConfiguraBD"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configura Banco de Dados - SQL Server ..."
        Me.gpAtual.ResumeLayout(False)
        Me.gpAtual.PerformLayout()
        Me.gpSistema.ResumeLayout(False)
        Me.gpSistema.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.gpEdit.ResumeLayout(False)
        Me.gpEdit.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gpAtual As System.Windows.Forms.GroupBox
    Friend WithEvents txtSenha As System.Windows.Forms.TextBox
    Friend WithEvents txtUsuario As System.Windows.Forms.TextBox
    Friend WithEvents txtBD As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnTeste As System.Windows.Forms.Button
    Friend WithEvents gpSistema As System.Windows.Forms.GroupBox
    Friend WithEvents btnSalvarSair As System.Windows.Forms.Button
    Friend WithEvents lblStaCriacao As System.Windows.Forms.Label
    Friend WithEvents btnCriarBD As System.Windows.Forms.Button
    Friend WithEvents lblStaDelBD As System.Windows.Forms.Label
    Friend WithEvents btnExcluirBD As System.Windows.Forms.Button
    Friend WithEvents lblStatusScript As System.Windows.Forms.Label
    Friend WithEvents btnScript As System.Windows.Forms.Button
    Friend WithEvents txtErro As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblStaUser As System.Windows.Forms.Label
    Friend WithEvents btnAddUsuarios As System.Windows.Forms.Button
    Friend WithEvents cboServidor As System.Windows.Forms.ComboBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents gpEdit As System.Windows.Forms.GroupBox
    Friend WithEvents txtServidor2 As System.Windows.Forms.TextBox
    Friend WithEvents btnTestar As System.Windows.Forms.Button
    Friend WithEvents txtSenha2 As System.Windows.Forms.TextBox
    Friend WithEvents txtUsuario2 As System.Windows.Forms.TextBox
    Friend WithEvents txtBD2 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnSalvarSair2 As System.Windows.Forms.Button
    Friend WithEvents btnSair2 As System.Windows.Forms.Button
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmComandaItem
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
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmComandaItem))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.dtgPedido = New System.Windows.Forms.DataGridView()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnOutros = New System.Windows.Forms.Button()
        Me.btnRemover = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtQtd = New System.Windows.Forms.NumericUpDown()
        Me.btnAdicionar = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lstItens = New System.Windows.Forms.ListBox()
        Me.txtItem = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblCodBox = New System.Windows.Forms.Label()
        Me.lblCodPatio = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.porAcrescimo = New System.Windows.Forms.NumericUpDown()
        Me.txtAcrescimo = New System.Windows.Forms.TextBox()
        Me.chkPorcentagemA = New System.Windows.Forms.CheckBox()
        Me.chkPorcentagemD = New System.Windows.Forms.CheckBox()
        Me.txtNome = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtPlaca = New System.Windows.Forms.MaskedTextBox()
        Me.txtPermanencia = New System.Windows.Forms.NumericUpDown()
        Me.txtDias = New System.Windows.Forms.NumericUpDown()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.porDesconto = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblAcrescimo = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtDesconto = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cboAtendente = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtValor = New System.Windows.Forms.TextBox()
        Me.txtObservacao = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cboTipoPagamento = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblRotPlaca = New System.Windows.Forms.Label()
        Me.lblBox = New System.Windows.Forms.Label()
        Me.lblRotBox = New System.Windows.Forms.Label()
        Me.lblPatio = New System.Windows.Forms.Label()
        Me.lblRotPatio = New System.Windows.Forms.Label()
        Me.lblComanda = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.btnBuscar = New System.Windows.Forms.Button()
        Me.txtQtdCliente = New System.Windows.Forms.NumericUpDown()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblDividida = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.lblTroco = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnFecharComanda = New System.Windows.Forms.Button()
        Me.btnImprimir = New System.Windows.Forms.Button()
        Me.btnCalcular = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnFechar = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        CType(Me.dtgPedido, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.txtQtd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.porAcrescimo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPermanencia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDias, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.porDesconto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.txtQtdCliente, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.dtgPedido)
        Me.Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(11, 416)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(679, 210)
        Me.Panel1.TabIndex = 17
        '
        'dtgPedido
        '
        Me.dtgPedido.AllowUserToAddRows = False
        Me.dtgPedido.AllowUserToDeleteRows = False
        Me.dtgPedido.AllowUserToResizeRows = False
        Me.dtgPedido.BackgroundColor = System.Drawing.Color.White
        Me.dtgPedido.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtgPedido.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle18
        Me.dtgPedido.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgPedido.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.dtgPedido.Location = New System.Drawing.Point(0, 3)
        Me.dtgPedido.MultiSelect = False
        Me.dtgPedido.Name = "dtgPedido"
        Me.dtgPedido.ReadOnly = True
        Me.dtgPedido.RowHeadersVisible = False
        Me.dtgPedido.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToDisplayedHeaders
        Me.dtgPedido.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtgPedido.ShowEditingIcon = False
        Me.dtgPedido.Size = New System.Drawing.Size(679, 207)
        Me.dtgPedido.TabIndex = 12
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnOutros)
        Me.GroupBox1.Controls.Add(Me.btnRemover)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txtQtd)
        Me.GroupBox1.Controls.Add(Me.btnAdicionar)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.lstItens)
        Me.GroupBox1.Controls.Add(Me.txtItem)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(279, 79)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(418, 334)
        Me.GroupBox1.TabIndex = 19
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Itens do pedido"
        '
        'btnOutros
        '
        Me.btnOutros.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOutros.Image = My.Resources.Resources.BotaoComandaNova
        Me.btnOutros.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOutros.Location = New System.Drawing.Point(322, 288)
        Me.btnOutros.Name = "btnOutros"
        Me.btnOutros.Size = New System.Drawing.Size(93, 41)
        Me.btnOutros.TabIndex = 29
        Me.btnOutros.Text = "&Outros"
        Me.btnOutros.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOutros.UseVisualStyleBackColor = True
        '
        'btnRemover
        '
        Me.btnRemover.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemover.Image = My.Resources.Resources.excluir
        Me.btnRemover.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRemover.Location = New System.Drawing.Point(217, 288)
        Me.btnRemover.Name = "btnRemover"
        Me.btnRemover.Size = New System.Drawing.Size(99, 41)
        Me.btnRemover.TabIndex = 20
        Me.btnRemover.Text = "Re&mover"
        Me.btnRemover.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRemover.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(5, 25)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(203, 20)
        Me.Label8.TabIndex = 28
        Me.Label8.Text = "Localizar produtos a venda:"
        '
        'txtQtd
        '
        Me.txtQtd.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQtd.Location = New System.Drawing.Point(47, 298)
        Me.txtQtd.Name = "txtQtd"
        Me.txtQtd.Size = New System.Drawing.Size(52, 26)
        Me.txtQtd.TabIndex = 16
        Me.txtQtd.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'btnAdicionar
        '
        Me.btnAdicionar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdicionar.Image = My.Resources.Resources.ReportOk_Atualizar
        Me.btnAdicionar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAdicionar.Location = New System.Drawing.Point(105, 288)
        Me.btnAdicionar.Name = "btnAdicionar"
        Me.btnAdicionar.Size = New System.Drawing.Size(106, 41)
        Me.btnAdicionar.TabIndex = 17
        Me.btnAdicionar.Text = "&Adicionar"
        Me.btnAdicionar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAdicionar.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(6, 304)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(35, 20)
        Me.Label7.TabIndex = 25
        Me.Label7.Text = "Qtd"
        '
        'lstItens
        '
        Me.lstItens.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstItens.FormattingEnabled = True
        Me.lstItens.ItemHeight = 20
        Me.lstItens.Items.AddRange(New Object() {"Coca Cola Zero", "Coca Cola Normal", "Ruffles", "X-Salada", "Outro etc ..."})
        Me.lstItens.Location = New System.Drawing.Point(6, 80)
        Me.lstItens.Name = "lstItens"
        Me.lstItens.Size = New System.Drawing.Size(406, 204)
        Me.lstItens.TabIndex = 15
        '
        'txtItem
        '
        Me.txtItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtItem.Location = New System.Drawing.Point(6, 48)
        Me.txtItem.Name = "txtItem"
        Me.txtItem.Size = New System.Drawing.Size(406, 26)
        Me.txtItem.TabIndex = 14
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblCodBox)
        Me.GroupBox2.Controls.Add(Me.lblCodPatio)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.porAcrescimo)
        Me.GroupBox2.Controls.Add(Me.txtAcrescimo)
        Me.GroupBox2.Controls.Add(Me.chkPorcentagemA)
        Me.GroupBox2.Controls.Add(Me.chkPorcentagemD)
        Me.GroupBox2.Controls.Add(Me.txtNome)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.txtPlaca)
        Me.GroupBox2.Controls.Add(Me.txtPermanencia)
        Me.GroupBox2.Controls.Add(Me.txtDias)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.porDesconto)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.lblAcrescimo)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.txtDesconto)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.cboAtendente)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.txtValor)
        Me.GroupBox2.Controls.Add(Me.txtObservacao)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.cboTipoPagamento)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.lblRotPlaca)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(11, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(262, 410)
        Me.GroupBox2.TabIndex = 20
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Dados Comanda"
        '
        'lblCodBox
        '
        Me.lblCodBox.AutoSize = True
        Me.lblCodBox.Location = New System.Drawing.Point(234, 16)
        Me.lblCodBox.Name = "lblCodBox"
        Me.lblCodBox.Size = New System.Drawing.Size(19, 20)
        Me.lblCodBox.TabIndex = 41
        Me.lblCodBox.Text = "[]"
        Me.lblCodBox.Visible = False
        '
        'lblCodPatio
        '
        Me.lblCodPatio.AutoSize = True
        Me.lblCodPatio.Location = New System.Drawing.Point(214, 16)
        Me.lblCodPatio.Name = "lblCodPatio"
        Me.lblCodPatio.Size = New System.Drawing.Size(19, 20)
        Me.lblCodPatio.TabIndex = 40
        Me.lblCodPatio.Text = "[]"
        Me.lblCodPatio.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(128, 380)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(33, 20)
        Me.Label3.TabIndex = 42
        Me.Label3.Text = "OU"
        '
        'porAcrescimo
        '
        Me.porAcrescimo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.porAcrescimo.Location = New System.Drawing.Point(167, 378)
        Me.porAcrescimo.Name = "porAcrescimo"
        Me.porAcrescimo.Size = New System.Drawing.Size(53, 26)
        Me.porAcrescimo.TabIndex = 12
        '
        'txtAcrescimo
        '
        Me.txtAcrescimo.Enabled = False
        Me.txtAcrescimo.Location = New System.Drawing.Point(13, 378)
        Me.txtAcrescimo.Name = "txtAcrescimo"
        Me.txtAcrescimo.Size = New System.Drawing.Size(109, 26)
        Me.txtAcrescimo.TabIndex = 11
        Me.txtAcrescimo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkPorcentagemA
        '
        Me.chkPorcentagemA.AutoSize = True
        Me.chkPorcentagemA.Checked = True
        Me.chkPorcentagemA.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPorcentagemA.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPorcentagemA.Location = New System.Drawing.Point(114, 359)
        Me.chkPorcentagemA.Name = "chkPorcentagemA"
        Me.chkPorcentagemA.Size = New System.Drawing.Size(142, 21)
        Me.chkPorcentagemA.TabIndex = 10
        Me.chkPorcentagemA.Text = "Em porcentagem?"
        Me.chkPorcentagemA.UseVisualStyleBackColor = True
        '
        'chkPorcentagemD
        '
        Me.chkPorcentagemD.AutoSize = True
        Me.chkPorcentagemD.Checked = True
        Me.chkPorcentagemD.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPorcentagemD.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPorcentagemD.Location = New System.Drawing.Point(112, 305)
        Me.chkPorcentagemD.Name = "chkPorcentagemD"
        Me.chkPorcentagemD.Size = New System.Drawing.Size(142, 21)
        Me.chkPorcentagemD.TabIndex = 7
        Me.chkPorcentagemD.Text = "Em porcentagem?"
        Me.chkPorcentagemD.UseVisualStyleBackColor = True
        '
        'txtNome
        '
        Me.txtNome.Location = New System.Drawing.Point(69, 71)
        Me.txtNome.MaxLength = 30
        Me.txtNome.Name = "txtNome"
        Me.txtNome.Size = New System.Drawing.Size(184, 26)
        Me.txtNome.TabIndex = 49
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(212, 44)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(41, 20)
        Me.Label19.TabIndex = 48
        Me.Label19.Text = "Dias"
        '
        'txtPlaca
        '
        Me.txtPlaca.Location = New System.Drawing.Point(69, 71)
        Me.txtPlaca.Mask = "aaa-####"
        Me.txtPlaca.Name = "txtPlaca"
        Me.txtPlaca.Size = New System.Drawing.Size(123, 26)
        Me.txtPlaca.TabIndex = 2
        '
        'txtPermanencia
        '
        Me.txtPermanencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPermanencia.Location = New System.Drawing.Point(10, 41)
        Me.txtPermanencia.Maximum = New Decimal(New Integer() {721, 0, 0, 0})
        Me.txtPermanencia.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtPermanencia.Name = "txtPermanencia"
        Me.txtPermanencia.Size = New System.Drawing.Size(58, 26)
        Me.txtPermanencia.TabIndex = 0
        Me.txtPermanencia.Value = New Decimal(New Integer() {24, 0, 0, 0})
        '
        'txtDias
        '
        Me.txtDias.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDias.Location = New System.Drawing.Point(148, 40)
        Me.txtDias.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.txtDias.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtDias.Name = "txtDias"
        Me.txtDias.Size = New System.Drawing.Size(58, 26)
        Me.txtDias.TabIndex = 1
        Me.txtDias.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(226, 382)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(27, 22)
        Me.Label18.TabIndex = 46
        Me.Label18.Text = "%"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(226, 333)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(27, 22)
        Me.Label17.TabIndex = 44
        Me.Label17.Text = "%"
        '
        'porDesconto
        '
        Me.porDesconto.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.porDesconto.Location = New System.Drawing.Point(167, 329)
        Me.porDesconto.Name = "porDesconto"
        Me.porDesconto.Size = New System.Drawing.Size(53, 26)
        Me.porDesconto.TabIndex = 9
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(128, 333)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(33, 20)
        Me.Label2.TabIndex = 41
        Me.Label2.Text = "OU"
        '
        'lblAcrescimo
        '
        Me.lblAcrescimo.AutoSize = True
        Me.lblAcrescimo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAcrescimo.Location = New System.Drawing.Point(1, 358)
        Me.lblAcrescimo.Name = "lblAcrescimo"
        Me.lblAcrescimo.Size = New System.Drawing.Size(83, 20)
        Me.lblAcrescimo.TabIndex = 39
        Me.lblAcrescimo.Text = "Acrescimo"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(76, 43)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(75, 20)
        Me.Label15.TabIndex = 38
        Me.Label15.Text = "horas ou "
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(6, 21)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(106, 20)
        Me.Label14.TabIndex = 37
        Me.Label14.Text = "Permanencia:"
        '
        'txtDesconto
        '
        Me.txtDesconto.Enabled = False
        Me.txtDesconto.Location = New System.Drawing.Point(13, 329)
        Me.txtDesconto.Name = "txtDesconto"
        Me.txtDesconto.Size = New System.Drawing.Size(109, 26)
        Me.txtDesconto.TabIndex = 8
        Me.txtDesconto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(1, 306)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(78, 20)
        Me.Label13.TabIndex = 36
        Me.Label13.Text = "Desconto"
        '
        'cboAtendente
        '
        Me.cboAtendente.FormattingEnabled = True
        Me.cboAtendente.Items.AddRange(New Object() {"Carlos", "Paulo", "Beatriz", "Fernanda", "Lucas"})
        Me.cboAtendente.Location = New System.Drawing.Point(8, 185)
        Me.cboAtendente.Name = "cboAtendente"
        Me.cboAtendente.Size = New System.Drawing.Size(245, 28)
        Me.cboAtendente.TabIndex = 4
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(6, 164)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(84, 20)
        Me.Label12.TabIndex = 34
        Me.Label12.Text = "Atendente"
        '
        'txtValor
        '
        Me.txtValor.Location = New System.Drawing.Point(97, 273)
        Me.txtValor.Name = "txtValor"
        Me.txtValor.Size = New System.Drawing.Size(156, 26)
        Me.txtValor.TabIndex = 6
        Me.txtValor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtObservacao
        '
        Me.txtObservacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtObservacao.Location = New System.Drawing.Point(6, 115)
        Me.txtObservacao.MaxLength = 500
        Me.txtObservacao.Multiline = True
        Me.txtObservacao.Name = "txtObservacao"
        Me.txtObservacao.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtObservacao.Size = New System.Drawing.Size(247, 50)
        Me.txtObservacao.TabIndex = 3
        Me.txtObservacao.Text = resources.GetString("txtObservacao.Text")
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(4, 276)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(87, 20)
        Me.Label6.TabIndex = 31
        Me.Label6.Text = "Valor Pago"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(5, 96)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(106, 20)
        Me.Label11.TabIndex = 16
        Me.Label11.Text = "Observações:"
        '
        'cboTipoPagamento
        '
        Me.cboTipoPagamento.FormattingEnabled = True
        Me.cboTipoPagamento.Items.AddRange(New Object() {"Visa", "MasterCard", "American Express", "Dinheiro", "Cheque", "Cartao de Debito"})
        Me.cboTipoPagamento.Location = New System.Drawing.Point(7, 239)
        Me.cboTipoPagamento.Name = "cboTipoPagamento"
        Me.cboTipoPagamento.Size = New System.Drawing.Size(246, 28)
        Me.cboTipoPagamento.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 216)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(125, 20)
        Me.Label4.TabIndex = 29
        Me.Label4.Text = "Tipo Pagamento"
        '
        'lblRotPlaca
        '
        Me.lblRotPlaca.AutoSize = True
        Me.lblRotPlaca.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRotPlaca.Location = New System.Drawing.Point(6, 74)
        Me.lblRotPlaca.Name = "lblRotPlaca"
        Me.lblRotPlaca.Size = New System.Drawing.Size(48, 20)
        Me.lblRotPlaca.TabIndex = 14
        Me.lblRotPlaca.Text = "Placa"
        '
        'lblBox
        '
        Me.lblBox.AutoSize = True
        Me.lblBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBox.Location = New System.Drawing.Point(105, 50)
        Me.lblBox.Name = "lblBox"
        Me.lblBox.Size = New System.Drawing.Size(21, 24)
        Me.lblBox.TabIndex = 13
        Me.lblBox.Text = "0"
        '
        'lblRotBox
        '
        Me.lblRotBox.AutoSize = True
        Me.lblRotBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRotBox.Location = New System.Drawing.Point(5, 52)
        Me.lblRotBox.Name = "lblRotBox"
        Me.lblRotBox.Size = New System.Drawing.Size(40, 20)
        Me.lblRotBox.TabIndex = 10
        Me.lblRotBox.Text = "Box:"
        '
        'lblPatio
        '
        Me.lblPatio.AutoSize = True
        Me.lblPatio.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPatio.Location = New System.Drawing.Point(105, 31)
        Me.lblPatio.Name = "lblPatio"
        Me.lblPatio.Size = New System.Drawing.Size(21, 24)
        Me.lblPatio.TabIndex = 12
        Me.lblPatio.Text = "0"
        '
        'lblRotPatio
        '
        Me.lblRotPatio.AutoSize = True
        Me.lblRotPatio.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRotPatio.Location = New System.Drawing.Point(6, 33)
        Me.lblRotPatio.Name = "lblRotPatio"
        Me.lblRotPatio.Size = New System.Drawing.Size(49, 20)
        Me.lblRotPatio.TabIndex = 9
        Me.lblRotPatio.Text = "Patio:"
        '
        'lblComanda
        '
        Me.lblComanda.AutoSize = True
        Me.lblComanda.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblComanda.Location = New System.Drawing.Point(105, 12)
        Me.lblComanda.Name = "lblComanda"
        Me.lblComanda.Size = New System.Drawing.Size(21, 24)
        Me.lblComanda.TabIndex = 11
        Me.lblComanda.Text = "0"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(5, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 20)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Comanda:"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.btnBuscar)
        Me.GroupBox3.Controls.Add(Me.txtQtdCliente)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.lblComanda)
        Me.GroupBox3.Controls.Add(Me.lblRotPatio)
        Me.GroupBox3.Controls.Add(Me.lblPatio)
        Me.GroupBox3.Controls.Add(Me.lblRotBox)
        Me.GroupBox3.Controls.Add(Me.lblBox)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(279, 3)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(418, 75)
        Me.GroupBox3.TabIndex = 35
        Me.GroupBox3.TabStop = False
        '
        'btnBuscar
        '
        Me.btnBuscar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBuscar.Image = My.Resources.Resources.Pesquisar4
        Me.btnBuscar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBuscar.Location = New System.Drawing.Point(322, 26)
        Me.btnBuscar.Name = "btnBuscar"
        Me.btnBuscar.Size = New System.Drawing.Size(89, 41)
        Me.btnBuscar.TabIndex = 30
        Me.btnBuscar.Text = "&Buscar"
        Me.btnBuscar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnBuscar.UseVisualStyleBackColor = True
        '
        'txtQtdCliente
        '
        Me.txtQtdCliente.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQtdCliente.Location = New System.Drawing.Point(258, 41)
        Me.txtQtdCliente.Maximum = New Decimal(New Integer() {299, 0, 0, 0})
        Me.txtQtdCliente.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtQtdCliente.Name = "txtQtdCliente"
        Me.txtQtdCliente.Size = New System.Drawing.Size(58, 26)
        Me.txtQtdCliente.TabIndex = 39
        Me.txtQtdCliente.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(228, 18)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(88, 20)
        Me.Label10.TabIndex = 38
        Me.Label10.Text = "Qtd Cliente"
        '
        'lblDividida
        '
        Me.lblDividida.AutoSize = True
        Me.lblDividida.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDividida.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblDividida.Location = New System.Drawing.Point(561, 677)
        Me.lblDividida.Name = "lblDividida"
        Me.lblDividida.Size = New System.Drawing.Size(25, 26)
        Me.lblDividida.TabIndex = 49
        Me.lblDividida.Text = "0"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(468, 681)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(93, 20)
        Me.Label20.TabIndex = 48
        Me.Label20.Text = "Dividida: R$"
        '
        'lblTroco
        '
        Me.lblTroco.AutoSize = True
        Me.lblTroco.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTroco.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblTroco.Location = New System.Drawing.Point(561, 655)
        Me.lblTroco.Name = "lblTroco"
        Me.lblTroco.Size = New System.Drawing.Size(25, 26)
        Me.lblTroco.TabIndex = 47
        Me.lblTroco.Text = "0"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(483, 659)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(78, 20)
        Me.Label9.TabIndex = 46
        Me.Label9.Text = "Troco: R$"
        '
        'lblTotal
        '
        Me.lblTotal.AutoSize = True
        Me.lblTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblTotal.Location = New System.Drawing.Point(561, 633)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(25, 26)
        Me.lblTotal.TabIndex = 45
        Me.lblTotal.Text = "0"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(447, 635)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(114, 20)
        Me.Label5.TabIndex = 44
        Me.Label5.Text = "Valor Total: R$"
        '
        'btnFecharComanda
        '
        Me.btnFecharComanda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFecharComanda.Image = My.Resources.Resources.Fechar
        Me.btnFecharComanda.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFecharComanda.Location = New System.Drawing.Point(293, 661)
        Me.btnFecharComanda.Name = "btnFecharComanda"
        Me.btnFecharComanda.Size = New System.Drawing.Size(89, 41)
        Me.btnFecharComanda.TabIndex = 50
        Me.btnFecharComanda.Text = "&Fechar"
        Me.btnFecharComanda.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnFecharComanda.UseVisualStyleBackColor = True
        '
        'btnImprimir
        '
        Me.btnImprimir.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImprimir.Image = My.Resources.Resources.Teste_Impressora1
        Me.btnImprimir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnImprimir.Location = New System.Drawing.Point(203, 661)
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(87, 41)
        Me.btnImprimir.TabIndex = 38
        Me.btnImprimir.Text = "&Imprimir"
        Me.btnImprimir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnImprimir.UseVisualStyleBackColor = True
        '
        'btnCalcular
        '
        Me.btnCalcular.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCalcular.Image = My.Resources.Resources.Calculador2
        Me.btnCalcular.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCalcular.Location = New System.Drawing.Point(96, 661)
        Me.btnCalcular.Name = "btnCalcular"
        Me.btnCalcular.Size = New System.Drawing.Size(104, 41)
        Me.btnCalcular.TabIndex = 13
        Me.btnCalcular.Text = "&Recalcular"
        Me.btnCalcular.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCalcular.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = My.Resources.Resources.Sairw2
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(387, 661)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(77, 41)
        Me.Button1.TabIndex = 21
        Me.Button1.Text = "&Sair"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btnFechar
        '
        Me.btnFechar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFechar.Image = My.Resources.Resources.Gravar_1
        Me.btnFechar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFechar.Location = New System.Drawing.Point(4, 661)
        Me.btnFechar.Name = "btnFechar"
        Me.btnFechar.Size = New System.Drawing.Size(86, 41)
        Me.btnFechar.TabIndex = 18
        Me.btnFechar.Text = "Salvar"
        Me.btnFechar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnFechar.UseVisualStyleBackColor = True
        '
        'frmComandaItem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(702, 708)
        Me.Controls.Add(Me.btnFecharComanda)
        Me.Controls.Add(Me.lblDividida)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.lblTroco)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.btnImprimir)
        Me.Controls.Add(Me.btnCalcular)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnFechar)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmComandaItem"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Comanda - Itens do Pedido"
        Me.Panel1.ResumeLayout(False)
        CType(Me.dtgPedido, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.txtQtd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.porAcrescimo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPermanencia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDias, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.porDesconto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.txtQtdCliente, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents dtgPedido As System.Windows.Forms.DataGridView
    Friend WithEvents btnFechar As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtQtd As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnAdicionar As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lstItens As System.Windows.Forms.ListBox
    Friend WithEvents txtItem As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtPlaca As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblRotPlaca As System.Windows.Forms.Label
    Friend WithEvents txtValor As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cboTipoPagamento As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtObservacao As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cboAtendente As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtDesconto As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtPermanencia As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtAcrescimo As System.Windows.Forms.TextBox
    Friend WithEvents lblAcrescimo As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents porAcrescimo As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents porDesconto As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblBox As System.Windows.Forms.Label
    Friend WithEvents lblRotBox As System.Windows.Forms.Label
    Friend WithEvents lblPatio As System.Windows.Forms.Label
    Friend WithEvents lblRotPatio As System.Windows.Forms.Label
    Friend WithEvents lblComanda As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtDias As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkPorcentagemD As System.Windows.Forms.CheckBox
    Friend WithEvents chkPorcentagemA As System.Windows.Forms.CheckBox
    Friend WithEvents btnCalcular As System.Windows.Forms.Button
    Friend WithEvents btnRemover As System.Windows.Forms.Button
    Friend WithEvents txtNome As System.Windows.Forms.TextBox
    Friend WithEvents txtQtdCliente As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnImprimir As System.Windows.Forms.Button
    Friend WithEvents lblDividida As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents lblTroco As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnOutros As System.Windows.Forms.Button
    Friend WithEvents btnFecharComanda As System.Windows.Forms.Button
    Friend WithEvents lblCodBox As System.Windows.Forms.Label
    Friend WithEvents lblCodPatio As System.Windows.Forms.Label
    Friend WithEvents btnBuscar As System.Windows.Forms.Button
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFecharCaixa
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFecharCaixa))
        Me.gpBase = New System.Windows.Forms.GroupBox()
        Me.cboMovimentoAtual = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblComandasTotal = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblQtdCanceladas = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblComandasAbertas = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblQtdDia = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.lblTroco = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.dtgItens = New System.Windows.Forms.DataGridView()
        Me.btnAtualizar = New System.Windows.Forms.Button()
        Me.btnCancelar = New System.Windows.Forms.Button()
        Me.btnGravar = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.dtgFormaPagamento = New System.Windows.Forms.DataGridView()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.dtgLancamentos = New System.Windows.Forms.DataGridView()
        Me.lblAcrescimos = New System.Windows.Forms.Label()
        Me.lblAcrescimo = New System.Windows.Forms.Label()
        Me.lblTotalGeral = New System.Windows.Forms.Label()
        Me.lblDescontos = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblValor = New System.Windows.Forms.Label()
        Me.lblLancamentos = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblTotalGeralCaixa = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.btnImprimir = New System.Windows.Forms.Button()
        Me.gpBase.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.dtgItens, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.dtgFormaPagamento, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.dtgLancamentos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gpBase
        '
        Me.gpBase.Controls.Add(Me.cboMovimentoAtual)
        Me.gpBase.Controls.Add(Me.Label4)
        Me.gpBase.Controls.Add(Me.GroupBox2)
        Me.gpBase.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gpBase.ForeColor = System.Drawing.Color.Black
        Me.gpBase.Location = New System.Drawing.Point(12, 5)
        Me.gpBase.Name = "gpBase"
        Me.gpBase.Size = New System.Drawing.Size(365, 194)
        Me.gpBase.TabIndex = 4
        Me.gpBase.TabStop = False
        Me.gpBase.Text = "Informações do caixa aberto"
        '
        'cboMovimentoAtual
        '
        Me.cboMovimentoAtual.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.cboMovimentoAtual.FormattingEnabled = True
        Me.cboMovimentoAtual.Location = New System.Drawing.Point(12, 35)
        Me.cboMovimentoAtual.Name = "cboMovimentoAtual"
        Me.cboMovimentoAtual.Size = New System.Drawing.Size(347, 28)
        Me.cboMovimentoAtual.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(12, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(122, 13)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "Movimento selecionado:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblComandasTotal)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.lblQtdCanceladas)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.lblComandasAbertas)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.lblQtdDia)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.ShapeContainer1)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(12, 63)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(347, 122)
        Me.GroupBox2.TabIndex = 17
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Comandas"
        '
        'lblComandasTotal
        '
        Me.lblComandasTotal.AutoSize = True
        Me.lblComandasTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblComandasTotal.Location = New System.Drawing.Point(163, 87)
        Me.lblComandasTotal.Name = "lblComandasTotal"
        Me.lblComandasTotal.Size = New System.Drawing.Size(21, 24)
        Me.lblComandasTotal.TabIndex = 30
        Me.lblComandasTotal.Text = "0"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(25, 90)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(142, 18)
        Me.Label8.TabIndex = 29
        Me.Label8.Text = "Total de Comandas:"
        '
        'lblQtdCanceladas
        '
        Me.lblQtdCanceladas.AutoSize = True
        Me.lblQtdCanceladas.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQtdCanceladas.Location = New System.Drawing.Point(163, 60)
        Me.lblQtdCanceladas.Name = "lblQtdCanceladas"
        Me.lblQtdCanceladas.Size = New System.Drawing.Size(21, 24)
        Me.lblQtdCanceladas.TabIndex = 28
        Me.lblQtdCanceladas.Text = "0"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(5, 62)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(164, 18)
        Me.Label5.TabIndex = 27
        Me.Label5.Text = "Comandas canceladas:"
        '
        'lblComandasAbertas
        '
        Me.lblComandasAbertas.AutoSize = True
        Me.lblComandasAbertas.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblComandasAbertas.Location = New System.Drawing.Point(163, 41)
        Me.lblComandasAbertas.Name = "lblComandasAbertas"
        Me.lblComandasAbertas.Size = New System.Drawing.Size(21, 24)
        Me.lblComandasAbertas.TabIndex = 26
        Me.lblComandasAbertas.Text = "0"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(30, 44)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(138, 18)
        Me.Label6.TabIndex = 25
        Me.Label6.Text = "Comandas abertas:"
        '
        'lblQtdDia
        '
        Me.lblQtdDia.AutoSize = True
        Me.lblQtdDia.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQtdDia.Location = New System.Drawing.Point(163, 22)
        Me.lblQtdDia.Name = "lblQtdDia"
        Me.lblQtdDia.Size = New System.Drawing.Size(21, 24)
        Me.lblQtdDia.TabIndex = 24
        Me.lblQtdDia.Text = "0"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(13, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(154, 18)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "Comandas Fechadas:"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(3, 20)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(341, 99)
        Me.ShapeContainer1.TabIndex = 31
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 7
        Me.LineShape1.X2 = 276
        Me.LineShape1.Y1 = 64
        Me.LineShape1.Y2 = 64
        '
        'lblTroco
        '
        Me.lblTroco.AutoSize = True
        Me.lblTroco.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTroco.Location = New System.Drawing.Point(185, 207)
        Me.lblTroco.Name = "lblTroco"
        Me.lblTroco.Size = New System.Drawing.Size(25, 26)
        Me.lblTroco.TabIndex = 19
        Me.lblTroco.Text = "0"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(61, 211)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(129, 17)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "Troco no Caixa R$:"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.dtgItens)
        Me.Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(415, 244)
        Me.Panel1.TabIndex = 20
        '
        'dtgItens
        '
        Me.dtgItens.AllowUserToAddRows = False
        Me.dtgItens.AllowUserToDeleteRows = False
        Me.dtgItens.AllowUserToResizeRows = False
        Me.dtgItens.BackgroundColor = System.Drawing.Color.White
        Me.dtgItens.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtgItens.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dtgItens.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgItens.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.dtgItens.Location = New System.Drawing.Point(0, 3)
        Me.dtgItens.MultiSelect = False
        Me.dtgItens.Name = "dtgItens"
        Me.dtgItens.ReadOnly = True
        Me.dtgItens.RowHeadersVisible = False
        Me.dtgItens.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToDisplayedHeaders
        Me.dtgItens.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtgItens.ShowEditingIcon = False
        Me.dtgItens.Size = New System.Drawing.Size(415, 241)
        Me.dtgItens.TabIndex = 12
        '
        'btnAtualizar
        '
        Me.btnAtualizar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAtualizar.Image = My.Resources.Resources.Atualizar1
        Me.btnAtualizar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAtualizar.Location = New System.Drawing.Point(400, 296)
        Me.btnAtualizar.Name = "btnAtualizar"
        Me.btnAtualizar.Size = New System.Drawing.Size(129, 41)
        Me.btnAtualizar.TabIndex = 3
        Me.btnAtualizar.Text = "&Atualizar"
        Me.btnAtualizar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAtualizar.UseVisualStyleBackColor = True
        '
        'btnCancelar
        '
        Me.btnCancelar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelar.Image = My.Resources.Resources.Sairw2
        Me.btnCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancelar.Location = New System.Drawing.Point(722, 353)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(106, 41)
        Me.btnCancelar.TabIndex = 4
        Me.btnCancelar.Text = "&Sair"
        Me.btnCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancelar.UseVisualStyleBackColor = True
        '
        'btnGravar
        '
        Me.btnGravar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGravar.Image = My.Resources.Resources.Gravar_1
        Me.btnGravar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGravar.Location = New System.Drawing.Point(400, 344)
        Me.btnGravar.Name = "btnGravar"
        Me.btnGravar.Size = New System.Drawing.Size(129, 41)
        Me.btnGravar.TabIndex = 2
        Me.btnGravar.Text = "&Fechar Caixa"
        Me.btnGravar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnGravar.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(400, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(432, 276)
        Me.TabControl1.TabIndex = 29
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(424, 247)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Itens Vendidos"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Panel2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(424, 247)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Formas de Pagamento"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.dtgFormaPagamento)
        Me.Panel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.Location = New System.Drawing.Point(4, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(414, 244)
        Me.Panel2.TabIndex = 21
        '
        'dtgFormaPagamento
        '
        Me.dtgFormaPagamento.AllowUserToAddRows = False
        Me.dtgFormaPagamento.AllowUserToDeleteRows = False
        Me.dtgFormaPagamento.AllowUserToResizeRows = False
        Me.dtgFormaPagamento.BackgroundColor = System.Drawing.Color.White
        Me.dtgFormaPagamento.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtgFormaPagamento.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dtgFormaPagamento.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgFormaPagamento.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.dtgFormaPagamento.Location = New System.Drawing.Point(0, 3)
        Me.dtgFormaPagamento.MultiSelect = False
        Me.dtgFormaPagamento.Name = "dtgFormaPagamento"
        Me.dtgFormaPagamento.ReadOnly = True
        Me.dtgFormaPagamento.RowHeadersVisible = False
        Me.dtgFormaPagamento.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToDisplayedHeaders
        Me.dtgFormaPagamento.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtgFormaPagamento.ShowEditingIcon = False
        Me.dtgFormaPagamento.Size = New System.Drawing.Size(414, 241)
        Me.dtgFormaPagamento.TabIndex = 12
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.dtgLancamentos)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(424, 247)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Lançamentos"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'dtgLancamentos
        '
        Me.dtgLancamentos.AllowUserToAddRows = False
        Me.dtgLancamentos.AllowUserToDeleteRows = False
        Me.dtgLancamentos.AllowUserToResizeRows = False
        Me.dtgLancamentos.BackgroundColor = System.Drawing.Color.White
        Me.dtgLancamentos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtgLancamentos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dtgLancamentos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgLancamentos.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.dtgLancamentos.Location = New System.Drawing.Point(0, 6)
        Me.dtgLancamentos.MultiSelect = False
        Me.dtgLancamentos.Name = "dtgLancamentos"
        Me.dtgLancamentos.ReadOnly = True
        Me.dtgLancamentos.RowHeadersVisible = False
        Me.dtgLancamentos.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToDisplayedHeaders
        Me.dtgLancamentos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtgLancamentos.ShowEditingIcon = False
        Me.dtgLancamentos.Size = New System.Drawing.Size(424, 241)
        Me.dtgLancamentos.TabIndex = 13
        '
        'lblAcrescimos
        '
        Me.lblAcrescimos.AutoSize = True
        Me.lblAcrescimos.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAcrescimos.ForeColor = System.Drawing.Color.Red
        Me.lblAcrescimos.Location = New System.Drawing.Point(185, 272)
        Me.lblAcrescimos.Name = "lblAcrescimos"
        Me.lblAcrescimos.Size = New System.Drawing.Size(25, 26)
        Me.lblAcrescimos.TabIndex = 56
        Me.lblAcrescimos.Text = "0"
        '
        'lblAcrescimo
        '
        Me.lblAcrescimo.AutoSize = True
        Me.lblAcrescimo.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAcrescimo.Location = New System.Drawing.Point(71, 276)
        Me.lblAcrescimo.Name = "lblAcrescimo"
        Me.lblAcrescimo.Size = New System.Drawing.Size(99, 17)
        Me.lblAcrescimo.TabIndex = 55
        Me.lblAcrescimo.Text = "Acrescimo R$:"
        '
        'lblTotalGeral
        '
        Me.lblTotalGeral.AutoSize = True
        Me.lblTotalGeral.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalGeral.ForeColor = System.Drawing.Color.Navy
        Me.lblTotalGeral.Location = New System.Drawing.Point(185, 293)
        Me.lblTotalGeral.Name = "lblTotalGeral"
        Me.lblTotalGeral.Size = New System.Drawing.Size(25, 26)
        Me.lblTotalGeral.TabIndex = 54
        Me.lblTotalGeral.Text = "0"
        '
        'lblDescontos
        '
        Me.lblDescontos.AutoSize = True
        Me.lblDescontos.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescontos.ForeColor = System.Drawing.Color.Red
        Me.lblDescontos.Location = New System.Drawing.Point(185, 249)
        Me.lblDescontos.Name = "lblDescontos"
        Me.lblDescontos.Size = New System.Drawing.Size(25, 26)
        Me.lblDescontos.TabIndex = 53
        Me.lblDescontos.Text = "0"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(90, 253)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(101, 17)
        Me.Label9.TabIndex = 52
        Me.Label9.Text = "Descontos R$:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(88, 232)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(103, 17)
        Me.Label1.TabIndex = 51
        Me.Label1.Text = "Valor Total R$:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(8, 298)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(181, 17)
        Me.Label12.TabIndex = 49
        Me.Label12.Text = "Valor Arrecadado Total R$:"
        '
        'lblValor
        '
        Me.lblValor.AutoSize = True
        Me.lblValor.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValor.ForeColor = System.Drawing.Color.Black
        Me.lblValor.Location = New System.Drawing.Point(185, 228)
        Me.lblValor.Name = "lblValor"
        Me.lblValor.Size = New System.Drawing.Size(25, 26)
        Me.lblValor.TabIndex = 57
        Me.lblValor.Text = "0"
        '
        'lblLancamentos
        '
        Me.lblLancamentos.AutoSize = True
        Me.lblLancamentos.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLancamentos.ForeColor = System.Drawing.Color.Red
        Me.lblLancamentos.Location = New System.Drawing.Point(186, 316)
        Me.lblLancamentos.Name = "lblLancamentos"
        Me.lblLancamentos.Size = New System.Drawing.Size(25, 26)
        Me.lblLancamentos.TabIndex = 59
        Me.lblLancamentos.Text = "0"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(70, 320)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(119, 17)
        Me.Label7.TabIndex = 58
        Me.Label7.Text = "Lançamentos R$:"
        '
        'lblTotalGeralCaixa
        '
        Me.lblTotalGeralCaixa.AutoSize = True
        Me.lblTotalGeralCaixa.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalGeralCaixa.ForeColor = System.Drawing.Color.Navy
        Me.lblTotalGeralCaixa.Location = New System.Drawing.Point(216, 348)
        Me.lblTotalGeralCaixa.Name = "lblTotalGeralCaixa"
        Me.lblTotalGeralCaixa.Size = New System.Drawing.Size(30, 31)
        Me.lblTotalGeralCaixa.TabIndex = 61
        Me.lblTotalGeralCaixa.Text = "0"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(12, 353)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(212, 24)
        Me.Label14.TabIndex = 60
        Me.Label14.Text = "Valor Total no Caixa R$:"
        '
        'LineShape2
        '
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 9
        Me.LineShape2.X2 = 365
        Me.LineShape2.Y1 = 344
        Me.LineShape2.Y2 = 344
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape2})
        Me.ShapeContainer2.Size = New System.Drawing.Size(835, 398)
        Me.ShapeContainer2.TabIndex = 62
        Me.ShapeContainer2.TabStop = False
        '
        'btnImprimir
        '
        Me.btnImprimir.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImprimir.Image = My.Resources.Resources.Teste_Impressora1
        Me.btnImprimir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnImprimir.Location = New System.Drawing.Point(535, 296)
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(110, 41)
        Me.btnImprimir.TabIndex = 63
        Me.btnImprimir.Text = "&Imprimir"
        Me.btnImprimir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnImprimir.UseVisualStyleBackColor = True
        '
        'frmFecharCaixa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(835, 398)
        Me.Controls.Add(Me.btnImprimir)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lblTroco)
        Me.Controls.Add(Me.lblTotalGeralCaixa)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.lblLancamentos)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblValor)
        Me.Controls.Add(Me.lblAcrescimos)
        Me.Controls.Add(Me.lblAcrescimo)
        Me.Controls.Add(Me.lblTotalGeral)
        Me.Controls.Add(Me.lblDescontos)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btnAtualizar)
        Me.Controls.Add(Me.btnCancelar)
        Me.Controls.Add(Me.btnGravar)
        Me.Controls.Add(Me.gpBase)
        Me.Controls.Add(Me.ShapeContainer2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFecharCaixa"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fechar Caixa"
        Me.gpBase.ResumeLayout(False)
        Me.gpBase.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.dtgItens, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.dtgFormaPagamento, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.dtgLancamentos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gpBase As System.Windows.Forms.GroupBox
    Friend WithEvents btnCancelar As System.Windows.Forms.Button
    Friend WithEvents btnGravar As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents dtgItens As System.Windows.Forms.DataGridView
    Friend WithEvents btnAtualizar As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblComandasTotal As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblQtdCanceladas As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblComandasAbertas As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblQtdDia As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents lblTroco As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cboMovimentoAtual As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents dtgFormaPagamento As System.Windows.Forms.DataGridView
    Friend WithEvents lblAcrescimos As System.Windows.Forms.Label
    Friend WithEvents lblAcrescimo As System.Windows.Forms.Label
    Friend WithEvents lblTotalGeral As System.Windows.Forms.Label
    Friend WithEvents lblDescontos As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblValor As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents dtgLancamentos As System.Windows.Forms.DataGridView
    Friend WithEvents lblLancamentos As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblTotalGeralCaixa As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ShapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents btnImprimir As System.Windows.Forms.Button
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRelFechamento
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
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

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle58 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRelFechamento))
        Dim DataGridViewCellStyle59 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle60 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle61 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnLimpar = New System.Windows.Forms.Button()
        Me.btnPesquisar = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtFim = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dtIni = New System.Windows.Forms.DateTimePicker()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblComandasTotal = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblQtdCanceladas = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblQtdComanda = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.lblValor = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.dtgFechamento = New System.Windows.Forms.DataGridView()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btnExcel = New System.Windows.Forms.Button()
        Me.btnVerComanda = New System.Windows.Forms.Button()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.btnAtualizaGridItens = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.dtgItens = New System.Windows.Forms.DataGridView()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.dtgFormaPagamento = New System.Windows.Forms.DataGridView()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.dtgLancamentos = New System.Windows.Forms.DataGridView()
        Me.GroupBox1.SuspendLayout
        Me.GroupBox2.SuspendLayout
        Me.Panel1.SuspendLayout
        CType(Me.dtgFechamento,System.ComponentModel.ISupportInitialize).BeginInit
        Me.TabControl1.SuspendLayout
        Me.TabPage1.SuspendLayout
        Me.Panel2.SuspendLayout
        CType(Me.dtgItens,System.ComponentModel.ISupportInitialize).BeginInit
        Me.TabPage2.SuspendLayout
        Me.Panel3.SuspendLayout
        CType(Me.dtgFormaPagamento,System.ComponentModel.ISupportInitialize).BeginInit
        Me.TabPage3.SuspendLayout
        CType(Me.dtgLancamentos,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnLimpar)
        Me.GroupBox1.Controls.Add(Me.btnPesquisar)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.dtFim)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.dtIni)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(19, 20)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(395, 120)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = false
        Me.GroupBox1.Text = "Dados da Busca"
        '
        'btnLimpar
        '
        Me.btnLimpar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btnLimpar.Image = My.Resources.Resources.Limpo
        Me.btnLimpar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLimpar.Location = New System.Drawing.Point(262, 62)
        Me.btnLimpar.Name = "btnLimpar"
        Me.btnLimpar.Size = New System.Drawing.Size(102, 41)
        Me.btnLimpar.TabIndex = 3
        Me.btnLimpar.Text = "Limpar"
        Me.btnLimpar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnLimpar.UseVisualStyleBackColor = true
        '
        'btnPesquisar
        '
        Me.btnPesquisar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btnPesquisar.Image = My.Resources.Resources.Pesquisar1
        Me.btnPesquisar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPesquisar.Location = New System.Drawing.Point(23, 62)
        Me.btnPesquisar.Name = "btnPesquisar"
        Me.btnPesquisar.Size = New System.Drawing.Size(216, 41)
        Me.btnPesquisar.TabIndex = 2
        Me.btnPesquisar.Text = "Pesquisar fechamentos"
        Me.btnPesquisar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPesquisar.UseVisualStyleBackColor = true
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label1.Location = New System.Drawing.Point(193, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(33, 17)
        Me.Label1.TabIndex = 38
        Me.Label1.Text = "Ate:"
        '
        'dtFim
        '
        Me.dtFim.Font = New System.Drawing.Font("Microsoft Sans Serif", 10!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.dtFim.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFim.Location = New System.Drawing.Point(232, 23)
        Me.dtFim.Name = "dtFim"
        Me.dtFim.Size = New System.Drawing.Size(132, 23)
        Me.dtFim.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = true
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label3.Location = New System.Drawing.Point(20, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(30, 17)
        Me.Label3.TabIndex = 36
        Me.Label3.Text = "De:"
        '
        'dtIni
        '
        Me.dtIni.Font = New System.Drawing.Font("Microsoft Sans Serif", 10!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.dtIni.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtIni.Location = New System.Drawing.Point(50, 24)
        Me.dtIni.Name = "dtIni"
        Me.dtIni.Size = New System.Drawing.Size(132, 23)
        Me.dtIni.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblComandasTotal)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.lblQtdCanceladas)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.lblQtdComanda)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.ShapeContainer1)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(445, 20)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(376, 93)
        Me.GroupBox2.TabIndex = 18
        Me.GroupBox2.TabStop = false
        Me.GroupBox2.Text = "Total Comandas"
        '
        'lblComandasTotal
        '
        Me.lblComandasTotal.AutoSize = true
        Me.lblComandasTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 13!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblComandasTotal.Location = New System.Drawing.Point(194, 69)
        Me.lblComandasTotal.Name = "lblComandasTotal"
        Me.lblComandasTotal.Size = New System.Drawing.Size(21, 22)
        Me.lblComandasTotal.TabIndex = 30
        Me.lblComandasTotal.Text = "0"
        '
        'Label8
        '
        Me.Label8.AutoSize = true
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 10!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label8.Location = New System.Drawing.Point(56, 72)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(135, 17)
        Me.Label8.TabIndex = 29
        Me.Label8.Text = "Total de Comandas:"
        '
        'lblQtdCanceladas
        '
        Me.lblQtdCanceladas.AutoSize = true
        Me.lblQtdCanceladas.Font = New System.Drawing.Font("Microsoft Sans Serif", 13!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblQtdCanceladas.Location = New System.Drawing.Point(194, 43)
        Me.lblQtdCanceladas.Name = "lblQtdCanceladas"
        Me.lblQtdCanceladas.Size = New System.Drawing.Size(21, 22)
        Me.lblQtdCanceladas.TabIndex = 28
        Me.lblQtdCanceladas.Text = "0"
        '
        'Label5
        '
        Me.Label5.AutoSize = true
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label5.Location = New System.Drawing.Point(36, 46)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(155, 17)
        Me.Label5.TabIndex = 27
        Me.Label5.Text = "Comandas canceladas:"
        '
        'lblQtdComanda
        '
        Me.lblQtdComanda.AutoSize = true
        Me.lblQtdComanda.Font = New System.Drawing.Font("Microsoft Sans Serif", 13!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblQtdComanda.Location = New System.Drawing.Point(194, 24)
        Me.lblQtdComanda.Name = "lblQtdComanda"
        Me.lblQtdComanda.Size = New System.Drawing.Size(21, 22)
        Me.lblQtdComanda.TabIndex = 24
        Me.lblQtdComanda.Text = "0"
        '
        'Label2
        '
        Me.Label2.AutoSize = true
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label2.Location = New System.Drawing.Point(43, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(145, 17)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "Comandas Fechadas:"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(3, 20)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(370, 70)
        Me.ShapeContainer1.TabIndex = 31
        Me.ShapeContainer1.TabStop = false
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 25
        Me.LineShape1.X2 = 349
        Me.LineShape1.Y1 = 47
        Me.LineShape1.Y2 = 47
        '
        'lblValor
        '
        Me.lblValor.AutoSize = true
        Me.lblValor.Font = New System.Drawing.Font("Microsoft Sans Serif", 15!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblValor.ForeColor = System.Drawing.Color.Red
        Me.lblValor.Location = New System.Drawing.Point(638, 116)
        Me.lblValor.Name = "lblValor"
        Me.lblValor.Size = New System.Drawing.Size(24, 25)
        Me.lblValor.TabIndex = 20
        Me.lblValor.Text = "0"
        '
        'Label4
        '
        Me.Label4.AutoSize = true
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label4.Location = New System.Drawing.Point(449, 122)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(185, 17)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "Valor Arrecadado  Total R$:"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.dtgFechamento)
        Me.Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Panel1.Location = New System.Drawing.Point(7, 187)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(679, 291)
        Me.Panel1.TabIndex = 21
        '
        'dtgFechamento
        '
        Me.dtgFechamento.AllowUserToAddRows = false
        Me.dtgFechamento.AllowUserToDeleteRows = false
        Me.dtgFechamento.AllowUserToResizeRows = false
        Me.dtgFechamento.BackgroundColor = System.Drawing.Color.White
        Me.dtgFechamento.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle58.Font = New System.Drawing.Font("Microsoft Sans Serif", 10!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.dtgFechamento.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle58
        Me.dtgFechamento.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgFechamento.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.dtgFechamento.Location = New System.Drawing.Point(0, 3)
        Me.dtgFechamento.MultiSelect = false
        Me.dtgFechamento.Name = "dtgFechamento"
        Me.dtgFechamento.ReadOnly = true
        Me.dtgFechamento.RowHeadersVisible = false
        Me.dtgFechamento.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToDisplayedHeaders
        Me.dtgFechamento.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtgFechamento.ShowEditingIcon = false
        Me.dtgFechamento.Size = New System.Drawing.Size(679, 288)
        Me.dtgFechamento.TabIndex = 12
        '
        'Label6
        '
        Me.Label6.AutoSize = true
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label6.Location = New System.Drawing.Point(3, 164)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(309, 20)
        Me.Label6.TabIndex = 22
        Me.Label6.Text = "Fechamentos do periodo selecionado"
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"),System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList.Images.SetKeyName(0, "refresh.png")
        '
        'Label9
        '
        Me.Label9.AutoSize = true
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label9.Location = New System.Drawing.Point(3, 496)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(592, 13)
        Me.Label9.TabIndex = 44
        Me.Label9.Text = "Selecione um fechamento com duplo click para ver os itens vendidos na grid ao lad"& _ 
    "o refrente ao fechamento selecionado ..."
        '
        'btnExcel
        '
        Me.btnExcel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btnExcel.Image = My.Resources.Resources.Excel
        Me.btnExcel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExcel.Location = New System.Drawing.Point(887, 545)
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(94, 41)
        Me.btnExcel.TabIndex = 6
        Me.btnExcel.Text = "&Exportar"
        Me.btnExcel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExcel.UseVisualStyleBackColor = true
        '
        'btnVerComanda
        '
        Me.btnVerComanda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btnVerComanda.Image = My.Resources.Resources.Pesquisar1
        Me.btnVerComanda.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnVerComanda.Location = New System.Drawing.Point(711, 545)
        Me.btnVerComanda.Name = "btnVerComanda"
        Me.btnVerComanda.Size = New System.Drawing.Size(170, 41)
        Me.btnVerComanda.TabIndex = 5
        Me.btnVerComanda.Text = "Consultar Comandas"
        Me.btnVerComanda.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnVerComanda.UseVisualStyleBackColor = true
        '
        'btnSair
        '
        Me.btnSair.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btnSair.Image = My.Resources.Resources.Sairw2
        Me.btnSair.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSair.Location = New System.Drawing.Point(987, 545)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(80, 41)
        Me.btnSair.TabIndex = 7
        Me.btnSair.Text = "&Sair"
        Me.btnSair.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSair.UseVisualStyleBackColor = true
        '
        'btnAtualizaGridItens
        '
        Me.btnAtualizaGridItens.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btnAtualizaGridItens.Image = My.Resources.Resources.refresh
        Me.btnAtualizaGridItens.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAtualizaGridItens.Location = New System.Drawing.Point(711, 498)
        Me.btnAtualizaGridItens.Name = "btnAtualizaGridItens"
        Me.btnAtualizaGridItens.Size = New System.Drawing.Size(356, 41)
        Me.btnAtualizaGridItens.TabIndex = 4
        Me.btnAtualizaGridItens.Text = "Mostrar itens vendido no periodo selecionado"
        Me.btnAtualizaGridItens.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAtualizaGridItens.UseVisualStyleBackColor = true
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.TabControl1.Location = New System.Drawing.Point(692, 157)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(376, 335)
        Me.TabControl1.TabIndex = 50
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Panel2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(368, 306)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Itens Vendidos"
        Me.TabPage1.UseVisualStyleBackColor = true
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.dtgItens)
        Me.Panel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(361, 293)
        Me.Panel2.TabIndex = 20
        '
        'dtgItens
        '
        Me.dtgItens.AllowUserToAddRows = false
        Me.dtgItens.AllowUserToDeleteRows = false
        Me.dtgItens.AllowUserToResizeRows = false
        Me.dtgItens.BackgroundColor = System.Drawing.Color.White
        Me.dtgItens.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle59.Font = New System.Drawing.Font("Microsoft Sans Serif", 11!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.dtgItens.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle59
        Me.dtgItens.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgItens.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.dtgItens.Location = New System.Drawing.Point(0, 5)
        Me.dtgItens.MultiSelect = false
        Me.dtgItens.Name = "dtgItens"
        Me.dtgItens.ReadOnly = true
        Me.dtgItens.RowHeadersVisible = false
        Me.dtgItens.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToDisplayedHeaders
        Me.dtgItens.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtgItens.ShowEditingIcon = false
        Me.dtgItens.Size = New System.Drawing.Size(361, 288)
        Me.dtgItens.TabIndex = 12
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Panel3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(368, 306)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Formas de Pagamento"
        Me.TabPage2.UseVisualStyleBackColor = true
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.dtgFormaPagamento)
        Me.Panel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Panel3.Location = New System.Drawing.Point(4, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(361, 293)
        Me.Panel3.TabIndex = 21
        '
        'dtgFormaPagamento
        '
        Me.dtgFormaPagamento.AllowUserToAddRows = false
        Me.dtgFormaPagamento.AllowUserToDeleteRows = false
        Me.dtgFormaPagamento.AllowUserToResizeRows = false
        Me.dtgFormaPagamento.BackgroundColor = System.Drawing.Color.White
        Me.dtgFormaPagamento.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle60.Font = New System.Drawing.Font("Microsoft Sans Serif", 11!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.dtgFormaPagamento.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle60
        Me.dtgFormaPagamento.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgFormaPagamento.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.dtgFormaPagamento.Location = New System.Drawing.Point(0, 5)
        Me.dtgFormaPagamento.MultiSelect = false
        Me.dtgFormaPagamento.Name = "dtgFormaPagamento"
        Me.dtgFormaPagamento.ReadOnly = true
        Me.dtgFormaPagamento.RowHeadersVisible = false
        Me.dtgFormaPagamento.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToDisplayedHeaders
        Me.dtgFormaPagamento.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtgFormaPagamento.ShowEditingIcon = false
        Me.dtgFormaPagamento.Size = New System.Drawing.Size(361, 288)
        Me.dtgFormaPagamento.TabIndex = 12
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.dtgLancamentos)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(368, 306)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Lançamentos"
        Me.TabPage3.UseVisualStyleBackColor = true
        '
        'dtgLancamentos
        '
        Me.dtgLancamentos.AllowUserToAddRows = false
        Me.dtgLancamentos.AllowUserToDeleteRows = false
        Me.dtgLancamentos.AllowUserToResizeRows = false
        Me.dtgLancamentos.BackgroundColor = System.Drawing.Color.White
        Me.dtgLancamentos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle61.Font = New System.Drawing.Font("Microsoft Sans Serif", 10!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.dtgLancamentos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle61
        Me.dtgLancamentos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgLancamentos.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.dtgLancamentos.Location = New System.Drawing.Point(0, 5)
        Me.dtgLancamentos.MultiSelect = false
        Me.dtgLancamentos.Name = "dtgLancamentos"
        Me.dtgLancamentos.ReadOnly = true
        Me.dtgLancamentos.RowHeadersVisible = false
        Me.dtgLancamentos.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToDisplayedHeaders
        Me.dtgLancamentos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtgLancamentos.ShowEditingIcon = false
        Me.dtgLancamentos.Size = New System.Drawing.Size(368, 301)
        Me.dtgLancamentos.TabIndex = 13
        '
        'frmRelFechamento
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1070, 590)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btnExcel)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.btnVerComanda)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.btnAtualizaGridItens)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblValor)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.KeyPreview = true
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "frmRelFechamento"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Relatorio Fechamento"
        Me.GroupBox1.ResumeLayout(false)
        Me.GroupBox1.PerformLayout
        Me.GroupBox2.ResumeLayout(false)
        Me.GroupBox2.PerformLayout
        Me.Panel1.ResumeLayout(false)
        CType(Me.dtgFechamento,System.ComponentModel.ISupportInitialize).EndInit
        Me.TabControl1.ResumeLayout(false)
        Me.TabPage1.ResumeLayout(false)
        Me.Panel2.ResumeLayout(false)
        CType(Me.dtgItens,System.ComponentModel.ISupportInitialize).EndInit
        Me.TabPage2.ResumeLayout(false)
        Me.Panel3.ResumeLayout(false)
        CType(Me.dtgFormaPagamento,System.ComponentModel.ISupportInitialize).EndInit
        Me.TabPage3.ResumeLayout(false)
        CType(Me.dtgLancamentos,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtFim As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtIni As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnLimpar As System.Windows.Forms.Button
    Friend WithEvents btnPesquisar As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblComandasTotal As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblQtdCanceladas As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblQtdComanda As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents lblValor As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents dtgFechamento As System.Windows.Forms.DataGridView
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnAtualizaGridItens As System.Windows.Forms.Button
    Friend WithEvents btnSair As System.Windows.Forms.Button
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents btnVerComanda As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnExcel As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents dtgItens As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents dtgFormaPagamento As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents dtgLancamentos As System.Windows.Forms.DataGridView
End Class

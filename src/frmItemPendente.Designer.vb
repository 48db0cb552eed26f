<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmItemPendente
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmItemPendente))
        Me.cboQtd = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboStatus = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboAtendente = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblRotLocal = New System.Windows.Forms.Label()
        Me.lblRotBox = New System.Windows.Forms.Label()
        Me.txtLocal = New System.Windows.Forms.TextBox()
        Me.txtBox = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cboMovimentoAtual = New System.Windows.Forms.ComboBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.dtgPesquisa = New System.Windows.Forms.DataGridView()
        Me.btnGravar = New System.Windows.Forms.Button()
        Me.btnFiltrar = New System.Windows.Forms.Button()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.TimerAtualizacao = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.dtgPesquisa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cboQtd
        '
        Me.cboQtd.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboQtd.FormattingEnabled = True
        Me.cboQtd.Items.AddRange(New Object() {"Todos", "10", "20", "30", "40", "50"})
        Me.cboQtd.Location = New System.Drawing.Point(125, 59)
        Me.cboQtd.Name = "cboQtd"
        Me.cboQtd.Size = New System.Drawing.Size(133, 28)
        Me.cboQtd.TabIndex = 30
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(52, 62)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(67, 20)
        Me.Label3.TabIndex = 31
        Me.Label3.Text = "Mostrar:"
        '
        'cboStatus
        '
        Me.cboStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboStatus.FormattingEnabled = True
        Me.cboStatus.Items.AddRange(New Object() {"Todos", "Pendente", "Entregue"})
        Me.cboStatus.Location = New System.Drawing.Point(401, 25)
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.Size = New System.Drawing.Size(133, 28)
        Me.cboStatus.TabIndex = 32
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(335, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 20)
        Me.Label1.TabIndex = 33
        Me.Label1.Text = "Status:"
        '
        'cboAtendente
        '
        Me.cboAtendente.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAtendente.FormattingEnabled = True
        Me.cboAtendente.Items.AddRange(New Object() {"Todos", "Pendente", "Entregue"})
        Me.cboAtendente.Location = New System.Drawing.Point(401, 59)
        Me.cboAtendente.Name = "cboAtendente"
        Me.cboAtendente.Size = New System.Drawing.Size(133, 28)
        Me.cboAtendente.TabIndex = 34
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(299, 62)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 20)
        Me.Label2.TabIndex = 35
        Me.Label2.Text = "Funcionario:"
        '
        'lblRotLocal
        '
        Me.lblRotLocal.AutoSize = True
        Me.lblRotLocal.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRotLocal.ForeColor = System.Drawing.Color.Black
        Me.lblRotLocal.Location = New System.Drawing.Point(10, 99)
        Me.lblRotLocal.Name = "lblRotLocal"
        Me.lblRotLocal.Size = New System.Drawing.Size(71, 20)
        Me.lblRotLocal.TabIndex = 36
        Me.lblRotLocal.Text = "[ Local ] :"
        '
        'lblRotBox
        '
        Me.lblRotBox.AutoSize = True
        Me.lblRotBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRotBox.ForeColor = System.Drawing.Color.Black
        Me.lblRotBox.Location = New System.Drawing.Point(286, 96)
        Me.lblRotBox.Name = "lblRotBox"
        Me.lblRotBox.Size = New System.Drawing.Size(60, 20)
        Me.lblRotBox.TabIndex = 37
        Me.lblRotBox.Text = "[ Box ] :"
        '
        'txtLocal
        '
        Me.txtLocal.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLocal.Location = New System.Drawing.Point(125, 96)
        Me.txtLocal.MaxLength = 50
        Me.txtLocal.Name = "txtLocal"
        Me.txtLocal.Size = New System.Drawing.Size(133, 26)
        Me.txtLocal.TabIndex = 38
        '
        'txtBox
        '
        Me.txtBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBox.Location = New System.Drawing.Point(401, 93)
        Me.txtBox.MaxLength = 50
        Me.txtBox.Name = "txtBox"
        Me.txtBox.Size = New System.Drawing.Size(133, 26)
        Me.txtBox.TabIndex = 39
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cboMovimentoAtual)
        Me.GroupBox1.Controls.Add(Me.cboStatus)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.cboQtd)
        Me.GroupBox1.Controls.Add(Me.txtBox)
        Me.GroupBox1.Controls.Add(Me.txtLocal)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.lblRotBox)
        Me.GroupBox1.Controls.Add(Me.cboAtendente)
        Me.GroupBox1.Controls.Add(Me.lblRotLocal)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox1.Location = New System.Drawing.Point(150, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(555, 136)
        Me.GroupBox1.TabIndex = 42
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Itens pendentes para o Movimento:"
        '
        'cboMovimentoAtual
        '
        Me.cboMovimentoAtual.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.cboMovimentoAtual.FormattingEnabled = True
        Me.cboMovimentoAtual.Location = New System.Drawing.Point(14, 23)
        Me.cboMovimentoAtual.Name = "cboMovimentoAtual"
        Me.cboMovimentoAtual.Size = New System.Drawing.Size(282, 28)
        Me.cboMovimentoAtual.TabIndex = 40
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.dtgPesquisa)
        Me.Panel1.Location = New System.Drawing.Point(12, 154)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(810, 492)
        Me.Panel1.TabIndex = 44
        '
        'dtgPesquisa
        '
        Me.dtgPesquisa.AllowUserToAddRows = False
        Me.dtgPesquisa.AllowUserToDeleteRows = False
        Me.dtgPesquisa.AllowUserToResizeRows = False
        Me.dtgPesquisa.BackgroundColor = System.Drawing.Color.White
        Me.dtgPesquisa.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtgPesquisa.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dtgPesquisa.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgPesquisa.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.dtgPesquisa.Location = New System.Drawing.Point(0, 3)
        Me.dtgPesquisa.MultiSelect = False
        Me.dtgPesquisa.Name = "dtgPesquisa"
        Me.dtgPesquisa.ReadOnly = True
        Me.dtgPesquisa.RowHeadersVisible = False
        Me.dtgPesquisa.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToDisplayedHeaders
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtgPesquisa.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.dtgPesquisa.RowTemplate.Height = 30
        Me.dtgPesquisa.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtgPesquisa.ShowEditingIcon = False
        Me.dtgPesquisa.Size = New System.Drawing.Size(810, 489)
        Me.dtgPesquisa.TabIndex = 7
        '
        'btnGravar
        '
        Me.btnGravar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGravar.Image = My.Resources.Resources.Gravar_1
        Me.btnGravar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGravar.Location = New System.Drawing.Point(12, 107)
        Me.btnGravar.Name = "btnGravar"
        Me.btnGravar.Size = New System.Drawing.Size(132, 41)
        Me.btnGravar.TabIndex = 46
        Me.btnGravar.Text = "&Item Entregue"
        Me.btnGravar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnGravar.UseVisualStyleBackColor = True
        '
        'btnFiltrar
        '
        Me.btnFiltrar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFiltrar.Image = My.Resources.Resources.refresh2
        Me.btnFiltrar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFiltrar.Location = New System.Drawing.Point(12, 53)
        Me.btnFiltrar.Name = "btnFiltrar"
        Me.btnFiltrar.Size = New System.Drawing.Size(132, 41)
        Me.btnFiltrar.TabIndex = 41
        Me.btnFiltrar.Text = "Atualizar Itens"
        Me.btnFiltrar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnFiltrar.UseVisualStyleBackColor = True
        '
        'btnSair
        '
        Me.btnSair.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSair.Image = My.Resources.Resources.Sairw2
        Me.btnSair.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSair.Location = New System.Drawing.Point(711, 105)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(112, 41)
        Me.btnSair.TabIndex = 40
        Me.btnSair.Text = "&Sair"
        Me.btnSair.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'TimerAtualizacao
        '
        Me.TimerAtualizacao.Enabled = True
        Me.TimerAtualizacao.Interval = 500000
        '
        'frmItemPendente
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(829, 650)
        Me.Controls.Add(Me.btnGravar)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnFiltrar)
        Me.Controls.Add(Me.btnSair)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmItemPendente"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Itens Pendentes"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.dtgPesquisa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cboQtd As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboStatus As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboAtendente As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblRotLocal As System.Windows.Forms.Label
    Friend WithEvents lblRotBox As System.Windows.Forms.Label
    Friend WithEvents txtLocal As System.Windows.Forms.TextBox
    Friend WithEvents txtBox As System.Windows.Forms.TextBox
    Friend WithEvents btnFiltrar As System.Windows.Forms.Button
    Friend WithEvents btnSair As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents dtgPesquisa As System.Windows.Forms.DataGridView
    Friend WithEvents cboMovimentoAtual As System.Windows.Forms.ComboBox
    Friend WithEvents btnGravar As System.Windows.Forms.Button
    Friend WithEvents TimerAtualizacao As System.Windows.Forms.Timer
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBuscaCliente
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBuscaCliente))
        Me.gbCampoInicial = New System.Windows.Forms.GroupBox()
        Me.optProduto = New System.Windows.Forms.RadioButton()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.btnBusca = New System.Windows.Forms.Button()
        Me.txtPlaca = New System.Windows.Forms.MaskedTextBox()
        Me.optPessoas = New System.Windows.Forms.RadioButton()
        Me.optPlaca = New System.Windows.Forms.RadioButton()
        Me.txtNome = New System.Windows.Forms.TextBox()
        Me.ListViewResult = New System.Windows.Forms.ListView()
        Me.ImageListButton20 = New System.Windows.Forms.ImageList(Me.components)
        Me.gbCampoInicial.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbCampoInicial
        '
        Me.gbCampoInicial.Controls.Add(Me.optProduto)
        Me.gbCampoInicial.Controls.Add(Me.txtPlaca)
        Me.gbCampoInicial.Controls.Add(Me.optPessoas)
        Me.gbCampoInicial.Controls.Add(Me.optPlaca)
        Me.gbCampoInicial.Controls.Add(Me.txtNome)
        Me.gbCampoInicial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbCampoInicial.Location = New System.Drawing.Point(12, 12)
        Me.gbCampoInicial.Name = "gbCampoInicial"
        Me.gbCampoInicial.Size = New System.Drawing.Size(283, 95)
        Me.gbCampoInicial.TabIndex = 35
        Me.gbCampoInicial.TabStop = False
        Me.gbCampoInicial.Text = "Por ..."
        '
        'optProduto
        '
        Me.optProduto.AutoSize = True
        Me.optProduto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optProduto.ForeColor = System.Drawing.Color.Black
        Me.optProduto.Location = New System.Drawing.Point(213, 19)
        Me.optProduto.Name = "optProduto"
        Me.optProduto.Size = New System.Drawing.Size(62, 17)
        Me.optProduto.TabIndex = 54
        Me.optProduto.Text = "Produto"
        Me.optProduto.UseVisualStyleBackColor = True
        '
        'btnSair
        '
        Me.btnSair.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSair.Image = My.Resources.Resources.Sairw2
        Me.btnSair.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSair.Location = New System.Drawing.Point(305, 65)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(123, 41)
        Me.btnSair.TabIndex = 53
        Me.btnSair.Text = "&Sair"
        Me.btnSair.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'btnBusca
        '
        Me.btnBusca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnBusca.Image = My.Resources.Resources.Pesquisar3
        Me.btnBusca.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBusca.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnBusca.Location = New System.Drawing.Point(305, 19)
        Me.btnBusca.Name = "btnBusca"
        Me.btnBusca.Size = New System.Drawing.Size(123, 41)
        Me.btnBusca.TabIndex = 2
        Me.btnBusca.Text = "Buscar"
        Me.btnBusca.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnBusca.UseVisualStyleBackColor = True
        '
        'txtPlaca
        '
        Me.txtPlaca.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPlaca.Location = New System.Drawing.Point(11, 51)
        Me.txtPlaca.Mask = "aaa-####"
        Me.txtPlaca.Name = "txtPlaca"
        Me.txtPlaca.Size = New System.Drawing.Size(123, 30)
        Me.txtPlaca.TabIndex = 0
        '
        'optPessoas
        '
        Me.optPessoas.AutoSize = True
        Me.optPessoas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPessoas.ForeColor = System.Drawing.Color.Black
        Me.optPessoas.Location = New System.Drawing.Point(105, 19)
        Me.optPessoas.Name = "optPessoas"
        Me.optPessoas.Size = New System.Drawing.Size(102, 17)
        Me.optPessoas.TabIndex = 2
        Me.optPessoas.Text = "Nome do cliente"
        Me.optPessoas.UseVisualStyleBackColor = True
        '
        'optPlaca
        '
        Me.optPlaca.AutoSize = True
        Me.optPlaca.Checked = True
        Me.optPlaca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPlaca.ForeColor = System.Drawing.Color.Black
        Me.optPlaca.Location = New System.Drawing.Point(11, 19)
        Me.optPlaca.Name = "optPlaca"
        Me.optPlaca.Size = New System.Drawing.Size(94, 17)
        Me.optPlaca.TabIndex = 1
        Me.optPlaca.TabStop = True
        Me.optPlaca.Text = "Placa do carro"
        Me.optPlaca.UseVisualStyleBackColor = True
        '
        'txtNome
        '
        Me.txtNome.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNome.Location = New System.Drawing.Point(11, 51)
        Me.txtNome.MaxLength = 30
        Me.txtNome.Name = "txtNome"
        Me.txtNome.Size = New System.Drawing.Size(262, 30)
        Me.txtNome.TabIndex = 2
        Me.txtNome.Visible = False
        '
        'ListViewResult
        '
        Me.ListViewResult.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ListViewResult.LargeImageList = Me.ImageListButton20
        Me.ListViewResult.Location = New System.Drawing.Point(11, 112)
        Me.ListViewResult.Name = "ListViewResult"
        Me.ListViewResult.Size = New System.Drawing.Size(417, 175)
        Me.ListViewResult.SmallImageList = Me.ImageListButton20
        Me.ListViewResult.TabIndex = 36
        Me.ListViewResult.UseCompatibleStateImageBehavior = False
        '
        'ImageListButton20
        '
        Me.ImageListButton20.ImageStream = CType(resources.GetObject("ImageListButton20.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListButton20.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListButton20.Images.SetKeyName(0, "Info2.jpg")
        Me.ImageListButton20.Images.SetKeyName(1, "Acrescimo.jpg")
        Me.ImageListButton20.Images.SetKeyName(2, "Desconto.jpg")
        Me.ImageListButton20.Images.SetKeyName(3, "Pedido2.jpg")
        Me.ImageListButton20.Images.SetKeyName(4, "Despertador.jpg")
        Me.ImageListButton20.Images.SetKeyName(5, "NoTempo.jpg")
        Me.ImageListButton20.Images.SetKeyName(6, "Dinheiro.jpg")
        '
        'frmBuscaCliente
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(436, 294)
        Me.Controls.Add(Me.ListViewResult)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.gbCampoInicial)
        Me.Controls.Add(Me.btnBusca)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBuscaCliente"
        Me.Text = "Busca de Cliente & Produtos"
        Me.gbCampoInicial.ResumeLayout(False)
        Me.gbCampoInicial.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbCampoInicial As System.Windows.Forms.GroupBox
    Friend WithEvents optPessoas As System.Windows.Forms.RadioButton
    Friend WithEvents optPlaca As System.Windows.Forms.RadioButton
    Friend WithEvents txtPlaca As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtNome As System.Windows.Forms.TextBox
    Friend WithEvents btnBusca As System.Windows.Forms.Button
    Friend WithEvents btnSair As System.Windows.Forms.Button
    Friend WithEvents optProduto As System.Windows.Forms.RadioButton
    Friend WithEvents ListViewResult As System.Windows.Forms.ListView
    Friend WithEvents ImageListButton20 As System.Windows.Forms.ImageList
End Class

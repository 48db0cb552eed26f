<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPatioBox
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

    'OBSERVAÇÃO: O procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPatioBox))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.dtgPesquisa = New System.Windows.Forms.DataGridView()
        Me.btnExcluir = New System.Windows.Forms.Button()
        Me.cboBox = New System.Windows.Forms.ComboBox()
        Me.lblRotBox = New System.Windows.Forms.Label()
        Me.btnExibir = New System.Windows.Forms.Button()
        Me.btnGravar = New System.Windows.Forms.Button()
        Me.lblRotLocal = New System.Windows.Forms.Label()
        Me.cboPatio = New System.Windows.Forms.ComboBox()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        CType(Me.dtgPesquisa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.dtgPesquisa)
        Me.Panel1.Location = New System.Drawing.Point(9, 148)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(331, 171)
        Me.Panel1.TabIndex = 21
        '
        'dtgPesquisa
        '
        Me.dtgPesquisa.AllowUserToAddRows = False
        Me.dtgPesquisa.AllowUserToDeleteRows = False
        Me.dtgPesquisa.AllowUserToResizeRows = False
        Me.dtgPesquisa.BackgroundColor = System.Drawing.Color.White
        Me.dtgPesquisa.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dtgPesquisa.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dtgPesquisa.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dtgPesquisa.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.dtgPesquisa.Location = New System.Drawing.Point(0, 3)
        Me.dtgPesquisa.MultiSelect = False
        Me.dtgPesquisa.Name = "dtgPesquisa"
        Me.dtgPesquisa.ReadOnly = True
        Me.dtgPesquisa.RowHeadersVisible = False
        Me.dtgPesquisa.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToDisplayedHeaders
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.dtgPesquisa.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.dtgPesquisa.RowTemplate.Height = 30
        Me.dtgPesquisa.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtgPesquisa.ShowEditingIcon = False
        Me.dtgPesquisa.Size = New System.Drawing.Size(331, 168)
        Me.dtgPesquisa.TabIndex = 12
        '
        'btnExcluir
        '
        Me.btnExcluir.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExcluir.Image = My.Resources.Resources.excluir
        Me.btnExcluir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExcluir.Location = New System.Drawing.Point(121, 101)
        Me.btnExcluir.Name = "btnExcluir"
        Me.btnExcluir.Size = New System.Drawing.Size(102, 41)
        Me.btnExcluir.TabIndex = 4
        Me.btnExcluir.Text = "Excluir"
        Me.btnExcluir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExcluir.UseVisualStyleBackColor = True
        '
        'cboBox
        '
        Me.cboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboBox.FormattingEnabled = True
        Me.cboBox.Location = New System.Drawing.Point(106, 62)
        Me.cboBox.Name = "cboBox"
        Me.cboBox.Size = New System.Drawing.Size(234, 28)
        Me.cboBox.TabIndex = 2
        '
        'lblRotBox
        '
        Me.lblRotBox.AutoSize = True
        Me.lblRotBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRotBox.Location = New System.Drawing.Point(5, 65)
        Me.lblRotBox.Name = "lblRotBox"
        Me.lblRotBox.Size = New System.Drawing.Size(40, 20)
        Me.lblRotBox.TabIndex = 18
        Me.lblRotBox.Text = "Box:"
        '
        'btnExibir
        '
        Me.btnExibir.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExibir.Image = My.Resources.Resources.Cancelar
        Me.btnExibir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExibir.Location = New System.Drawing.Point(232, 101)
        Me.btnExibir.Name = "btnExibir"
        Me.btnExibir.Size = New System.Drawing.Size(108, 41)
        Me.btnExibir.TabIndex = 5
        Me.btnExibir.Text = "Cancelar"
        Me.btnExibir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExibir.UseVisualStyleBackColor = True
        '
        'btnGravar
        '
        Me.btnGravar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGravar.Image = My.Resources.Resources.Gravar_1
        Me.btnGravar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGravar.Location = New System.Drawing.Point(9, 101)
        Me.btnGravar.Name = "btnGravar"
        Me.btnGravar.Size = New System.Drawing.Size(100, 41)
        Me.btnGravar.TabIndex = 3
        Me.btnGravar.Text = "Gravar"
        Me.btnGravar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnGravar.UseVisualStyleBackColor = True
        '
        'lblRotLocal
        '
        Me.lblRotLocal.AutoSize = True
        Me.lblRotLocal.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRotLocal.Location = New System.Drawing.Point(5, 31)
        Me.lblRotLocal.Name = "lblRotLocal"
        Me.lblRotLocal.Size = New System.Drawing.Size(49, 20)
        Me.lblRotLocal.TabIndex = 12
        Me.lblRotLocal.Text = "Patio:"
        '
        'cboPatio
        '
        Me.cboPatio.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPatio.FormattingEnabled = True
        Me.cboPatio.Location = New System.Drawing.Point(106, 28)
        Me.cboPatio.Name = "cboPatio"
        Me.cboPatio.Size = New System.Drawing.Size(234, 28)
        Me.cboPatio.TabIndex = 1
        '
        'btnSair
        '
        Me.btnSair.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSair.Image = My.Resources.Resources.Sairw2
        Me.btnSair.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSair.Location = New System.Drawing.Point(232, 325)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(108, 41)
        Me.btnSair.TabIndex = 6
        Me.btnSair.Text = "&Sair"
        Me.btnSair.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'frmPatioBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(351, 371)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.cboPatio)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnExcluir)
        Me.Controls.Add(Me.cboBox)
        Me.Controls.Add(Me.lblRotBox)
        Me.Controls.Add(Me.btnExibir)
        Me.Controls.Add(Me.btnGravar)
        Me.Controls.Add(Me.lblRotLocal)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPatioBox"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Associação de Patio vs Box"
        Me.Panel1.ResumeLayout(False)
        CType(Me.dtgPesquisa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents dtgPesquisa As System.Windows.Forms.DataGridView
    Friend WithEvents btnExcluir As System.Windows.Forms.Button
    Friend WithEvents cboBox As System.Windows.Forms.ComboBox
    Friend WithEvents lblRotBox As System.Windows.Forms.Label
    Friend WithEvents btnExibir As System.Windows.Forms.Button
    Friend WithEvents btnGravar As System.Windows.Forms.Button
    Friend WithEvents lblRotLocal As System.Windows.Forms.Label
    Friend WithEvents cboPatio As System.Windows.Forms.ComboBox
    Friend WithEvents btnSair As System.Windows.Forms.Button
End Class

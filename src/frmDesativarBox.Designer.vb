<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDesativarBox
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDesativarBox))
        Me.cboPatioDe = New System.Windows.Forms.ComboBox()
        Me.lblRot1 = New System.Windows.Forms.Label()
        Me.cboPatioPara = New System.Windows.Forms.ComboBox()
        Me.lblRot2 = New System.Windows.Forms.Label()
        Me.btnAtivar = New System.Windows.Forms.Button()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.btnGravar = New System.Windows.Forms.Button()
        Me.txtMensagem = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'cboPatioDe
        '
        Me.cboPatioDe.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPatioDe.ForeColor = System.Drawing.Color.Black
        Me.cboPatioDe.FormattingEnabled = True
        Me.cboPatioDe.Location = New System.Drawing.Point(13, 56)
        Me.cboPatioDe.Name = "cboPatioDe"
        Me.cboPatioDe.Size = New System.Drawing.Size(455, 32)
        Me.cboPatioDe.TabIndex = 1
        '
        'lblRot1
        '
        Me.lblRot1.AutoSize = True
        Me.lblRot1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRot1.ForeColor = System.Drawing.Color.Black
        Me.lblRot1.Location = New System.Drawing.Point(9, 29)
        Me.lblRot1.Name = "lblRot1"
        Me.lblRot1.Size = New System.Drawing.Size(109, 24)
        Me.lblRot1.TabIndex = 3
        Me.lblRot1.Text = "Patio / Box :"
        '
        'cboPatioPara
        '
        Me.cboPatioPara.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPatioPara.ForeColor = System.Drawing.Color.Black
        Me.cboPatioPara.FormattingEnabled = True
        Me.cboPatioPara.Location = New System.Drawing.Point(15, 56)
        Me.cboPatioPara.Name = "cboPatioPara"
        Me.cboPatioPara.Size = New System.Drawing.Size(455, 32)
        Me.cboPatioPara.TabIndex = 5
        '
        'lblRot2
        '
        Me.lblRot2.AutoSize = True
        Me.lblRot2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRot2.ForeColor = System.Drawing.Color.Black
        Me.lblRot2.Location = New System.Drawing.Point(11, 29)
        Me.lblRot2.Name = "lblRot2"
        Me.lblRot2.Size = New System.Drawing.Size(109, 24)
        Me.lblRot2.TabIndex = 6
        Me.lblRot2.Text = "Patio / Box :"
        '
        'btnAtivar
        '
        Me.btnAtivar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAtivar.ForeColor = System.Drawing.Color.Black
        Me.btnAtivar.Image = My.Resources.Resources.ReportOk_Atualizar
        Me.btnAtivar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAtivar.Location = New System.Drawing.Point(13, 94)
        Me.btnAtivar.Name = "btnAtivar"
        Me.btnAtivar.Size = New System.Drawing.Size(177, 41)
        Me.btnAtivar.TabIndex = 7
        Me.btnAtivar.Text = "Ativar Box"
        Me.btnAtivar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAtivar.UseVisualStyleBackColor = True
        '
        'btnSair
        '
        Me.btnSair.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSair.Image = My.Resources.Resources.Sairw2
        Me.btnSair.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSair.Location = New System.Drawing.Point(380, 373)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(108, 41)
        Me.btnSair.TabIndex = 3
        Me.btnSair.Text = "&Sair"
        Me.btnSair.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'btnGravar
        '
        Me.btnGravar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGravar.ForeColor = System.Drawing.Color.Black
        Me.btnGravar.Image = My.Resources.Resources.excluir
        Me.btnGravar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGravar.Location = New System.Drawing.Point(13, 137)
        Me.btnGravar.Name = "btnGravar"
        Me.btnGravar.Size = New System.Drawing.Size(177, 41)
        Me.btnGravar.TabIndex = 2
        Me.btnGravar.Text = "Desativar Box"
        Me.btnGravar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnGravar.UseVisualStyleBackColor = True
        '
        'txtMensagem
        '
        Me.txtMensagem.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMensagem.ForeColor = System.Drawing.Color.Black
        Me.txtMensagem.Location = New System.Drawing.Point(120, 94)
        Me.txtMensagem.MaxLength = 28
        Me.txtMensagem.Name = "txtMensagem"
        Me.txtMensagem.Size = New System.Drawing.Size(348, 26)
        Me.txtMensagem.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(9, 94)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(110, 24)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Mensagem:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtMensagem)
        Me.GroupBox1.Controls.Add(Me.btnGravar)
        Me.GroupBox1.Controls.Add(Me.cboPatioDe)
        Me.GroupBox1.Controls.Add(Me.lblRot1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox1.Location = New System.Drawing.Point(14, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(474, 187)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Desativar Box"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnAtivar)
        Me.GroupBox2.Controls.Add(Me.cboPatioPara)
        Me.GroupBox2.Controls.Add(Me.lblRot2)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox2.Location = New System.Drawing.Point(14, 217)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(474, 141)
        Me.GroupBox2.TabIndex = 11
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Ativar Box"
        '
        'frmDesativarBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(491, 426)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnSair)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDesativarBox"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ativar / Desativar Box"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cboPatioDe As System.Windows.Forms.ComboBox
    Friend WithEvents lblRot1 As System.Windows.Forms.Label
    Friend WithEvents btnSair As System.Windows.Forms.Button
    Friend WithEvents btnGravar As System.Windows.Forms.Button
    Friend WithEvents cboPatioPara As System.Windows.Forms.ComboBox
    Friend WithEvents lblRot2 As System.Windows.Forms.Label
    Friend WithEvents btnAtivar As System.Windows.Forms.Button
    Friend WithEvents txtMensagem As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
End Class

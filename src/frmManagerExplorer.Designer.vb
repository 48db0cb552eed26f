<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmManagerExplorer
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmManagerExplorer))
        Me.TreeView = New System.Windows.Forms.TreeView()
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.btnAtualizar = New System.Windows.Forms.Button()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'TreeView
        '
        Me.TreeView.Location = New System.Drawing.Point(3, 8)
        Me.TreeView.Name = "TreeView"
        Me.TreeView.Size = New System.Drawing.Size(450, 511)
        Me.TreeView.TabIndex = 0
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList.Images.SetKeyName(0, "semaforo.ico")
        Me.ImageList.Images.SetKeyName(1, "folder-open.gif")
        Me.ImageList.Images.SetKeyName(2, "folder.png")
        Me.ImageList.Images.SetKeyName(3, "usuarios_favoritos.jpg")
        Me.ImageList.Images.SetKeyName(4, "6986_128x128 (1).png")
        Me.ImageList.Images.SetKeyName(5, "7418_128x128 (1).png")
        Me.ImageList.Images.SetKeyName(6, "Area32.png")
        Me.ImageList.Images.SetKeyName(7, "6654_128x128.ico")
        Me.ImageList.Images.SetKeyName(8, "6102_32x32.png")
        Me.ImageList.Images.SetKeyName(9, "Limpo.png")
        Me.ImageList.Images.SetKeyName(10, "Calculador2.png")
        Me.ImageList.Images.SetKeyName(11, "7660_64x64 (1).png")
        Me.ImageList.Images.SetKeyName(12, "user.png")
        Me.ImageList.Images.SetKeyName(13, "dinheiro.png")
        Me.ImageList.Images.SetKeyName(14, "7661_64x64 (1).png")
        Me.ImageList.Images.SetKeyName(15, "7666_64x64.png")
        Me.ImageList.Images.SetKeyName(16, "BoxVermelho.png")
        Me.ImageList.Images.SetKeyName(17, "Sairw2.png")
        Me.ImageList.Images.SetKeyName(18, "login.png")
        Me.ImageList.Images.SetKeyName(19, "Cancelar.png")
        Me.ImageList.Images.SetKeyName(20, "7668_64x64 (1).png")
        Me.ImageList.Images.SetKeyName(21, "6043_32x32.png")
        Me.ImageList.Images.SetKeyName(22, "BotaoComandaNova.png")
        '
        'btnAtualizar
        '
        Me.btnAtualizar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAtualizar.Image = My.Resources.Resources.refresh1
        Me.btnAtualizar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAtualizar.Location = New System.Drawing.Point(3, 529)
        Me.btnAtualizar.Name = "btnAtualizar"
        Me.btnAtualizar.Size = New System.Drawing.Size(118, 41)
        Me.btnAtualizar.TabIndex = 9
        Me.btnAtualizar.Text = "&Atualizar"
        Me.btnAtualizar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAtualizar.UseVisualStyleBackColor = True
        '
        'btnSair
        '
        Me.btnSair.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSair.Image = My.Resources.Resources.Sairw2
        Me.btnSair.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSair.Location = New System.Drawing.Point(345, 529)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(108, 41)
        Me.btnSair.TabIndex = 10
        Me.btnSair.Text = "&Sair"
        Me.btnSair.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'frmManagerExplorer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(459, 573)
        Me.Controls.Add(Me.btnAtualizar)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.TreeView)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmManagerExplorer"
        Me.Text = "Manager Explorer"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TreeView As System.Windows.Forms.TreeView
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents btnAtualizar As System.Windows.Forms.Button
    Friend WithEvents btnSair As System.Windows.Forms.Button
End Class

Public Class frmItemPendente

    ''' <summary>
    ''' Escape reaches the form because KeyPreview is True.
    ''' </summary>
    Private Sub frmItemPendente_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub

    Private Sub Atendentes()

    End Sub

    Public Sub CarregaConfigInicial()

        ' The designer starts this timer enabled at 500000 ms (500 s); turning it off here means
        ' Timer_Tick never fires unless something enables it again.
        TimerAtualizacao.Enabled = False

        lblRotBox.Text = "Box:"
        lblRotLocal.Text = "Patio:"
        ' Index 2 is "20" in the designer's list, and status index 1 is "Pendente".
        cboQtd.SelectedIndex = 2
        cboStatus.SelectedIndex = 1

    End Sub

    Private Sub frmItemPendente_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' This runs outside the Try, so its errors bypass the logged message.
        CarregaConfigInicial()

        Try
            Atendentes()
            Movimentos()
            Listar()
            cboAtendente.SelectedValue = -1

        Catch ex As Exception
            Dim oUtil As New oUtil
            oUtil.GravaErro("Item Pendente - form load", ex.Message, ex.StackTrace)
            MsgBox("Erro ao carregar tela!", MsgBoxStyle.Critical)
        End Try

    End Sub

    Public Sub Movimentos()

        cboMovimentoAtual.Text = ""

    End Sub
    
    Private Sub Listar()

        Try
            dtgPesquisa.Columns.Clear()

        Catch ex As Exception
            MsgBox("Atualize novamente!", MsgBoxStyle.Exclamation)

        End Try

    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    Private Sub btnFiltrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFiltrar.Click

        Listar()

    End Sub

    Private Sub btnGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGravar.Click

        Try
            ' SelectedRows(0) throws when no row is selected, so the catch doubles as the "nothing
            ' selected" check and leaves early.
            Dim line As Integer = dtgPesquisa.SelectedRows(0).Index

        Catch ex As Exception
            MsgBox("Selecione um item para ser excluido!", MsgBoxStyle.Critical)
            Exit Sub

        End Try

        ' A value of "0" marks the item as still pending; any other value is rejected.
        If dtgPesquisa.Rows(dtgPesquisa.SelectedRows(0).Index).Cells("StaItemEntregue").Value.ToString = "0" Then

            Dim comanda As String = dtgPesquisa.Rows(dtgPesquisa.SelectedRows(0).Index).Cells("CodComandaItem").Value.ToString()

            Listar()

        Else
            MsgBox("Este item não esta mais pendente!", MsgBoxStyle.Exclamation)

        End If

    End Sub

    Private Sub dtgPesquisa_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dtgPesquisa.CellFormatting

    End Sub

    Private Sub Timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerAtualizacao.Tick

        Listar()

    End Sub

End Class

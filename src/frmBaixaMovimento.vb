Imports Manager.ClassSqlDB.ClassSqlDB
Public Class frmBaixaMovimento

    Private Sub frmBaixaMovimento_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Restores the main screen's label, which Load set to this window's name.
        Inicial.lblTelaAtiva.Text = "Tela inicial Sistema"
    End Sub

    Private Sub frmBaixaMovimento_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape reaches this handler even while the combo has focus, because the designer sets
        ' KeyPreview on the form.
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
            Case Else
        End Select
    End Sub

    Private Sub frmBaixaMovimento_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            ' Atualiza Combos
            Call AtualizaCombos()

        Catch ex As Exception
            ' Montar oUtil
            Dim oUtil As New oUtil

            ' Gravar erro no Log
            oUtil.GravaErro("Baixa Movimento - Load", ex.Message, ex.StackTrace)

            ' Informar Erro
            MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
            ' Leaving here skips the label update below, so after a failed load the main screen
            ' keeps showing its previous name.
            Exit Sub
        End Try

        ' Exibe no Label qual tela esta rodando
        Inicial.lblTelaAtiva.Text = "Baixar movimento"
    End Sub

    Private Sub AtualizaCombos()

        ' A failure reaches the callers' handlers, which log and show it.
        ' Limpa Combo Antes
        Me.cboMovimento.Items.Clear()

        ' Index 0 holds no session; the closed sessions follow as "Data / Codigo / Qtd Carros"
        Me.cboMovimento.Items.Add("Selecione um movimento")
        For Each Linha As DataRow In Global.Manager.ClassManagerDAO.ClassManagerDAO.Movimentos(2).Rows
            Me.cboMovimento.Items.Add(Format(Linha("DatFechamento"), "dd/MM/yyyy") & " / " & Linha("CodMovimento") & " / " & Linha("QtdCarros"))
        Next
        Me.cboMovimento.SelectedIndex = 0

    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    Private Sub btnBaixar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBaixar.Click

        ' Index 0 is the "Selecione um movimento" line, so it is rejected as well as -1 (no
        ' selection); the first session is at index 1.
        If Me.cboMovimento.SelectedIndex <= 0 Then
            MsgBox("Selecione um movimento para efetuar a baixa", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Try
            ' Confirmação
            If MsgBox("Deseja realmente efetuar esta baixa? esta ação nao terá volta", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                ExecutaComando("UPDATE Movimento SET StaMovimento = 3, DatBaixa = GETDATE() WHERE CodMovimento = @CodMovimento", _
                               New SqlClient.SqlParameter("@CodMovimento", CInt(Split(CStr(Me.cboMovimento.SelectedItem), " / ")(1))))
            End If
            Call AtualizaCombos()

            ' Verifica movimento
            Call Inicial.VerificaMovimento(False)

        Catch ex As Exception
            ' Montar oUtil
            Dim oUtil As New oUtil

            ' Gravar erro no Log
            oUtil.GravaErro("Baixa Movimento - btnBaixar Click", ex.Message, ex.StackTrace)

            ' Informar Erro
            MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        End Try

    End Sub

End Class

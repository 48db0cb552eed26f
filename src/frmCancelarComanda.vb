' Lets the user cancel an open comanda, one with status 1, and return its stock. On load it closes
' at once if the main form shows zero clients in the patio; otherwise it fills a combo with the
' open comandas. The save button sets the chosen comanda to status 3 and writes stock-entry rows
' to HistoricoEstoque. It then refreshes the main form and reloads the combo.
Imports Manager.ClassSqlDB.ClassSqlDB
Public Class frmCancelarComanda
    Dim sRotBox As String
    Dim sRotPatio As String

    ''' <summary>
    ''' Sets the place labels used in user messages. Load calls this before its empty-patio message,
    ''' so the message includes the patio name.
    ''' </summary>
    Public Sub CarregaConfigInicial()
        sRotBox = "Box"
        sRotPatio = "Patio"
    End Sub

    Private Sub frmCancelarComanda_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Puts back the main form's caption, which Load changed to name this screen.
        Inicial.lblTelaAtiva.Text = "Tela inicial Sistema"
    End Sub

    Private Sub frmCancelarComanda_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub frmCancelarComanda_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Inicial.lblTelaAtiva.Text = "Cancelar comandas abertas"
        CarregaConfigInicial()
        ' The client count is read from the main form's label text. When it is zero the form
        ' closes right after opening.
        If Inicial.lblQtdPatio.Text = 0 Then
            MsgBox("Não há clientes no " & sRotPatio & ", impossivel efetuar cancelamento de comanda", MsgBoxStyle.Critical)
            Me.Close()
        Else
            Try
                'chamar methodo para preenchimento dos combos
                AtualizaCombos()
            Catch exp As Exception
                ' Failures are logged with a context tag and shown to the user. The form stays
                ' open, possibly with an unfilled combo.
                Dim oUtil As New oUtil
                oUtil.GravaErro("Cancelar Comanda - Load", exp.Message, exp.StackTrace)
                MsgBox("Ocorreu um erro: " & exp.Message, MsgBoxStyle.Critical)
                Exit Sub
            End Try
        End If
    End Sub

    Private Sub AtualizaCombos()
        ' The open comandas, by patio and box.
        cboPatioDe.DataSource = ConsultaTabela("SELECT C.CodComanda, P.NomPatio + ' / ' + B.NomBox AS DesLocal FROM Comanda C " &
            "INNER JOIN Patio P ON P.CodPatio = C.CodPatio INNER JOIN Box B ON B.CodBox = C.CodBox " &
            "WHERE C.StaComanda = 1 ORDER BY P.NomPatio, B.NomBox")
        cboPatioDe.DisplayMember = "DesLocal"
        cboPatioDe.ValueMember = "CodComanda"
        ' Clearing the selection after each load means btnGravar's check forces the user to pick a
        ' comanda explicitly.
        cboPatioDe.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Validates that a comanda is selected, asks for confirmation, cancels the comanda and returns
    ''' its stock.
    ''' </summary>
    Private Sub btnGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGravar.Click

        'PASSO 1
        'verificar se foi selecionada uma comanda
        If cboPatioDe.SelectedIndex = -1 Then
            MsgBox("Selecione a comanda a ser cancelada", MsgBoxStyle.Critical)
            cboPatioDe.Focus()
            Exit Sub
        End If

        'confirmar o cancelamento
        If MsgBox("Deseja realmente cancelar comanda? esta ação nao terá volta", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = vbYes Then
            Try
                ' SelectedValue holds CodComanda because the combo's ValueMember is set to that
                ' column.
                Dim iCodComanda As Integer = CInt(cboPatioDe.SelectedValue)
                ' The extra StaComanda = 1 condition makes the update change no rows if the
                ' comanda is no longer open. Stock is returned only when a row changed, so a
                ' repeated cancel does not return stock twice.
                If ExecutaComando("UPDATE Comanda SET StaComanda = 3 WHERE CodComanda = @CodComanda AND StaComanda = 1", New SqlClient.SqlParameter("@CodComanda", iCodComanda)) > 0 Then
                    ' The stock comes back as removing the items would: a compound item gives back its parts, another
                    ' item its own stock (each only when it keeps stock).
                    ExecutaComando("INSERT INTO HistoricoEstoque (CodItem, QtdItem, StaAcao, DatHistorico) " &
                        "SELECT CI.CodItem, CI.QtdItem, 'E', GETDATE() FROM ComandaItem CI INNER JOIN Item I ON I.CodItem = CI.CodItem " &
                        "WHERE CI.CodComanda = @CodComanda AND I.ChkEstoque = 1 AND NOT EXISTS (SELECT 1 FROM ItemComposto IC WHERE IC.CodItemDerivado = CI.CodItem)",
                        New SqlClient.SqlParameter("@CodComanda", iCodComanda))
                    ' Each stock-kept component gets back its preparation quantity times the
                    ' quantity ordered. For example, QtdPreparo 2 and QtdItem 3 return 6 units.
                    ExecutaComando("INSERT INTO HistoricoEstoque (CodItem, QtdItem, StaAcao, DatHistorico) " &
                        "SELECT IC.CodItem, IC.QtdPreparo * CI.QtdItem, 'E', GETDATE() FROM ComandaItem CI " &
                        "INNER JOIN ItemComposto IC ON IC.CodItemDerivado = CI.CodItem INNER JOIN Item I ON I.CodItem = IC.CodItem " &
                        "WHERE CI.CodComanda = @CodComanda AND I.ChkEstoque = 1",
                        New SqlClient.SqlParameter("@CodComanda", iCodComanda))
                End If
                ' Runs whether or not a row was updated, so the list always reflects the current
                ' open comandas.
                Inicial.Atualizar()
                AtualizaCombos()
            Catch ex As Exception
                Dim oUtil As New oUtil
                oUtil.GravaErro("Cancelar Comanda - btnGravar Click", ex.Message, ex.StackTrace)
                MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
            End Try
        End If


    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub
End Class

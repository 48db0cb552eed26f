Imports Manager.ClassSqlDB.ClassSqlDB

''' <summary>
''' The main window: its menu opens every screen, and it shows the yard with its counts.
''' </summary>
Public Class Inicial

    ''' <summary>Shows each active patio's boxes, free or taken, with the yard counts.</summary>
    Public Sub Atualizar()
        ' A failure in the query or while building the buttons is logged through oUtil and shown.
        ' The form stays open with whatever the panel holds at that point.
        Try
            ' One row per active box of an active patio; CodComanda is NULL while the box is free.
            Dim Tabela As DataTable = ConsultaTabela( _
                "SELECT P.CodPatio, P.NomPatio, B.CodBox, B.NomBox, C.CodComanda, C.NomCliente, C.DesPlaca " & _
                "FROM PatioBox PB INNER JOIN Patio P ON P.CodPatio = PB.CodPatio INNER JOIN Box B ON B.CodBox = PB.CodBox " & _
                "LEFT JOIN Comanda C ON C.CodPatio = PB.CodPatio AND C.CodBox = PB.CodBox AND C.StaComanda = @StaComanda " & _
                "WHERE P.StaPatio = 1 AND B.StaBox = 1 AND PB.StaPatioBox = 1 ORDER BY P.CodPatio, B.NomBox", _
                New SqlClient.SqlParameter("@StaComanda", 1))

            ' Clearing first drops the previous groups and buttons. Each call therefore rebuilds
            ' the yard from the query alone instead of adding to it.
            pnlPatios.Controls.Clear()
            ' Patio is the flow panel now being filled. The rows come ordered by CodPatio, so a
            ' new group is needed only when that code changes.
            Dim Patio As FlowLayoutPanel = Nothing
            Dim Livres As Integer = 0
            For Each Linha As DataRow In Tabela.Rows
                ' The panel's Tag holds its CodPatio. Comparing it with the row's code starts a
                ' new GroupBox on the first row and whenever the patio changes. For example, rows
                ' with patios 1, 1, 2 give two groups, the first holding two buttons.
                If Patio Is Nothing OrElse Patio.Tag <> Linha("CodPatio") Then
                    ' Each group takes the panel's client width less 25 pixels, at a fixed height
                    ' of 140. The flow panel inside it scrolls when its boxes need more room.
                    Dim Grupo As New GroupBox With {.Text = Linha("NomPatio").ToString, .Size = New Size(pnlPatios.ClientSize.Width - 25, 140)}
                    Patio = New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True, .Tag = Linha("CodPatio")}
                    Grupo.Controls.Add(Patio)
                    pnlPatios.Controls.Add(Grupo)
                End If
                ' Tag = the row: patio, box and, when taken, its comanda.
                Dim Botao As New Button With {.Name = "btnBox" & Linha("CodPatio") & "_" & Linha("CodBox"), .Size = New Size(110, 50), .Tag = Linha}
                ' A NULL CodComanda means the LEFT JOIN found no comanda with status 1 on that
                ' patio and box, so the box counts as free.
                If IsDBNull(Linha("CodComanda")) Then
                    Botao.Text = Linha("NomBox").ToString & vbCrLf & "Livre"
                    Botao.BackColor = Color.PaleGreen
                    Livres += 1
                Else
                    ' A taken box shows the client's name, or the plate when the name is empty. A
                    ' NULL name also becomes "" through ToString, so it falls back to the plate.
                    Botao.Text = Linha("NomBox").ToString & vbCrLf & IIf(Linha("NomCliente").ToString <> "", Linha("NomCliente"), Linha("DesPlaca")).ToString
                    Botao.BackColor = Color.LightSalmon
                End If
                ' Every button, free or taken, goes to Box_Click, which reads the row in its Tag
                ' to decide what to do.
                AddHandler Botao.Click, AddressOf Box_Click
                Patio.Controls.Add(Botao)
            Next

            ' Only free boxes of active patios are counted here. lblQtdPatio counts every comanda
            ' with status 1, whatever the state of its patio or box, so the two figures need not
            ' add up to the boxes shown.
            lblBoxDisponivel.Text = Livres
            lblQtdPatio.Text = ExecutaEscalar("SELECT COUNT(*) FROM Comanda WHERE StaComanda = @StaComanda", New SqlClient.SqlParameter("@StaComanda", 1))
        Catch ex As Exception
            Dim oUtil As New oUtil
            oUtil.GravaErro("Tela Inicial - Atualizar", ex.Message, ex.StackTrace)
            MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Makes sure there is an open session (movimento) for the comandas, opening one when there is
    ''' none. Abrir: the user opening a comanda is told that a new session was opened (False when the
    ''' caller, as frmBaixaMovimento after a write-off, only needs the session to be there).
    ''' </summary>
    Public Sub VerificaMovimento(ByVal Abrir As Boolean)
        ' A new session is inserted only when the count of open sessions (status 1) is zero.
        ' Otherwise nothing changes and nothing is shown.
        Try
            If CInt(ExecutaEscalar("SELECT COUNT(*) FROM Movimento WHERE StaMovimento = @StaMovimento", New SqlClient.SqlParameter("@StaMovimento", 1))) = 0 Then
                ' The new session gets its opening date from the server's clock and status 1. This
                ' lets the MAX(CodMovimento) lookup in Box_Click find it right after.
                ExecutaComando("INSERT INTO Movimento (DatAbertura, StaMovimento) VALUES (GETDATE(), @StaMovimento)", New SqlClient.SqlParameter("@StaMovimento", 1))
                If Abrir Then MsgBox("Nenhum movimento aberto, um novo movimento foi aberto!", MsgBoxStyle.Information)
            End If
        Catch ex As Exception
            Dim oUtil As New oUtil
            oUtil.GravaErro("Tela Inicial - VerificaMovimento", ex.Message, ex.StackTrace)
            MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' The yard is built once the form loads. After that, Box_Click and the patio and box menus
    ''' rebuild it.
    ''' </summary>
    Private Sub Inicial_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Atualizar()
    End Sub

    ''' <summary>A free box opens a new comanda on it; a taken box shows its open comanda.</summary>
    Private Sub Box_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The row built by Atualizar travels in the button's Tag. The click therefore acts on the
        ' box as it was at the last refresh, not as it is now.
        Dim Linha As DataRow = CType(sender, Button).Tag
        Dim CodComanda As Integer
        Try
            ' For a free box, an open session is ensured first. The comanda is then created under
            ' it.
            If IsDBNull(Linha("CodComanda")) Then
                VerificaMovimento(True)
                ' When more than one session is open, MAX picks the one with the highest code.
                Dim CodMovimento As Object = ExecutaEscalar("SELECT MAX(CodMovimento) FROM Movimento WHERE StaMovimento = 1")
                ' ExecutaIdentidade appends SELECT SCOPE_IDENTITY(), so CodComanda receives the
                ' code of the comanda just inserted.
                CodComanda = ExecutaIdentidade( _
                    "INSERT INTO Comanda (CodMovimento, CodPatio, CodBox, DatEntrada, StaComanda) VALUES (@CodMovimento, @CodPatio, @CodBox, GETDATE(), 1)", _
                    New SqlClient.SqlParameter("@CodMovimento", CodMovimento), New SqlClient.SqlParameter("@CodPatio", Linha("CodPatio")), _
                    New SqlClient.SqlParameter("@CodBox", Linha("CodBox")))
                ' The code goes onto frmComandaItem before the loop, so RetornaItem runs with the
                ' new comanda already on the form.
                frmComandaItem.lblComanda.Text = CodComanda
                ' The box's price item, and the Padrao items when the box says so, go into the new comanda.
                For Each Item As DataRow In ConsultaTabela( _
                        "SELECT I.CodItem FROM Item I INNER JOIN Box B ON (I.CodItem = B.CodItem OR (B.ChkDefault = 1 AND I.StaItem = 3)) " & _
                        "WHERE B.CodBox = @CodBox ORDER BY I.CodItem", New SqlClient.SqlParameter("@CodBox", Linha("CodBox"))).Rows
                    ' Each item is passed with quantity 1, in CodItem order.
                    frmComandaItem.RetornaItem(Item("CodItem"), 1)
                Next
            Else
                ' A taken box reuses the comanda found at the last refresh, and no session or
                ' comanda is created.
                CodComanda = Linha("CodComanda")
            End If
        Catch ex As Exception
            Dim oUtil As New oUtil
            oUtil.GravaErro("Tela Inicial - Box Click", ex.Message, ex.StackTrace)
            MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
            ' Leaving here skips both showing the comanda window and the refresh at the end.
            Exit Sub
        End Try

        ' The same window may have been left read-only by frmManagerExplorer.
        With frmComandaItem
            ' These values are set on both paths, new and existing comanda, so the window always
            ' shows the box that was clicked.
            .lblComanda.Text = CodComanda
            .lblPatio.Text = Linha("NomPatio").ToString
            .lblBox.Text = Linha("NomBox").ToString
            ' CodPatio and CodBox come from the row as Object and become text on assignment. This
            ' gives the comanda window the codes behind the names above.
            .lblCodPatio.Text = Linha("CodPatio")
            .lblCodBox.Text = Linha("CodBox")
            ' Only these six controls are re-enabled; anything else disabled elsewhere stays as it
            ' was.
            For Each Controle As Control In New Control() {.btnFechar, .btnAdicionar, .btnRemover, .btnCalcular, .lstItens, .txtQtd}
                Controle.Enabled = True
            Next
            ' ShowDialog blocks until the comanda window closes. The refresh below then shows what
            ' it changed, such as a comanda no longer at status 1 freeing its box.
            .ShowDialog()
        End With
        Atualizar()
    End Sub

    Private Sub mnuPatio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPatio.Click
        ' The patio, box and patio-box screens change what the yard shows, so the yard is rebuilt
        ' after each of them.
        frmPatio.ShowDialog()
        Atualizar()
    End Sub

    Private Sub mnuBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBox.Click
        frmBox.ShowDialog()
        Atualizar()
    End Sub

    Private Sub mnuPatioBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPatioBox.Click
        frmPatioBox.ShowDialog()
        Atualizar()
    End Sub

    Private Sub mnuTipoPagamento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTipoPagamento.Click
        ' This and the menus below do not call Atualizar. Changes they make, such as a cancelled
        ' comanda, a moved car or a disabled box, reach the yard only after the next box click or
        ' patio/box menu.
        frmtipoPagamento.ShowDialog()
    End Sub

    Private Sub mnuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuItem.Click
        frmItem.ShowDialog()
    End Sub

    Private Sub mnuEstoqueItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEstoqueItem.Click
        frmEstoque.ShowDialog()
    End Sub

    Private Sub mnuEstoqueComposto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEstoqueComposto.Click
        frmEstoqueComposto.ShowDialog()
    End Sub

    Private Sub mnuConsultaEstoque_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuConsultaEstoque.Click
        frmConsultaEstoque.ShowDialog()
    End Sub

    Private Sub mnuItemPendente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuItemPendente.Click
        frmItemPendente.ShowDialog()
    End Sub

    Private Sub mnuCancelarComanda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCancelarComanda.Click
        frmCancelarComanda.ShowDialog()
    End Sub

    Private Sub mnuAlterarCarroBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAlterarCarroBox.Click
        frmAlterarCarroBox.ShowDialog()
    End Sub

    Private Sub mnuDesativarBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDesativarBox.Click
        frmDesativarBox.ShowDialog()
    End Sub

    Private Sub mnuConsultaComanda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuConsultaComanda.Click
        frmConsultaComanda.ShowDialog()
    End Sub

    Private Sub mnuLancamento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLancamento.Click
        frmLancamento.ShowDialog()
    End Sub

    Private Sub mnuCaixaAtual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCaixaAtual.Click
        frmCaixaAtual.ShowDialog()
    End Sub

    Private Sub mnuFecharCaixa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFecharCaixa.Click
        frmFecharCaixa.ShowDialog()
    End Sub

    Private Sub mnuBaixaMovimento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBaixaMovimento.Click
        frmBaixaMovimento.ShowDialog()
    End Sub

    Private Sub mnuRelFechamento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRelFechamento.Click
        frmRelFechamento.ShowDialog()
    End Sub

    Private Sub mnuConfiguracoes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuConfiguracoes.Click
        frmConfiguracao.ShowDialog()
    End Sub

    Private Sub mnuAssociacaoMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAssociacaoMenu.Click
        AssociacaoMenu.ShowDialog()
    End Sub

    Private Sub mnuManagerExplorer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuManagerExplorer.Click
        frmManagerExplorer.ShowDialog()
    End Sub

End Class

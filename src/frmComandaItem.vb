' Manages one open comanda (a customer's tab), identified by the number in lblComanda, on a
' WinForms screen. It lists sellable items, adds and removes ComandaItem lines with matching stock
' history rows, and works out the total with a service fee and a discount, each typed or given as
' a percentage. It also shows the change and the amount per client. It saves the header fields to
' Comanda, can close the comanda, and prints a receipt through the Bematech mini printer in
' miniPrinter. Most methods talk to each other through the form's controls rather than through
' arguments, so the totals depend on calling CalcularTotal after any field or item change.
' lblComanda must hold the comanda number before the form loads.
Imports Bematech
Imports Bematech.MiniImpressoras
Imports Bematech.Texto
Imports Manager.ClassSqlDB.ClassSqlDB
Imports Manager.ClassManagerDAO.ClassManagerDAO

Public Class frmComandaItem
    Public iTabPatio As Integer = 0
    ''' <summary>
    ''' Shared by ConfiguraImpressora, ChecaImpressora, Imprimir and the paper cut in
    ''' btnImprimir_Click; its port and model are set again from the saved settings on every print.
    ''' </summary>
    Public miniPrinter As New ImpressoraNaoFiscal

    ''' <summary>
    ''' Runs first in Load, before any data is read, so the captions are in place however the rest
    ''' of Load ends.
    ''' </summary>
    Public Sub CarregaConfigInicial()

        btnOutros.Enabled = True
        lblRotBox.Text = "Box:"
        lblRotPatio.Text = "Patio:"
        lblAcrescimo.Text = "Taxa de Serviço"
    End Sub

    Private Sub frmComandaItem_FormClosed(sender As Object, _
                                      e As System.Windows.Forms.FormClosedEventArgs) _
                                      Handles Me.FormClosed

        ' Restores the main screen's caption that Load changed; this runs on every way out: Esc,
        ' Button1, btnFechar or closing the comanda.
        Inicial.lblTelaAtiva.Text = "Tela inicial Sistema"
    End Sub

    Private Sub frmComandaItem_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' KeyPreview on the form lets this fire whichever control has focus.
        If e.KeyCode = Keys.Escape Then
            Close()
        End If

    End Sub

    Private Sub frmComandaItem_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Inicial.lblTelaAtiva.Text = "Comanda - Itens do pedido"

        ' The order matters: the combo boxes are bound before ConsultarComanda selects saved
        ' values in them, and CalcularTotal runs after the saved fee and discount are loaded. Any
        ' failure is logged and shown, and the form stays open with whatever was filled so far.
        Try

            CarregaConfigInicial()
            ListarItens()
            TipoPagamento()
            Atendentes()

            ' lblComanda.Text is converted to an Integer here and in every query, so a label
            ' without a number raises at this point and is caught below.
            Listar(lblComanda.Text)


            txtPlaca.Visible = False
            txtNome.Visible = True

            lblRotPlaca.Text = "Nome"

            ' Fills the header fields and the fee and discount settings from the saved comanda;
            ' CalcularTotal below depends on them.
            ConsultarComanda()


            CalcularTotal()
            ' Called with Nothing only to refresh the change label from the lblTotal just set.
            txtValor_Leave(Nothing, Nothing)

            dtgPedido.SelectionMode = DataGridViewSelectionMode.FullRowSelect

        Catch ex As Exception
            Dim oClasseUtil As New oUtil
            oClasseUtil.GravaErro("Tela Comanda Item - Load", ex.Message, ex.StackTrace)
            MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)

        End Try

    End Sub

    ''' <summary>
    ''' Sums quantity times unit value over the comanda's stored lines (0 when there are none), adds
    ''' the service fee, subtracts the discount, and writes the total, the amount per client and the
    ''' change. Items of 40 with a 10% fee give 4,00; with a typed discount of 2,00 the total is
    ''' 42,00, and with 2 clients lblDividida shows 21,00.
    ''' </summary>
    Public Function CalcularTotal() As Decimal
        Dim Itens As Decimal = CDec(ExecutaEscalar("SELECT ISNULL(SUM(QtdItem * ValItem), 0) FROM ComandaItem WHERE CodComanda = @CodComanda", _
                                                   New SqlClient.SqlParameter("@CodComanda", CInt(lblComanda.Text))))

        ' In percentage mode the amount is the percentage of the items (a percentage of 0 gives no
        ' amount), so a fee or discount already given does not compound.
        If chkPorcentagemD.Checked Then
            txtDesconto.Text = FormatNumber(((Itens / 100) * porDesconto.Value), 2)
        End If
        If chkPorcentagemA.Checked Then
            txtAcrescimo.Text = FormatNumber(((Itens / 100) * porAcrescimo.Value), 2)
        End If

        ' Empty fee or discount text counts as 0 through nullToZero.
        CalcularTotal = Itens + nullToZero(txtAcrescimo.Text) - nullToZero(txtDesconto.Text)
        lblTotal.Text = FormatNumber(CalcularTotal, 2)
        ' ConsultarComanda never loads fewer than 1 client, so the division starts from a count of
        ' at least 1.
        lblDividida.Text = FormatNumber(CalcularTotal / txtQtdCliente.Value, 2)
        ' Change is paid minus total; it is only refreshed when a paid amount was typed.
        If txtValor.Text <> "" Then lblTroco.Text = FormatNumber((CDbl(txtValor.Text) - CalcularTotal), 2)
    End Function

    ''' <summary>
    ''' Nothing is selected after binding, so a payment type counts as chosen only once
    ''' ConsultarComanda or the user picks one; btnFechar and btnFecharComanda test SelectedIndex
    ''' &lt; 0.
    ''' </summary>
    Private Sub TipoPagamento()
        cboTipoPagamento.DisplayMember = "NomTipoPagamento"
        cboTipoPagamento.ValueMember = "CodTipoPagamento"
        cboTipoPagamento.DataSource = TiposPagamento()
        cboTipoPagamento.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Same pattern as TipoPagamento for the attendant; SalvarComanda stores SelectedValue, which
    ''' is Nothing while no attendant is picked.
    ''' </summary>
    Private Sub Atendentes()
        cboAtendente.DisplayMember = "NomUsuario"
        cboAtendente.ValueMember = "CodUsuario"
        cboAtendente.DataSource = Usuarios()
        cboAtendente.SelectedIndex = -1
    End Sub

    Private Function nullToEmpty(ByVal Valor As Object) As Object
        If Valor = Nothing Then
            Return ""
        Else
            Return Valor
        End If
    End Function

    Private Function Emptytonull(ByVal Valor As String) As Object
        If Valor = "" Then
            Return Nothing
        Else
            Return Valor
        End If
    End Function

    ''' <summary>
    ''' LEFT JOINs let a comanda without a patio or box still load, with empty names. When the
    ''' comanda row is missing, every field keeps its current value.
    ''' </summary>
    Private Sub ConsultarComanda()
        Dim Tabela As DataTable = ConsultaTabela( _
            "SELECT C.*, P.NomPatio, B.NomBox FROM Comanda C LEFT JOIN Patio P ON P.CodPatio = C.CodPatio " & _
            "LEFT JOIN Box B ON B.CodBox = C.CodBox WHERE C.CodComanda = @CodComanda", _
            New SqlClient.SqlParameter("@CodComanda", CInt(lblComanda.Text)))
        If Tabela.Rows.Count = 0 Then Exit Sub
        Dim Linha As DataRow = Tabela.Rows(0)

        lblPatio.Text = Linha("NomPatio").ToString
        lblBox.Text = Linha("NomBox").ToString
        lblCodPatio.Text = Linha("CodPatio").ToString
        lblCodBox.Text = Linha("CodBox").ToString
        txtNome.Text = Linha("NomCliente").ToString
        txtPlaca.Text = Linha("DesPlaca").ToString
        ' Client count and stay below 1 are shown as 1.
        txtQtdCliente.Value = IIf(Linha("QtdCliente") < 1, 1, Linha("QtdCliente"))
        txtObservacao.Text = Linha("DesObservacao").ToString
        cboAtendente.SelectedIndex = -1
        If Not IsDBNull(Linha("CodUsuario")) Then cboAtendente.SelectedValue = Linha("CodUsuario")
        cboTipoPagamento.SelectedIndex = -1
        If Not IsDBNull(Linha("CodTipoPagamento")) Then cboTipoPagamento.SelectedValue = Linha("CodTipoPagamento")
        porDesconto.Value = Linha("PorDesconto")
        ' Saved amounts of 0 are shown as empty text, which nullToZero reads back as 0.
        txtDesconto.Text = IIf(Linha("ValDesconto") > 0, FormatNumber(Linha("ValDesconto"), 2), "")
        porAcrescimo.Value = Linha("PorAcrescimo")
        txtAcrescimo.Text = IIf(Linha("ValAcrescimo") > 0, FormatNumber(Linha("ValAcrescimo"), 2), "")
        txtValor.Text = IIf(Linha("ValPago") > 0, FormatNumber(Linha("ValPago"), 2), "")
        txtPermanencia.Value = IIf(Linha("QtdPermanencia") < 1, 1, Linha("QtdPermanencia"))
        ' A typed amount saved without a percentage comes back as a typed amount.
        chkPorcentagemD.Checked = Linha("PorDesconto") > 0 OrElse Linha("ValDesconto") = 0
        chkPorcentagemA.Checked = Linha("PorAcrescimo") > 0 OrElse Linha("ValAcrescimo") = 0
    End Sub

    ''' <summary>
    ''' With the default empty Query the name pattern is "%%", so every sellable item with a name is
    ''' listed.
    ''' </summary>
    Private Sub ListarItens(Optional ByVal Query As String = "")
        ' The items that can be sold (Ativo, Padrao, Derivado), by name or bar code.
        lstItens.DisplayMember = "NomItem"
        lstItens.ValueMember = "CodItem"
        lstItens.DataSource = ConsultaTabela( _
            "SELECT CodItem, NomItem FROM Item WHERE StaItem IN (1, 3, 5) AND (NomItem LIKE @NomItem OR CodBarras = @CodBarras) ORDER BY NomItem", _
            New SqlClient.SqlParameter("@NomItem", "%" & Query & "%"), New SqlClient.SqlParameter("@CodBarras", Query))
        ' No item is preselected, so btnAdicionar only adds one the user actually picked.
        lstItens.SelectedIndex = -1
    End Sub

    Private Sub btnPesquisar_Click(sender As System.Object, e As System.EventArgs)


        Try
            ListarItens(txtItem.Text)

        Catch ex As Exception
            Dim oClasseUtil As New oUtil
            oClasseUtil.GravaErro("Tela Comanda Item - btnPesquisa Click", ex.Message, ex.StackTrace)
            MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Resets the search and quantity after an item is added.
    ''' </summary>
    Private Sub Limpar()
        txtItem.Text = ""
        ListarItens()
        txtQtd.Value = 1
    End Sub

    Private Sub btnLimpar_Click(sender As System.Object, e As System.EventArgs)
        Limpar()
    End Sub

    Private Sub btnCancelar_Click(sender As System.Object, e As System.EventArgs)
        Limpar()
    End Sub

    Private Sub btnFechar_Click(sender As Object, e As EventArgs) Handles btnFechar.Click


        Try
            ' A paid amount above 0 needs a payment type; an empty or zero amount saves without
            ' one.
            If txtValor.Text <> "" Then
                If CDbl(txtValor.Text) > 0 And cboTipoPagamento.SelectedIndex < 0 Then
                    MsgBox("Selecione uma forma de pagamento", MsgBoxStyle.Critical)
                    cboTipoPagamento.Focus()
                    Exit Sub
                End If
            End If

            ' Only an empty name is refused here; btnFecharComanda also rejects a name made only
            ' of dashes.
            If txtNome.Text = "" Then
                MsgBox("O nome da pessoa é obrigatorio", MsgBoxStyle.Critical)
                txtNome.Focus()
                Exit Sub
            End If

            ' Saves, refreshes the main screen's list and closes; on an exception the form stays
            ' open after the error is shown.
            SalvarComanda()
            Inicial.Atualizar()
            Close()

        Catch ex As Exception
            Dim oClasseUtil As New oUtil
            oClasseUtil.GravaErro("Tela Comanda Item - btnFechar click", ex.Message, ex.StackTrace)
            MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Checks the selection and quantity, stores the line with its stock moves, then reloads the
    ''' grid and totals.
    ''' </summary>
    Private Sub btnAdicionar_Click(sender As Object, e As EventArgs) Handles btnAdicionar.Click


        If lstItens.SelectedIndex = -1 Then
            MsgBox("Selecione um Item", MsgBoxStyle.Critical)
            lstItens.Focus()
            Exit Sub
        End If

        If txtQtd.Value = 0 Then
            MsgBox("Escolha uma quantidade", MsgBoxStyle.Critical)
            txtQtd.Focus()
            Exit Sub
        End If

        Try
            ' On failure the selection and quantity are kept so the user can retry; nothing below
            ' runs.
            RetornaItem(lstItens.SelectedValue, txtQtd.Value)
        Catch ex As Exception
            Dim oClasseUtil As New oUtil
            oClasseUtil.GravaErro("Tela Comanda Item - btnAdicionar Click", ex.Message, ex.StackTrace)
            MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        End Try

        ' Reloads the grid from the database so it shows the line just stored, then recomputes the
        ' total.
        Limpar()
        Listar(lblComanda.Text)
        CalcularTotal()

        txtItem.Focus()

        'Verifica se esta como % e faz o calculo 
        If porAcrescimo.Value > 0 Then
            porAcrescimo_Leave(Nothing, Nothing)
        End If
        If porDesconto.Value > 0 Then
            porDesconto_Leave(Nothing, Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Reads the item's current price, so each stored line keeps the price it had when it was
    ''' added.
    ''' </summary>
    Private Function VerificaValor(ByVal Codigo As Integer) As Decimal
        VerificaValor = CDec(ExecutaEscalar("SELECT ValItem FROM Item WHERE CodItem = @CodItem", New SqlClient.SqlParameter("@CodItem", Codigo)))
    End Function

    ''' <summary>
    ''' ValTotal is computed per line in the query. The hidden CodComandaItem column is the key that
    ''' btnRemover_Click passes to Excluir.
    ''' </summary>
    Public Sub Listar(ByVal CodComanda As Integer)
        dtgPedido.DataSource = ConsultaTabela( _
            "SELECT CI.CodComandaItem, CI.CodItem, I.NomItem, CI.QtdItem, CI.ValItem, CI.QtdItem * CI.ValItem AS ValTotal " & _
            "FROM ComandaItem CI INNER JOIN Item I ON I.CodItem = CI.CodItem WHERE CI.CodComanda = @CodComanda ORDER BY CI.CodComandaItem", _
            New SqlClient.SqlParameter("@CodComanda", CodComanda))
        dtgPedido.Columns("CodComandaItem").Visible = False
        dtgPedido.Columns("CodItem").Visible = False
        dtgPedido.Columns("NomItem").HeaderText = "Item"
        dtgPedido.Columns("NomItem").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        dtgPedido.Columns("QtdItem").HeaderText = "Qtd"
        dtgPedido.Columns("ValItem").HeaderText = "Valor"
        dtgPedido.Columns("ValTotal").HeaderText = "Total"
        dtgPedido.Columns("ValTotal").DefaultCellStyle.Format = "N2"
    End Sub

    ''' <summary>
    ''' Reads the item and quantity before the DELETE, because the row is gone afterwards and
    ''' AlterarEstoque needs both. An unknown key does nothing.
    ''' </summary>
    Private Sub Excluir(ByVal Codigo As Integer)
        Dim Tabela As DataTable = ConsultaTabela("SELECT CodItem, QtdItem FROM ComandaItem WHERE CodComandaItem = @CodComandaItem", _
                                                 New SqlClient.SqlParameter("@CodComandaItem", Codigo))
        If Tabela.Rows.Count = 0 Then Exit Sub
        ExecutaComando("DELETE FROM ComandaItem WHERE CodComandaItem = @CodComandaItem", New SqlClient.SqlParameter("@CodComandaItem", Codigo))
        ' The stock the item took goes back.
        AlterarEstoque(Tabela.Rows(0)("CodItem"), "E", Tabela.Rows(0)("QtdItem"))
    End Sub

    ''' <summary>
    ''' Recomputes the total first so the stored ValTotal matches the fee, discount and items being
    ''' saved. A plate of "-" is saved as if empty, empty text fields go through Emptytonull, and
    ''' empty amounts are stored as 0.
    ''' </summary>
    Private Sub SalvarComanda()
        Dim Total As Decimal = CalcularTotal()
        ExecutaComando("UPDATE Comanda SET NomCliente = @NomCliente, DesPlaca = @DesPlaca, QtdCliente = @QtdCliente, " & _
                       "DesObservacao = @DesObservacao, CodUsuario = @CodUsuario, CodTipoPagamento = @CodTipoPagamento, " & _
                       "QtdPermanencia = @QtdPermanencia, ValDesconto = @ValDesconto, PorDesconto = @PorDesconto, " & _
                       "ValAcrescimo = @ValAcrescimo, PorAcrescimo = @PorAcrescimo, ValTotal = @ValTotal, ValPago = @ValPago " & _
                       "WHERE CodComanda = @CodComanda", _
                       New SqlClient.SqlParameter("@NomCliente", Emptytonull(txtNome.Text.Trim)), _
                       New SqlClient.SqlParameter("@DesPlaca", Emptytonull(IIf(txtPlaca.Text.Trim = "-", "", txtPlaca.Text.Trim))), _
                       New SqlClient.SqlParameter("@QtdCliente", CInt(txtQtdCliente.Value)), _
                       New SqlClient.SqlParameter("@DesObservacao", Emptytonull(txtObservacao.Text)), _
                       New SqlClient.SqlParameter("@CodUsuario", cboAtendente.SelectedValue), _
                       New SqlClient.SqlParameter("@CodTipoPagamento", cboTipoPagamento.SelectedValue), _
                       New SqlClient.SqlParameter("@QtdPermanencia", CInt(txtPermanencia.Value)), _
                       New SqlClient.SqlParameter("@ValDesconto", nullToZero(txtDesconto.Text)), _
                       New SqlClient.SqlParameter("@PorDesconto", porDesconto.Value), _
                       New SqlClient.SqlParameter("@ValAcrescimo", nullToZero(txtAcrescimo.Text)), _
                       New SqlClient.SqlParameter("@PorAcrescimo", porAcrescimo.Value), _
                       New SqlClient.SqlParameter("@ValTotal", Total), _
                       New SqlClient.SqlParameter("@ValPago", nullToZero(txtValor.Text)), _
                       New SqlClient.SqlParameter("@CodComanda", CInt(lblComanda.Text)))
    End Sub

    Private Sub dtgPedido_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dtgPedido.CellDoubleClick
        ' Like a double-click on the item list adds, a double-click on the order removes its line.
        If btnRemover.Enabled Then btnRemover_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Refreshes the main screen only while the item list is enabled, then closes; btnFecharComanda
    ''' also calls this after closing the comanda.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        If lstItens.Enabled = True Then
            Inicial.Atualizar()
        End If
        Me.Close()

    End Sub

    ''' <summary>
    ''' Rejects non-numeric text by clearing it and keeping focus here; otherwise change is paid
    ''' minus the current lblTotal, and "0,00" when nothing was paid.
    ''' </summary>
    Private Sub txtValor_Leave(sender As Object, e As EventArgs) Handles txtValor.Leave 'Calcula o pagamento 

        If txtValor.Text <> "" Then
            If Not IsNumeric(txtValor.Text) Then
                MsgBox("Somente Numeros", MsgBoxStyle.Critical)
                txtValor.Text = ""
                txtValor.Focus()
                Exit Sub
            End If

            lblTroco.Text = FormatNumber((CDbl(txtValor.Text) - CDbl(lblTotal.Text)), 2)
        Else
            lblTroco.Text = "0,00"
        End If

    End Sub
    ''' <summary>
    ''' Keeps the text as a number with two decimals while typing: commas are removed and one is put
    ''' before the last two digits, so the keys 1, 2, 5 give "1,25"; a single digit stays as typed.
    ''' </summary>
    Private Sub txtValor_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtValor.KeyUp 'Mascara sem Delay

        txtValor.Text = txtValor.Text.Replace(",", "")
        Application.DoEvents()
        If txtValor.Text.Length >= 2 Then
            txtValor.Text = txtValor.Text.Substring(0, txtValor.Text.Length - 2) + "," + txtValor.Text.Substring(txtValor.Text.Length - 2, 2)
        End If
    End Sub
    Private Sub txtValor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValor.KeyPress

        Dim objMask As classeMascaraJa = atribuiMascara(e.KeyChar, txtValor.Text)
        ' Moves the caret to the end so each typed digit is appended before KeyUp re-places the
        ' comma.
        txtValor.SelectionStart = txtValor.Text.Length + 1
    End Sub
    ''' <summary>
    ''' Passes the key and the current text to a new classeMascaraJa and returns that object.
    ''' </summary>
    Private Function atribuiMascara(ByVal caractere As Char, ByVal texto As String) As classeMascaraJa

        ' Declaração da Classe
        Dim objMask As New classeMascaraJa

        objMask.recebeTecla(caractere)
        objMask.recebePalavra(texto)

        Return objMask
    End Function
    Private Sub txtValor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValor.Click
        txtValor.SelectionStart = txtValor.Text.Length + 1
    End Sub

    ''' <summary>
    ''' Validates the typed discount the same way as the paid amount. The CalcularTotal at the end
    ''' then refreshes the total and, when a payment was typed, the change with the new discount.
    ''' </summary>
    Private Sub txtDesconto_Leave(sender As Object, e As EventArgs) Handles txtDesconto.Leave


        If txtDesconto.Text <> "" Then

            If Not IsNumeric(txtDesconto.Text) Then
                MsgBox("Somente Numeros", MsgBoxStyle.Critical)
                txtDesconto.Text = ""
                txtDesconto.Focus()
                Exit Sub
            End If

            If txtValor.Text <> "" Then
                lblTroco.Text = FormatNumber((CDbl(txtValor.Text) - CDbl(lblTotal.Text)), 2)
            End If
        Else
            lblTroco.Text = "0,00"
        End If
        CalcularTotal()

    End Sub


    ''' <summary>
    ''' "" compares equal to Nothing in Visual Basic, so empty text gives 0; other text is converted
    ''' with CDec and raises when it is not a number.
    ''' </summary>
    Private Function nullToZero(ByVal Valor As Object) As Decimal
        If Valor = Nothing Then
            Return 0
        Else
            Return CDec(Valor)
        End If
    End Function


    ''' <summary>
    ''' Same two-decimal mask as txtValor_KeyUp, applied to the discount.
    ''' </summary>
    Private Sub txtDesconto_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDesconto.KeyUp 'Mascara sem Delay

        txtDesconto.Text = txtDesconto.Text.Replace(",", "")
        Application.DoEvents()
        If txtDesconto.Text.Length >= 2 Then
            txtDesconto.Text = txtDesconto.Text.Substring(0, txtDesconto.Text.Length - 2) + "," + txtDesconto.Text.Substring(txtDesconto.Text.Length - 2, 2)
        End If
    End Sub
    Private Sub txtDesconto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDesconto.KeyPress

        Dim objMask As classeMascaraJa = atribuiMascara(e.KeyChar, txtDesconto.Text)
        txtDesconto.SelectionStart = txtDesconto.Text.Length + 1
    End Sub
    Private Sub txtDesconto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDesconto.Click
        txtDesconto.SelectionStart = txtDesconto.Text.Length + 1
    End Sub

    ''' <summary>
    ''' Searches as the user types, by name part or exact bar code; clearing the text lists every
    ''' sellable item again.
    ''' </summary>
    Private Sub txtItem_TextChanged(sender As Object, e As System.EventArgs) Handles txtItem.TextChanged
        Try
            ListarItens(txtItem.Text)
        Catch ex As Exception
            Dim oClasseUtil As New oUtil
            oClasseUtil.GravaErro("Tela Comanda Item - btnPesquisa Click", ex.Message, ex.StackTrace)
            MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Keeps the caret at the end after every change, including the rewrite done by the mask in
    ''' KeyUp.
    ''' </summary>
    Private Sub txtAcrescimo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAcrescimo.TextChanged
        txtAcrescimo.SelectionStart = txtAcrescimo.Text.Length + 1
    End Sub
    Private Sub txtAcrescimo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAcrescimo.KeyUp 'Mascara sem Delay

        txtAcrescimo.Text = txtAcrescimo.Text.Replace(",", "")
        Application.DoEvents()
        If txtAcrescimo.Text.Length >= 2 Then
            txtAcrescimo.Text = txtAcrescimo.Text.Substring(0, txtAcrescimo.Text.Length - 2) + "," + txtAcrescimo.Text.Substring(txtAcrescimo.Text.Length - 2, 2)
        End If
    End Sub
    Private Sub txtAcrescimo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAcrescimo.KeyPress

        Dim objMask As classeMascaraJa = atribuiMascara(e.KeyChar, txtAcrescimo.Text)
        txtAcrescimo.SelectionStart = txtAcrescimo.Text.Length + 1
    End Sub

    ''' <summary>
    ''' Same checks as txtDesconto_Leave, for the service fee.
    ''' </summary>
    Private Sub txtAcrescimo_Leave(sender As Object, e As EventArgs) Handles txtAcrescimo.Leave
        If txtAcrescimo.Text <> "" Then

            If Not IsNumeric(txtAcrescimo.Text) Then
                MsgBox("Somente Numeros", MsgBoxStyle.Critical)
                txtAcrescimo.Text = ""
                txtAcrescimo.Focus()
                Exit Sub
            End If

            If txtValor.Text <> "" Then
                lblTroco.Text = FormatNumber((CDbl(txtValor.Text) - CDbl(lblTotal.Text)), 2)
            End If
        Else
            lblTroco.Text = "0,00"
        End If

        CalcularTotal()

    End Sub

    ''' <summary>
    ''' Days are turned into hours of stay; txtPermanencia holds the value that SalvarComanda
    ''' stores.
    ''' </summary>
    Private Sub txtDias_ValueChanged(sender As Object, e As EventArgs) Handles txtDias.ValueChanged
        txtPermanencia.Value = CInt((txtDias.Value) * 24)
    End Sub

    Private Sub txtPermanencia_ValueChanged(sender As Object, e As EventArgs) Handles txtPermanencia.ValueChanged
        ' Each handler sets the other's control, and the chain stops when a value no longer
        ' changes. 48 hours gives 2 days, which gives 48 again. 30 hours gives 1 day, and that day
        ' sets the hours to 24. Fewer than 12 hours still show 1 day.
        txtDias.Value = IIf((CInt(txtPermanencia.Value / 24) < 1), 1, CInt(txtPermanencia.Value / 24))

    End Sub


    ''' <summary>
    ''' Checked means the discount follows porDesconto and cannot be typed. Unchecking zeroes the
    ''' percentage, so CalcularTotal and the Value &gt; 0 tests elsewhere stop applying it, and 0 is
    ''' saved as PorDesconto.
    ''' </summary>
    Private Sub chkPorcentagemD_CheckedChanged(sender As Object, e As EventArgs) Handles chkPorcentagemD.CheckedChanged
        chkPorcentagemD.Enabled = True
        If chkPorcentagemD.Checked = True Then
            txtDesconto.Enabled = False
            porDesconto.Enabled = True
        Else
            txtDesconto.Enabled = True
            porDesconto.Enabled = False
            porDesconto.Value = 0
        End If
    End Sub

    ''' <summary>
    ''' Acts only on a percentage above 0. A percentage of 0 leaves the typed or previous amount as
    ''' it is.
    ''' </summary>
    Public Sub porDesconto_Leave(sender As Object, e As EventArgs) Handles porDesconto.Leave
        If porDesconto.Value > 0 Then

            Dim Valor As Decimal = 0
            Valor = CalcularTotal()

            ' The percentage is applied to the items (CalcularTotal sets it). Items of 10 with 15% give 1,50.
            txtDesconto.Text = FormatNumber(((Valor / 100) * porDesconto.Value), 2)
            txtDesconto_Leave(Nothing, Nothing)

        End If
    End Sub

    ''' <summary>
    ''' Acts only on a percentage above 0, like porDesconto_Leave.
    ''' </summary>
    Public Sub porAcrescimo_Leave(sender As Object, e As EventArgs) Handles porAcrescimo.Leave

        If porAcrescimo.Value > 0 Then

            Dim Valor As Decimal = 0
            Valor = CalcularTotal()

            ' Same rule as the discount. Items of 10 with 10% give a service fee of 1,00.
            txtAcrescimo.Text = FormatNumber(((Valor / 100) * porAcrescimo.Value), 2)
            txtAcrescimo_Leave(Nothing, Nothing)

        End If

    End Sub

    ''' <summary>
    ''' Same rule as chkPorcentagemD_CheckedChanged, for the service fee.
    ''' </summary>
    Private Sub chkPorcentagemA_CheckedChanged(sender As Object, e As EventArgs) Handles chkPorcentagemA.CheckedChanged

        chkPorcentagemA.Enabled = True
        If chkPorcentagemA.Checked = True Then
            txtAcrescimo.Enabled = False
            porAcrescimo.Enabled = True
        Else
            txtAcrescimo.Enabled = True
            porAcrescimo.Enabled = False
            porAcrescimo.Value = 0
        End If

    End Sub

    ''' <summary>
    ''' A double-click adds the clicked item with the current quantity, through the same checks as
    ''' the button.
    ''' </summary>
    Private Sub lstItens_DoubleClick(sender As Object, e As EventArgs) Handles lstItens.DoubleClick
        btnAdicionar_Click(Nothing, Nothing)
    End Sub

    Private Sub btnCalcular_Click(sender As Object, e As EventArgs) Handles btnCalcular.Click
        CalcularTotal()
    End Sub

    ''' <summary>
    ''' Needs a current grid row; the line is deleted, its stock goes back, and the grid, total and
    ''' percentages are refreshed.
    ''' </summary>
    Private Sub btnRemover_Click(sender As Object, e As EventArgs) Handles btnRemover.Click

        If dtgPedido.CurrentRow Is Nothing Then
            MsgBox("Selecione um Item", MsgBoxStyle.Critical)
            dtgPedido.Focus()
            Exit Sub
        End If

        Try
            Excluir(dtgPedido.CurrentRow.Cells("CodComandaItem").Value)
            Listar(lblComanda.Text)
            CalcularTotal()
            ' Percentage amounts are recomputed on the reduced item sum.
            If porAcrescimo.Value > 0 Then
                porAcrescimo_Leave(Nothing, Nothing)
            End If
            If porDesconto.Value > 0 Then
                porDesconto_Leave(Nothing, Nothing)
            End If
        Catch ex As Exception
            Dim oClasseUtil As New oUtil
            oClasseUtil.GravaErro("Tela Comanda Item - btnRemover Click", ex.Message, ex.StackTrace)
            MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>Moves the item's own stock when it keeps stock (ChkEstoque); says whether it does.</summary>
    Private Function Estoque(ByVal CodItem As Integer, ByVal Acao As String, Qtd As Decimal) As Boolean
        ' An item without ChkEstoque gets no history row, and the method returns False.
        Estoque = CBool(ExecutaEscalar("SELECT ChkEstoque FROM Item WHERE CodItem = @CodItem", New SqlClient.SqlParameter("@CodItem", CodItem)))
        If Estoque Then AcaoEstoque(CodItem, Acao, Qtd)
    End Function

    ''' <summary>Stores the item on the comanda with its value and moves its stock; returns its name.</summary>
    Friend Function RetornaItem(ByVal Codigo As Integer, ByVal Qtd As Decimal) As String
        ' Rows(0) raises when the code is not an item, before anything is stored.
        Dim Item As DataRow = ConsultaTabela("SELECT NomItem, ChkItemPendente FROM Item WHERE CodItem = @CodItem", _
                                             New SqlClient.SqlParameter("@CodItem", Codigo)).Rows(0)
        ' A line is stored as not yet delivered (0) when the item is flagged ChkItemPendente, and
        ' as delivered (1) otherwise.
        ExecutaComando("INSERT INTO ComandaItem (CodComanda, CodItem, QtdItem, ValItem, StaItemEntregue, DatComandaItem) " & _
                       "VALUES (@CodComanda, @CodItem, @QtdItem, @ValItem, @StaItemEntregue, GETDATE())", _
                       New SqlClient.SqlParameter("@CodComanda", CInt(lblComanda.Text)), New SqlClient.SqlParameter("@CodItem", Codigo), _
                       New SqlClient.SqlParameter("@QtdItem", Qtd), New SqlClient.SqlParameter("@ValItem", VerificaValor(Codigo)), _
                       New SqlClient.SqlParameter("@StaItemEntregue", IIf(CBool(Item("ChkItemPendente")), 0, 1)))
        ' Stock is moved only after the line is stored, with "S" as the action.
        AlterarEstoque(Codigo, "S", Qtd)
        RetornaItem = Item("NomItem").ToString
    End Function

    ''' <summary>A compound item moves the stock of its parts (QtdPreparo each); says whether it has parts.</summary>
    Private Function EstoqueComposto(ByVal CodItem As Integer, ByVal Acao As String, ByVal Qtd As Integer) As Boolean
        ' Each part is moved by its QtdPreparo times the sold quantity. With parts A (2) and B
        ' (0,5), selling 3 records 6 of A and 1,5 of B. Parts go through Estoque directly, so a
        ' part is never expanded into its own parts.
        Dim Partes As DataTable = ConsultaTabela("SELECT CodItem, QtdPreparo FROM ItemComposto WHERE CodItemDerivado = @CodItem", _
                                                 New SqlClient.SqlParameter("@CodItem", CodItem))
        For Each Parte As DataRow In Partes.Rows
            Estoque(Parte("CodItem"), Acao, Parte("QtdPreparo") * Qtd)
        Next
        EstoqueComposto = Partes.Rows.Count > 0
    End Function

    ''' <summary>
    ''' Stock moves are recorded as history rows carrying the action code; this method changes no
    ''' quantity column.
    ''' </summary>
    Private Sub AcaoEstoque(ByVal CodigoEstoque As Integer, ByVal Acao As String, ByVal Qtd As Decimal)
        ExecutaComando("INSERT INTO HistoricoEstoque (CodItem, QtdItem, StaAcao, DatHistorico) VALUES (@CodItem, @QtdItem, @StaAcao, GETDATE())", _
                       New SqlClient.SqlParameter("@CodItem", CodigoEstoque), New SqlClient.SqlParameter("@QtdItem", Qtd), _
                       New SqlClient.SqlParameter("@StaAcao", Acao))
    End Sub

    ''' <summary>Acao "S" when the item is sold, "E" when it is removed.</summary>
    Private Sub AlterarEstoque(ByVal Codigo As Integer, ByVal Acao As String, ByVal Qtd As Decimal)
        ' A compound item moves only its parts and a plain item only itself, never both.
        If Not EstoqueComposto(Codigo, Acao, Qtd) Then
            Estoque(Codigo, Acao, Qtd)
        End If
    End Sub

    ''' <summary>
    ''' Asks for confirmation, sets up and checks the printer, prints, then cuts. The steps stop at
    ''' the first refusal or failure.
    ''' </summary>
    Private Sub btnImprimir_Click(sender As Object, e As EventArgs) Handles btnImprimir.Click


        If MsgBox("Deseja realmente imprimir este cupom?", MsgBoxStyle.Question Or _
                  MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        ' The printer is configured on every print, so settings changed in frmConfiguracao apply
        ' without reopening this form.
        ConfiguraImpressora()
        If ChecaImpressora() = False Then
            Exit Sub
        End If

        Try

            ImprimeNota(lblPatio.Text, lblBox.Text, lblComanda.Text)
        Catch ex As Exception
            Dim oClasseUtil As New oUtil
            oClasseUtil.GravaErro("Tela Comanda Item - btnImprimir Click", ex.Message, ex.StackTrace)
            MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        End Try

        Try
            ' A failed cut is ignored, and the success message is shown anyway.
            miniPrinter.CortarPapel(False)
        Catch ex As Exception
        End Try
        MsgBox("Cupom impresso com sucesso!", MsgBoxStyle.Information)

    End Sub
    ''' <summary>
    ''' Turns the minutes since Data into an hours,minutes decimal in Valor and a text such as "2 h
    ''' 30 m". It splits on ",", so it works with a comma decimal separator. 150 minutes gives 2,5
    ''' hours, so Qtd1 is 2 and Qtd2 is 30, which gives 2,30 and "2 h 30 m".
    ''' </summary>
    Private Function calculaTempo(ByRef Valor As Decimal, ByVal Data As Date) As String

        Dim TempoFim As Decimal
        Dim Vetor() As String
        Dim Retorno As String
        Dim Cotador As Decimal


        TempoFim = DateDiff(DateInterval.Minute, Data, Date.Now)

        ' Up to 60 minutes become "0," plus the minutes: 45 minutes give 0,45 and "0 h 45 m".
        If TempoFim > 60 Then
            Cotador = (TempoFim / 60)

            Dim Inteiro() = (Split(Cotador.ToString, ","))

            Dim Qtd1 As Integer
            Dim Qtd2 As Integer

            Qtd1 = Inteiro(0)
            Qtd2 = TempoFim - (Qtd1 * 60)

            Cotador = CDec(Qtd1 & "," & Qtd2)
        Else
            Cotador = ("0," & TempoFim)
        End If

        Valor = Cotador
        Vetor = Split(Cotador.ToString, ",")

        Try
            If Vetor.Length > 1 Then
                ' Above 24 hours the days are split out: 1500 minutes give 25,0, which prints as
                ' "1 d 1 h 0 m".
                If Vetor(0) > 24 Then
                    Dim Dias As Integer
                    Dim Horas As Integer

                    Dias = Math.Floor(Vetor(0) / 24)
                    Horas = Vetor(0) - (Dias * 24)

                    Retorno = Dias & " d " & Horas & " h " & Mid(Vetor(1), 1, 2) & " m"
                Else
                    ' Mid keeps at most two digits of minutes.
                    Retorno = Vetor(0) & " h " & Mid(Vetor(1), 1, 2) & " m"
                End If
            Else
                Retorno = Vetor(0) & " h "
            End If

        Catch ex As Exception
            ' Any conversion failure prints "0 m" instead of stopping the receipt.
            Retorno = "0 m"
        End Try

        calculaTempo = Retorno
    End Function

    ''' <summary>
    ''' Prints the header lines, the comanda data, one line per item, then the totals and the footer
    ''' lines. Every line goes through Imprimir, so a printer error stops the receipt at that line.
    ''' </summary>
    Private Sub ImprimeNota(Patio As String, ByVal Box As String, ByVal Comanda As String)

        Dim Retorno As String
        Retorno = ""

        If Retorno = "-" Then
            Imprimir("----------------------------------------", TextoFormatado.TamanhoCaracter.Normal)

        End If

        ' Up to three header lines come from the settings; empty ones are skipped.
        For i As Integer = 1 To 3
            If LerConfiguracao("txtLinhaCabecalho" & i) <> "" Then Imprimir(LerConfiguracao("txtLinhaCabecalho" & i), TextoFormatado.TamanhoCaracter.Normal)
        Next

        Imprimir("Data: " & Date.Now, TextoFormatado.TamanhoCaracter.Normal)
        Imprimir("Comanda Nº: " & Comanda, TextoFormatado.TamanhoCaracter.Normal)
        Imprimir("Patio: " & Patio & "  Box: " & Box, TextoFormatado.TamanhoCaracter.Normal)
        If txtNome.Text <> "" Then Imprimir("Cliente: " & txtNome.Text, TextoFormatado.TamanhoCaracter.Normal)
        Dim Tempo As Decimal
        ' The stay is measured from the comanda's DatEntrada up to now. Tempo only receives
        ' calculaTempo's hours value.
        Imprimir("Permanência: " & calculaTempo(Tempo, ExecutaEscalar("SELECT DatEntrada FROM Comanda WHERE CodComanda = @CodComanda", _
                                                                        New SqlClient.SqlParameter("@CodComanda", CInt(Comanda)))), TextoFormatado.TamanhoCaracter.Normal)

        Imprimir("----------------------------------------", TextoFormatado.TamanhoCaracter.Normal)
        ' One line per item: name, quantity, unit value and line total.
        For Each Item As DataRow In ConsultaTabela("SELECT I.NomItem, CI.QtdItem, CI.ValItem FROM ComandaItem CI INNER JOIN Item I ON I.CodItem = CI.CodItem " & _
                                                   "WHERE CI.CodComanda = @CodComanda ORDER BY CI.CodComandaItem", New SqlClient.SqlParameter("@CodComanda", CInt(Comanda))).Rows
            ' The name is cut to 16 characters and padded with dots, and the quantity is padded to
            ' at least two digits. "Cafe", 3 x 2,50 prints as "Cafe" plus 13 dots, then "03 x 2,50
            ' = 7,50".
            Imprimir(CompletaEspaco(Mid(Item("NomItem").ToString, 1, 16), 16, ".") & CompletaZero(CInt(Item("QtdItem")), 1) & " x " & _
                     FormatNumber(Item("ValItem"), 2) & " = " & FormatNumber(Item("QtdItem") * Item("ValItem"), 2), TextoFormatado.TamanhoCaracter.Normal)
        Next
        Imprimir("----------------------------------------", TextoFormatado.TamanhoCaracter.Normal)
        Imprimir("Desconto: R$ " & FormatNumber(nullToZero(txtDesconto.Text), 2), TextoFormatado.TamanhoCaracter.Normal)
        Imprimir(lblAcrescimo.Text & ": R$ " & FormatNumber(nullToZero(txtAcrescimo.Text), 2), TextoFormatado.TamanhoCaracter.Normal)
        ' CalcularTotal runs again, so the printed total reflects the stored items and the current
        ' fee and discount fields.
        Imprimir("Total: R$ " & FormatNumber(CalcularTotal(), 2), TextoFormatado.TamanhoCaracter.Normal)
        Imprimir("Valor Pago: R$ " & FormatNumber(nullToZero(txtValor.Text), 2), TextoFormatado.TamanhoCaracter.Normal)
        txtValor_Leave(Nothing, Nothing) ' the change of the total just printed
        Imprimir("Troco: R$ " & lblTroco.Text, TextoFormatado.TamanhoCaracter.Normal)

        For i As Integer = 1 To 3
            If LerConfiguracao("txtLinhaRodape" & i) <> "" Then Imprimir(LerConfiguracao("txtLinhaRodape" & i), TextoFormatado.TamanhoCaracter.Normal)
        Next


        ' Blank lines feed the paper out before btnImprimir cuts.
        Imprimir(vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf, TextoFormatado.TamanhoCaracter.Normal)


    End Sub

    ''' <summary>
    ''' Adds one "0" for each count from Len(Valor) up to Qtd. With Qtd 1, "3" becomes "03", and
    ''' "12" is left as it is.
    ''' </summary>
    Private Function CompletaZero(ByVal Valor As String, ByVal Qtd As Integer) As String
        Dim Retorno As String = ""
        For i = Len(Valor) To Qtd
            Retorno &= "0"
        Next
        CompletaZero = Retorno & Valor
    End Function

    ''' <summary>
    ''' Adds sCaracter once for each count from Len(Valor) up to Qtd. A 4-character name with Qtd 16
    ''' gets a space and 13 dots, and a 16-character name gets a space and 1 dot, so both come to 18
    ''' characters.
    ''' </summary>
    Private Function CompletaEspaco(ByVal Valor As String, ByVal Qtd As Integer, ByVal sCaracter As String) As String
        Dim Retorno As String = ""
        For i = Len(Valor) To Qtd
            Retorno &= sCaracter
        Next
        CompletaEspaco = Valor & " " & Retorno
    End Function

    ''' <summary>
    ''' Reads the port and the model from the saved settings. A model name not in the array gives
    ''' index -1 to DefineModelo. Errors are logged and shown, but printing still goes on to
    ''' ChecaImpressora.
    ''' </summary>
    Private Sub ConfiguraImpressora()
        Try
            miniPrinter.NomePorta = LerConfiguracao("cboPortaComunicacao")

            ' The saved model's place in frmConfiguracao's cboImpressora list picks it.
            frmConfiguracao.DefineModelo(miniPrinter, Array.IndexOf(New String() {"MP20 CI", "MP20 MI", "MP20 TH", "MP2000 CI", "MP2000 TH", "MP2100 TH"}, LerConfiguracao("cboImpressora")))
        Catch ex As Exception
            Dim oClasseUtil As New oUtil
            oClasseUtil.GravaErro("Tela Comanda Item - ConfiguraImpressora() ", ex.Message, ex.StackTrace)
            MessageBox.Show(ex.Message, "Impressão", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>A setting saved by frmConfiguracao (Chave = its control's name), "" when none.</summary>
    Private Function LerConfiguracao(ByVal Chave As String) As String
        LerConfiguracao = ExecutaEscalar("SELECT Valor FROM Configuracao WHERE Chave = @Chave", New SqlClient.SqlParameter("@Chave", Chave)) & ""
    End Function

    ''' <summary>
    ''' Returns True only when the status reads back with the printer online, paper present and the
    ''' cover closed. Otherwise it reports the first problem found and returns False.
    ''' </summary>
    Private Function ChecaImpressora() As Boolean


        Application.DoEvents()

        Dim statusImpressora As StatusMiniImpressora

        Try
            Try
                ' Any failure to read the status is reported as the printer not being found.
                statusImpressora = miniPrinter.LerStatus()
            Catch ex As Exception
                MsgBox("Impressora nao encontrada, verifique!", MsgBoxStyle.Critical)
                Return False

            End Try


            ' Offline is reported first, then no paper, then the raised cover.
            If statusImpressora.OffLine = False And statusImpressora.SemPapel = False And statusImpressora.HeadUp = False Then
                Return True
            End If
            If statusImpressora.OffLine = True Then
                MsgBox("Impressora está Off-line, verifique", MsgBoxStyle.Critical)
                Return False
            End If
            If statusImpressora.SemPapel = True Then
                MsgBox("Impressora está Sem papel, verifique", MsgBoxStyle.Critical)
                Return False
            End If
            If statusImpressora.HeadUp = True Then
                MsgBox("Impressora está com a tampa levantada, verifique", MsgBoxStyle.Critical)
                Return False
            End If

            Application.DoEvents()

        Catch ex As BematechException
            Dim oClasseUtil As New oUtil
            oClasseUtil.GravaErro("Tela Inicial - ChecaImpressora() ", ex.Message, ex.StackTrace)
            MessageBox.Show(ex.Message, "Impressão", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Prints one line, with a line break added, centered and in normal format unless other values
    ''' are passed.
    ''' </summary>
    Private Sub Imprimir(ByVal Valor As String, ByVal TamanhoCaracter As Texto.TextoFormatado.TamanhoCaracter, _
                          Optional ByVal formato As Texto.TextoFormatado.FormatoCaracter = Texto.TextoFormatado.FormatoCaracter.Normal, _
                          Optional ByVal alinhamento As Texto.TextoFormatado.TipoAlinhamento = Texto.TextoFormatado.TipoAlinhamento.Centro)

        Dim texto As New TextoFormatado((Valor & vbCrLf), _
                                        TamanhoCaracter, _
                                        formato, _
                                        alinhamento)

        ' Uses the printer's own character table so accented text prints as configured.
        texto.TabelaCaracteres = miniPrinter.TabelaCaracteres

        Try
            miniPrinter.Imprimir(texto)

        Catch ex As MiniImpressoraException
            Dim oClasseUtil As New oUtil
            oClasseUtil.GravaErro("Tela Inicial - Imprimir() ", ex.Message, ex.StackTrace)
            MessageBox.Show(ex.Message, "Impressão", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Passed up, so btnImprimir stops the receipt: no further lines, no cut, no success.
            Throw
        End Try

    End Sub


    Private Sub btnOutros_Click(sender As Object, e As EventArgs) Handles btnOutros.Click
        frmAddOutros.ShowDialog()
    End Sub

    ''' <summary>
    ''' Requires a paid amount at least equal to the total, a payment type and a real name, then
    ''' asks for confirmation before saving and marking the comanda closed.
    ''' </summary>
    Private Sub btnFecharComanda_Click(sender As Object, e As EventArgs) Handles btnFecharComanda.Click


        Dim ComandaVal As Integer = CInt(lblComanda.Text)
        Dim Valor As Decimal
        If txtValor.Text = "" Then
            Valor = 0
        Else
            Valor = txtValor.Text
        End If

        ' An empty payment counts as 0, so any comanda with a positive total is refused until a
        ' payment is entered.
        If CDec(lblTotal.Text) > Valor Then
            MsgBox("Voce nao informou ou está errado o valor pago pelo cliente! Clique em Comanda e informe ou corrija o valor!", MsgBoxStyle.Information)
            txtValor.Focus()
            Exit Sub
        End If

        If cboTipoPagamento.SelectedIndex < 0 Then
            MsgBox("Selecione um tipo de pagamento na comanda deste cliente!", MsgBoxStyle.Critical)
            cboTipoPagamento.Focus()
            Exit Sub
        End If

        ' Dashes are removed before the test, so "-" alone counts as no name, while "Ana-" passes.
        If Not txtNome.Text.Trim.Replace("-", "").Trim <> "" Then
            MsgBox("O nome da pessoa é obrigatorio, por favor digite!", MsgBoxStyle.Critical)
            txtNome.Focus()
            Exit Sub
        End If


        Dim FechaComanda As Boolean = True

        If MsgBox("Deseja realmente fechar esta Comanda?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            FechaComanda = True
        Else
            FechaComanda = False
        End If


        If FechaComanda = True Then

            Try
                SalvarComanda()
                ' The header is saved first; the comanda is then closed with StaComanda = 2 and an
                ' exit time from the database clock.
                ExecutaComando("UPDATE Comanda SET StaComanda = 2, DatSaida = GETDATE() WHERE CodComanda = @CodComanda", _
                               New SqlClient.SqlParameter("@CodComanda", ComandaVal))
            Catch ex As Exception
                Dim oClasseUtil As New oUtil
                oClasseUtil.GravaErro("Tela Comanda Item - btnFecharComanda click", ex.Message, ex.StackTrace)
                MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
                Exit Sub
            End Try

            MsgBox("Comanda fechada com sucesso!", MsgBoxStyle.Information)
            ' Reuses Button1's exit, which refreshes the main screen while the item list is
            ' enabled and closes this form.
            Button1_Click(Nothing, Nothing)

        End If
    End Sub

    ''' <summary>
    ''' Opens the customer search as a modal dialog.
    ''' </summary>
    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        frmBuscaCliente.ShowDialog()
    End Sub
End Class

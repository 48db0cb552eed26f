' Adds "Outros" items (rows of Item with StaItem 6) to the comanda shown on frmComandaItem, either
' by picking an existing one from the list or by registering a new one with a name and price.
' ListarItens fills the list. btnAdicionar, and btnAdd when chkAdd is checked, both go through
' AddItem. AddItem reads the comanda number from frmComandaItem.lblComanda, reads the price back
' through VerificaValor, inserts a ComandaItem row and then makes frmComandaItem relist and
' recalculate its total. The value box is reformatted on every key so that, once it holds two or
' more characters, the last two follow a comma.
Imports Manager.ClassSqlDB.ClassSqlDB

Public Class frmAddOutros

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Close()
    End Sub

    ''' <summary>
    ''' The list shows NomItem while SelectedValue carries CodItem, which btnAdicionar passes to
    ''' AddItem. Resetting SelectedIndex to -1 leaves nothing selected, so btnAdicionar's check
    ''' makes the user choose.
    ''' </summary>
    Private Sub ListarItens()
        lstItens.DisplayMember = "NomItem"
        lstItens.ValueMember = "CodItem"
        lstItens.DataSource = ConsultaTabela("SELECT CodItem, NomItem FROM Item WHERE StaItem = 6 ORDER BY NomItem")
        lstItens.SelectedIndex = -1
    End Sub

    Private Sub txtValor_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtValor.KeyUp
        ' Drops the old comma and reinserts it before the last two characters. Typing 1, 2, 5
        ' gives "125" and then "1,25". A further 0 turns "1,250" into "1250" and then "12,50". A
        ' single character gets no comma.
        txtValor.Text = txtValor.Text.Replace(",", "")
        Application.DoEvents()
        If txtValor.Text.Length >= 2 Then
            txtValor.Text = txtValor.Text.Substring(0, txtValor.Text.Length - 2) & "," & txtValor.Text.Substring(txtValor.Text.Length - 2, 2)
        End If

    End Sub

    Private Sub txtValor_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtValor.KeyPress
        Dim capturaCaractere As classeMascaraJa = atribuiMascara(e.KeyChar, txtValor.Text)
        ' Moving the caret past the end makes each typed digit land after the formatted text,
        ' which the KeyUp reformatting relies on.
        txtValor.SelectionStart = txtValor.Text.Length + 1
    End Sub

    Private Sub txtValor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValor.Click
        txtValor.SelectionStart = txtValor.Text.Length + 1
    End Sub

    Private Sub txtValor_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtValor.Leave
        ' An empty box is accepted here, and btnAdd rejects it later.
        If txtValor.Text <> "" Then
            If Not IsNumeric(txtValor.Text) = True Then
                MsgBox("Somente Numeros", vbCritical)
                txtValor.Text = ""
                txtValor.Focus()
            Else
            End If

        Else

        End If
    End Sub

    ''' <summary>
    ''' Builds a classeMascaraJa by passing it the pressed key first and then the current text.
    ''' </summary>
    Private Function atribuiMascara(ByVal caractere As Char, ByVal texto As String) As classeMascaraJa

        Dim capturaCaractere As classeMascaraJa

        capturaCaractere = New classeMascaraJa

        capturaCaractere.recebeTecla(caractere)

        capturaCaractere.recebePalavra(texto)

        Return capturaCaractere

    End Function

    Private Sub frmAddOutros_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Close()
                Exit Sub
        End Select
    End Sub

    Private Sub frmAddOutros_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ListarItens()
        txtItem.Text = ""
        txtValor.Text = ""
        txtQtd.Value = 1
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        If txtItem.Text.Trim = "" Then
            MsgBox("Digite o nome do Item", MsgBoxStyle.Critical)
            txtItem.Focus()
            Exit Sub
        End If
        If txtValor.Text.Trim = "" Then
            MsgBox("Digite o valor do Item", MsgBoxStyle.Critical)
            txtValor.Focus()
            Exit Sub
        End If
        ' The quantity only matters when the new item is also being added to the comanda.
        If chkAdd.Checked And txtQtdInc.Value <= 0 Then
            MsgBox("Selecione a Quantidade", MsgBoxStyle.Critical)
            txtQtdInc.Focus()
            Exit Sub
        End If


        Dim Codigo As Integer

        ' The value returned here is the new item's CodItem, which AddItem uses below. If the
        ' insert fails, the error is logged and nothing else runs.
        Try
            ' A new "Outros" item (status 6), with no stock.
            Codigo = ExecutaIdentidade("INSERT INTO Item (NomItem, StaItem, ValItem, ChkEstoque, ChkItemPendente) VALUES (@NomItem, 6, @ValItem, 0, 0)", _
                                       New SqlClient.SqlParameter("@NomItem", txtItem.Text.Trim), New SqlClient.SqlParameter("@ValItem", CDec(txtValor.Text)))
        Catch ex As Exception
            Dim erro As New oUtil
            erro.GravaErro("Cadastro de Add Outros - btnGravar Click", ex.Message, ex.StackTrace)
            MsgBox("Ocorreu um erro: " & ex.Message, vbCritical)
            Exit Sub
        End Try
        ' When unchecked, the form stays open, its fields are reset and the list is reloaded so
        ' that the new item can be picked.
        If chkAdd.Checked = True Then
            AddItem(Codigo, txtQtdInc.Value)
            Close()
        Else
            txtItem.Text = ""
            txtValor.Text = ""
            txtQtd.Value = 1
            txtQtdInc.Value = 1
            chkAdd.Checked = False
            txtQtdInc.Enabled = False
            ListarItens()
        End If

    End Sub

    ''' <summary>
    ''' The price comes from the stored ValItem rather than the text box, so both adding paths
    ''' charge the saved value.
    ''' </summary>
    Private Function VerificaValor(ByVal Codigo As Integer) As Decimal
        VerificaValor = CDec(ExecutaEscalar("SELECT ValItem FROM Item WHERE CodItem = @CodItem", New SqlClient.SqlParameter("@CodItem", Codigo)))
    End Function

    Private Sub btnAdicionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdicionar.Click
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
        AddItem(lstItens.SelectedValue, txtQtd.Value)
        Close()
    End Sub

    ''' <summary>
    ''' CInt on lblComanda throws if its text is not a number, and that error is logged like an
    ''' insert failure. The caller still closes the form afterwards because the exception is not
    ''' passed on. The refresh calls run only after a successful insert.
    ''' </summary>
    Private Sub AddItem(ByVal Codigo As Integer, ByVal Qtd As Integer)
        Try
            ExecutaComando("INSERT INTO ComandaItem (CodComanda, CodItem, QtdItem, ValItem, StaItemEntregue, DatComandaItem) " & _
                           "VALUES (@CodComanda, @CodItem, @QtdItem, @ValItem, 1, GETDATE())", _
                           New SqlClient.SqlParameter("@CodComanda", CInt(frmComandaItem.lblComanda.Text)), New SqlClient.SqlParameter("@CodItem", Codigo), _
                           New SqlClient.SqlParameter("@QtdItem", Qtd), New SqlClient.SqlParameter("@ValItem", VerificaValor(Codigo)))
            frmComandaItem.Listar(frmComandaItem.lblComanda.Text)
            frmComandaItem.CalcularTotal()

        Catch ex As Exception
            Dim erro As New oUtil
            erro.GravaErro("Tela add Outros - btnAdicionar Click", ex.Message, ex.StackTrace)
            MsgBox("Ocorreu um erro: " & ex.Message, vbCritical)
            Exit Sub
        End Try
    End Sub

    Private Sub lstItens_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstItens.DoubleClick
        ' Reuses the button's checks and flow. The handler ignores sender and e, so Nothing is
        ' enough.
        btnAdicionar_Click(Nothing, Nothing)
    End Sub

    Private Sub chkAdd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAdd.CheckedChanged
        If chkAdd.Checked = True Then
            txtQtdInc.Enabled = True
        Else
            txtQtdInc.Enabled = False
        End If
    End Sub
End Class

Public Class frmBuscaCliente

    Private ColunaSelecionada As Integer

    Private Sub optPlaca_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optPlaca.CheckedChanged, optProduto.CheckedChanged, optPessoas.CheckedChanged
        If optPlaca.Checked Then
            txtPlaca.Visible = True
            txtNome.Visible = False
            txtPlaca.Focus()
        Else
            txtPlaca.Visible = False
            txtNome.Visible = True
            txtNome.Focus()
        End If
    End Sub

    Private Sub frmBuscaCliente_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    Private Sub btnBusca_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBusca.Click

        If optPlaca.Checked Then
            ' A plate box that holds only a dash, once trimmed, counts as empty.
            If txtPlaca.Text.Trim = "-" Then
                MsgBox("Preencha com a placa do carro a ser pesquisado!", MsgBoxStyle.Critical)

                txtPlaca.Focus()
                Exit Sub
            End If
        ElseIf optPessoas.Checked Then
            If txtNome.Text = "" Then
                MsgBox("Preencha com o nome do cliente a ser pesquisado!", MsgBoxStyle.Critical)

                txtNome.Focus()
                Exit Sub
            End If
        Else
            If txtNome.Text = "" Then
                MsgBox("Preencha com o nome do produto a ser pesquisado!", MsgBoxStyle.Critical)

                txtNome.Focus()
                Exit Sub
            End If
        End If

        Dim sSQL As String

        sSQL = "SELECT C.CodComanda, P.NomPatio, B.NomBox, C.NomCliente, C.DesPlaca, C.DatEntrada FROM Comanda C " & _
               "INNER JOIN Patio P ON P.CodPatio = C.CodPatio INNER JOIN Box B ON B.CodBox = C.CodBox WHERE C.StaComanda = 1 AND "
        If optPlaca.Checked Then
            ' Dashes are stripped from the stored plate here and from the typed plate below, so
            ' typing "ABC1234" still finds "ABC-1234".
            sSQL &= "REPLACE(C.DesPlaca, '-', '') LIKE @Busca"
        ElseIf optPessoas.Checked Then
            sSQL &= "C.NomCliente LIKE @Busca"
        Else
            ' EXISTS lists a comanda once, even when several of its items match the name.
            sSQL &= "EXISTS (SELECT 1 FROM ComandaItem CI INNER JOIN Item I ON I.CodItem = CI.CodItem WHERE CI.CodComanda = C.CodComanda AND I.NomItem LIKE @Busca)"
        End If
        sSQL &= " ORDER BY C.CodComanda"

        Try
            ' For plate "ABC-12" the search text becomes "ABC12", and the parameter sent is
            ' "%ABC12%", a contains-match. The text is passed as a parameter, never pasted into
            ' the SQL.
            Dim Busca As String = IIf(optPlaca.Checked, txtPlaca.Text.Replace("-", "").Trim, txtNome.Text.Trim)
            Dim Tabela As DataTable = Global.Manager.ClassSqlDB.ClassSqlDB.ConsultaTabela(sSQL, New SqlClient.SqlParameter("@Busca", "%" & Busca & "%"))

            ' The open comandas found: comanda, patio, box, client, plate, entry.
            ListViewResult.Items.Clear()
            ' Columns are rebuilt on every search, so the list always has these six in this order.
            ListViewResult.Columns.Clear()
            ListViewResult.View = View.Details
            For Each Coluna As String In New String() {"Comanda", "Patio", "Box", "Cliente", "Placa", "Entrada"}
                ListViewResult.Columns.Add(Coluna, 70)
            Next
            For Each Linha As DataRow In Tabela.Rows
                ' Whole before it is added, as a list sorted by a column sorts each item as it comes in.
                ListViewResult.Items.Add(New ListViewItem(New String() {Linha("CodComanda").ToString, Linha("NomPatio").ToString, Linha("NomBox").ToString, _
                                                                        Linha("NomCliente").ToString, Linha("DesPlaca").ToString, Linha("DatEntrada").ToString}, 0))
            Next
        Catch ex As Exception
            Dim oUtil As New oUtil
            ' The error is logged with its stack trace before the message box appears, so the log
            ' entry exists even if the user closes the form.
            oUtil.GravaErro("Busca Cliente - btnBusca Click", ex.Message, ex.StackTrace)
            MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub frmBuscaCliente_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtPlaca.Text = ""
        txtNome.Text = ""
        optPlaca.Checked = True
        ' Setting Checked to True raises no event when the button is already checked, so the
        ' handler is called directly to fix which box is visible. It ignores sender and e, so
        ' Nothing is accepted.
        optPlaca_CheckedChanged(Nothing, Nothing)
    End Sub

    Private Sub optProduto_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optProduto.CheckedChanged

    End Sub

    Private Sub ListViewResult_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ListViewResult.ColumnClick

        ' A new column always starts ascending, and a repeat click flips the order.
        ' ColunaSelecionada starts at 0 and Sorting starts as None, so a first click on column 0
        ' takes the else path and also gives Ascending.
        If e.Column <> ColunaSelecionada Then
            ColunaSelecionada = e.Column
            ListViewResult.Sorting = SortOrder.Ascending
        Else
            If ListViewResult.Sorting = SortOrder.Ascending Then
                ListViewResult.Sorting = SortOrder.Descending
            Else
                ListViewResult.Sorting = SortOrder.Ascending
            End If
        End If
        ' The comparer is replaced on every click so it carries the new column and order. Sort()
        ' then reorders the items already in the list.
        ListViewResult.ListViewItemSorter = New OrdenaColuna(ColunaSelecionada, ListViewResult.Sorting)
        ListViewResult.Sort()

    End Sub

    ''' <summary>Orders the results by the text of one column, in the given order.</summary>
    Private Class OrdenaColuna
        Implements IComparer

        Private ReadOnly Coluna As Integer
        Private ReadOnly Ordem As SortOrder

        Public Sub New(ByVal Coluna As Integer, ByVal Ordem As SortOrder)
            Me.Coluna = Coluna
            Me.Ordem = Ordem
        End Sub

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            ' The comparison is between texts, so numbers and dates sort as strings: "10" comes
            ' before "9".
            Dim Resultado As Integer = String.Compare(CType(x, ListViewItem).SubItems(Coluna).Text, CType(y, ListViewItem).SubItems(Coluna).Text)
            ' Negating the result reverses the order without a second comparison.
            Return If(Ordem = SortOrder.Descending, -Resultado, Resultado)
        End Function
    End Class
End Class

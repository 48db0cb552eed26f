' Windows form that lists active, stock-tracked items whose name contains the typed text, attaches
' each item's stock quantity and shows them in a grid ordered by that quantity. Loading the form
' sets the main screen's label, picks the first sort option and runs one search; closing it
' restores the label. Each search rebuilds the grid columns: a hidden numeric column drives the
' sort, while an unbound "Qtd" column is filled at display time by CellFormatting.
Imports System.Data.SqlClient
Imports Manager.ClassSqlDB.ClassSqlDB
Public Class frmConsultaEstoque

    Private Sub CriarColuna()

        Dim column As New DataGridViewTextBoxColumn
        column.Name = "Qtd"
        column.HeaderText = "Qtd"
        column.Visible = True
        column.Width = 120
        column.DisplayIndex = 5
        dtgPesquisa.Columns.Add(column)

    End Sub

    Private Sub btnBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuscar.Click
        ' Clearing is needed because CriarColuna adds "Qtd" on every search; without it the column
        ' would repeat.
        dtgPesquisa.Columns.Clear()
        Try
            ' The text is wrapped in % wildcards, so an empty box matches every active stock item.
            Dim Tabela As DataTable = ConsultaTabela("SELECT CodItem, NomItem, DesMedida FROM Item WHERE ChkEstoque = 1 AND StaItem = 1 AND NomItem LIKE @NomItem",
                                                     New SqlParameter("@NomItem", "%" & txtItem.Text.Trim & "%"))
            ' The stock of each item (ObterEstoque) orders the list: "Menor" first or "Maior" first.
            Tabela.Columns.Add("QtdEstoque", GetType(Decimal))
            ' Reused for every row; ObterEstoque overwrites it through ByRef each time.
            Dim iQtd As Decimal
            For Each Linha As DataRow In Tabela.Rows
                ObterEstoque(Linha("CodItem").ToString, iQtd)
                Linha("QtdEstoque") = iQtd
            Next
            ' Any option other than "Maior" sorts ascending; equal quantities fall back to name
            ' order.
            Tabela.DefaultView.Sort = "QtdEstoque " & If(cboOrder.Text = "Maior", "DESC", "ASC") & ", NomItem"
            dtgPesquisa.DataSource = Tabela.DefaultView
            CriarColuna()
            ' Hidden but still read by CellFormatting to fill "Qtd".
            dtgPesquisa.Columns("QtdEstoque").Visible = False
        Catch ex As Exception

            Dim oUtil As New oUtil
            oUtil.GravaErro("Tela Consulta Estoque - btnBuscar Click", ex.Message, ex.StackTrace)
            MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)

        End Try

    End Sub

    Private Sub frmConsultaEstoque_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Inicial.lblTelaAtiva.Text = "Tela inicial Sistema"
    End Sub

    Private Sub frmConsultaEstoque_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub

    Private Sub frmConsultaEstoque_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Inicial.lblTelaAtiva.Text = "Consulta de estoque"
        cboOrder.SelectedIndex = 0
        ' The handler ignores its arguments, so passing Nothing is harmless.
        Call btnBuscar_Click(Nothing, Nothing)
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' CInt throws on a non-numeric code, which btnBuscar_Click catches. The formatted string (12.5
    ''' gives "12.50") goes unused by the caller.
    ''' </summary>
    Private Function ObterEstoque(ByVal Codigo As String, ByRef iQtd As Decimal) As String
        iQtd = Global.Manager.ClassManagerDAO.ClassManagerDAO.ObterEstoque(CInt(Codigo))
        Return FormatNumber(iQtd, 2)
    End Function

    Private Sub dtgPesquisa_CellFormatting(ByVal sender As Object,
                                           ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) _
    Handles dtgPesquisa.CellFormatting

        ' Row index -1 is the header. "Qtd" has no bound data, so its text comes from the same
        ' row's hidden column.
        If e.RowIndex > -1 AndAlso dtgPesquisa.Columns(e.ColumnIndex).Name = "Qtd" Then
            e.Value = FormatNumber(dtgPesquisa.Rows(e.RowIndex).Cells("QtdEstoque").Value, 2)
        End If

    End Sub

End Class

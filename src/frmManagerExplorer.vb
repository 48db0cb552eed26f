''' <summary>
''' Shows an explorer tree of the system whose root holds fixed category branches and a "Movimentos"
''' branch filled from the database. Form load and the refresh button both rebuild the whole tree
''' through CarregaTreeview. Any error during the build is logged with oUtil.GravaErro and shown in
''' a message box. While the form is open, the main form's active-screen label shows its name, and
''' closing the form restores that label. Double-clicking a comanda node opens frmComandaItem with
''' its editing controls disabled.
''' </summary>
Public Class frmManagerExplorer

#Region "Properties and Fields"
#End Region

#Region "Constructors"
#End Region

#Region "Methods and Functions"
    ''' <summary>
    ''' Puts the main form's active-screen label back to the text it shows when no screen is open,
    ''' undoing the change made on load.
    ''' </summary>
    Private Sub frmManagerExplorer_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Inicial.lblTelaAtiva.Text = "Tela inicial Sistema"
    End Sub

    Private Sub frmManagerExplorer_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub

    Private Sub frmManagerExplorer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Inicial.lblTelaAtiva.Text = "Manager Explorer"

        Try
            CarregaTreeview()
        Catch ex As Exception
            Dim oUtil As New oUtil
            oUtil.GravaErro("Manager Explorer - Form Load", ex.Message, ex.StackTrace)

            MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Function ObterEstoque(ByVal Codigo As String, ByRef iQtd As Decimal) As String

    End Function

    ''' <summary>
    ''' Maps 1 to 12 to Portuguese month names, so 3 gives "Março". Any other value falls through
    ''' and is returned as its number converted to text, so 13 gives "13". NoMovimentos also uses
    ''' these names as node keys.
    ''' </summary>
    Private Function RecuperaMes(ByVal Valor As Integer) As String
        Select Case Valor
            Case 1
                Return "Janeiro"
            Case 2
                Return "Fevereiro"
            Case 3
                Return "Março"
            Case 4
                Return "Abril"
            Case 5
                Return "Maio"
            Case 6
                Return "Junho"
            Case 7
                Return "Julho"
            Case 8
                Return "Agosto"
            Case 9
                Return "Setembro"
            Case 10
                Return "Outubro"
            Case 11
                Return "Novembro"
            Case 12
                Return "Dezembro"
            Case Else
                Return Valor
        End Select
    End Function

    Private Sub NoUsuario()
        Dim Node As New TreeNode
        Node.Text = "Funcionarios"
        Node.ImageIndex = 3
        Node.SelectedImageIndex = 3
        ' Funcionarios must be the first child of the root, because the next lines reach it as
        ' Nodes(0).Nodes(0).
        TreeView.Nodes(0).Nodes.Add(Node)

        Dim Node1 As New TreeNode
        Node1.Text = "Normal"
        Node1.ImageIndex = 2
        Node1.SelectedImageIndex = 1
        ' Leaf nodes use image 2 normally and image 1 when selected.
        TreeView.Nodes(0).Nodes(0).Nodes.Add(Node1)

        Dim Node2 As New TreeNode
        Node2.Text = "Gerente"
        Node2.ImageIndex = 2
        Node2.SelectedImageIndex = 1
        TreeView.Nodes(0).Nodes(0).Nodes.Add(Node2)

    End Sub

    Private Sub NoPagamento()
        Dim Node As New TreeNode
        Node.Text = "Forma de Pagamento"
        Node.ImageIndex = 4
        Node.SelectedImageIndex = 4
        TreeView.Nodes(0).Nodes.Add(Node)
    End Sub

    Private Sub NoItens()
        Dim Node As New TreeNode
        Node.Text = "Itens"
        Node.ImageIndex = 8
        Node.SelectedImageIndex = 8
        TreeView.Nodes(0).Nodes.Add(Node)

        Dim Node1 As New TreeNode
        Node1.Text = "Ativo"
        Node1.ImageIndex = 2
        Node1.SelectedImageIndex = 1
        ' Index 2 points at "Itens" only because CarregaTreeview adds Funcionarios (0) and Forma
        ' de Pagamento (1) before it. Reordering the calls there would hang these children under
        ' the wrong branch or throw.
        TreeView.Nodes(0).Nodes(2).Nodes.Add(Node1)

        Dim Node2 As New TreeNode
        Node2.Text = "Inativo"
        Node2.ImageIndex = 2
        Node2.SelectedImageIndex = 1
        TreeView.Nodes(0).Nodes(2).Nodes.Add(Node2)

        Dim Node3 As New TreeNode
        Node3.Text = "Padrão"
        Node3.ImageIndex = 2
        Node3.SelectedImageIndex = 1
        TreeView.Nodes(0).Nodes(2).Nodes.Add(Node3)

        Dim Node4 As New TreeNode
        Node4.Text = "Preço Box"
        Node4.ImageIndex = 2
        Node4.SelectedImageIndex = 1
        TreeView.Nodes(0).Nodes(2).Nodes.Add(Node4)

        Dim Node5 As New TreeNode
        Node5.Text = "Derivados"
        Node5.ImageIndex = 2
        Node5.SelectedImageIndex = 1
        TreeView.Nodes(0).Nodes(2).Nodes.Add(Node5)

        Dim Node6 As New TreeNode
        Node6.Text = "Outros"
        Node6.ImageIndex = 2
        Node6.SelectedImageIndex = 1
        TreeView.Nodes(0).Nodes(2).Nodes.Add(Node6)

    End Sub

    Private Sub NoPatios()
        Dim Node As New TreeNode
        Node.Text = "Patio"
        Node.ImageIndex = 6
        Node.SelectedImageIndex = 6
        TreeView.Nodes(0).Nodes.Add(Node)
    End Sub

    Private Sub NoMovimentos()
        ' The sessions by year and month of opening (newest first), each with its comandas: nodes
        ' tagged "Comanda" whose text is the code, opened by the double-click.
        Dim Node As New TreeNode
        Node.Text = "Movimentos"
        Node.ImageIndex = 13
        Node.SelectedImageIndex = 13
        TreeView.Nodes(0).Nodes.Add(Node)

        ' All comandas are read in one query and then filtered in memory for each session, so
        ' there is no query per session.
        Dim Comandas As DataTable = Global.Manager.ClassSqlDB.ClassSqlDB.ConsultaTabela("SELECT CodComanda, CodMovimento FROM Comanda ORDER BY CodComanda")
        For Each Linha As DataRow In Global.Manager.ClassManagerDAO.ClassManagerDAO.Movimentos().Rows
            Dim Data As Date = Linha("DatAbertura")
            Dim Ano As String = Data.Year.ToString
            Dim Mes As String = RecuperaMes(Data.Month)
            ' Year and month nodes are keyed by their text, and ContainsKey stops duplicates.
            ' Sessions opened on 05/03/2023 and 20/03/2023 both land under "2023" > "Março". Years
            ' and months appear in the order they are first met.
            If Not Node.Nodes.ContainsKey(Ano) Then Node.Nodes.Add(Ano, Ano, 2, 1)
            If Not Node.Nodes(Ano).Nodes.ContainsKey(Mes) Then Node.Nodes(Ano).Nodes.Add(Mes, Mes, 2, 1)

            ' Session nodes get an empty key because nothing looks them up. Their text reads, for
            ' example, "Movimento 7 - 05/03/2023".
            Dim NoMovimento As TreeNode = Node.Nodes(Ano).Nodes(Mes).Nodes.Add("", "Movimento " & Linha("CodMovimento") & " - " & Format(Data, "dd/MM/yyyy"), 10, 10)
            ' The filter compares CodMovimento numerically. CInt turns the session code into an
            ' integer literal inside the expression.
            For Each Comanda As DataRow In Comandas.Select("CodMovimento = " & CInt(Linha("CodMovimento")))
                ' The "Comanda" tag is the marker that the double-click handler checks.
                NoMovimento.Nodes.Add("", Comanda("CodComanda").ToString, 22, 22).Tag = "Comanda"
            Next
        Next
    End Sub

    Private Sub CarregaTreeview()
        ' Repainting is suspended during the rebuild. Clearing first means each refresh builds the
        ' tree from scratch instead of appending to it.
        TreeView.BeginUpdate()
        TreeView.Nodes.Clear()
        TreeView.ImageList = ImageList

        Dim Node As New TreeNode
        Node.Text = "ZenbeNix Manager"
        Node.ImageIndex = 0
        TreeView.Nodes.Add(Node)

        NoUsuario()

        NoPagamento()

        NoItens()

        NoPatios()

        NoMovimentos()

        TreeView.EndUpdate()
        ' The root is expanded after EndUpdate, so the category branches are visible and their
        ' children stay collapsed.
        TreeView.Nodes(0).Expand()
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs the same rebuild and error handling as form load, picking up new sessions and comandas.
    ''' </summary>
    Private Sub btnAtualizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAtualizar.Click
        Try
            CarregaTreeview()
        Catch ex As Exception
            Dim oUtil As New oUtil
            oUtil.GravaErro("Manager Explorer - btnAtualizar Click", ex.Message, ex.StackTrace)

            MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub TreeView_NodeMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TreeView.NodeMouseDoubleClick
        ' Only comanda nodes carry a tag. Every other node has no tag and does nothing on
        ' double-click.
        If e.Node.Tag = "Comanda" Then
            ' Works on the default instance of frmComandaItem. It passes the comanda code through
            ' the label and disables every editing control, so the modal dialog only displays the
            ' comanda's items.
            frmComandaItem.lblComanda.Text = e.Node.Text
            frmComandaItem.btnFechar.Enabled = False
            frmComandaItem.btnAdicionar.Enabled = False
            frmComandaItem.btnRemover.Enabled = False
            frmComandaItem.btnCalcular.Enabled = False
            frmComandaItem.lstItens.Enabled = False
            frmComandaItem.txtQtd.Enabled = False
            frmComandaItem.ShowDialog()
        End If
    End Sub

#End Region


End Class

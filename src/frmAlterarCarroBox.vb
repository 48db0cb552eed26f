' Lets the user move an open comanda, meaning a taken box, from its current patio and box to a
' free, active one. On load, the form reads the patio count from the main screen's label and
' closes if it is zero. Otherwise it fills the origin combo with open comandas and the destination
' combo with unoccupied active patio/box pairs. Saving rewrites the comanda's patio and box, then
' refreshes the main screen and both combos. CarregaConfigInicial must run before any message that
' uses the caption strings.
Imports Manager.ClassSqlDB.ClassSqlDB
Public Class frmAlterarCarroBox

    ''' <summary>
    ''' Caption words used in labels and messages. They stay unset until CarregaConfigInicial
    ''' assigns them, so Load calls it before the zero-count check builds its message.
    ''' </summary>
    Dim sRotBox As String
    Dim sRotPatio As String

    Public Sub CarregaConfigInicial()

        Me.Text = "Alterar Cliente de Box"
        Inicial.lblTelaAtiva.Text = "Alterar Cliente de Box"

        sRotBox = "Box"
        sRotPatio = "Patio"

        lblRot1.Text = sRotPatio & " / " & sRotBox
        lblRot2.Text = sRotPatio & " / " & sRotBox

    End Sub

    Private Sub frmAlterarCarroBox_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Restores the main screen's active-screen caption whenever this form closes, whether
        ' through Sair, Escape or the zero-count check in Load.
        Inicial.lblTelaAtiva.Text = "Tela inicial Sistema"
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    Private Sub frmAlterarCarroBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub frmAlterarCarroBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        Inicial.lblTelaAtiva.Text = "Alterar cliente de box"


        'carrega a configuração inicial
        CarregaConfigInicial()

        ' A zero count means there is nothing to move, so the form closes without querying the
        ' database.
        If CDbl(Inicial.lblQtdPatio.Text) = 0 Then
            MsgBox("Não há clientes no " & sRotPatio & ", impossivel efetuar a troca de " & sRotBox, MsgBoxStyle.Critical)
            Me.Close()

        Else
            Try

                AtualizaCombos()


            Catch ex As Exception
                Dim oUtil As New oUtil
                oUtil.GravaErro("Alterar Carro Box - Load", ex.Message, ex.StackTrace)
                MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
            End Try


        End If
    End Sub

    Private Sub AtualizaCombos()
        ' From: the taken boxes (their open comanda); to: the free active boxes, valued "box|patio".
        cboPatioDe.DataSource = ConsultaTabela("SELECT C.CodComanda, P.NomPatio + ' / ' + B.NomBox AS DesLocal FROM Comanda C " &
            "INNER JOIN Patio P ON P.CodPatio = C.CodPatio INNER JOIN Box B ON B.CodBox = C.CodBox " &
            "WHERE C.StaComanda = 1 ORDER BY P.NomPatio, B.NomBox")
        cboPatioDe.DisplayMember = "DesLocal"
        cboPatioDe.ValueMember = "CodComanda"
        ' Clears the combo's automatic first-row selection, so btnGravar's check for -1 forces the
        ' user to pick an origin.
        cboPatioDe.SelectedIndex = -1
        cboPatioPara.DataSource = ConsultaTabela("SELECT CAST(PB.CodBox AS VARCHAR(10)) + '|' + CAST(PB.CodPatio AS VARCHAR(10)) AS BoxPatio, " &
            "P.NomPatio + ' / ' + B.NomBox AS DesLocal FROM PatioBox PB INNER JOIN Patio P ON P.CodPatio = PB.CodPatio " &
            "INNER JOIN Box B ON B.CodBox = PB.CodBox WHERE PB.StaPatioBox = 1 AND P.StaPatio = 1 AND B.StaBox = 1 " &
            "AND NOT EXISTS (SELECT 1 FROM Comanda C WHERE C.StaComanda = 1 AND C.CodPatio = PB.CodPatio AND C.CodBox = PB.CodBox) " &
            "ORDER BY P.NomPatio, B.NomBox")
        cboPatioPara.DisplayMember = "DesLocal"
        cboPatioPara.ValueMember = "BoxPatio"
        ' Same reset for the destination, which btnGravar also checks for -1.
        cboPatioPara.SelectedIndex = -1
    End Sub

    Private Sub btnGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGravar.Click

        '****************************************************
        'Validações
        '****************************************************
        If cboPatioDe.SelectedIndex = -1 Then
            MsgBox("Selecio o(a) " & sRotBox & " origem", MsgBoxStyle.Critical)
            cboPatioDe.Focus()
            Exit Sub
        End If

        If cboPatioPara.SelectedIndex = -1 Then
            MsgBox("Selecio o(a) " & sRotBox & " Destino", MsgBoxStyle.Critical)
            cboPatioPara.Focus()
            Exit Sub
        End If
        '****************************************************
        Try
            ' The destination value is "box|patio", so "12|3" gives lista(0) = "12" as the box and
            ' lista(1) = "3" as the patio, which is why the parameters below take the indexes in
            ' that order.
            Dim lista() As String = cboPatioPara.SelectedValue.ToString.Split("|"c)
            ExecutaComando("UPDATE Comanda SET CodPatio = @CodPatio, CodBox = @CodBox WHERE CodComanda = @CodComanda",
                New SqlClient.SqlParameter("@CodPatio", CInt(lista(1))), New SqlClient.SqlParameter("@CodBox", CInt(lista(0))),
                New SqlClient.SqlParameter("@CodComanda", CInt(cboPatioDe.SelectedValue)))
            MsgBox("Troca efetuada com sucesso!", MsgBoxStyle.Information)
            ' Refreshes the main screen, then reloads both combos. The box just taken drops out of
            ' the destination list, and the moved comanda shows its new location in the origin
            ' list.
            Inicial.Atualizar()
            AtualizaCombos()

        Catch ex As Exception
            Dim oUtil As New oUtil
            oUtil.GravaErro("Alterar Carro Box - btnGravar Click", ex.Message, ex.StackTrace)
            MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
        End Try


    End Sub
End Class

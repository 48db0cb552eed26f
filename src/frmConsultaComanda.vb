Public Class frmConsultaComanda

    Dim sRotBox, sRotPatio As Object

    Public Sub CarregaConfigInicial()
        '
        ' Identificar as alteracao de rotulo
        '
        sRotBox = "Patio"
        sRotPatio = "Box"
        '
        lblRotBox.Text = sRotBox & ":"
        lblRotPatio.Text = sRotPatio & ":"

    End Sub

    Private Sub frmConsultaComanda_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Inicial.lblTelaAtiva.Text = "Tela inicial Sistema"
    End Sub


    Private Sub frmConsultaComanda_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' KeyPreview is set on the form, so Escape (key code 27) closes the screen even while a
        ' filter control has focus.
        Select Case CShort(e.KeyCode)
            Case 27
                Me.Close()
        End Select

    End Sub

    Private Sub frmConsultaComanda_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set before the Try so the main screen shows this title even if loading fails; FormClosed
        ' resets it.
        Inicial.lblTelaAtiva.Text = "Consulta Comandas"
        Try

            CarregaConfigInicial()
            AtualizaCombos()

            CarregaCombo()

        Catch ex As Exception
            ' One failure here skips all later loading steps, so the status combo may stay empty.
            Dim objUtil As New oUtil
            objUtil.GravaErro("Consulta Comanda - Load", ex.Message, ex.StackTrace)
            MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    Private Sub AtualizaCombos()

    End Sub


    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        '
        ' Tela fecha
        '
        Me.Close()
    End Sub

    Public Sub btnPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPesquisar.Click


    End Sub

    Private Sub CarregaCombo()

        Try
            ' Once DataSource is bound, Items cannot be cleared; binding a new list replaces the
            ' old one.
            cboStatus.Items.Clear()
        Catch ex As Exception

        End Try

        Dim Filtro As New ArrayList
        Filtro.Add(New oDrop.Drop("Todos", 0))
        Filtro.Add(New oDrop.Drop("Aberta", 1))
        Filtro.Add(New oDrop.Drop("Fechada", 2))
        Filtro.Add(New oDrop.Drop("Cancelada", 3))

        cboStatus.DataSource = Filtro

        ' These names must match the Drop item members, or binding fails.
        cboStatus.DisplayMember = "nome"
        cboStatus.ValueMember = "valor"
        cboStatus.Refresh()

    End Sub

    Private Sub dtgPesquisa_CellContentDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtgPesquisa.CellContentDoubleClick


    End Sub

    Private Sub btnLimpar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLimpar.Click
        '
        ' Preparar tela para uma nova pesquisa
        '
        txtBox.Text = ""
        txtPatio.Text = ""

    End Sub

    Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click

    End Sub
End Class

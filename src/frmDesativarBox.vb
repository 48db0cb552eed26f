' Lets the user take a patio/box pair out of service with an optional reason, or put an inactive
' pair back in service. On load, the captions are set and both combos are filled from the
' PatioBox, Patio and Box tables, unless the main form shows no boxes available. Each button
' checks for a selection and asks for confirmation. It then splits the selected "box|patio" value
' into its two codes and runs a parameterised UPDATE on PatioBox. After that, it refreshes the
' Inicial form and reloads both combos, so the changed pair moves to the other list.
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports Manager.ClassSqlDB.ClassSqlDB
Public Class frmDesativarBox

    ''' <summary>
    ''' Caption words reused in every label, button and message, so the terms can be changed in one
    ''' place.
    ''' </summary>
    Dim sRotBox As String
    Dim sRotPatio As String

    Public Sub CarregaConfigInicial()
        'sempre usar este procedimento para facilitar publicação

        Me.Text = "Ativar / Desativar Box"

        Inicial.lblTelaAtiva.Text = "Ativar / Desativar Box"

        ' Must run before any message that uses sRotBox, which is why Load calls this first.
        sRotBox = "Box"
        sRotPatio = "Patio"

        lblRot1.Text = sRotPatio + " / " + sRotBox
        lblRot2.Text = sRotPatio + " / " + sRotBox

        btnAtivar.Text = "Ativar " + sRotBox
        btnGravar.Text = "Desativar " + sRotBox

        GroupBox1.Text = "Desativar " + sRotBox
        GroupBox2.Text = "Ativar " + sRotBox

    End Sub

    ''' <summary>
    ''' Restores the main form's active-screen caption that Load and CarregaConfigInicial overwrote.
    ''' </summary>
    Private Sub frmDesativarBox_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Inicial.lblTelaAtiva.Text = "Tela inicial Sistema"

    End Sub

    ''' <summary>
    ''' Escape closes the form when it gets the key event.
    ''' </summary>
    Private Sub frmDesativarBox_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()

        End Select

    End Sub

    ''' <summary>
    ''' Configuration runs first; a failure there is logged and the combos are not loaded.
    ''' </summary>
    Private Sub frmDesativarBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Inicial.lblTelaAtiva.Text = "Ativar / Desativar Box"

        Try
            CarregaConfigInicial()


        Catch ex As Exception
            Dim util As New oUtil
            util.GravaErro("Tela Desativar Box - Carrega Config Inicial - Form Load", ex.Message, ex.StackTrace)
            MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        End Try

        ' A "0" shown on the main form's available-box label means there is nothing to deactivate,
        ' so the form closes instead of loading empty lists.
        If Inicial.lblBoxDisponivel.Text = "0" Then
            MsgBox("Não há " + sRotBox + " disponivel para ser desativado!", MsgBoxStyle.Critical)
            Me.Close()
        Else
            Try
                AtualizaCombos()

            Catch ex As Exception
                Dim Util As New oUtil
                Util.GravaErro("Desativar Box - Form Load", ex.Message, ex.StackTrace)
                MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
                Exit Sub
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Status 1 in PatioBox means active and 2 means inactive. A pair appears for deactivation only
    ''' if it is active, its patio and box are active, and no Comanda with status 1 uses it.
    ''' </summary>
    Private Sub AtualizaCombos()
        ' Free active boxes to deactivate, inactive ones to activate; values "box|patio".
        cboPatioDe.DataSource = ConsultaTabela("SELECT CAST(PB.CodBox AS VARCHAR(10)) + '|' + CAST(PB.CodPatio AS VARCHAR(10)) AS BoxPatio, " &
            "P.NomPatio + ' / ' + B.NomBox AS DesLocal FROM PatioBox PB INNER JOIN Patio P ON P.CodPatio = PB.CodPatio " &
            "INNER JOIN Box B ON B.CodBox = PB.CodBox WHERE PB.StaPatioBox = 1 AND P.StaPatio = 1 AND B.StaBox = 1 " &
            "AND NOT EXISTS (SELECT 1 FROM Comanda C WHERE C.StaComanda = 1 AND C.CodPatio = PB.CodPatio AND C.CodBox = PB.CodBox) " &
            "ORDER BY P.NomPatio, B.NomBox")
        cboPatioDe.DisplayMember = "DesLocal"
        cboPatioDe.ValueMember = "BoxPatio"
        ' Clears the selection left by data binding, so the button handlers' SelectedIndex = -1
        ' check forces an explicit choice.
        cboPatioDe.SelectedIndex = -1
        cboPatioPara.DataSource = ConsultaTabela("SELECT CAST(PB.CodBox AS VARCHAR(10)) + '|' + CAST(PB.CodPatio AS VARCHAR(10)) AS BoxPatio, " &
            "P.NomPatio + ' / ' + B.NomBox + ISNULL(' - ' + PB.DesMensagem, '') AS DesLocal FROM PatioBox PB " &
            "INNER JOIN Patio P ON P.CodPatio = PB.CodPatio INNER JOIN Box B ON B.CodBox = PB.CodBox " &
            "WHERE PB.StaPatioBox = 2 ORDER BY P.NomPatio, B.NomBox")
        cboPatioPara.DisplayMember = "DesLocal"
        cboPatioPara.ValueMember = "BoxPatio"
        cboPatioPara.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Deactivates the chosen pair by setting StaPatioBox = 2 and storing the typed reason.
    ''' </summary>
    Private Sub btnGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGravar.Click


        If cboPatioDe.SelectedIndex = -1 Then
            MsgBox("Selecione o(a) " + sRotBox + " a ser desativado", MsgBoxStyle.Critical)
            cboPatioDe.Focus()
            Exit Sub
        End If


        If MsgBox("Deseja realmente desativar este(a) " + sRotBox + " ?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            Try
                ' The value is "box|patio", so "7|3" gives CodBox 7 from index 0 and CodPatio 3
                ' from index 1. A blank or whitespace reason is passed as Nothing rather than an
                ' empty string.
                Dim lista() As String = cboPatioDe.SelectedValue.ToString.Split("|"c)
                ' txtMensagem is the reason kept with the inactive box.
                ExecutaComando("UPDATE PatioBox SET StaPatioBox = 2, DesMensagem = @DesMensagem WHERE CodPatio = @CodPatio AND CodBox = @CodBox",
                    New SqlClient.SqlParameter("@DesMensagem", If(txtMensagem.Text.Trim = "", Nothing, txtMensagem.Text.Trim)),
                    New SqlClient.SqlParameter("@CodPatio", CInt(lista(1))), New SqlClient.SqlParameter("@CodBox", CInt(lista(0))))
                ' Cleared only after a successful update, so the reason is kept if the command
                ' throws.
                txtMensagem.Text = ""
                Inicial.Atualizar()
                ' Rebinding both lists moves the pair into the activation combo, now shown with
                ' its reason.
                AtualizaCombos()
            Catch ex As Exception
                Dim Util As New oUtil
                Util.GravaErro("Desativar Box - btnGravar Click", ex.Message, ex.StackTrace)
                MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
                Exit Sub
            End Try
        End If

    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reactivates an inactive pair by setting status 1 and clearing the stored reason, so its
    ''' reason no longer shows in either list.
    ''' </summary>
    Private Sub btnAtivar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAtivar.Click

        If cboPatioPara.SelectedIndex = -1 Then
            MsgBox("Selecione o(a) " + sRotBox + " a ser ativado ", MsgBoxStyle.Critical)
            cboPatioPara.Focus()
            Exit Sub
        End If

        If MsgBox("Deseja realmente ativar este(a) " + sRotBox + " ?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then


            Try
                ' Uses the same "box|patio" order as the deactivation path: index 0 is the box
                ' code and index 1 is the patio code.
                Dim lista() As String = cboPatioPara.SelectedValue.ToString.Split("|"c)

                Dim iPatio, iBox As Integer

                iPatio = CInt(lista(1))
                iBox = CInt(lista(0))
                ExecutaComando("UPDATE PatioBox SET StaPatioBox = 1, DesMensagem = NULL WHERE CodPatio = @CodPatio AND CodBox = @CodBox",
                    New SqlClient.SqlParameter("@CodPatio", iPatio), New SqlClient.SqlParameter("@CodBox", iBox))

                Inicial.Atualizar()
                AtualizaCombos()
            Catch ex As Exception
                Dim Util As New oUtil
                Util.GravaErro("Ativar Box - btnAtivar Click", ex.Message, ex.StackTrace)
                MsgBox("Ocorreu um erro: " & ex.Message, MsgBoxStyle.Critical)
                Exit Sub
            End Try


        End If

    End Sub

End Class

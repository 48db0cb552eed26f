' Lets an administrator pick a user and choose which items of the main window's menu that user
' gets, storing each choice as a row in UsuarioMenu. On load the user combo is filled first, then
' the checklist with every item under the main menu's groups, then the saved ticks for the
' selected user. Changing or leaving the combo reloads the ticks. Saving replaces the user's rows
' with the items ticked now, and errors are logged through oUtil and shown in a message box.
Imports Manager.ClassSqlDB.ClassSqlDB
Imports Manager.ClassManagerDAO.ClassManagerDAO

Public Class AssociacaoMenu

    Private Sub AssociacaoMenu_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Inicial.lblTelaAtiva.Text = "Tela inicial Sistema"
    End Sub

    Private Sub AssociacaoMenu_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' The form sees Escape even when a child control has focus because KeyPreview is True.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub AssociacaoMenu_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Inicial.lblTelaAtiva.Text = "Associar Menu vs Usuario"
        ' The order matters: the combo must have a user and the checklist its items before
        ' CarregaMenusUsuario can tick anything, so the last call is the one that shows the saved
        ' menus.
        Atendentes()
        CarregaMenu()
        CarregaMenusUsuario()
    End Sub

    Private Sub CarregaMenu()
        ' The items of each group of the main window's menu; the list shows their text.
        chkMenu.Items.Clear()
        chkMenu.DisplayMember = "Text"
        For Each Grupo As MenuItem In Inicial.Menu.MenuItems
            For Each Item As MenuItem In Grupo.MenuItems
                chkMenu.Items.Add(Item)
            Next
        Next
    End Sub

    Private Sub Atendentes()
        Try
            cboAtendente.DisplayMember = "NomUsuario"
            cboAtendente.ValueMember = "CodUsuario"
            cboAtendente.DataSource = Usuarios()
        Catch ex As Exception
            Dim exce As New oUtil
            exce.GravaErro("Tela Associar Menu - Atendentes", ex.Message, ex.StackTrace)
            MsgBox("Ocorreu um erro: " + ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub cboAtendente_Leave(sender As Object, e As System.EventArgs) Handles cboAtendente.Leave
        CarregaMenusUsuario()
    End Sub

    Private Sub Excluir()
        ' Removes every saved menu row for the selected user so that btnGravar can rewrite the
        ' whole set.
        ExecutaComando("DELETE FROM UsuarioMenu WHERE CodUsuario = @CodUsuario", New SqlClient.SqlParameter("@CodUsuario", cboAtendente.SelectedValue))
    End Sub

    Private Sub btnGravar_Click(sender As System.Object, e As System.EventArgs) Handles btnGravar.Click
        Try
            ' Any error from the delete is swallowed and the inserts below still run.
            Excluir()
        Catch ex As Exception

        End Try

        Try
            Dim Menu As System.Windows.Forms.Menu
            ' One row per ticked item, keyed by the item's Name. Ticking three items writes three
            ' rows, and ticking none leaves the user with no rows.
            For Each Menu In Me.chkMenu.CheckedItems
                ExecutaComando("INSERT INTO UsuarioMenu (CodUsuario, NomMenu) VALUES (@CodUsuario, @NomMenu)",
                               New SqlClient.SqlParameter("@CodUsuario", cboAtendente.SelectedValue), New SqlClient.SqlParameter("@NomMenu", Menu.Name))
            Next
            MsgBox("Usuario atualizado com sucesso!", MsgBoxStyle.Information)
        Catch ex As Exception
            Dim exce As New oUtil
            exce.GravaErro("Tela Associar Menu - btnGravar Click", ex.Message, ex.StackTrace)
            MsgBox("Ocorreu um erro: " + ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub

    Private Sub CarregaMenusUsuario()
        ' Also runs when focus leaves the combo, so leaving it with no user selected shows this
        ' message.
        If cboAtendente.SelectedIndex <= -1 Then
            MsgBox("Selecione um usuario", MsgBoxStyle.Critical)
        Else
            ' Clears every tick first so ticks from the previously selected user do not carry
            ' over.
            CheckAll(False)
            Try
                ' Ticks the menus saved for the chosen user (NomMenu is the menu item's Name).
                For Each Linha As DataRow In ConsultaTabela("SELECT NomMenu FROM UsuarioMenu WHERE CodUsuario = @CodUsuario", New SqlClient.SqlParameter("@CodUsuario", cboAtendente.SelectedValue)).Rows
                    ' Each saved name is compared with every list item, and every item whose Name
                    ' matches is ticked. A saved name with no matching item ticks nothing.
                    For index As Integer = 0 To chkMenu.Items.Count - 1
                        If CType(chkMenu.Items(index), Menu).Name = CStr(Linha("NomMenu")) Then chkMenu.SetItemChecked(index, True)
                    Next
                Next
            Catch ex As Exception
                Dim exce As New oUtil
                exce.GravaErro("Tela Associar Menu - CarregaMenusUsuario", ex.Message, ex.StackTrace)
                MsgBox("Ocorreu um erro: " + ex.Message, MsgBoxStyle.Critical)
            End Try
        End If

    End Sub

    Private Sub CheckAll(Valor As Boolean)
        For index As Integer = 0 To chkMenu.Items.Count - 1
            chkMenu.SetItemChecked(index, Valor)
        Next
    End Sub

    Private Sub btnSair_Click(sender As System.Object, e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    Private Sub chkTodos_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkTodos.CheckedChanged
        ' Ticks or clears the whole list at once. CarregaMenusUsuario clears the list without
        ' changing this box.
        If chkTodos.Checked Then
            CheckAll(True)
        Else
            CheckAll(False)
        End If
    End Sub

    Private Sub cboAtendente_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboAtendente.SelectedIndexChanged
        CarregaMenusUsuario()
    End Sub

End Class

Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program's screens as a user would: everything runs on one UI thread, MsgBox prompts
''' are answered (and their texts kept) by a timer, and a dialog opened by ShowDialog gets the test's
''' steps run on it.
''' </summary>
Public Module Tela
    Private ReadOnly Fila As New BlockingCollection(Of Action)
    Private ReadOnly Respostas As New Queue(Of DialogResult)
    Private ReadOnly Dialogos As New Queue(Of KeyValuePair(Of Type, Action(Of Form)))
    Private Relogio As System.Windows.Forms.Timer
    Private Relogio2 As System.Windows.Forms.Timer

    Private ErroDialogo As Exception

    ''' <summary>The program's default form instances (My.Forms).</summary>
    Friend ReadOnly Property Telas As Global.Manager.Demo.My.MyProject.MyForms
        Get
            Return Global.Manager.Demo.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>The text of each MsgBox shown since the last Limpar.</summary>
    Public ReadOnly Mensagens As New List(Of String)

    Private Iniciada As Boolean

    Private Sub Iniciar()
        Iniciada = True
        Dim t As New Thread(Sub()
                                For Each acao In Fila.GetConsumingEnumerable()
                                    acao()
                                Next
                            End Sub)
        t.IsBackground = True
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        Executar(Sub()
                     ' An exception that no handler of the screen catches fails the test.
                     AddHandler Application.ThreadException, Sub(s, e) ErroDialogo = e.Exception
                     Relogio = New System.Windows.Forms.Timer With {.Interval = 50}
                     AddHandler Relogio.Tick, AddressOf ResponderMsgBox
                     Relogio.Start()
                     Relogio2 = New System.Windows.Forms.Timer With {.Interval = 100}
                     AddHandler Relogio2.Tick, AddressOf AtenderDialogo
                     Relogio2.Start()
                 End Sub)
    End Sub

    ''' <summary>Runs the steps on the UI thread and waits for them; their exception is rethrown.</summary>
    Public Sub Executar(ByVal Passos As Action)
        SyncLock Fila
            If Not Iniciada Then Iniciar()
        End SyncLock
        Dim erro As Exception = Nothing
        Dim fim As New ManualResetEventSlim
        Fila.Add(Sub()
                     Try
                         ErroDialogo = Nothing
                         Passos()
                         If ErroDialogo IsNot Nothing Then erro = ErroDialogo
                     Catch ex As Exception
                         erro = ex
                     Finally
                         fim.Set()
                     End Try
                 End Sub)
        If Not fim.Wait(TimeSpan.FromSeconds(90)) Then Throw New TimeoutException("A tela não respondeu")
        If erro IsNot Nothing Then Throw New Exception(erro.Message, erro)
    End Sub

    ''' <summary>Forgets the messages and answers of an earlier test.</summary>
    Public Sub Limpar()
        SyncLock Respostas
            Mensagens.Clear()
            Respostas.Clear()
            Dialogos.Clear()
        End SyncLock
    End Sub

    ''' <summary>The next MsgBox prompts are answered with these, in order; then with their first button.</summary>
    Public Sub Responder(ByVal ParamArray Resultados() As MsgBoxResult)
        SyncLock Respostas
            For Each r In Resultados
                Respostas.Enqueue(CType(r, DialogResult))
            Next
        End SyncLock
    End Sub

    ''' <summary>When the next dialog of type T opens, runs Passos on it, then closes it if still open.</summary>
    Public Sub AoAbrir(Of T As Form)(ByVal Passos As Action(Of T))
        SyncLock Respostas
            Dialogos.Enqueue(New KeyValuePair(Of Type, Action(Of Form))(GetType(T), Sub(f) Passos(DirectCast(f, T))))
        End SyncLock
    End Sub

    ''' <summary>Runs a screen's private event handler, as its control would.</summary>
    Public Sub Evento(ByVal Tela As Form, ByVal Nome As String, ByVal ParamArray Args() As Object)
        Tela.GetType().GetMethod(Nome, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Tela, Args)
    End Sub

    ''' <summary>A double-click on a row of a grid, raised as Mono's grid raises it: its CellDoubleClick event.</summary>
    Public Sub DuploClique(ByVal Tela As Form, ByVal Grade As DataGridView, ByVal Linha As Integer)
        GetType(DataGridView).GetMethod("OnCellDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Grade, {New DataGridViewCellEventArgs(0, Linha)})
    End Sub

    ''' <summary>The last MsgBox text shown, or "".</summary>
    Public Function UltimaMensagem() As String
        SyncLock Respostas
            Return If(Mensagens.Count = 0, "", Mensagens(Mensagens.Count - 1))
        End SyncLock
    End Function

    Private Sub ResponderMsgBox(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().Name <> "MessageBoxForm" OrElse Not f.Visible Then Continue For
            Dim texto = CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
            Dim botoes = CType(f.GetType().GetField("msgbox_buttons", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), MessageBoxButtons)
            Dim resposta As DialogResult
            SyncLock Respostas
                Mensagens.Add(texto)
                If Respostas.Count > 0 Then
                    resposta = Respostas.Dequeue()
                Else
                    resposta = If(botoes = MessageBoxButtons.YesNo OrElse botoes = MessageBoxButtons.YesNoCancel, DialogResult.Yes, DialogResult.OK)
                End If
            End SyncLock
            f.DialogResult = resposta
        Next
    End Sub

    ''' <summary>Whether the dialog's Load has finished and it has been shown (Mono's Form.shown_raised).</summary>
    Private Function Mostrada(ByVal f As Form) As Boolean
        Return CBool(GetType(Form).GetField("shown_raised", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
    End Function

    Private Sub AtenderDialogo(ByVal sender As Object, ByVal e As EventArgs)
        Dim passo As KeyValuePair(Of Type, Action(Of Form))
        Dim aberto As Form
        SyncLock Respostas
            If Dialogos.Count = 0 Then Exit Sub
            passo = Dialogos.Peek()
            aberto = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) passo.Key.IsAssignableFrom(f.GetType()) AndAlso f.GetType().Name <> "MessageBoxForm" AndAlso f.Visible AndAlso f.Modal AndAlso Mostrada(f))
            If aberto Is Nothing Then Exit Sub
            Dialogos.Dequeue()
        End SyncLock
        Relogio2.Stop()
        Try
            passo.Value.Invoke(aberto)
        Catch ex As Exception
            ErroDialogo = ex
        Finally
            If Not aberto.IsDisposed AndAlso aberto.Visible Then aberto.Close()
            Relogio2.Start()
        End Try
    End Sub
End Module

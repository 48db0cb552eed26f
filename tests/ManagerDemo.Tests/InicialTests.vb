Imports System.Reflection
Imports Manager.Demo

''' <summary>The program's start and its main window's menu.</summary>
Public Class InicialTests

    ''' <summary>
    ''' Flattens the menu one level: the direct children of each top-level group, without the groups
    ''' themselves or any deeper submenus.
    ''' </summary>
    Private Shared Function ItensDoMenu() As List(Of MenuItem)
        Dim itens As New List(Of MenuItem)
        For Each grupo As MenuItem In Telas.Inicial.Menu.MenuItems
            itens.AddRange(grupo.MenuItems.Cast(Of MenuItem))
        Next
        Return itens
    End Function

    <Fact>
    Public Sub CadaItemDoMenuAbreSuaTela()
        Tela.Executar(Sub()
                          Limpar()
                          ' The program's own start: My.Application makes Inicial its main form.
                          Dim programa As New Global.Manager.Demo.My.MyApplication
                          ' OnCreateMainForm and MainForm are non-public members of the Visual
                          ' Basic application framework. They are reached by reflection so the
                          ' real startup code picks the main form without starting a message loop.
                          programa.GetType().GetMethod("OnCreateMainForm", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(programa, Nothing)
                          Dim principal = CType(programa.GetType().GetProperty("MainForm", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(programa), Form)
                          ' The startup form must be the same instance that Telas.Inicial returns.
                          Assert.Same(Telas.Inicial, principal)
                          principal.Show()
                          Assert.Equal("Tela inicial Sistema", Telas.Inicial.lblTelaAtiva.Text)
                          For Each item In ItensDoMenu()
                              Dim aberta As String = Nothing
                              Dim avisos = Mensagens.Count
                              ' The callback records the name of the next form shown, so a menu
                              ' that opens nothing leaves aberta as Nothing.
                              AoAbrir(Of Form)(Sub(f) aberta = f.Name)
                              item.PerformClick()
                              ' A screen that refuses to work on an empty yard says so and closes.
                              Assert.True(aberta IsNot Nothing OrElse Mensagens.Count > avisos, item.Text & " não abriu sua tela")
                              ' Limpar runs after each item so the next item starts clean.
                              Limpar()
                          Next
                      End Sub)
    End Sub
End Class

Public Class oUtil
    ''' <summary>
    ''' NumeroErr may be left out; it then defaults to an empty string.
    ''' </summary>
    Public Sub GravaErro(ByVal Tela As String, ByVal Erro As String, Optional ByVal NumeroErr As String = "")
        ' One line per error in Erros.log beside the program: date and time, screen, message, number or stack.
        Dim Arquivo As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Erros.log")
        IO.File.AppendAllText(Arquivo, Now.ToString("dd/MM/yyyy HH:mm:ss") & " | " & Tela & " | " & Erro & " | " & NumeroErr & Environment.NewLine)
    End Sub


End Class

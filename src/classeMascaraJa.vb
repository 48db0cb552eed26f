''' <summary>
''' Keeps the key just typed in a value box and the text it was typed into, for the screens'
''' atribuiMascara; the comma itself is put in place by each box's KeyUp.
''' </summary>
Public Class classeMascaraJa
    Private _Tecla As Char
    Private _Palavra As String

    Public Sub recebeTecla(ByVal Tecla As Char)
        _Tecla = Tecla
    End Sub

    Public Sub recebePalavra(ByVal Palavra As String)
        _Palavra = Palavra
    End Sub
End Class

Public Class oUtil
    ''' <summary>
    ''' NumeroErr may be left out; it then defaults to an empty string.
    ''' </summary>
    Public Sub GravaErro(ByVal Tela As String, ByVal Erro As String, Optional ByVal NumeroErr As String = "")

    End Sub


End Class

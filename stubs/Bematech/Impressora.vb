' Stand-in for the Bematech printer library (a device that cannot be had here). The printer is a
' text file: what is printed is appended to a file named after the port, in the folder named by the
' program's appSettings key "PastaImpressora" (default: the folder "Impressora" beside the program).

Namespace Bematech

    Public Class BematechException
        Inherits Exception

        Public Sub New(ByVal Mensagem As String)
            MyBase.New(Mensagem)
        End Sub
    End Class

End Namespace

Namespace Bematech.MiniImpressoras

    Public Class MiniImpressoraException
        Inherits Bematech.BematechException

        Public Sub New(ByVal Mensagem As String)
            MyBase.New(Mensagem)
        End Sub
    End Class

    Public Enum ModeloImpressoraNaoFiscal
        MP4200TH
        MP4000TH
        MP2500TH
        MP2100TH
        MP2100THNFCe
        EPSON
    End Enum

    Public Class StatusMiniImpressora
        Public OffLine As Boolean
        Public SemPapel As Boolean
        Public HeadUp As Boolean
    End Class

    Public Class ImpressoraNaoFiscal
        Public Property NomePorta As String
        Public Property Modelo As ModeloImpressoraNaoFiscal
        Public Property TabelaCaracteres As Bematech.Texto.TabelaCaracteres = Bematech.Texto.TabelaCaracteres.UTF8

        ''' <summary>The file that stands for the printer on NomePorta.</summary>
        Private Function Arquivo() As String
            If String.IsNullOrEmpty(NomePorta) Then Throw New MiniImpressoraException("Porta da impressora não configurada")
            Dim pasta As String = System.Configuration.ConfigurationManager.AppSettings("PastaImpressora")
            If String.IsNullOrEmpty(pasta) Then pasta = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Impressora")
            Return Path.Combine(pasta, NomePorta & ".txt")
        End Function

        Private Sub Gravar(ByVal Texto As String)
            Try
                Dim caminho As String = Arquivo()
                Directory.CreateDirectory(Path.GetDirectoryName(caminho))
                File.AppendAllText(caminho, Texto, New System.Text.UTF8Encoding(False))
            Catch ex As IOException
                Throw New MiniImpressoraException(ex.Message)
            Catch ex As UnauthorizedAccessException
                Throw New MiniImpressoraException(ex.Message)
            End Try
        End Sub

        ''' <summary>Fails when no port is set or the printer's folder cannot be written.</summary>
        Public Function LerStatus() As StatusMiniImpressora
            Gravar("")
            Return New StatusMiniImpressora
        End Function

        Public Sub Imprimir(ByVal Texto As Bematech.Texto.TextoFormatado)
            Gravar(Texto.Formatar())
        End Sub

        Public Sub CortarPapel(ByVal Parcial As Boolean)
            Gravar("----- CORTE -----" & Environment.NewLine)
        End Sub
    End Class

End Namespace

Namespace Bematech.Texto

    Public Enum TabelaCaracteres
        UTF8 = 65001
    End Enum

    Public Class TextoFormatado
        Public Enum TamanhoCaracter
            Normal = 0
        End Enum

        Public Enum FormatoCaracter
            Normal = 0
        End Enum

        Public Enum TipoAlinhamento
            Centro = 2
        End Enum

        Private Const Colunas As Integer = 48
        Private ReadOnly _Texto As String
        Private ReadOnly _Alinhamento As TipoAlinhamento

        Public Property TabelaCaracteres As TabelaCaracteres = TabelaCaracteres.UTF8

        Public Sub New(ByVal Texto As String, ByVal Tamanho As TamanhoCaracter, ByVal Formato As FormatoCaracter, ByVal Alinhamento As TipoAlinhamento)
            _Texto = Texto
            _Alinhamento = Alinhamento
        End Sub

        ''' <summary>The text as the printer lays it out: centred lines when so aligned.</summary>
        Friend Function Formatar() As String
            If _Alinhamento <> TipoAlinhamento.Centro Then Return _Texto
            Dim linhas() As String = _Texto.Split(New String() {vbCrLf, vbLf}, StringSplitOptions.None)
            For i As Integer = 0 To linhas.Length - 1
                If linhas(i).Length > 0 AndAlso linhas(i).Length < Colunas Then
                    linhas(i) = New String(" "c, (Colunas - linhas(i).Length) \ 2) & linhas(i)
                End If
            Next
            Return String.Join(Environment.NewLine, linhas)
        End Function
    End Class

End Namespace

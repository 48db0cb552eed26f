' Pairs a name with a value of any type, sets both through the constructor, and lets either be
' read or replaced afterwards through two plain properties.
Imports System.Data.SqlClient

Namespace oDrop

Public Class Drop

#Region "Propriedades"

    Private _Nome As String : Public Property Nome As String
        Get
            Return _Nome
        End Get
        Set(ByVal Value As String)
            _Nome = Value
        End Set
    End Property

    Private _Valor As Object : Public Property Valor As Object
        Get
            Return _Valor
        End Get
        Set(ByVal Value As Object)
            _Valor = Value
        End Set
    End Property

#End Region

#Region "Construtor Sobrecarregado"
    ''' <summary>
    ''' Neither argument is checked, so an empty or Nothing name and a Nothing value are stored as
    ''' they are.
    ''' </summary>
    Public Sub New(ByVal sNome As String, ByVal iValor As Object)

        Nome = sNome
        Valor = iValor

    End Sub
#End Region


End Class

End Namespace

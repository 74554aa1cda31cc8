Imports System.Runtime.Serialization

''' <summary>
''' Serializable and the protected (info, context) constructor work as a pair, so this exception can
''' be serialized and rebuilt across serialization boundaries.
''' </summary>
<Serializable()> _
Public Class DeOlhoNoImpostoExceptions
    Inherits Exception

#Region " Construtores "

    ''' <summary>
    ''' Constroi uma nova exceção padrão
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Constroi uma nova exceção com sua mensagem
    ''' </summary>
    ''' <param name="message">Mensagem a ser gerada na exceção</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal message As String)
        MyBase.New(message)
    End Sub

    ''' <summary>
    ''' Constroi uma nova exceção com sua mensagem e a exceção interna
    ''' </summary>
    ''' <param name="message">Mensagem da exceção</param>
    ''' <param name="inner">Referência para a exceção que é a causa raiz desta exceção.</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal message As String, ByVal inner As Exception)
        MyBase.New(message, inner)
    End Sub

#End Region

#Region " Desserializador "

    ''' <summary>
    ''' Construtor usado para desserializar valores.
    ''' </summary>
    ''' <param name="info">A SerializationInfo que contém os dados da exceção lançada.</param>
    ''' <param name="context">O StreamingContext que contém informações contextuais sobre a origem ou destino.</param>
    ''' <remarks></remarks>
    Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
        ' Required by the serialization pattern for Serializable exceptions; without it,
        ' rebuilding a serialized instance fails.
        MyBase.New(info, context)
    End Sub

#End Region

End Class

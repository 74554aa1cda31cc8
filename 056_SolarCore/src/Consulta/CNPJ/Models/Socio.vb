Imports Newtonsoft.Json

Namespace Consulta.CNPJ.Models

    ''' <summary>A partner of a company: the name and the role ("qual").</summary>
    Public Class Socio

        <JsonProperty("nome")> Public Property Nome As String
        <JsonProperty("qual")> Public Property Qual As String

    End Class

End Namespace

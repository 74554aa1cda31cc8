Imports Newtonsoft.Json

Namespace Consulta.CNPJ.Models

    ''' <summary>An economic activity of a company: its code and description.</summary>
    Public Class Atividade

        <JsonProperty("code")> Public Property Code As String
        <JsonProperty("text")> Public Property Text As String

    End Class

End Namespace

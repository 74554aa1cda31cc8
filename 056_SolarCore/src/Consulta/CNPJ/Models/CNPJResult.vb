' Newtonsoft.Json fills each property from the key named in its JsonProperty attribute. All values
' stay as text, even the date and the postal code. The three lists start out empty, so a reply
' that leaves a list key out still gives an empty list that the screens can loop over.
Imports Newtonsoft.Json

Namespace Consulta.CNPJ.Models

    ''' <summary>
    ''' A company's record as the federal registry look-up returns it in JSON (snake_case keys);
    ''' the registration screens read it into their fields.
    ''' </summary>
    Public Class CNPJResult

        <JsonProperty("cnpj")> Public Property Cnpj As String
        <JsonProperty("nome")> Public Property Nome As String
        <JsonProperty("fantasia")> Public Property Fantasia As String
        <JsonProperty("logradouro")> Public Property Logradouro As String
        <JsonProperty("bairro")> Public Property Bairro As String
        <JsonProperty("cep")> Public Property Cep As String
        <JsonProperty("municipio")> Public Property Municipio As String
        <JsonProperty("uf")> Public Property Uf As String
        <JsonProperty("telefone")> Public Property Telefone As String
        <JsonProperty("situacao")> Public Property Situacao As String
        ''' <summary>
        ''' Kept as the string the reply holds; nothing here parses it into a date.
        ''' </summary>
        <JsonProperty("data_situacao")> Public Property DataSituacao As String
        <JsonProperty("situacao_especial")> Public Property SituacaoEspecial As String
        ''' <summary>
        ''' Because the list already exists, Newtonsoft's default object-creation handling adds the
        ''' parsed items into it rather than replacing it.
        ''' </summary>
        <JsonProperty("atividade_principal")> Public Property AtividadePrincipal As New List(Of Atividade)
        <JsonProperty("atividades_secundarias")> Public Property AtividadesSecundarias As New List(Of Atividade)
        <JsonProperty("qsa")> Public Property Qsa As New List(Of Socio)

    End Class

End Namespace

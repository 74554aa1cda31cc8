' Forwards document, origin, path, date range, attachment type, a comparison operator and a
' GrupoAnexo selector to ObterRelacaoAnexoDao. It returns the DataTable of attachments. The DAO is
' created per call and released in Finally. Failures and Nothing results become
' ObterRelacaoAnexoExceptions.
Imports Cadastro.DAL


Public Class ObterRelacaoAnexoBo
    Private _ObterRelacaoAnexo As ObterRelacaoAnexoDao
    Dim anexos As New DataTable

    ''' <summary>
    ''' operador defaults to " Like ", spaces included, and goes to the DAO as text together with
    ''' the other filters.
    ''' </summary>
    Public Function ObterRelacaoAnexos(Optional ByVal Doc As String = "",
                                        Optional ByVal Origem As String = "",
                                        Optional ByVal caminho As String = "",
                                       Optional ByVal Dmov? As Date = Nothing,
                                       Optional ByVal TipoAnexo As String = "",
                                       Optional ByVal operador As String = " Like ",
                                       Optional ByVal dtFim? As Date = Nothing,
                                       Optional GrupoAnexo As GrupoAnexo = GrupoAnexo.Todos) As DataTable
        Try
            _ObterRelacaoAnexo = New ObterRelacaoAnexoDao
            anexos = _ObterRelacaoAnexo.ObterRelacaoAnexos(Doc, Origem, caminho, Dmov, TipoAnexo, operador, dtFim, GrupoAnexo)
            If anexos Is Nothing Then
                Throw New ObterRelacaoAnexoExceptions
            End If
            Return anexos
        Catch ex As Exception
            Throw New ObterRelacaoAnexoExceptions(ex.Message)
        Finally
            _ObterRelacaoAnexo = Nothing
            GC.Collect()
        End Try
    End Function

    Public Enum GrupoAnexo
        Todos
        Frete
        Financeiro
    End Enum

End Class

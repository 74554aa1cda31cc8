' Returns the DataTable from a new ObterRelacaoICMS_UFDao for UFOrigem, the only required argument
' in this group of lookups. A Nothing table or any error is raised as
' ObterRelacaoICMS_UFExceptions. Finally releases the DAO and forces a collection.
Imports Cadastro.DAL
Imports System.Data.SqlClient

Public Class ObterRelacaoICMS_UFBo
    Private _RelacaoICMS_UF As ObterRelacaoICMS_UFDao
    Private relacaoICMS_UF As New DataTable

    Public Function ObterRelacaoICMS_UF(ByVal UFOrigem As String) As DataTable

        Try
            _RelacaoICMS_UF = New ObterRelacaoICMS_UFDao
            relacaoICMS_UF = _RelacaoICMS_UF.ObterRelacaoICMS_UF(UFOrigem)


            If relacaoICMS_UF Is Nothing Then
                Throw New ObterRelacaoICMS_UFExceptions
            End If


            Return relacaoICMS_UF
        Catch ex As Exception
            Throw New ObterRelacaoICMS_UFExceptions(ex.Message)
        Finally
            _RelacaoICMS_UF = Nothing
            GC.Collect()
        End Try

    End Function

End Class

' Returns the DataTable from a new ObterRelacaoCestDao, forwarding codigo_tbc, legal_tbc, ncm_tbc
' and descricao_tbc unchanged, with defaults of 0 and empty strings. A Nothing table or any error
' is raised as ObterRelacaoCESTExceptions with the original message. Finally releases the DAO and
' runs GC.Collect.
Imports Cadastro.DAL
Imports Key.Entidades

Public Class ObterRelacaoCestBo

    Private _RelacaoCest As ObterRelacaoCestDao
    Private relacaoCest As New DataTable

    Public Function ObterRelacaoCest(Optional ByVal codigo_tbc As Integer = 0,
                                     Optional ByVal legal_tbc As String = "",
                                     Optional ByVal ncm_tbc As String = "",
                                     Optional ByVal descricao_tbc As String = "") As DataTable
        Try
            _RelacaoCest = New ObterRelacaoCestDao()
            relacaoCest = _RelacaoCest.ObterRelacaoCest(codigo_tbc, legal_tbc, ncm_tbc, descricao_tbc)
            If relacaoCest Is Nothing Then
                Throw New ObterRelacaoCESTExceptions
            End If
            Return relacaoCest

        Catch ex As Exception
            Throw New ObterRelacaoCESTExceptions(ex.Message)
        Finally
            _RelacaoCest = Nothing
            GC.Collect()
        End Try
    End Function


End Class

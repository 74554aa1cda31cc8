' Queries by id_aldeao, nomealdeao and nomealdeia through ObterRelacaoAldeoesDao and returns the
' DataTable, with a per-call DAO.
Imports Cadastro.DAL


Public Class ObterRelacaoAldeoesBo
    Private _Obte As ObterRelacaoAldeoesDao
    Dim dt As New DataTable
    Public Function ObterRelacaoAldeoes(Optional ByVal id_aldeao As Integer = 0, Optional ByVal nomealdeao As String = "", Optional ByVal nomealdeia As String = "") As DataTable
        Try
            _Obte = New ObterRelacaoAldeoesDao
            dt = _Obte.ObterRelacaoAldeoes(id_aldeao, nomealdeao, nomealdeia)
            If dt Is Nothing Then
                Throw New ObterModelo_PadraoDReExceptions
            End If
            Return dt
        Catch ex As Exception
            ' Both the Nothing-result exception and DAO errors end as ObterLocalClienteExceptions.
            Throw New ObterLocalClienteExceptions(ex.Message)
        Finally
            _Obte = Nothing
            GC.Collect()
        End Try
    End Function
End Class

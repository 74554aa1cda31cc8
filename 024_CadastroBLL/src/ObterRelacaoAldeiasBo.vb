' Queries by ID and nome through ObterRelacaoAldeiasDao and returns the DataTable, with a per-call
' DAO and a forced collection.
Imports Cadastro.DAL


Public Class ObterRelacaoAldeiasBo
    Private _Obte As ObterRelacaoAldeiasDao
    Dim dt As New DataTable
    Public Function ObterRelacaoAldeias(Optional ByVal ID As Integer = 0, Optional ByVal nome As String = "") As DataTable
        Try
            _Obte = New ObterRelacaoAldeiasDao
            dt = _Obte.ObterRelacaoAldeias(ID, nome)
            If dt Is Nothing Then
                Throw New ObterModelo_PadraoDReExceptions
            End If
            Return dt
        Catch ex As Exception
            ' The Nothing-result exception is caught here too, so callers always see
            ' ObterLocalClienteExceptions.
            Throw New ObterLocalClienteExceptions(ex.Message)
        Finally
            _Obte = Nothing
            GC.Collect()
        End Try
    End Function
End Class

' Returns monofasicos data as a DataTable, filtered by optional NCM code and name. The call goes
' through a DAO created for each call, and failure is reported as
' ObterRelacaoMonofasicosExceptions.
Imports Cadastro.DAL
Public Class ObterRelacaoMonofasicosBo
    Dim _RelacaoVeiculosCliente As ObterRelacaoMonofasicosDao
    ''' <summary>
    ''' Despite its name, this field holds the monofasicos table, which is replaced on each call and
    ''' kept after returning.
    ''' </summary>
    Private relacaoVeiculosCliente As New DataTable

    Function ObterRelacaoMonofasicos(Optional ByVal NCM As String = "", _
                                     Optional ByVal NNCM As String = "") As DataTable
        Try
            _RelacaoVeiculosCliente = New ObterRelacaoMonofasicosDao

            relacaoVeiculosCliente = _RelacaoVeiculosCliente.ObterRelacaoMonofasicos(NCM, NNCM)


            ' Nothing is the only result treated as failure; zero rows are returned as is.
            If relacaoVeiculosCliente Is Nothing Then
                Throw New ObterRelacaoMonofasicosExceptions()
            End If

            Return relacaoVeiculosCliente

        Catch ex As Exception
            Throw New ObterRelacaoMonofasicosExceptions(ex.Message)
        Finally
            _RelacaoVeiculosCliente = Nothing
            GC.Collect()
        End Try
    End Function 
End Class

' Saves one motivo text through IncluirMotivoDesligamentoDao. IncluirMotivoDesligamento returns
' True only when the DAO does; otherwise it throws AdicionarAnexosExceptions wrapping the cause.
Imports Cadastro.DAL

Public Class IncluirMotivoDesligamentoBo
    Dim _novo As IncluirMotivoDesligamentoDao

    Function IncluirMotivoDesligamento(ByVal motivo As String) As Boolean
        Try
            _novo = New IncluirMotivoDesligamentoDao
            Dim Retorno As Boolean = _novo.IncluirMotivoDesligamento(motivo)
            If Retorno = False Then Throw New AdicionarAnexosExceptions
            Return Retorno
        Catch ex As Exception
            Throw New AdicionarAnexosExceptions(ex.Message)
        Finally
            _novo = Nothing
            GC.Collect()
        End Try
    End Function
End Class

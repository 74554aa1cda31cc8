' Returns a client's vehicles as a DataTable. The caller must set the three public entities,
' person, vehicle and location, before calling, because ObterVeiculosCliente hands all of them to
' a new DAO. A Nothing result or any error becomes ObterVeiculosClienteExceptios.
Imports Cadastro.DAL
Imports Key.Entidades
Public Class ObterVeiculosClienteBo
    Public _Pessoa As Pessoa
    Public _Cli_Veic As CLI_VEIC
    Public _Cli_Local As CLI_LOCAL
    Dim _RelacaoVeiculosCliente As ObterVeiculosClienteDao
    Private relacaoVeiculosCliente As New DataTable

    Function ObterVeiculosCliente() As DataTable
        Try
            _RelacaoVeiculosCliente = New ObterVeiculosClienteDao
            ' All three references are passed as they are, so the DAO receives whatever
            ' combination the caller prepared.
            _RelacaoVeiculosCliente._Pessoa = _Pessoa
            _RelacaoVeiculosCliente._Cli_Veic = _Cli_Veic
            _RelacaoVeiculosCliente._Cli_Local = _Cli_Local


            relacaoVeiculosCliente = _RelacaoVeiculosCliente.ObterVeiculosCliente()


            ' Only Nothing is treated as failure; a table with zero rows is returned.
            If relacaoVeiculosCliente Is Nothing Then
                Throw New ObterVeiculosClienteExceptios()
            End If

            Return relacaoVeiculosCliente

        Catch ex As Exception
            Throw New ObterVeiculosClienteExceptios(ex.Message)
        Finally
            _RelacaoVeiculosCliente = Nothing
            GC.Collect()
        End Try
    End Function
End Class

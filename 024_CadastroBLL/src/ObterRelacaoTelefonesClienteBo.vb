' Returns a client's phone numbers as a DataTable, filtered by client code, client name, phone
' type and number. All four are optional and forwarded in that order to
' ObterRelacaoTelefonesClienteDao.
Imports Cadastro.DAL
Public Class ObterRelacaoTelefonesClienteBo
    Dim _RelacaoTelefones As ObterRelacaoTelefonesClienteDao
    Private relacaoFones As New DataTable

    Function ObterRelacaoTelefonesCliente(Optional ByVal CClifor As Integer = 0, _
                                          Optional ByVal NClifor As String = "", _
                                          Optional ByVal TipoFones As String = "", _
                                          Optional ByVal Fone As String = "") As DataTable
        Try
            _RelacaoTelefones = New ObterRelacaoTelefonesClienteDao

            ' The result replaces the table held in relacaoFones, and the field keeps referencing
            ' it after the method returns.
            relacaoFones = _RelacaoTelefones.ObterRelacaoTelefonesCliente(CClifor, NClifor, TipoFones, Fone)


            ' Only Nothing is treated as failure. The exception is caught by the Catch below and
            ' rethrown with its message, as are DAO errors.
            If relacaoFones Is Nothing Then
                Throw New ObterRelacaoTelefonesClienteExceptions()
            End If

            Return relacaoFones

        Catch ex As Exception
            Throw New ObterRelacaoTelefonesClienteExceptions(ex.Message)
        Finally
            _RelacaoTelefones = Nothing
            GC.Collect()
        End Try
    End Function
End Class

' Returns the DataTable from a new ObterRelacaoEmailsClienteDao, forwarding CClifor, NClifor,
' TipoEmails and Email unchanged, with defaults of 0 and empty strings. A Nothing table is thrown
' as ObterRelacaoEmailsClienteExceptions, which the Catch rewraps along with any other error.
' Finally drops the DAO and forces a garbage collection.
Imports Cadastro.DAL
Imports System.Data.SqlClient

Public Class ObterRelacaoEmailsClienteBo
    Private _RelacaoEmails As ObterRelacaoEmailsClienteDao
    Private relacaoEmails As New DataTable

    Public Function ObterRelacaoEmailsCliente(Optional ByVal CClifor As Integer = 0,
                                          Optional ByVal NClifor As String = "",
                                          Optional ByVal TipoEmails As String = "",
                                          Optional ByVal Email As String = "") As DataTable
        Try
            _RelacaoEmails = New ObterRelacaoEmailsClienteDao
            relacaoEmails = _RelacaoEmails.ObterRelacaoEmailsCliente(CClifor, NClifor, TipoEmails, Email)
            If relacaoEmails Is Nothing Then
                Throw New ObterRelacaoEmailsClienteExceptions
            End If


            Return relacaoEmails
        Catch ex As Exception
            Throw New ObterRelacaoEmailsClienteExceptions(ex.Message)
        Finally
            _RelacaoEmails = Nothing
            GC.Collect()
        End Try

    End Function

End Class

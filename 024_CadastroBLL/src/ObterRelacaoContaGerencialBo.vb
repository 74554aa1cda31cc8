' Returns the management-account listing as a DataTable by forwarding twelve optional filter and
' formatting arguments, in the same order, to ObterRelacaoContaGerenciaDao. A Nothing result or
' any error becomes ObterRelacaoContaGerencialExceptions. The DAO is created for each call and
' released in Finally.
Imports Cadastro.DAL

Public Class ObterRelacaoContaGerencialBo
    Dim _RelacaoContaGerencial As ObterRelacaoContaGerenciaDao
    Private relacaoContaGerencial As New DataTable

    ''' <summary>
    ''' BCo is a nullable Boolean, so leaving it out passes Nothing, which differs from passing
    ''' False. queryCampos and ordemOriginal travel with the filters, and their meaning is decided
    ''' by the DAO.
    ''' </summary>
    Function ObterRelacaoContaGerencial(Optional ByVal Id As Integer = 0, _
                                           Optional ByVal CConta As Integer = 0, _
                                           Optional ByVal NCOnta As String = "", _
                                           Optional ByVal Class1 As String = "", _
                                           Optional ByVal Class2 As String = "", _
                                           Optional ByVal Class3 As String = "", _
                                           Optional ByVal Class4 As String = "", _
                                           Optional ByVal Natu As String = "", _
                                           Optional ByVal Tipo As String = "", _
                                           Optional ByVal queryCampos As String = "", _
                                           Optional ByVal BCo As Boolean? = Nothing, _
                                           Optional ByVal ordemOriginal As String = "") As DataTable
        Try
            _RelacaoContaGerencial = New ObterRelacaoContaGerenciaDao

            ' The argument order must match the DAO signature, because the values are positional
            ' and several share the String type. Swapping two of them would still compile.
            relacaoContaGerencial = _RelacaoContaGerencial.ObterRelacaoContaGerencial(Id, CConta, NCOnta, Class1, Class2, Class3, Class4, Natu, Tipo, queryCampos, BCo, ordemOriginal)


            ' A Nothing result is the only failure checked; an empty table passes through.
            If relacaoContaGerencial Is Nothing Then
                Throw New ObterRelacaoContaGerencialExceptions()
            End If

            Return relacaoContaGerencial

        Catch ex As Exception
            Throw New ObterRelacaoContaGerencialExceptions(ex.Message)
        Finally
            _RelacaoContaGerencial = Nothing
            GC.Collect()
        End Try
    End Function
End Class

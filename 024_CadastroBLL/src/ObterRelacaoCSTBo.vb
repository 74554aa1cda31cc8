' Returns the CST listing as a DataTable, with the optional code and name arguments passed
' unchanged to ObterRelacaoCSTDao.
Imports Cadastro.DAL
Public Class ObterRelacaoCSTBo
    Dim _RelacaoCTS As ObterRelacaoCSTDao
    ''' <summary>
    ''' Starts as an empty table. Each call replaces it with the DAO's result, and that reference is
    ''' kept after returning.
    ''' </summary>
    Private relacaoCTS As New DataTable

    Function ObterRelacaoCST(Optional ByVal CST As String = "", _
                                        Optional ByVal NCST As String = "") As DataTable
        Try
            _RelacaoCTS = New ObterRelacaoCSTDao

            relacaoCTS = _RelacaoCTS.ObterRelacaoCST(CST, NCST)


            ' Only Nothing is a failure; a table with zero rows is returned normally.
            If relacaoCTS Is Nothing Then
                Throw New ObterRelacaoCSTExceptions()
            End If

            Return relacaoCTS

        Catch ex As Exception
            Throw New ObterRelacaoCSTExceptions(ex.Message)
        Finally
            _RelacaoCTS = Nothing
            GC.Collect()
        End Try
    End Function
End Class

' Returns NCM data as a DataTable. The NCM code is required, while name, CSTPIS and CSTCOFINS are
' optional and forwarded in that order to ObterRelacaoNCMDao.
Imports Cadastro.DAL
Public Class ObterRelacaoNCMBo
    Dim _RelacaoNCM As ObterRelacaoNCMDao
    Private relacaoNCM As New DataTable

    Function ObterRelacaoNCM(ByVal NCM As String, _
                                       Optional ByVal NNCM As String = "", _
                                       Optional ByVal CSTPIS As String = "", _
                                       Optional ByVal CSTCOFINS As String = "") As DataTable
        Try
            _RelacaoNCM = New ObterRelacaoNCMDao

            relacaoNCM = _RelacaoNCM.ObterRelacaoNCM(NCM, NNCM, CSTPIS, CSTCOFINS)


            ' Only a Nothing result raises the exception. The Catch then rewraps it, along with
            ' any DAO error, as ObterRelacaoNCMExceptions with the message.
            If relacaoNCM Is Nothing Then
                Throw New ObterRelacaoNCMExceptions()
            End If

            Return relacaoNCM

        Catch ex As Exception
            Throw New ObterRelacaoNCMExceptions(ex.Message)
        Finally
            _RelacaoNCM = Nothing
            GC.Collect()
        End Try
    End Function
End Class

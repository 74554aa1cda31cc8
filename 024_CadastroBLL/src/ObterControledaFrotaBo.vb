' Forwards fourteen optional vehicle, document, date, warranty and mileage filters to
' ObterControledaFrotaDao and returns the DataTable it builds. Each call creates its own DAO and
' releases it in Finally, then forces a garbage collection. A Nothing result and any exception
' along the way both reach the caller as ObterItemLeiExceptions.
Imports Cadastro.DAL

Public Class ObterControledaFrotaBo
    Private _Obter As ObterControledaFrotaDao
    Private relacao As New DataTable
    Public Function ObterControledaFrota(Optional ByVal nomeVeiculo As String = "", _
                                         Optional ByVal Placa As String = "", _
                                         Optional ByVal Doc As String = "", _
                                         Optional ByVal Tipo As String = "", _
                                         Optional ByVal Produto_Servico As String = "",
                                         Optional ByVal dini As Date? = Nothing,
                                         Optional ByVal dfim As Date? = Nothing,
                                         Optional ByVal nFuncionario As String = "",
                                         Optional ByVal dIniGarantia As Date? = Nothing,
                                         Optional ByVal dFimGarantia As Date? = Nothing,
                                         Optional vTot As Double = 0,
                                         Optional ultimoKMvCVeic? As Integer = Nothing,
                                         Optional id As Integer = 0,
                                         Optional geral As Boolean = False) As DataTable
        Try
            _Obter = New ObterControledaFrotaDao
            ' Arguments pass through in declared order without translation, so any meaning of "",
            ' Nothing dates, vTot = 0 or id = 0 as "no filter" lies in the DAO.
            relacao = _Obter.ObterControledaFrota(nomeVeiculo, Placa, Doc, Tipo, Produto_Servico, dini, dfim, nFuncionario, dIniGarantia, dFimGarantia, vTot, ultimoKMvCVeic, id, geral)
            If relacao Is Nothing Then
                Throw New ObterItemLeiExceptions
            End If
            Return relacao
        Catch ex As Exception
            ' The exception thrown for a Nothing result is also caught here, so callers get an
            ' ObterItemLeiExceptions in both cases, with only the message text carried over.
            Throw New ObterItemLeiExceptions(ex.Message)
        Finally
            ' Finally runs after Return has captured the table, so dropping the DAO reference does
            ' not touch the result.
            _Obter = Nothing
            GC.Collect()
        End Try
    End Function
End Class

' Forwards one entry to AdicionarLancamentoDao: the id_aldeia and id_aldeao pair, the emission
' date, the period and the amount. It returns True or throws AdicionarAnexosExceptions.
Imports Cadastro.DAL

Public Class AdicionarLancamentoBo
    Dim _novo As AdicionarLancamentoDao

    ''' <summary>
    ''' OBS is the only optional argument and defaults to an empty string.
    ''' </summary>
    Function AdicionarLancamento(ByVal id_aldeia As Integer, ByVal id_aldeao As Integer, _
                                 ByVal emissao As Date, ByVal periodo As String, _
                                 ByVal valor As Double, Optional ByVal OBS As String = "") As Boolean
        Try
            _novo = New AdicionarLancamentoDao
            Dim Retorno As Boolean = _novo.AdicionarLancamento(id_aldeia, id_aldeao, emissao, periodo, valor, OBS)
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

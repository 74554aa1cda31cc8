' Forwards an update of an entry to a new AlterarLancamentoDao on each call, returning True or
' throwing AlterarANPExceptions.
Imports Cadastro.DAL

Public Class AlterarLancamentoBo
    Dim _Alterar As AlterarLancamentoDao

    ''' <summary>
    ''' Updates the entry oid; the values reach the DAO unchanged. Failures are raised as
    ''' AlterarANPExceptions.
    ''' </summary>
    Function AlterarLancamento(ByVal oid As Integer, ByVal id_aldeia As Integer, ByVal id_aldeao As Integer, _
                               ByVal emissao As Date, ByVal periodo As String, _
                               ByVal valor As Double, Optional ByVal OBS As String = "") As Boolean
        Try
            _Alterar = New AlterarLancamentoDao
            ' Only OBS is optional, defaulting to an empty string. The values go by position in
            ' the DAO's order.
            Dim Retorno As Boolean = _Alterar.AlterarLancamento(oid, id_aldeia, id_aldeao, emissao, periodo, valor, OBS)
            ' Caught by the Catch below, which rethrows with the message only.
            If Retorno = False Then Throw New AlterarANPExceptions
            Return Retorno
        Catch ex As Exception
            Throw New AlterarANPExceptions(ex.Message)
        Finally
            _Alterar = Nothing
            GC.Collect()
        End Try
    End Function
End Class

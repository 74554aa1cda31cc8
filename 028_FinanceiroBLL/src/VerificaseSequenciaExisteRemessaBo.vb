' Asks VerificaseSequenciaExisteRemessaDao whether the remessa sequence exists for the bank and
' returns that Boolean. Both arguments default to 0 and pass through unchanged. Failures are
' rethrown as ObterFinanceirodoDiaExceptions carrying only the original message.
Imports Financeiro.DAL

Public Class VerificaseSequenciaExisteRemessaBo

    Dim _VerificaseSequenciaExisteRemessaBo As VerificaseSequenciaExisteRemessaDao

    ''' <summary>
    ''' Overwritten by every successful check; it is kept as a field, but each return comes straight
    ''' from the DAO.
    ''' </summary>
    Dim jaTem As Boolean = False

    Public Function VerificaseSequenciaExisteRemessa(Optional ByVal SeqRemessa As Integer = 0, Optional ByVal CBco As Integer = 0) As Boolean

        Try
            _VerificaseSequenciaExisteRemessaBo = New VerificaseSequenciaExisteRemessaDao

            jaTem = _VerificaseSequenciaExisteRemessaBo.VerificaseSequenciaExisteRemessa(SeqRemessa, CBco)

            Return jaTem
        Catch ex As Exception
            Throw New ObterFinanceirodoDiaExceptions(ex.Message)
        Finally
            _VerificaseSequenciaExisteRemessaBo = Nothing
            GC.Collect()
        End Try
    End Function
End Class

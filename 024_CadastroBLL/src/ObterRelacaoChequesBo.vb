' Forwards sixteen cheque filters to ObterRelacaoChequesDao and returns its DataTable. The filters
' cover bank, number, agency, holder, account, value, recipient, flags, date field, date range,
' notes, issuer, ID and sale. The DAO is created per call and released in Finally. Nothing results
' and errors become ObterItemLeiExceptions.
Imports Key.Entidades
Imports Cadastro.DAL

Public Class ObterRelacaoChequesBo
    Private _Obter As ObterRelacaoChequesDao
    Private relacao As New DataTable
    ''' <summary>
    ''' desabilitado and naoEnviados are Boolean? so Nothing can differ from False. poronde defaults
    ''' to the text "DVenc" and is passed unchanged with the dIni to dFin range.
    ''' </summary>
    Public Function ObterRelacaoCheques(Optional ByVal nomedobanco As String = "", Optional ByVal numerodocheque As String = "",
                                        Optional ByVal agencia As String = "", Optional ByVal portador As String = "",
                                        Optional ByVal conta As String = "", Optional ByVal valor As Double = 0,
                                        Optional ByVal destinatario As String = "", Optional ByVal desabilitado As Boolean? = Nothing,
                                        Optional poronde As String = "DVenc", Optional ByVal dIni As Date? = Nothing,
                                        Optional ByVal dFin As Date? = Nothing, Optional ByVal obs As String = "",
                                        Optional ByVal NEmit As String = "", Optional ByVal id As Integer = 0,
                                        Optional ByVal venda As String = "", Optional ByVal naoEnviados As Boolean? = Nothing) As DataTable
        Try
            _Obter = New ObterRelacaoChequesDao
            ' Positional call: the order of the sixteen arguments must match the DAO signature
            ' exactly.
            relacao = _Obter.ObterRelacaoCheques(nomedobanco, numerodocheque, agencia, portador, conta, valor,
                                                 destinatario, desabilitado, poronde, dIni, dFin, obs, NEmit, id, venda, naoEnviados)
            If relacao Is Nothing Then
                Throw New ObterItemLeiExceptions
            End If
            Return relacao
        Catch ex As Exception
            Throw New ObterItemLeiExceptions(ex.Message)
        Finally
            _Obter = Nothing
            GC.Collect()
        End Try
    End Function
End Class

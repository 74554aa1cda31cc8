' Forwards fourteen filters to ObterRelacaoControleDeTalaoDao and returns the resulting DataTable.
' The filters cover block, bank, sheet, usage, account holder, use date and notes, destination,
' disabled state and a last-booklet flag. The DAO is created per call and released in Finally.
' Nothing results and errors both become ObterCodigoIBGEExceprions.
Imports Cadastro.DAL


Public Class ObterRelacaoControleDeTalaoBo
    Private _ObterRelacaoControleDeTalao As ObterRelacaoControleDeTalaoDao
    Private DadosControleTalao As New DataTable

    ''' <summary>
    ''' usada, desab and UltimoTalao are Boolean? so Nothing can differ from False. NBloco, CBanco
    ''' and Folha default to 0 and are forwarded unchanged.
    ''' </summary>
    Public Function ObterRelacaoControleDeTalao(Optional ByVal NBloco As Integer = 0,
                                                Optional ByVal CBanco As Integer = 0,
                                                Optional ByVal Folha As Integer = 0,
                                                Optional ByVal usada As Boolean? = Nothing,
                                                Optional ByVal Agencia As String = "",
                                                Optional ByVal Conta As String = "",
                                                Optional ByVal NCOrrentista As String = "",
                                                Optional ByVal ObsUso As String = "",
                                                Optional ByVal DTUso As Date? = Nothing,
                                                Optional ByVal DocOrigem As String = "",
                                                Optional ByVal NDestino As String = "",
                                                Optional ByVal desab As Boolean? = Nothing,
                                                Optional ByVal nBCO As String = "",
                                                Optional ByVal UltimoTalao As Boolean? = Nothing) As DataTable
        Try
            _ObterRelacaoControleDeTalao = New ObterRelacaoControleDeTalaoDao
            ' The result is held in a local variable, so this instance keeps no reference to the
            ' table after the call.
            Dim _ListaControleDeTalao As DataTable = _ObterRelacaoControleDeTalao.ObterRelacaoControleDeTalao(NBloco, CBanco, Folha, usada, Agencia, Conta, NCOrrentista, ObsUso, DTUso, DocOrigem, NDestino, desab, nBCO, UltimoTalao)
            If _ListaControleDeTalao Is Nothing Then
                Throw New ObterCodigoIBGEExceprions
            End If
            Return _ListaControleDeTalao
        Catch ex As Exception
            ' Catches the Nothing-result exception as well, so callers receive
            ' ObterCodigoIBGEExceprions in every failure case.
            Throw New ObterCodigoIBGEExceprions(ex.Message)
        Finally
            _ObterRelacaoControleDeTalao = Nothing
            GC.Collect()
        End Try
    End Function
End Class

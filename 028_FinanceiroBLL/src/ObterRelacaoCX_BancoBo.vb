' Thin pass-through that forwards every filter to a fresh ObterRelacaoCX_BancoDao and returns the
' resulting DataTable. The class keeps the last table it returned in a field. The Nothing check
' throws inside the Try, so its exception is caught by the same Catch as DAO errors. The Finally
' block always clears the DAO and forces a garbage collection, whether the call succeeds or fails.
Imports Financeiro.DAL

Public Class ObterRelacaoCX_BancoBo

    Private _ObterRelacaoCX_Banco As ObterRelacaoCX_BancoDao

    Dim dadosResultado As New DataTable()

    ''' <summary>
    ''' All 26 arguments are passed positionally in declaration order. Omitted filters arrive as 0,
    ''' "", False or Nothing dates, and porOnde defaults to "DVenc".
    ''' </summary>
    Public Function ObterRelacaoCX_Banco(Optional origem As String = "", Optional CBco As Integer = 0, Optional Doc As String = "", Optional dtInicio As Date? = Nothing, Optional dtFim As Date? = Nothing, Optional porOnde As String = "DVenc", Optional CConta As Integer = 0, Optional NConta As String = "", Optional Natu As String = "", Optional Valor As Double = 0, Optional COrigem As Integer = 0, Optional NOrigem As String = "", Optional CDestino As Integer = 0, Optional NDestino As String = "", Optional OBS As String = "", Optional ID As Integer = 0, Optional JoinCaixa As Boolean = False, Optional statusCX As String = "", Optional CUsuario As Integer = 0, Optional CCX As Integer = 0, Optional NBanco As String = "", Optional tipoDoc As String = "", Optional _chequeEnvcado As String = "", Optional tentarCheque As Boolean = False, Optional aDComp As String = "", Optional aOrdem As String = "") As DataTable

        Try

            _ObterRelacaoCX_Banco = New ObterRelacaoCX_BancoDao()
            dadosResultado = _ObterRelacaoCX_Banco.ObterRelacaoCX_Banco(origem, CBco, Doc, dtInicio, dtFim, porOnde, CConta, NConta, Natu, Valor, COrigem, NOrigem, CDestino, NDestino, OBS, ID, JoinCaixa, statusCX, CUsuario, CCX, NBanco, tipoDoc, _chequeEnvcado, tentarCheque, aDComp, aOrdem)

            If dadosResultado Is Nothing Then
                Throw New ObterRelacaoCX_BancoExceptions()
            End If

            Return dadosResultado
        Catch ex As Exception
            ' The ObterRelacaoCX_BancoExceptions raised for a Nothing result is caught here as
            ' well. Callers therefore receive ObterClientesVencidosExceptions with that message
            ' instead, and the original exception object is not passed on.
            Throw New ObterClientesVencidosExceptions(ex.Message)
        Finally
            _ObterRelacaoCX_Banco = Nothing
            GC.Collect()
        End Try

    End Function
End Class

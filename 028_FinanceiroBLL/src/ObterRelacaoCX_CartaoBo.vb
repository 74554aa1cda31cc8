' Returns card-movement rows by handing the filters to a fresh ObterRelacaoCX_CartaoDao. A Nothing
' result throws inside the Try, so the Catch turns it, and any other error, into
' ObterClientesVencidosExceptions with the message. The DAO is cleared and GC.Collect called in
' Finally.
Imports Financeiro.DAL

Public Class ObterRelacaoCX_CartaoBo

    Private _ObterRelacaoCX_Cartao As ObterRelacaoCX_CartaoDao

    Dim dadosResultado As New DataTable()

    Public Function ObterRelacaoCX_Cartao(Optional Origem As String = "", Optional NBCO As String = "", Optional Doc As String = "", Optional dtInicio As Date? = Nothing, Optional dtFim As Date? = Nothing, _
                                         Optional NBand As String = "", Optional CBand As Integer = 0, Optional Valor As Double = 0, Optional DCompBco As Date? = Nothing, Optional COmp As Boolean? = Nothing, Optional _
                                         CCLifor As Integer = 0, Optional NClifor As String = "", Optional OBS As String = "", Optional ID As Integer = 0, Optional porOnde As String = "DVenc", Optional cbco As Integer = 0) As DataTable

        Try

            _ObterRelacaoCX_Cartao = New ObterRelacaoCX_CartaoDao()
            ' VB names are case-insensitive, so doc, cclifor, nclifor, obs and id bind to the Doc,
            ' CCLifor, NClifor, OBS and ID parameters. DCompBco and COmp may be Nothing.
            dadosResultado = _ObterRelacaoCX_Cartao.ObterRelacaoCX_Cartao(Origem, NBCO, doc, dtInicio, dtFim, NBand, CBand, Valor, DCompBco, COmp, cclifor, nclifor, obs, id, porOnde, cbco)

            If dadosResultado Is Nothing Then
                Throw New ObterRelacaoCX_BancoExceptions()
            End If

            Return dadosResultado
        Catch ex As Exception
            Throw New ObterClientesVencidosExceptions(ex.Message)
        Finally
            _ObterRelacaoCX_Cartao = Nothing
            GC.Collect()
        End Try

    End Function

End Class

' Queries product, vehicle and client rows using one new DAO per call, choosing between two DAO
' methods by TIPO_OA. The other eleven filters go to both branches identically. A Nothing result
' or any error is rethrown as ObterRelacaoCTeExceptions with only the message.
Imports Vendas.DAL
Public Class ObterRelacaoProdutosVeiculosClientesBo
    Private _ObterRelacao As ObterRelacaoProdutosVeiculosClientesDao
    Private relacao As New DataTable
    Function ObterRelacaoProdutosVeiculosClientes(ByVal TIPO_OA As Boolean, Optional ByVal dInicio As Nullable(Of DateTime) = Nothing, Optional ByVal dTFim As Nullable(Of DateTime) = Nothing, Optional ByVal Doc As String = "", Optional ByVal NClifor As String = "", Optional ByVal NProd As String = "", Optional ByVal nVeic As String = "", Optional ByVal cVeic As Integer = 0, Optional ByVal Valor As Double = 0, Optional ByVal CClifor As Integer = 0, Optional ByVal CProd As Integer = 0, Optional ByVal Placa As String = "") As DataTable
        Try
            _ObterRelacao = New ObterRelacaoProdutosVeiculosClientesDao
            ' True calls the OA query and False calls the OS query. Both receive the same
            ' arguments in the same order, so a filter added to one branch must also be added to
            ' the other.
            If TIPO_OA = True Then
                relacao = _ObterRelacao.ObterRelacaoProdutosVeiculosClientesOA(dInicio, dTFim, Doc, NClifor, NProd, nVeic, cVeic, Valor, CClifor, CProd, Placa)
            Else
                relacao = _ObterRelacao.ObterRelacaoProdutosVeiculosClientesOS(dInicio, dTFim, Doc, NClifor, NProd, nVeic, cVeic, Valor, CClifor, CProd, Placa)

            End If
            If relacao Is Nothing Then
                Throw New ObterRelacaoCTeExceptions
            End If

            Return relacao
        Catch ex As Exception
            Throw New ObterRelacaoCTeExceptions(ex.Message)
        Finally
            _ObterRelacao = Nothing
            GC.Collect()
        End Try
    End Function
End Class

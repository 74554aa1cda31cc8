' Passes Cprod, Registros (default 4) and oCCLifor (default 0) to
' ObterUltimosValoresNegociadosProdutoDao and returns its DataTable. It raises
' ObterUltimosValoresNegociadosProdutoExceptions when the DAO gives Nothing or fails.
Imports Vendas.DAL

Public Class ObterUltimosValoresNegociadosProdutoBo
    Private _UltimosValores As ObterUltimosValoresNegociadosProdutoDao
    ''' <summary>
    ''' This is overwritten on each call, so the initial empty table is never returned.
    ''' </summary>
    Private relacaoValores As New DataTable

    Public Function ObterUltimosValoresNegociadosProduto(ByVal Cprod As Integer, Optional ByVal Registros As Integer = 4, Optional ByVal oCCLifor As Integer = 0) As DataTable
        Try
            _UltimosValores = New ObterUltimosValoresNegociadosProdutoDao

            relacaoValores = _UltimosValores.ObterUltimosValoresNegociadosProduto(Cprod, Registros, oCCLifor)
            If relacaoValores Is Nothing Then
                Throw New ObterUltimosValoresNegociadosProdutoExceptions
            Else
                Return relacaoValores
            End If
        Catch ex As Exception
            Throw New ObterUltimosValoresNegociadosProdutoExceptions(ex.Message)
        Finally
            _UltimosValores = Nothing
            GC.Collect()
        End Try
    End Function
End Class

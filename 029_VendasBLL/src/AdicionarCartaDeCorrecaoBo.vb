' Hands Doc, the Correcao text, CClifor and _UltimoControle to a new AdicionarCartaDeCorrecaoDao
' and returns True on success. A False answer or any exception surfaces as
' AdicionarCartaDeCorrecaoExceptions.
Imports Vendas.DAL
Public Class AdicionarCartaDeCorrecaoBo
    Private _novaCartaDeCorrecao As AdicionarCartaDeCorrecaoDao
    Public Function AdicionarCartaDeCorrecaoBo(ByVal Doc As String, ByVal Correcao As String, ByVal CClifor As Integer, ByVal _UltimoControle As Integer) As Boolean
        Try
            _novaCartaDeCorrecao = New AdicionarCartaDeCorrecaoDao
            Dim Retorno As Boolean = _novaCartaDeCorrecao.AdicionarCartaDeCorrecaoBo(Doc, Correcao, CClifor, _UltimoControle)

            If Not Retorno Then
                ' The Catch just below catches this and rethrows a new
                ' AdicionarCartaDeCorrecaoExceptions holding its message.
                Throw New AdicionarCartaDeCorrecaoExceptions
            Else
                Return Retorno
            End If
        Catch ex As Exception
            Throw New AdicionarCartaDeCorrecaoExceptions(ex.Message)
        Finally
            _novaCartaDeCorrecao = Nothing
            GC.Collect()
        End Try
    End Function
End Class

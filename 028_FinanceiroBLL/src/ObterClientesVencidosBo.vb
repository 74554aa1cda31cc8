Imports Financeiro.DAL

''' <summary>
''' Days overdue of a client's receivables (column DiasVencido, at most one row), through
''' ObterClientesVencidosDao. A Nothing table or any failure surfaces as
''' ObterClientesVencidosExceptions.
''' </summary>
Public Class ObterClientesVencidosBo

    Private _ObterClientesVencidos As ObterClientesVencidosDao

    Dim relacao As New DataTable()

    Public Function ObterClientesVencidos(ByVal CClifor As Integer) As DataTable
        Try
            _ObterClientesVencidos = New ObterClientesVencidosDao()
            relacao = _ObterClientesVencidos.ObterClientesVencidos(CClifor)

            If relacao Is Nothing Then
                Throw New ObterClientesVencidosExceptions()
            End If

            Return relacao
        Catch ex As Exception
            Throw New ObterClientesVencidosExceptions(ex.Message)
        Finally
            _ObterClientesVencidos = Nothing
            GC.Collect()
        End Try
    End Function
End Class

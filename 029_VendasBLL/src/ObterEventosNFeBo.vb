' Fetches the event table for one document through a new ObterEventosNFeDao and returns it
' unchanged. A Nothing result or any DAO error is rethrown as ObterEventosNFeExceptions carrying
' only the original message.
Imports Vendas.DAL
Public Class ObterEventosNFeBo
    Private _ObterEventos As ObterEventosNFeDao
    Private relacaoEventos As New DataTable
    Function ObterRecacaoEventos(ByVal Doc As String) As DataTable
        Try
            _ObterEventos = New ObterEventosNFeDao
            relacaoEventos = _ObterEventos.ObterRecacaoEventos(Doc)
            If relacaoEventos Is Nothing Then
                Throw New ObterEventosNFeExceptions
            End If

            Return relacaoEventos
        Catch ex As Exception
            Throw New ObterEventosNFeExceptions(ex.Message)
        Finally
            _ObterEventos = Nothing
            GC.Collect()
        End Try
    End Function
End Class

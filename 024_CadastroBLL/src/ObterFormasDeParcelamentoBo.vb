' Returns the DataTable from ObterFormasDeParcelamentoDao for id, dados and valor; their defaults
' of 0 and empty strings are forwarded as they are. Each call builds its own DAO. A Nothing table
' is thrown as ObterFormasDeParcelamentoExceptions and rewrapped by the Catch along with any other
' error. Finally clears the DAO and forces a collection.
Imports Cadastro.DAL
Imports System.Data.SqlClient
Imports Key.Entidades

Public Class ObterFormasDeParcelamentoBo
    Private _RelacaoFOrnasDeParcelamento As ObterFormasDeParcelamentoDao
    Private relacaoFOrnasDeParcelamento As New DataTable

    Public Function ObterFormasDeParcelamento(Optional ByVal id As Integer = 0, Optional ByVal dados As String = "", Optional ByVal valor As String = "") As DataTable
        Try
            _RelacaoFOrnasDeParcelamento = New ObterFormasDeParcelamentoDao()
            relacaoFOrnasDeParcelamento = _RelacaoFOrnasDeParcelamento.ObterFormasDeParcelamento(id, dados, valor)
            If relacaoFOrnasDeParcelamento Is Nothing Then
                Throw New ObterFormasDeParcelamentoExceptions
            End If
            Return relacaoFOrnasDeParcelamento

        Catch ex As Exception
            Throw New ObterFormasDeParcelamentoExceptions(ex.Message)
        Finally
            _RelacaoFOrnasDeParcelamento = Nothing
            GC.Collect()
        End Try
    End Function

End Class

' Reads the last receivable id from ObterUltimoIDContasAReceberDao and returns it only when it is
' positive. Any DAO error or non-positive value reaches the caller as
' ObterUltimoIDContasAReceberExceptions.
Imports Financeiro.DAL

Public Class ObterUltimoIDContasAReceberBo
    Dim _ObterUltimoIDContasAReceber As ObterUltimoIDContasAReceberDao
    Dim ultimo As Integer = 1
    Public Function ObterUltimoIDContasAReceber() As Integer
        Try
            _ObterUltimoIDContasAReceber = New ObterUltimoIDContasAReceberDao()
            ultimo = _ObterUltimoIDContasAReceber.ObterUltimoIDContasAReceber
            ' Zero or negative counts as failure; this throw is caught by the Catch below and
            ' rewrapped, so a result of -1 reaches the caller with the default exception message.
            If ultimo <= 0 Then
                Throw New ObterUltimoIDContasAReceberExceptions
            End If
            Return ultimo
        Catch ex As Exception
            Throw New ObterUltimoIDContasAReceberExceptions(ex.Message)
        Finally
            _ObterUltimoIDContasAReceber = Nothing
            GC.Collect()
        End Try
    End Function
End Class

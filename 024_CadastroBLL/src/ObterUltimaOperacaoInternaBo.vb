' Reads the last internal operation number through a DAO created for each call. Any value at or
' below zero counts as failure.
Imports Cadastro.DAL
Public Class ObterUltimaOperacaoInternaBo
    Dim _ObterUltimaOperacaoInterna As ObterUltimaOperacaoInternaDao
    ''' <summary>
    ''' The initial value of 1 is overwritten by every call before it is read.
    ''' </summary>
    Private UltimaOperacaoInterna As Integer = 1

    Function ObterUltimaOperacaoInterna() As Integer
        Try
            _ObterUltimaOperacaoInterna = New ObterUltimaOperacaoInternaDao

            UltimaOperacaoInterna = _ObterUltimaOperacaoInterna.ObterUltimaOperacaoInterna()


            ' For example, a DAO return of 0 raises ObterUltimaOperacaoInternaExceptions, while 57
            ' is returned as 57.
            If UltimaOperacaoInterna <= 0 Then
                Throw New ObterUltimaOperacaoInternaExceptions()
            End If

            Return UltimaOperacaoInterna

        Catch ex As Exception
            Throw New ObterUltimaOperacaoInternaExceptions(ex.Message)
        Finally
            _ObterUltimaOperacaoInterna = Nothing
            GC.Collect()
        End Try
    End Function
End Class

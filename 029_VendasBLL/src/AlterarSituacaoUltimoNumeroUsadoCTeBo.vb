Imports Vendas.DAL

Public Class AlterarSituacaoUltimoNumeroUsadoCTeBo
    Private _AlterarSituacaoUltimoNumeroUsadoCTe As ObterUltimaCTeDao

    ''' <summary>
    ''' Creates its own CT-e numbering DAO, so no TabelaExiste call is needed first. A false result
    ''' raises AlterarSituacaoUltimoNumeroUsadoCTeException, so callers never see False.
    ''' </summary>
    Public Function AlterarSituacaoUltimoNumeroUsadoCTe(numero As String, status As Integer) As Boolean
        Try
            _AlterarSituacaoUltimoNumeroUsadoCTe = New ObterUltimaCTeDao
            Dim Retorno As Boolean = _AlterarSituacaoUltimoNumeroUsadoCTe.ModificoStatusUltimoNUmeroCTE(numero, status)

            If Not Retorno Then
                Throw New AlterarSituacaoUltimoNumeroUsadoCTeException
            Else
                Return Retorno
            End If
        Catch ex As Exception
            Throw New AlterarSituacaoUltimoNumeroUsadoCTeException(ex.Message)
        Finally
            _AlterarSituacaoUltimoNumeroUsadoCTe = Nothing
            GC.Collect()
        End Try


    End Function
End Class

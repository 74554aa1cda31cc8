Imports Vendas.DAL

Public Class AlterarSituacaoUltimoNumeroUsadoMDFeBo
    Private _AlterarSituacaoUltimoNumeroUsadoMDFe As ObterUltimaMDfeDao

    ''' <summary>
    ''' Creates its own MDF-e numbering DAO, so no TabelaExiste call is needed first. A false result
    ''' raises AlterarSituacaoUltimoNumeroUsadoMDFeException, so callers never see False.
    ''' </summary>
    Public Function AlterarSituacaoUltimoNumeroUsadoMDFe(numero As String, status As Integer) As Boolean
        Try
            _AlterarSituacaoUltimoNumeroUsadoMDFe = New ObterUltimaMDfeDao
            Dim Retorno As Boolean = _AlterarSituacaoUltimoNumeroUsadoMDFe.ModificoStatusUltimoNUmeroMDfe(numero, status)

            If Not Retorno Then
                Throw New AlterarSituacaoUltimoNumeroUsadoMDFeException
            Else
                Return Retorno
            End If
        Catch ex As Exception
            Throw New AlterarSituacaoUltimoNumeroUsadoMDFeException(ex.Message)
        Finally
            _AlterarSituacaoUltimoNumeroUsadoMDFe = Nothing
            GC.Collect()
        End Try


    End Function
End Class

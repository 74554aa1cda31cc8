Imports Vendas.DAL

Public Class AlterarSituacaoUltimoNumeroUsadoNFSeBo
    Private _AlterarSituacaoUltimoNumeroUsadoNFSe As ObterUltimoNFSeDao

    ''' <summary>
    ''' Creates its own NFS-e numbering DAO, so no TabelaExiste call is needed first. A false result
    ''' raises AlterarSituacaoUltimoNumeroUsadoNFSeException, so callers never see False.
    ''' </summary>
    Public Function AlterarSituacaoUltimoNumeroUsadoNFSe(numero As String, status As Integer) As Boolean
        Try
            _AlterarSituacaoUltimoNumeroUsadoNFSe = New ObterUltimoNFSeDao
            Dim Retorno As Boolean = _AlterarSituacaoUltimoNumeroUsadoNFSe.ModificoStatusUltimoNUmeroNFS(numero, status)

            If Not Retorno Then
                Throw New AlterarSituacaoUltimoNumeroUsadoNFSeException
            Else
                Return Retorno
            End If
        Catch ex As Exception
            Throw New AlterarSituacaoUltimoNumeroUsadoNFSeException(ex.Message)
        Finally
            _AlterarSituacaoUltimoNumeroUsadoNFSe = Nothing
            GC.Collect()
        End Try


    End Function
End Class

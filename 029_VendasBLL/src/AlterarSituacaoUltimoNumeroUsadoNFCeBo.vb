' Changes the status of the given numero by calling ModificoStatusUltimoNUmeroNFC on a new
' ObterUltimaNFCeDao. It returns True, or raises AlterarSituacaoUltimoNumeroUsadoNFCeException on
' a False answer or an error.
Imports Vendas.DAL

Public Class AlterarSituacaoUltimoNumeroUsadoNFCeBo
    Private _AlterarSituacaoUltimoNumeroUsadoNFCe As ObterUltimaNFCeDao

    Public Function AlterarSituacaoUltimoNumeroUsadoNFCe(numero As String, status As Integer) As Boolean
        Try
            _AlterarSituacaoUltimoNumeroUsadoNFCe = New ObterUltimaNFCeDao
            Dim Retorno As Boolean = _AlterarSituacaoUltimoNumeroUsadoNFCe.ModificoStatusUltimoNUmeroNFC(numero, status)

            If Not Retorno Then
                ' This is caught below and replaced by a new exception of the same type that
                ' carries this message.
                Throw New AlterarSituacaoUltimoNumeroUsadoNFCeException
            Else
                Return Retorno
            End If
        Catch ex As Exception
            Throw New AlterarSituacaoUltimoNumeroUsadoNFCeException(ex.Message)
        Finally
            _AlterarSituacaoUltimoNumeroUsadoNFCe = Nothing
            GC.Collect()
        End Try


    End Function
End Class

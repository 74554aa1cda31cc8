' Changes the status of the given numero through ModificoStatusUltimoNUmeroNF on a new
' ObterUltimaNFeDao. It returns True, or throws AlterarSituacaoUltimoNumeroUsadoNFeException when
' the DAO answers False or raises an error.
Imports Vendas.DAL

Public Class AlterarSituacaoUltimoNumeroUsadoNFeBo
    Private _AlterarSituacaoUltimoNumeroUsadoNFe As ObterUltimaNFeDao

    Public Function AlterarSituacaoUltimoNumeroUsadoNFe(numero As String, status As Integer) As Boolean
        Try
            _AlterarSituacaoUltimoNumeroUsadoNFe = New ObterUltimaNFeDao
            Dim Retorno As Boolean = _AlterarSituacaoUltimoNumeroUsadoNFe.ModificoStatusUltimoNUmeroNF(numero, status)

            If Not Retorno Then
                ' The Catch below rewraps this in the same exception type, keeping its message.
                Throw New AlterarSituacaoUltimoNumeroUsadoNFeException
            Else
                Return Retorno
            End If
        Catch ex As Exception
            Throw New AlterarSituacaoUltimoNumeroUsadoNFeException(ex.Message)
        Finally
            _AlterarSituacaoUltimoNumeroUsadoNFe = Nothing
            GC.Collect()
        End Try


    End Function
End Class

' Passes numero as text to ObterUltimaCTeDao.ExcluirUltimoNumeroCTE and returns True on success. A
' False result or any error surfaces as ExcluirUltimoNumeroUsadoNFCeExceptions, carrying only the
' message.
Imports Vendas.DAL

Public Class ExcluirUltimoNumeroUsadoCTeBo


    ''' <summary>
    ''' Set for each call and reset to Nothing in Finally, so no DAO outlives a call.
    ''' </summary>
    Dim _ExcluirUltimoNumeroUsadoCTe As ObterUltimaCTeDao

    Function ExcluirUltimoNumeroUsadoCTe(ByVal numero As Integer) As Boolean
        Try

            _ExcluirUltimoNumeroUsadoCTe = New ObterUltimaCTeDao

            Dim NumeroExcluido As Boolean

            NumeroExcluido = _ExcluirUltimoNumeroUsadoCTe.ExcluirUltimoNumeroCTE(CStr(numero))

            If NumeroExcluido = False Then
                Throw New ExcluirUltimoNumeroUsadoNFCeExceptions

            Else
                Return NumeroExcluido

            End If

        Catch ex As Exception
            Throw New ExcluirUltimoNumeroUsadoNFCeExceptions(ex.Message)
        Finally
            _ExcluirUltimoNumeroUsadoCTe = Nothing
            GC.Collect()
        End Try

    End Function
End Class

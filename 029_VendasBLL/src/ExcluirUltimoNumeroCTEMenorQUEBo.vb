' Passes numero as text to ObterUltimaCTeDao.ExcluirUltimoNumeroCTEMenorQUE. A False result or any
' error is rethrown as ExcluirUltimoNumeroUsadoNFeExceptions.
Imports Vendas.DAL

Public Class ExcluirUltimoNumeroCTEMenorQUEBo


    Dim _ExcluirUltimoNumeroCTEMenorQUEBo As ObterUltimaCTeDao

    Function ExcluirUltimoNumeroCTEMenorQUE(ByVal numero As Integer) As Boolean
        Try

            _ExcluirUltimoNumeroCTEMenorQUEBo = New ObterUltimaCTeDao

            Dim Numeroexcluido As Boolean

            ' The Integer is converted with CStr, so 40 arrives at the DAO as "40".
            Numeroexcluido = _ExcluirUltimoNumeroCTEMenorQUEBo.ExcluirUltimoNumeroCTEMenorQUE(CStr(numero))

            ' This throw passes through the Catch below, which rethrows a fresh instance carrying
            ' the same message.
            If Numeroexcluido = False Then
                Throw New ExcluirUltimoNumeroUsadoNFeExceptions

            Else
                Return Numeroexcluido

            End If

        Catch ex As Exception
            Throw New ExcluirUltimoNumeroUsadoNFeExceptions(ex.Message)
        Finally
            _ExcluirUltimoNumeroCTEMenorQUEBo = Nothing
            GC.Collect()
        End Try

    End Function

End Class
